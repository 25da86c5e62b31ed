' Lists the room bills of one chosen billing period, marks the unpaid ones and opens the detail,
' log, print and setup windows for them. On load the form fills the period box from c_room_period,
' selects the first entry, and actionPeriodChange reads that period's status into period_isclose
' and the close-period button before refreshList reloads the grid from vc_room_pay. refreshList
' replaces each receipt id with an empty string or a paid marker and counts the unpaid rows.
' disEnb then enables the toolbar by whether periods and rows exist. The col fields must match the
' column order of refreshList's SELECT, since the grid layout, view, print and log handlers read
' cells by those indexes.
Imports System.Data.SqlClient
Imports fn.drarobex
Imports System.Globalization
Public Class rec
    ''' <summary>
    ''' Module key handed to the log window so it shows only entries filed under this module.
    ''' </summary>
    Dim sysName As String = "DORM"
    Dim applicationName As String = "Dorm"
    Dim whereText As String = "1=1"
    ''' <summary>
    ''' Grid column positions, matching the SELECT list in refreshList: name_period is 0, and so on
    ''' up to VAT at 13. Reordering that query means renumbering these.
    ''' </summary>
    Dim colPeriod As Integer = 0
    Dim colRoom As Integer = 1
    Dim colGuest As Integer = 2
    Dim colPayEvery As Integer = 3
    Dim colAmtRoom As Integer = 4
    Dim colAmtWater As Integer = 5
    Dim colAmtElect As Integer = 6
    Dim colAmtCentral As Integer = 7
    Dim colAmtOther As Integer = 8
    Dim colInvoice As Integer = 9
    Dim colReceipt As Integer = 10
    Dim colId As Integer = 11
    Dim colIdContract As Integer = 12
    Dim colVAT As Integer = 13

    ''' <summary>
    ''' Set by actionPeriodChange from the selected period's status and passed to rec_detail so the
    ''' detail window knows the period has been closed.
    ''' </summary>
    Dim period_isclose As Boolean = False
    Private Sub MyBase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Resources are applied only for the Thai language; in any other language the designer
        ' texts stay as they are.
        If drarobex.currentLanguage = "th" Then
            Dim cResources As New ComponentModel.ComponentResourceManager(Me.GetType)
            For Each ctl As Control In Me.Controls
                cResources.ApplyResources(ctl, ctl.Name, New Globalization.CultureInfo(drarobex.currentLanguage))
            Next

            ' ToolStrip items are not in Me.Controls, so the labels are localized in a second
            ' pass; other item types are left alone.
            For Each ctl As ToolStripLabel In Me.ToolStrip1.Items.OfType(Of ToolStripLabel)()
                cResources.ApplyResources(ctl, ctl.Name, New Globalization.CultureInfo(drarobex.currentLanguage))
            Next
        End If

        ' Lets MyBase_KeyDown catch Ctrl+P even while the grid has focus.
        KeyPreview = True

        ' refreshListPeriod already selects the first period and reloads the grid through
        ' actionPeriodChange; the lines below select index 0 and call refreshList once more.
        refreshListPeriod()

        If tscPeriod.ComboBox.Items.Count <> 0 Then
            tscPeriod.ComboBox.SelectedIndex = 0
            refreshList(whereText)
        End If

        disEnb()
    End Sub
    Public Sub refreshListPeriod()
        ' Sorted by name descending, so the period whose name sorts last is at index 0 and is the
        ' one selected by default.
        Dim dt As DataTable = dbSELECT("SELECT DISTINCT name, id FROM c_room_period ORDER BY name DESC")

        ' ValueMember makes SelectedValue return the period id, which refreshList,
        ' actionPeriodChange and the close-period update put into their WHERE clauses.
        tscPeriod.ComboBox.DisplayMember = "name"
        tscPeriod.ComboBox.ValueMember = "id"
        tscPeriod.ComboBox.DataSource = dt

        ' With no periods nothing is selected and actionPeriodChange is not run.
        If dt.Rows.Count <> 0 Then
            tscPeriod.SelectedIndex = 0
            actionPeriodChange()
        End If

    End Sub
    ''' <summary>
    ''' Refresh and View need at least one period; Print and Excel need at least one grid row.
    ''' Called after every reload so the buttons follow the data.
    ''' </summary>
    Public Sub disEnb()
        If tscPeriod.ComboBox.Items.Count = 0 Then
            tsbRefresh.Enabled = False
            tsbView.Enabled = False
        Else
            tsbRefresh.Enabled = True
            tsbView.Enabled = True
        End If

        If DataGridView1.Rows.Count = 0 Then
            tsbPrint.Enabled = False
            tsbExcel.Enabled = False
        Else
            tsbPrint.Enabled = True
            tsbExcel.Enabled = True
        End If
    End Sub
    Public Sub refreshList(whereText As String)
        ' The order of these columns defines colPeriod through colVAT.
        mSql = "SELECT name_period, name_room, guest_name, pay_every, amt_room, amt_water, amt_elect, amt_central, amt_other, invoice_id, receipt_id, id, id_contract, VAT"
        mSql += " FROM vc_room_pay"
        mSql += " WHERE id_period='" & tscPeriod.ComboBox.SelectedValue & "'"
        Dim dt As DataTable = dbSELECT(mSql)

        ' A null receipt_id becomes an empty string and is counted as unpaid; any receipt becomes
        ' the same text as the Thai label of the Paid header, so the receipt number itself is not
        ' shown. Example: 10 bills with 3 lacking a receipt give cnt = 3.
        If dt.Rows.Count <> 0 Then
            Dim cnt = 0
            For Each dr As DataRow In dt.Rows
                If IsDBNull(dr("receipt_id")) Then
                    dr("receipt_id") = ""
                    cnt += 1
                Else
                    dr("receipt_id") = "จ่ายแล้ว"
                End If
            Next

            ' The unpaid label is shown only when at least one bill lacks a receipt.
            If cnt > 0 Then
                tslUnpaid.Visible = True
                tslUnpaid.Text = "ค้างค่าเช่า " & cnt & " ห้อง"
            Else
                tslUnpaid.Visible = False
            End If

            DataGridView1.DataSource = dt
            ' Each reload that has rows resets the document box to its first entry.
            tsbDoc.ComboBox.SelectedIndex = 0
        Else
            ' An empty result clears the grid and hides the unpaid label; disEnb below then turns
            ' off Print and Excel.
            DataGridView1.DataSource = Nothing
            tslUnpaid.Visible = False
        End If

        disEnb()
    End Sub
    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting

        ' The event fires for each cell drawn, and every time it restyles all rows and all column
        ' headers. Rows whose receipt_id is the empty string that refreshList sets for unpaid
        ' bills turn red; the rest are black.
        For Each row As DataGridViewRow In DataGridView1.Rows
            If row.Cells("receipt_id").Value = "" Then
                row.DefaultCellStyle.ForeColor = Color.Red
            Else
                row.DefaultCellStyle.ForeColor = Color.Black
            End If
        Next

        DataGridView1.ColumnHeadersVisible = True

        ' Each header takes its text from drarobex.lg, which is given an English and a Thai text.
        DataGridView1.Columns(colPeriod).HeaderText = drarobex.lg("Period", "งวดที่")
        DataGridView1.Columns(colPeriod).Width = 80
        DataGridView1.Columns(colPeriod).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns(colRoom).HeaderText = drarobex.lg("Room", "เลขที่ห้อง")
        DataGridView1.Columns(colRoom).Width = 80
        DataGridView1.Columns(colRoom).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns(colGuest).HeaderText = drarobex.lg("Guest", "ผู้เข้าพัก")
        ' The guest column takes whatever width the fixed-width columns leave.
        DataGridView1.Columns(colGuest).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        DataGridView1.Columns(colPayEvery).HeaderText = drarobex.lg("Pay before", "จ่ายภายในวัน")
        DataGridView1.Columns(colPayEvery).Width = 90
        DataGridView1.Columns(colPayEvery).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns(colAmtRoom).HeaderText = drarobex.lg("Amount", "ค่าห้อง")
        DataGridView1.Columns(colAmtRoom).Width = 70
        DataGridView1.Columns(colAmtRoom).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' The amount columns share drarobex.myNumericFormat and are right-aligned.
        DataGridView1.Columns(colAmtRoom).DefaultCellStyle.Format = drarobex.myNumericFormat

        DataGridView1.Columns(colAmtWater).HeaderText = drarobex.lg("Water", "ค่าน้ำปะปา")
        DataGridView1.Columns(colAmtWater).Width = 90
        DataGridView1.Columns(colAmtWater).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(colAmtWater).DefaultCellStyle.Format = drarobex.myNumericFormat

        DataGridView1.Columns(colAmtElect).HeaderText = drarobex.lg("Elect", "ค่าไฟฟ้า")
        DataGridView1.Columns(colAmtElect).Width = 70
        DataGridView1.Columns(colAmtElect).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(colAmtElect).DefaultCellStyle.Format = drarobex.myNumericFormat

        DataGridView1.Columns(colAmtCentral).HeaderText = drarobex.lg("Central", "ค่าส่วนกลาง")
        DataGridView1.Columns(colAmtCentral).Width = 90
        DataGridView1.Columns(colAmtCentral).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(colAmtCentral).DefaultCellStyle.Format = drarobex.myNumericFormat

        DataGridView1.Columns(colAmtOther).HeaderText = drarobex.lg("Other", "ค่าอื่นๆ")
        DataGridView1.Columns(colAmtOther).Width = 70
        DataGridView1.Columns(colAmtOther).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(colAmtOther).DefaultCellStyle.Format = drarobex.myNumericFormat

        DataGridView1.Columns(colInvoice).HeaderText = drarobex.lg("Invoice", "เลขใบเก็บเงิน")
        DataGridView1.Columns(colInvoice).Width = 90
        DataGridView1.Columns(colInvoice).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns(colReceipt).HeaderText = drarobex.lg("Paid", "จ่ายแล้ว")
        DataGridView1.Columns(colReceipt).Width = 80
        DataGridView1.Columns(colReceipt).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' The id, contract id and VAT columns are hidden but stay in the grid, because the view,
        ' print and log handlers read them by index.
        DataGridView1.Columns(colId).Visible = False
        DataGridView1.Columns(colIdContract).Visible = False
        DataGridView1.Columns(colVAT).Visible = False
    End Sub

    Private Sub DataGridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyDown
        ' Enter opens the same detail window as a double click; Handled keeps the grid from moving
        ' to the next row first.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tsbView_Click(sender, e)
        End If
    End Sub

    Private Sub tsbExcel_Click(sender As Object, e As EventArgs) Handles tsbExcel.Click
        ExportToCSV(DataGridView1, "myData.csv")
    End Sub

    ''' <summary>
    ''' Serves both a double click on the grid and the View button, acting on the row of the current
    ''' cell.
    ''' </summary>
    Private Sub tsbView_Click(sender As Object, e As EventArgs) Handles DataGridView1.MouseDoubleClick, tsbView.Click

        If DataGridView1.RowCount = 0 Then
            Exit Sub
        End If

        DataGridView1.Focus()

        ' The bill id comes from the hidden colId. rec_detail is opened modally in EDIT mode, and
        ' the list is reloaded after it closes so any changes show.
        Dim id As String = DataGridView1(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString()
        Dim contractForm = New rec_detail
        contractForm.actionMode = "EDIT"
        contractForm.id = id
        contractForm.period_isclose = period_isclose

        contractForm.ShowDialog()

        refreshList(whereText)
    End Sub
    Private Sub tsbPeriodEdit_Click(sender As Object, e As EventArgs) Handles tsbPeriodEdit.Click
        ' After the period editor closes, the period list is rebuilt, which selects the first
        ' period again and reloads the grid.
        Dim periodForm = New rec_period
        periodForm.ShowDialog()
        refreshListPeriod()
        disEnb()
    End Sub
    Private Sub tsbPrint_Click(sender As Object, e As EventArgs) Handles tsbPrint.Click

        If DataGridView1.RowCount = 0 Then
            Exit Sub
        End If

        DataGridView1.Focus()

        ' After refreshList, receipt_id holds either an empty string or the paid marker, so an
        ' empty value here means no receipt has been issued.
        Dim id As String = DataGridView1(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString()
        Dim receipt_id As String = DataGridView1(colReceipt, DataGridView1.CurrentCell.RowIndex).Value.ToString()
        Dim id_contract As String = DataGridView1(colIdContract, DataGridView1.CurrentCell.RowIndex).Value.ToString()
        Dim invoice_id As String = DataGridView1(colInvoice, DataGridView1.CurrentCell.RowIndex).Value.ToString()

        Dim vatValue As Double = DataGridView1(colVAT, DataGridView1.CurrentCell.RowIndex).Value

        Dim RptForm As contract_rep

        ' The report is chosen by the text shown in tsbDoc. Invoice and receipt each come as a
        ' plain and a VAT entry: the plain one needs VAT = 0 and the VAT one needs VAT > 0,
        ' otherwise a message stops the print. Example: with VAT 7, the plain invoice entry is
        ' refused, while the VAT entry prints pay_invoice_vat with vatValue 7. Text matching no
        ' entry prints nothing.
        Dim formID As String = tsbDoc.Text

        If formID = "ใบเรียกเก็บเงินรายเดือน" Then
            ' Invoices need an invoice number on the bill.
            If invoice_id = "" Then
                MsgBox("ยังไมได้ออกใบเรียกเก็บเงิน!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            If vatValue > 0 Then
                MsgBox("ให้เลือกเอกสารที่คิด VAT!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            RptForm = New contract_rep
            RptForm.StartPosition = FormStartPosition.CenterScreen
            RptForm.reportFileName = "pay_invoice"
            ' The report data is queried again by bill id from vc_room_pay rather than taken from
            ' the grid row.
            RptForm.dt1 = drarobex.dbSELECT("SELECT * FROM vc_room_pay WHERE id='" & id & "'")
            RptForm.ShowDialog()


        ElseIf formID = "ใบเรียกเก็บเงินรายเดือน (คิด VAT)" Then
            If invoice_id = "" Then
                MsgBox("ยังไมได้ออกใบเรียกเก็บเงิน!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            If vatValue = 0 Then
                MsgBox("ให้เลือกเอกสารที่ไม่คิด VAT!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            RptForm = New contract_rep
            RptForm.StartPosition = FormStartPosition.CenterScreen
            RptForm.reportFileName = "pay_invoice_vat"
            RptForm.dt1 = drarobex.dbSELECT("SELECT * FROM vc_room_pay WHERE id='" & id & "'")
            ' Only the VAT variants pass the VAT value on to the report.
            RptForm.vatValue = vatValue
            RptForm.ShowDialog()

        ElseIf formID = "ใบเสร็จรับเงิน" Then
            ' Receipts need the bill to have a receipt, which shows here as a non-empty
            ' receipt_id.
            If receipt_id = "" Then
                MsgBox("ยังไมได้ออกใบเสร็จ!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            If vatValue > 0 Then
                MsgBox("ให้เลือกเอกสารที่คิด VAT!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            RptForm = New contract_rep
            RptForm.StartPosition = FormStartPosition.CenterScreen
            RptForm.reportFileName = "pay_receipt"
            RptForm.dt1 = drarobex.dbSELECT("SELECT * FROM vc_room_pay WHERE id='" & id & "'")
            RptForm.ShowDialog()

        ElseIf formID = "ใบเสร็จรับเงิน (คิด VAT)" Then
            If receipt_id = "" Then
                MsgBox("ยังไมได้ออกใบเสร็จ!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            If vatValue = 0 Then
                MsgBox("ให้เลือกเอกสารที่ไม่คิด VAT!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            RptForm = New contract_rep
            RptForm.StartPosition = FormStartPosition.CenterScreen
            RptForm.reportFileName = "pay_receipt_vat"
            RptForm.dt1 = drarobex.dbSELECT("SELECT * FROM vc_room_pay WHERE id='" & id & "'")
            RptForm.vatValue = vatValue
            RptForm.ShowDialog()

        ElseIf formID = "ใบสัญญาเช่าห้องพัก (ฟอร์มเปล่า)" Then
            ' The contract entries ignore payment state and VAT. They load vc_room_contract by the
            ' row's contract id, and the two entries differ only in reportFileName: contract_blank
            ' or contract.
            RptForm = New contract_rep
            RptForm.StartPosition = FormStartPosition.CenterScreen
            RptForm.reportFileName = "contract_blank"
            RptForm.dt1 = drarobex.dbSELECT("SELECT * FROM vc_room_contract WHERE id='" & id_contract & "'")
            RptForm.ShowDialog()

        ElseIf formID = "ใบสัญญาเช่าห้องพัก" Then
            RptForm = New contract_rep
            RptForm.StartPosition = FormStartPosition.CenterScreen
            RptForm.reportFileName = "contract"
            RptForm.dt1 = drarobex.dbSELECT("SELECT * FROM vc_room_contract WHERE id='" & id_contract & "'")
            RptForm.ShowDialog()

        End If

    End Sub

    Private Sub MyBase_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' Only Ctrl with no other modifier counts, so Ctrl+Shift+P does not print.
        If e.KeyCode = Keys.P AndAlso e.Modifiers = Keys.Control Then
            tsbPrint_Click(sender, e)
        End If

    End Sub

    Private Sub tsbRefresh_Click(sender As Object, e As EventArgs) Handles tsbRefresh.Click
        refreshList(whereText)
    End Sub
    Private Sub tsbLog_Click(sender As Object, e As EventArgs) Handles tsbLog.Click

        If DataGridView1.RowCount = 0 Then
            Exit Sub
        End If

        DataGridView1.Focus()

        ' The log is looked up by the bill id, which rec_detail logs under, in module sysName.
        Dim targetID As String = DataGridView1(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString()
        ' The room name is what the log window shows as the target's name.
        Dim targetName As String = DataGridView1(colRoom, DataGridView1.CurrentCell.RowIndex).Value.ToString()

        ' The log window is modal and is disposed once it closes.
        Dim frmLog As New tool.log
        frmLog.targetName = targetName
        frmLog.targetID = targetID
        frmLog.targetModule = sysName
        frmLog.StartPosition = FormStartPosition.CenterScreen
        frmLog.ShowDialog()
        frmLog.Dispose()
    End Sub

    Sub invokeMe(iaction As Action) ' <-- used to access the form's THREAD from outside
        ' Invoke blocks until the action has run on the form's own thread.
        If Me.InvokeRequired Then
            Me.Invoke(iaction)
        End If
    End Sub

    Private Sub tsbRoom_Click(sender As Object, e As EventArgs) Handles tsbRoom.Click
        ' The room, contract and rec_price windows open non-modally as children of this form's MDI
        ' parent, so this form does not wait for them or reload afterward.
        Dim frm = New room
        frm.StartPosition = FormStartPosition.CenterScreen
        frm.MdiParent = Me.MdiParent
        frm.Show()
    End Sub

    Private Sub tsbContract_Click(sender As Object, e As EventArgs) Handles tsbContract.Click
        Dim frm = New contract
        frm.StartPosition = FormStartPosition.CenterScreen
        frm.MdiParent = Me.MdiParent
        frm.Show()
    End Sub

    Private Sub tsbStdPrice_Click(sender As Object, e As EventArgs) Handles tsbStdPrice.Click
        Dim frm As New rec_price
        frm.StartPosition = FormStartPosition.CenterScreen
        frm.MdiParent = Me.MdiParent
        frm.Show()
    End Sub
    Private Sub tsbCompletePeriod_Click(sender As Object, e As EventArgs) Handles tsbCompletePeriod.Click

        ' On Yes, the selected period's status is written as the closed-status text.
        ' actionPeriodChange then reads it back, which sets period_isclose and hides this button.
        ' The closing is logged under DORM_PERIOD with the period name, and the grid is reloaded
        ' once more.
        If MsgBox("ต้องการปิดงวด [ " & tscPeriod.ComboBox.Text & " ] ? (จะแก้ไขข้อมูลงวดนี้ไม่ได้อีก)", vbYesNo) = MsgBoxResult.Yes Then
            mSql = "UPDATE c_room_period"
            mSql += " SET status = 'ปิดงวดแล้ว'"
            mSql += " WHERE id='" & tscPeriod.ComboBox.SelectedValue & "'"
            dbSAVE(mSql)

            actionPeriodChange()

            addLog("DORM_PERIOD", "", "ปิดงวด [ " & tscPeriod.ComboBox.Text & " ]")

            refreshList(whereText)
            MsgBox(lg("Done", "เรียบร้อย"), MsgBoxStyle.Information)
        End If

    End Sub

    Private Sub tscPeriod_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tscPeriod.SelectedIndexChanged
        ' Skips selection changes raised before the form's window exists; refreshListPeriod calls
        ' actionPeriodChange itself when it picks the first period.
        If Me.IsHandleCreated Then
            actionPeriodChange()
        End If
    End Sub

    Public Sub actionPeriodChange()
        ' If the period has no row, period_isclose and the button keep their previous state, but
        ' the grid is still reloaded.
        Dim dt As DataTable = dbSELECT("SELECT status FROM c_room_period WHERE id='" & tscPeriod.ComboBox.SelectedValue & "'")
        If dt.Rows.Count <> 0 Then
            ' The status compared here is the same text that tsbCompletePeriod_Click writes when
            ' it closes a period.
            If "ปิดงวดแล้ว" = dt.Rows(0)("status").ToString Then
                period_isclose = True
                tsbCompletePeriod.Visible = False
            Else
                period_isclose = False
                tsbCompletePeriod.Visible = True
            End If
        End If
        refreshList(whereText)
    End Sub
End Class
