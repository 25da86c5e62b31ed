' Shows one employee's reporting lines (the people they report to and the people who report to
' them), each with a reporting method, and lets users with enough rights add or remove these
' links. On load the form fills four pick lists from HrEmp and ReportMethod, binds the two grids,
' then reads the employee named by targetID, which must be set before the form loads. Add handlers
' insert into ChairManPerEmp or SubordinatePerEmp and append a matching row to the in-memory table
' behind the grid rather than querying again. Remove handlers delete the selected link and drop
' its grid row.
Imports fn

Public Class report_to

    ''' <summary>
    ''' HrEmp ID of the employee shown. It is used in every query, insert, delete and log entry, and
    ''' is compared with the picked person to refuse a self link.
    ''' </summary>
    Public targetID As String = ""

    ''' <summary>
    ''' These indices address gridChairman columns by position, so they must follow the SELECT list
    ''' in refreshChairmanPerEmp: ChairmanName is 0, Name is 1, and so on up to LastName at 6.
    ''' </summary>
    Private colReportChairmanName As Integer = 0
    Private colReportMethod As Integer = 1
    Private colReportChairmanID As Integer = 2
    Private colReportMethodID As Integer = 3
    Private colReportEmpID As Integer = 4
    Private colReportFirstName As Integer = 5
    Private colReportLastName As Integer = 6

    ''' <summary>
    ''' Positional indices for gridSubordinate, matching the SELECT list in refreshSubordinatePerEmp
    ''' in the same way.
    ''' </summary>
    Private colSubReportSubordinateName As Integer = 0
    Private colSubReportMethod As Integer = 1
    Private colSubReportSubordinateID As Integer = 2
    Private colSubReportMethodID As Integer = 3
    Private colSubReportEmpID As Integer = 4
    Private colSubReportFirstName As Integer = 5
    Private colSubReportLastName As Integer = 6

    ''' <summary>
    ''' Tables bound to the two grids; the add handlers append rows to them so a new link shows
    ''' without another query.
    ''' </summary>
    Private dtChairman As DataTable
    Private dtSubordinate As DataTable

    Private Sub MyBase_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' For any language other than en, the title gets a Thai caption and resources for
        ' currentLanguage are applied to the children of Panel1 only.
        If currentLanguage <> "en" Then
            Me.Text = "ระบบข้อมูลบุคคล : สายการบังคับบัญชา"

            Dim resources As New System.ComponentModel.ComponentResourceManager(Me.GetType())

            For Each ctl As Control In Panel1.Controls
                resources.ApplyResources(ctl, ctl.Name, New System.Globalization.CultureInfo(currentLanguage))
            Next

        End If

        ' A right level of 0 or 1 disables every button that changes links or reporting methods.
        ' The grids stay viewable.
        If GetRight_PIM("Info_ReportTo") <= 1 Then
            bMoreReportMethod.Enabled = False   'เพิ่มเติม วิธีการรายงาน
            bAddChairman.Enabled = False       'เพิ่มผู้บังคับบัญชา
            bRemoveChairman.Enabled = False    'เอาออก ผู้บังคับบัญชา
            bAddSubordinate.Enabled = False         'เพิ่มผู้ใต้บังคับบัญชา
            bRemoveSubordinate.Enabled = False      'เอาออก ผู้ใต้บังคับบัญชา
        End If

        ' Pick lists are filled and their first entries selected before the employee's details are
        ' read.
        refreshListChairman()
        refreshListSubordinate()

        ' Binding the grids here sets their headers and hidden columns even when no HrEmp row
        ' matches targetID; they are bound again with targetID only when the employee exists.
        refreshChairmanPerEmp("")
        refreshSubordinatePerEmp("")
        refreshReportMethod()
        refreshReportMethodSubordinate()

        If cbbChairman.Items.Count > 0 Then cbbChairman.SelectedIndex = 0
        If cbbReportMethod.Items.Count > 0 Then cbbReportMethod.SelectedIndex = 0
        If cbbSubordinate.Items.Count > 0 Then cbbSubordinate.SelectedIndex = 0
        If cbbReportMethodSubordinate.Items.Count > 0 Then cbbReportMethodSubordinate.SelectedIndex = 0

        Dim dt As DataTable = dbSELECT("SELECT * FROM HrEmp WHERE ID = '" & sqlValue(targetID) & "'")
        ' Each name field is checked for NULL before Decode; a NULL field leaves its text box
        ' empty.
        If dt.Rows.Count <> 0 Then
            If IsDBNull(dt.Rows(0).Item("EmpID")) = True Then
                tEmpID.Text = ""
            Else
                tEmpID.Text = Decode(dt.Rows(0).Item("EmpID"))
            End If
            If IsDBNull(dt.Rows(0).Item("FirstName")) = True Then
                tFirstNameTH.Text = ""
            Else
                tFirstNameTH.Text = Decode(dt.Rows(0).Item("FirstName"))
            End If
            If IsDBNull(dt.Rows(0).Item("MiddleName")) = True Then
                tMiddleNameTH.Text = ""
            Else
                tMiddleNameTH.Text = Decode(dt.Rows(0).Item("MiddleName"))
            End If
            If IsDBNull(dt.Rows(0).Item("LastName")) = True Then
                tLastNameTH.Text = ""
            Else
                tLastNameTH.Text = Decode(dt.Rows(0).Item("LastName"))
            End If
            If IsDBNull(dt.Rows(0).Item("FirstNameENG")) = True Then
                tFirstNameEN.Text = ""
            Else
                tFirstNameEN.Text = Decode(dt.Rows(0).Item("FirstNameENG"))
            End If
            If IsDBNull(dt.Rows(0).Item("MiddleNameENG")) = True Then
                tMiddleNameEN.Text = ""
            Else
                tMiddleNameEN.Text = Decode(dt.Rows(0).Item("MiddleNameENG"))
            End If
            If IsDBNull(dt.Rows(0).Item("LastNameENG")) = True Then
                tLastNameEN.Text = ""
            Else
                tLastNameEN.Text = Decode(dt.Rows(0).Item("LastNameENG"))
            End If

            refreshChairmanPerEmp(targetID)
            refreshSubordinatePerEmp(targetID)

        End If

        ' The picture control is view-only and reads table imageEmp with picID set to targetID
        ' plus "_1", so ID "42" gives "42_1".
        myPic1.AddLogApp = Me.Name

        myPic1.AllowChange = False
        myPic1.picTable = "imageEmp"
        myPic1.picID = targetID & "_1"
        myPic1.AddLogPicID = targetID
        myPic1.viewPic()

    End Sub

    Public Sub refreshChairmanPerEmp(EmpID As String)

        ' mySpace fills a placeholder column that the loop below overwrites with the decoded first
        ' and last name; rows come ordered by reporting method ID.
        dtChairman = dbSELECT("SELECT " & mySpace & " AS ChairmanName, Name, ChairmanID, ReportMethodID, EmpID, FirstName, LastName FROM vChairmanPerEmp" _
                              & " WHERE EmpID='" & sqlValue(EmpID) & "' ORDER By ReportMethodID")

        For i As Integer = 0 To dtChairman.Rows.Count - 1
            dtChairman.Rows(i).Item("ChairmanName") = Decode(dtChairman.Rows(i).Item("FirstName")) & " " & Decode(dtChairman.Rows(i).Item("LastName"))
        Next

        ' Only the built name and the method name stay visible; IDs and raw names are hidden but
        ' kept for the remove handler. MultiSelect is off so SelectedRows(0) is the only selected
        ' row.
        gridChairman.DataSource = dtChairman
        gridChairman.Columns(colReportChairmanName).HeaderText = "Chairman"
        gridChairman.Columns(colReportChairmanName).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        gridChairman.Columns(colReportMethod).HeaderText = "Reporting Method"
        gridChairman.Columns(colReportMethod).Width = 160
        gridChairman.Columns(colReportChairmanID).Visible = False
        gridChairman.Columns(colReportMethodID).Visible = False
        gridChairman.Columns(colReportEmpID).Visible = False
        gridChairman.Columns(colReportFirstName).Visible = False
        gridChairman.Columns(colReportLastName).Visible = False

        gridChairman.MultiSelect = False

    End Sub

    Public Sub refreshSubordinatePerEmp(EmpID As String)

        ' Same shape as the chairman query, so the colSubReport indices line up with this SELECT
        ' list.
        dtSubordinate = dbSELECT("SELECT " & mySpace & " AS SubordinateName, Name, SubordinateID, ReportMethodID, EmpID, FirstName, LastName FROM vSubordinatePerEmp" _
                              & " WHERE EmpID='" & sqlValue(EmpID) & "' ORDER By ReportMethodID")

        For i As Integer = 0 To dtSubordinate.Rows.Count - 1
            dtSubordinate.Rows(i).Item("SubordinateName") = Decode(dtSubordinate.Rows(i).Item("FirstName")) & " " & Decode(dtSubordinate.Rows(i).Item("LastName"))
        Next

        gridSubordinate.DataSource = dtSubordinate
        gridSubordinate.Columns(colSubReportSubordinateName).HeaderText = "Subordinate"
        gridSubordinate.Columns(colSubReportSubordinateName).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        gridSubordinate.Columns(colSubReportMethod).HeaderText = "Reporting Method"
        gridSubordinate.Columns(colSubReportMethod).Width = 160
        gridSubordinate.Columns(colSubReportSubordinateID).Visible = False
        gridSubordinate.Columns(colSubReportMethodID).Visible = False
        gridSubordinate.Columns(colSubReportEmpID).Visible = False
        gridSubordinate.Columns(colSubReportFirstName).Visible = False
        gridSubordinate.Columns(colSubReportLastName).Visible = False

        gridSubordinate.MultiSelect = False

    End Sub

    Public Sub refreshReportMethod()

        ' The combo is bound only when at least one method exists; otherwise it keeps no items and
        ' the add handlers stop with a message.
        Dim dt As Object = dbSELECT("SELECT ID, Name FROM ReportMethod ORDER By Name")

        If dt.Rows.Count <> 0 Then
            cbbReportMethod.DisplayMember = "Name"
            cbbReportMethod.ValueMember = "ID"
            cbbReportMethod.DataSource = dt

        End If

    End Sub

    Public Sub refreshListChairman()

        ' The SQL orders by the placeholder, so names are not yet in order; after the loop fills
        ' FullName, DefaultView.Sort orders the list the combo displays. ValueMember ID makes
        ' SelectedValue an HrEmp ID, the same key as targetID.
        Dim dt As Object = dbSELECT("SELECT ID, empID, " & mySpace & " AS FullName, firstName, lastName FROM HrEmp ORDER By FullName")

        For i As Object = 0 To dt.Rows.Count - 1
            dt.Rows(i).Item("FullName") = Decode(dt.Rows(i).Item("firstName")) & " " & Decode(dt.Rows(i).Item("lastName"))
        Next

        If dt.Rows.Count <> 0 Then
            dt.DefaultView.Sort = "FullName"
            cbbChairman.DisplayMember = "FullName"
            cbbChairman.ValueMember = "ID"
            cbbChairman.DataSource = dt

        End If

    End Sub

    Public Sub refreshListSubordinate()

        ' A separate query gives this combo its own table, so its selection moves independently of
        ' cbbChairman.
        Dim dt As Object = dbSELECT("SELECT ID, empID, " & mySpace & " AS FullName, firstName, lastName FROM HrEmp ORDER By FullName")

        For i As Object = 0 To dt.Rows.Count - 1
            dt.Rows(i).Item("FullName") = Decode(dt.Rows(i).Item("firstName")) & " " & Decode(dt.Rows(i).Item("lastName"))
        Next

        If dt.Rows.Count <> 0 Then
            dt.DefaultView.Sort = "FullName"
            cbbSubordinate.DisplayMember = "FullName"
            cbbSubordinate.ValueMember = "ID"
            cbbSubordinate.DataSource = dt

        End If

    End Sub

    Public Sub refreshReportMethodSubordinate()

        ' Its own copy of the method list, so the subordinate method combo selects independently
        ' of cbbReportMethod.
        Dim dt As Object = dbSELECT("SELECT ID, Name FROM ReportMethod ORDER By Name")

        If dt.Rows.Count <> 0 Then
            cbbReportMethodSubordinate.DisplayMember = "Name"
            cbbReportMethodSubordinate.ValueMember = "ID"
            cbbReportMethodSubordinate.DataSource = dt

        End If

    End Sub

    Private Sub bMoreReportMethod_Click(sender As Object, e As EventArgs) Handles bMoreReportMethod.Click
        ' The dialog is modal; the lists are reloaded only after it closes, whatever its result.
        Dim f As New Ref_PIM_ReportMethod
        f.StartPosition = FormStartPosition.CenterParent
        f.ShowDialog()
        ' Both reporting method lists are reloaded here.
        refreshReportMethod()
        refreshReportMethodSubordinate()
    End Sub

    Private Sub bAddChairman_Click(sender As Object, e As EventArgs) Handles bAddChairman.Click

        ' Checks run in order: both lists non-empty, then no self link. Any failure shows a
        ' message and writes nothing.
        If cbbChairman.Items.Count = 0 Then
            MsgBox("Require [Chairman] !", MsgBoxStyle.Information)
            Exit Sub
        End If

        If cbbReportMethod.Items.Count = 0 Then
            MsgBox("Require [Reporting Method] !", MsgBoxStyle.Information)
            Exit Sub
        End If

        If cbbChairman.SelectedValue = targetID Then
            MsgBox("Not allow to add yourselve !", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim logMsg As String = "[ReportTo - Chairman " & cbbChairman.Text & "] for " & tFirstNameTH.Text & " " & tLastNameTH.Text
        ' On OK the database row is inserted first, then the log entry, then the grid row; Cancel
        ' changes nothing.
        If MsgBox("Add " & logMsg & " ?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then

            dbSAVE("INSERT INTO ChairManPerEmp(EmpID, ChairmanID, ReportMethodID) VALUES('" & sqlValue(targetID) & "','" & sqlValue(cbbChairman.SelectedValue) & "'," & cbbReportMethod.SelectedValue & ")")

            addLog(c_main.Name, targetID, "Modify employee info - Add Boss ReportTo [" & tEmpID.Text & " : " & tFirstNameEN.Text & " " & tLastNameEN.Text & "]")

            ' The new row takes its name and method text from the combos. FirstName and LastName
            ' stay empty because the displayed name is already built and those columns are hidden.
            Dim nRow As DataRow
            nRow = dtChairman.NewRow
            nRow("ChairmanName") = cbbChairman.Text
            nRow("Name") = cbbReportMethod.Text
            nRow("ChairmanID") = cbbChairman.SelectedValue
            nRow("ReportMethodID") = cbbReportMethod.SelectedValue
            nRow("EmpID") = targetID
            nRow("FirstName") = ""
            nRow("LastName") = ""
            dtChairman.Rows.Add(nRow)

            gridChairman.Refresh()

            ' Both combos go back to their first entry; the checks above guarantee the lists are
            ' not empty.
            cbbChairman.SelectedIndex = 0
            cbbReportMethod.SelectedIndex = 0

        End If

    End Sub

    Private Sub bRemoveChairman_Click(sender As Object, e As EventArgs) Handles bRemoveChairman.Click

        ' Without a selected row nothing happens.
        If gridChairman.SelectedRows.Count = 0 Then Exit Sub

        ' Keys are read from hidden cells by column index while the row still exists, since the
        ' grid row is removed below.
        Dim oChairmanName As String = gridChairman.SelectedRows(0).Cells(colReportChairmanName).Value
        Dim oChairmanID As String = gridChairman.SelectedRows(0).Cells(colReportChairmanID).Value
        Dim oMethodID As String = gridChairman.SelectedRows(0).Cells(colReportMethodID).Value
        Dim oEmpID As String = gridChairman.SelectedRows(0).Cells(colReportEmpID).Value

        Dim logMsg As String = "[ReportTo - Chairman " & oChairmanName & "] for " & tFirstNameTH.Text & " " & tLastNameTH.Text
        If MsgBox("Delete " & logMsg & " ?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then

            ' The delete matches on employee, chairman and reporting method, so only the link of
            ' the selected row goes.
            dbSAVE("DELETE FROM ChairManPerEmp WHERE EmpID='" & sqlValue(targetID) & "' AND ChairmanID='" & sqlValue(oChairmanID) & "' AND ReportMethodID=" & sqlValue(oMethodID))

            addLog(c_main.Name, targetID, "Modify employee info - Remove Boss ReportTo [" & tEmpID.Text & " : " & tFirstNameEN.Text & " " & tLastNameEN.Text & "]")

            ' The grid is bound to dtChairman, so removing the grid row also removes it from the
            ' table.
            For Each row As DataGridViewRow In gridChairman.SelectedRows
                gridChairman.Rows.Remove(row)
            Next

            gridChairman.RefreshEdit()

        End If


    End Sub

    Private Sub bAddSubordinate_Click(sender As Object, e As EventArgs) Handles bAddSubordinate.Click

        If cbbSubordinate.Items.Count = 0 Then
            MsgBox("Require [Subordinate] !", MsgBoxStyle.Information)
            Exit Sub
        End If

        If cbbReportMethodSubordinate.Items.Count = 0 Then
            MsgBox("Require [Reporting Method] !", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The duplicate check ignores the reporting method, so a person already linked as
        ' subordinate with any method is refused. This keeps one row per employee and subordinate
        ' pair from this form. It runs before the self check.
        Dim dt As DataTable = dbSELECT("SELECT * FROM SubordinatePerEmp WHERE EmpID='" & sqlValue(targetID) & "' AND SubordinateID='" & sqlValue(cbbSubordinate.SelectedValue) & "'")
        If dt.Rows.Count <> 0 Then
            MsgBox("Already exist [" & cbbSubordinate.Text & "] !", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' SelectedValue holds the HrEmp ID (ValueMember), so this refuses linking the employee to
        ' themselves.
        If cbbSubordinate.SelectedValue = targetID Then
            MsgBox("Not allow to add yourselve !", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim logMsg As String = "[ReportTo - Subordinate " & cbbSubordinate.Text & "] for " & tFirstNameTH.Text & " " & tLastNameTH.Text
        If MsgBox("Add " & logMsg & " ?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then

            ' Same order as the chairman add: insert, log, then append a local row instead of
            ' requerying.
            dbSAVE("INSERT INTO SubordinatePerEmp(EmpID, SubordinateID, ReportMethodID) VALUES('" & sqlValue(targetID) & "','" & sqlValue(cbbSubordinate.SelectedValue) & "'," & cbbReportMethodSubordinate.SelectedValue & ")")

            addLog(c_main.Name, targetID, "Modify employee info - Add ReportTo Subordinate [" & tEmpID.Text & " : " & tFirstNameEN.Text & " " & tLastNameEN.Text & "]")

            Dim nRow As DataRow
            nRow = dtSubordinate.NewRow
            nRow("SubordinateName") = cbbSubordinate.Text
            nRow("Name") = cbbReportMethodSubordinate.Text
            nRow("SubordinateID") = cbbSubordinate.SelectedValue
            nRow("ReportMethodID") = cbbReportMethodSubordinate.SelectedValue
            nRow("EmpID") = targetID
            nRow("FirstName") = ""
            nRow("LastName") = ""
            dtSubordinate.Rows.Add(nRow)

            gridSubordinate.Refresh()

            ' Resets both subordinate combos; they are known to be non-empty from the checks
            ' above.
            cbbSubordinate.SelectedIndex = 0
            cbbReportMethodSubordinate.SelectedIndex = 0

        End If

    End Sub

    Private Sub bRemoveSubordinate_Click(sender As Object, e As EventArgs) Handles bRemoveSubordinate.Click

        If gridSubordinate.SelectedRows.Count = 0 Then Exit Sub

        ' Only the name and subordinate ID are read; the method is not needed because the delete
        ' below matches the pair alone.
        Dim oSubordinateName As String = gridSubordinate.SelectedRows(0).Cells(colSubReportSubordinateName).Value
        Dim oSubordinateID As String = gridSubordinate.SelectedRows(0).Cells(colSubReportSubordinateID).Value

        Dim logMsg As String = "[ReportTo - Subordinate " & oSubordinateName & "] for " & tFirstNameTH.Text & " " & tLastNameTH.Text
        If MsgBox("Delete " & logMsg & " ?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then

            ' Matches employee and subordinate only, so every method row for that pair is removed.
            ' This fits the one-pair rule kept by the add handler.
            dbSAVE("DELETE FROM SubordinatePerEmp WHERE EmpID='" & sqlValue(targetID) & "' AND SubordinateID='" & sqlValue(oSubordinateID) & "'")

            addLog(c_main.Name, targetID, "Modify employee info - Delete ReportTo Subordinate [" & tEmpID.Text & " : " & tFirstNameEN.Text & " " & tLastNameEN.Text & "]")

            ' Removing the bound grid row also drops it from dtSubordinate.
            For Each row As DataGridViewRow In gridSubordinate.SelectedRows
                gridSubordinate.Rows.Remove(row)
            Next

            gridSubordinate.RefreshEdit()

        End If


    End Sub

    ''' <summary>
    ''' Converts the value to text, with Nothing giving an empty string, and doubles each single
    ''' quote so the result can sit inside a quoted SQL literal; a'b becomes a''b.
    ''' </summary>
    Private Function sqlValue(value As Object) As String
        Return Replace(Convert.ToString(value), "'", "''")
    End Function
End Class
