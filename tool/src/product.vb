Imports fn.drarobex

''' <summary>
''' Edits the rows of Ref_Product. lbPart lists the parts, and SplitContainer1.Panel2 holds the
''' editable fields for the selected part. The form also shows five pictures, attachments and
''' alternate parts for that part, and its toolbar adds, saves, deletes, filters and shows the log.
''' </summary>
Public NotInheritable Class product
    ''' <summary>
    ''' Stays True until product_Load finishes. refreshPartList reads it to apply the auto-show
    ''' setting only at startup. cbAutoShowPartSO_CheckedChanged reads it so that LoadAppCfg setting
    ''' the checkbox is not written back to AppCfg.
    ''' </summary>
    Private isOnFirstLoadForm As Boolean = True
    Const THUMBNAIL_DATA As Int32 = &H501B

    ''' <summary>
    ''' SQL text appended right after "FROM Ref_Product" in refreshPartList, so it must start with a
    ''' space. Empty means no filter. Only tsbFilter_Click replaces it, and the value is kept for
    ''' every later refresh after save, add or delete.
    ''' </summary>
    Dim mSqlCondition$ = ""
    Private Sub product_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Resources are applied only when the language is not English. Only the form's direct
        ' controls and Panel2's direct controls are visited, so controls nested deeper keep their
        ' designer text.
        If currentLanguage <> "en" Then
            Me.Text = "สินค้าและบริการ"
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(Me.[GetType]())
            For Each c As Control In Me.Controls
                resources.ApplyResources(c, c.Name, New System.Globalization.CultureInfo(currentLanguage))
            Next
            For Each c As Control In SplitContainer1.Panel2.Controls
                resources.ApplyResources(c, c.Name, New System.Globalization.CultureInfo(currentLanguage))
            Next
        End If

        ' With right 1 the part is read-only: the edit panel and the add, save and remove buttons
        ' are disabled. Right 2 enables them. Any other value leaves the designer defaults.
        Dim ROLE As Integer = GetRight("ref_part")
        If ROLE = 1 Then
            SplitContainer1.Panel2.Enabled = False
            tsbSAVE.Enabled = False
            tsbAdd.Enabled = False
            tsbRemove.Enabled = False
        ElseIf ROLE = 2 Then
            SplitContainer1.Panel2.Enabled = True
            tsbSAVE.Enabled = True
            tsbAdd.Enabled = True
            tsbRemove.Enabled = True
        End If

        ' The combos are filled before refreshPartList because selecting a part sets ComboCategory
        ' and ComboUnit by value. LoadAppCfg runs before the refresh because the first refresh
        ' reads cbAutoShow_MntPart.
        listCategory()
        listUnit()
        LoadAppCfg()

        refreshPartList()

        isOnFirstLoadForm = False
    End Sub
    Sub listCategory()
        ComboCategory.ValueMember = "ID"
        ComboCategory.DisplayMember = "Name"
        ComboCategory.DataSource = dbSELECT("SELECT ID, Name FROM MntRefCategory ORDER BY Name")
    End Sub
    Sub listUnit()
        ComboUnit.ValueMember = "ID"
        ComboUnit.DisplayMember = "Name"
        ComboUnit.DataSource = dbSELECT("SELECT ID, Name FROM MntRefUnit ORDER BY Name")
    End Sub
    ''' <summary>
    ''' Only the first row of AppCfg is read, so the table needs at least one row. Setting Checked
    ''' raises CheckedChanged, but nothing is saved because isOnFirstLoadForm is still True.
    ''' </summary>
    Sub LoadAppCfg()
        Dim cfg As DataTable
        cfg = dbSELECT("SELECT * FROM AppCfg")
        cbAutoShow_MntPart.Checked = cfg.Rows(0).Item("isAutoShowMNT_ITEM")

    End Sub
    Sub refreshPartList()
        ' During the first load, when auto-show is off, the method returns without querying. The
        ' list then stays empty until a filter, save, add or delete refreshes it. After load it
        ' always queries.
        If isOnFirstLoadForm Then
            If cbAutoShow_MntPart.Checked = False Then
                Exit Sub
            End If
        End If

        lbPart.DisplayMember = "PartName"
        lbPart.ValueMember = "PartID"
        ' Each item shows "ProdID : PartName" and carries PartID as its value. For example, ProdID
        ' "P-01" and PartName "Bolt" display as "P-01 : Bolt". The ORDER BY sorts on this combined
        ' text, so the list is ordered by ProdID first.
        mSql = "SELECT DISTINCT PartID, prodID || ' : ' || PartName AS PartName FROM Ref_Product"
        mSql &= mSqlCondition
        mSql &= " ORDER BY PartName"
        lbPart.DataSource = dbSELECT(mSql)
        ' Selecting the first item loads that part into the editor through
        ' lbPart_SelectedIndexChanged. An empty list leaves the editor showing whatever it held
        ' before.
        If lbPart.Items.Count > 0 Then
            lbPart.SelectedIndex = 0
        End If
    End Sub
    Private Sub lbPart_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbPart.SelectedIndexChanged
        If lbPart.Items.Count = 0 Then
            Exit Sub
        End If
        ' PartID is stored in tPartName.Tag. Save, delete, log, alternates and attachments all
        ' read the current part from there.
        If lbPart.SelectedValue <> Nothing Then
            Dim partID$ = lbPart.SelectedValue
            tPartName.Tag = partID
            Dim tbl As New DataTable
            ' Only row 0 is used, and each column is copied straight into a control. The part must
            ' therefore exist, and every column read here is expected to hold a value.
            tbl = dbSELECT("SELECT * FROM Ref_Product WHERE PartID='" & tPartName.Tag & "'")
            tQty.Text = tbl.Rows(0).Item("Qty")
            tPricePerUnit.Text = tbl.Rows(0).Item("PricePerUnit")
            tMinQty.Text = tbl.Rows(0).Item("MinStock")
            tEOQ.Text = tbl.Rows(0).Item("EOQ")
            cbIsBOI.Checked = tbl.Rows(0).Item("isBOI")
            cbIsEffectEnv.Checked = tbl.Rows(0).Item("isEffectEnv")
            cbIsFromRework.Checked = tbl.Rows(0).Item("isFromRework")
            cbIsConsignmentStock.Checked = tbl.Rows(0).Item("IsConsignment")
            tPartName.Text = tbl.Rows(0).Item("PartName")
            ComboCategory.SelectedValue = tbl.Rows(0).Item("Category")
            ComboUnit.SelectedValue = tbl.Rows(0).Item("UnitID")
            ' A value other than A, B or C changes no radio button, so the previous part's choice
            ' stays shown.
            Dim sABC$ = tbl.Rows(0).Item("ABC")
            If sABC = "A" Then
                RadioButtonA.Checked = True
            ElseIf sABC = "B" Then
                RadioButtonB.Checked = True
            ElseIf sABC = "C" Then
                RadioButtonC.Checked = True
            End If
            tProdID.Text = tbl.Rows(0).Item("ProdID")
            tSupplier1.Text = tbl.Rows(0).Item("Supplier1")
            tSupplier2.Text = tbl.Rows(0).Item("Supplier2")
            tSupplier3.Text = tbl.Rows(0).Item("Supplier3")
            tRemark.Text = tbl.Rows(0).Item("Remark")

            Dim tblAlter As DataTable
            tblAlter = dbSELECT("SELECT Name FROM MntAssetPartAlter WHERE mainPartID='" & partID & "' ORDER BY Name")
            gridAlterPart.DataSource = tblAlter

            gridAlterPart.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            ' All five picture controls use table c_img_prod and differ only by a numbered suffix.
            ' Part "P7" uses picIDs "P7_1" through "P7_5", while the log entries use the bare
            ' "P7".
            myPic1.AddLogApp = Me.Name
            myPic1.AllowChange = True
            myPic1.picTable = "c_img_prod"
            myPic1.picID = partID & "_1"
            myPic1.AddLogPicID = partID
            myPic1.viewPic()

            myPic2.AddLogApp = Me.Name
            myPic2.AllowChange = True
            myPic2.picTable = "c_img_prod"
            myPic2.picID = partID & "_2"
            myPic2.AddLogPicID = partID
            myPic2.viewPic()

            myPic3.AddLogApp = Me.Name
            myPic3.AllowChange = True
            myPic3.picTable = "c_img_prod"
            myPic3.picID = partID & "_3"
            myPic3.AddLogPicID = partID
            myPic3.viewPic()

            myPic4.AddLogApp = Me.Name
            myPic4.AllowChange = True
            myPic4.picTable = "c_img_prod"
            myPic4.picID = partID & "_4"
            myPic4.AddLogPicID = partID
            myPic4.viewPic()

            myPic5.AddLogApp = Me.Name
            myPic5.AllowChange = True
            myPic5.picTable = "c_img_prod"
            myPic5.picID = partID & "_5"
            myPic5.AddLogPicID = partID
            myPic5.viewPic()

            ' Attachments are keyed by the same PartID in table attachMntPart.
            myAttachFile.AddLogApp = Me.Name
            myAttachFile.attachID = tPartName.Tag
            myAttachFile.attachTable = "attachMntPart"
            myAttachFile.listAttchFile()
        End If

    End Sub
    ''' <summary>
    ''' The checks run in order and stop at the first failure, showing one message and returning
    ''' False. Category and Unit need a selected item, not just typed text.
    ''' </summary>
    Function validateUserInput() As Boolean
        If tPartName.Text = "" Then
            MsgBox("Incorrect 'Part Name' !", MsgBoxStyle.Information, "")
            Return False
        End If

        If IsNumeric(tQty.Text) = False Then
            MsgBox("Incorrect 'Qty' !", MsgBoxStyle.Information, "")
            Return False
        End If
        If IsNumeric(tPricePerUnit.Text) = False Then
            MsgBox("Incorrect 'Price/Unit' !", MsgBoxStyle.Information, "")
            Return False
        End If
        If IsNumeric(tMinQty.Text) = False Then
            MsgBox("Incorrect 'Minimum Stock' !", MsgBoxStyle.Information, "")
            Return False
        End If
        If IsNumeric(tEOQ.Text) = False Then
            MsgBox("Incorrect 'Eco Order Qty' !", MsgBoxStyle.Information, "")
            Return False
        End If

        If ComboCategory.SelectedValue = Nothing Then
            MsgBox("Incorrect 'Category' !", MsgBoxStyle.Information, "")
            Return False
        End If
        If ComboUnit.SelectedValue = Nothing Then
            MsgBox("Incorrect 'Unit' !", MsgBoxStyle.Information, "")
            Return False
        End If

        Return True
    End Function

    Private Sub ToolStripSAVE_Click(sender As Object, e As EventArgs) Handles tsbSAVE.Click
        If validateUserInput() = False Then
            Exit Sub
        End If

        ' Nothing is written unless validation passes and the user confirms. If no radio button is
        ' checked, ABC is saved as an empty string.
        If MsgBox("Save ?", MsgBoxStyle.OkCancel, "") = MsgBoxResult.Ok Then

            Dim sABC$ = ""
            If RadioButtonA.Checked Then
                sABC = "A"
            ElseIf RadioButtonB.Checked Then
                sABC = "B"
            ElseIf RadioButtonC.Checked Then
                sABC = "C"
            End If

            mSql = "UPDATE Ref_Product"
            mSql &= " SET PartName = '" & Replace(Trim(tPartName.Text), "'", "''") & "',"
            ' CDec parses with the current culture, and the value is written in invariant form. In
            ' a culture with a comma decimal, "12,5" is stored as 12.5, which keeps the SQL number
            ' valid.
            mSql &= "     Qty = " & CDec(tQty.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
            mSql &= "     PricePerUnit = " & CDec(tPricePerUnit.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
            mSql &= "     MinStock = " & CDec(tMinQty.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
            mSql &= "     EOQ = " & CDec(tEOQ.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
            ' Category is written unquoted as a numeric ID, while UnitID is quoted as text. The
            ' display names are stored alongside both IDs.
            mSql &= "     Category = " & ComboCategory.SelectedValue & ","
            mSql &= "     CategoryName = '" & Replace(ComboCategory.Text, "'", "''") & "',"
            mSql &= "     UnitID = '" & Replace(ComboUnit.SelectedValue, "'", "''") & "',"
            mSql &= "     UnitName = '" & Replace(ComboUnit.Text, "'", "''") & "',"
            mSql &= "     ABC = '" & sABC & "',"
            mSql &= "     isBOI = " & Convert.ToInt32(cbIsBOI.Checked) & ","
            mSql &= "     isEffectEnv = " & Convert.ToInt32(cbIsEffectEnv.Checked) & ","
            mSql &= "     isFromRework = " & Convert.ToInt32(cbIsFromRework.Checked) & ","
            mSql &= "     isConsignment = " & Convert.ToInt32(cbIsConsignmentStock.Checked) & ","
            mSql &= "     ProdID = '" & Replace(tProdID.Text, "'", "''") & "',"
            mSql &= "     Supplier1 = '" & Replace(tSupplier1.Text, "'", "''") & "',"
            mSql &= "     Supplier2 = '" & Replace(tSupplier2.Text, "'", "''") & "',"
            mSql &= "     Supplier3 = '" & Replace(tSupplier3.Text, "'", "''") & "',"
            mSql &= "     Remark = '" & Replace(tRemark.Text, "'", "''") & "'"
            ' The row is matched by the PartID kept in tPartName.Tag. After saving,
            ' refreshPartList selects the first listed item, so the editor may move to another
            ' part.
            mSql &= " WHERE PartID = '" & Replace(tPartName.Tag, "'", "''") & "'"

            dbSAVE(mSql)
            MsgBox("Save completed", MsgBoxStyle.Information, "")
            addLog(Me.Name, tPartName.Tag, "Modify part")
            refreshPartList()
        End If
    End Sub
    ''' <summary>
    ''' Resets the editor to the state a new part is inserted with: numbers "0", all flags off, ABC
    ''' set to C, no pictures, attachments or alternates.
    ''' </summary>
    Sub clearInputFields()
        tQty.Text = "0"
        tPricePerUnit.Text = "0"
        tMinQty.Text = "0"
        tEOQ.Text = "0"
        cbIsBOI.Checked = False
        cbIsEffectEnv.Checked = False
        cbIsFromRework.Checked = False
        cbIsConsignmentStock.Checked = False
        tPartName.Text = ""
        ComboCategory.SelectedIndex = -1
        ComboUnit.SelectedIndex = -1
        RadioButtonC.Checked = True
        tProdID.Text = ""
        tSupplier1.Text = ""
        tSupplier2.Text = ""
        tSupplier3.Text = ""
        tRemark.Text = ""
        myPic1.clearPic()
        myPic2.clearPic()
        myPic3.clearPic()
        myPic4.clearPic()
        myPic5.clearPic()
        myAttachFile.clearList()
        gridAlterPart.DataSource = Nothing
    End Sub
    ''' <summary>
    ''' The part ID is passed as both target name and target ID.
    ''' </summary>
    Private Sub ToolStripLOG_Click(sender As Object, e As EventArgs) Handles ToolStripLOG.Click
        Dim f As New log
        f.targetName = tPartName.Tag
        f.targetID = tPartName.Tag
        f.targetModule = Me.Name
        f.StartPosition = FormStartPosition.CenterParent
        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub ToolStripButtonNEW_Click(sender As Object, e As EventArgs) Handles tsbAdd.Click

        ' Add selects index 0 of both combos, so each needs at least one item before a row can be
        ' inserted.
        If ComboCategory.Items.Count = 0 Then
            showMessage("ต้องมีข้อมูล [Category] !", "Require [Category] !", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If ComboUnit.Items.Count = 0 Then
            showMessage("ต้องมีข้อมูล [Unit] !", "Require [Unit] !", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The fields are cleared before the duplicate check. If the ID already exists, the editor
        ' is left cleared and nothing is inserted.
        clearInputFields()

        ' The new PartID is the current date and time to the second. Two adds within the same
        ' second produce the same ID, and checkExistID then stops the second one.
        tPartName.Tag = Format(Now, "yyyyMMdd-HHmmss")

        tPartName.Text = "New Product..."

        ComboCategory.SelectedIndex = 0
        ComboUnit.SelectedIndex = 0

        If checkExistID("partID", Trim(tPartName.Tag), "Ref_Product") Then
            MsgBox("Duplicate part ID. Can't save !", MsgBoxStyle.Information, "")
            Exit Sub
        End If

        mSql = "INSERT INTO Ref_Product (PartID, PartName, Qty, PricePerUnit, MinStock, EOQ, Category, CategoryName, UnitID, UnitName, ABC, isBOI, isEffectEnv, isFromRework, isConsignment, ProdID, Supplier1, Supplier2, Supplier3, Remark, LeadTime, ActionEvery, isCheck, isReplace, isAdjust)"
        mSql &= " VALUES ('" & Replace(Trim(tPartName.Tag), "'", "''") & "',"
        mSql &= "'" & Replace(Trim(tPartName.Text), "'", "''") & "',"
        ' These fields still hold the "0" set by clearInputFields, so the text is inserted as-is
        ' without culture conversion.
        mSql &= "" & tQty.Text & ","
        mSql &= "" & tPricePerUnit.Text & ","
        mSql &= "" & tMinQty.Text & ","
        mSql &= "" & tEOQ.Text & ","
        mSql &= "" & ComboCategory.SelectedValue & ","
        mSql &= "'" & Replace(ComboCategory.Text, "'", "''") & "',"
        mSql &= "'" & Replace(ComboUnit.SelectedValue, "'", "''") & "',"
        mSql &= "'" & Replace(ComboUnit.Text, "'", "''") & "',"
        mSql &= "'C',"
        mSql &= Convert.ToInt32(cbIsBOI.Checked) & ","
        mSql &= Convert.ToInt32(cbIsEffectEnv.Checked) & ","
        mSql &= Convert.ToInt32(cbIsFromRework.Checked) & ","
        mSql &= Convert.ToInt32(cbIsConsignmentStock.Checked) & ","
        mSql &= "'" & Replace(tProdID.Text, "'", "''") & "',"
        mSql &= "'" & Replace(tSupplier1.Text, "'", "''") & "',"
        mSql &= "'" & Replace(tSupplier2.Text, "'", "''") & "',"
        mSql &= "'" & Replace(tSupplier3.Text, "'", "''") & "',"
        mSql &= "'" & Replace(tRemark.Text, "'", "''") & "',"
        ' LeadTime, ActionEvery, isCheck, isReplace and isAdjust start at 0 and are not edited on
        ' this form.
        mSql &= "0,0,0,0,0)"
        dbSAVE(mSql)

        addLog(Me.Name, tPartName.Tag, "Add new product")
        ' The row is inserted at once, before the user edits anything. The new part appears in the
        ' list as "ProdID : New Product..." with an empty ProdID, and the refresh selects the
        ' first item in list order.
        refreshPartList()

    End Sub

    ''' <summary>
    ''' One handler serves the four numeric text boxes.
    ''' </summary>
    Private Sub tMinQty_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tPricePerUnit.KeyPress,
tMinQty.KeyPress, tQty.KeyPress, tEOQ.KeyPress
        inputNumericOnly(sender, e)
    End Sub

    ''' <summary>
    ''' All three reference checks always run, so up to three messages can appear. The row is
    ''' deleted only if MntBomAsset, MntStock and MntSpareStock hold no row for this PartID.
    ''' </summary>
    Private Sub ToolStripButtonDELETE_Click(sender As Object, e As EventArgs) Handles tsbRemove.Click
        If MsgBox("Delete ?", MsgBoxStyle.OkCancel, "") = MsgBoxResult.Ok Then
            Dim canDelete As Boolean = True
            Dim tbl As New DataTable

            'check #1
            tbl = dbSELECT("SELECT ID FROM MntBomAsset WHERE ID='" & tPartName.Tag & "'")
            If tbl.Rows.Count <> 0 Then
                canDelete = False
                MsgBox("Part still in BOM. Can't delete !", MsgBoxStyle.Information, "")
            End If

            'check #2
            tbl = dbSELECT("SELECT partID FROM MntStock WHERE partID='" & tPartName.Tag & "'")
            If tbl.Rows.Count <> 0 Then
                canDelete = False
                MsgBox("Part still in machine stock. Can't delete !", MsgBoxStyle.Information, "")
            End If

            'check #3
            tbl = dbSELECT("SELECT ID FROM MntSpareStock WHERE ID='" & tPartName.Tag & "'")
            If tbl.Rows.Count <> 0 Then
                canDelete = False
                MsgBox("Part still in spare part stock. Can't delete !", MsgBoxStyle.Information, "")
            End If

            If canDelete Then
                mSql = "DELETE FROM Ref_Product WHERE PartID = '" & tPartName.Tag & "'"
                dbSAVE(mSql)
                addLog(Me.Name, tPartName.Tag, "Delete part " & tPartName.Tag & " : " & tPartName.Text)
                MsgBox("Delete completed", MsgBoxStyle.Information, "")
                refreshPartList()
            End If
        End If
    End Sub

    Private Sub cbAutoShowPartSO_CheckedChanged(sender As Object, e As EventArgs) Handles cbAutoShow_MntPart.CheckedChanged
        ' Runs only after load, when the user toggles the box. The UPDATE has no WHERE, so every
        ' AppCfg row gets 1 or 0.
        If isOnFirstLoadForm = False Then
            Dim ck = 0
            If cbAutoShow_MntPart.Checked Then
                ck = 1
            Else
                ck = 0
            End If
            dbSAVE("UPDATE AppCfg SET isAutoShowMNT_ITEM=" & ck)
        End If
    End Sub
    ''' <summary>
    ''' Re-queries the part list, keeping the current mSqlCondition.
    ''' </summary>
    Private Sub rdFilterPart_CheckedChanged(sender As Object, e As EventArgs)
        refreshPartList()
    End Sub
    Private Sub rdFilterMachine_CheckedChanged(sender As Object, e As EventArgs)
        refreshPartList()
    End Sub

    ''' <summary>
    ''' The category list is re-bound after the dialog closes, so changes made in the dialog show in
    ''' the combo.
    ''' </summary>
    Private Sub bMoreCategory_Click(sender As Object, e As EventArgs) Handles bMoreCategory.Click
        Dim f As New category
        f.StartPosition = FormStartPosition.WindowsDefaultLocation
        f.ShowDialog()
        listCategory()
    End Sub

    ''' <summary>
    ''' The unit list is re-bound after the dialog closes, so changes made in the dialog show in the
    ''' combo.
    ''' </summary>
    Private Sub bMoreUnit_Click(sender As Object, e As EventArgs) Handles bMoreUnit.Click
        Dim f As New unit
        f.StartPosition = FormStartPosition.WindowsDefaultLocation
        f.ShowDialog()
        listUnit()
    End Sub


    ''' <summary>
    ''' After the alternate-part dialog closes, the grid is reloaded with the same query the
    ''' selection handler uses.
    ''' </summary>
    Private Sub bMoreAlternatePart_Click(sender As Object, e As EventArgs) Handles bMoreAlternatePart.Click
        Dim f As New product_alter
        f.partID = tPartName.Tag
        f.partName = tPartName.Text
        f.StartPosition = FormStartPosition.CenterScreen
        f.ShowDialog()

        Dim tbl As DataTable
        tbl = dbSELECT("SELECT Name FROM MntAssetPartAlter WHERE mainPartID='" & tPartName.Tag & "' ORDER BY Name")
        gridAlterPart.DataSource = tbl

        gridAlterPart.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
    End Sub

    Private Sub lbPart_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lbPart.MouseDoubleClick
        ' Setting DialogResult closes the form when it was opened with ShowDialog, which lets a
        ' caller take the selected part.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub tsbFilter_Click(sender As Object, e As EventArgs) Handles tsbFilter.Click
        Dim f As New product_filter
        f.StartPosition = FormStartPosition.Manual
        ' Centres the dialog over this form. A form at X 100 and width 800 with a dialog of width
        ' 400 places the dialog at X 100 + 400 - 200 = 300.
        f.Location = New Point(Me.Location.X + (Me.Width / 2) - (f.Width / 2), Me.Location.Y + (Me.Height / 2) - (f.Height / 2))
        Dim result As DialogResult = f.ShowDialog()
        ' Only OK replaces the filter. Cancel keeps the previous condition and the current list.
        If result = System.Windows.Forms.DialogResult.OK Then
            mSqlCondition = f.mSqlCondition
            refreshPartList()
        End If
    End Sub
End Class
