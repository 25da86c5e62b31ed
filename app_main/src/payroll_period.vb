' Windows form that lists the monthly payroll periods in c_payroll_period and lets the user add or
' delete a period, export the table to CSV and open the log viewer. refreshList binds the grid,
' and CellFormatting then colours the rows by status and sets the headers through the col*
' indexes, which must match the column order of refreshList's SELECT. Adding a period runs
' addPeriod2 on a worker thread, which inserts the period row and reaches the controls only
' through invokeMe. addPeriod goes further: it builds one c_payroll row per active employee with
' income, WHT and SSO rows, then runs the syncPayroll_* steps and updateWHT_SSC. A period cannot
' be deleted while c_payroll rows reference it.
Imports System.Data.OleDb
Imports System.Globalization
Imports System.Threading
Imports fn.drarobex

Public Class payroll_period
    ''' <summary>
    ''' sysName is the module key passed to addLog and to the log viewer; applicationName is passed
    ''' to the viewer as targetName.
    ''' </summary>
    Dim sysName As String = "PAYROLL_PERIOD"
    Dim applicationName As String = "Payroll Period"
    ''' <summary>
    ''' Default tail for refreshList, appended after "WHERE 1=1". Names have the form "yyyy-MM", so
    ''' sorting them as text in descending order puts the newest period first.
    ''' </summary>
    Dim whereText As String = " ORDER BY name DESC"

    ''' <summary>
    ''' Grid column indexes follow the column order of refreshList's SELECT (name, dayFrom, dayTo,
    ''' status, id), so reordering that query means changing these.
    ''' </summary>
    Private colName As Integer = 0
    Private colFrom As Integer = 1
    Private colTo As Integer = 2
    Private colStatus As Integer = 3
    Private colId As Integer = 4

    Private Sub payroll_period_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Resources are reapplied only for Thai, and only to the form's direct child controls;
        ' this loop does not visit controls nested inside containers.
        If currentLanguage = "th" Then '.............................. lg
            Dim resources As ComponentModel.ComponentResourceManager =
                New ComponentModel.ComponentResourceManager(Me.GetType())
            For Each c As Control In Controls
                resources.ApplyResources(c, c.Name, New CultureInfo(currentLanguage))
            Next
        End If '............................................... lg

        refreshList(whereText)

        ' KeyPreview lets the form's KeyDown handler see Escape before the focused control handles
        ' it.
        KeyPreview = True
    End Sub

    ''' <summary>
    ''' The argument is appended after "WHERE 1=1", so it can start with AND conditions or be just
    ''' an ORDER BY. An empty result unbinds the grid instead of showing an empty table.
    ''' </summary>
    Sub refreshList(ByVal whereText As String)
        Dim dt As DataTable = dbSELECT("SELECT name, dayFrom, dayTo, status, id FROM c_payroll_period WHERE 1=1 " _
                                       & whereText)
        If dt.Rows.Count <> 0 Then
            DataGridView1.DataSource = dt
        Else
            DataGridView1.DataSource = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Runs for every cell being formatted, so each call walks all rows again and resets the
    ''' headers; the result is the same each time. The status that disables deletion is coloured
    ''' green, and the status that new periods are inserted with is coloured orange-red.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) _
        Handles DataGridView1.CellFormatting
        For Each row As DataGridViewRow In DataGridView1.Rows
            If "ปิดงวดแล้ว" = CStr(row.Cells("status").Value) Then row.DefaultCellStyle.ForeColor = Color.Green
            If "รอ" = CStr(row.Cells("status").Value) Then row.DefaultCellStyle.ForeColor = Color.OrangeRed
        Next

        DataGridView1.ColumnHeadersVisible = True
        DataGridView1.Columns(colName).HeaderText = lg("Name", "ชื่อ")
        DataGridView1.Columns(colName).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill '...auto size
        DataGridView1.Columns(colName).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns(colFrom).HeaderText = lg("From", "จาก")
        DataGridView1.Columns(colFrom).Width = 100
        DataGridView1.Columns(colFrom).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' dayFrom and dayTo are shown through myDateFormat instead of the default date-time text.
        DataGridView1.Columns(colFrom).DefaultCellStyle.Format = myDateFormat '...date only
        DataGridView1.Columns(colTo).HeaderText = lg("To", "ถึง")
        DataGridView1.Columns(colTo).Width = 100
        DataGridView1.Columns(colTo).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colTo).DefaultCellStyle.Format = myDateFormat '...date only

        DataGridView1.Columns(colStatus).HeaderText = lg("Status", "สถานะ")
        DataGridView1.Columns(colStatus).Width = 110
        DataGridView1.Columns(colStatus).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' The id column stays bound but hidden; tsbDelete reads it through colId.
        DataGridView1.Columns(colId).Visible = False
    End Sub

    Private Sub DataGridView1_SelectionChanged(sender As Object, e As EventArgs) _
        Handles DataGridView1.SelectionChanged
        If DataGridView1.Rows.Count = 0 Then
            Exit Sub
        End If

        If DataGridView1.RowCount = 0 Then Exit Sub
        ' Rebinding the grid (refreshList) raises this with no current cell under Mono.
        If DataGridView1.CurrentCell Is Nothing Then Exit Sub
        DataGridView1.Focus()

        ' A row whose status equals this value cannot be deleted from here; any other status
        ' enables the delete button.
        Dim status As String = DataGridView1.Item(colStatus, DataGridView1.CurrentCell.RowIndex).Value.ToString
        If "ปิดงวดแล้ว" = status Then
            tsbDelete.Enabled = False
        Else
            tsbDelete.Enabled = True
        End If
    End Sub

    Private Sub tbLOG_Click(sender As Object, e As EventArgs) Handles tbLOG.Click
        Dim f As New tool.log
        f.targetName = applicationName
        ' No record id is passed, only the module name and title.
        f.targetID = ""
        f.targetModule = sysName
        f.StartPosition = FormStartPosition.CenterScreen
        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub tsbExcel_Click(sender As Object, e As EventArgs) Handles tsbExcel.Click
        ' Exports every column of the table, not only the five shown in the grid, in the same
        ' name-descending order.
        Dim dt As DataTable = dbSELECT("SELECT * FROM c_payroll_period ORDER BY name DESC")

        '...prepare datagridview
        Dim dg As New DataGridView
        ' The hidden grid is added to the form so data binding fills its rows before ExportToCSV
        ' reads it, and it is disposed right after.
        Me.Controls.add(dg)
        dg.Visible = False
        dg.DataSource = dt

        ExportToCSV(dg, "myData.csv")

        dg.Dispose()
    End Sub

    Private Sub tsbADD_Click(sender As Object, e As EventArgs) Handles tsbADD.Click
        Dim f As New payroll_period_ask()
        If f.ShowDialog = DialogResult.OK Then
            ' The chosen date is reduced to "yyyy-MM", which is both the period name and the key
            ' addPeriod2 uses to reject duplicates; any day in the month gives the same period.
            Dim periodName As String = Format(f.dtpPeriod.Value, "yyyy-MM")
            Dim ondate As Date = f.dtpPeriod.Value

            ' addPeriod2 runs on a worker thread so the click returns at once; every control
            ' update it makes goes through invokeMe.
            Dim tr As New Thread(DirectCast(Sub() addPeriod2(periodName, ondate), ThreadStart))
            tr.Start()
        End If
    End Sub

    Private Sub tsbDelete_Click(sender As Object, e As EventArgs) Handles tsbDelete.Click
        If DataGridView1.RowCount = 0 Then Exit Sub
        DataGridView1.Focus()
        ' Both values come from the current row: id drives the reference check and the delete,
        ' while name is used only in messages and the log.
        Dim id As String = DataGridView1.Item(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString

        Dim name As String = DataGridView1.Item(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString

        '....check payroll 
        Dim dt As DataTable = dbSELECT("SELECT id_period FROM c_payroll WHERE id_period='" & sqlText(id) & "'")
        ' Any c_payroll row that points at this period blocks deletion, whatever that row's
        ' status.
        If dt.Rows.Count <> 0 Then
            MsgBox("ลบไม่ได้! เพราะได้ถูกอ้างอิงในงวดการจ่ายเงินเดือน [ " & name & " ] ไปแล้ว", vbOKOnly + vbInformation, "")
            Exit Sub
        End If

        If MsgBox("ลบงวดการจ่ายเงินเดือน [ " & name & " ] ? ", vbOKCancel, "") = vbOK Then
            ' Only the period row is removed; the check above ensures that no c_payroll rows
            ' depend on it.
            dbSAVE("DELETE FROM c_payroll_period WHERE id='" & sqlText(id) & "'")

            addLog(sysName, "", "ลบงวดการจ่ายเงินเดือน [ " & name & " ] (delete)")

            MsgBox(lg("Done", "เรียบร้อย"), vbOKOnly + vbInformation,
                   "")

            ' Rebinding raises SelectionChanged, which re-evaluates whether delete is enabled for
            ' the new current row.
            refreshList(whereText)
        End If
    End Sub

    Private Sub MyBase_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Setting DialogResult closes the form when it was opened with ShowDialog.
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    ''' <summary>
    ''' Marshals the action to the UI thread with Invoke, which blocks until it finishes. When
    ''' called on the UI thread, InvokeRequired is False and the action does not run, so every
    ''' caller here runs on the worker thread.
    ''' </summary>
    Public Sub invokeMe(ByVal iaction As Action)
        If Me.InvokeRequired Then
            Me.Invoke(iaction)
        End If
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal, for example a'b
    ''' becomes a''b. Convert.ToString turns Nothing or DBNull into an empty string.
    ''' </summary>
    Private Shared Function sqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    Sub addPeriod(ByVal periodName As String, ByVal ondate As Date)
        '...progressbar
        invokeMe(Sub()
                     ProgressBar1.Visible = True
                 End Sub)
        invokeMe(Sub()
                     ProgressBar1.Value = 5
                 End Sub)

        ' Period names must be unique; an existing name stops the run before anything is written.
        Dim dt As DataTable = dbSELECT("SELECT name FROM c_payroll_period WHERE name='" & periodName & "'")
        If dt.Rows.Count <> 0 Then
            MsgBox("งวดการจ่ายเงินเดือน มีอยู่แล้ว !", vbOKOnly + vbExclamation, "")
            Exit Sub
        End If
        '...end check    

        Dim id1 As String = getID()
        ' The period runs from day 1 to the last day of ondate's month, found as the first of the
        ' next month minus one day. December rolls over to January of the next year, and in a
        ' leap-year February, 1 March minus a day gives the 29th.
        Dim dateFrom As DateTime = New DateTime(ondate.Year, ondate.Month, 1)
        Dim dateTo As DateTime
        If ondate.Month = 12 Then
            dateTo = (New DateTime(ondate.Year + 1, 1, 1)).AddDays(-1)
        Else
            dateTo = (New DateTime(ondate.Year, ondate.Month + 1, 1)).AddDays(-1)
        End If

        '...insert into c_payroll_period
        mSql = "INSERT INTO c_payroll_period(id, name, dayFrom, dayTo, status)"
        mSql &= " VALUES('" & id1 & "',"
        mSql &= "'" & periodName & "',"
        mSql &= "'" & Format(dateFrom, mySqlDate) & "',"
        mSql &= "'" & Format(dateTo, mySqlDate) & "',"
        mSql &= "'รอ')"
        dbSAVE(mSql)
        addLog(sysName, "", "สร้างงวดการจ่ายเงินเดือน [ " & periodName & " ]")

        invokeMe(Sub()
                     ProgressBar1.Value = 20
                 End Sub)

        '...insert into c_payroll
        Dim dtBranch As DataTable =
                dbSELECT("SELECT branchId, branchName, SsoSiteCode, TaxSiteCode FROM CompanyBranch")
        Dim dtEmploymentStatus As DataTable = dbSELECT("SELECT id, name FROM EmploymentStatus")
        Dim dtShift As DataTable = dbSELECT("SELECT id, name FROM c_shift")
        Dim dtTaxDiscount As DataTable = dbSELECT("SELECT id_emp, amt FROM c_taxdiscount")

        Dim plant As String = ""
        Dim siteCodeTax As String = ""
        Dim siteCodeSso As String = ""
        Dim employ_status As String = ""
        Dim shift As String = ""
        Dim total_income As Double = 0
        Dim total_deduct As Double = 0
        Dim wht As Double = 0
        Dim sso As Double = 0
        ' Discount used when an employee has no c_taxdiscount row; it is reset to this value for
        ' each employee below.
        Dim taxDis As Double = 60000
        ' One base id serves the whole run: each employee's payroll row id is this base plus the
        ' row index j, so index 12 appends "12". Their income and deduction rows reuse that same
        ' id to link back to the row.
        Dim id2 = getID() 'as main

        mSql = "SELECT ID, EmpID, Branch AS plant, EmploymentStatus AS employ_status, DepartmentName AS dept,"
        mSql &= "SectionName As section, WorkShift AS shift, PositionName AS position, id As id_emp,"
        mSql &= "NamePrefixName As prefix, name AS name_emp, PayMethod AS pay_method,"
        mSql &=
                "PayToBank AS bank, PayToBankAccount AS bank_acc, PayToBankAccountNumber As bank_id, PayToBankAccountType AS bank_type"
        mSql &= " FROM vHrEmp"
        mSql &= " WHERE isActive=1"
        ' Only active employees receive a payroll row.
        Dim dt1 As DataTable = dbSELECT(mSql)

        Const maxProgress = 80
        Dim lastWidth = 20
        ' The first stage spreads progress from 20 to 80 over the employees. With 7 employees,
        ' floor(60/7) = 8 per row, so the bar ends at 76. Max(...,1) avoids dividing by zero when
        ' no employee is active.
        Dim rate1 As Integer = Math.Floor((maxProgress - 20) / Math.Max(dt1.Rows.Count, 1))
        For j As Integer = 0 To dt1.Rows.Count - 1
            lastWidth += rate1
            invokeMe(New Action(Sub() ProgressBar1.Value = lastWidth))

            ' Reset for each employee so a failed lookup leaves the field empty instead of
            ' carrying over the previous employee's value.
            plant = ""
            siteCodeTax = ""
            siteCodeSso = ""
            employ_status = ""
            shift = ""
            total_income = 0
            total_deduct = 0

            ' A branch, status or shift with no match leaves its field empty instead of failing.
            For Each rw As DataRow In dtBranch.Rows
                If rw("branchId") = dt1.Rows(j)("plant") Then
                    plant = rw("branchName")
                    siteCodeTax = rw("TaxSiteCode")
                    siteCodeSso = rw("SsoSiteCode")
                    Exit For
                End If
            Next
            For Each rw As DataRow In dtEmploymentStatus.Rows
                If rw("id") = dt1.Rows(j)("employ_status") Then
                    employ_status = rw("name")
                    Exit For
                End If
            Next
            For Each rw As DataRow In dtShift.Rows
                If rw("id") = dt1.Rows(j)("shift") Then
                    shift = rw("name")
                    Exit For
                End If
            Next

            ' The row is inserted without plant, totals, wht or sso; the UPDATE at the end of this
            ' loop fills them in once they are known.
            mSql = "INSERT INTO c_payroll(id, id_period, dept, section, position, id_emp, id_empcorp, prefix, name_emp, pay_method, bank, bank_acc, bank_id, bank_type, pay_date, pay_from, pay_to, yr, status)"
            mSql &= " VALUES('" & id2 & j.ToString & "',"
            mSql &= "'" & id1 & "',"
            mSql += "'" & sqlText(dt1.Rows(j)("dept")) & "',"
            mSql += "'" & sqlText(dt1.Rows(j)("section")) & "',"
            mSql += "'" & sqlText(dt1.Rows(j)("position")) & "',"
            mSql += "'" & sqlText(dt1.Rows(j)("id_emp")) & "',"
            mSql += "'" & sqlText(dt1.Rows(j)("EmpID")) & "',"
            mSql += "'" & sqlText(dt1.Rows(j)("prefix")) & "',"
            mSql += "'" & sqlText(dt1.Rows(j)("name_emp")) & "',"
            mSql += "'" & sqlText(dt1.Rows(j)("pay_method")) & "',"
            mSql += "'" & sqlText(dt1.Rows(j)("bank")) & "',"
            mSql += "'" & sqlText(dt1.Rows(j)("bank_acc")) & "',"
            mSql += "'" & sqlText(dt1.Rows(j)("bank_id")) & "',"
            mSql += "'" & sqlText(dt1.Rows(j)("bank_type")) & "',"
            mSql &= "'" & Format(dateLast(ondate), mySqlDate) & "',"
            mSql &= "'" & Format(dateFirst(ondate), mySqlDate) & "',"
            mSql &= "'" & Format(dateLast(ondate), mySqlDate) & "',"
            ' yr is written as an unquoted number.
            mSql &= ondate.Year & ","
            mSql &= "'รอ')"
            dbSAVE(mSql)

            '...insert c_payroll_income
            Dim dt2x1 As DataTable = dbSELECT(
                    "SELECT name, Amount FROM vIncomePerEmp WHERE name <> 'เงินรายวัน' AND EmpID='" & sqlText(dt1.Rows(j)("id_emp").ToString) & "'")
            If dt2x1.Rows.Count <> 0 Then
                For Each rw As DataRow In dt2x1.Rows
                    mSql = "INSERT INTO c_payroll_income(id, id_period, name, amt)"
                    mSql &= " VALUES('" & id2 & j.ToString & "',"
                    mSql &= "'" & id1 & "',"
                    mSql &= "'" & sqlText(Encode(rw("name").ToString)) & "',"
                    ' Amount is stored exactly as read from the view but summed through Decode, so
                    ' the view already holds it in encoded form.
                    mSql += "'" & sqlText(rw("Amount")) & "')"
                    dbSAVE(mSql)
                    total_income += Decode(rw("Amount"))
                Next
            End If

            '...incomeTax deduct WHT
            taxDis = 60000
            For Each rw As DataRow In dtTaxDiscount.Rows
                ' The discount row is matched on dt1's "id" column.
                If rw("id_emp") = dt1.Rows(j)("id") Then
                    taxDis = rw("amt")
                    Exit For
                End If
            Next
            ' calWHT receives this employee's summed income and discount; a withholding row is
            ' written only when the result is positive.
            wht = calWHT(total_income, taxDis)
            If wht > 0 Then
                '...insert c_payroll_deduct
                mSql = "INSERT INTO c_payroll_deduct(id, id_period, name, amt)"
                mSql &= " VALUES('" & id2 & j.ToString & "',"
                mSql &= "'" & id1 & "',"
                mSql &= "'" & Encode("ภาษีหัก ณ ที่จ่าย") & "',"
                mSql &= "'" & Encode(wht) & "')"
                dbSAVE(mSql)
                total_deduct += wht
            End If

            ' Unlike WHT, the SSO deduction row is written for every employee, even when calSSO
            ' returns zero.
            sso = calSSO(total_income)
            '...insert c_payroll_deduct
            mSql = "INSERT INTO c_payroll_deduct(id, id_period, name, amt)"
            mSql &= " VALUES('" & id2 & j.ToString & "',"
            mSql &= "'" & id1 & "',"
            mSql &= "'" & Encode("หักประกันสังคม") & "',"
            mSql &= "'" & Encode(sso) & "')"
            dbSAVE(mSql)
            total_deduct += sso

            '...update c_payroll/total_income, total_deduct
            mSql = "UPDATE c_payroll"
            mSql &= " SET plant='" & sqlText(Encode(plant)) & "',"
            mSql &= "     siteCodeTax='" & sqlText(siteCodeTax) & "',"
            mSql &= "     siteCodeSso='" & sqlText(siteCodeSso) & "',"
            mSql &= "     employ_status='" & sqlText(Encode(employ_status)) & "',"
            mSql &= "     shift='" & sqlText(Encode(shift)) & "',"
            mSql &= "     total_income='" & Encode(total_income) & "',"
            mSql &= "     total_deduct='" & Encode(total_deduct) & "',"
            mSql &= "     wht='" & Encode(wht) & "',"
            mSql &= "     sso='" & Encode(sso) & "'"
            mSql &= " WHERE id='" & id2 & j.ToString & "'"
            dbSAVE(mSql)
        Next

        ' These sync steps run once every employee row exists, each against the whole period id1,
        ' in the order listed.
        syncPayroll_LoanPaid(id1)
        syncPayroll_LoanReturn(id1)
        syncPayroll_PunishMoneyCut(id1)
        syncPayroll_PunishStayHome(id1)
        syncPayroll_Salary(id1)
        syncPayroll_HrEmp(id1)
        syncPayroll_IncomeOther(id1)
        syncPayroll_DailyMoneyActual(id1)

        '....ปรับยอดภาษี ประกัน ตาราง ตาม ยอดตาราง ตาม กม
        dt1 = dbSELECT("SELECT id_emp FROM c_payroll WHERE id_period='" & id1 & "'")
        If dt1.Rows.Count <> 0 Then
            Const maxProgress2 = 100
            lastWidth = maxProgress
            ' The second stage fills 80 to 100. With 30 employees, floor(20/30) = 0, so the bar
            ' stays at 80 until it is set to 100.
            rate1 = Math.Floor((maxProgress2 - maxProgress) / dt1.Rows.Count)
            For Each rw As DataRow In dt1.Rows
                updateWHT_SSC(id1, rw("id_emp"))

                lastWidth += rate1
                invokeMe(New Action(Sub() ProgressBar1.Value = lastWidth))
            Next
        End If

        '....refresh
        invokeMe(New Action(Sub() refreshList(whereText)))
        invokeMe(Sub()
                     ProgressBar1.Value = 100
                 End Sub)
        invokeMe(Sub()
                     ProgressBar1.Visible = False
                 End Sub)

        ' MsgBox is called directly here, whereas addPeriod2 routes its messages through invokeMe.
        MsgBox("เรียบร้อย " & periodName & " - " & ondate, vbOKOnly + vbInformation, "")
    End Sub

    ''' <summary>
    ''' This is what tsbADD runs: it checks for a duplicate name, inserts only the period row and
    ''' refreshes the list, creating no c_payroll rows, unlike addPeriod.
    ''' </summary>
    Sub addPeriod2(ByVal periodName As String, ByVal ondate As Date)
        ' Declared locally, so the statements below use this variable rather than the mSql that
        ' addPeriod assigns.
        Dim mSql As String = ""
        '...progressbar
        invokeMe(DirectCast(Sub()
                                ProgressBar1.Visible = True
                            End Sub, Action))
        invokeMe(DirectCast(Sub()
                                ProgressBar1.Value = 5
                            End Sub, Action))

        '...check duplicate period name
        Dim dt As DataTable = dbSELECT("SELECT name FROM c_payroll_period WHERE name='" & periodName & "'")
        If dt.Rows.Count <> 0 Then
            ' The message goes through invokeMe so it is shown on the UI thread.
            invokeMe(Sub() MsgBox("งวดการจ่ายเงินเดือน มีอยู่แล้ว !", vbOKOnly + vbExclamation, ""))
            Exit Sub
        End If

        Dim ID As String = getID()
        Dim dateFrom As DateTime = New DateTime(ondate.Year, ondate.Month, 1)
        Dim dateTo As DateTime
        If ondate.Month = 12 Then
            dateTo = (New DateTime(ondate.Year + 1, 1, 1)).AddDays(-1)
        Else
            dateTo = (New DateTime(ondate.Year, ondate.Month + 1, 1)).AddDays(-1)
        End If

        '...insert into c_payroll_period
        mSql = "INSERT INTO c_payroll_period(id, name, dayFrom, dayTo, status)"
        mSql &= " VALUES('" & ID & "',"
        mSql &= "'" & periodName & "',"
        mSql &= "'" & Format(dateFrom, mySqlDate) & "',"
        mSql &= "'" & Format(dateTo, mySqlDate) & "',"
        mSql &= "'รอ')"
        dbSAVE(mSql)
        addLog(sysName, "", "สร้างงวดการจ่ายเงินเดือน [ " & periodName & " ]")

        invokeMe(DirectCast(Sub()
                                ProgressBar1.Value = 20
                            End Sub, Action))

        ' The list is refreshed before the bar is set to 100 and hidden, so the new period is
        ' visible when the completion message appears.
        invokeMe(DirectCast(Sub() refreshList(whereText), Action))
        invokeMe(DirectCast(Sub()
                                ProgressBar1.Value = 100
                            End Sub, Action))
        invokeMe(DirectCast(Sub()
                                ProgressBar1.Visible = False
                            End Sub, Action))

        invokeMe(Sub() MsgBox("เรียบร้อย " & periodName & " - " & ondate, vbOKOnly + vbInformation, ""))
    End Sub
End Class
