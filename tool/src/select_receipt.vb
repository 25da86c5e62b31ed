' Lets the user pick one finished, not yet receipted billing document for a single customer and
' returns its id, document date and money amounts to the caller. The caller sets id_cust and
' isPrintInvoiceDetail before the form loads, because Load calls refreshList, which builds the
' query from both. refreshList binds the result to DataGridView1 and CellFormatting sets headers
' and formats. Choosing a row with the button or a double-click copies that row's values into the
' public selected fields and then sets DialogResult to OK.
Imports fn

Public NotInheritable Class select_receipt
    ''' <summary>
    ''' Grid column indexes; each must match the column's position in both SELECT lists in
    ''' refreshList, e.g. deposit is the ninth selected column, so colDeposit is 8.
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
    ''' Inputs set by the caller before the form loads: id_cust limits the list to one customer, and
    ''' isPrintInvoiceDetail picks the source table in refreshList.
    ''' </summary>
    Public id_cust As String = ""
    Public isPrintInvoiceDetail As Integer = 0

    ''' <summary>
    ''' Outputs filled by bSubmit_Click; until then they keep these defaults, with selectedDocdate
    ''' holding the time the form object was created.
    ''' </summary>
    Public selectedID As String = ""
    Public selectedDocdate As Date = Now
    Public selectedAmt As Double = 0.0
    Public selectedVat As Double = 0.0
    Public selectedWht As Double = 0.0
    Public selectedNetAmt As Double = 0.0
    Public selectedDeposit As Double = 0.0

    ''' <summary>
    ''' The Thai resources reach only the form's direct child controls; refreshList then runs with
    ''' whatever id_cust and isPrintInvoiceDetail hold at load time.
    ''' </summary>
    Private Sub select_receipt_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If drarobex.currentLanguage = "th" Then
            Dim componentResourceManager As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(Me.[GetType]())
            For Each ctl As Control In Controls
                componentResourceManager.ApplyResources(ctl, ctl.Name, New Globalization.CultureInfo(drarobex.currentLanguage))
            Next
        End If
        refreshList()
    End Sub

    Public Sub refreshList()
        ' A value of 0 lists rows from c_bl and 1 lists rows from c_iv. Both queries return the
        ' same nine columns in the same order, with a constant text in the types column, so one
        ' set of column indexes and one formatting handler serve either source.
        Select Case isPrintInvoiceDetail
            Case 0
                drarobex.mSql = "SELECT id, doc_date, due_date, 'ใบวางบิล' AS types, amt, vat, wht, netamt, deposit"
                drarobex.mSql &= " FROM c_bl"
                ' Only rows with no id_receipt and the fixed status value are listed, which leaves
                ' out documents already tied to a receipt.
                drarobex.mSql &= " WHERE id_receipt IS NULL"
                drarobex.mSql &= " AND status='เสร็จเรียบร้อย'"
                ' Replace doubles each single quote in id_cust so the value stays inside the
                ' quoted SQL string, e.g. A'B becomes A''B.
                drarobex.mSql &= " AND id_cust='" & Replace(id_cust, "'", "''") & "'"
                drarobex.mSql &= " ORDER BY id DESC"
            Case 1
                drarobex.mSql = "SELECT id, doc_date, due_date, 'invoice' AS types, amt, vat, wht, netamt, deposit"
                drarobex.mSql &= " FROM c_iv"
                drarobex.mSql &= " WHERE id_receipt IS NULL"
                drarobex.mSql &= " AND status='เสร็จเรียบร้อย'"
                drarobex.mSql &= " AND id_cust='" & Replace(id_cust, "'", "''") & "'"
                drarobex.mSql &= " ORDER BY id DESC"
        End Select

        Dim dt As DataTable = drarobex.dbSELECT(drarobex.mSql)
        If dt.Rows.Count <> 0 Then
            DataGridView1.DataSource = dt
        Else
            ' An empty result unbinds the grid, which makes RowCount zero so bSubmit_Click returns
            ' without choosing anything.
            DataGridView1.DataSource = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Runs for every formatted cell and re-applies the same settings each time, so they hold after
    ''' refreshList rebinds the grid. Dates use myDateFormat and money columns use
    ''' myNumericFormat_00.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        DataGridView1.Columns(colID).HeaderText = lg("ID", "เลขที่เอกสาร")
        DataGridView1.Columns(colID).Width = 100
        DataGridView1.Columns(colID).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns(colDate).HeaderText = lg("Issue Date", "วันที่เอกสาร")
        DataGridView1.Columns(colDate).Width = 100
        DataGridView1.Columns(colDate).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colDate).DefaultCellStyle.Format = drarobex.myDateFormat

        DataGridView1.Columns(colDue).HeaderText = lg("Due Date", "วันครบกำหนด")
        DataGridView1.Columns(colDue).Width = 100
        DataGridView1.Columns(colDue).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colDue).DefaultCellStyle.Format = drarobex.myDateFormat

        DataGridView1.Columns(colType).HeaderText = lg("Type", "ประเภท")
        DataGridView1.Columns(colType).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        DataGridView1.Columns(colType).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns(colAmt).HeaderText = lg("Amount", "ยอดรวม")
        DataGridView1.Columns(colAmt).Width = 80
        DataGridView1.Columns(colAmt).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(colAmt).DefaultCellStyle.Format = drarobex.myNumericFormat_00

        DataGridView1.Columns(colVat).HeaderText = lg("VAT", "VAT")
        DataGridView1.Columns(colVat).Width = 80
        DataGridView1.Columns(colVat).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(colVat).DefaultCellStyle.Format = drarobex.myNumericFormat_00

        DataGridView1.Columns(colWht).HeaderText = lg("With Hold. Tax", "หัก ณ ที่จ่าย")
        DataGridView1.Columns(colWht).Width = 90
        DataGridView1.Columns(colWht).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(colWht).DefaultCellStyle.Format = drarobex.myNumericFormat_00

        DataGridView1.Columns(colNetAmt).HeaderText = lg("Net Amt.", "เป็นเงิน")
        DataGridView1.Columns(colNetAmt).Width = 80
        DataGridView1.Columns(colNetAmt).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(colNetAmt).DefaultCellStyle.Format = drarobex.myNumericFormat_00

        DataGridView1.Columns(colDeposit).HeaderText = lg("Deposit", "เงินมัดจำ")
        DataGridView1.Columns(colDeposit).Width = 80
        DataGridView1.Columns(colDeposit).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(colDeposit).DefaultCellStyle.Format = drarobex.myNumericFormat_00
    End Sub

    ''' <summary>
    ''' Also wired to a grid double-click. The row used is the one holding CurrentCell, and the form
    ''' closes with OK only when at least one row is bound.
    ''' </summary>
    Private Sub bSubmit_Click(sender As Object, e As EventArgs) Handles bSubmit.Click, DataGridView1.MouseDoubleClick
        If DataGridView1.RowCount = 0 Then
            Exit Sub
        End If

        DataGridView1.Focus()

        selectedID = DataGridView1(colID, DataGridView1.CurrentCell.RowIndex).Value.ToString
        ' The date and amount columns must hold values that CDate and CDbl can convert; a DBNull
        ' in any of them raises an exception before DialogResult is set.
        selectedDocdate = CDate(DataGridView1(colDate, DataGridView1.CurrentCell.RowIndex).Value)
        Dim selectedDuedate As Date = CDate(DataGridView1(colDue, DataGridView1.CurrentCell.RowIndex).Value)
        Dim selectedType As String = DataGridView1(colType, DataGridView1.CurrentCell.RowIndex).Value.ToString
        selectedAmt = CDbl(DataGridView1(colAmt, DataGridView1.CurrentCell.RowIndex).Value)
        selectedVat = CDbl(DataGridView1(colVat, DataGridView1.CurrentCell.RowIndex).Value)
        selectedWht = CDbl(DataGridView1(colWht, DataGridView1.CurrentCell.RowIndex).Value)
        selectedNetAmt = CDbl(DataGridView1(colNetAmt, DataGridView1.CurrentCell.RowIndex).Value)
        selectedDeposit = CDbl(DataGridView1(colDeposit, DataGridView1.CurrentCell.RowIndex).Value)

        Me.DialogResult = DialogResult.OK
    End Sub
End Class
