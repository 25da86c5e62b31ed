' Keeps the CompanyBranch table in step with a form that has a branch list and a panel of text
' boxes for editing. Loading the form applies localized texts and permission-based enabling, then
' fills the list; choosing an entry loads that row into the fields. The newRecordFlag field
' decides whether Save inserts or updates, so a new branch needs Add first, or an empty list.
' Every statement is built by concatenating field text passed through sqlText, and each insert,
' update or delete is followed by addLog and a list refresh.
Imports System.ComponentModel
Imports fn.drarobex

Public NotInheritable Class branch

    ''' <summary>
    ''' Shared buffer for SQL built by refreshList and Save. Each use starts by assigning it again,
    ''' so text from an earlier statement never carries over.
    ''' </summary>
    Dim mSql As String = ""
    ''' <summary>
    ''' True from Add until an insert succeeds or the user confirms cancelling. Save reads it to
    ''' choose INSERT over UPDATE, and a selection change reads it before discarding the typed
    ''' fields.
    ''' </summary>
    Dim newRecordFlag As Boolean = False

    Private Sub branch_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Only the direct children of Panel1 are relocalized. With "en" the designer texts stay as
        ' they are.
        If currentLanguage <> "en" Then
            Dim resources As _
            ComponentResourceManager = New ComponentResourceManager(Me.GetType())
            Dim c As System.Windows.Forms.Control
            For Each c In Panel1.Controls
                resources.ApplyResources(c, c.Name, New Globalization.CultureInfo(currentLanguage))
            Next
        End If

        'Check permission
        Dim p As Integer = GetRight("sys_company")
        ' Right 1 makes the form read-only and 2 allows editing. Any other value leaves the panel
        ' and buttons as the designer set them.
        If p = 1 Then
            Panel1.Enabled = False
            tbADD.Enabled = False
            tbDELETE.Enabled = False
            tbSAVE.Enabled = False
        ElseIf p = 2 Then
            Panel1.Enabled = True
            tbADD.Enabled = True
            tbDELETE.Enabled = True
            tbSAVE.Enabled = True
        End If

        'Show tooltips
        'Create the ToolTip and associate with the Form container.
        Dim toolTip1 As New ToolTip()
        ' Two tooltips with identical timing, one for the ID control and one for the branch-name
        ' label.
        Dim toolTip2 As New ToolTip()

        'Set up the delays for the ToolTip
        toolTip1.AutoPopDelay = 5000
        toolTip2.AutoPopDelay = 5000
        toolTip1.InitialDelay = 1000
        toolTip2.InitialDelay = 1000
        toolTip1.ReshowDelay = 500
        toolTip2.ReshowDelay = 500

        ' Force the ToolTip text to be displayed whether Or Not the form is active.
        toolTip1.ShowAlways = True
        toolTip2.ShowAlways = True

        'Set up ToolTip
        toolTip1.SetToolTip(ID, "Require unique ID")
        toolTip2.SetToolTip(lBranchName, "Require branch name")

        ' The list is filled last, after permissions are set, so the first row loaded by selection
        ' appears in an already enabled or disabled panel.
        refreshList()
    End Sub

    Public Sub refreshList()
        mSql = "SELECT branchID, branchName FROM CompanyBranch"
        ' Sorting by name means list order does not follow branchID.
        mSql = mSql & " ORDER BY branchName"
        Dim dt As DataTable = dbSELECT(mSql)
        ' An empty result would leave the previous binding in place, so the else branch unbinds
        ' the list instead.
        If dt.Rows.Count <> 0 Then
            With lbBranch
                .DisplayMember = "branchName"
                .ValueMember = "branchID"
                .DataSource = dt
            End With
        Else
            ' This removes rows left over from the previous binding, which would otherwise still
            ' show after the last branch is deleted.
            lbBranch.DataSource = Nothing 'work aroundwhen all records were deleted
        End If
    End Sub

    Sub enableInputFields()
        Panel1.Enabled = True
    End Sub

    Sub disableInputFields()
        Panel1.Enabled = False
    End Sub

    Sub clearInputFields()
        tID.Text = ""
        tName.Text = ""
        tAddrENG.Text = ""
        tProvince.Text = ""
        tCountry.Text = ""
        tZipCode.Text = ""
        tAddrTHAI.Text = ""
        tPhone.Text = ""
        tFax.Text = ""
        tSso.Text = ""
        tTax.Text = ""
    End Sub

    ''' <summary>
    ''' Doubles each single quote so a value stays inside its quoted literal, e.g. O'Neil becomes
    ''' 'O''Neil'.
    ''' </summary>
    Private Function sqlText(value As Object) As String
        Return Replace(CStr(value), "'", "''")
    End Function

    Private Sub lbBranch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbBranch.SelectedIndexChanged
        ' A new record is in progress. OK drops it, while Cancel exits and keeps the typed fields,
        ' although the list selection has already moved.
        If newRecordFlag Then
            If MsgBox("ยกเลิกการเพิ่มรายการ?", MsgBoxStyle.OkCancel, "") = MsgBoxResult.Ok Then
                newRecordFlag = False
            Else
                Exit Sub
            End If
        End If
        Call clearInputFields()
        ' The ID is locked for existing rows because the update uses it as the WHERE key. Editing
        ' it would update a different row, or none at all.
        tID.Enabled = False

        ' The full row is read from the database because the bound list table holds only branchID
        ' and branchName.
        Dim dt As DataTable = dbSELECT("SELECT * FROM CompanyBranch WHERE branchID = '" & sqlText(lbBranch.SelectedValue) & "'")
        If dt.Rows.Count <> 0 Then
            tID.Text = dt.Rows(0).Item("branchID")
            tName.Text = dt.Rows(0).Item("branchName")
            tAddrENG.Text = dt.Rows(0).Item("AddressENG")
            tProvince.Text = dt.Rows(0).Item("Province")
            tCountry.Text = dt.Rows(0).Item("Country")
            tZipCode.Text = dt.Rows(0).Item("ZipCode")
            tAddrTHAI.Text = dt.Rows(0).Item("Address")
            tPhone.Text = dt.Rows(0).Item("Phone")
            tFax.Text = dt.Rows(0).Item("Fax")
            tSso.Text = dt.Rows(0).Item("SsoSiteCode")
            tTax.Text = dt.Rows(0).Item("TaxSiteCode")
        End If
    End Sub

    Private Sub tbLOG_Click(sender As Object, e As EventArgs) Handles tbLOG.Click
        ' The log form receives the module name, the caption plus branch name, and the ID. It is
        ' disposed once the modal dialog closes.
        Dim form As New log With {.targetModule = Me.Name, .targetName = Me.Text & " " & tName.Text, .targetID = tID.Text}
        form.StartPosition = FormStartPosition.CenterParent
        form.ShowDialog()
        form.Dispose()

    End Sub

    Private Sub tbSAVE_Click(sender As Object, e As EventArgs) Handles tbSAVE.Click
        ' With no branches listed there is no row to update, so Save inserts even if Add was never
        ' pressed.
        If lbBranch.Items.Count = 0 Then
            newRecordFlag = True
        End If
        If tID.Text = "" Then
            MsgBox("ต้องใสรหัสสาขา!", MsgBoxStyle.Exclamation, "")
            tID.Focus()
            Exit Sub
        End If
        If tName.Text = "" Then
            MsgBox("ต้องใส่ชื่อสาขา!", MsgBoxStyle.Exclamation, "")
            tName.Focus()
            Exit Sub
        End If

        ' Only lengths are checked: the tax code must have exactly 4 characters and the social
        ' security code exactly 6. For example, "12A4" passes.
        If tTax.Text.Length <> 4 Then
            MsgBox("เลขที่สาขาที่ได้จากสรรพากรต้องมี 4 หลัก!", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If

        If tSso.Text.Length <> 6 Then
            MsgBox("ลำดับที่สาขาที่ได้จากประกันสังคมต้องมี 6 หลัก!", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If

        If MsgBox("บันทึก?", MsgBoxStyle.OkCancel, "") = MsgBoxResult.Ok Then 'save
            If newRecordFlag Then
                'Check duplicate ของหนักให้สุด
                ' Refuses a branch ID that already exists before inserting.
                Dim dt As DataTable = dbSELECT("SELECT branchID FROM Companybranch WHERE branchID='" & sqlText(tID.Text) & "'")
                ' Any row found means the ID is taken. Nothing is written and focus returns to the
                ' ID box.
                If dt.Rows.Count <> 0 Then
                    MsgBox("รหัสสาขาซ้ำ!", MsgBoxStyle.Information, "")
                    tID.Focus()
                    Exit Sub
                End If
                '----------------------------------------------------
                mSql = "INSERT INTO Companybranch(branchID, branchName, AddressENG, Province, Country, ZipCode, Address, Phone, Fax, SsoSiteCode, TaxSiteCode)"
                mSql = mSql & " VALUES('" & sqlText(tID.Text) & "',"
                mSql = mSql & "'" & sqlText(tName.Text) & "',"
                mSql = mSql & "'" & sqlText(tAddrENG.Text) & "',"
                mSql = mSql & "'" & sqlText(tProvince.Text) & "',"
                mSql = mSql & "'" & sqlText(tCountry.Text) & "',"
                mSql = mSql & "'" & sqlText(tZipCode.Text) & "',"
                mSql = mSql & "'" & sqlText(tAddrTHAI.Text) & "',"
                mSql = mSql & "'" & sqlText(tPhone.Text) & "',"
                mSql = mSql & "'" & sqlText(tFax.Text) & "',"
                mSql = mSql & "'" & sqlText(tSso.Text) & "',"
                mSql = mSql & "'" & sqlText(tTax.Text) & "')"
                dbSAVE(mSql)
                ' The flag is cleared before refreshList runs, so a selection change raised by
                ' rebinding does not ask about cancelling the add.
                newRecordFlag = False
                addLog(Me.Name, tID.Text, "Add new branch " & tID.Text & " : " & tName.Text)

            Else 'edit record    
                ' branchID is not in the SET list. Only the other columns change for the row whose
                ' ID is shown.
                mSql = "UPDATE Companybranch "
                mSql = mSql & " SET branchName='" & sqlText(tName.Text) & "',"
                mSql = mSql & " AddressENG='" & sqlText(tAddrENG.Text) & "',"
                mSql = mSql & " Province='" & sqlText(tProvince.Text) & "',"
                mSql = mSql & " Country='" & sqlText(tCountry.Text) & "',"
                mSql = mSql & " ZipCode='" & sqlText(tZipCode.Text) & "',"
                mSql = mSql & " Address='" & sqlText(tAddrTHAI.Text) & "',"
                mSql = mSql & " Phone='" & sqlText(tPhone.Text) & "',"
                mSql = mSql & " Fax='" & sqlText(tFax.Text) & "',"
                mSql = mSql & " SsoSiteCode='" & sqlText(tSso.Text) & "',"
                mSql = mSql & " TaxSiteCode='" & sqlText(tTax.Text) & "'"
                mSql = mSql & " WHERE branchID = '" & sqlText(tID.Text) & "'"
                dbSAVE(mSql)
                addLog(Me.Name, tID.Text, "Modify company branch info " & tID.Text & " : " & tName.Text)
            End If
            ' The list is refreshed after both insert and update, so a new or renamed branch
            ' appears in its sorted position.
            MsgBox("Save completed", MsgBoxStyle.Information, "")
            Call refreshList()
        End If

    End Sub



    Private Sub tbDELETE_Click(sender As Object, e As EventArgs) Handles tbDELETE.Click
        ' A branch that Company.mainBranch still points to is never deleted.
        Dim dt As DataTable = dbSELECT("SELECT mainBranch FROM Company WHERE mainBranch='" & sqlText(tID.Text) & "'")
        If dt.Rows.Count <> 0 Then
            MsgBox("ลบไม่ได้! เพราะถูกเลือกเป็นสาขาหลัก", MsgBoxStyle.Information, "")
        Else
            If MsgBox("ลบ [ " & tName.Text & " ]?", MsgBoxStyle.OkCancel, "") = MsgBoxResult.Ok Then
                dbSAVE("DELETE FROM CompanyBranch WHERE branchID='" & sqlText(tID.Text) & "'")
                addLog(Me.Name, tID.Text & " : " & tName.Text, "Delete branch record " & tID.Text & " : " & tName.Text)
                MsgBox("เรียบร้อย", MsgBoxStyle.Information, "")
                ' The fields are cleared before the list is rebound, so the deleted branch's data
                ' does not stay on screen when the list becomes empty.
                Call clearInputFields()
                Call refreshList()
            End If
        End If


    End Sub

    Private Sub tbADD_Click(sender As Object, e As EventArgs) Handles tbADD.Click
        ' The flag is set before the fields are cleared, and tID is re-enabled because selecting a
        ' row locked it.
        newRecordFlag = True
        tID.Enabled = True
        enableInputFields()
        clearInputFields()
    End Sub


End Class
