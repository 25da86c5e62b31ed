' Lists the income types kept in the Income table and lets the user add or delete them, depending
' on the right level returned by drarobex.GetRight_PIM at load. refreshList binds the table to the
' grid and is called again after every add or delete so the grid shows the saved state. Add and
' delete both confirm first, write to the database, log through drarobex.addLog and then refresh.
' Two fixed names are shown in green and cannot be removed from the grid.
Imports fn
Public NotInheritable Class Ref_PIM_Income
    ''' <summary>
    ''' These column indexes only hold while the SELECT in refreshList returns Name first and ID
    ''' second.
    ''' </summary>
    Private colName As Integer = 0
    Private colID As Integer = 1

    Private Sub Ref_PIM_Income_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A right level of 0 means no access, 1 means read-only, and any other value leaves both
        ' buttons enabled.
        Dim r As Integer = drarobex.GetRight_PIM("Ref_PIM_Income")
        If 0 = r Then
            MsgBox("You have no right on [Income]", MsgBoxStyle.Information, "")
            Me.Close()
        ElseIf 1 = r Then
            MsgBox("You have READ-ONLY right on [Income]", MsgBoxStyle.Information, "")
            bAdd.Enabled = False
            bRemove.Enabled = False
        End If

        Call refreshList()
    End Sub

    Public Sub refreshList()
        Dim dt As DataTable = drarobex.dbSELECT("SELECT Name, ID FROM Income ORDER BY name")
        ' With no rows the grid is unbound and the column setup is skipped.
        If 0 <> dt.Rows.Count Then
            DataGridView1.DataSource = dt
            DataGridView1.Columns(colID).Visible = False
            DataGridView1.Columns(colName).HeaderText = "Income"
            DataGridView1.Columns(colName).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            For Each row As DataGridViewRow In DataGridView1.Rows
                ' The same two names are checked in SelectionChanged, where the remove button is
                ' hidden for them.
                If "เงินเดือน" = CStr(row.Cells("name").Value) Or "เงินรายวัน" = CStr(row.Cells("name").Value) Then
                    row.DefaultCellStyle.ForeColor = Color.Green
                End If
            Next
        Else
            DataGridView1.DataSource = Nothing
        End If
    End Sub

    Private Sub ToolStripLOG_Click(sender As Object, e As EventArgs) Handles ToolStripLOG.Click
        Dim log As New Gen_History
        log.fromHistLogTable = "HistLog"
        log.targetName = "Income"
        log.targetID = ""
        log.targetModule = Me.Name
        log.StartPosition = FormStartPosition.CenterParent
        log.ShowDialog()
    End Sub

    Private Sub bRemove_Click(sender As Object, e As EventArgs) Handles bRemove.Click
        Dim ID As Integer = CInt(DataGridView1(colID, DataGridView1.CurrentCell.RowIndex).Value)
        Dim incomeName As String = CStr(DataGridView1(colName, DataGridView1.CurrentCell.RowIndex).Value)
        ' Only this one name is refused here; the other fixed name is protected only by the hidden
        ' button.
        If "เงินเดือน" = incomeName Then
            MsgBox("ลบไม่ได้! ระบบจำเป็นต้องใช้ข้อมูลนี้", MsgBoxStyle.Exclamation, "")
            Return
        End If
        If MsgBoxResult.Ok <> MsgBox("Delete [" & incomeName & "] ?", MsgBoxStyle.OkCancel, "") Then Return

        ' Any row in IncomePerEmp that uses this ID blocks the delete, but only the first such
        ' employee is named.
        Dim dt As DataTable = drarobex.dbSELECT("SELECT IncomeID, EmpID FROM IncomePerEmp WHERE IncomeID=" & ID)
        If 0 <> dt.Rows.Count Then
            ' IncomePerEmp.EmpID is matched against HrEmp.ID, and the stored values are shown
            ' after drarobex.Decode.
            Dim dt2 As DataTable = drarobex.dbSELECT("SELECT EmpID, FirstName, LastName FROM HrEmp WHERE ID='" & dt.Rows(0).Item("empID") & "'")
            MsgBox("Can't delete ! Employee [" & drarobex.Decode(dt2.Rows(0).Item("empID")) & " : " & drarobex.Decode(dt2.Rows(0).Item("FirstName")) & " " & drarobex.Decode(dt2.Rows(0).Item("LastName")) & "] refer to it.", MsgBoxStyle.Information, "")
            Return
        End If

        'DELETE
        drarobex.dbSAVE("DELETE FROM Income WHERE ID=" & ID)

        MsgBox("Delete completed", MsgBoxStyle.Information, "")
        drarobex.addLog(Me.Name, "", "Delete [" & incomeName & "]")
        refreshList()
    End Sub

    Private Sub bAdd_Click(sender As Object, e As EventArgs) Handles bAdd.Click
        If "" = tIncome.Text Then
            MsgBox("Require [Income] !", MsgBoxStyle.Information, "")
            Return
        End If

        If MsgBoxResult.Ok <> MsgBox("Add [" & tIncome.Text & "] ?", MsgBoxStyle.OkCancel, "") Then Return
        ' The new ID is the current maximum plus one, so a maximum of 7 gives 8.
        Dim maxID As Integer = 1 + drarobex.GetMaxID("Income")
        ' Single quotes are doubled so that a name like O'Neil is stored as typed.
        drarobex.dbSAVE("INSERT INTO Income(ID, Name) VALUES(" & maxID & ", '" & tIncome.Text.Replace("'", "''") & "')")
        MsgBox("Add completed", MsgBoxStyle.Information, "")
        drarobex.addLog(Me.Name, "", "Add [" & tIncome.Text & "]")
        refreshList()
        ' The textbox is cleared only after the log line, because that line uses its text.
        tIncome.Text = ""

    End Sub

    Private Sub DataGridView1_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView1.SelectionChanged
        ' Skips selection events raised while the grid is bound before the form's window exists.
        If Me.IsHandleCreated Then
            Dim incomeName As String = CStr(DataGridView1(colName, DataGridView1.CurrentCell.RowIndex).Value)
            If "เงินเดือน" = incomeName Or "เงินรายวัน" = incomeName Then
                bRemove.Visible = False
            Else
                bRemove.Visible = True
            End If
        End If
    End Sub

End Class
