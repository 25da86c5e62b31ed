' Shows every quotation revision in a grid as a pick list and hands back the chosen id and
' revision to whoever opened the form. Loading optionally applies Thai resources to the controls,
' then refreshList binds the query result to DataGridView1, and CellFormatting sets headers,
' widths and formats on that bound grid. Choosing a row with the button or a double-click fills
' the public selected fields before DialogResult is set, so the caller should read them only after
' an OK result.
Imports fn

Public NotInheritable Class select_qt
    ''' <summary>
    ''' Grid column indexes; each must match the column's position in the SELECT list in
    ''' refreshList, e.g. netamt is the fifth selected column, so colNetAmt is 4.
    ''' </summary>
    Dim colID As Integer = 0
    Dim colRev As Integer = 1
    Dim colDate As Integer = 2
    Dim colCustName As Integer = 3
    Dim colNetAmt As Integer = 4
    Dim colByEmp As Integer = 5
    Dim colStatus As Integer = 6
    Dim colRemark As Integer = 7

    ''' <summary>
    ''' Filled only when a row is chosen; they stay empty when the dialog closes without a
    ''' selection.
    ''' </summary>
    Public selectedID As String = ""
    Public selectedRev As String = ""

    Private Sub select_qt_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only the form's direct child controls get the Thai resources, because For Each walks
        ' Controls and not nested children.
        If drarobex.currentLanguage = "th" Then
            Dim componentResourceManager As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(Me.[GetType]())
            For Each ctl As Control In Controls
                componentResourceManager.ApplyResources(ctl, ctl.Name, New Globalization.CultureInfo(drarobex.currentLanguage))
            Next
        End If
        refreshList()
    End Sub

    Public Sub refreshList()
        drarobex.mSql = "SELECT id, rev, doc_date, custName, netamt, by_emp, status, remark"
        drarobex.mSql &= " FROM vc_qt"
        ' Sorting by id then rev, both descending, puts the newest quotation first and its highest
        ' revision above older revisions of the same id.
        drarobex.mSql &= " ORDER BY id DESC, rev DESC"
        Dim dt As DataTable = drarobex.dbSELECT(drarobex.mSql)
        If dt.Rows.Count <> 0 Then
            DataGridView1.DataSource = dt
        Else
            ' An empty result unbinds the grid rather than binding an empty table, so RowCount is
            ' zero and bSubmit_Click returns early.
            DataGridView1.DataSource = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Also handles a double-click on the grid. The row comes from CurrentCell, not from the mouse
    ''' position, and setting DialogResult closes the form when it was shown with ShowDialog.
    ''' </summary>
    Private Sub bSubmit_Click(sender As Object, e As EventArgs) Handles bSubmit.Click, DataGridView1.MouseDoubleClick
        If DataGridView1.RowCount = 0 Then
            Exit Sub
        End If

        DataGridView1.Focus()

        selectedID = DataGridView1(colID, DataGridView1.CurrentCell.RowIndex).Value.ToString
        selectedRev = DataGridView1(colRev, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub DataGridView1_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        DataGridView1.Columns(colID).HeaderText = lg("ID", "เลขที่")
        DataGridView1.Columns(colID).Width = 80
        DataGridView1.Columns(colID).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns(colRev).HeaderText = lg("Rev", "แก้ไขครั้งที่")
        DataGridView1.Columns(colRev).Width = 100
        DataGridView1.Columns(colRev).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns(colCustName).HeaderText = lg("Customer", "ลูกค้า")
        DataGridView1.Columns(colCustName).Width = 120

        DataGridView1.Columns(colNetAmt).HeaderText = lg("Amount", "เป็นเงิน")
        DataGridView1.Columns(colNetAmt).Width = 70
        DataGridView1.Columns(colNetAmt).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(colNetAmt).DefaultCellStyle.Format = drarobex.myNumericFormat_00

        DataGridView1.Columns(colByEmp).HeaderText = lg("Response by", "ผู้รับผิดชอบ")
        DataGridView1.Columns(colByEmp).Width = 120

        DataGridView1.Columns(colStatus).HeaderText = lg("Status", "สถานะ")
        DataGridView1.Columns(colStatus).Width = 90
        DataGridView1.Columns(colStatus).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns(colRemark).HeaderText = lg("Remark", "หมายเหตุ")
        DataGridView1.Columns(colRemark).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
    End Sub
End Class
