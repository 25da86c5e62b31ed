''' <summary>
''' Maintains the Currency reference table in a grid. On load it checks the user's right level, then
''' fills the grid from the table sorted by name. Adding and removing each write through the
''' database helper, record a log entry and then reload the grid so it matches the table. Removal is
''' refused while any employee row still holds the currency's ID. A toolbar button opens the history
''' dialog for this module.
''' </summary>
Public NotInheritable Class Ref_PIM_Currency
    ''' <summary>
    ''' Grid column indexes that follow the order of the SELECT list in refreshList; the third
    ''' column, Desc, is addressed by the literal 2.
    ''' </summary>
    Dim colID As Integer = 0
    Dim colName As Integer = 1

    Private Sub Ref_PIM_Currency_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim iRight As Integer = fn.drarobex.GetRight_PIM("Ref_PIM_Currency")
        ' A right of 0 closes the form, and 1 keeps the grid viewable but disables add and remove;
        ' any other value leaves both buttons enabled.
        If iRight = 0 Then
            MsgBox("You have no right on [Currency]", MsgBoxStyle.Information, "")
            Me.Close()
        ElseIf iRight = 1 Then ' read only
            MsgBox("You have READ-ONLY right on [Currency]", MsgBoxStyle.Information, "")
            bAdd.Enabled = False
            bRemove.Enabled = False
        End If

        refreshList()
    End Sub

    Sub refreshList()
        Dim tb As DataTable = fn.drarobex.dbSELECT("SELECT ID, Name, `Desc` FROM Currency ORDER BY Name")
        ' An empty result clears the grid and returns before the column setup.
        If tb.Rows.Count = 0 Then
            DataGridView1.DataSource = Nothing
            Exit Sub
        End If
        DataGridView1.DataSource = tb
        DataGridView1.Columns(colID).Visible = False
        DataGridView1.Columns(colName).HeaderText = "Currency"
        DataGridView1.Columns(colName).Width = 100
        DataGridView1.Columns(2).HeaderText = "Remark"
        DataGridView1.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
    End Sub

    Private Sub ToolStripLOG_Click(sender As Object, e As EventArgs) Handles ToolStripLOG.Click
        Dim hist As New Gen_History
        hist.fromHistLogTable = "HistLog"
        hist.targetName = "Currency"
        hist.targetID = ""
        hist.targetModule = Me.Name
        hist.StartPosition = FormStartPosition.CenterParent
        hist.ShowDialog()
    End Sub

    Private Sub bRemove_Click(sender As Object, e As EventArgs) Handles bRemove.Click
        If DataGridView1.CurrentCell Is Nothing Then Exit Sub
        ' The ID comes from the hidden first column of the selected row.
        Dim id As Integer = CInt(DataGridView1.Item(Me.colID, DataGridView1.CurrentCell.RowIndex).Value)
        Dim na As String = CStr(DataGridView1.Item(Me.colName, DataGridView1.CurrentCell.RowIndex).Value)
        If MsgBox("Delete [" & na & "] ?", MsgBoxStyle.OkCancel, "") <> MsgBoxResult.Ok Then Exit Sub

        ' Only the first referencing employee is named in the message.
        Dim tb As DataTable = fn.drarobex.dbSELECT("SELECT empID, FirstName, LastName FROM HrEmp WHERE Currency=" & CStr(id))
        If tb.Rows.Count <> 0 Then
            MsgBox("Can't delete ! Employee [" & fn.drarobex.Decode(CStr(tb.Rows(0).Item("empID"))) & " : " & fn.drarobex.Decode(CStr(tb.Rows(0).Item("FirstName"))) & " " & fn.drarobex.Decode(CStr(tb.Rows(0).Item("LastName"))) & "] refer to it.", MsgBoxStyle.Information, "")
            Exit Sub
        End If

        fn.drarobex.dbSAVE("DELETE FROM Currency WHERE ID=" & CStr(id))
        MsgBox("Delete completed", MsgBoxStyle.Information, "")
        fn.drarobex.addLog(Me.Name, "", "Delete [" & na & "]")

        refreshList()
    End Sub

    Private Sub bAdd_Click(sender As Object, e As EventArgs) Handles bAdd.Click
        If tCurrency.Text = "" Then
            MsgBox("Require [Currency] !", MsgBoxStyle.Information, "")
            Exit Sub
        End If
        If MsgBox("Add [" & tCurrency.Text & "] ?", MsgBoxStyle.OkCancel, "") <> MsgBoxResult.Ok Then Exit Sub

        ' The new ID is the current maximum plus one, so a maximum of 7 gives 8.
        Dim UID As Integer = 1 + fn.drarobex.GetMaxID("Currency")
        ' Doubles backslashes and single quotes so the text can sit inside a quoted SQL literal;
        ' for example, O'x\ becomes O''x\\.
        Dim sCurrency As String = Replace(Replace(tCurrency.Text, "\", "\\"), "'", "''")
        Dim sDesc As String = Replace(Replace(tDesc.Text, "\", "\\"), "'", "''")
        fn.drarobex.dbSAVE("INSERT INTO Currency(ID, Name, `Desc`) VALUES(" & CStr(UID) & ", '" & sCurrency & "','" & sDesc & "')")
        MsgBox("Add completed", MsgBoxStyle.Information, "")
        ' The log entry uses the unescaped text.
        fn.drarobex.addLog(Me.Name, "", "Add [" & tCurrency.Text & "]")

        refreshList()

        ' Only the currency box is cleared; the remark text stays.
        tCurrency.Text = ""
    End Sub
End Class
