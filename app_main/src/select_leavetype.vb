' A leave-type picker dialog that loads leave types into a grid, where the raw money flag and the
' id stay hidden. A yes/no text column is filled in from the flag for display. Each selection
' change copies the current row's id and name into the public fields, which the caller reads after
' the dialog returns. Select or a double-click sets OK, and Escape sets Cancel.
Imports fn

Public Class select_leavetype
    ''' <summary>
    ''' Hold the current row's id and name, refreshed on every selection change; they keep these
    ''' initial values if no row is ever selected.
    ''' </summary>
    Public selectLvID As String = "'"
    Public selectLvName As String = "'"

    ''' <summary>
    ''' Appended after "WHERE 1=1", so it must start with a space and be an ORDER BY or a clause
    ''' starting with AND.
    ''' </summary>
    Dim whereText As String = " ORDER BY name"

    'colum index
    Dim colName As Integer = 0
    ''' <summary>
    ''' These indexes must follow the column order of the SELECT in refreshList; reordering the
    ''' query shifts every header, width and hidden column.
    ''' </summary>
    Dim colDays As Integer = 1
    Dim colIsMoney As Integer = 2
    Dim colIsMoneyText As Integer = 3
    Dim colRemark As Integer = 4
    Dim colId As Integer = 5


    Private Sub MyBase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Localized resources are applied only for Thai; any other language keeps the designer's
        ' default texts.
        If drarobex.currentLanguage = "th" Then
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(Me.GetType())
            Dim ctrl As Control
            For Each ctrl In Me.Controls
                resources.ApplyResources(ctrl, ctrl.Name, New System.Globalization.CultureInfo(drarobex.currentLanguage))
            Next
        End If

        refreshList(whereText)
        ' Lets the form see Escape before the grid handles the key.
        KeyPreview = True
    End Sub

    Public Sub refreshList(ByVal whereText As String)
        ' The quoted blank column is a placeholder whose text is filled in from is_money below.
        Dim dt As DataTable = drarobex.dbSELECT("SELECT name, days, is_money, '   ' AS is_moneytext, remark, id FROM c_leavetype WHERE 1=1 " & whereText)
        If dt.Rows.Count <> 0 Then 'check data has rows
            DataGridView1.DataSource = dt

            For i As Integer = 0 To dt.Rows.Count - 1 'fill-hide column text
                ' Only 1 gives "yes"; 0 or any other value gives "no".
                If 1 = CInt(dt.Rows(i).Item("is_money")) Then
                    dt.Rows(i).Item("is_moneytext") = "yes"
                Else
                    dt.Rows(i).Item("is_moneytext") = "no"
                End If
            Next
        Else
            DataGridView1.DataSource = Nothing
        End If
    End Sub

    Private Sub DataGridView1_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        ' Runs on every cell formatting event and recolours all rows, not only the formatted one;
        ' rows with is_money 0 turn orange-red.
        For Each dr As DataGridViewRow In DataGridView1.Rows
            If 0 = CInt(dr.Cells("is_money").Value) Then
                dr.DefaultCellStyle.ForeColor = Color.OrangeRed 'color text row not is_money
            End If
        Next

        'select column visible, text, width
        DataGridView1.ColumnHeadersVisible = True
        DataGridView1.Columns.Item(colName).HeaderText = drarobex.lg("Name", "ชื่อ")
        DataGridView1.Columns.Item(colName).Width = 120
        DataGridView1.Columns.Item(colDays).HeaderText = drarobex.lg("Days", "จำนวนวัน")
        DataGridView1.Columns.Item(colDays).Width = 90
        DataGridView1.Columns.Item(colDays).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns.Item(colIsMoneyText).HeaderText = drarobex.lg("Money", "ได้รับเงิน")
        DataGridView1.Columns.Item(colIsMoneyText).Width = 90
        DataGridView1.Columns.Item(colIsMoneyText).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns.Item(colRemark).HeaderText = drarobex.lg("Remark", "หมายเหตุ")
        DataGridView1.Columns.Item(colRemark).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        DataGridView1.Columns.Item(colId).Visible = False
        DataGridView1.Columns.Item(colIsMoney).Visible = False
    End Sub

    Private Sub MyBase_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If Keys.Escape = e.KeyCode Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Private Sub bSelect_Click(sender As Object, e As EventArgs) Handles bSelect.Click, DataGridView1.MouseDoubleClick
        ' Also fires on a double-click anywhere in the grid, accepting whatever row is current.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub DataGridView1_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView1.SelectionChanged
        ' An empty grid leaves the fields untouched.
        If DataGridView1.RowCount = 0 Then Exit Sub

        DataGridView1.Focus()
        selectLvID = DataGridView1.Item(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString
        selectLvName = DataGridView1.Item(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString
    End Sub


End Class
