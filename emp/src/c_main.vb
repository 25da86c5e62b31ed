Imports fn

''' <summary>
''' The employee module's main form: the list of employees (HrEmp, decoded), and from it every
''' form of the module for the selected employee, the module's references, definitions and
''' reports, and the employee's loans. Its Name is the module under which the employee forms log.
''' </summary>
Public Class c_main
    ''' <summary>HrEmp.ID of the selected employee; set it before the form loads to open on that employee.</summary>
    Public id As String = ""
    ''' <summary>The last filter given, applied to the decoded rows (the stored fields are encoded).</summary>
    Dim filter As Ask_Filter_Emp

    ''' <summary>
    ''' The menu lambdas below read id and emp(...) only when an entry is clicked, so each form
    ''' opens for the employee and loan selected at that moment, not at load time.
    ''' </summary>
    Private Sub MyBase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = lg("Personnel information system", "ระบบข้อมูลบุคคล")
        tsEmp.Text = lg("Employee", "พนักงาน")
        tsRecord.Text = lg("Records", "ข้อมูลพนักงาน")
        tsLoan.Text = lg("Loans", "เงินกู้")
        tsRef.Text = lg("References", "ข้อมูลอ้างอิง")
        tsReport.Text = lg("Reports", "รายงาน")
        lLoan.Text = lg("Loans of the employee (new loan: scheme and amount)", "เงินกู้ของพนักงาน (เพิ่ม: แผนเงินกู้และจำนวนเงิน)")
        bLoanAdd.Text = lg("New loan", "เพิ่มเงินกู้")

        ' These two entries do not go through item, so they need no selected employee, and each
        ' refreshes the list itself only when its dialog returns OK.
        tsEmp.DropDownItems.Add(lg("New employee", "เพิ่มพนักงานใหม่"), Nothing, AddressOf newEmp)
        tsEmp.DropDownItems.Add(lg("Filter", "กรองรายชื่อ"), Nothing, AddressOf filterEmp)
        ' Without a grid argument, the entry opens whether or not an employee is selected.
        item(tsEmp, "Employee card settings", "ปรับแต่งการพิมพ์บัตรพนักงาน", Function() New Ask_EmpCardParam)

        ' Passing gEmp stops each record entry from opening a form while the grid has no current
        ' row.
        item(tsRecord, "Personal data", "ข้อมูลส่วนตัว", Function() New personal With {.targetID = id, .targetName = emp("Name")}, gEmp)
        item(tsRecord, "Emergency contacts", "ผู้ติดต่อกรณีฉุกเฉิน", Function() New contact_emerg With {.targetID = id}, gEmp)
        item(tsRecord, "Education", "การศึกษา", Function() New edu With {.targetID = id}, gEmp)
        item(tsRecord, "Work experience", "ประสบการณ์ทำงาน", Function() New work_exp With {.targetID = id}, gEmp)
        item(tsRecord, "Licences", "ใบอนุญาต", Function() New license With {.targetID = id}, gEmp)
        item(tsRecord, "Attachments", "ไฟล์แนบ", Function() New file_attach With {.targetID = id}, gEmp)
        item(tsRecord, "Reporting lines", "สายการบังคับบัญชา", Function() New report_to With {.targetID = id}, gEmp)
        item(tsRecord, "Health", "สุขภาพ", Function() New health With {.targetID = id, .targetName = emp("Name")}, gEmp)
        item(tsRecord, "Rewards", "รางวัล", Function() New reward With {.targetID = id, .targetName = emp("Name")}, gEmp)
        item(tsRecord, "Penalties", "การลงโทษ", Function() New punish With {.targetID = id, .targetName = emp("Name")}, gEmp)
        item(tsRecord, "Promotions", "การปรับเลื่อน", Function() New promote With {.targetID = id, .targetName = emp("Name")}, gEmp)
        item(tsRecord, "Probation", "ทดลองงาน", Function() New probation With {.targetID = id, .targetName = emp("Name"), .targetIdCorp = emp("Code")}, gEmp)
        item(tsRecord, "Guarantee", "การค้ำประกัน", Function() New guarantee_detail With {.targetID = id, .targetName = emp("Name")}, gEmp)
        ' contract matches Func(Of Form), so its c_contract query runs on each click and chooses
        ' ADD or EDIT for the employee selected then.
        item(tsRecord, "Employment contract", "สัญญาจ้างงาน", AddressOf contract, gEmp)
        item(tsRecord, "Provident fund", "กองทุนสำรองเลี้ยงชีพ", Function() New pf With {.targetID = id, .targetName = emp("Name")}, gEmp)
        item(tsRecord, "Leave entitlements", "สิทธิ์การลา", Function() New c_leave_emp With {.id_emp = id, .name_emp = emp("Name")}, gEmp)
        ' getRunNumber("HR") is called on every click, so each opening of a certificate asks for a
        ' document ID; hrSalary is given the decoded employee code.
        item(tsRecord, "Salary certificate", "หนังสือรับรองเงินเดือน", Function() New repSalaryConfirm With {.ID = id, .documentID = getRunNumber("HR"), .reportName = "repSalaryConfirm.rdl", .empSalary = hrSalary(emp("Code"))}, gEmp)
        item(tsRecord, "Work certificate", "หนังสือรับรองการทำงาน", Function() New repWorkConfirm With {.ID = id, .documentID = getRunNumber("HR"), .reportName = "repWorkConfirm.rdl"}, gEmp)

        ' Loan entries need a current row in gLoan; loan() then gives that row's c_loan id.
        item(tsLoan, "Payout", "จ่ายเงินกู้", Function() New loan_issue With {.id_loan = loan()}, gLoan)
        item(tsLoan, "Repayment", "รับชำระคืนเงินกู้", Function() New loan_receive With {.id_loan = loan()}, gLoan)
        item(tsLoan, "History", "ประวัติเงินกู้", Function() New loan_hist With {.id_loan = loan()}, gLoan)

        ' Reference and definition editors take no employee and open with no selection needed.
        item(tsRef, "Branches", "สาขา", Function() New c_ref_branch)
        item(tsRef, "Departments and sections", "แผนกและหน่วยงาน", Function() New c_ref_dept)
        item(tsRef, "Departments (PIM)", "แผนก (PIM)", Function() New Ref_PIM_Department)
        item(tsRef, "Positions", "ตำแหน่ง", Function() New Ref_PIM_Position)
        item(tsRef, "Pay grades", "ระดับเงินเดือน", Function() New Ref_PIM_PayGrade)
        item(tsRef, "Incomes", "รายได้", Function() New Ref_PIM_Income)
        item(tsRef, "Currencies", "สกุลเงิน", Function() New Ref_PIM_Currency)
        item(tsRef, "Name prefixes", "คำนำหน้าชื่อ", Function() New Ref_PIM_NamePrefix)
        item(tsRef, "Nationalities", "สัญชาติ", Function() New Ref_PIM_Nationality)
        item(tsRef, "Races", "เชื้อชาติ", Function() New Ref_PIM_Race)
        item(tsRef, "Religions", "ศาสนา", Function() New Ref_PIM_Religion)
        item(tsRef, "Marital statuses", "สถานภาพสมรส", Function() New Ref_PIM_MaritalStatus)
        item(tsRef, "Military statuses", "สถานภาพทางทหาร", Function() New Ref_PIM_MilitaryStatus)
        item(tsRef, "Relations", "ความสัมพันธ์", Function() New Ref_PIM_Relation)
        item(tsRef, "Report methods", "วิธีการรายงาน", Function() New Ref_PIM_ReportMethod)
        item(tsRef, "Provident funds", "กองทุนสำรองเลี้ยงชีพ", Function() New pfdef)
        item(tsRef, "Loan schemes", "แผนเงินกู้", Function() New loandef)

        ' Reports also open with no employee selected; emp then returns "" and targetName is
        ' empty.
        item(tsReport, "Income adjustments", "รายงานการปรับรายได้", Function() New repIncomeAdjust With {.targetName = emp("Name")})
        item(tsReport, "Time attendance", "รายงานการลงเวลา", Function() New repTA With {.targetName = emp("Name")})

        ' Fills the grid and the loan-scheme combo after the menus exist.
        refreshList()
    End Sub

    ''' <summary>A menu entry that shows the form make gives; with need, only while need has a selected row.</summary>
    Sub item(menu As ToolStripDropDownButton, en As String, th As String, make As Func(Of Form), Optional need As DataGridView = Nothing)
        menu.DropDownItems.Add(lg(en, th), Nothing, Sub()
                                                        If need IsNot Nothing AndAlso need.CurrentRow Is Nothing Then Exit Sub
                                                        Dim f As Form = make()
                                                        f.StartPosition = FormStartPosition.CenterScreen
                                                        ' ShowDialog blocks until the form closes, and the
                                                        ' refresh after it runs whatever the dialog
                                                        ' returned.
                                                        f.ShowDialog()
                                                        ' The form may have changed what the lists show.
                                                        refreshList()
                                                    End Sub)
    End Sub

    ''' <summary>A column of the selected employee's row, "" with no row.</summary>
    Function emp(col As String) As String
        ' Reads by column name, so col must be one of the aliases that refreshList selects, such
        ' as Code, Name or ID.
        If gEmp.CurrentRow Is Nothing Then Return ""
        Return gEmp.CurrentRow.Cells(col).Value.ToString
    End Function

    Function loan() As String
        If gLoan.CurrentRow Is Nothing Then Return ""
        Return gLoan.CurrentRow.Cells("id").Value.ToString
    End Function

    Sub refreshList()
        ' Rebinding gEmp below fires SelectionChanged, which overwrites id with the first row's
        ' ID; keep holds the previous selection so it can be restored afterwards.
        Dim keep As String = id
        ' ID must stay the last column, because the decode loop stops one short of it: with these
        ' ten columns, i runs from 0 to 8.
        Dim dt As DataTable = dbSELECT("SELECT EmpID AS Code, name AS Name, FirstNameENG, LastNameENG, departmentName AS Department, positionName AS Position, EmpLevel, FirstName, LastName, ID FROM HrEmp")
        For Each r As DataRow In dt.Rows
            ' ID, the last column, is stored plain.
            For i As Integer = 0 To dt.Columns.Count - 2
                r(i) = Decode(r(i))
            Next
            ' The filter sees decoded text. A deleted row stays in dt but drops out of
            ' DefaultView, which by default shows only current rows.
            If Not isShown(r) Then r.Delete()
        Next
        ' The sort is set on the view, not the table, so rows are ordered by decoded code, then by
        ' name.
        dt.DefaultView.Sort = "Code, Name"
        gEmp.DataSource = dt.DefaultView
        gEmp.Columns("FirstName").Visible = False
        gEmp.Columns("LastName").Visible = False
        gEmp.Columns("ID").Visible = False
        ' Setting CurrentCell fires SelectionChanged again, which puts id back to keep and reloads
        ' that employee's loans; if keep was filtered out or is "", id stays on the first row's
        ' ID.
        For Each row As DataGridViewRow In gEmp.Rows
            If row.Cells("ID").Value.ToString = keep Then gEmp.CurrentCell = row.Cells("Code")
        Next
        ' The scheme combo is rebuilt on every refresh, so a scheme added in loandef shows up once
        ' that editor closes.
        cbLoandef.DisplayMember = "name"
        cbLoandef.ValueMember = "id"
        cbLoandef.DataSource = dbSELECT("SELECT id, name FROM c_loandef ORDER BY name")
    End Sub

    Private Sub gEmp_SelectionChanged(sender As Object, e As EventArgs) Handles gEmp.SelectionChanged
        ' id follows the grid, so every item lambda and bLoanAdd act on the row just selected.
        id = emp("ID")
        ' loan() reads the id column of this result.
        gLoan.DataSource = dbSELECT("SELECT id, name_loan, amt_loan, total_paid, total_return FROM c_loan WHERE id_emp=@p0 ORDER BY id", id)
    End Sub

    ''' <summary>
    ''' Names match the Thai or the English name, ignoring case; an employee with no level counts
    ''' as the first level, as personal shows it.
    ''' </summary>
    Function isShown(r As DataRow) As Boolean
        ' Until a filter is accepted, every employee is shown.
        If filter Is Nothing Then Return True
        ' IndexOf gives -1 for a level not in the list, which is raised to 0. Example: with From
        ' at index 2 and To at index 4, a level at index 3 is shown, while an unknown level counts
        ' as 0 and is hidden.
        Dim lvl As Integer = Math.Max(0, filter.cbbEmpLevel_From.Items.IndexOf(r("EmpLevel")))
        ' Each name test searches the Thai and English names joined by a space, so "Som" matches
        ' either one.
        Return has(r("FirstName") & " " & r("FirstNameENG"), filter.tName.Text) AndAlso
            has(r("LastName") & " " & r("LastNameENG"), filter.tSurname.Text) AndAlso
            has(r("Department"), filter.tDeptName.Text) AndAlso
            lvl >= filter.cbbEmpLevel_From.SelectedIndex AndAlso lvl <= filter.cbbEmpLevel_To.SelectedIndex
    End Function

    ''' <summary>
    ''' An empty part is found at index 0, so a blank filter box lets every row through.
    ''' </summary>
    Function has(s As String, part As String) As Boolean
        Return s.IndexOf(part, StringComparison.OrdinalIgnoreCase) >= 0
    End Function

    Private Sub filterEmp(sender As Object, e As EventArgs)
        Dim f As New Ask_Filter_Emp
        f.StartPosition = FormStartPosition.CenterScreen
        ' Only OK replaces the filter; Cancel keeps the previous one. The dialog object is kept,
        ' and isShown reads its controls later.
        If f.ShowDialog() = DialogResult.OK Then
            filter = f
            refreshList()
        End If
    End Sub

    ''' <summary>Ask_NewEmp only asks for the four names; the row is written here, encoded as personal reads it.</summary>
    Private Sub newEmp(sender As Object, e As EventArgs)
        Dim f As New Ask_NewEmp
        f.StartPosition = FormStartPosition.CenterScreen
        If f.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' id is set before the insert so that refreshList selects the new employee, provided the
        ' filter shows it.
        id = getID()
        ' No form sets the work fields, which payroll reads: a new employee is at the main branch, with no
        ' employment status or shift yet.
        dbSAVE("INSERT INTO HrEmp(ID, isActive, name, FirstName, LastName, FirstNameENG, LastNameENG, Branch, EmploymentStatus, WorkShift) VALUES(@p0, 1, @p1, @p2, @p3, @p4, @p5, (SELECT mainBranch FROM Company), '', '')",
               id, Encode(f.tFirstNameTH.Text & " " & f.tLastNameTH.Text), Encode(f.tFirstNameTH.Text), Encode(f.tLastNameTH.Text), Encode(f.tFirstNameEN.Text), Encode(f.tLastNameEN.Text))
        ' The log is keyed by the new employee's ID and names the employee in English.
        addLog(Name, id, "Add employee [" & f.tFirstNameEN.Text & " " & f.tLastNameEN.Text & "]")
        refreshList()
    End Sub

    ''' <summary>No form lists c_contract: the employee's latest contract opens for editing, else a new one.</summary>
    Function contract() As Form
        ' Rows(0) is the contract with the highest id for the selected employee.
        Dim dt As DataTable = dbSELECT("SELECT id FROM c_contract WHERE id_emp=@p0 ORDER BY id DESC", id)
        If dt.Rows.Count = 0 Then Return New jobcontract_detail With {.actionMode = "ADD", .targetIdEmp = id, .targetName = emp("Name")}
        Return New jobcontract_detail With {.actionMode = "EDIT", .targetID = dt.Rows(0)("id").ToString, .targetIdEmp = id, .targetName = emp("Name")}
    End Function

    Private Sub tLoanAmt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tLoanAmt.KeyPress
        inputNumericOnly(sender, e)
    End Sub

    ''' <summary>A loan of the chosen scheme for the selected employee, nothing paid out or repaid yet.</summary>
    Private Sub bLoanAdd_Click(sender As Object, e As EventArgs) Handles bLoanAdd.Click
        ' Val parses a leading number: an empty box gives 0 and is refused, while "12abc" is taken
        ' as 12.
        If id = "" OrElse cbLoandef.SelectedValue Is Nothing OrElse Val(tLoanAmt.Text) <= 0 Then
            showMessage("ต้องเลือก [พนักงาน] [แผนเงินกู้] และใส่ [จำนวนเงิน] !", "Require [Employee], [Loan scheme] and [Amount] !", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' The loan id comes from the same "HR" run number as the certificates' document IDs.
        Dim loanId As String = getRunNumber("HR")
        ' @p5 puts the amount in both amt_loan and total_loan; the deduction, paid and returned
        ' totals start at 0, and both auto flags start off.
        dbSAVE("INSERT INTO c_loan(id, id_loan, name_loan, id_emp, name_emp, amt_loan, amt_deduct, total_loan, total_paid, total_return, isAutoPaid, isAutoDeduct) VALUES(@p0, @p1, @p2, @p3, @p4, @p5, 0, @p5, 0, 0, 0, 0)",
               loanId, cbLoandef.SelectedValue, cbLoandef.Text, id, emp("Name"), Val(tLoanAmt.Text))
        ' The entry is logged under the new loan id, while newEmp logs under the employee id.
        addLog(Name, loanId, "เพิ่มเงินกู้ [ " & cbLoandef.Text & " ] จำนวน [ " & Val(tLoanAmt.Text) & " ] ให้กับพนักงาน [ " & emp("Name") & " ]")
        tLoanAmt.Text = ""
        ' The rebind in refreshList reselects the employee, and the SelectionChanged that follows
        ' reloads gLoan, which is how the new loan appears.
        refreshList()
    End Sub
End Class
