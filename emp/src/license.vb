' Shows one employee's licences in a form and lets the user add or remove them. Before the form is
' shown, the caller must set targetID. The Load handler uses it to read the employee's names from
' HrEmp, to fill the licence grid through refreshLicensePerEmp, and to show the photo. The add and
' remove handlers write to LicensePerEmp and log the change. They then change the grid's own rows,
' so the table is not queried again.
Imports fn

Public Class license

    ''' <summary>
    ''' Key of the employee record. Load, add and remove all use it in their WHERE clauses and log
    ''' entries, and it also forms the picture ID.
    ''' </summary>
    Public targetID As String = ""

    Private Sub license_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' For any language other than "en", the window title is replaced. Resources are then
        ' applied only to the direct child controls of Panel1 and Panel2, using that culture.
        If drarobex.currentLanguage <> "en" Then
            Text = "ระบบข้อมูลบุคคล : ใบอนุญาตที่มี"
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(Me.GetType)
            For Each ctrl As Control In Panel1.Controls
                resources.ApplyResources(ctrl, ctrl.Name, New System.Globalization.CultureInfo(drarobex.currentLanguage))
            Next
            For Each ctrl As Control In Panel2.Controls
                resources.ApplyResources(ctrl, ctrl.Name, New System.Globalization.CultureInfo(drarobex.currentLanguage))
            Next
        End If
        '-----------------------Lock-----------------------
        If drarobex.GetRight_PIM("Info_License") <= 1 Then
            bAddLicense.Enabled = False
            bRemoveLicense.Enabled = False
            tEmpID.ReadOnly = True
            tFirstNameTH.ReadOnly = True
            tMiddleNameTH.ReadOnly = True
            tLastNameTH.ReadOnly = True
            tFirstNameEN.ReadOnly = True
            tMiddleNameEN.ReadOnly = True
            tLastNameEN.ReadOnly = True
        End If
        Dim dt As DataTable = drarobex.dbSELECT("SELECT * FROM HrEmp WHERE ID = '" & SqlText(targetID) & "'")
        ' If the employee row is found, each null column is shown as an empty box and every other
        ' value is passed through Decode. The licence list is loaded only when the employee row
        ' exists.
        If dt.Rows.Count <> 0 Then
            If IsDBNull(dt.Rows(0)("EmpID")) Then : tEmpID.Text = ""
            Else : tEmpID.Text = drarobex.Decode(dt.Rows(0)("EmpID"))
            End If
            If IsDBNull(dt.Rows(0)("FirstName")) Then : tFirstNameTH.Text = ""
            Else : tFirstNameTH.Text = drarobex.Decode(dt.Rows(0)("FirstName"))
            End If
            If IsDBNull(dt.Rows(0)("MiddleName")) Then : tMiddleNameTH.Text = ""
            Else : tMiddleNameTH.Text = drarobex.Decode(dt.Rows(0)("MiddleName"))
            End If
            If IsDBNull(dt.Rows(0)("LastName")) Then : tLastNameTH.Text = ""
            Else : tLastNameTH.Text = drarobex.Decode(dt.Rows(0)("LastName"))
            End If
            If IsDBNull(dt.Rows(0)("FirstNameENG")) Then : tFirstNameEN.Text = ""
            Else : tFirstNameEN.Text = drarobex.Decode(dt.Rows(0)("FirstNameENG"))
            End If
            If IsDBNull(dt.Rows(0)("MiddleNameENG")) Then : tMiddleNameEN.Text = ""
            Else : tMiddleNameEN.Text = drarobex.Decode(dt.Rows(0)("MiddleNameENG"))
            End If
            If IsDBNull(dt.Rows(0)("LastNameENG")) Then : tLastNameEN.Text = ""
            Else : tLastNameEN.Text = drarobex.Decode(dt.Rows(0)("LastNameENG"))
            End If
            refreshLicensePerEmp(targetID)
        End If
        ' The picture control's properties are all set before viewPic is called. The picture ID is
        ' targetID plus "_1", and AllowChange False keeps the photo view-only.
        myPic1.AddLogApp = Me.Name
        myPic1.AllowChange = False
        myPic1.picTable = "imageEmp"
        myPic1.picID = targetID & "_1"
        myPic1.AddLogPicID = targetID
        myPic1.viewPic()
    End Sub

    ''' <summary>
    ''' Grid column indexes. They follow the column order of the SELECT in refreshLicensePerEmp:
    ''' Name 0, ID 1, IssueDate 2, ExpireDate 3, EmpID 4.
    ''' </summary>
    Dim colLicenseName As Integer = 0
    Dim colLicenseID As Integer = 1
    Dim colLicenseIssue As Integer = 2
    Dim colLicenseExpire As Integer = 3
    Dim colLicenseEmpID As Integer = 4

    Dim dtLicense As DataTable

    ''' <summary>
    ''' Doubles every single quote so a value can sit inside a quoted SQL literal, for example
    ''' O'Neil becomes O''Neil.
    ''' </summary>
    Private Function SqlText(value As String) As String
        Return Replace(value, "'", "''")
    End Function

    Private Sub bAddLicense_Click(sender As Object, e As EventArgs) Handles bAddLicense.Click
        ' The checks run in order and stop at the first failure. An issue date equal to the expiry
        ' date passes; only an issue date later than the expiry date is rejected.
        If tLicenseName.Text = "" Then : MsgBox("Require [License Name] !", vbInformation, "")
        ElseIf tLicenseID.Text = "" Then : MsgBox("Require [License Number] !", vbInformation, "")
        ElseIf dtpLicenseIssue.Value > dtpLicenseExpire.Value Then : MsgBox("Invalid date range !", vbInformation, "")
        Else
            Dim Ntxt As String = "[License] of " & tFirstNameTH.Text & " " & tLastNameTH.Text
            If MsgBox("Add " & Ntxt & " ?", vbOKCancel, "") = vbOK Then
                ' The name and number are stored encoded, and the dates are written as yyyy-MM-dd
                ' text.
                drarobex.dbSAVE("INSERT INTO LicensePerEmp(EmpID, Name, ID, IssueDate, ExpireDate) VALUES('" & SqlText(targetID) & "','" & SqlText(drarobex.Encode(tLicenseName.Text)) & "','" & SqlText(drarobex.Encode(tLicenseID.Text)) & "','" & Format(dtpLicenseIssue.Value, "yyyy-MM-dd") & "','" & Format(dtpLicenseExpire.Value, "yyyy-MM-dd") & "')")
                drarobex.addLog(c_main.Name, targetID, "Modify employee info - Add License [" & tEmpID.Text & " : " & tFirstNameEN.Text & " " & tLastNameEN.Text & "]")
                ' The new row holds the plain, unencoded text, matching the rows
                ' refreshLicensePerEmp decoded. This lets the grid show it without reloading.
                Dim drNew As DataRow = dtLicense.NewRow
                drNew("EmpID") = targetID
                drNew("Name") = tLicenseName.Text
                drNew("ID") = tLicenseID.Text
                drNew("IssueDate") = Format(dtpLicenseIssue.Value, "yyyy-MM-dd")
                drNew("ExpireDate") = Format(dtpLicenseExpire.Value, "yyyy-MM-dd")
                dtLicense.Rows.Add(drNew)
                gridLicense.Refresh()
                tLicenseName.Text = ""
                tLicenseID.Text = ""
                dtpLicenseIssue.Value = Now
                dtpLicenseExpire.Value = Now
            End If
        End If
    End Sub

    Private Sub bRemoveLicense_Click(sender As Object, e As EventArgs) Handles bRemoveLicense.Click
        ' With MultiSelect turned off, the first selected row is the only one.
        If gridLicense.SelectedRows.Count = 0 Then Exit Sub
        Dim sName As String = gridLicense.SelectedRows(0).Cells(colLicenseName).Value
        Dim sID As String = gridLicense.SelectedRows(0).Cells(colLicenseID).Value
        Dim sEmpID As String = gridLicense.SelectedRows(0).Cells(colLicenseEmpID).Value
        Dim Ntxt As String = "[License] of " & tFirstNameTH.Text & " " & tLastNameTH.Text
        If MsgBox("Delete " & Ntxt & " ?", vbOKCancel, "") = vbOK Then
            ' The grid holds decoded values, so they are encoded again here to match what is
            ' stored in the table.
            drarobex.dbSAVE("DELETE FROM LicensePerEmp WHERE EmpID='" & SqlText(targetID) & "' AND Name='" & SqlText(drarobex.Encode(sName)) & "' AND ID='" & SqlText(drarobex.Encode(sID)) & "'")
            drarobex.addLog(c_main.Name, targetID, "Modify employee info - Remove License [" & tEmpID.Text & " : " & tFirstNameEN.Text & " " & tLastNameEN.Text & "]")
            For Each itm As DataGridViewRow In gridLicense.SelectedRows
                gridLicense.Rows.Remove(itm)
            Next
            gridLicense.RefreshEdit()
        End If
    End Sub

    Sub refreshLicensePerEmp(EmpID As String)
        ' Name and ID come back encoded and are decoded in place, before the table is bound to the
        ' grid.
        dtLicense = drarobex.dbSELECT("SELECT Name, ID, IssueDate, ExpireDate, EmpID FROM LicensePerEmp WHERE EmpID='" & SqlText(EmpID) & "' ORDER By Name")
        For i As Integer = 0 To dtLicense.Rows.Count - 1
            dtLicense.Rows(i)("Name") = drarobex.Decode(dtLicense.Rows(i)("Name"))
            dtLicense.Rows(i)("ID") = drarobex.Decode(dtLicense.Rows(i)("ID"))
        Next
        gridLicense.DataSource = dtLicense
        gridLicense.Columns(colLicenseName).HeaderText = "License Type"
        gridLicense.Columns(colLicenseName).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        gridLicense.Columns(colLicenseID).HeaderText = "License Number"
        gridLicense.Columns(colLicenseID).Width = 120
        gridLicense.Columns(colLicenseIssue).HeaderText = "Issued"
        gridLicense.Columns(colLicenseIssue).Width = 80
        gridLicense.Columns(colLicenseIssue).DefaultCellStyle.Format = "dd MMM yyyy"
        gridLicense.Columns(colLicenseExpire).HeaderText = "Expire"
        gridLicense.Columns(colLicenseExpire).Width = 80
        gridLicense.Columns(colLicenseExpire).DefaultCellStyle.Format = "dd MMM yyyy"
        ' EmpID stays in the table but is hidden from view.
        gridLicense.Columns(colLicenseEmpID).Visible = False
        gridLicense.MultiSelect = False
    End Sub

End Class
