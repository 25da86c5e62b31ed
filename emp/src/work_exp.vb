' Shows one employee's work-experience entries and lets the user add or remove them. On load the
' form localizes its panels and limits editing by the user's right level. It then fills the name
' boxes from the HrEmp row whose ID equals targetID and calls refreshWorkExpPerEmp, which loads
' and decodes that employee's WorkExpPerEmp rows into dtWorkExp, the source of gridWorkExp. The
' add and remove handlers write to the database first, log through drarobex.addLog, and then
' change the grid in place rather than querying again. targetID must be set before the form loads,
' because every query and the picture ID are built from it.
Imports System.ComponentModel
Imports fn

Public Class work_exp
    Public targetID As String = ""
    ''' <summary>
    ''' These indices must follow the column order of the SELECT in refreshWorkExpPerEmp (Company 0
    ''' through EmpID 5). If that list is reordered without updating them, widths, formats and the
    ''' hidden column land on the wrong fields.
    ''' </summary>
    Private colWorkExpCompany As Integer = 0
    Private colWorkExpPosition As Integer = 1
    Private colWorkExpStart As Integer = 2
    Private colWorkExpEnd As Integer = 3
    Private colWorkExpSalary As Integer = 4
    Private colWorkExpEmpID As Integer = 5
    ''' <summary>
    ''' Backs gridWorkExp. It is replaced on each refresh, and the add handler appends rows to it.
    ''' </summary>
    Private dtWorkExp As DataTable


    Private Sub work_exp_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Multi language
        If Not (drarobex.currentLanguage = "en") Then
            Me.Text = "ระบบข้อมูลบุคคล : ประสบการณ์การทํางาน"
            Dim mlResources As ComponentResourceManager = New ComponentResourceManager(Me.GetType)
            For Each ctl As Control In Panel1.Controls
                mlResources.ApplyResources(ctl, ctl.Name, New Globalization.CultureInfo(drarobex.currentLanguage))
            Next
            For Each ctl As Control In Panel2.Controls
                mlResources.ApplyResources(ctl, ctl.Name, New Globalization.CultureInfo(drarobex.currentLanguage))
            Next
        End If


        '------------------------- Check Right ------------------------
        If drarobex.GetRight_PIM("Info_WorkExp") <= 1 Then
            ' Right levels 0 and 1 are held to read-only; any other value leaves the buttons as
            ' designed.
            bAddWorkExp.Enabled = False
            bRemoveWorkExp.Enabled = False
            tEmpID.ReadOnly = True
            tFirstNameTH.ReadOnly = True
            tMiddleNameTH.ReadOnly = True
            tLastNameTH.ReadOnly = True
            tFirstNameEN.ReadOnly = True
            tMiddleNameEN.ReadOnly = True
            tLastNameEN.ReadOnly = True
        End If

        '-------------------------- Show Data -------------------------
        Dim dtTemp As DataTable = drarobex.dbSELECT("SELECT * FROM HrEmp WHERE ID = '" & Replace(targetID, "'", "''") & "'")
        ' The row count converts to Boolean, so zero rows skips filling the boxes and loading the
        ' grid, and any other count is True. Only the first row is read.
        If dtTemp.Rows.Count Then
            'tEmpID
            If IsDBNull(dtTemp.Rows(0)("EmpID")) Then
                tEmpID.Text = ""
            Else
                tEmpID.Text = drarobex.Decode(dtTemp.Rows(0)("EmpID"))
            End If
            'tFirstNameTH
            If IsDBNull(dtTemp.Rows(0)("FirstName")) Then
                tFirstNameTH.Text = ""
            Else
                tFirstNameTH.Text = drarobex.Decode(dtTemp.Rows(0)("FirstName"))
            End If
            'tMiddleNameTH
            If IsDBNull(dtTemp.Rows(0)("MiddleName")) Then
                tMiddleNameTH.Text = ""
            Else
                tMiddleNameTH.Text = drarobex.Decode(dtTemp.Rows(0)("MiddleName"))
            End If
            'tLastNameTH
            If IsDBNull(dtTemp.Rows(0)("LastName")) Then
                tLastNameTH.Text = ""
            Else
                tLastNameTH.Text = drarobex.Decode(dtTemp.Rows(0)("LastName"))
            End If
            'tFirstNameEN
            If IsDBNull(dtTemp.Rows(0)("FirstNameENG")) Then
                tFirstNameEN.Text = ""
            Else
                tFirstNameEN.Text = drarobex.Decode(dtTemp.Rows(0)("FirstNameENG"))
            End If
            'tMiddleNameEN
            If IsDBNull(dtTemp.Rows(0)("MiddleNameENG")) Then
                tMiddleNameEN.Text = ""
            Else
                tMiddleNameEN.Text = drarobex.Decode(dtTemp.Rows(0)("MiddleNameENG"))
            End If
            'tLastNameEN
            If IsDBNull(dtTemp.Rows(0)("LastNameENG")) Then
                tLastNameEN.Text = ""
            Else
                tLastNameEN.Text = drarobex.Decode(dtTemp.Rows(0)("LastNameENG"))
            End If

            ' The grid is loaded only when the employee row exists.
            refreshWorkExpPerEmp(targetID)
        End If

        ' Load Picture
        myPic1.AddLogApp = Me.Name
        myPic1.AllowChange = False
        myPic1.picTable = "imageEmp"
        myPic1.picID = targetID & "_1"
        myPic1.AddLogPicID = targetID
        myPic1.viewPic()
    End Sub

    ''' <summary>
    ''' Ordering by StartDate lists entries oldest first. Company, Position and Salary are decoded
    ''' in place, so the grid and the remove handler both see plain text.
    ''' </summary>
    Sub refreshWorkExpPerEmp(EmpID As String)
        'Call data
        dtWorkExp = drarobex.dbSELECT("SELECT Company, Position, StartDate, EndDate, Salary, EmpID FROM WorkExpPerEmp WHERE EmpID='" & Replace(EmpID, "'", "''") & "' ORDER By StartDate")

        'Convert
        For x As Integer = 0 To dtWorkExp.Rows.Count - 1
            dtWorkExp.Rows(x)("Company") = drarobex.Decode(dtWorkExp.Rows(x)("Company"))
            dtWorkExp.Rows(x)("Position") = drarobex.Decode(dtWorkExp.Rows(x)("Position"))
            ' Salary is decoded, parsed by CDbl and reformatted with separators; for example,
            ' 1234567.5 becomes "1,234,567.5" and 25000 becomes "25,000". A decoded value that
            ' CDbl cannot parse throws here.
            dtWorkExp.Rows(x)("Salary") = Format(CDbl(drarobex.Decode(dtWorkExp.Rows(x)("Salary"))), "##,###,##0.##")
        Next

        'Show
        gridWorkExp.DataSource = dtWorkExp
        ' Company takes whatever width the fixed-width columns leave over.
        gridWorkExp.Columns(colWorkExpCompany).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        gridWorkExp.Columns(colWorkExpPosition).Width = 120
        gridWorkExp.Columns(colWorkExpStart).Width = 80
        gridWorkExp.Columns(colWorkExpStart).DefaultCellStyle.Format = "dd MMM yyyy"
        gridWorkExp.Columns(colWorkExpEnd).Width = 80
        gridWorkExp.Columns(colWorkExpEnd).DefaultCellStyle.Format = "dd MMM yyyy"
        gridWorkExp.Columns(colWorkExpSalary).Width = 100
        gridWorkExp.Columns(colWorkExpSalary).DefaultCellStyle.Format = "##,###,##0.##"
        gridWorkExp.Columns(colWorkExpSalary).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        gridWorkExp.Columns(colWorkExpSalary).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        gridWorkExp.Columns(colWorkExpEmpID).Visible = False
        ' With single selection, the remove handler sees at most one selected row.
        gridWorkExp.MultiSelect = False

        ' Only "en" and "th" set headers; any other language keeps the headers taken from the
        ' query's column names.
        Select Case drarobex.currentLanguage
            Case "en"
                gridWorkExp.Columns(colWorkExpCompany).HeaderText = "Work in Company"
                gridWorkExp.Columns(colWorkExpPosition).HeaderText = "Position"
                gridWorkExp.Columns(colWorkExpStart).HeaderText = "Join Date"
                gridWorkExp.Columns(colWorkExpEnd).HeaderText = "End Date"
                gridWorkExp.Columns(colWorkExpSalary).HeaderText = "Income"
            Case "th"
                gridWorkExp.Columns(colWorkExpCompany).HeaderText = "ประสบการณ์การทํางาน"
                gridWorkExp.Columns(colWorkExpPosition).HeaderText = "ตำแหน่ง"
                gridWorkExp.Columns(colWorkExpStart).HeaderText = "เริ่มวันที่"
                gridWorkExp.Columns(colWorkExpEnd).HeaderText = "สิ้นสุดวันที่"
                gridWorkExp.Columns(colWorkExpSalary).HeaderText = "รายได้"
        End Select
    End Sub

    ''' <summary>
    ''' Checks run in order (company, position, then date range) and stop at the first failure with
    ''' a message.
    ''' </summary>
    Private Sub bAddWorkExp_Click(sender As Object, e As EventArgs) Handles bAddWorkExp.Click
        If tWorkExpCompany.Text = "" Then
            MsgBox("Require [Work in Company] !", MsgBoxStyle.Information, "")
            Exit Sub
        End If

        If tWorkExpPosition.Text = "" Then
            MsgBox("Require [Position] !", MsgBoxStyle.Information, "")
            Exit Sub
        End If

        ' Equal dates pass. A start one day after the end is rejected.
        If dtpWorkExpStart.Value > dtpWorkExpEnd.Value Then
            MsgBox("Invalidate date range !", MsgBoxStyle.Information, "")
            Exit Sub
        End If

        ' A blank salary becomes "0" so the CDbl calls below get a number. The box keeps this 0
        ' even if the user cancels.
        If tWorkExpSalary.Text = "" Then tWorkExpSalary.Text = "0"

        Dim strMsg As String = "[Work Experience] of " & tFirstNameTH.Text & " " & tLastNameTH.Text
        If MsgBox("Add " & strMsg & " ?", MsgBoxStyle.OkCancel, "") = MsgBoxResult.Ok Then

            ' Salary is stored as the CStr of its CDbl value before encoding, and both dates are
            ' stored as yyyy-MM-dd text. Company and position are encoded here so the DELETE in
            ' the remove handler can match them by encoding the same text again.
            drarobex.dbSAVE("INSERT INTO WorkExpPerEmp(EmpID, Company, Position, StartDate, EndDate, Salary) " _
                          & "VALUES('" & Replace(targetID, "'", "''") & "','" & Replace(drarobex.Encode(tWorkExpCompany.Text), "'", "''") & "','" & Replace(drarobex.Encode(tWorkExpPosition.Text), "'", "''") & "', " _
                          & "'" & Format(dtpWorkExpStart.Value, "yyyy-MM-dd") & "','" & Format(dtpWorkExpEnd.Value, "yyyy-MM-dd") & "','" & Replace(drarobex.Encode(CStr(CDbl(tWorkExpSalary.Text))), "'", "''") & "')")
            drarobex.addLog(c_main.Name, targetID, "Modify employee info - Add Work Experience [" & tEmpID.Text & " : " & tFirstNameEN.Text & " " & tLastNameEN.Text & "]")

            '-------------------------------- Refresh Data -------------------------------
            Dim NewRow As DataRow = dtWorkExp.NewRow
            ' The new row holds plain display values, like the rows decoded by
            ' refreshWorkExpPerEmp. It is appended at the end whatever its StartDate, and date
            ' order returns only on the next refresh.
            NewRow("EmpID") = targetID
            NewRow("Company") = tWorkExpCompany.Text
            NewRow("Position") = tWorkExpPosition.Text
            NewRow("StartDate") = Format(dtpWorkExpStart.Value, "yyyy-MM-dd")
            NewRow("EndDate") = Format(dtpWorkExpEnd.Value, "yyyy-MM-dd")
            NewRow("Salary") = Format(CDbl(tWorkExpSalary.Text), "##,###,##0.##")
            dtWorkExp.Rows.Add(NewRow)
            gridWorkExp.Refresh()

            '-------------------------- Clear data in form ---------------------------
            tWorkExpCompany.Text = ""
            ' Inputs are cleared only after a confirmed save; on Cancel the user's entries stay in
            ' the boxes.
            tWorkExpPosition.Text = ""
            dtpWorkExpStart.Value = Date.Now
            dtpWorkExpEnd.Value = Date.Now()
            tWorkExpSalary.Text = ""
        End If

    End Sub

    Private Sub bRemoveWorkExp_Click(sender As Object, e As EventArgs) Handles bRemoveWorkExp.Click
        If gridWorkExp.SelectedRows.Count = 0 Then Exit Sub
        ' Values come from the grid's first selected row, which holds the decoded text the DELETE
        ' encodes again.
        Dim WorkExpCompany As String = CStr(gridWorkExp.SelectedRows(0).Cells(colWorkExpCompany).Value)
        Dim WorkExpPosition As String = CStr(gridWorkExp.SelectedRows(0).Cells(colWorkExpPosition).Value)
        ' Dates are rebuilt as yyyy-MM-dd to match the format the add handler writes, so the
        ' equality test in the DELETE can match.
        Dim WorkExpStart As String = Format(CDate(gridWorkExp.SelectedRows(0).Cells(colWorkExpStart).Value), "yyyy-MM-dd")
        Dim WorkExpEnd As String = Format(CDate(gridWorkExp.SelectedRows(0).Cells(colWorkExpEnd).Value), "yyyy-MM-dd")
        Dim ConfirmMsgBox As MsgBoxResult = MsgBox("ลบรายการ " & "[Work Experience] of " & tFirstNameTH.Text & " " & tLastNameTH.Text & " ?", MsgBoxStyle.OkCancel, "")
        If ConfirmMsgBox = MsgBoxResult.Ok Then
            ' The delete matches EmpID, Company, Position and both dates of the selected row, so
            ' entries with the same company and position but other dates are kept.
            drarobex.dbSAVE("DELETE FROM WorkExpPerEmp WHERE EmpID='" & Replace(targetID, "'", "''") & "' AND Company='" & Replace(drarobex.Encode(WorkExpCompany), "'", "''") & "' AND Position='" & Replace(drarobex.Encode(WorkExpPosition), "'", "''") & "' AND StartDate='" & WorkExpStart & "' AND EndDate='" & WorkExpEnd & "'")
            drarobex.addLog(c_main.Name, targetID, "Modify employee info - Remove Work Experience [" & tEmpID.Text & " : " & tFirstNameEN.Text & " " & tLastNameEN.Text & "]")
            '------------------ Remove Data
            For Each row As DataGridViewRow In gridWorkExp.SelectedRows
                ' The row is removed from the grid directly, without a second query, so the grid
                ' and the database stay aligned only if the DELETE succeeded.
                gridWorkExp.Rows.Remove(row)
            Next
            gridWorkExp.RefreshEdit()
        End If
    End Sub

    Private Sub tWorkExpSalary_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tWorkExpSalary.KeyPress
        ' Each key press in the salary box goes to drarobex.inputNumericOnly, which receives the
        ' event arguments and can act on the key there.
        drarobex.inputNumericOnly(sender, e)
    End Sub

End Class
