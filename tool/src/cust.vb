' Maintains the Ref_Customer table through a list-and-detail form. The list on the left is rebuilt
' by refreshList from the filter fields, which the filter dialog sets. Picking an entry loads that
' row into the Panel2 inputs, along with its attachments and two pictures. Saving inserts a new
' record when newRecordFlag is set, and updates the row keyed by targetID otherwise. Delete is
' refused while an invoice refers to the customer. Export writes every customer to Excel, and
' import runs importExcel on a worker thread, which empties the table before inserting the sheet's
' rows.
Imports System.Threading
Imports fn
Imports fn.drarobex

Public NotInheritable Class cust

    ''' <summary>
    ''' Shared query buffer used by refreshList and tbSAVE_Click; importExcel declares its own local
    ''' of the same name.
    ''' </summary>
    Dim mSql As String = ""
    ''' <summary>
    ''' Holds the full row last loaded for the selected customer; it is replaced on every selection
    ''' change.
    ''' </summary>
    Dim dtTarget As DataTable

    ''' <summary>
    ''' Chooses between INSERT and UPDATE in tbSAVE_Click. It is set by Add, or by Save when the
    ''' list is empty. It is cleared after an insert, or when the user agrees to abandon the new
    ''' record on a selection change.
    ''' </summary>
    Dim newRecordFlag As Boolean = False
    Dim app_fmSettingCust As Integer
    ''' <summary>
    ''' Empty text filters become LIKE '%%', which matches every non-null value, so an unset filter
    ''' does not narrow the list.
    ''' </summary>
    Dim filterCustName As String = ""
    Dim filterCustContactPerson As String = ""
    Dim filterCustProvince As String = ""
    ''' <summary>
    ''' All three grade letters start set, so every grade is listed until the filter dialog clears
    ''' one to an empty string.
    ''' </summary>
    Dim filterCustGradeA As String = "A"
    Dim filterCustGradeB As String = "B"
    Dim filterCustGradeC As String = "C"

    ''' <summary>
    ''' The custID of the current record: the selected list value, or the timestamp ID generated
    ''' when a new customer is inserted. Update, delete and the log dialog all key on it.
    ''' </summary>
    Dim targetID As String = ""
    Dim targetName As String = ""

    ''' <summary>
    ''' For a non-English language, resources are reapplied to the form's direct controls and to
    ''' Panel2's direct children only. Controls nested deeper keep their designer text.
    ''' </summary>
    Private Sub cust_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If drarobex.currentLanguage <> "en" Then
            Me.Text = "ลูกค้า"
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(Me.GetType())
            For Each ctl As Control In Me.Controls
                resources.ApplyResources(ctl, ctl.Name, New System.Globalization.CultureInfo(drarobex.currentLanguage))
            Next

            For Each ctl As Control In SplitContainer1.Panel2.Controls
                resources.ApplyResources(ctl, ctl.Name, New System.Globalization.CultureInfo(drarobex.currentLanguage))
            Next
        End If

        lCurrency.Text = mainCurrency

        refreshList()
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value stays inside a quoted SQL literal, e.g. O'Neil
    ''' becomes O''Neil.
    ''' </summary>
    Private Function sqlEsc(value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Builds the list query from the filter fields, e.g. filterCustName "Som" gives custName LIKE
    ''' '%Som%'. The display and value members are set before DataSource. Assigning DataSource can
    ''' raise SelectedIndexChanged, which loads the first customer.
    ''' </summary>
    Public Sub refreshList()
        mSql = "SELECT custID, custName FROM Ref_Customer"
        mSql &= " WHERE custName LIKE '%" & sqlEsc(filterCustName) & "%'"
        mSql &= " AND contactName LIKE '%" & sqlEsc(filterCustContactPerson) & "%'"
        mSql &= " AND Province LIKE '%" & sqlEsc(filterCustProvince) & "%'"
        mSql &= " AND Grade IN ('" & filterCustGradeA & "','" & filterCustGradeB & "','" & filterCustGradeC & "')"
        mSql &= " ORDER BY custName "
        Dim dt As DataTable = dbSELECT(mSql)

        lbCustomer.DisplayMember = "custName"
        lbCustomer.ValueMember = "custID"
        lbCustomer.DataSource = dt

    End Sub

    Public Sub enableInputFields()
        SplitContainer1.Panel2.Enabled = True
    End Sub
    Public Sub disableInputFields()
        SplitContainer1.Panel2.Enabled = False
    End Sub
    ''' <summary>
    ''' Resets every input to a blank state: grade C, join date now, credit days and amount 0, and
    ''' attachment and picture lists emptied.
    ''' </summary>
    Public Sub clearInputFields()
        tCustName.Text = ""
        tCustMail.Text = ""
        tBillCond.Text = ""
        tChequeCond.Text = ""
        tCustPhone.Text = ""
        tCustFax.Text = ""
        tCustWebSite.Text = ""
        tCustAddr.Text = ""
        tCustProvince.Text = ""
        tCustCountry.Text = ""
        tCustZipCode.Text = ""
        tCustAddrShipTo.Text = ""
        cbSameAddr.Checked = False
        RadioButtonC.Checked = True
        dtpCustJoin.Value = Now
        tCustCreditDay.Value = "0"
        tCreditAmount.Text = "0"
        tCustMgr.Text = ""
        tCustRemark.Text = ""
        tTaxID.Text = ""
        tCustContact.Text = ""
        tCustContactPosition.Text = ""
        tContactInfo.Text = ""

        myAttachFile.clearList()
        myPicSupplierCompany.clearPic()
        myPicSupplierContact.clearPic()
    End Sub

    ''' <summary>
    ''' targetID and targetName are taken from the new selection first. If a new record is being
    ''' entered, Cancel leaves its fields as typed and skips loading; OK abandons it.
    ''' </summary>
    Private Sub lbCustomer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbCustomer.SelectedIndexChanged
        targetID = lbCustomer.SelectedValue
        targetName = lbCustomer.Text

        If newRecordFlag = True Then
            If MsgBox("ยกเลิกการเพิ่มลูกค้าใหม่?", vbOKCancel, "") = vbOK Then
                newRecordFlag = False
            Else
                Exit Sub
            End If
        End If

        clearInputFields()

        dtTarget = dbSELECT("SELECT * FROM Ref_Customer WHERE custID = '" & sqlEsc(lbCustomer.SelectedValue) & "'")

        ' No matching row leaves the fields cleared.
        If dtTarget.Rows.Count = 0 Then Exit Sub

        tCustName.Text = dtTarget.Rows(0).Item("custName")
        tCustMail.Text = dtTarget.Rows(0).Item("Mail")
        tBillCond.Text = dtTarget.Rows(0).Item("BillCondition")
        tChequeCond.Text = dtTarget.Rows(0).Item("ChequeCondition")
        tCustPhone.Text = dtTarget.Rows(0).Item("Phone")
        tCustFax.Text = dtTarget.Rows(0).Item("Fax")
        tCustAddr.Text = dtTarget.Rows(0).Item("Addr")
        tCustProvince.Text = dtTarget.Rows(0).Item("Province")
        tCustCountry.Text = dtTarget.Rows(0).Item("Country")
        tCustZipCode.Text = dtTarget.Rows(0).Item("ZipCode")
        cbSameAddr.Checked = dtTarget.Rows(0).Item("isShipSameAddr")
        ' Runs before AddrShipTo is assigned, so the stored ship-to text replaces the composed one
        ' while the box stays disabled.
        validdateShipSameAddr()
        tCustAddrShipTo.Text = dtTarget.Rows(0).Item("AddrShipTo")

        tCustCreditDay.Value = dtTarget.Rows(0).Item("CreditDay")
        ' For example, 1234567.5 shows as 1,234,567.5, and 0 shows as 0.
        tCreditAmount.Text = Format(dtTarget.Rows(0).Item("CreditAmount"), "##,###,##0.##")
        dtpCustJoin.Value = dtTarget.Rows(0).Item("FirstContactDate")
        ' A grade other than A, B or C leaves C checked from clearInputFields.
        Select Case dtTarget.Rows(0).Item("Grade")
            Case "A"
                RadioButtonA.Checked = True
            Case "B"
                RadioButtonB.Checked = True
            Case "C"
                RadioButtonC.Checked = True
        End Select

        tCustWebSite.Text = dtTarget.Rows(0).Item("WebSite")
        tCustMgr.Text = dtTarget.Rows(0).Item("mgrInfo")
        tCustContact.Text = dtTarget.Rows(0).Item("contactName")
        tCustRemark.Text = dtTarget.Rows(0).Item("Remark")
        tTaxID.Text = dtTarget.Rows(0).Item("taxID")
        tCustContactPosition.Text = dtTarget.Rows(0).Item("contactPosition")
        tContactInfo.Text = dtTarget.Rows(0).Item("ContactInfo")

        ' Attachments are keyed by custID in attachCust. Both pictures share the imageMntCustomer
        ' table, separated by the _Company and _Person suffixes on the ID, and both log under the
        ' bare custID.
        myAttachFile.AddLogApp = "fmCustomer"
        myAttachFile.attachID = lbCustomer.SelectedValue
        myAttachFile.attachTable = "attachCust"
        myAttachFile.listAttchFile()

        myPicSupplierCompany.AddLogApp = Me.Name
        myPicSupplierCompany.AllowChange = True
        myPicSupplierCompany.picTable = "imageMntCustomer"
        myPicSupplierCompany.picID = lbCustomer.SelectedValue & "_Company"
        myPicSupplierCompany.AddLogPicID = lbCustomer.SelectedValue
        myPicSupplierCompany.viewPic()

        myPicSupplierContact.AddLogApp = Me.Name
        myPicSupplierContact.AllowChange = True
        myPicSupplierContact.picTable = "imageMntCustomer"
        myPicSupplierContact.picID = lbCustomer.SelectedValue & "_Person"
        myPicSupplierContact.AddLogPicID = lbCustomer.SelectedValue
        myPicSupplierContact.viewPic()

    End Sub

    ''' <summary>
    ''' Limits the credit amount box to numeric keystrokes.
    ''' </summary>
    Private Sub tCreditAmount_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tCreditAmount.KeyPress
        drarobex.inputNumericOnly(sender, e)
    End Sub

    ''' <summary>
    ''' Opens the change log for the current customer, filtered by targetID and this form's name.
    ''' </summary>
    Private Sub tbLOG_Click(sender As Object, e As EventArgs) Handles tbLOG.Click
        Dim dialog_log As New log
        dialog_log.targetName = tCustName.Text
        dialog_log.targetID = Me.targetID
        dialog_log.targetModule = Me.Name
        dialog_log.StartPosition = FormStartPosition.CenterParent
        dialog_log.ShowDialog()
        dialog_log.Dispose()
    End Sub


    Private Sub tbSAVE_Click(sender As Object, e As EventArgs) Handles tbSAVE.Click

        ' An empty list means there is nothing to update, so the save is forced to be an insert.
        If lbCustomer.Items.Count = 0 Then
            newRecordFlag = True
        End If
        ' Only an empty name is rejected; the placeholder text that Add puts in the box passes
        ' this check.
        If tCustName.Text = "" Then
            MsgBox("ต้องใส่ชื่อลูกค้า!", vbInformation + vbOKOnly, "")
            tCustName.Focus()
            Exit Sub
        End If

        If MsgBox("บันทึก?", vbOKCancel, "") <> MsgBoxResult.Ok Then Exit Sub


        If newRecordFlag = True Then
            newRecordFlag = False
            ' The new ID is the current time to the second, in the pattern yyyyMMdd-HHmmss.
            targetID = Format(Now, "yyyyMMdd-HHmmss")

            'Insert ลูกค้า ใหม่
            mSql = "INSERT INTO Ref_Customer(custID, custName, Mail, billCondition, chequeCondition, Phone, Fax, Addr, Province, Country, ZipCode, isShipSameAddr, AddrShipTo, CreditDay, CreditAmount, Grade, FirstContactDate, WebSite, mgrInfo, contactName, ContactInfo, Remark, taxID, contactPosition)"
            mSql &= " VALUES('" & targetID & "',"
            mSql &= "'" & sqlEsc(tCustName.Text) & "',"
            mSql &= "'" & sqlEsc(tCustMail.Text) & "',"
            mSql &= "'" & sqlEsc(tBillCond.Text) & "',"
            mSql &= "'" & sqlEsc(tChequeCond.Text) & "',"
            mSql &= "'" & sqlEsc(tCustPhone.Text) & "',"
            mSql &= "'" & sqlEsc(tCustFax.Text) & "',"
            mSql &= "'" & sqlEsc(tCustAddr.Text) & "',"
            mSql &= "'" & sqlEsc(tCustProvince.Text) & "',"
            mSql &= "'" & sqlEsc(tCustCountry.Text) & "',"
            mSql &= "'" & sqlEsc(tCustZipCode.Text) & "',"
            ' Convert.ToInt32 turns the checkbox into 1 or 0 for the flag column.
            mSql &= "" & Convert.ToInt32(cbSameAddr.Checked) & ","
            mSql &= "'" & sqlEsc(tCustAddrShipTo.Text) & "',"
            mSql &= "" & tCustCreditDay.Value & ","
            ' A non-numeric credit amount is reset to 0 in the box itself, so CDbl below cannot
            ' fail on it.
            If Not IsNumeric(tCreditAmount.Text) Then
                tCreditAmount.Text = "0"
            End If
            mSql &= "" & CDbl(tCreditAmount.Text) & ","
            ' The grade literal comes from whichever radio button is checked and sits between
            ' CreditAmount and FirstContactDate, matching the column list order.
            If RadioButtonA.Checked = True Then mSql &= "'A',"
            If RadioButtonB.Checked = True Then mSql &= "'B',"
            If RadioButtonC.Checked = True Then mSql &= "'C',"
            ' Only the date part of the join date is stored, as yyyy-MM-dd.
            mSql &= "'" & Format(dtpCustJoin.Value, "yyyy-MM-dd") & "',"
            mSql &= "'" & sqlEsc(tCustWebSite.Text) & "',"
            mSql &= "'" & sqlEsc(tCustMgr.Text) & "',"
            mSql &= "'" & sqlEsc(tCustContact.Text) & "',"
            mSql &= "'" & sqlEsc(tContactInfo.Text) & "',"
            mSql &= "'" & sqlEsc(tCustRemark.Text) & "',"
            mSql &= "'" & sqlEsc(tTaxID.Text) & "',"
            mSql &= "'" & sqlEsc(tCustContactPosition.Text) & "')"
            dbSAVE(mSql)

            addLog(Me.Name, targetID, "Add new customer " & targetID & " : " & tCustName.Text)
        Else
            'Update Customer Record เดิม

            mSql = "UPDATE Ref_Customer "
            mSql &= " SET custName='" & sqlEsc(tCustName.Text) & "',"
            mSql &= " Mail='" & sqlEsc(tCustMail.Text) & "',"
            mSql &= " billCondition='" & sqlEsc(tBillCond.Text) & "',"
            mSql &= " chequeCondition='" & sqlEsc(tChequeCond.Text) & "',"
            mSql &= " Phone='" & sqlEsc(tCustPhone.Text) & "',"
            mSql &= " Fax='" & sqlEsc(tCustFax.Text) & "',"
            mSql &= " Addr='" & sqlEsc(tCustAddr.Text) & "',"
            mSql &= " Province='" & sqlEsc(tCustProvince.Text) & "',"
            mSql &= " Country='" & sqlEsc(tCustCountry.Text) & "',"
            mSql &= " ZipCode='" & sqlEsc(tCustZipCode.Text) & "',"
            ' Same value rules as the insert branch: flag as 0 or 1, credit amount forced numeric,
            ' date as yyyy-MM-dd.
            mSql &= " isShipSameAddr=" & Convert.ToInt32(cbSameAddr.Checked) & ","
            mSql &= " AddrShipTo='" & sqlEsc(tCustAddrShipTo.Text) & "',"
            mSql &= " CreditDay=" & tCustCreditDay.Value & ","
            If Not IsNumeric(tCreditAmount.Text) Then
                tCreditAmount.Text = "0"
            End If
            mSql &= " CreditAmount=" & CDbl(tCreditAmount.Text) & ","
            mSql &= " FirstContactDate='" & Format(dtpCustJoin.Value, "yyyy-MM-dd") & "',"
            If RadioButtonA.Checked = True Then mSql &= " Grade='A',"
            If RadioButtonB.Checked = True Then mSql &= " Grade='B',"
            If RadioButtonC.Checked = True Then mSql &= " Grade='C',"
            mSql &= " WebSite='" & sqlEsc(tCustWebSite.Text) & "',"
            mSql &= " mgrInfo='" & sqlEsc(tCustMgr.Text) & "',"
            mSql &= " contactName='" & sqlEsc(tCustContact.Text) & "',"
            mSql &= " ContactInfo ='" & sqlEsc(tContactInfo.Text) & "',"
            mSql &= " Remark='" & sqlEsc(tCustRemark.Text) & "',"
            mSql &= " taxID='" & sqlEsc(tTaxID.Text) & "',"
            mSql &= " contactPosition='" & sqlEsc(tCustContactPosition.Text) & "'"
            ' Updates the row for the customer loaded by the last selection.
            mSql &= " WHERE custID = '" & sqlEsc(targetID) & "'"
            dbSAVE(mSql)

            addLog(Me.Name, targetID, "Modify customer info " & targetID & " : " & tCustName.Text)
        End If

        MsgBox("เรียบร้อย", vbInformation + vbOKOnly, "")
        ' Reloading the list rebinds it, which can move the selection and reload the detail
        ' fields.
        refreshList()

    End Sub

    ''' <summary>
    ''' Any invoice row with this custID blocks the delete, and the first one's orderID is shown.
    ''' Only after that check is the user asked to confirm.
    ''' </summary>
    Private Sub tbDELETE_Click(sender As Object, e As EventArgs) Handles tbDELETE.Click
        Dim dt As DataTable = dbSELECT("SELECT custID, orderID FROM invoice WHERE custID='" & sqlEsc(targetID) & "'")
        If dt.Rows.Count <> 0 Then
            MsgBox("Order " & dt.Rows(0).Item("orderID") & " refer to this customer. Can't delete !", vbInformation, "")
            Exit Sub
        End If

        If MsgBox("ลบ [ " & targetName & " ]?", vbOKCancel, "") <> MsgBoxResult.Ok Then Exit Sub

        dbSAVE("DELETE FROM Ref_Customer WHERE custID='" & sqlEsc(targetID) & "'")

        ' The log target combines ID and name because the row itself no longer exists to look up.
        addLog(Me.Name, targetID & " : " & tCustName.Text, "Delete customer record " & targetID & " : " & tCustName.Text)

        MsgBox("เรียบร้อย", vbInformation + vbOKOnly, "")
        ' Fields are cleared before the reload so nothing from the deleted customer remains shown.
        clearInputFields()
        refreshList()
    End Sub

    ''' <summary>
    ''' Enables the inputs, blanks them, and seeds the name box with a prompt. Nothing is written
    ''' until Save runs the INSERT branch.
    ''' </summary>
    Private Sub tbADD_Click(sender As Object, e As EventArgs) Handles tbADD.Click
        newRecordFlag = True

        enableInputFields()
        clearInputFields()
        tCustName.Text = "ใส่ชื่อที่นี่ ..."
    End Sub


    Private Sub cbSameAddr_CheckedChanged(sender As Object, e As EventArgs) Handles cbSameAddr.CheckedChanged
        validdateShipSameAddr()
    End Sub

    ''' <summary>
    ''' While checked, ship-to is composed from address, province, country and zip, joined by ", "
    ''' (e.g. A, P, C, Z), and the box is locked. Unchecking unlocks it but keeps the composed text.
    ''' </summary>
    Public Sub validdateShipSameAddr()
        If cbSameAddr.Checked = True Then
            tCustAddrShipTo.Enabled = False
            tCustAddrShipTo.Text = tCustAddr.Text & ", " & tCustProvince.Text & ", " & tCustCountry.Text & ", " & tCustZipCode.Text
        Else
            tCustAddrShipTo.Enabled = True
        End If
    End Sub


    Private Sub tsbFilter_Click(sender As Object, e As EventArgs) Handles tsbFilter.Click
        Dim winFrom = New cust_filter
        winFrom.StartPosition = FormStartPosition.Manual
        ' Centers the dialog over this form, e.g. form X 100 and width 800 with dialog width 400
        ' gives X = 100 + 400 - 200 = 300.
        winFrom.Location = New Point(Me.Location.X + (Me.Width / 2) - (winFrom.Width / 2), Me.Location.Y + (Me.Height / 2) - (winFrom.Height / 2))

        ' Filters change only on OK. An unchecked grade becomes '' in the IN list, so with all
        ' three unchecked only rows with an empty grade are listed.
        If winFrom.ShowDialog() = DialogResult.OK Then
            filterCustName = winFrom.tFilterCust.Text
            filterCustContactPerson = winFrom.tFilterContactPerson.Text
            filterCustProvince = winFrom.tFilterProvince.Text
            If winFrom.cbFilterGradeA.Checked = True Then filterCustGradeA = "A" Else filterCustGradeA = ""
            If winFrom.cbFilterGradeB.Checked = True Then filterCustGradeB = "B" Else filterCustGradeB = ""
            If winFrom.cbFilterGradeC.Checked = True Then filterCustGradeC = "C" Else filterCustGradeC = ""

            refreshList()
        End If
    End Sub

    Private Sub tsbRefresh_Click(sender As Object, e As EventArgs) Handles tsbRefresh.Click
        refreshList()
    End Sub


    ''' <summary>
    ''' Exports every customer regardless of the current filter. Columns are renamed with Thai
    ''' headers and written to customer.xlsx, sheet Sheet1.
    ''' </summary>
    Private Sub tsbExport_Click(sender As Object, e As EventArgs) Handles tsbExport.Click
        Dim dt As DataTable = dbSELECT("SELECT custId AS รหัส, custName AS ชื่อ, taxID AS เลขที่ผู้เสียภาษี, contactName As ผู้ติดต่อ, contactPosition AS ตำแหน่งผู้ติดต่อ, contactInfo AS ข้อมูลผู้ติดต่อ, Addr AS ที่อยู่, " &
                                       "province AS จังหวัด, country AS ประเทศ, zipCode AS รหัสไปรษณีย์, phone AS โทรศัพท์, fax AS แฟกซ์, mail AS เมล์, website AS เว็บ, remark AS หมายเหตุ " &
                                       "FROM ref_customer ORDER BY custName")

        drarobex.saveExcel(dt, "customer.xlsx", "Sheet1")
    End Sub

    Private Sub tsbImport_Click(sender As Object, e As EventArgs) Handles tsbImport.Click
        Dim dialog_import As OpenFileDialog = New OpenFileDialog
        dialog_import.FileName = "customer.xlsx"
        dialog_import.Filter = "Excel file |*.xlsx"

        If dialog_import.ShowDialog() = DialogResult.OK Then
            ' A foreground thread keeps the process alive until the import finishes. The log entry
            ' below is written as soon as the thread starts, not when it ends.
            Dim p As Thread = New Thread(AddressOf importExcel)
            p.IsBackground = False
            p.Start(dialog_import.FileName)
            addLog(Me.Name, "", "Import จาก Excel เข้าฐานข้อมูล ซึ่งทำให้ข้อมูลเก่าถูกล้างทั้งหมด (delete) ")
        End If

    End Sub


    ''' <summary>
    ''' Runs on the worker thread; all UI updates go through invokeMe. The sheet is read first, then
    ''' every existing customer row is deleted before any insert.
    ''' </summary>
    Public Sub importExcel(fname As String)
        Dim barValue As Integer = 0
        Dim barPos As Integer = 5
        invokeMe(Sub() ProgressBar1.Visible = True)

        invokeMe(Sub() ProgressBar1.Value = barPos)
        Dim dt As DataTable = readExcel(fname)

        dbSAVE("DELETE FROM ref_customer")
        Dim appendFlag As Boolean = True
        ' Incremented once per inserted row but never read by the insert.
        Dim maxNum As Integer = Format(Now, "yymmdd")
        Dim mSql As String = ""

        For Each dr As DataRow In dt.Rows
            barValue += 1
            ' The bar starts at 5, and progressInc derives the next position from the rows
            ' processed so far, the total row count, and a limit of 100.
            barPos = progressInc(barPos, barValue, dt.Rows.Count, 100)
            invokeMe(Sub() ProgressBar1.Value = barPos)

            ' The first data row is skipped as the sheet's header, since appendFlag is true only
            ' for the first pass.
            If appendFlag = True Then
                appendFlag = False
                Continue For
            End If

            mSql = "INSERT INTO ref_customer(custID, custName, taxID, contactName, contactPosition, contactInfo, addr, isShipSameAddr, AddrShipTo, province, country, zipCode, phone, fax, mail, website, creditDay, creditAmount, FirstContactDate, grade, mgrInfo, remark, billCondition, chequeCondition)"
            ' Sheet columns col1 to col15 map in order to ID, name, tax ID, contact name, position
            ' and info, address, province, country, zip, phone, fax, mail, website and remark.
            ' Ship-to, credit, manager and condition fields get fixed defaults, and the grade is
            ' C.
            mSql &= " VALUES('" & sqlEsc(dr.Item("col1").ToString) & "',"
            mSql &= "'" & sqlEsc(dr.Item("col2").ToString) & "',"
            mSql &= "'" & sqlEsc(dr.Item("col3").ToString) & "',"
            mSql &= "'" & sqlEsc(dr.Item("col4").ToString) & "',"
            mSql &= "'" & sqlEsc(dr.Item("col5").ToString) & "',"
            mSql &= "'" & sqlEsc(dr.Item("col6").ToString) & "',"
            mSql &= "'" & sqlEsc(dr.Item("col7").ToString) & "',"
            mSql &= "0,"    'isShipSameAddr
            mSql &= "'',"   'AddrShipTo
            mSql &= "'" & sqlEsc(dr.Item("col8").ToString) & "',"
            mSql &= "'" & sqlEsc(dr.Item("col9").ToString) & "',"
            mSql &= "'" & sqlEsc(dr.Item("col10").ToString) & "',"
            mSql &= "'" & sqlEsc(dr.Item("col11").ToString) & "',"
            mSql &= "'" & sqlEsc(dr.Item("col12").ToString) & "',"
            mSql &= "'" & sqlEsc(dr.Item("col13").ToString) & "',"
            mSql &= "'" & sqlEsc(dr.Item("col14").ToString) & "',"
            mSql &= "0,"    'creditDay
            mSql &= "0,"    'creditAmount
            ' Imported rows get the import time as their first contact date, formatted with
            ' mySqlDate.
            mSql &= "'" & Format(Now, mySqlDate) & "',"   'FirstContactDate
            mSql &= "'C',"   'grade
            mSql &= "'',"   'mgrInfo
            mSql &= "'" & sqlEsc(dr.Item("col15").ToString) & "',"
            mSql &= "'',"   'billCondition
            mSql &= "'')"   'chequeCondition
            dbSAVE(mSql)
            maxNum += 1
        Next

        invokeMe(Sub() ProgressBar1.Visible = False)
        invokeMe(Sub() refreshList())

        invokeMe(Sub() MsgBox("เรียบร้อย", vbInformation + vbOKOnly, ""))

    End Sub

    ''' <summary>
    ''' Runs the action through Invoke only when called off the UI thread; a call made on the UI
    ''' thread does not run the action.
    ''' </summary>
    Sub invokeMe(iaction As Action)
        If Me.InvokeRequired Then Me.Invoke(iaction)
    End Sub

End Class
