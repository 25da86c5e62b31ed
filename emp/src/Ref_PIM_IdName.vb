Imports fn

''' <summary>
''' What the ID/Name reference editors (Ref_PIM_MaritalStatus, _NamePrefix, _Religion,
''' _ReportMethod) share, in the way of Ref_PIM_Race: rights from GetRight_PIM(form name), add with
''' GetMaxID + 1, delete refused while usedBy finds an employee, log and history under the form
''' name. Each editor sets tableName, caption and usedBy (@p0 = the ID) in its constructor.
''' </summary>
Public Class Ref_PIM_IdName
    Protected tableName As String = ""
    Protected caption As String = ""
    ''' <summary>Gives empID, FirstName, LastName of the employees that refer to ID @p0.</summary>
    Protected usedBy As String = ""

    Private Sub MyBase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lName.Text = caption
        Dim right As Integer = drarobex.GetRight_PIM(Name)
        If right = 0 Then
            MsgBox("You have no right on [" & caption & "]", MsgBoxStyle.Information, "")
            Close()
        ElseIf right = 1 Then
            MsgBox("You have READ-ONLY right on [" & caption & "]", MsgBoxStyle.Information, "")
            bAdd.Enabled = False
            bRemove.Enabled = False
        End If
        refreshList()
    End Sub

    Sub refreshList()
        Dim dt As DataTable = drarobex.dbSELECT("SELECT ID, Name FROM " & tableName & " ORDER BY ID")
        If dt.Rows.Count <> 0 Then
            DataGridView1.DataSource = dt
            DataGridView1.Columns(0).Visible = False
            DataGridView1.Columns(1).HeaderText = caption
            DataGridView1.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Else
            DataGridView1.DataSource = Nothing
        End If
    End Sub

    Private Sub ToolStripLOG_Click(sender As Object, e As EventArgs) Handles ToolStripLOG.Click
        Dim f As New Gen_History
        f.fromHistLogTable = "HistLog"
        f.targetName = caption
        f.targetID = ""
        f.targetModule = Name
        f.StartPosition = FormStartPosition.CenterParent
        f.ShowDialog()
    End Sub

    Private Sub bRemove_Click(sender As Object, e As EventArgs) Handles bRemove.Click
        If DataGridView1.CurrentCell Is Nothing Then Exit Sub
        Dim id As Integer = CInt(DataGridView1(0, DataGridView1.CurrentCell.RowIndex).Value)
        Dim nm As String = CStr(DataGridView1(1, DataGridView1.CurrentCell.RowIndex).Value)
        If MsgBox("Delete [" & nm & "] ?", MsgBoxStyle.OkCancel, "") <> MsgBoxResult.Ok Then Exit Sub
        ' Refused while an employee refers to it; only the first one is named.
        Dim dt As DataTable = drarobex.dbSELECT(usedBy, id)
        If dt.Rows.Count <> 0 Then
            MsgBox("Can't delete ! Employee [" & drarobex.Decode(dt.Rows(0)("empID")) & " : " & drarobex.Decode(dt.Rows(0)("FirstName")) & " " & drarobex.Decode(dt.Rows(0)("LastName")) & "] refer to it.", MsgBoxStyle.Information, "")
            Exit Sub
        End If
        drarobex.dbSAVE("DELETE FROM " & tableName & " WHERE ID=@p0", id)
        MsgBox("Delete completed", MsgBoxStyle.Information, "")
        drarobex.addLog(Name, "", "Delete [" & nm & "]")
        refreshList()
    End Sub

    Private Sub bAdd_Click(sender As Object, e As EventArgs) Handles bAdd.Click
        If tName.Text = "" Then
            MsgBox("Require [" & caption & "] !", MsgBoxStyle.Information, "")
            Exit Sub
        End If
        If MsgBox("Add [" & tName.Text & "] ?", MsgBoxStyle.OkCancel, "") <> MsgBoxResult.Ok Then Exit Sub
        drarobex.dbSAVE("INSERT INTO " & tableName & "(ID, Name) VALUES(@p0, @p1)", 1 + drarobex.GetMaxID(tableName), tName.Text)
        MsgBox("Add completed", MsgBoxStyle.Information, "")
        drarobex.addLog(Name, "", "Add [" & tName.Text & "]")
        refreshList()
        tName.Text = ""
    End Sub

End Class
