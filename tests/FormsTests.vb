Imports System.Globalization
Imports app_main
Imports emp
Imports tool

''' <summary>
''' Every form of app_main, emp and tool opens as its opener makes it (the public fields it sets,
''' on a fresh database, signed in as admin) and shows the layout its resources give. Each
''' form's opener and fields come from its "New form" in the code; forms nothing opens
''' (device_detail, Gen_History, c_leave_emp_ask) open bare. The base forms Ref_PIM_IdName and
''' select_list open only as the forms deriving from them.
''' </summary>
Public Class FormsTests

    Const EmpId As String = "E1", EmpCode As String = "HR000001", Nm As String = "Somchai Jaidee", PeriodId As String = "P1"

    ''' <summary>
    ''' A fresh database, admin signed in, with the rows the forms open on: an employee on a day
    ''' shift, this month's payroll period with his payroll row and punch archive, a room let on a
    ''' contract with this month's bill.
    ''' </summary>
    Private Sub start()
        FreshStart()
        Assert.True(signIn("admin", "admin"))
        Dim month As New Date(Today.Year, Today.Month, 1)
        dbSAVE("INSERT INTO c_shift(id, name, isDaily, hrs_day) VALUES('S1', 'Day', 0, 8)")
        dbSAVE("INSERT INTO HrEmp(ID, EmpID, isActive, name, FirstName, LastName, FirstNameENG, LastNameENG, WorkShift, branch, EmploymentStatus) VALUES(@p0, @p1, 1, @p2, @p3, @p4, @p3, @p4, 'S1', '00000', '1')",
               EmpId, Encode(EmpCode), Encode(Nm), Encode("Somchai"), Encode("Jaidee"))
        dbSAVE("INSERT INTO c_payroll_period(id, name, dayFrom, dayTo, status) VALUES(@p0, @p1, @p2, @p3, 'รอ')", PeriodId, Format(month, "yyyy-MM"), Format(month, mySqlDate), Format(month.AddMonths(1).AddDays(-1), mySqlDate))
        addPayroll(PeriodId, EmpCode, "R1")
        dbSAVE("CREATE TABLE c_punch_" & Format(month, "yyyy_MM") & " (punch DATETIME, id_emp VARCHAR(255))")
        dbSAVE("INSERT INTO c_room(id, name, amt, cnt, warrantee, isAvai, is_fix_elect, fix_month_elect, is_fix_water, fix_month_water, lastmeter_elect, lastmeter_water) VALUES('R1', 'A101', 3500, 2, 5000, 1, 0, 0, 0, 0, 0, 0)")
        dbSAVE("INSERT INTO c_room_contract(id, id_room, guest_name, contract_name, isdone_contract) VALUES('CT1', 'R1', 'Somchai', 'Somchai', 1)")
        dbSAVE("INSERT INTO c_room_period(id, name, status) VALUES('P1', @p0, 'รอ')", Format(month, "yyyy-MM"))
        dbSAVE("INSERT INTO c_room_pay(id, id_period, id_contract, id_room, guest_name, pay_every, datefrom, dateto, amt_room, amt_central, amt_other, amt_elect, amt_water, meterelect_from, meterelect_to, meterelect_unitprice, meterwater_from, meterwater_to, meterwater_unitprice, vat) VALUES ('B1', 'P1', 'CT1', 'R1', 'Somchai', 5, @p0, @p1, 3500, 0, 0, 0, 0, 0, 0, 7, 0, 0, 18, 0)", month, month.AddMonths(1).AddDays(-1))
    End Sub

    ''' <summary>
    ''' Opens each form that makers give (Show: Load runs as under ShowDialog or as an MDI child)
    ''' while Dialogs answers what it asks, and gives back what went wrong: an exception (those of
    ''' Load go to Application.ThreadException under Mono), a message box other than those asked,
    ''' a control its resources place that does not show (Misplaced).
    ''' </summary>
    Private Shared Function Faults(makers As IEnumerable(Of Func(Of Form)), ParamArray asked() As String) As List(Of String)
        Dim found As New List(Of String)
        Dim current As String = ""
        Dim onError As Threading.ThreadExceptionEventHandler = Sub(s, e) found.Add(current & ": " & e.Exception.GetBaseException().Message)
        AddHandler Application.ThreadException, onError
        Try
            For Each make As Func(Of Form) In makers
                Dim f As Form = Nothing
                Using d As New Dialogs()
                    Try
                        current = "the form after " & current.Split(" "c).Last()
                        f = make()
                        current = f.GetType().Name
                        f.Show()
                        found.AddRange(d.Messages.Except(asked).Select(Function(m) current & " says " & m))
                        found.AddRange(Misplaced(f).Select(Function(m) current & "." & m))
                    Catch ex As Exception
                        found.Add(current & ": " & ex.GetBaseException().Message)
                    End Try
                    If f IsNot Nothing Then f.Dispose()
                End Using
            Next
        Finally
            RemoveHandler Application.ThreadException, onError
        End Try
        Return found
    End Function

    ''' <summary>
    ''' The controls and tool strip items named by the form's neutral resources (keys "X.*") that
    ''' do not show: of no size or outside their parent's client area (the scrolled area where it
    ''' scrolls), off their strip, or a label, button or menu item without caption (a button's
    ''' background image is its caption). The tab pages holding a control are selected first; a
    ''' control hidden then, or an item not Available, was hidden on purpose (by the designer, the
    ''' resources or the form's code) and is left out. Menu items of closed drop-downs are not laid
    ''' out: only their captions count. Mono sizes a ToolStripTextBox by its text whatever its Size
    ''' (an empty one takes no width), so only its place counts.
    ''' </summary>
    Private Shared Function Misplaced(f As Form) As List(Of String)
        Dim wrong As New List(Of String)
        Dim names As List(Of String)
        Try
            names = New ComponentModel.ComponentResourceManager(f.GetType()).GetResourceSet(CultureInfo.InvariantCulture, True, True) _
                .Cast(Of DictionaryEntry)().Select(Function(e) CStr(e.Key)).Where(Function(k) k.Contains(".") AndAlso Not k.StartsWith("$") AndAlso Not k.StartsWith(">>")) _
                .Select(Function(k) k.Substring(0, k.IndexOf("."c))).Distinct().ToList()
        Catch ex As Resources.MissingManifestResourceException
            Return wrong
        End Try
        Dim all As List(Of Control) = Descendants(f)
        Dim strip As List(Of ToolStripItem) = all.OfType(Of ToolStrip)().SelectMany(Function(s) StripItems(s.Items)).ToList()
        For Each c As Control In all.Where(Function(x) names.Contains(x.Name))
            If Not Shown(c) Then Continue For
            Dim area As Rectangle = c.Parent.ClientRectangle
            Dim sc As ScrollableControl = TryCast(c.Parent, ScrollableControl)
            If sc IsNot Nothing AndAlso sc.AutoScroll Then area = Rectangle.Union(area, sc.DisplayRectangle)
            If c.Width <= 0 OrElse c.Height <= 0 OrElse Not area.Contains(c.Bounds) Then wrong.Add(c.Name & " at " & c.Bounds.ToString() & " in " & area.ToString())
            If (TypeOf c Is Label OrElse TypeOf c Is Button) AndAlso c.Text.Trim() = "" AndAlso c.BackgroundImage Is Nothing Then wrong.Add(c.Name & " has no caption")
        Next
        For Each it As ToolStripItem In strip.Where(Function(x) names.Contains(x.Name) AndAlso x.Available)
            If Not TypeOf it.Owner Is ToolStripDropDown AndAlso Shown(it.Owner) AndAlso (it.IsOnOverflow OrElse (it.Width <= 0 AndAlso Not TypeOf it Is ToolStripTextBox) OrElse Not it.Owner.ClientRectangle.Contains(it.Bounds)) Then
                wrong.Add(it.Name & " at " & it.Bounds.ToString() & " on " & it.Owner.ClientRectangle.ToString())
            End If
            If TypeOf it Is ToolStripMenuItem AndAlso it.Text.Trim() = "" Then wrong.Add(it.Name & " has no caption")
        Next
        Return wrong
    End Function

    ''' <summary>Whether the control shows once the tab pages holding it are selected.</summary>
    Private Shared Function Shown(c As Control) As Boolean
        Dim p As Control = c
        While p.Parent IsNot Nothing
            If TypeOf p Is TabPage Then CType(p.Parent, TabControl).SelectedTab = p
            p = p.Parent
        End While
        Return c.Visible
    End Function

    Private Shared Function StripItems(list As ToolStripItemCollection) As IEnumerable(Of ToolStripItem)
        Return list.Cast(Of ToolStripItem)().SelectMany(Function(i) {i}.Concat(If(TypeOf i Is ToolStripDropDownItem, StripItems(CType(i, ToolStripDropDownItem).DropDownItems), {})))
    End Function

    ''' <summary>A window of payroll_detail (or of payroll_detail_wht_cal): the employee and period shown as it sets them (by name), else the name in the title.</summary>
    Private Shared Function ForEmployee(f As Form) As Form
        If f.Controls("tPeriod") Is Nothing Then
            f.Text &= " : " & Nm
        Else
            f.Controls("tName").Text = Nm
            f.Controls("tPeriod").Text = periodName(PeriodId)
        End If
        Return f
    End Function

    Private Shared Sub AssertNone(found As List(Of String))
        Assert.True(found.Count = 0, String.Join(vbLf, found))
    End Sub

    <Fact>
    Public Sub AppMainFormsOpenWithTheirLayout()
        start()
        AssertNone(Faults({
            Function() New login, Function() New splash_scr, Function() New main, Function() New about,
            Function() New rec, Function() New rec_detail With {.actionMode = "EDIT", .id = "B1"}, Function() New contract, Function() New contract_detail With {.actionMode = "ADD"}, Function() New contract_partner,
            Function() New contract_rep With {.reportFileName = "contract_blank", .dt1 = dbSELECT("SELECT * FROM vc_room_contract WHERE id='CT1'")},
            Function() New room, Function() New room_detail With {.actionMode = "ADD"}, Function() New select_room,
            Function() New rec_period, Function() New rec_price, Function() New payroll_period_ask,
            Function() New device_detail_list, Function() New device_detail,
            Function() New holiday, Function() New holiday_detail With {.actionMode = "ADD"}, Function() New holiday_detail_ask,
            Function() New leave, Function() New leave_detail With {.actionMode = "ADD"}, Function() New leave_filter, Function() New leave_help, Function() New select_leavetype,
            Function() New leavetype, Function() New leavetype_detail With {.actionMode = "ADD"},
            Function() New shift, Function() New shift_detail With {.actionMode = "ADD"},
            Function()
                Dim f As New shift_detail_ask
                f.tName.Text = "Day"
                Return f
            End Function,
            Function() New punch With {.name_period = periodName(drarobex.periodId(Now))}, Function() New punch_pair_add, Function() New punch_pair_manuallist,
            Function() New punch_pair_archive With {.id = "c_punch_" & Format(Now, "yyyy_MM")},
            Function() New payroll, Function() New payroll_filter, Function() New payroll_period, Function() New payroll_sso_ask, Function() New payroll_bank_ask,
            Function() New payroll_detail With {.actionMode = "ADD", .id_period = PeriodId},
            Function() New payroll_detail With {.actionMode = "EDIT", .id = "R1", .id_period = PeriodId},
            Function() New payroll_detail_item,
            Function() New payroll_rep With {.id = "R1", .reportFileName = "payroll_slip.rdl", .id_emp = EmpCode, .id_period = PeriodId},
            Function() ForEmployee(New payroll_detail_social With {.id = "R1", .id_period = PeriodId, .id_emp = EmpCode, .income = 20000, .amt = 750}),
            Function() ForEmployee(New payroll_detail_wht With {.id = "R1", .id_period = PeriodId, .id_emp = EmpCode, .income = 20000, .amt = 0}),
            Function() New payroll_detail_social_help,
            Function() New payroll_detail_wht_cal With {.id = "R1", .id_period = PeriodId, .id_emp = EmpCode, .amt = 0, .name_emp = Nm},
            Function() ForEmployee(New ta_absent With {.id_period = PeriodId, .id_emp = EmpCode}),
            Function() ForEmployee(New ta_double With {.id_period = PeriodId, .id_emp = EmpCode}),
            Function() ForEmployee(New ta_forgot With {.id_period = PeriodId, .id_emp = EmpCode}),
            Function() ForEmployee(New ta_detail_absent With {.id_period = PeriodId, .id_emp = EmpCode, .name_period = periodName(PeriodId)}),
            Function() ForEmployee(New ta_detail_late With {.id_period = PeriodId, .id_emp = EmpCode, .name_period = periodName(PeriodId)}),
            Function() ForEmployee(New ta_detail_ot With {.id_period = PeriodId, .id_emp = EmpCode, .name_period = periodName(PeriodId), .types = "1.5"}),
            Function() New ta_detail_absent_ask
        }, "ระบบออกแบบมาให้ใช้กับฟอนต์ Kanit ต้องการติดตั้ง?")) ' main asks where the font is missing; OK is not Yes: it goes on
    End Sub

    <Fact>
    Public Sub EmpFormsOpenWithTheirLayout()
        start()
        dbSAVE("INSERT INTO c_loandef(id, name) VALUES('LD1', 'Welfare')")
        dbSAVE("INSERT INTO c_loan(id, id_loan, name_loan, id_emp, name_emp, amt_loan, amt_deduct, total_loan, total_paid, total_return, isAutoPaid, isAutoDeduct) VALUES('L1', 'LD1', 'Welfare', @p0, 'Somchai Jaidee', 1000, 0, 1000, 0, 0, 0, 0)", EmpId)
        AssertNone(Faults({
            Function() New emp._0_Init, Function() New c_main, Function() New Ask_NewEmp, Function() New Ask_Filter_Emp, Function() New Ask_EmpCardParam, Function() New Ask_Plant,
            Function() New personal With {.targetID = EmpId, .targetName = Nm}, Function() New contact_emerg With {.targetID = EmpId},
            Function() New edu With {.targetID = EmpId}, Function() New work_exp With {.targetID = EmpId}, Function() New license With {.targetID = EmpId},
            Function() New file_attach With {.targetID = EmpId}, Function() New report_to With {.targetID = EmpId},
            Function() New health With {.targetID = EmpId, .targetName = Nm}, Function() New health_detail With {.actionMode = "ADD", .targetIdEmp = EmpId, .targetName = Nm},
            Function() New reward With {.targetID = EmpId, .targetName = Nm}, Function() New reward_detail With {.actionMode = "ADD", .targetID = EmpId, .targetIdEmp = EmpId, .targetName = Nm},
            Function() New punish With {.targetID = EmpId, .targetName = Nm}, Function() New punish_detail With {.actionMode = "ADD", .targetIdEmp = EmpId, .targetName = Nm},
            Function() New promote With {.targetID = EmpId, .targetName = Nm}, Function() New promote_detail With {.actionMode = "ADD", .targetID = EmpId, .targetIdEmp = EmpId, .targetName = Nm},
            Function() New probation With {.targetID = EmpId, .targetName = Nm, .targetIdCorp = EmpCode},
            Function() New guarantee_detail With {.targetID = EmpId, .targetName = Nm},
            Function() New jobcontract_detail With {.actionMode = "ADD", .targetIdEmp = EmpId, .targetName = Nm},
            Function() New pf With {.targetID = EmpId, .targetName = Nm}, Function() New pf_detail With {.actionMode = "ADD", .targetIdEmp = EmpId, .targetName = Nm},
            Function() New c_leave_emp With {.id_emp = EmpId, .name_emp = Nm}, Function() New c_leave_emp_ask,
            Function() New repSalaryConfirm With {.ID = EmpId, .documentID = getRunNumber("HR"), .reportName = "repSalaryConfirm.rdl", .empSalary = hrSalary(EmpCode)},
            Function() New repWorkConfirm With {.ID = EmpId, .documentID = getRunNumber("HR"), .reportName = "repWorkConfirm.rdl"},
            Function() New loan_issue With {.id_loan = "L1"}, Function() New loan_receive With {.id_loan = "L1"}, Function() New loan_hist With {.id_loan = "L1"},
            Function() New printdoc With {.reportFileName = "loan_paid", .dtCnt = 1, .dt1 = dbSELECT("SELECT * FROM c_loan_detail")},
            Function() New c_ref_branch, Function() New c_ref_dept, Function() New Ref_PIM_Department, Function() New Ref_PIM_Position, Function() New Ref_PIM_PayGrade,
            Function() New Ref_PIM_Income, Function() New Ref_PIM_Currency, Function() New Ref_PIM_NamePrefix, Function() New Ref_PIM_Nationality, Function() New Ref_PIM_Race,
            Function() New Ref_PIM_Religion, Function() New Ref_PIM_MaritalStatus, Function() New Ref_PIM_MilitaryStatus, Function() New Ref_PIM_Relation, Function() New Ref_PIM_ReportMethod,
            Function() New Gen_History_System With {.targetModule = "Ref_PIM_Department", .targetName = "Department", .targetID = "", .targetDeletedObj = "department"},
            Function() New fmShowSystemLOG With {.targetModule = "c_ref_branch", .targetName = "Branch", .targetID = "", .targetDeletedObj = "branch"},
            Function() New Gen_History,
            Function() New pfdef, Function() New pfdef_detail With {.actionMode = "ADD"}, Function() New loandef, Function() New loandef_detail With {.actionMode = "ADD"},
            Function() New repIncomeAdjust With {.targetName = Nm}, Function() New repTA With {.targetName = Nm},
            Function() New emp.select_emp, Function() New select_position, Function() New select_dept, Function() New select_employment, Function() New select_pf
        }))
    End Sub

    <Fact>
    Public Sub ToolFormsOpenWithTheirLayout()
        start()
        AssertNone(Faults({
            Function() New tool._0_Init, Function() New dbconfig, Function() New tool_admin, Function() New select_customer, Function() New tool.select_emp,
            Function() New select_forbill With {.id_cust = ""}, Function() New select_iv, Function() New select_qt, Function() New select_receipt With {.id_cust = "", .isPrintInvoiceDetail = 0},
            Function() New branch, Function() New company, Function() New category, Function() New unit, Function() New vendor,
            Function() New product, Function() New product_filter, Function() New product_alter With {.partID = "PT1", .partName = "Bolt"}, Function() New product_alter_ask,
            Function() New cust, Function() New cust_filter, Function() New select_acc, Function() New select_acc_edit With {.actionMode = "ADD"},
            Function() New user, Function() New change_pwd, Function() New clear_exam_db, Function() New sn With {.prodName = "mini Dorm"},
            Function() New tool.log With {.targetName = "Work Shift", .targetID = "", .targetModule = "SHIFT"},
            Function() ForEmployee(New tax_discount With {.id_emp = EmpCode})
        }))
    End Sub
End Class
