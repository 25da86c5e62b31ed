' Maintains the Nationality lookup table through a grid form. On load it checks the user's right
' level, then fills the grid from the table sorted by name. Adding gives the new row the next ID
' after the current maximum. Removing is refused while any HrEmp row has that ID in its
' Nationality column. Each successful add or remove writes a log entry and reloads the grid, and
' the log button opens a history dialog for this form.
Imports fn

Public NotInheritable Class Ref_PIM_Nationality

    ''' <summary>
    ''' These column indexes match the order of the SELECT in refreshList (ID, then Name).
    ''' bRemove_Click reads grid cells through them too.
    ''' </summary>
    Private colID As Integer = 0
    Private colName As Integer = 1

    Private Sub Ref_PIM_Nationality_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim right As Integer = drarobex.GetRight_PIM("Ref_PIM_Nationality")
        ' Right 0 closes the form and right 1 disables add and remove. Any other value leaves both
        ' buttons enabled.
        If 0 = right Then
            MsgBox("You have no right on [Nationality]", MsgBoxStyle.Information, "")
            Me.Close()
        ElseIf 1 = right Then
            MsgBox("You have READ-ONLY right on [Nationality]", MsgBoxStyle.Information, "")
            bAdd.Enabled = False
            bRemove.Enabled = False
        End If

        refreshList()

    End Sub

    Sub refreshList()
        Dim dt As DataTable = drarobex.dbSELECT("SELECT ID, Name FROM Nationality" _
                                           & " ORDER BY Name")
        ' An empty result clears the DataSource instead of binding it, so the column setup only
        ' runs when the columns exist.
        If (0 <> dt.Rows.Count) Then
            DataGridView1.DataSource = dt

            DataGridView1.Columns(colID).Visible = False
            DataGridView1.Columns(colName).HeaderText = "Nationality"
            DataGridView1.Columns(colName).Width = 150
            DataGridView1.Columns(colName).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Else
            DataGridView1.DataSource = Nothing
        End If
    End Sub

    Private Sub ToolStripLOG_Click(sender As Object, e As EventArgs) Handles ToolStripLOG.Click
        Dim f As New Gen_History
        f.fromHistLogTable = "HistLog"
        f.targetName = "Nationality"
        f.targetID = "" ' ตัดออกจาก log view
        f.targetModule = Me.Name

        f.StartPosition = FormStartPosition.CenterParent
        f.ShowDialog()
    End Sub

    Private Sub bRemove_Click(sender As Object, e As EventArgs) Handles bRemove.Click
        ' With no selected cell there is no row to read an ID from.
        If DataGridView1.CurrentCell Is Nothing Then Return

        Dim ID As Integer = CInt(DataGridView1(colID, DataGridView1.CurrentCell.RowIndex).Value)
        Dim Name As String = CStr(DataGridView1(colName, DataGridView1.CurrentCell.RowIndex).Value)

        If (MsgBoxResult.Ok = MsgBox("Delete [" & Name & "] ?", MsgBoxStyle.OkCancel, "")) Then
            Dim dt As DataTable = drarobex.dbSELECT("SELECT empID, FirstName, LastName" _
                                                & " FROM HrEmp" _
                                                & " WHERE Nationality=" & ID)
            ' Only the first referencing employee is named in the message, with each field passed
            ' through Decode before display.
            If (0 <> dt.Rows.Count) Then
                'This is has reference.
                MsgBox("Can't delete !" _
                    & " Employee [" & drarobex.Decode(CStr(dt.Rows(0)("empID"))) & " : " & drarobex.Decode(CStr(dt.Rows(0)("FirstName"))) & " " & drarobex.Decode(CStr(dt.Rows(0)("LastName"))) & "]" _
                    & " refer to it.",
                    MsgBoxStyle.Information, "")
            Else
                drarobex.dbSAVE("DELETE FROM Nationality WHERE ID=" & ID)
                MsgBox("Delete completed", MsgBoxStyle.Information, "")
                drarobex.addLog(Me.Name, "", "Delete [" & Name & "]")
                refreshList()
            End If
        End If
    End Sub

    Private Sub bAdd_Click(sender As Object, e As EventArgs) Handles bAdd.Click
        If (tNationality.Text = "") Then
            MsgBox("Require [Nationality] !", MsgBoxStyle.Information, "")
            Return
        End If

        If (MsgBoxResult.Ok = MsgBox("Add [" & tNationality.Text & "] ?", MsgBoxStyle.OkCancel, "")) Then
            ' For example, if the highest existing ID is 7, the new row gets 8.
            Dim newID As Integer = 1 + drarobex.GetMaxID("Nationality")

            ' Single quotes are doubled so a name such as O'Neil stays inside the SQL string
            ' literal.
            drarobex.dbSAVE("INSERT INTO Nationality(ID, Name) VALUES(" & newID & ", '" & Replace(tNationality.Text, "'", "''") & "')")

            MsgBox("Add completed", MsgBoxStyle.Information, "")
            drarobex.addLog(Me.Name, "", "Add [" & tNationality.Text & "]")
            refreshList()
            ' The box is cleared only after a confirmed add, so cancelling keeps the typed text.
            tNationality.Text = ""
        End If
    End Sub

End Class
