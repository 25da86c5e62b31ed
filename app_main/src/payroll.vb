' Lists the payroll rows of one chosen pay period in a grid and drives the work done on them:
' adding, viewing, deleting, printing slips and certificates, exporting CSV, tax-text,
' social-security and bank files, and closing the period. refreshListPeriod fills the period
' combo. refreshList then reads vc_payroll for the selected period id, passes stored fields
' through drarobex.Decode, derives the money columns, sorts, applies the whereText filter and
' binds the grid, then calls calSum, period_status and disEnb to update totals and button states.
' The col* fields map each column's meaning to its grid index for the formatting, print, delete
' and log handlers. Add, view, delete, filter, refresh and close each end by calling refreshList
' with the stored whereText, so the filter survives. Closing runs closePeriod2 on a worker thread
' that reaches controls through invokeMe.
Imports System.ComponentModel
Imports fn
Imports tool

Public Class payroll
    ''' <summary>
    ''' sysName is the module key written with each addLog entry here and passed to the log form as
    ''' targetModule, so history is only found while both use the same value.
    ''' </summary>
    Dim sysName As String = "PAYROLL"
    Dim applicationName As String = "Payroll"
    ''' <summary>
    ''' Row filter kept between refreshes; "1=1" is a DataView RowFilter expression that is true for
    ''' every row, so the grid shows all rows until the filter dialog returns another expression.
    ''' </summary>
    Dim whereText As String = "1=1"

    Dim colPlant As Integer = 0
    Dim colDept As Integer = 1
    Dim colSection As Integer = 2
    Dim colShift As Integer = 3
    Dim colEmployStatus As Integer = 4
    Dim colPrefix As Integer = 5
    Dim colNameEmp As Integer = 6

    ''' <summary>
    ''' Money and payment columns; the first three are the 0.0 placeholders that refreshList fills
    ''' with decoded figures.
    ''' </summary>
    Dim colTotIncome As Integer = 7
    Dim colTotDeduct As Integer = 8
    Dim colTotPay As Integer = 9
    Dim colStatus As Integer = 10
    Dim colPayDate As Integer = 11
    Dim colPayMethod As Integer = 12
    Dim colPayFrom As Integer = 13
    Dim colPayTo As Integer = 14
    Dim colBank As Integer = 15
    Dim colBankAcc As Integer = 16
    Dim colBankId As Integer = 17
    Dim colBankType As Integer = 18

    ''' <summary>
    ''' colId is the payroll row id used by view, delete, print and log; the two String columns hold
    ''' total_income and total_deduct as stored, before decoding, and the export handlers decode
    ''' them again from there.
    ''' </summary>
    Dim colId As Integer = 19
    Dim colTotIncomeString As Integer = 20
    Dim colTotDeductString As Integer = 21

    ''' <summary>
    ''' Attendance and overtime figures; they get headers but stay hidden in the grid.
    ''' </summary>
    Dim colLateCnt As Integer = 22
    Dim colLateHrs As Integer = 23
    Dim colAbsent As Integer = 24
    Dim colLeave As Integer = 25
    Dim colLeaveNoMoney As Integer = 26
    Dim colOT150 As Integer = 27
    Dim colOT200 As Integer = 28
    Dim colOT300 As Integer = 29

    ''' <summary>
    ''' Hidden keys and raw tax values: id_emp links to HrEmp in the export handlers, yr goes to the
    ''' report form, and sso and wht are still undecoded and are decoded when exported.
    ''' </summary>
    Dim colIdEmp As Integer = 30
    Dim colYr As Integer = 31
    Dim colSSO As Integer = 32
    Dim colWHT As Integer = 33
    Dim colSiteCodeTax As Integer = 34
    Dim colSiteCodeSso As Integer = 35
    '========================================== LOAD ====================================================
    Private Sub MyBase_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Control resources are reapplied only for the Thai setting; any other value keeps the
        ' designer text.
        If drarobex.currentLanguage = "th" Then
            Dim resources As New System.ComponentModel.ComponentResourceManager(Me.GetType)
            For Each ctrl As Control In Me.Controls
                resources.ApplyResources(ctrl, ctrl.Name, New System.Globalization.CultureInfo(drarobex.currentLanguage))
            Next
            For Each x As ToolStripLabel In ToolStrip1.Items.OfType(Of ToolStripLabel)
                resources.ApplyResources(x, x.Name, New System.Globalization.CultureInfo(drarobex.currentLanguage))
            Next
            For Each x As ToolStripLabel In StatusStrip1.Items.OfType(Of ToolStripLabel)
                resources.ApplyResources(x, x.Name, New System.Globalization.CultureInfo(drarobex.currentLanguage))
            Next
        End If
        ' KeyPreview lets the form see Ctrl+P in payroll_KeyDown before the focused control does.
        Me.KeyPreview = True
        ' The grid is not filled here; it stays empty, with print and export buttons disabled by
        ' disEnb, until a refresh, filter or edit calls refreshList.
        refreshListPeriod()

        If tscPeriod.ComboBox.Items.Count <> 0 Then
            tscPeriod.ComboBox.SelectedIndex = 0
        End If
        disEnb()
        ' Sets the close-period button from the stored status of whichever period is selected.
        chkIsClosePeriod()
    End Sub
    Sub refreshListPeriod()
        ' Descending by name, so the entry at index 0 is the period with the highest name.
        Dim sSql As String = "SELECT DISTINCT name, id FROM c_payroll_period ORDER BY name DESC"
        Dim dt As DataTable = drarobex.dbSELECT(sSql)

        tscPeriod.ComboBox.DisplayMember = "name"
        tscPeriod.ComboBox.ValueMember = "id"
        ' Binding the DataSource can raise SelectedIndexChanged, which
        ' tscPeriod_SelectedIndexChanged ignores until the form has a handle.
        tscPeriod.ComboBox.DataSource = dt
        If dt.Rows.Count <> 0 Then
            tscPeriod.SelectedIndex = 0
        End If
    End Sub
    Sub calSum()
        ' With an empty period combo the status-strip labels keep whatever text they had.
        If tscPeriod.ComboBox.Items.Count = 0 Then Exit Sub

        ' The staff count follows the grid, after the filter. The three money totals come from
        ' drarobex for the whole period and ignore the filter.
        tslStaff.Text = Format(DataGridView1.Rows.Count, drarobex.myNumericFormat)
        ' SelectedValue is the period id because refreshListPeriod set ValueMember to "id".
        tslWHT.Text = Format(drarobex.periodWHT(tscPeriod.ComboBox.SelectedValue), drarobex.myNumericFormat)
        tslSocialSec.Text = Format(drarobex.periodSCC(tscPeriod.ComboBox.SelectedValue), drarobex.myNumericFormat)
        tslTotPay.Text = Format(drarobex.periodPaid(tscPeriod.ComboBox.SelectedValue), drarobex.myNumericFormat)
    End Sub
    ''' <summary>
    ''' Period-level buttons need at least one period in the combo, and print and export buttons
    ''' need at least one visible grid row. Because refreshList calls this after period_status, a
    ''' closed period's close button comes back enabled here; tsbRefresh_Click runs chkIsClosePeriod
    ''' afterwards to disable it again.
    ''' </summary>
    Sub disEnb()
        If tscPeriod.ComboBox.Items.Count = 0 Then
            tsbRefresh.Enabled = False
            tsbCompletePeriod.Enabled = False
            tsbView.Enabled = False
            tsbFilter.Enabled = False
        Else
            tsbRefresh.Enabled = True
            tsbCompletePeriod.Enabled = True
            tsbView.Enabled = True
            tsbFilter.Enabled = True
        End If

        If DataGridView1.Rows.Count = 0 Then
            tsbPrint.Enabled = False
            tsbExcel.Enabled = False
            tsbExportWHT.Enabled = False
            tsbExportSCC.Enabled = False
        Else
            tsbPrint.Enabled = True
            tsbExcel.Enabled = True
            tsbExportWHT.Enabled = True
            tsbExportSCC.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Shows the stored status followed by the period name in brackets in tslStatus, and disables
    ''' closing when the status equals the text closePeriod2 writes.
    ''' </summary>
    Sub period_status()
        If tscPeriod.ComboBox.Items.Count = 0 Then Exit Sub

        Dim sSql As String = "SELECT status FROM c_payroll_period WHERE id='" & tscPeriod.ComboBox.SelectedValue.ToString & "'"
        Dim dt As DataTable = drarobex.dbSELECT(sSql)
        If dt.Rows.Count <> 0 Then
            Dim pstatus As String = dt.Rows(0)("status").ToString
            tslStatus.Text = pstatus & " (" & tscPeriod.ComboBox.Text & ")"
            ' This must stay identical to the status text closePeriod2 writes into
            ' c_payroll_period, or a closed period would look open.
            If "ปิดงวดแล้ว" = pstatus Then
                tsbCompletePeriod.Enabled = False
            Else
                tsbCompletePeriod.Enabled = True
            End If
        End If
    End Sub
    '========================================== LIST FILL, SUM, STATUS, DISABLE =========================
    Sub refreshList(ByVal whereText As String)
        ' The three money columns are selected as 0.0 so the DataTable has numeric columns to hold
        ' figures computed below, while the stored total_income and total_deduct come through
        ' separately. The WHERE uses the combo's current period; the whereText parameter only
        ' narrows the rows after loading.
        drarobex.mSql = "SELECT plant, dept, section, shift, employ_status, prefix, name_emp, 0.0 AS tot_income, 0.0 AS tot_deduct, 0.0 AS tot_pay, status,"
        drarobex.mSql &= " pay_date, pay_method, pay_from, pay_to, bank, bank_acc, bank_id, bank_type, id, total_income, total_deduct,"
        drarobex.mSql &= " day_latecnt, day_latehrs, day_absent, day_leave, day_leave_nomoney, ot150, ot200, ot300, id_emp, yr, sso, wht, siteCodeTax, siteCodeSso"
        drarobex.mSql &= " FROM vc_payroll "
        drarobex.mSql += " WHERE id_period='" & tscPeriod.ComboBox.SelectedValue & "'"

        Dim dt As DataTable = drarobex.dbSELECT(drarobex.mSql)
        If dt.Rows.Count <> 0 Then
            For Each dr As DataRow In dt.Rows
                ' Text columns are passed through drarobex.Decode only when not empty, so empty
                ' values stay as stored.
                If "" <> dr("plant") Then
                    dr("plant") = drarobex.Decode(dr("plant"))
                End If
                If "" <> dr("dept") Then
                    dr("dept") = drarobex.Decode(dr("dept"))
                End If
                If "" <> dr("section") Then
                    dr("section") = drarobex.Decode(dr("section"))
                End If
                If "" <> dr("shift") Then
                    dr("shift") = drarobex.Decode(dr("shift"))
                End If
                If "" <> dr("employ_status") Then
                    dr("employ_status") = drarobex.Decode(dr("employ_status"))
                End If
                If "" <> dr("name_emp") Then
                    ' The display name is the prefix, a space and the decoded name; the prefix
                    ' column itself is hidden.
                    dr("name_emp") = dr("prefix") & " " & drarobex.Decode(dr("name_emp"))
                End If

                ' Totals are decoded every time and converted with CDbl, unlike the text columns;
                ' e.g. decoded income 15000 and deduct 750 give tot_pay 14250.
                dr("tot_income") = CDbl(drarobex.Decode(dr("total_income")))
                dr("tot_deduct") = CDbl(drarobex.Decode(dr("total_deduct")))
                dr("tot_pay") = dr("tot_income") - dr("tot_deduct")

                If "" <> dr("bank") Then
                    dr("bank") = drarobex.Decode(dr("bank"))
                End If
                If "" <> dr("bank_acc") Then
                    dr("bank_acc") = drarobex.Decode(dr("bank_acc"))
                End If
                If "" <> dr("bank_id") Then
                    dr("bank_id") = drarobex.Decode(dr("bank_id"))
                End If
                If "" <> dr("bank_type") Then
                    dr("bank_type") = drarobex.Decode(dr("bank_type"))
                End If
            Next
            'table
            dt.DefaultView.Sort = "plant, dept, section, shift, name_emp"
            ' ToTable copies the rows in sorted order, fixing the sort in a new table before the
            ' filter view is built over it.
            dt = dt.DefaultView.ToTable

            'filter
            Dim dv As DataView = New DataView(dt)
            ' whereText is RowFilter syntax over the loaded columns and only limits what is shown;
            ' calSum's staff count and the WHT, social-security and bank exports read the filtered
            ' grid, while tsbExcel rereads the whole period.
            dv.RowFilter = whereText
            DataGridView1.DataSource = dv

            ' Resets the document choice to its first entry, so tsbDoc must hold at least one item
            ' by now.
            tsbDoc.ComboBox.SelectedIndex = 0
        Else
            ' With no rows the grid is unbound and tsbDoc keeps its previous selection.
            DataGridView1.DataSource = Nothing
        End If
        ' Totals and status run first, then disEnb, which reads the row count just bound.
        calSum()
        period_status()
        disEnb()
    End Sub
    ''' <summary>
    ''' Raised whenever a cell is formatted for display, and each time it walks all rows: a row
    ''' whose decoded employ_status equals the Thai text is green, any other black. It then sets
    ''' headers, widths, formats and visibility by the col* indexes, so those must match the bound
    ''' columns.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        For Each dgvRow As DataGridViewRow In DataGridView1.Rows
            If "ทำงานประจำ" <> CStr(dgvRow.Cells.Item("employ_status").Value) Then
                dgvRow.DefaultCellStyle.ForeColor = Color.Black
            Else
                dgvRow.DefaultCellStyle.ForeColor = Color.Green

            End If
        Next
        DataGridView1.ColumnHeadersVisible = True

        DataGridView1.Columns(colPlant).HeaderText = drarobex.lg("Plant", "ไซต์งาน")
        DataGridView1.Columns(colPlant).Width = 80
        DataGridView1.Columns(colDept).HeaderText = drarobex.lg("Department", "แผนก")
        DataGridView1.Columns(colDept).Width = 120
        DataGridView1.Columns(colSection).HeaderText = drarobex.lg("Section", "หน่วยงาน")
        DataGridView1.Columns(colSection).Width = 90
        DataGridView1.Columns(colShift).HeaderText = drarobex.lg("Shift", "กะทำงาน")
        DataGridView1.Columns(colShift).Width = 80
        DataGridView1.Columns(colEmployStatus).HeaderText = drarobex.lg("Employment", "จ้างงาน")
        DataGridView1.Columns(colEmployStatus).Width = 90
        DataGridView1.Columns(colNameEmp).HeaderText = drarobex.lg("Staff", "บุุคคลากร")
        DataGridView1.Columns(colNameEmp).Width = 120
        '--------------------------------------------------------------------------
        DataGridView1.Columns(colTotIncome).HeaderText = drarobex.lg("Income", "รายได้")
        DataGridView1.Columns(colTotIncome).Width = 70
        DataGridView1.Columns(colTotIncome).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' myNumericFormat is also used by calSum, so grid and status-strip figures are formatted
        ' alike.
        DataGridView1.Columns(colTotIncome).DefaultCellStyle.Format = drarobex.myNumericFormat

        DataGridView1.Columns(colTotDeduct).HeaderText = drarobex.lg("Deduct", "หักเงิน")
        DataGridView1.Columns(colTotDeduct).Width = 70
        DataGridView1.Columns(colTotDeduct).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(colTotDeduct).DefaultCellStyle.Format = drarobex.myNumericFormat

        DataGridView1.Columns(colTotPay).HeaderText = drarobex.lg("Pay", "ยอดจ่าย")
        DataGridView1.Columns(colTotPay).Width = 70
        DataGridView1.Columns(colTotPay).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(colTotPay).DefaultCellStyle.Format = drarobex.myNumericFormat

        DataGridView1.Columns(colPayDate).HeaderText = drarobex.lg("Pay", "วันที่จ่าย")
        DataGridView1.Columns(colPayDate).Width = 90
        DataGridView1.Columns(colPayDate).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' Day, abbreviated month and four-digit year, e.g. 05 Mar 2024 under an English culture.
        DataGridView1.Columns(colPayDate).DefaultCellStyle.Format = "dd MMM yyyy"

        DataGridView1.Columns(colPayMethod).HeaderText = drarobex.lg("Pay Method", "วิธีจ่าย")
        DataGridView1.Columns(colPayMethod).Width = 90
        DataGridView1.Columns(colPayFrom).HeaderText = drarobex.lg("Period from", "รอบจาก")
        DataGridView1.Columns(colPayFrom).Width = 90
        DataGridView1.Columns(colPayFrom).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colPayFrom).DefaultCellStyle.Format = "dd MMM yyyy"
        DataGridView1.Columns(colPayTo).HeaderText = drarobex.lg("To", "รอบถึง")
        DataGridView1.Columns(colPayTo).Width = 90
        DataGridView1.Columns(colPayTo).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colPayTo).DefaultCellStyle.Format = "dd MMM yyyy"
        DataGridView1.Columns(colBank).HeaderText = drarobex.lg("Bank", "ธนาคาร")
        DataGridView1.Columns(colBank).Width = 90
        DataGridView1.Columns(colBankAcc).HeaderText = drarobex.lg("Account", "ชื่อบัญชี")
        DataGridView1.Columns(colBankAcc).Width = 90
        DataGridView1.Columns(colBankId).HeaderText = drarobex.lg("Account ID", "เลขบัญชี")
        DataGridView1.Columns(colBankId).Width = 80
        DataGridView1.Columns(colBankType).HeaderText = drarobex.lg("Type", "ประเภท")
        DataGridView1.Columns(colBankType).Width = 70
        DataGridView1.Columns(colStatus).HeaderText = drarobex.lg("Status", "สถานะ")
        DataGridView1.Columns(colStatus).Width = 60
        DataGridView1.Columns(colStatus).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        '--------------------------------------------------------------------------
        DataGridView1.Columns(colLateCnt).HeaderText = drarobex.lg("Late Cnt", "สาย-ครั้ง")
        DataGridView1.Columns(colLateCnt).Width = 70
        DataGridView1.Columns(colLateCnt).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colLateCnt).Visible = False
        DataGridView1.Columns(colLateHrs).HeaderText = drarobex.lg("Late Hrs", "สาย-ชม.")
        DataGridView1.Columns(colLateHrs).Width = 70
        DataGridView1.Columns(colLateHrs).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colLateHrs).Visible = False
        DataGridView1.Columns(colAbsent).HeaderText = drarobex.lg("Absent Days", "ขาดงาน-วัน")
        DataGridView1.Columns(colAbsent).Width = 90
        DataGridView1.Columns(colAbsent).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colAbsent).Visible = False
        DataGridView1.Columns(colLeave).HeaderText = drarobex.lg("Leave Day", "ลา-วัน")
        DataGridView1.Columns(colLeave).Width = 70
        DataGridView1.Columns(colLeave).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colLeave).Visible = False
        DataGridView1.Columns(colLeaveNoMoney).HeaderText = drarobex.lg("No Money Leave", "ลาไม่รับเงิน-วัน")
        DataGridView1.Columns(colLeaveNoMoney).Width = 110
        DataGridView1.Columns(colLeaveNoMoney).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colLeaveNoMoney).Visible = False
        DataGridView1.Columns(colOT150).HeaderText = drarobex.lg("OT 1.5", "โอที 1.5-ชม.")
        DataGridView1.Columns(colOT150).Width = 90
        DataGridView1.Columns(colOT150).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colOT150).Visible = False
        DataGridView1.Columns(colOT200).HeaderText = drarobex.lg("OT 2.0", "โอที 2.0-ชม.")
        DataGridView1.Columns(colOT200).Width = 90
        DataGridView1.Columns(colOT200).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colOT200).Visible = False
        DataGridView1.Columns(colOT300).HeaderText = drarobex.lg("OT 3.0", "โอที 3.0-ชม.")
        DataGridView1.Columns(colOT300).Width = 90
        DataGridView1.Columns(colOT300).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colOT300).Visible = False

        ' Hidden columns still carry the values the handlers read: id and id_emp for lookups, yr
        ' for reports, sso and wht for exports.
        DataGridView1.Columns(colPrefix).Visible = False
        DataGridView1.Columns(colId).Visible = False
        DataGridView1.Columns(colTotIncomeString).Visible = False
        DataGridView1.Columns(colTotDeductString).Visible = False
        DataGridView1.Columns(colIdEmp).Visible = False
        DataGridView1.Columns(colYr).Visible = False
        DataGridView1.Columns(colSSO).Visible = False
        DataGridView1.Columns(colWHT).Visible = False
        DataGridView1.Columns(colSiteCodeTax).Visible = False
        DataGridView1.Columns(colSiteCodeSso).Visible = False
    End Sub
    Private Sub DataGridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Handled stops the grid's own Enter action of moving to the next row, so Enter only
            ' opens the detail form for the current row.
            e.Handled = True
            tsbView_Click(sender, e)
        End If
    End Sub

    '========================================== TOOLSTRIP ACTION ========================================
    Private Sub tsbExcel_Click(sender As Object, e As EventArgs) Handles tsbExcel.Click
        ' Rereads the whole period from vc_payroll with every column, so the CSV ignores the grid
        ' filter and is sorted by the same keys as refreshList.
        Dim sSql As String = "SELECT * FROM vc_payroll WHERE id_period='" & tscPeriod.ComboBox.SelectedValue & "'"
        Dim dt As DataTable = drarobex.dbSELECT(sSql)
        For Each dr As DataRow In dt.Rows
            ' Every listed column is decoded without the empty check used in refreshList, and
            ' SELECT * must return each of these names.
            dr("plant") = drarobex.Decode(dr("plant"))
            dr("dept") = drarobex.Decode(dr("dept"))
            dr("section") = drarobex.Decode(dr("section"))
            dr("shift") = drarobex.Decode(dr("shift"))
            dr("employ_status") = drarobex.Decode(dr("employ_status"))
            dr("name_emp") = drarobex.Decode(dr("name_emp"))
            dr("id_empcorp") = drarobex.Decode(dr("id_empcorp"))
            dr("wht") = drarobex.Decode(dr("wht"))
            dr("sso") = drarobex.Decode(dr("sso"))
            dr("total_income") = drarobex.Decode(dr("total_income"))
            dr("total_deduct") = drarobex.Decode(dr("total_deduct"))
            dr("position") = drarobex.Decode(dr("position"))
            dr("bank") = drarobex.Decode(dr("bank"))
            dr("bank_acc") = drarobex.Decode(dr("bank_acc"))
            dr("bank_id") = drarobex.Decode(dr("bank_id"))
            dr("bank_type") = drarobex.Decode(dr("bank_type"))
        Next
        'table
        dt.DefaultView.Sort = "plant, dept, section, shift, name_emp"
        dt = dt.DefaultView.ToTable
        '----default--------------
        Dim tExport As New DataGridView
        ' The hidden grid is added to the form so it has a binding context and builds rows from dt
        ' before ExportToCSV reads it; it is disposed right after.
        Controls.Add(tExport)
        tExport.Visible = False
        tExport.DataSource = dt

        drarobex.ExportToCSV(tExport, "myData.csv")

        tExport.Dispose()
    End Sub
    Private Sub tsbFilter_Click(sender As Object, e As EventArgs) Handles tsbFilter.Click
        Dim dform As New payroll_filter

        ' Only OK replaces whereText; cancelling keeps the current filter and grid.
        If dform.ShowDialog() = DialogResult.OK Then
            whereText = dform.whereText
            refreshList(whereText)
        End If
    End Sub
    Private Sub tsbAdd_Click(sender As Object, e As EventArgs) Handles tsbAdd.Click
        Dim fm As New payroll_detail
        fm.actionMode = "ADD"
        ' The new row is tied to the selected period id, and the list reloads after the dialog
        ' whatever its result.
        fm.id_period = tscPeriod.ComboBox.SelectedValue
        fm.ShowDialog()
        refreshList(whereText)
    End Sub
    Private Sub tsbDelete_Click(sender As Object, e As EventArgs) Handles tsbDelete.Click
        Dim id As String
        Dim name_emp As String

        If DataGridView1.RowCount = 0 Then Exit Sub
        ' A closed period blocks deletion; the check reads the stored period state, not the button
        ' state.
        If drarobex.isPeriodClose(tscPeriod.ComboBox.SelectedValue) = True Then
            MsgBox("ทำไม่ได้ เพราะปิดงวด payroll ไปแล้ว!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        DataGridView1.Focus()

        id = DataGridView1.Item(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString
        name_emp = DataGridView1.Item(colNameEmp, DataGridView1.CurrentCell.RowIndex).Value.ToString
        If MsgBox("ลบข้อมูลพนักงาน [ " & name_emp & " ]?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' The same payroll id keys the header row and its income and deduct rows, so all three
            ' are removed; the log entry is keyed by that id too, matching what tsbLog_Click looks
            ' up.
            drarobex.dbSAVE("DELETE FROM c_payroll WHERE id='" & id & "'")
            drarobex.dbSAVE("DELETE FROM c_payroll_income WHERE id='" & id & "'")
            drarobex.dbSAVE("DELETE FROM c_payroll_deduct WHERE id='" & id & "'")
            drarobex.addLog(sysName, id, "ลบข้อมูลการจ่ายเงินงวดที่ [ " & tscPeriod.ComboBox.Text & " ] ของพนักงาน [ " & name_emp & " ]")
            MsgBox("เรียบร้อย", MsgBoxStyle.Information)
            refreshList(whereText)
        End If
    End Sub
    ''' <summary>
    ''' Also handles double-click and, through DataGridView1_KeyDown, Enter; each opens the current
    ''' row's payroll_detail in EDIT mode and reloads the list afterwards.
    ''' </summary>
    Private Sub tsbView_Click(sender As Object, e As EventArgs) Handles tsbView.Click, DataGridView1.MouseDoubleClick
        If DataGridView1.RowCount = 0 Then Exit Sub
        DataGridView1.Focus()

        Dim id As String = DataGridView1.Item(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim fm As New payroll_detail
        fm.actionMode = "EDIT"
        fm.id = id
        fm.id_period = tscPeriod.ComboBox.SelectedValue
        fm.ShowDialog()
        refreshList(whereText)
    End Sub
    Private Sub tsbPeriodEdit_Click(sender As Object, e As EventArgs) Handles tsbPeriodEdit.Click
        Dim fm As New payroll_period
        fm.ShowDialog()
        ' Reloading rebinds the combo and selects its first entry, so the selection can move off
        ' the period that was shown while the grid keeps its rows until the next refresh.
        refreshListPeriod()
        disEnb()
    End Sub
    Private Sub tsbCompletePeriod_Click(sender As Object, e As EventArgs) Handles tsbCompletePeriod.Click
        ' The stored state is checked here rather than relying on the button being disabled, since
        ' disEnb can re-enable it.
        If drarobex.isPeriodClose(tscPeriod.ComboBox.SelectedValue) = True Then
            MsgBox("ทำไม่ได้ เพราะปิดงวด payroll ไปแล้ว!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If MsgBox("ต้องการปิดงวด [ " & tscPeriod.ComboBox.Text & " ] ? (จะแก้ไขข้อมูลงวดนี้ไม่ได้อีก)", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

        Dim thread0 As Threading.Thread
        ' closePeriod2 runs on its own thread so the form stays responsive during the updates;
        ' that thread touches controls through invokeMe.
        thread0 = New Threading.Thread(AddressOf closePeriod2)
        thread0.Start()
    End Sub
    Private Sub tsbPrint_Click(sender As Object, e As EventArgs) Handles tsbPrint.Click
        If DataGridView1.RowCount = 0 Then Exit Sub
        DataGridView1.Focus()

        ' id, id_emp and yr are read from hidden columns of the current row.
        Dim id As String = DataGridView1.Item(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim id_emp As String = DataGridView1.Item(colIdEmp, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim yr As Integer = DataGridView1.Item(colYr, DataGridView1.CurrentCell.RowIndex).Value
        Dim rep As String = ""
        Dim whtHead As String = ""

        ' Each document entry picks a report file and a heading line; all five certificate entries
        ' share payroll_wht.rdl and differ only in whtHead, which is a single space for the slips
        ' and the form-fill entry. An entry matching no case leaves rep empty.
        Select Case tsbDoc.SelectedItem
            Case "สลิปเงินเดือน"
                rep = "payroll_slip.rdl"
                whtHead = " "
            Case "สลิปเงินเดือน_ทุกคน"
                rep = "payroll_slip_all.rdl"
                whtHead = " "
            Case "หนังสือรับรองการหักภาษี ณ ที่จ่าย มาตรา 50 ทวิ (ฉบับ 1)"
                rep = "payroll_wht.rdl"
                whtHead = "ฉบับที่ 1   ( สำหรับผู้ถูกหักภาษี ณ ที่จ่าย ใช้แนบพร้อมกับแบบแสดงรายการภาษี )"
            Case "หนังสือรับรองการหักภาษี ณ ที่จ่าย มาตรา 50 ทวิ (ฉบับ 2)"
                rep = "payroll_wht.rdl"
                whtHead = "ฉบับที่ 2   ( สำหรับผู้ถูกหักภาษี ณ ที่จ่าย เก็บไว้เป็นหลักฐาน)"
            Case "หนังสือรับรองการหักภาษี ณ ที่จ่าย มาตรา 50 ทวิ (ฉบับ 3)"
                rep = "payroll_wht.rdl"
                whtHead = "ฉบับที่ 3   ( สำหรับผู้หักภาษี ณ ที่จ่าย ใช้แนบพร้อมกับแบบแสดงรายการภาษี )"
            Case "หนังสือรับรองการหักภาษี ณ ที่จ่าย มาตรา 50 ทวิ (ฉบับ 4)"
                rep = "payroll_wht.rdl"
                whtHead = "ฉบับที่ 4   ( สำหรับผู้หักภาษี ณ ที่จ่าย เก็บไว้เป็นหลักฐาน)"
            Case "หนังสือรับรองการหักภาษี ณ ที่จ่าย มาตรา 50 ทวิ (พิมพ์ใส่ฟอร์ม)"
                rep = "payroll_wht.rdl"
                whtHead = " "

        End Select

        ' The report form receives the current row's keys, year and period id, even for the
        ' all-staff slip.
        Dim fm As New payroll_rep
        fm.id = id
        fm.reportFileName = rep
        fm.whtHead = whtHead
        fm.id_emp = id_emp
        fm.yr = yr
        fm.id_period = tscPeriod.ComboBox.SelectedValue
        fm.ShowDialog()
    End Sub
    Private Sub payroll_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Ctrl+P reaches here through KeyPreview and calls the print handler directly, even while
        ' tsbPrint is disabled; the empty-grid check there covers that case.
        If e.KeyCode = Keys.P AndAlso e.Modifiers = Keys.Control Then

            tsbPrint_Click(sender, e)
        End If
    End Sub
    Private Sub tsbExportWHT_Click(sender As Object, e As EventArgs) Handles tsbExportWHT.Click
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("ไม่มีรายการ!", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If

        Dim dlg = New SaveFileDialog()
        ' Default name is "PND ", the period text and ".txt".
        dlg.FileName = "PND " & tscPeriod.Text & ".txt"

        dlg.Filter = "Text Files (ตามแบบมาตรฐานของสรรพากร)|*.txt"
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim line As String = ""

            Dim file As System.IO.StreamWriter
            ' Opened with append False, so a file of that name is replaced before any check below
            ' runs; the Finally block closes it even when a check leaves early.
            file = New System.IO.StreamWriter(dlg.FileName, False)
            Try
            ' The period text is split on "-": parts(0) is shifted by 543 to the Buddhist Era and
            ' parts(1) is kept as the month, e.g. "2024-03" gives year 2567 and month 03. A name
            ' without a dash or a number before it throws here.
            Dim parts As String() = tscPeriod.ComboBox.Text.Split("-"c)
            Dim faceYr As String = parts(0)
            faceYr = (CInt(faceYr) + 543).ToString
            Dim faceMn As String = parts(1)

            ' The company registration id must be 13 characters once hyphens are removed, e.g.
            ' "1-2345-67890-12-3" becomes 13 digits.
            Dim siteID As String = drarobex.companyInfo("registerID")
            siteID = siteID.Replace("-", "")
            If 13 <> siteID.Length Then
                MsgBox("ตรวจพบเลขที่นิติบุคคลของบริษัทไม่ถูกต้อง!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            ' One line per grid row, so the export follows the current filter and sort; a row
            ' whose id_emp has no HrEmp record is skipped without a message.
            For Each r As DataGridViewRow In DataGridView1.Rows
                Dim dt As DataTable = drarobex.dbSELECT("SELECT ssn, namePrefixName, firstName, lastName, ContactAdress, ContactProvince, ContactZipCode FROM HrEmp WHERE id='" & r.Cells("id_emp").Value.ToString & "'")
                If 0 <> dt.Rows.Count Then
                    ' Checks run in order before a row's line is built: SSN present and 13
                    ' characters after decoding, zip present and 5, address and province present
                    ' and at most 80 each. The first failure names the employee and ends the
                    ' export.
                    If IsDBNull(dt.Rows(0)("ssn")) Then
                        MsgBox("ไม่มีข้อมูลเลขบัตรประชาชนของ [ " & r.Cells("name_emp").Value.ToString & " ]!", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End If
                    If 13 <> drarobex.Decode(dt.Rows(0)("ssn")).Length Then
                        MsgBox("ตรวจพบเลขบัตรประชาชนของ [ " & r.Cells("name_emp").Value.ToString & " ] ไม่ถูกต้อง!", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End If
                    If IsDBNull(dt.Rows(0)("ContactZipCode")) Then
                        MsgBox("ไม่มีข้อมูลรหัสไปรษณีย์ที่อยู่ของ [ " & r.Cells("name_emp").Value.ToString & " ]!", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End If
                    If 5 <> drarobex.Decode(dt.Rows(0)("ContactZipCode")).Length Then
                        MsgBox("ตรวจพบรหัสไปรษณีย์ที่อยู่ของ [ " & r.Cells("name_emp").Value.ToString & " ] ไม่ถูกต้อง!", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End If
                    If IsDBNull(dt.Rows(0)("ContactAdress")) Then
                        MsgBox("ไม่มีข้อมูลที่อยู่ของ [ " & r.Cells("name_emp").Value.ToString & " ]!", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End If
                    If drarobex.Decode(dt.Rows(0)("ContactAdress")).Length > 80 Then
                        MsgBox("ความยาวของที่อยู่ของ [ " & r.Cells("name_emp").Value.ToString & " ] เกิน 80 ตัวอักษร!", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End If
                    If IsDBNull(dt.Rows(0)("ContactProvince")) Then
                        MsgBox("ไม่มีข้อมูลจังหวัดที่อยู่ของ [ " & r.Cells("name_emp").Value.ToString & " ]!", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End If
                    If drarobex.Decode(dt.Rows(0)("ContactProvince")).Length > 80 Then
                        MsgBox("ความยาวของจังหวัดที่อยู่ของ [ " & r.Cells("name_emp").Value.ToString & " ] เกิน 80 ตัวอักษร!", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End If

                    ' Pipe-separated fields in fixed order: literal header, company id, a zero
                    ' block, branch code, SSN, another zero block, prefix (used as stored, not
                    ' decoded), first and last names, address, province, zip, month, BE year, a
                    ' literal, pay date, a literal, paid amount, tax, and a final literal.
                    line = "00|"
                    line &= siteID & "|"
                    line &= "0000000000|"
                    line += r.Cells("siteCodeTax").Value & "|"
                    line &= drarobex.Decode(dt.Rows(0)("ssn")) & "|"
                    line &= "0000000000|"
                    line += dt.Rows(0)("namePrefixName") & "|"
                    line &= drarobex.Decode(dt.Rows(0)("firstName")) & "|"
                    line &= drarobex.Decode(dt.Rows(0)("lastName")) & "|"
                    line &= drarobex.Decode(dt.Rows(0)("ContactAdress")) & "|"
                    line &= drarobex.Decode(dt.Rows(0)("ContactProvince")) & "|"
                    line &= drarobex.Decode(dt.Rows(0)("ContactZipCode")) & "|"
                    line &= faceMn & "|"
                    line &= faceYr & "|"
                    line &= "1|"
                    Dim payDate As Date = CDate(r.Cells("pay_date").Value)
                    ' Pay date is ddMM followed by the BE year with no separators, e.g. 5 March
                    ' 2024 becomes "05032567".
                    line = line & Format(payDate.Day, "00") & Format(payDate.Month, "00") & (payDate.Year + 543).ToString & "|"
                    line &= "3|"
                    ' Amounts are net pay from tot_pay and the decoded hidden wht, with two
                    ' decimals and no grouping, e.g. 14250 becomes "14250.00".
                    line &= Format(CDbl(r.Cells("tot_pay").Value), "#########0.00") & "|"
                    line &= Format(CDbl(drarobex.Decode(r.Cells("wht").Value)), "#########0.00") & "|"
                    line &= "1"

                    file.WriteLine(line)
                End If
            Next
            Finally
            file.Close()
            End Try

            ' Reached only when every row passed the checks.
            MsgBox(drarobex.lg("Done", "เรียบร้อย"), MsgBoxStyle.Information)
        End If
    End Sub
    Private Sub tsbExportSCC_Click(sender As Object, e As EventArgs) Handles tsbExportSCC.Click
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("ไม่มีรายการ!", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If

        Dim tx As New DataTable
        tx.Columns.Add("เลขประจำตัวประชาชน", GetType(String))
        tx.Columns.Add("คำนำหน้าชื่อ", GetType(String))
        tx.Columns.Add("ชื่อผู้ประกันตน", GetType(String))
        tx.Columns.Add("นามสกุลผู้ประกันตน", GetType(String))
        tx.Columns.Add("ค่าจ้าง", GetType(String))
        tx.Columns.Add("จำนวนเงินสมทบ", GetType(String))

        Dim sheetname As String = ""
        Dim fileSiteCodeSso As String = "000000"
        Dim fileSiteName As String = ""

        ' The site chooser supplies the social-security code and site name; cancelling ends the
        ' export.
        Dim fmAsk As New payroll_sso_ask
        fileSiteName = fmAsk.cbbSSO.Text
        If DialogResult.OK <> fmAsk.ShowDialog() Then
            Exit Sub
        End If
        ' SelectedValue is the code passed to saveExcel; Text is the site name matched against
        ' each row's plant and used in the file name.
        fileSiteCodeSso = fmAsk.cbbSSO.SelectedValue.ToString
        fileSiteName = fmAsk.cbbSSO.Text
        For Each r As DataGridViewRow In DataGridView1.Rows
            Dim dt As DataTable = drarobex.dbSELECT("SELECT ssn, namePrefixName, firstName, lastName FROM HrEmp WHERE id='" & r.Cells("id_emp").Value.ToString & "'")
            If 0 <> dt.Rows.Count Then
                ' Only rows whose decoded plant text equals the chosen site name are written, and
                ' the grid filter applies too, since rows come from the grid.
                If r.Cells("plant").Value = fileSiteName Then
                    Dim rowH As DataRow = tx.NewRow()
                    rowH("เลขประจำตัวประชาชน") = drarobex.Decode(dt.Rows(0)("ssn"))
                    rowH("คำนำหน้าชื่อ") = dt.Rows(0)("namePrefixName")
                    rowH("ชื่อผู้ประกันตน") = drarobex.Decode(dt.Rows(0)("firstName"))
                    rowH("นามสกุลผู้ประกันตน") = drarobex.Decode(dt.Rows(0)("lastName"))
                    ' Wage is the decoded stored total_income, gross rather than net pay, and the
                    ' contribution is the decoded sso, both formatted with myNumericFormat_00.
                    rowH("ค่าจ้าง") = Format(CDbl(drarobex.Decode(r.Cells("total_income").Value)), drarobex.myNumericFormat_00)
                    rowH("จำนวนเงินสมทบ") = Format(CDbl(drarobex.Decode(r.Cells("sso").Value)), drarobex.myNumericFormat_00)
                    tx.Rows.Add(rowH)
                End If
            End If
        Next

        ' The file name joins the fixed Thai title, period text and site name; the message shows
        ' only when saveExcel reports success.
        Dim isSaved As Boolean = drarobex.saveExcel(tx, "เงินสมทบประกันสังคม " & tscPeriod.ComboBox.Text & " " & fileSiteName & ".xlsx", fileSiteCodeSso)
        If isSaved Then
            MsgBox(drarobex.lg("Done", "เรียบร้อย"), MsgBoxStyle.Information)
        End If
    End Sub
    Private Sub tsbExportBank_Click(sender As Object, e As EventArgs) Handles tsbExportBank.Click
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("ไม่มีรายการ!", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If

        Dim tx As New DataTable
        tx.Columns.Add("งวดที่", GetType(String))
        tx.Columns.Add("ธนาคาร", GetType(String))
        tx.Columns.Add("ชื่อบัญชี", GetType(String))
        tx.Columns.Add("เลขที่บัญชี", GetType(String))
        tx.Columns.Add("ประเภทบัญชี", GetType(String))
        tx.Columns.Add("โอนเงินให้", GetType(String))

        Dim sheetname As String = ""
        Dim companyName As String = drarobex.companyInfo("nameENG")

        Dim fmAsk As New payroll_bank_ask
        Dim bankSelect As String = ""
        ' Cancelling the bank chooser ends the export.
        If Windows.Forms.DialogResult.OK <> fmAsk.ShowDialog() Then
            Exit Sub
        End If
        bankSelect = fmAsk.cbbBank.Text
        For Each r As DataGridViewRow In DataGridView1.Rows
            Dim dt As DataTable = drarobex.dbSELECT("SELECT PayToBank, PayToBankAccount, PayToBankAccountNumber, PayToBankAccountType FROM HrEmp WHERE id='" & r.Cells("id_emp").Value.ToString & "'")
            If 0 <> dt.Rows.Count Then
                ' The bank match uses the employee's current PayToBank in HrEmp, not the bank
                ' copied into the payroll row, and the account details written come from HrEmp as
                ' well.
                If bankSelect = drarobex.Decode(dt.Rows(0)("PayToBank")) Then
                    Dim rowH As DataRow = tx.NewRow()
                    rowH("งวดที่") = tscPeriod.ComboBox.Text
                    rowH("ธนาคาร") = drarobex.Decode(dt.Rows(0)("PayToBank"))
                    rowH("ชื่อบัญชี") = drarobex.Decode(dt.Rows(0)("PayToBankAccount"))
                    rowH("เลขที่บัญชี") = drarobex.Decode(dt.Rows(0)("PayToBankAccountNumber"))
                    rowH("ประเภทบัญชี") = drarobex.Decode(dt.Rows(0)("PayToBankAccountType"))
                    ' Transfer amount is decoded total_income minus decoded total_deduct, e.g.
                    ' 15000 − 750 = 14250, the same figure as tot_pay.
                    rowH("โอนเงินให้") = Format(CDbl(drarobex.Decode(r.Cells("total_income").Value) - drarobex.Decode(r.Cells("total_deduct").Value)), drarobex.myNumericFormat_00)
                    tx.Rows.Add(rowH)
                End If
            End If
        Next

        ' The company's English name is passed to saveExcel as its third argument.
        Dim isSaved As Boolean = drarobex.saveExcel(tx, "จ่ายเงินเดือนโอนผ่านธนาคาร " & tscPeriod.ComboBox.Text & " " & bankSelect & ".xlsx", companyName)
        If isSaved Then
            MsgBox(drarobex.lg("Done", "เรียบร้อย"), MsgBoxStyle.Information)
        End If
    End Sub
    Private Sub tsbRefresh_Click(sender As Object, e As EventArgs) Handles tsbRefresh.Click
        refreshList(whereText)
        ' refreshList ends with disEnb, which enables the close button whenever a period exists;
        ' this runs after it so a closed period's button is disabled again.
        chkIsClosePeriod()
    End Sub
    Private Sub tsbLog_Click(sender As Object, e As EventArgs) Handles tsbLog.Click
        If DataGridView1.RowCount = 0 Then Exit Sub
        DataGridView1.Focus()
        ' The log form is keyed by the payroll row's id, which its entries are logged under.
        Dim id_emp As String = DataGridView1.Item(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim name_emp As String = DataGridView1.Item(colNameEmp, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim fm As New log
        fm.targetName = name_emp
        fm.targetID = id_emp
        fm.targetModule = sysName
        fm.StartPosition = FormStartPosition.CenterScreen
        fm.ShowDialog()
        ' A form shown with ShowDialog is not disposed when closed, so it is disposed here.
        fm.Dispose()
    End Sub
    '----------------------- Thread ----------------------------------
    Sub invokeMe(ByVal iaction As Action)
        ' Marshals the action onto the form's UI thread when the caller is on another thread, as
        ' closePeriod2 is; Invoke blocks until the action finishes, so a value assigned inside is
        ' ready on the next line.
        If Me.InvokeRequired Then
            Me.Invoke(iaction)
        End If
    End Sub
    Sub closePeriod()
        Dim id_period As String
        invokeMe(Sub()
                     ProgressBar1.Visible = True
                 End Sub)
        invokeMe(Sub()
                     ProgressBar1.Value = 5
                 End Sub)
        invokeMe(Sub()
                     id_period = tscPeriod.ComboBox.SelectedValue
                 End Sub)

        mSql = "UPDATE c_payroll_period"
        mSql &= " SET status = 'ปิดงวดแล้ว'"
        mSql &= " WHERE id='" & id_period & "'"

        dbSAVE(mSql)
        invokeMe(Sub()
                     ProgressBar1.Value = 20
                 End Sub)

        mSql = "UPDATE c_payroll"
        mSql &= " SET pay_date_actual = '" & Format(Now(), mySqlDate) & "'"
        mSql &= " WHERE id_period='" & id_period & "'"
        mSql &= " AND status='รอ'"
        dbSAVE(mSql)
        invokeMe(Sub()
                     ProgressBar1.Value = 40
                 End Sub)

        mSql = "UPDATE c_payroll"
        mSql &= " SET status = 'ปิดงวดแล้ว'"
        mSql &= " WHERE id_period='" & id_period & "'"

        dbSAVE(mSql)

        syncPayroll_UpdateLoanPaid(id_period)
        syncPayroll_UpdateLoanReturn(id_period)
        invokeMe(Sub()
                     ProgressBar1.Value = 80
                 End Sub)

        addLog(sysName, "", "ปิดงวด [ " & id_period & " ]")
        invokeMe(Sub()
                     refreshList(whereText)
                 End Sub)
        invokeMe(Sub()
                     ProgressBar1.Value = 100
                 End Sub)
        invokeMe(Sub()
                     ProgressBar1.Visible = False
                 End Sub)

        MsgBox("เรียบร้อย", MsgBoxStyle.Information)
    End Sub
    ''' <summary>
    ''' Worker-thread body started by tsbCompletePeriod_Click. It marks the period row closed,
    ''' stamps today's date in pay_date_actual for the period's rows whose status is 'รอ', then
    ''' marks every row of the period closed. The stamp must come before that last update, which
    ''' overwrites status and would leave no row matching 'รอ'. Progress moves through 5, 20, 40 and
    ''' 100, and the list reloads through invokeMe.
    ''' </summary>
    Sub closePeriod2()
        ' Kept local so the statements built here belong to this thread alone.
        Dim mSql As String = ""
        Dim id_period As String
        invokeMe(Sub()
                     ProgressBar1.Visible = True
                 End Sub)
        invokeMe(Sub()
                     ProgressBar1.Value = 5
                 End Sub)
        ' The combo belongs to the UI thread, so its value is read inside invokeMe; Invoke returns
        ' only after the assignment is made.
        invokeMe(Sub()
                     id_period = tscPeriod.ComboBox.SelectedValue
                 End Sub)

        mSql = "UPDATE c_payroll_period"
        mSql &= " SET status = 'ปิดงวดแล้ว'"
        mSql &= " WHERE id='" & id_period & "'"

        dbSAVE(mSql)
        invokeMe(Sub()
                     ProgressBar1.Value = 20
                 End Sub)

        mSql = "UPDATE c_payroll"
        ' The date is taken from Now at closing time and formatted with mySqlDate.
        mSql &= " SET pay_date_actual = '" & Format(Now(), mySqlDate) & "'"
        mSql &= " WHERE id_period='" & id_period & "'"
        mSql &= " AND status='รอ'"
        dbSAVE(mSql)
        invokeMe(Sub()
                     ProgressBar1.Value = 40
                 End Sub)

        mSql = "UPDATE c_payroll"
        mSql &= " SET status = 'ปิดงวดแล้ว'"
        mSql &= " WHERE id_period='" & id_period & "'"

        dbSAVE(mSql)

        ' Logged with an empty record id and the period id in the message text, unlike the
        ' row-level entries.
        addLog(sysName, "", "ปิดงวด [ " & id_period & " ]")
        invokeMe(Sub()
                     refreshList(whereText)
                 End Sub)
        invokeMe(Sub()
                     ProgressBar1.Value = 100
                 End Sub)
        invokeMe(Sub()
                     ProgressBar1.Visible = False
                 End Sub)
        ' Shown through invokeMe so the message box is raised on the UI thread.
        invokeMe(Sub() MsgBox("เรียบร้อย", MsgBoxStyle.Information))
    End Sub
    '-----------------------------------------------------------------
    Private Sub tscPeriod_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tscPeriod.SelectedIndexChanged
        ' Selection changes raised before the form has a handle are ignored. The grid is not
        ' reloaded here; only the close button follows the newly selected period.
        If Not Me.IsHandleCreated Then
            Exit Sub
        End If

        chkIsClosePeriod()
    End Sub
    ''' <summary>
    ''' Same status rule as period_status but without touching tslStatus; when no period row
    ''' matches, the button keeps its current state.
    ''' </summary>
    Sub chkIsClosePeriod()
        Dim dt As DataTable = dbSELECT("SELECT status FROM c_payroll_period WHERE id='" & tscPeriod.ComboBox.SelectedValue & "'")
        If 0 <> dt.Rows.Count Then
            If "ปิดงวดแล้ว" = dt.Rows(0)("status").ToString Then
                tsbCompletePeriod.Enabled = False
            Else
                tsbCompletePeriod.Enabled = True
            End If
        End If
    End Sub

    Private Sub ToolStripLabel1_Click(sender As Object, e As EventArgs) Handles ToolStripLabel1.Click
        drarobex.wkHrsShift("", Now, Now)
    End Sub

    Private Sub tsbClone_Click(sender As Object, e As EventArgs) Handles tsbClone.Click
        MsgBox("Clone")
    End Sub
End Class
