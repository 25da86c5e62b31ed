' A Windows form for listing, adding and deleting rows of the PayGrade table. On load it gets the
' user's right level from fn.drarobex: 0 shows a message and closes the form, 1 disables the add
' and remove buttons, and any other value leaves them enabled. refreshList then fills the grid.
' Add and remove each write through dbSAVE, record the change with addLog and call refreshList so
' the grid matches the table.
Imports System.Windows.Forms

Public NotInheritable Class Ref_PIM_PayGrade
    ''' <summary>
    ''' These grid column indexes must follow the column order of the SELECT in refreshList.
    ''' </summary>
    Dim colID As Integer = 0
    Dim colName As Integer = 1
    Dim colMinMoney As Integer = 2
    Dim colMaxMoney As Integer = 3

    Private Sub Ref_PIM_PayGrade_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim iRight As Integer = fn.drarobex.GetRight_PIM("Ref_PIM_PayGrade")
        If iRight = 0 Then
            MsgBox("You have no right on [Pay Grade]", MsgBoxStyle.Information)
            ' Close does not leave this handler, so refreshList below still runs.
            Me.Close()
        ElseIf iRight = 1 Then
            MsgBox("You have READ-ONLY right on [Pay Grade]", MsgBoxStyle.Information)
            bAdd.Enabled = False : bRemove.Enabled = False
        End If

        refreshList()
    End Sub

    Sub refreshList()
        Dim dt As DataTable = fn.drarobex.dbSELECT("SELECT ID, Name, MinMoney, MaxMoney FROM PayGrade ORDER BY MinMoney")
        ' An empty result clears the grid instead of keeping old rows, and the column setup is
        ' applied only when rows exist.
        If dt.Rows.Count <> 0 Then
            DataGridView1.DataSource = dt
            DataGridView1.Columns(colID).Visible = False
            DataGridView1.Columns(colName).HeaderText = "Pay Grade"
            DataGridView1.Columns(colName).Width = 150
            DataGridView1.Columns(colMinMoney).HeaderText = "Minimun Amount"
            ' With this format, 1234567.5 shows as 1,234,567.5 and 0 shows as 0.
            DataGridView1.Columns(colMinMoney).DefaultCellStyle.Format = "###,###,##0.##"
            DataGridView1.Columns(colMinMoney).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DataGridView1.Columns(colMinMoney).Width = 150
            DataGridView1.Columns(colMaxMoney).HeaderText = "Maximum Amount"
            DataGridView1.Columns(colMaxMoney).DefaultCellStyle.Format = "###,###,##0.##"
            DataGridView1.Columns(colMaxMoney).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' The last column takes up the grid's remaining width.
            DataGridView1.Columns(colMaxMoney).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Else
            DataGridView1.DataSource = Nothing
        End If
    End Sub


    Private Sub ToolStripLOG_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripLOG.Click
        Dim f As New Gen_History
        f.fromHistLogTable = "HistLog"
        f.targetName = "Pay Grade"
        f.targetID = ""
        f.targetModule = Me.Name
        f.StartPosition = FormStartPosition.CenterParent
        f.ShowDialog()
    End Sub

    Private Sub bRemove_Click(sender As System.Object, e As System.EventArgs) Handles bRemove.Click
        ' With an empty grid there is no current cell, so the click does nothing.
        If DataGridView1.CurrentCell Is Nothing Then Exit Sub
        Dim iID As Integer = DataGridView1.Item(colID, DataGridView1.CurrentCell.RowIndex).Value
        Dim msg As String = DataGridView1.Item(colName, DataGridView1.CurrentCell.RowIndex).Value

        If MsgBox("Delete [" & msg & "] หรือไม่ ?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            ' Deletion is refused while any HrEmp row refers to this grade. Only the first
            ' matching employee is named, with its stored values passed through Decode.
            Dim dt As DataTable = fn.drarobex.dbSELECT("SELECT empID, FirstName, LastName FROM HrEmp WHERE PayGrade=" & iID)
            If dt.Rows.Count <> 0 Then
                MsgBox("Can't delete ! Employee [" & fn.drarobex.Decode(dt.Rows(0).Item("empID")) & " : " & fn.drarobex.Decode(dt.Rows(0).Item("FirstName")) &
                       " " & fn.drarobex.Decode(dt.Rows(0).Item("LastName")) & "] refre to it.", MsgBoxStyle.Information)
            Else
                fn.drarobex.dbSAVE("DELETE FROM PayGrade WHERE ID=" & iID)
                MsgBox("Delete completed", MsgBoxStyle.Information)
                fn.drarobex.addLog(Me.Name, "", "Delete [" & msg & "]")
                refreshList()
            End If
        End If
    End Sub

    Private Sub bAdd_Click(sender As System.Object, e As System.EventArgs) Handles bAdd.Click
        If tPayGrade.Text = "" Then
            MsgBox("Require [Pay Grade] !", MsgBoxStyle.Information)
            Exit Sub
        ElseIf tMinMoney.Text = "" Then
            MsgBox("Require [Minimum Amount] !", MsgBoxStyle.Information)
            Exit Sub
        ElseIf tMaxMoney.Text = "" Then
            MsgBox("Require [Maximum Amount] !", MsgBoxStyle.Information)
            Exit Sub
        ElseIf CDbl(tMaxMoney.Text) < CDbl(tMinMoney.Text) Then
            MsgBox("Daya of [Maximum Amount] must greather than [Minimum Amount] !", MsgBoxStyle.Information)
            Exit Sub
        End If

        If MsgBox("Add [" & tPayGrade.Text & "] ?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            ' The new ID is one above the value GetMaxID returns for PayGrade.
            Dim iID As Integer = 1 + fn.drarobex.GetMaxID("PayGrade")
            ' Single quotes in the name are doubled so the name stays inside its SQL string
            ' literal.
            fn.drarobex.dbSAVE("INSERT INTO PayGrade(ID, Name, MinMoney, MaxMoney) VALUES(" & iID & ", '" & tPayGrade.Text.Replace("'", "''") &
                      "', " & CDbl(tMinMoney.Text) & " , " & CDbl(tMaxMoney.Text) & ")")
            MsgBox("Add complete", MsgBoxStyle.Information)
            fn.drarobex.addLog(Me.Name, "", "Add [" & tPayGrade.Text & "]")

            refreshList()
            ' The inputs are cleared only after a confirmed add. Cancelling keeps them for
            ' editing.
            tPayGrade.Text = ""
            tMinMoney.Text = ""
            tMaxMoney.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both amount boxes, so they share the same key filtering.
    ''' </summary>
    Private Sub tMinMoney_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tMaxMoney.KeyPress, tMinMoney.KeyPress
        fn.drarobex.inputNumericOnly(sender, e)
    End Sub

End Class
