' Manages the Relation lookup list: it shows the rows in a grid, adds new names and deletes unused
' ones. On load, the user's right decides whether the form closes, runs read-only or allows
' editing, and then the grid is filled. Add and remove both write through drarobex, log the action
' under the form's name and reload the grid so it matches the table. A delete is refused while any
' emergency contact or dependent row still points at the relation.
Imports System.Windows.Forms
Imports fn

Public NotInheritable Class Ref_PIM_Relation
    ''' <summary>
    ''' Grid column indexes that follow the column order of the SELECT in refreshList (ID first,
    ''' then Name).
    ''' </summary>
    Private colID As Integer = 0
    Private colName As Integer = 1

    Private Sub Ref_PIM_Relation_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' A right of 0 closes the form and 1 disables Add and Remove; any other value leaves both
        ' buttons enabled.
        Dim rt As Integer = drarobex.GetRight_PIM("Ref_PIM_Relation")
        If rt = 0 Then
            MsgBox("You have no right on [Relation]", MsgBoxStyle.Information, "")
            Me.Close()
        ElseIf rt = 1 Then
            MsgBox("You have READ-ONLY right on [Relation]", MsgBoxStyle.Information, "")
            bAdd.Enabled = False
            bRemove.Enabled = False
        End If

        Call refreshList()
    End Sub

    Sub refreshList()
        Dim dt As DataTable
        dt = drarobex.dbSELECT("SELECT ID, Name FROM Relation ORDER BY ID")
        ' Columns are only set up when rows came back; an empty result unbinds the grid instead.
        If dt.Rows.Count <> 0 Then
            DataGridView1.DataSource = dt
            DataGridView1.Columns(colID).Visible = False
            DataGridView1.Columns(colName).HeaderText = "Relation"
            DataGridView1.Columns(colName).Width = 150
            DataGridView1.Columns(colName).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Else
            DataGridView1.DataSource = Nothing
        End If
    End Sub

    Private Sub ToolStripLOG_Click(sender As Object, e As EventArgs) Handles ToolStripLOG.Click
        Dim ff As New Gen_History
        ff.fromHistLogTable = "HistLog"
        ff.targetName = "Relation"
        ff.targetID = ""
        ff.targetModule = Me.Name
        ff.StartPosition = FormStartPosition.CenterParent
        ff.ShowDialog()
    End Sub

    Private Sub bRemove_Click(sender As Object, e As EventArgs) Handles bRemove.Click
        ' With no current cell there is no row to read, so nothing happens.
        If DataGridView1.CurrentCell Is Nothing Then Exit Sub
        Dim id As Integer = DataGridView1(colID, DataGridView1.CurrentCell.RowIndex).Value
        Dim nm As String = DataGridView1(colName, DataGridView1.CurrentCell.RowIndex).Value

        If MsgBox("Delete [" & nm & "] ?", vbOKCancel, "") = vbOK Then
            Dim dt1, dt2 As DataTable
            ' Both referencing tables are queried before either is checked, and emergency contacts
            ' are reported first; only the first referencing row's employee is named.
            dt1 = drarobex.dbSELECT("SELECT RelationID, EmpID FROM EmergencyContactPerEmp WHERE RelationID=" & id)
            dt2 = drarobex.dbSELECT("SELECT RelationID, EmpID FROM DependencyPerEmp WHERE RelationID=" & id)
            If dt1.Rows.Count <> 0 Then
                Dim udt As DataTable
                ' That row's EmpID is matched against HrEmp.ID, and single quotes are doubled so
                ' the value stays inside the SQL literal.
                udt = drarobex.dbSELECT("SELECT EmpID, FirstName, LastName FROM HrEmp WHERE ID='" & dt1.Rows(0).Item("empID").ToString().Replace("'", "''") & "'")
                MsgBox("Can't delete ! Employee [" & drarobex.Decode(udt.Rows(0).Item("empID")) & " : " & drarobex.Decode(udt.Rows(0).Item("FirstName")) & " " & drarobex.Decode(udt.Rows(0).Item("LastName")) & "- Emergency Contact] refer to it.", MsgBoxStyle.Information, "")
            ElseIf dt2.Rows.Count <> 0 Then
                Dim udt As DataTable
                udt = drarobex.dbSELECT("SELECT EmpID, FirstName, LastName FROM HrEmp WHERE ID='" & dt2.Rows(0).Item("empID").ToString().Replace("'", "''") & "'")
                MsgBox("Can't delete ! Employee [" & drarobex.Decode(udt.Rows(0).Item("empID")) & " : " & drarobex.Decode(udt.Rows(0).Item("FirstName")) & " " & drarobex.Decode(udt.Rows(0).Item("LastName")) & " - Dependent] refer to it.", MsgBoxStyle.Information, "")
            Else
                ' Reached only when neither table references the ID.
                drarobex.dbSAVE("DELETE FROM Relation WHERE ID=" & id)
                MsgBox("Delete completed", MsgBoxStyle.Information, "")
                drarobex.addLog(Me.Name, "", "Delete [" & nm & "]")
                Call refreshList()
            End If
        End If

    End Sub

    Private Sub bAdd_Click(sender As Object, e As EventArgs) Handles bAdd.Click
        If tRelation.Text = "" Then
            MsgBox("Require [Relation] !", MsgBoxStyle.Information, "")
        ElseIf MsgBox("Add [" & tRelation.Text & "] ?", vbOKCancel, "") = vbOK Then
            Dim nid As Integer
            ' The new ID is the current maximum plus one, so a maximum of 7 gives 8.
            nid = 1 + drarobex.GetMaxID("Relation")
            drarobex.dbSAVE("INSERT INTO Relation(ID, Name) VALUES(" & nid & ", '" & tRelation.Text.Replace("'", "''") & "')")
            MsgBox("Add completed", MsgBoxStyle.Information, "")
            drarobex.addLog(Me.Name, "", "Add [" & tRelation.Text & "]")
            Call refreshList()

            ' The box is cleared only after a confirmed add, so a cancelled add keeps the text.
            tRelation.Text = ""
        End If
    End Sub


End Class
