Imports app_main

''' <summary>
''' Payroll, leave, shifts, holidays, punches and time attendance, each opened from the main
''' window's Applications menu; then the rules they rest on.
''' </summary>
Public Class PayrollTests
    Implements IDisposable

    ''' <summary>
    ''' The employee's HrEmp.ID (EmpId) and his code (EmpCode) are not interchangeable. c_leave_emp,
    ''' c_taxdiscount and IncomePerEmp take the ID, while c_leave, c_payroll, the punch tables and
    ''' c_ta are looked up by the code; each query below uses the one its table was seeded with.
    ''' </summary>
    Const EmpId As String = "E1", EmpCode As String = "HR000001", PeriodId As String = "P1"
    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test gets its own main window and,
    ''' through the constructor, its own fresh database.
    ''' </summary>
    Private ReadOnly home As New main
    ''' <summary>
    ''' Message texts from every window worked through use, in the order the Dialogs scopes end. A
    ''' nested use ends before the body around it does, so its messages come first; said(0) and
    ''' said(1) index into this order.
    ''' </summary>
    Private ReadOnly said As New List(Of String)
    ''' <summary>
    ''' The Dialogs of the use body now running. The body passes it to waitFor, which has no other
    ''' way to reach the answering scope opened by use.
    ''' </summary>
    Private inner As Dialogs
    ''' <summary>
    ''' The first day of the current month. Periods, punch archives and bills are built from it, so
    ''' the tests follow the calendar they run in.
    ''' </summary>
    Private ReadOnly month As Date = New Date(Today.Year, Today.Month, 1)

    Public Sub New()
        ' Must run before the window is shown, because main reads the database while loading.
        FreshStart()
        ' Rows the forms write carry this name; the punch test finds its manual pairs by
        ' by_name='Tester'.
        drarobex.userNameFULL = "Tester"
        ' Any question main asks while loading is answered No. Its messages are not kept.
        Using New Dialogs(DialogResult.No)
            home.Show()
        End Using
    End Sub

    ''' <summary>
    ''' Disposing the main window also disposes the MDI children opened through open.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        home.Dispose()
    End Sub

    ''' <summary>Clicks a menu item of the main window and gives back the window it opened.</summary>
    Private Function open(Of T As Form)(item As ToolStripMenuItem) As T
        ' Runs the item's Click handler as a user click would. Any modal window it opens is
        ' answered by the Dialogs scope around the call.
        item.PerformClick()
        ' Takes the last child of the type, so a fresh window is returned even if an earlier one
        ' of the same type is still open. If the item opened no child of type T, Last throws.
        Return home.MdiChildren.OfType(Of T)().Last()
    End Function

    ''' <summary>
    ''' Works a modal window with body. The windows body opens are answered in order from answers
    ''' (their texts go to said); the window is closed afterwards if it is still open.
    ''' </summary>
    Private Function use(Of T As Form)(body As Action(Of T), ParamArray answers() As Object) As Action(Of Form)
        ' The answers are bound now but used only when the caller's Dialogs opens this window. The
        ' scope is therefore created inside the window's turn, not when use is called.
        Return Sub(w)
                   Using d As New Dialogs(answers)
                       ' Saves the enclosing body's Dialogs and restores it after body, so nested
                       ' use calls each see their own scope through inner.
                       Dim outer As Dialogs = inner
                       inner = d
                       body(CType(w, T))
                       inner = outer
                       ' Added only after body returns, so a message box raised inside body is
                       ' recorded after every message of windows nested deeper.
                       said.AddRange(d.Messages)
                   End Using
                   ' A body that leaves DialogResult at None has not closed a modal window.
                   ' Closing it ends ShowDialog so the code that opened the window can go on; a
                   ' window already answered OK or Cancel is left alone.
                   If w.DialogResult = DialogResult.None Then w.Close()
               End Sub
    End Function

    ''' <summary>
    ''' Runs the message loop in a modal window of its own until the form's worker thread has shown
    ''' its closing message; the Dialogs in use must leave that window to it (a waiter reply).
    ''' </summary>
    Private Sub waitFor(d As Dialogs, text As String)
        ' A guard: if the message never comes, the loop still ends after 30 seconds. The caller's
        ' later asserts then fail instead of the test hanging.
        Dim until As Date = Now.AddSeconds(30)
        ' This Timer is the Windows Forms one, so Tick runs on this thread inside the modal loop.
        ' That lets it see the messages that the loop lets the worker thread post.
        Using w As New Form, t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   ' Messages keeps every message of the scope, so text must match
                                   ' only the message being waited for. That is why the
                                   ' payroll-period test waits on "เรียบร้อย " plus the month for
                                   ' its third add, after an earlier "เรียบร้อย" message.
                                   If d.Messages.Any(Function(m) m.StartsWith(text)) OrElse Now > until Then w.Close()
                               End Sub
            t.Start()
            ' ShowDialog pumps messages until the Tick handler closes w; the Dialogs in use must
            ' not answer this window itself.
            w.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Given as an answer where waitFor's window will open: it does nothing, which leaves that
    ''' window to run until its timer closes it.
    ''' </summary>
    Private ReadOnly waiter As New Action(Of Form)(Sub(w)
                                                   End Sub)

    Private Function one(sql As String, ParamArray values() As Object) As Object
        ' First column of the first row. A query with no rows throws here, not returning Nothing.
        Return dbSELECT(sql, values).Rows(0)(0)
    End Function

    ''' <summary>An active employee on the day shift with a salary, and the current month's period.</summary>
    Private Sub addEmployee(Optional id As String = EmpId, Optional code As String = EmpCode, Optional first As String = "Somchai")
        ' Shared rows are seeded only with the first employee: income type 1, shift S1 and period
        ' P1. A second call with another id adds only the employee and his salary, so calling it
        ' twice does not duplicate keys.
        If id = EmpId Then
            dbSAVE("INSERT INTO Income(ID, Name) VALUES(1, 'เงินเดือน')")
            dbSAVE("INSERT INTO c_shift(id, name, isDaily, hrs_day) VALUES('S1', 'Day', 0, 8)")
            ' Each entry is "from to kind": 08:00–12:00 work, 12:00–13:00 break, 13:00–17:00 work.
            ' That gives 8 work hours a day, the number the leave and wkHrsShift expectations
            ' below rest on.
            For Each s As String In {"08:00 12:00 Work", "12:00 13:00 Break", "13:00 17:00 Work"}
                Dim p As String() = s.Split(" "c)
                ' The times sit on one fixed date, as the shift form writes them in span; only the
                ' time of day is meant to count.
                dbSAVE("INSERT INTO c_shift_detail(id, id_item, types, timeFrom, timeTo) VALUES('S1', @p0, @p1, @p2, @p3)", p(0), p(2), "2000-01-30 " & p(0) & ":00", "2000-01-30 " & p(1) & ":00")
            Next
            ' Period P1 runs from the 1st to the month's last day, e.g. 1 to 30 for a 30-day
            ' month: AddMonths(1) goes to the next 1st and AddDays(-1) steps back one day.
            dbSAVE("INSERT INTO c_payroll_period(id, name, dayFrom, dayTo, status) VALUES(@p0, @p1, @p2, @p3, 'รอ')", PeriodId, Format(month, "yyyy-MM"), Format(month, mySqlDate), Format(month.AddMonths(1).AddDays(-1), mySqlDate))
        End If
        ' The code, names, SSN, address and bank fields are stored through Encode, the same way
        ' the forms store them. The SSN, name and address appear decoded in the tax export line
        ' checked below.
        dbSAVE("INSERT INTO HrEmp(ID, EmpID, isActive, NamePrefixName, name, FirstName, LastName, FirstNameENG, LastNameENG, WorkShift, branch, employmentStatus, SSN, ContactAdress, ContactProvince, ContactZipCode, PayToBank, PayToBankAccount, PayToBankAccountNumber, PayToBankAccountType)" &
               " VALUES(@p0, @p1, 1, 'Mr.', @p2, @p3, @p4, @p3, @p4, 'S1', '00000', '1', @p5, @p6, @p7, @p8, @p9, @p2, @p10, @p11)",
               id, Encode(code), Encode(first & " Jaidee"), Encode(first), Encode("Jaidee"), Encode("1234567890123"), Encode("1 Main Road"), Encode("Bangkok"), Encode("10100"), Encode("KBank"), Encode("123-4-56789-0"), Encode("Savings"))
        ' A monthly salary of 50,000 on income type 1. The payroll totals, taxes and exports below
        ' are worked from this figure.
        dbSAVE("INSERT INTO IncomePerEmp(EmpID, IncomeID, Amount) VALUES(@p0, 1, @p1)", id, Encode(50000))
    End Sub

    '================================================ jobs ================================================

    <Fact>
    Public Sub LeaveTypesAreAddedEditedAndDeleted()
        ' Opens the leave-type list as an MDI child of the main window.
        Dim list As leavetype = open(Of leavetype)(home.m_leavetype)
        Using New Dialogs(use(Of leavetype_detail)(Sub(x)
                                                       ' Saved with no name: refused with the message
                                                       ' checked as said(0), which the first OK answers.
                                                       x.bSave.PerformClick()
                                                       x.tName.Text = "Sick"
                                                       x.nDays.Value = 30
                                                       ' The first full save inserts the type; Yes confirms
                                                       ' and OK closes the done message. The next save,
                                                       ' after changing the days to 20, takes the second
                                                       ' Yes/OK pair.
                                                       x.bSave.PerformClick()
                                                       x.nDays.Value = 20
                                                       x.bSave.PerformClick()
                                                   End Sub, DialogResult.OK, DialogResult.Yes, DialogResult.OK, DialogResult.Yes, DialogResult.OK))
            list.tsbADD.PerformClick()
        End Using
        Assert.Equal("ต้องใส่ [ ชื่อประเภทวันลา ]!", said(0))
        ' A second Save on the open form updates the new type instead of inserting it again.
        Assert.Equal(1, dbSELECT("SELECT id FROM c_leavetype").Rows.Count)
        ' The second save's 20 days replaced the 30, in the one row counted above.
        Assert.Equal(20, CInt(one("SELECT days FROM c_leavetype")))
        Using New Dialogs(use(Of leavetype_detail)(Sub(x)
                                                       x.nDays.Value = 15
                                                       x.bSave.PerformClick()
                                                   End Sub, DialogResult.Yes, DialogResult.OK))
            ' Opens the selected row's record for editing; it takes the Yes/OK pair for its save.
            list.tsbView.PerformClick()
        End Using
        Assert.Equal(15, CInt(one("SELECT days FROM c_leavetype WHERE name='Sick'")))
        ' Two OKs: one for the delete confirmation, one for the message that follows it.
        Using New Dialogs(DialogResult.OK, DialogResult.OK)
            list.tsbDelete.PerformClick()
        End Using
        ' Both the grid and the table are empty after the delete.
        Assert.Equal(0, list.DataGridView1.RowCount)
        Assert.Equal(0, dbSELECT("SELECT id FROM c_leavetype").Rows.Count)
    End Sub

    <Fact>
    Public Sub LeaveIsRequestedApprovedAndListedByFilterAndYear()
        addEmployee()
        ' Sick leave gives 30 days; c_leave_emp grants that type to the employee by his HrEmp ID.
        dbSAVE("INSERT INTO c_leavetype(id, name, days, is_money) VALUES('L1', 'Sick', 30, 1)")
        dbSAVE("INSERT INTO c_leave_emp(id_emp, id_lv) VALUES(@p0, 'L1')", EmpId)
        ' Last year's request by another employee, X9. It is hidden while only the current year is
        ' listed and shown once that filter is off.
        dbSAVE("INSERT INTO c_leave(id, yr, id_emp, name_emp, id_leavetype, timeFrom, timeTo, status) VALUES('OLD', @p0, 'X9', 'Old Leave', 'L1', @p1, @p1, 'รอ')", Today.Year - 1, (Today.Year - 1) & "-05-01 08:00:00")
        Dim list As leave = open(Of leave)(home.m_leave)
        ' Takes the first row of the employee chooser. With a single active employee, that is
        ' EmpCode.
        Dim pickFirst As Action(Of Form) = Sub(w) CType(w, emp.select_list).OK_Button.PerformClick()
        Using New Dialogs(use(Of leave_detail)(Sub(x)
                                                   ' Saving before an employee is picked is refused;
                                                   ' that message is said(0) and is answered by the
                                                   ' first OK.
                                                   x.bSave.PerformClick()
                                                   x.bMoreEmp.PerformClick()
                                                   x.bMoreLvType.PerformClick()
                                                   x.dtpFrom.Value = Today.AddHours(8)
                                                   x.dtpTo.Value = Today.AddHours(17)
                                                   ' With auto approval off, the request is saved as
                                                   ' pending and is approved below on TabPage2.
                                                   x.cbAutoApprove.Checked = False
                                                   x.bSave.PerformClick()
                                               End Sub, DialogResult.OK, pickFirst, New Action(Of Form)(Sub(w) CType(w, select_leavetype).bSelect.PerformClick()), DialogResult.Yes, DialogResult.OK))
            list.tsbADD.PerformClick()
        End Using
        Assert.Equal("ต้องใส่ [ ชื่อพนักงานที่ลาหยุด ]!", said(0))

        list.cbShowCurrentYear.Checked = True
        ' Only this year's request is listed; the row from last year stays out.
        Assert.Equal(1, list.DataGridView1.RowCount)
        ' Formatted, the employee's column is wide enough for a name.
        Assert.NotNull(list.DataGridView1(3, 0).FormattedValue)
        Assert.InRange(list.DataGridView1.Columns(3).Width, 150, 1000)
        Using New Dialogs(use(Of leave_detail)(Sub(x)
                                                   x.TabControl1.SelectedTab = x.TabPage2
                                                   x.tApproveBy.Text = "Manager"
                                                   x.rdAppr.Checked = True
                                                   ' Approving the one-day request from 08:00 to 17:00
                                                   ' stores 8 used hours: the two 4-hour work spans of
                                                   ' shift S1, with the break left out.
                                                   x.bAppr.PerformClick()
                                               End Sub, DialogResult.Yes, DialogResult.OK))
            list.tsbView.PerformClick()
        End Using
        ' The request row is found by the employee's code, while the leave grant was seeded with
        ' his ID.
        Dim r As DataRow = dbSELECT("SELECT status, usedHrs, appr_by FROM c_leave WHERE id_emp=@p0", EmpCode).Rows(0)
        Assert.Equal({"อนุมัติ", "8", "Manager"}, {r("status").ToString, r("usedHrs").ToString, r("appr_by").ToString})
        ' The next request counts the approved day against the 30 the type gives.
        Dim quota As String = ""
        Using New Dialogs(use(Of leave_detail)(Sub(x)
                                                   x.bMoreEmp.PerformClick()
                                                   x.bMoreLvType.PerformClick()
                                                   quota = x.tDayUsed.Text & "/" & x.tDayAvai.Text
                                               End Sub, pickFirst, New Action(Of Form)(Sub(w) CType(w, select_leavetype).bSelect.PerformClick())))
            list.tsbADD.PerformClick()
        End Using
        ' "used/available": the approved 8 hours count as one day of the shift's 8, leaving 29 of
        ' the 30.
        Assert.Equal("1/29", quota)
        ' Before an employee is picked the employee's record opens empty; picked the other way round, the
        ' type first, the quota follows the employee picked after it.
        Using New Dialogs(use(Of leave_detail)(Sub(x)
                                                   x.Button1.PerformClick()
                                                   x.bMoreLvType.PerformClick()
                                                   x.bMoreEmp.PerformClick()
                                                   quota = x.tDayUsed.Text & "/" & x.tDayAvai.Text
                                               End Sub, DialogResult.Cancel, New Action(Of Form)(Sub(w) CType(w, select_leavetype).bSelect.PerformClick()), pickFirst))
            list.tsbADD.PerformClick()
        End Using
        ' The same 1/29 as above, so the quota does not depend on whether type or employee is
        ' picked first.
        Assert.Equal("1/29", quota)

        list.cbShowCurrentYear.Checked = False
        ' With the year filter off, both requests are listed: this year's and X9's.
        Assert.Equal(2, list.DataGridView1.RowCount)
        Using New Dialogs(use(Of leave_filter)(Sub(x)
                                                   x.tEmp.Text = "Jaidee"
                                                   x.bFilter.PerformClick()
                                               End Sub))
            list.tsbFilter.PerformClick()
        End Using
        ' The name filter "Jaidee" keeps this employee's request only.
        Assert.Equal(1, list.DataGridView1.RowCount)
        ' The history of the chosen request lists the request and its approval.
        Dim logged As Integer
        Using New Dialogs(New Action(Of Form)(Sub(w)
                                                  logged = CType(w, tool.log).DataGridView1.RowCount
                                                  w.Close()
                                              End Sub))
            list.tbLOG.PerformClick()
        End Using
        ' Two log rows for the request.
        Assert.Equal(2, logged)
    End Sub

    ''' <summary>Fills shift_detail_ask with a time span of work or break.</summary>
    Private Function span(from As String, till As String, work As Boolean) As Action(Of Form)
        ' The span is entered on 2000-01-30 as it is in addEmployee. A till earlier than from, as
        ' in 22:00 to 02:00, is written as it stands; the night-shift test shows the form counting
        ' it past midnight.
        Return Sub(w)
                   Dim a As shift_detail_ask = CType(w, shift_detail_ask)
                   a.dtpFrom.Value = CDate("2000-01-30 " & from)
                   a.dtpTo.Value = CDate("2000-01-30 " & till)
                   a.rdWork.Checked = work
                   a.rdBreak.Checked = Not work
                   ' Saving adds the span to the open shift_detail. An overlapping span is refused
                   ' with the message answered by the next reply in line.
                   a.bSave.PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub ShiftsTakeWorkAndBreakTimesRefuseOverlapAndStayWhileUsed()
        Dim list As shift = open(Of shift)(home.m_shift)
        ' The answers match the four Add clicks and the save in order. The third span,
        ' 11:00–12:30, overlaps the morning and the break, so it takes an OK for its refusal
        ' instead of being stored.
        Using New Dialogs(use(Of shift_detail)(Sub(x)
                                                   x.tName.Text = "Office"
                                                   x.bAdd.PerformClick()
                                                   x.bAdd.PerformClick()
                                                   x.bAdd.PerformClick()
                                                   x.bAdd.PerformClick()
                                                   x.bSave.PerformClick()
                                               End Sub, span("08:00", "12:00", True), span("12:00", "13:00", False), span("11:00", "12:30", True), DialogResult.OK,
                                                        span("13:00", "17:00", True), DialogResult.Yes, DialogResult.OK))
            list.tsbADD.PerformClick()
        End Using
        ' The overlap refusal is the first and only message before the save's question.
        Assert.Equal("Time overlapping with exist item!", said(0))
        Dim id As String = one("SELECT id FROM c_shift WHERE name='Office'")
        ' Three spans are kept: work 08–12, break 12–13 and work 13–17. The refused 11:00–12:30
        ' span is not among them.
        Assert.Equal(3, dbSELECT("SELECT id FROM c_shift_detail WHERE id=@p0", id).Rows.Count)
        ' 8 hours a day: 4 + 4 of work, with the 1-hour break not counted.
        Assert.Equal(8.0, CDbl(one("SELECT hrs_day FROM c_shift WHERE id=@p0", id)))

        ' An employee now works this shift. The delete below must therefore leave the shift in
        ' place.
        dbSAVE("INSERT INTO HrEmp(ID, EmpID, FirstName, LastName, WorkShift) VALUES('E1', @p0, @p1, @p2, @p3)", Encode(EmpCode), Encode("Somchai"), Encode("Jaidee"), id)
        ' A day's leave counts the shift's work hours.
        Assert.Equal(8, wkHrsShift(EmpCode, Today.AddHours(8), Today.AddHours(17)))
        ' One OK, for the refusal; the shift stays listed.
        Using New Dialogs(DialogResult.OK)
            list.tsbDelete.PerformClick()
        End Using
        Assert.Equal(1, list.DataGridView1.RowCount)
    End Sub

    <Fact>
    Public Sub HolidaysAreWeekendsAlternateSaturdaysAndSpecialDays()
        Dim list As holiday = open(Of holiday)(home.m_holiday)
        Dim askYear As Action(Of Form) = Sub(w)
                                             ' Every holiday batch in this test is made for 2030,
                                             ' a year in the future, so no date is refused as
                                             ' past.
                                             CType(w, holiday_detail_ask).dtpYr.Value = New Date(2030, 1, 1)
                                             CType(w, holiday_detail_ask).bSave.PerformClick()
                                         End Sub
        Using New Dialogs(askYear, DialogResult.OK)
            list.tsbAdd_SatSun.PerformClick()
        End Using
        list.txtFiltYear.Text = "2030"
        list.tsbFilter.PerformClick()
        ' 2030 has 365 days and begins on a Tuesday, so it holds 52 Saturdays and 52 Sundays: 104
        ' rows.
        Assert.Equal(104, list.DataGridView1.RowCount)

        Using New Dialogs(use(Of holiday_detail)(Sub(x)
                                                     x.dtpDate.Value = Today.AddDays(-1)
                                                     ' Yesterday is refused: the message checked as
                                                     ' said(0), answered by the first OK. The form stays
                                                     ' open for the next date.
                                                     x.bSave.PerformClick()
                                                     x.dtpDate.Value = New Date(2030, 4, 15)
                                                     x.tRemark.Text = "Songkran"
                                                     ' Marks 15 April 2030 as a special day. The Yes/OK
                                                     ' pair answers its save.
                                                     x.cbType.Checked = True
                                                     x.bSave.PerformClick()
                                                 End Sub, DialogResult.OK, DialogResult.Yes, DialogResult.OK))
            list.tsbAdd_normal.PerformClick()
        End Using
        Assert.Equal("ห้ามใส่วันที่ย้อนหลัง!", said(0))
        Using New Dialogs(askYear, DialogResult.OK)
            list.tsbAdd_SatSunSat.PerformClick()
        End Using
        ' Alternate Saturdays now stand in for every Saturday: 26 of them, the 52 Sundays and the
        ' one special day. So the second batch replaced the year's Saturdays instead of adding to
        ' the 104.
        Assert.Equal(26 + 52 + 1, list.DataGridView1.RowCount)
        ' Editing the special day's date moves that row.
        list.cbSpecialOnly.Checked = True
        Using New Dialogs(use(Of holiday_detail)(Sub(x)
                                                     x.dtpDate.Value = New Date(2030, 4, 16)
                                                     x.bSave.PerformClick()
                                                 End Sub, DialogResult.Yes, DialogResult.OK))
            list.tsbView.PerformClick()
        End Using
        Assert.Equal("2030-04-16", Format(CDate(one("SELECT ondate FROM c_holiday WHERE remark='Songkran'")), mySqlDate))
        ' The old date is gone, so the edit moved the row rather than adding another.
        Assert.Equal(0, dbSELECT("SELECT ondate FROM c_holiday WHERE ondate='2030-04-15'").Rows.Count)
    End Sub

    <Fact>
    Public Sub PunchPairsAreAddedAndListedWithTheArchive()
        ' day uses the literal "yyyy-MM-dd" and lastDay uses mySqlDate; both are strung with times
        ' into DATETIME text below.
        Dim day As String = Format(month, "yyyy-MM-dd"), lastDay As String = Format(month.AddMonths(1).AddDays(-1), mySqlDate)
        dbSAVE("INSERT INTO c_payroll_period(id, name, dayFrom, dayTo, status) VALUES('P1', @p0, @p1, @p2, 'รอ')", Format(month, "yyyy-MM"), day, lastDay)
        dbSAVE("INSERT INTO c_device_emp(id_emp, name, rg) VALUES(@p0, 'Somchai Jaidee', 0)", EmpCode)
        ' The period's last day counts whole: its morning punch is listed too.
        dbSAVE("INSERT INTO c_device_punch(id_emp, punch) VALUES(@p0, @p1), (@p0, @p2)", EmpCode, day & " 07:58:00", lastDay & " 08:00:00")
        Dim archive As String = "c_punch_" & Format(month, "yyyy_MM")
        ' The archive is a table per month, named c_punch_yyyy_MM, which the punch list reads
        ' beside c_device_punch.
        dbSAVE("CREATE TABLE " & archive & " (punch DATETIME, id_emp VARCHAR(255))")
        dbSAVE("INSERT INTO " & archive & " VALUES(@p0, @p1), (@p2, @p1)", day & " 07:58:00", EmpCode, day & " 17:02:00")

        Dim list As punch = open(Of punch)(home.m_punch)
        ' Two rows with the default limit in tstMax. Clearing the limit and filtering again still
        ' gives two, so the limit cut nothing here.
        Assert.Equal(2, list.DataGridView1.RowCount)
        list.tstMax.Text = ""
        list.tsbFilter.PerformClick()
        Assert.Equal(2, list.DataGridView1.RowCount)
        Using New Dialogs(use(Of punch_pair_add)(Sub(x)
                                                     ' The pair form opens on the code of the employee
                                                     ' selected in the list.
                                                     Assert.Equal(EmpCode, x.tId.Text)
                                                     ' From equals To, an empty span: refused with the
                                                     ' message checked as said(0), answered by use's own
                                                     ' OK.
                                                     x.dtpTo.Value = x.dtpFrom.Value
                                                     x.bFilter.PerformClick()
                                                     x.dtpFrom.Value = CDate("2000-01-30 08:00")
                                                     x.dtpTo.Value = CDate("2000-01-30 17:00")
                                                     x.tRemark.Text = "forgot"
                                                     ' A valid 08:00–17:00 pair with a remark. The outer
                                                     ' OK after the use action answers the list's message
                                                     ' once the pair window closes.
                                                     x.bFilter.PerformClick()
                                                 End Sub, DialogResult.OK), DialogResult.OK)
            list.tsbPairAdd.PerformClick()
        End Using
        Assert.Equal("ช่วงเวลาไม่ถูกต้อง!", said(0))
        ' The latest manual punch is 17:00 on the period's last day, so pairs were written through
        ' the whole period and signed with the constructor's user name.
        Assert.Equal(lastDay & " 17:00:00", Format(CDate(one("SELECT MAX(punch) FROM c_punch_manual WHERE id_emp=@p0 AND by_name='Tester'", EmpCode)), mySqlTime))

        Dim rows As New List(Of Integer)
        Dim count As Action(Of Form) = Sub(w)
                                           ' Reads the row count of the first grid in the window
                                           ' and closes it, so one action serves any list window.
                                           rows.Add(Descendants(w).OfType(Of DataGridView)().First().RowCount)
                                           w.Close()
                                       End Sub
        Using New Dialogs(count, count)
            list.tsbManualList.PerformClick()
            list.tsbArchive.PerformClick()
        End Using
        ' Both the manual list and the archive list show two rows each.
        Assert.Equal({2, 2}, rows)
    End Sub

    <Fact>
    Public Sub PayrollPeriodIsAddedOnceForAMonth()
        ' Opens the payroll list; the period window is reached from it through tsbPeriodEdit.
        Dim list As payroll = open(Of payroll)(home.m_payroll)
        Dim nextMonth As String = Format(month.AddMonths(1), "yyyy-MM")
        Dim shown As Integer
        Using New Dialogs(use(Of payroll_period)(Sub(x)
                                                     x.tsbADD.PerformClick()
                                                     ' The period is added on a worker thread. inner is
                                                     ' the Dialogs that use opened for payroll_period,
                                                     ' and its messages show when the worker has
                                                     ' finished.
                                                     waitFor(inner, "เรียบร้อย")
                                                     x.tsbADD.PerformClick()
                                                     ' The second add of the same month ends in the
                                                     ' message beginning "งวด", checked below as said(1).
                                                     waitFor(inner, "งวด")
                                                     ' The next month beside the one listed: the worker's refresh shows both.
                                                     x.tsbADD.PerformClick()
                                                     waitFor(inner, "เรียบร้อย " & nextMonth)
                                                     shown = x.DataGridView1.RowCount
                                                 End Sub, DialogResult.OK, waiter, DialogResult.OK, DialogResult.OK, waiter, DialogResult.OK,
                                                          New Action(Of Form)(Sub(w)
                                                                                  CType(w, payroll_period_ask).dtpPeriod.Value = month.AddMonths(1)
                                                                                  CType(w, payroll_period_ask).bSave.PerformClick()
                                                                              End Sub), waiter, DialogResult.OK))
            list.tsbPeriodEdit.PerformClick()
        End Using
        ' said(1): the second message of the scope, the refusal of the duplicate month.
        Assert.Equal("งวดการจ่ายเงินเดือน มีอยู่แล้ว !", said(1))
        Assert.Equal(2, shown)
        ' Ordered by name ("yyyy-MM"), row 0 is the current month: the 1st to the last day, with
        ' the same waiting status as the seed rows.
        Dim r As DataRow = dbSELECT("SELECT name, dayFrom, dayTo, status FROM c_payroll_period ORDER BY name").Rows(0)
        Assert.Equal({Format(month, "yyyy-MM"), Format(month, mySqlDate), Format(month.AddMonths(1).AddDays(-1), mySqlDate), "รอ"},
                     {r("name").ToString, Format(CDate(r("dayFrom")), mySqlDate), Format(CDate(r("dayTo")), mySqlDate), r("status").ToString})
        ' The payroll list's period box holds both months after the window closes.
        Assert.Equal(2, list.tscPeriod.ComboBox.Items.Count)
    End Sub

    ''' <summary>The payroll row, its lines decoded, as "name=amount".</summary>
    Private Function lines(table As String) As String()
        ' Names and amounts are stored encoded. Sorting ordinally gives a fixed order, so whole
        ' arrays can be compared; the Latin names sort before the Thai ones.
        Return dbSELECT("SELECT name, amt FROM " & table).Rows.Cast(Of DataRow)().Select(Function(r) Decode(r("name")) & "=" & Decode(r("amt"))).OrderBy(Function(x) x, StringComparer.Ordinal).ToArray()
    End Function

    <Fact>
    Public Sub EmployeePayrollTakesItemsSocialSecurityAndTaxWithItsDiscount()
        addEmployee()
        Dim list As payroll = open(Of payroll)(home.m_payroll)
        ' Each item window takes a name and amount, saves, and has its own OK for the one message
        ' the save raises.
        Dim item As Func(Of String, String, Action(Of Form)) = Function(nm, amt) use(Of payroll_detail_item)(Sub(x)
                                                                                                              x.tName.Text = nm
                                                                                                              x.tAmt.Text = amt
                                                                                                              x.bSave.PerformClick()
                                                                                                          End Sub, DialogResult.OK)
        Dim ssoShown As String = ""
        ' Ticking cb2 gives the discount the worked tax line below rests on; Yes/OK answer its
        ' save.
        Dim discount As Action(Of Form) = use(Of tool.tax_discount)(Sub(t)
                                                                        t.cb2.Checked = True
                                                                        t.bSave.PerformClick()
                                                                    End Sub, DialogResult.Yes, DialogResult.OK)
        Using New Dialogs(use(Of payroll_detail)(Sub(x)
                                                     ' The answers below follow these clicks in order:
                                                     ' chooser, social security, withholding (itself
                                                     ' opening the calculation and the discount), then
                                                     ' two incomes and a deduction.
                                                     x.bMoreEmp.PerformClick()
                                                     x.bSocial.PerformClick()
                                                     x.bWht.PerformClick()
                                                     x.bAddIncome.PerformClick()
                                                     x.bAddIncome.PerformClick()
                                                     x.bAddDeduct.PerformClick()
                                                 End Sub, New Action(Of Form)(Sub(w) CType(w, emp.select_list).OK_Button.PerformClick()),
                                                          New Action(Of Form)(Sub(w)
                                                                                  ssoShown = CType(w, payroll_detail_social).tAmt.Text
                                                                                  w.Close()
                                                                              End Sub),
                                                          use(Of payroll_detail_wht)(Sub(x) x.bInfo2.PerformClick(), use(Of payroll_detail_wht_cal)(Sub(x) x.bInfo.PerformClick(), discount)),
                                                          item("Bonus", ""), item("Bonus", "10000"), item("Uniform", "500")))
            list.tsbAdd.PerformClick()
        End Using
        ' The refusal is found by its opening word, since said holds other messages and its place
        ' in the list is not fixed.
        Assert.Equal("ต้องใส่จำนวนเงิน!", said.First(Function(m) m.StartsWith("ต้องใส่")))
        ' 750 is calSSO's cap, the same as for 80,000 below.
        Assert.Equal("750", ssoShown)
        Assert.Equal({"Bonus=10000", "เงินเดือน=50000"}, lines("c_payroll_income"))
        ' 60,000 a month with a 120,000 discount: (720,000 - 100,000 - 120,000) taxed 27,500 a year.
        Assert.Equal({"Uniform=500", "ภาษีหัก ณ ที่จ่าย=2292", "หักประกันสังคม=750"}, lines("c_payroll_deduct"))
        ' Total deductions 3,542 = 500 + 2,292 + 750; income 60,000 = 50,000 + 10,000.
        Dim r As DataRow = dbSELECT("SELECT total_income, total_deduct, wht, sso FROM c_payroll").Rows(0)
        Assert.Equal({"60000", "3542", "2292", "750"}, r.ItemArray.Select(Function(v) Decode(v)).ToArray())
        Assert.Equal(1, list.DataGridView1.RowCount)
        ' Net pay in the list: 60,000 − 3,542 = 56,458.
        Assert.Equal(56458.0, CDbl(list.DataGridView1.Rows(0).Cells("tot_pay").Value))
    End Sub

    <Fact>
    Public Sub AnEmployeeWithoutAnAllowanceKeepsTheBaseAllowanceWhenItemsChangeAndTheRowKeepsItsHistory()
        addEmployee()
        Dim list As payroll = open(Of payroll)(home.m_payroll)
        Using New Dialogs(use(Of payroll_detail)(Sub(x)
                                                     x.bMoreEmp.PerformClick()
                                                     x.bAddIncome.PerformClick()
                                                 End Sub, New Action(Of Form)(Sub(w) CType(w, emp.select_list).OK_Button.PerformClick()),
                                                          use(Of payroll_detail_item)(Sub(x)
                                                                                          x.tName.Text = "Bonus"
                                                                                          x.tAmt.Text = "10000"
                                                                                          x.bSave.PerformClick()
                                                                                      End Sub, DialogResult.OK)))
            list.tsbAdd.PerformClick()
        End Using
        ' With no discount set, the employee's tax on 60,000 equals calWHT(60000, 60000), with
        ' 60,000 as the discount.
        Assert.Equal(calWHT(60000, 60000).ToString(), Decode(one("SELECT wht FROM c_payroll")))

        ' A log row under the same module but with other text. Two rows are expected and one must
        ' start with the Bonus addition.
        addLog("PAYROLL", "another row", "เพิ่มรายการ [ Other ]")
        Dim shown As New List(Of String)
        Using New Dialogs(New Action(Of Form)(Sub(w)
                                                  Dim g As DataGridView = CType(w, tool.log).DataGridView1
                                                  ' Column 1 of the log grid holds each entry's text.
                                                  shown.AddRange(g.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(1).Value)))
                                                  w.Close()
                                              End Sub))
            list.tsbLog.PerformClick()
        End Using
        Assert.Equal(2, shown.Count)
        Assert.Contains(shown, Function(s) s.StartsWith("เพิ่มรายการ [ Bonus ]"))
    End Sub

    <Fact>
    Public Sub ARaiseOverTheTaxFreeIncomeAddsTheTaxLine()
        addEmployee()
        ' Salary drops to 25,000, which calWHT(25000, 60000) taxes at 0, before the payroll row is
        ' made.
        dbSAVE("UPDATE IncomePerEmp SET Amount=@p0", Encode(25000))
        ' R1 is built from the 25,000 salary.
        addPayroll(PeriodId, EmpCode, "R1")
        Dim list As payroll = open(Of payroll)(home.m_payroll)
        ' Refresh is needed for the list to show R1, which was added after the window opened.
        list.tsbRefresh.PerformClick()
        Using New Dialogs(use(Of payroll_detail)(Sub(x) x.bAddIncome.PerformClick(),
                                                 use(Of payroll_detail_item)(Sub(x)
                                                                                 x.tName.Text = "Bonus"
                                                                                 x.tAmt.Text = "5000"
                                                                                 x.bSave.PerformClick()
                                                                             End Sub, DialogResult.OK)))
            list.tsbView.PerformClick()
        End Using
        ' 25,000 + 5,000 = 30,000, taxed like calWHT(30000, 60000): 209 a month.
        Assert.Contains("ภาษีหัก ณ ที่จ่าย=209", lines("c_payroll_deduct"))
        ' total_deduct 959 = 209 tax + 750 social security, the cap at 30,000.
        Assert.Equal({"209", "959"}, {Decode(one("SELECT wht FROM c_payroll")), Decode(one("SELECT total_deduct FROM c_payroll"))})
    End Sub

    <Fact>
    Public Sub AStoredDiscountBelowItsCapReopensWithItsOwnTotal()
        addEmployee()
        addPayroll(PeriodId, EmpCode, "R1")
        ' A stored discount of 80,000, with 20,000 on cb3.
        dbSAVE("INSERT INTO c_taxdiscount(id_emp, amt, cb3, cb3_amt) VALUES(@p0, 80000, 1, 20000)", EmpId)
        Dim list As payroll = open(Of payroll)(home.m_payroll)
        list.tsbRefresh.PerformClick()
        Dim shown As String = ""
        Dim discount As Action(Of Form) = use(Of tool.tax_discount)(Sub(t)
                                                                        shown = t.tAmtDiscount.Text
                                                                        t.bSave.PerformClick()
                                                                    End Sub, DialogResult.Yes, DialogResult.OK)
        Using New Dialogs(use(Of payroll_detail)(Sub(x) x.bWht.PerformClick(),
                                                 use(Of payroll_detail_wht)(Sub(x) x.bInfo2.PerformClick(), use(Of payroll_detail_wht_cal)(Sub(x) x.bInfo.PerformClick(), discount))))
            list.tsbView.PerformClick()
        End Using
        ' The discount window reopens on the stored total, shown as "80,000".
        Assert.Equal("80,000", shown)
        ' Saving without changes keeps the 80,000.
        Assert.Equal(80000.0, CDbl(one("SELECT amt FROM c_taxdiscount WHERE id_emp=@p0", EmpId)))
    End Sub

    <Fact>
    Public Sub TimeAttendanceOfAnEmployeeInAPeriodFeedsThePayroll()
        addEmployee()
        addPayroll(PeriodId, EmpCode, "R1")
        Dim day As String = Format(month, mySqlDate)
        ' One absent day, one double punch and one manual punch on the month's first day. Each
        ' list opened below shows one row.
        dbSAVE("INSERT INTO c_ta_absent(id_period, id_emp, ondate, name) VALUES(@p0, @p1, @p2, 'Somchai')", PeriodId, EmpCode, day)
        dbSAVE("INSERT INTO c_punch_double(id_emp, name_emp, punch) VALUES(@p0, 'Somchai', @p1)", EmpCode, day & " 08:01:00")
        dbSAVE("INSERT INTO c_punch_manual(id_emp, name_emp, punch) VALUES(@p0, 'Somchai', @p1)", EmpCode, day & " 17:00:00")
        Dim list As payroll = open(Of payroll)(home.m_payroll)
        list.tsbRefresh.PerformClick()

        Dim rows As New List(Of Integer)
        Dim count As Action(Of Form) = Sub(w)
                                           rows.Add(Descendants(w).OfType(Of DataGridView)().First().RowCount)
                                           w.Close()
                                       End Sub
        ' The six clicks take six answers in order: three row counts, then the late, overtime and
        ' absence windows.
        Using New Dialogs(use(Of payroll_detail)(Sub(x)
                                                     x.bTaAbsent.PerformClick()
                                                     x.bTaDouble.PerformClick()
                                                     x.bTaForgot.PerformClick()
                                                     x.bLate.PerformClick()
                                                     x.bOT15.PerformClick()
                                                     x.bAbsent.PerformClick()
                                                 End Sub, count, count, count,
                                                          use(Of ta_detail_late)(Sub(t)
                                                                                     ' 300 deducted for lateness, shown in the deduction
                                                                                     ' line asserted below.
                                                                                     t.tTot.Text = "300"
                                                                                     t.bSave.PerformClick()
                                                                                 End Sub, DialogResult.Yes, DialogResult.OK),
                                                          use(Of ta_detail_ot)(Sub(t)
                                                                                   t.tTotHrs.Text = "10"
                                                                                   ' 10 hours of 1.5x overtime worth 2,000, stored as
                                                                                   ' ot15 and as an income line.
                                                                                   t.tTot.Text = "2000"
                                                                                   t.bSave.PerformClick()
                                                                               End Sub, DialogResult.Yes, DialogResult.OK),
                                                          use(Of ta_detail_absent)(Sub(t) t.bAdd.PerformClick(),
                                                                                   New Action(Of Form)(Sub(w)
                                                                                                           ' The 2nd of the month, a day next to the seeded
                                                                                                           ' absence on the 1st.
                                                                                                           CType(w, ta_detail_absent_ask).dtpDate.Value = month.AddDays(1)
                                                                                                           CType(w, ta_detail_absent_ask).bSave.PerformClick()
                                                                                                       End Sub))))
            list.tsbView.PerformClick()
        End Using
        Assert.Equal({1, 1, 1}, rows)
        Assert.Equal({"เงินเดือน=50000", "เงินโอที=2000"}, lines("c_payroll_income"))
        Assert.Contains("หักมาสาย-ออกก่อน=300", lines("c_payroll_deduct"))
        Assert.Equal(10.0, CDbl(one("SELECT ot15 FROM c_ta WHERE id_emp=@p0", EmpCode)))
        ' The seeded absent day and the one added.
        Assert.Equal(2, CInt(one("SELECT cnt_absent FROM c_ta WHERE id_emp=@p0", EmpCode)))
        ' 50,000 salary + 2,000 overtime = 52,000.
        Assert.Equal("52000", Decode(one("SELECT total_income FROM c_payroll")))
    End Sub

    <Fact>
    Public Sub ClosingThePeriodLocksItsPayroll()
        addEmployee()
        addPayroll(PeriodId, EmpCode, "R1")
        Dim list As payroll = open(Of payroll)(home.m_payroll)
        list.tsbRefresh.PerformClick()
        ' Yes confirms closing. The close runs on a worker thread, so waiter leaves waitFor's
        ' window to run until the done message comes.
        Using d As New Dialogs(DialogResult.Yes, waiter)
            list.tsbCompletePeriod.PerformClick()
            waitFor(d, "เรียบร้อย")
        End Using
        ' Both the period and its payroll row are marked closed.
        Assert.True(isPeriodClose(PeriodId))
        Assert.Equal("ปิดงวดแล้ว", one("SELECT status FROM c_payroll"))
        Using d As New Dialogs()
            list.tsbCompletePeriod.PerformClick()
            ' With the period closed, the second close is refused with this one message.
            Assert.Equal("ทำไม่ได้ เพราะปิดงวด payroll ไปแล้ว!", d.Messages.Single())
        End Using
        Dim canEdit As Boolean = True
        Using New Dialogs(New Action(Of Form)(Sub(w)
                                                  ' Read before closing: a closed period's payroll
                                                  ' opens with adding income disabled.
                                                  canEdit = CType(w, payroll_detail).bAddIncome.Enabled
                                                  w.Close()
                                              End Sub))
            list.tsbView.PerformClick()
        End Using
        Assert.False(canEdit)
        Using d As New Dialogs(DialogResult.Yes, DialogResult.OK)
            list.tsbDelete.PerformClick()
            ' The delete is refused with the same message; the row stays.
            Assert.Equal("ทำไม่ได้ เพราะปิดงวด payroll ไปแล้ว!", d.Messages(0))
        End Using
        Assert.Equal(1, dbSELECT("SELECT id FROM c_payroll").Rows.Count)
    End Sub

    <Fact>
    Public Sub PayrollListIsFilteredAndExportedForBankSocialSecurityAndTax()
        addEmployee()
        ' A second employee, Somsri, with the same 50,000 salary, so each export has two
        ' candidates and the filter decides.
        addEmployee("E2", "HR000002", "Somsri")
        addPayroll(PeriodId, EmpCode, "R1")
        addPayroll(PeriodId, "HR000002", "R2")
        Dim list As payroll = open(Of payroll)(home.m_payroll)
        list.tsbRefresh.PerformClick()
        Assert.Equal(2, list.DataGridView1.RowCount)
        Using New Dialogs(use(Of payroll_filter)(Sub(x)
                                                     x.tName.Text = "Somchai"
                                                     x.bFilter.PerformClick()
                                                 End Sub))
            list.tsbFilter.PerformClick()
        End Using
        ' Filtering on "Somchai" leaves his row only. The exports below are expected to cover that
        ' one row.
        Assert.Equal(1, list.DataGridView1.RowCount)

        ' A new folder under the temp directory per run, so the files checked below are the ones
        ' this run wrote.
        Dim dir As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Directory.CreateDirectory(dir)
        ' Each save-file dialog is filled with a name in that folder.
        Dim saveAs As Func(Of String, Action(Of Form)) = Function(name) Sub(w) FillFileDialog(w, Path.Combine(dir, name))
        Using d As New Dialogs(saveAs("bad.txt"))
            list.tsbExportWHT.PerformClick()
            ' The tax export is refused before the company's register number is set.
            Assert.Equal("ตรวจพบเลขที่นิติบุคคลของบริษัทไม่ถูกต้อง!", d.Messages.Single())
        End Using
        ' The tax file carries this number without its dashes, 0105512345678.
        dbSAVE("UPDATE Company SET RegisterID='0-1055-12345-67-8'")
        ' Each export takes a file name and its own OK answers, in the order of the four clicks.
        Using New Dialogs(saveAs("pnd.txt"), DialogResult.OK, DialogResult.OK, saveAs("sso.xlsx"), DialogResult.OK, DialogResult.OK, saveAs("bank.xlsx"), DialogResult.OK, saveAs("list.csv"))
            list.tsbExportWHT.PerformClick()
            list.tsbExportSCC.PerformClick()
            list.tsbExportBank.PerformClick()
            list.tsbExcel.PerformClick()
        End Using
        ' The list's CSV holds the code, tax and social security decoded.
        Dim csv As String = File.ReadAllText(Path.Combine(dir, "list.csv"))
        ' Each of the three values is stored encoded: the raw text must be absent from the CSV and
        ' the decoded value present in quotes.
        For Each v As Object In dbSELECT("SELECT id_empcorp, wht, sso FROM c_payroll WHERE id='R1'").Rows(0).ItemArray
            Assert.DoesNotContain(v.ToString, csv)
            Assert.Contains("""" & Decode(v) & """", csv)
        Next
        Dim pnd As String() = File.ReadAllLines(Path.Combine(dir, "pnd.txt"))
        ' One line in the tax file, for the filtered employee only.
        Assert.Single(pnd)
        Assert.StartsWith("00|0105512345678|0000000000|0000|1234567890123|0000000000|Mr.|Somchai|Jaidee|1 Main Road|Bangkok|10100|", pnd(0))
        ' 47,458.00 = 50,000 − 1,792 tax − 750 social security; 1,792 is calWHT(50000, 60000).
        Assert.EndsWith("|3|47458.00|1792.00|1", pnd(0))
        Assert.True(File.Exists(Path.Combine(dir, "sso.xlsx")))
        ' Row 1 is the employee, the first row holding the headings; column 2 is his name, column
        ' 4 his 50,000 wage.
        Assert.Equal({"Somchai", "50,000.00"}, {readExcel(Path.Combine(dir, "sso.xlsx")).Rows(1)(2), readExcel(Path.Combine(dir, "sso.xlsx")).Rows(1)(4)})
        ' The bank file pays the same net 47,458.
        Assert.Equal("47,458.00", readExcel(Path.Combine(dir, "bank.xlsx")).Rows(1)(5))
    End Sub

    <Fact>
    Public Sub DeviceListOpensFromTheMenuAndFiltersItsRows()
        Dim list As device_detail_list = open(Of device_detail_list)(home.m_device)
        ' The list's table is replaced with two rows here. The filter then works on rows the test
        ' sets, not ones read from the database.
        list.dt = New DataTable
        list.dt.Columns.Add("id") : list.dt.Columns.Add("name") : list.dt.Columns.Add("rg")
        list.dt.Rows.Add(EmpCode, "Somchai Jaidee", 0)
        list.dt.Rows.Add("HR000002", "Somsri Jaidee", 1)
        list.txtFiltName.Text = "Somsri"
        list.tsbFilter.PerformClick()
        ' Only Somsri's row passes the name filter.
        Assert.Equal(1, list.DataGridView1.RowCount)
    End Sub

    '================================================ rules ================================================

    <Fact>
    Public Sub SocialSecurityAndWithholdingTaxOnKnownSalaries()
        ' The expectations fit 5% rounded up with a 750 cap: 8,001 gives 401, 9,999 gives 500 and
        ' 80,000 gives 750.
        Assert.Equal({401.0, 500.0, 500.0, 750.0}, {calSSO(8001), calSSO(9999), calSSO(10000), calSSO(80000)})
        ' Yearly: 12 x income, less half (at most 100,000), less the discount, through the rate table.
        Assert.Equal(0.0, calWHT(25000, 60000))
        ' 30,000 × 12 = 360,000, less 100,000 and 60,000 = 200,000 taxable, giving 209 a month. At
        ' 25,000 the 140,000 taxable gives nothing.
        Assert.Equal(209.0, calWHT(30000, 60000))
        ' 600,000 − 100,000 − 60,000 = 440,000 taxable, giving 1,792 a month (21,500 a year ÷ 12,
        ' rounded).
        Assert.Equal(1792.0, calWHT(50000, 60000))
        ' A discount of 120,000 instead of 60,000 leaves 380,000 taxable and 1,292 a month.
        Assert.Equal(1292.0, calWHT(50000, 120000))
        ' 6,000,000 − 100,000 − 60,000 = 5,840,000 taxable; the 100,000 cap on the half holds,
        ' since half of 6,000,000 is far over it.
        Assert.Equal(129917.0, calWHT(500000, 60000))
    End Sub

    <Fact>
    Public Sub PayrollPeriodsSpanWholeMonthsDecemberIncluded()
        Dim f As New payroll_period
        ' Shown so the form's Load has run before addPeriod2 is called directly.
        f.Show()
        ' One OK for each month's message.
        Using New Dialogs(Enumerable.Repeat(CObj(DialogResult.OK), 12).ToArray())
            For m As Integer = 1 To 12
                ' A mid-month date is given, yet each period must cover its whole month.
                f.addPeriod2(Format(New Date(2026, m, 1), "yyyy-MM"), New Date(2026, m, 15))
            Next
        End Using
        Dim dt As DataTable = dbSELECT("SELECT dayFrom, dayTo FROM c_payroll_period ORDER BY name")
        For m As Integer = 1 To 12
            Assert.Equal(New Date(2026, m, 1), CDate(dt.Rows(m - 1)("dayFrom")))
            ' The last day is taken per month: 28 for February 2026 and 31 for December, whose end
            ' falls in that year and not the next.
            Assert.Equal(New Date(2026, m, Date.DaysInMonth(2026, m)), CDate(dt.Rows(m - 1)("dayTo")))
        Next
        f.Dispose()
    End Sub

    <Fact>
    Public Sub LeaveHoursCountOnlyTheShiftsWorkTimeAndAutoApprovalKeepsTheDecision()
        addEmployee()
        dbSAVE("INSERT INTO c_leavetype(id, name, days, is_money) VALUES('L1', 'Sick', 30, 1)")
        dbSAVE("INSERT INTO c_leave_emp(id_emp, id_lv) VALUES(@p0, 'L1')", EmpId)
        Dim f As New leave_detail With {.actionMode = "ADD"}
        f.Show()
        ' The pickers are skipped and the form is filled directly. Tag holds the HrEmp ID and Text
        ' the code, as the picker would leave them.
        f.tId.Text = EmpCode : f.tName.Text = "Somchai Jaidee" : f.tId.Tag = EmpId
        f.tLvType.Text = "Sick" : f.tLvType.Tag = "L1"
        ' Called directly, since the picker that would trigger it is skipped.
        f.getLeaveQuota()
        f.dtpFrom.Value = Today.AddHours(8)
        ' 08:00 to 12:30 crosses the 12:00–13:00 break, so only the 4 morning hours count.
        f.dtpTo.Value = Today.AddHours(12.5)
        ' A refusal is chosen before saving, so the stored status follows the decision instead of
        ' becoming approved.
        f.rdDisappr.Checked = True
        Using New Dialogs(DialogResult.Yes, DialogResult.OK)
            f.bSave.PerformClick()
        End Using
        Dim r As DataRow = dbSELECT("SELECT status, appr_result, usedHrs FROM c_leave").Rows(0)
        Assert.Equal({"ไม่อนุมัติ", "ไม่อนุมัติ", "4"}, r.ItemArray.Select(Function(v) v.ToString).ToArray())
        f.Dispose()
        ' 12:00 to 17:00 counts only 13:00–17:00: 4 hours.
        Assert.Equal(4, wkHrsShift(EmpCode, Today.AddHours(12), Today.AddHours(17)))
        ' An unknown employee gives 0 hours instead of failing.
        Assert.Equal(0, wkHrsShift("NOBODY", Today.AddHours(8), Today.AddHours(17)))
    End Sub

    <Fact>
    Public Sub NightShiftSpansPastMidnightAndStillRefusesOverlap()
        Dim f As New shift_detail With {.actionMode = "ADD"}
        f.Show()
        f.tName.Text = "Night"
        ' 22:00–02:00 is kept, 01:00–03:00 overlaps it and takes the OK, and 02:00–06:00 follows
        ' on. That leaves one message and 4 + 4 = 8 hours.
        Using d As New Dialogs(span("22:00", "02:00", True), span("01:00", "03:00", True), DialogResult.OK, span("02:00", "06:00", True))
            f.bAdd.PerformClick()
            f.bAdd.PerformClick()
            f.bAdd.PerformClick()
            Assert.Single(d.Messages)
        End Using
        ' f.id is the new shift's key, set by the form when its first span was saved.
        Assert.Equal(8.0, CDbl(one("SELECT hrs_day FROM c_shift WHERE id=@p0", f.id)))
        f.Dispose()
    End Sub

    <Fact>
    Public Sub AShiftWithoutANameTakesNoTimes()
        Dim f As New shift_detail With {.actionMode = "ADD"}
        f.Show()
        Using d As New Dialogs(span("08:00", "12:00", True))
            f.bAdd.PerformClick()
            ' Without a name no span is stored; the one message is the name requirement.
            Assert.Equal({"ต้องใส่ [ ชื่อกะ ]!"}, d.Messages)
        End Using
        ' f.id is still whatever the form set on opening; no detail row carries it.
        Assert.Equal(0, dbSELECT("SELECT id FROM c_shift_detail WHERE id=@p0", f.id).Rows.Count)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub AFullPeriodIsCreatedWhenNoEmployeeIsActive()
        Dim f As New payroll_period
        f.Show()
        ' No answers: the period is still created although no active employee exists.
        Using New Dialogs()
            f.addPeriod("2026-01", New Date(2026, 1, 15))
        End Using
        Assert.Equal("2026-01", one("SELECT name FROM c_payroll_period"))
        f.Dispose()
    End Sub

    <Fact>
    Public Sub WeekendDaysOfAYearStartingOnSaturdayInALeapYear()
        ' 2028 is a leap year starting on a Saturday, so its 366 days give 53 Saturdays and 53
        ' Sundays. Every other Saturday from the first gives 27.
        Assert.Equal({53, 53, 27}, {yearSaturday(2028).Rows.Count, yearSunday(2028).Rows.Count, yearSaturday14(2028).Rows.Count})
        ' 2030 starts on a Tuesday: 52 Saturdays and 52 Sundays, with 26 alternate Saturdays.
        Assert.Equal({52, 52, 26}, {yearSaturday(2030).Rows.Count, yearSunday(2030).Rows.Count, yearSaturday14(2030).Rows.Count})
    End Sub
End Class
