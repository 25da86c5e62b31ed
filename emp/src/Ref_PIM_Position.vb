' Manages the Position reference list. It checks the user's right, loads positions into a grid,
' and lets the user add or delete entries or open their history. Names are written through
' drarobex.Encode and shown after drarobex.Decode. Each add or delete writes a log entry under
' this form's name with an empty target ID, which matches what the history button asks Gen_History
' to show, and then reloads the grid through refreshList.
Imports fn

Public NotInheritable Class Ref_PIM_Position
    ''' <summary>
    ''' These column indexes follow the order of the SELECT in refreshList: ID first, then Name.
    ''' </summary>
    Private colID As Integer = 0
    Private colName As Integer = 1
    Private Sub Ref_PIM_Position_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A right of 0 closes the form and 1 disables adding and removing. Any other value leaves
        ' both buttons enabled.
        Dim permiss As Integer = drarobex.GetRight_PIM("Ref_PIM_Position")
        If 0 = permiss Then 'NO permission
            MsgBox("You have no right on [Position]", MsgBoxStyle.Information, "")
            Me.Close()
        ElseIf 1 = permiss Then 'READ only
            MsgBox("You have READ-ONLY right on [Position]", MsgBoxStyle.Information, "")
            bAdd.Enabled = False
            bRemove.Enabled = False
        End If
        Me.refreshList()
    End Sub
    Sub refreshList()
        Dim dt As DataTable = drarobex.dbSELECT("SELECT ID, Name FROM Position ORDER BY Name")
        For i As Integer = 0 To dt.Rows.Count - 1
            ' Names are decoded in place in the table before binding, so the grid and bRemove both
            ' work with the decoded text.
            dt.Rows(i)("Name") = drarobex.Decode(dt.Rows(i)("Name"))
        Next
        ' Columns are configured only when rows exist. With an empty result the grid is unbound
        ' instead.
        If dt.Rows.Count <> 0 Then
            DataGridView1.DataSource = dt

            DataGridView1.Columns(colID).Visible = False

            DataGridView1.Columns(colName).HeaderText = "Position"
            DataGridView1.Columns(colName).Width = 150
            DataGridView1.Columns(colName).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Else
            DataGridView1.DataSource = Nothing
        End If
    End Sub

    Private Sub ToolStripLOG_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripLOG.Click
        Dim frm As Gen_History = New Gen_History()
        frm.fromHistLogTable = "HistLog"
        frm.targetName = "Position"
        frm.targetID = ""
        frm.targetModule = Me.Name
        frm.StartPosition = FormStartPosition.CenterParent
        frm.ShowDialog()
    End Sub

    Private Sub bRemove_Click(sender As System.Object, e As System.EventArgs) Handles bRemove.Click
        If DataGridView1.CurrentCell Is Nothing Then Return
        Dim selID As Integer = DataGridView1.Item(colID, DataGridView1.CurrentCell.RowIndex).Value
        Dim selName As String = DataGridView1.Item(colName, DataGridView1.CurrentCell.RowIndex).Value
        If MsgBox("Delete [" & selName & "] ?", MsgBoxStyle.OkCancel, "") <> MsgBoxResult.Ok Then Return

        ' Employees store the position as the encoded ID, so selID is encoded before matching. Any
        ' matching row blocks the delete, and the first one is named in the message.
        Dim dt As DataTable = drarobex.dbSELECT("SELECT empID, FirstName, LastName FROM HrEmp WHERE Position='" & drarobex.Encode(selID) & "'")
        If 0 <> dt.Rows.Count Then
            MsgBox("Can't delete ! Employee [" & drarobex.Decode(dt.Rows(0)("empID")) & " : " & drarobex.Decode(dt.Rows(0)("FirstName")) & " " & drarobex.Decode(dt.Rows(0)("LastName")) & "] refer to it.", MsgBoxStyle.Information, "")
            Return
        End If

        drarobex.dbSAVE("DELETE FROM `Position` WHERE ID=" & selID)
        MsgBox("Delete completed", MsgBoxStyle.Information, "")
        drarobex.addLog(Me.Name, "", "Delete [" & selName & "]")

        refreshList()
    End Sub

    Private Sub bAdd_Click(sender As System.Object, e As System.EventArgs) Handles bAdd.Click
        If "" = tPosition.Text Then
            MsgBox("Require [Position] !", MsgBoxStyle.Information, "")
            Return
        End If
        If MsgBox("Add [" & tPosition.Text & "] ?", MsgBoxStyle.OkCancel, "") <> MsgBoxResult.Ok Then Return

        ' The new ID is one above the current maximum, so with a highest ID of 7 the new row gets
        ' 8.
        Dim newID As Integer = 1 + drarobex.GetMaxID("Position")
        drarobex.dbSAVE("INSERT INTO `Position`(ID, Name) VALUES(" & newID & ", '" & drarobex.Encode(tPosition.Text) & "')")
        MsgBox("Add completed", MsgBoxStyle.Information, "")
        drarobex.addLog(Me.Name, "", "Add [" & tPosition.Text & "]")

        refreshList()
        tPosition.Text = ""
    End Sub
End Class
