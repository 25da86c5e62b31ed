' Lets the user pick one completed invoice, credit note or debit note of a single customer and
' hands the chosen row back through public fields. The caller sets id_cust; loading the form then
' runs refreshList, which queries three document tables, merges them and binds the result to
' DataGridView1 sorted by id descending. CellFormatting labels and formats the grid columns
' through fixed indices that must match the order of the nine selected columns. Clicking submit or
' double-clicking the grid copies the current row into the selected fields and closes the dialog
' with OK.
Imports fn

Public NotInheritable Class select_forbill
    ''' <summary>
    ''' Grid column positions follow the SELECT order in refreshList, so colID 0 is id and
    ''' colDeposit 8 is deposit. Adding or reordering a selected column means updating these indices
    ''' too.
    ''' </summary>
    Dim colID As Integer = 0
    Dim colDate As Integer = 1
    Dim colDue As Integer = 2
    Dim colType As Integer = 3
    Dim colAmt As Integer = 4
    Dim colVat As Integer = 5
    Dim colWht As Integer = 6
    Dim colNetAmt As Integer = 7
    Dim colDeposit As Integer = 8
    ''' <summary>
    ''' Customer whose documents are listed. It must be assigned before the form loads, because Load
    ''' calls refreshList; otherwise the filter compares against an empty string.
    ''' </summary>
    Public id_cust As String = ""


    Private Sub select_forbill_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only for Thai are the form's resources reapplied, with the th culture, to each top-level
        ' control; nested child controls are not walked, and other languages keep the designer
        ' text.
        If drarobex.currentLanguage = "th" Then
            Dim resources As New System.ComponentModel.ComponentResourceManager(Me.GetType())
            For Each ctl As Control In Me.Controls
                resources.ApplyResources(ctl, ctl.Name, New System.Globalization.CultureInfo(drarobex.currentLanguage))
            Next
        End If

        refreshList()
    End Sub

    Public Sub refreshList()
        ' The literal 'invoice' fills the types column, so each row's document kind survives the
        ' merge and reaches selectedDocType.
        drarobex.mSql = "SELECT id, doc_date, due_date, 'invoice' AS types, amt, vat, wht, netamt, deposit"
        drarobex.mSql += " FROM c_iv"
        ' Only invoices whose id_bill is null and whose status equals the fixed status text are
        ' listed.
        drarobex.mSql += " WHERE id_bill IS NULL"
        drarobex.mSql += " AND status = 'เสร็จเรียบร้อย'"
        ' Single quotes in id_cust are doubled so the value stays inside the SQL literal; for
        ' example, O'Neil becomes 'O''Neil'.
        drarobex.mSql += " AND id_cust='" & Replace(id_cust, "'", "''") & "'"
        drarobex.mSql += " ORDER BY id DESC"
        Dim dt As DataTable = drarobex.dbSELECT(drarobex.mSql)

        ' Credit notes have no wht or deposit here, so constant 0.0 columns give the same nine
        ' columns as the invoice query, which the merge needs.
        drarobex.mSql = "SELECT id, doc_date, due_date, 'creditnote' AS types, amt, vat, 0.0 AS wht, netamt, 0.0 AS deposit"
        drarobex.mSql += " FROM c_cn"
        ' Unlike invoices, credit and debit notes are not filtered on id_bill.
        drarobex.mSql += " WHERE status = 'เสร็จเรียบร้อย'"
        drarobex.mSql += " AND id_cust='" & Replace(id_cust, "'", "''") & "'"
        drarobex.mSql += " ORDER BY id DESC"
        Dim dt2 As DataTable = drarobex.dbSELECT(drarobex.mSql)

        drarobex.mSql = "SELECT id, doc_date, due_date, 'debitnote' AS types, amt, vat, 0.0 AS wht, netamt, 0.0 AS deposit"
        drarobex.mSql += " FROM c_dn"
        drarobex.mSql += " WHERE status = 'เสร็จเรียบร้อย'"
        drarobex.mSql += " AND id_cust='" & Replace(id_cust, "'", "''") & "'"
        drarobex.mSql += " ORDER BY id DESC"
        Dim dt3 As DataTable = drarobex.dbSELECT(drarobex.mSql)

        ' Only the invoice count decides whether anything is shown. With no matching invoices the
        ' grid is cleared, even if credit or debit notes were found.
        If dt.Rows.Count <> 0 Then
            Dim newdt As DataTable = drarobex.mergeDt(dt, dt2)
            Dim newdt2 As DataTable = drarobex.mergeDt(newdt, dt3)
            ' Each query is ordered on its own, so the merged table is re-sorted by id descending
            ' and copied with ToTable, which makes the bound table carry that order.
            newdt2.DefaultView.Sort = "id DESC"
            newdt2 = newdt2.DefaultView.ToTable()

            DataGridView1.DataSource = newdt2
        Else
            DataGridView1.DataSource = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Runs on every cell formatting event and reapplies all column settings each time. It reaches
    ''' columns only by index, so the bound table needs at least nine columns.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        DataGridView1.Columns(colID).HeaderText = drarobex.lg("ID", "เลขที่เอกสาร")
        DataGridView1.Columns(colID).Width = 100
        DataGridView1.Columns(colID).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns(colDate).HeaderText = drarobex.lg("Issue Date", "วันที่เอกสาร")
        DataGridView1.Columns(colDate).Width = 100
        DataGridView1.Columns(colDate).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colDate).DefaultCellStyle.Format = drarobex.myDateFormat

        DataGridView1.Columns(colDue).HeaderText = drarobex.lg("Due Date", "วันครบกำหนด")
        DataGridView1.Columns(colDue).Width = 100
        DataGridView1.Columns(colDue).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colDue).DefaultCellStyle.Format = drarobex.myDateFormat

        DataGridView1.Columns(colType).HeaderText = drarobex.lg("Type", "ประเภท")
        DataGridView1.Columns(colType).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        DataGridView1.Columns(colType).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns(colAmt).HeaderText = drarobex.lg("Amount", "ยอดเงิน")
        DataGridView1.Columns(colAmt).Width = 80
        DataGridView1.Columns(colAmt).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(colAmt).DefaultCellStyle.Format = drarobex.myNumericFormat_00

        DataGridView1.Columns(colVat).HeaderText = drarobex.lg("VAT", "VAT")
        DataGridView1.Columns(colVat).Width = 80
        DataGridView1.Columns(colVat).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(colVat).DefaultCellStyle.Format = drarobex.myNumericFormat_00

        DataGridView1.Columns(colWht).HeaderText = drarobex.lg("With Hold. Tax", "หัก ณ ที่จ่าย")
        DataGridView1.Columns(colWht).Width = 90
        DataGridView1.Columns(colWht).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(colWht).DefaultCellStyle.Format = drarobex.myNumericFormat_00

        DataGridView1.Columns(colNetAmt).HeaderText = drarobex.lg("Net Amt.", "เป็นเงิน")
        DataGridView1.Columns(colNetAmt).Width = 80
        DataGridView1.Columns(colNetAmt).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(colNetAmt).DefaultCellStyle.Format = drarobex.myNumericFormat_00

        DataGridView1.Columns(colDeposit).HeaderText = drarobex.lg("Deposit", "เงินมัดจำ")
        DataGridView1.Columns(colDeposit).Width = 80
        DataGridView1.Columns(colDeposit).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(colDeposit).DefaultCellStyle.Format = drarobex.myNumericFormat_00

    End Sub

    ''' <summary>
    ''' Shared by the submit button and a grid double-click. An empty grid returns without setting
    ''' any field or DialogResult.
    ''' </summary>
    Private Sub bSubmit_Click(sender As Object, e As EventArgs) Handles bSubmit.Click, DataGridView1.MouseDoubleClick
        If DataGridView1.RowCount = 0 Then Exit Sub


        DataGridView1.Focus()
        ' Every value comes from the row of the current cell, not from the position that was
        ' clicked.
        selectedID = DataGridView1.Item(colID, DataGridView1.CurrentCell.RowIndex).Value.ToString
        selectedDocdate = DataGridView1.Item(colDate, DataGridView1.CurrentCell.RowIndex).Value
        selectedDuedate = DataGridView1.Item(colDue, DataGridView1.CurrentCell.RowIndex).Value
        selectedDocType = DataGridView1.Item(colType, DataGridView1.CurrentCell.RowIndex).Value.ToString
        selectedAmt = DataGridView1.Item(colAmt, DataGridView1.CurrentCell.RowIndex).Value
        selectedVat = DataGridView1.Item(colVat, DataGridView1.CurrentCell.RowIndex).Value
        selectedWht = DataGridView1.Item(colWht, DataGridView1.CurrentCell.RowIndex).Value
        selectedNetAmt = DataGridView1.Item(colNetAmt, DataGridView1.CurrentCell.RowIndex).Value
        ' Deposit is the only column checked for DBNull. Credit and debit note rows already carry
        ' 0.0, so this check covers invoices with no deposit.
        If IsDBNull(DataGridView1.Item(colDeposit, DataGridView1.CurrentCell.RowIndex).Value) Then
            selectedDeposit = 0.0
        Else
            selectedDeposit = DataGridView1.Item(colDeposit, DataGridView1.CurrentCell.RowIndex).Value
        End If

        ' Setting DialogResult closes a form shown with ShowDialog and returns OK to the caller,
        ' which then reads the selected fields.
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub


    ''' <summary>
    ''' Results for the caller. They keep these defaults until a row is submitted, with both dates
    ''' holding the time the form was created.
    ''' </summary>
    Public selectedID As String = ""
    Public selectedDocdate As Date = Now()
    Public selectedDuedate As Date = Now()
    Public selectedDocType As String = ""
    Public selectedAmt As Double = 0.0
    Public selectedVat As Double = 0.0
    Public selectedWht As Double = 0.0
    Public selectedNetAmt As Double = 0.0
    Public selectedDeposit As Double = 0.0
End Class
