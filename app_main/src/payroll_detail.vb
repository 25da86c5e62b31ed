Imports fn.drarobex

''' <summary>
''' One employee's payroll in a period. The caller sets actionMode ("ADD" or "EDIT"), id (the
''' c_payroll id, for EDIT) and id_period. ADD picks an employee and creates the row with
''' addPayroll; every change is saved at once. A closed period can only be viewed.
''' </summary>
Public Class payroll_detail
    ''' <summary>
    ''' Key of the c_payroll row. In ADD mode Load replaces it with a fresh getID() value, bMoreEmp
    ''' passes that value to addPayroll, and every later query and save uses it.
    ''' </summary>
    Public id As String = ""
    Public id_period As String = ""
    Public actionMode As String = ""

    Dim sysName As String = "PAYROLL"
    Dim id_emp As String = ""       ' HrEmp record id (c_payroll.id_emp)
    Dim id_empcorp As String = ""   ' employee code, the key of the time-attendance tables
    ''' <summary>
    ''' refreshList refills these four from the database, saveTotal writes them to the c_payroll
    ''' header, and the social and tax dialogs take sso and wht from here.
    ''' </summary>
    Dim wht As Double = 0
    Dim sso As Double = 0
    Dim totIncome As Double = 0
    Dim totDeduct As Double = 0
    ''' <summary>
    ''' refreshList matches decoded deduct line names against these exact strings. A line with any
    ''' other name leaves wht or sso at 0.
    ''' </summary>
    Dim whtName As String = "ภาษีหัก ณ ที่จ่าย"
    Dim ssoName As String = "หักประกันสังคม"

    Private Sub MyBase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        tPeriod.Text = periodName(id_period)
        ' The new id has no c_payroll row yet, so the refreshList call below finds nothing: the
        ' name stays blank and both grids are empty until an employee is added.
        If actionMode = "ADD" Then id = getID()
        refreshList()

        Dim isClose As Boolean = isPeriodClose(id_period)
        ' Adding an employee needs ADD mode, an open period and a period id.
        bMoreEmp.Enabled = actionMode = "ADD" And Not isClose And id_period <> ""
        ' Only these buttons lock on a closed period. The social, tax and time-attendance buttons
        ' stay enabled, and bWht_Click checks the period itself.
        For Each b As Button In {bAddIncome, bEditIncome, bRemoveIncome, bAddDeduct, bEditDeduct, bRemoveDeduct, bAbsent, bLate, bOT15, bOT20, bOT30}
            b.Enabled = Not isClose
        Next
        KeyPreview = True
    End Sub

    Sub refreshList()
        ' With no matching row, id_emp and id_empcorp keep their earlier values, which start
        ' empty, so the social, tax and time-attendance handlers return at once.
        Dim dt As DataTable = dbSELECT("SELECT id_emp, id_empcorp, prefix, name_emp FROM c_payroll WHERE id=@p0", id)
        If dt.Rows.Count <> 0 Then
            id_emp = dt.Rows(0)("id_emp").ToString
            id_empcorp = Decode(dt.Rows(0)("id_empcorp"))
            tName.Text = dt.Rows(0)("prefix").ToString & " " & Decode(dt.Rows(0)("name_emp"))
        End If
        dgvIncome.DataSource = lines("c_payroll_income")
        dgvDeduct.DataSource = lines("c_payroll_deduct")

        ' Both are reset before the scan so a deleted tax or social line does not leave its old
        ' amount behind.
        wht = 0 : sso = 0
        For Each r As DataRow In CType(dgvDeduct.DataSource, DataTable).Rows
            ' The amounts were already turned into formatted text by lines, so CDbl reads that
            ' text back.
            If r("name") = whtName Then wht = CDbl(r("amt"))
            If r("name") = ssoName Then sso = CDbl(r("amt"))
        Next
        ' Totals are summed by totalIncome and totalDeduct from stored data, not from the grid
        ' rows.
        totIncome = totalIncome(id)
        totDeduct = totalDeduct(id)
        tTotIncome.Text = Format(totIncome, myNumericFormat)
        tTotDeduct.Text = Format(totDeduct, myNumericFormat)
        tTotPay.Text = Format(totIncome - totDeduct, myNumericFormat)
    End Sub

    ''' <summary>
    ''' Decodes each row in place and replaces amt with formatted text. The grids show that text,
    ''' and editItem and refreshList parse it back with CDbl.
    ''' </summary>
    Function lines(table As String) As DataTable
        Dim dt As DataTable = dbSELECT("SELECT name, amt FROM " & table & " WHERE id=@p0", id)
        For Each r As DataRow In dt.Rows
            r("name") = Decode(r("name"))
            r("amt") = Format(CDbl(Decode(r("amt"))), myNumericFormat)
        Next
        Return dt
    End Function

    ''' <summary>The header row follows the lines: totals, tax and social security.</summary>
    Sub saveTotal()
        ' Reloading first makes the header take the totals, tax and social security now stored,
        ' including what updateWHT_SSC has just written.
        refreshList()
        dbSAVE("UPDATE c_payroll SET total_income=@p0, total_deduct=@p1, wht=@p2, sso=@p3 WHERE id=@p4",
               Encode(totIncome), Encode(totDeduct), Encode(wht), Encode(sso), id)
    End Sub

    Private Sub DataGridView_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgvIncome.CellFormatting, dgvDeduct.CellFormatting
        Dim dgv As DataGridView = sender
        dgv.Columns(0).HeaderText = lg("Item", "รายการ")
        dgv.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        dgv.Columns(1).HeaderText = lg("Amount", "จำนวนเงิน")
        dgv.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    End Sub

    Private Sub bMoreEmp_Click(sender As Object, e As EventArgs) Handles bMoreEmp.Click
        Dim f As New emp.select_emp
        If f.ShowDialog <> DialogResult.OK Then Exit Sub

        ' One payroll row per employee record per period. A second pick of the same employee is
        ' refused before anything is written.
        If dbSELECT("SELECT id FROM c_payroll WHERE id_period=@p0 AND id_emp=@p1", id_period, f.selectEmpIdRecord).Rows.Count <> 0 Then
            MsgBox("มีพนักงาน [ " & f.selectEmpName & " ] ในงวดนี้แล้ว!", vbExclamation, "")
            Exit Sub
        End If
        addPayroll(id_period, f.selectEmpID, id)
        ' If addPayroll created no row under id, the employee is reported as not active and the
        ' form stays in ADD mode.
        If dbSELECT("SELECT id FROM c_payroll WHERE id=@p0", id).Rows.Count = 0 Then
            MsgBox("ไม่พบพนักงานที่ยังทำงานอยู่ [ " & f.selectEmpName & " ]!", vbExclamation, "")
            Exit Sub
        End If
        addLog(sysName, id, "เพิ่มพนักงาน [ " & f.selectEmpName & " ] งวดที่ [ " & tPeriod.Text & " ]")
        ' Switching to EDIT and disabling the button ties this form to the single employee just
        ' added.
        actionMode = "EDIT"
        bMoreEmp.Enabled = False
        refreshList()
    End Sub

    '---------------------------------- income and deduction lines ----------------------------------
    Sub addItem(table As String)
        ' No line can be added before the c_payroll row exists, which in ADD mode means before an
        ' employee is chosen.
        If dbSELECT("SELECT id FROM c_payroll WHERE id=@p0", id).Rows.Count = 0 Then Exit Sub
        Dim f As New payroll_detail_item
        If f.ShowDialog() <> DialogResult.OK Then Exit Sub
        dbSAVE("INSERT INTO " & table & "(id, id_period, name, amt) VALUES(@p0, @p1, @p2, @p3)", id, id_period, Encode(f.tName.Text), Encode(CDbl(f.tAmt.Text)))
        addLog(sysName, id, "เพิ่มรายการ [ " & f.tName.Text & " ] งวดที่ [ " & tPeriod.Text & " ]")
        itemChanged()
    End Sub

    Sub editItem(table As String, dgv As DataGridView)
        If dgv.RowCount = 0 Then Exit Sub
        Dim nm As String = dgv(0, dgv.CurrentCell.RowIndex).Value.ToString
        Dim f As New payroll_detail_item
        f.nm = nm
        f.amt = CDbl(dgv(1, dgv.CurrentCell.RowIndex).Value)
        If f.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' The line is found by payroll id and its old encoded name, so every line of this payroll
        ' with that name takes the new values.
        dbSAVE("UPDATE " & table & " SET name=@p0, amt=@p1 WHERE id=@p2 AND name=@p3", Encode(f.tName.Text), Encode(CDbl(f.tAmt.Text)), id, Encode(nm))
        addLog(sysName, id, "แก้ไขรายการ [ " & f.tName.Text & " ] งวดที่ [ " & tPeriod.Text & " ]")
        itemChanged()
    End Sub

    Sub removeItem(table As String, dgv As DataGridView)
        If dgv.RowCount = 0 Then Exit Sub
        Dim nm As String = dgv(0, dgv.CurrentCell.RowIndex).Value.ToString
        If MsgBox("ลบรายการ [ " & nm & " ]?", vbYesNo, "") <> MsgBoxResult.Yes Then Exit Sub
        ' Deletes every line of this payroll that carries the selected name.
        dbSAVE("DELETE FROM " & table & " WHERE id=@p0 AND name=@p1", id, Encode(nm))
        addLog(sysName, id, "ลบรายการ [ " & nm & " ] งวดที่ [ " & tPeriod.Text & " ]")
        itemChanged()
    End Sub

    ''' <summary>Tax and social security follow the new income, then the header row.</summary>
    Sub itemChanged()
        ' Tax and social security are updated first so that saveTotal's reload reads the new
        ' amounts into wht and sso before writing the header.
        updateWHT_SSC(id, id_emp)
        saveTotal()
    End Sub

    Private Sub bAddIncome_Click(sender As Object, e As EventArgs) Handles bAddIncome.Click
        addItem("c_payroll_income")
    End Sub
    Private Sub bEditIncome_Click(sender As Object, e As EventArgs) Handles bEditIncome.Click, dgvIncome.MouseDoubleClick
        ' A double-click also reaches this handler, so the Enabled check is what stops edits on a
        ' closed period.
        If bEditIncome.Enabled Then editItem("c_payroll_income", dgvIncome)
    End Sub
    Private Sub bRemoveIncome_Click(sender As Object, e As EventArgs) Handles bRemoveIncome.Click
        removeItem("c_payroll_income", dgvIncome)
    End Sub
    Private Sub bAddDeduct_Click(sender As Object, e As EventArgs) Handles bAddDeduct.Click
        addItem("c_payroll_deduct")
    End Sub
    Private Sub bEditDeduct_Click(sender As Object, e As EventArgs) Handles bEditDeduct.Click, dgvDeduct.MouseDoubleClick
        If bEditDeduct.Enabled Then editItem("c_payroll_deduct", dgvDeduct)
    End Sub
    Private Sub bRemoveDeduct_Click(sender As Object, e As EventArgs) Handles bRemoveDeduct.Click
        removeItem("c_payroll_deduct", dgvDeduct)
    End Sub

    '---------------------------------- social security and tax ----------------------------------
    Private Sub bSocial_Click(sender As Object, e As EventArgs) Handles bSocial.Click
        If id_emp = "" Then Exit Sub
        Dim f As New payroll_detail_social
        f.id = id : f.id_period = id_period : f.id_emp = id_emp
        ' Income comes fresh from the database, while sso is the value from the last refreshList.
        ' Nothing is reloaded after this dialog closes.
        f.income = totalIncome(id)
        f.amt = sso
        f.tName.Text = tName.Text
        f.tPeriod.Text = tPeriod.Text
        f.ShowDialog()
    End Sub

    Private Sub bWht_Click(sender As Object, e As EventArgs) Handles bWht.Click
        If id_emp = "" Then Exit Sub
        Dim f As New payroll_detail_wht
        f.id = id : f.id_period = id_period : f.id_emp = id_emp
        f.income = totalIncome(id)
        f.amt = wht
        f.tName.Text = tName.Text
        f.tPeriod.Text = tPeriod.Text
        f.ShowDialog()
        ' On a closed period the form only reloads. On an open one the header is saved again with
        ' whatever the tax dialog stored.
        If isPeriodClose(id_period) Then refreshList() Else saveTotal()
    End Sub

    '---------------------------------- time attendance ----------------------------------
    Private Sub bTaList_Click(sender As Object, e As EventArgs) Handles bTaAbsent.Click, bTaDouble.Click, bTaForgot.Click
        ' Time-attendance forms are keyed by the employee code, not by the HR record id.
        If id_empcorp = "" Then Exit Sub
        Dim f As Form
        If sender Is bTaAbsent Then
            f = New ta_absent With {.id_period = id_period, .id_emp = id_empcorp}
        ElseIf sender Is bTaDouble Then
            f = New ta_double With {.id_period = id_period, .id_emp = id_empcorp}
        Else
            f = New ta_forgot With {.id_period = id_period, .id_emp = id_empcorp}
        End If
        f.Text &= " : " & tName.Text
        f.ShowDialog()
    End Sub

    Private Sub bTaDetail_Click(sender As Object, e As EventArgs) Handles bAbsent.Click, bLate.Click, bOT15.Click, bOT20.Click, bOT30.Click
        If id_empcorp = "" Then Exit Sub
        ' The adjustment forms only update the employee's c_ta row of the period.
        If Not isExistTA(id_period, id_empcorp) Then
            ' Creates the period's c_ta row from the employee's current HR data so the adjustment
            ' form has a row to update.
            dbSAVE("INSERT INTO c_ta(id_period, id_emp, name_emp, plant, dept, section, shift, position, employ_status) VALUES(@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8)",
                   id_period, id_empcorp, empName(id_empcorp), hrPlant(id_empcorp), hrDept(id_empcorp), hrSection(id_empcorp), hrShift(id_empcorp), hrPosition(id_empcorp), hrEmployStatus(id_empcorp))
        End If

        Dim f As Form
        If sender Is bAbsent Then
            f = New ta_detail_absent With {.id_period = id_period, .id_emp = id_empcorp, .name_period = tPeriod.Text}
        ElseIf sender Is bLate Then
            f = New ta_detail_late With {.id_period = id_period, .id_emp = id_empcorp, .name_period = tPeriod.Text}
        Else
            ' The OT button's Tag tells ta_detail_ot which OT type to edit.
            f = New ta_detail_ot With {.id_period = id_period, .id_emp = id_empcorp, .name_period = tPeriod.Text, .types = sender.Tag}
        End If
        ' Controls looks only at direct children by name, so each detail form must have tName and
        ' tPeriod directly on it.
        f.Controls("tName").Text = tName.Text
        f.Controls("tPeriod").Text = tPeriod.Text
        If f.ShowDialog() <> DialogResult.OK Then Exit Sub

        ' The amounts of the c_ta row become the payroll's OT, absent and late lines.
        Dim ta As DataRow = dbSELECT("SELECT amt_absent, amt_late, ot15_amt, ot20_amt, ot30_amt FROM c_ta WHERE id_period=@p0 AND id_emp=@p1", id_period, id_empcorp).Rows(0)
        ' Val of a null field's empty text is 0, so a missing amount syncs as zero.
        syncAbsent(id, id_period, Val(ta("amt_absent").ToString))
        syncLate(id, id_period, Val(ta("amt_late").ToString))
        ' The three OT amounts become one OT line. For example, 300 + 0 + 150 syncs 450.
        syncOT(id, id_period, Val(ta("ot15_amt").ToString) + Val(ta("ot20_amt").ToString) + Val(ta("ot30_amt").ToString))
        itemChanged()
    End Sub

    Private Sub MyBase_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Setting DialogResult closes the form when it was opened with ShowDialog.
        If e.KeyCode = Keys.Escape Then Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
