Imports fn

''' <summary>
''' What emp's pickers (select_emp, select_position, select_employment, select_dept, select_pf)
''' share: the rows a picker loads, shown decoded, filtered by the text typed above them on the
''' "name" column, and OK (button, Enter or double-click) hands the current row to the picker.
''' Columns whose name starts with "id" are keys: kept in the rows, not shown.
''' </summary>
Public Class select_list

    Dim rows As DataTable

    ''' <summary>The picker's rows, decoded, with a "name" column; DataColumn.Caption is the header.</summary>
    Protected Overridable Function loadRows() As DataTable
        Return New DataTable
    End Function

    ''' <summary>Copies the chosen row into the picker's public fields.</summary>
    Protected Overridable Sub pickRow(r As DataRow)
    End Sub

    Private Sub MyBase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        rows = loadRows()
        refreshList()
        ActiveControl = tFilter
    End Sub

    ''' <summary>
    ''' The names are stored encoded, so the filter runs here on the decoded rows, not in SQL.
    ''' </summary>
    Sub refreshList()
        Dim dt As DataTable = rows.Clone()
        For Each r As DataRow In rows.Rows
            If r("name").ToString.IndexOf(tFilter.Text, StringComparison.OrdinalIgnoreCase) >= 0 Then dt.ImportRow(r)
        Next
        DataGridView1.DataSource = dt
        For Each c As DataGridViewColumn In DataGridView1.Columns
            c.HeaderText = dt.Columns(c.DataPropertyName).Caption
            c.Visible = Not c.DataPropertyName.StartsWith("id")
            c.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Next
    End Sub

    Private Sub tFilter_TextChanged(sender As Object, e As EventArgs) Handles tFilter.TextChanged
        refreshList()
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click, DataGridView1.CellDoubleClick
        ' Nothing is chosen while the list is empty; the dialog stays open.
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        pickRow(CType(DataGridView1.CurrentRow.DataBoundItem, DataRowView).Row)
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
