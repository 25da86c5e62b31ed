' Maintains the Race lookup list shown in a grid. The load handler limits access by a right level,
' then refreshList fills the grid from the Race table. Adding and deleting each write to the
' database, record an entry through addLog under this form's name, and then reload the grid. The
' log button opens the history for that same form name. A race cannot be deleted while any HrEmp
' row still refers to its ID.
Imports System.Windows.Forms
Imports fn
Public NotInheritable Class Ref_PIM_Race
    ''' <summary>
    ''' These are grid column indexes that follow the column order of the SELECT in refreshList, so
    ''' changing that query's columns means changing these values too.
    ''' </summary>
    Dim colID As Integer = 0
    Dim colName As Integer = 1
    Private Sub Ref_PIM_Race_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A level of 0 closes the form, and a level of 1 leaves it viewable but disables adding
        ' and removing; any other value keeps full access.
        Dim rt_int As Integer = GetRight_PIM("Ref_PIM_Race")
        If 0 = rt_int Then
            MsgBox("You have no right on [Race]", vbInformation, "")
            Me.Close()
        ElseIf 1 = rt_int Then
            MsgBox("You have READ-ONLY right on [Race]", vbInformation, "")
            bAdd.Enabled = False
            bRemove.Enabled = False
        End If
        Call refreshList()
    End Sub
    Sub refreshList()
        Dim dt As DataTable = dbSELECT("SELECT ID, Name FROM Race ORDER BY Name")
        ' When there are no rows the grid is unbound, so there are no columns to hide or format.
        If dt.Rows.Count > 0 Then
            DataGridView1.DataSource = dt
            DataGridView1.Columns(colID).Visible = False
            DataGridView1.Columns(colName).HeaderText = "Race"
            DataGridView1.Columns(colName).Width = 150
            DataGridView1.Columns(colName).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        Else
            DataGridView1.DataSource = Nothing
        End If
    End Sub
    Private Sub ToolStripLOG_Click(sender As Object, e As EventArgs) Handles ToolStripLOG.Click
        Dim frm As New Gen_History
        frm.fromHistLogTable = "HistLog"
        frm.targetName = "Race"
        frm.targetID = ""
        frm.targetModule = Me.Name
        frm.StartPosition = FormStartPosition.CenterParent
        frm.ShowDialog()
    End Sub
    Private Sub bRemove_Click(sender As Object, e As EventArgs) Handles bRemove.Click
        Dim re As String
        Dim dt As DataTable
        If DataGridView1.CurrentCell Is Nothing Then Exit Sub
        ' The hidden ID and the visible name are both read from the row of the current cell.
        Dim ID As Integer = CInt(DataGridView1.Item(colID, DataGridView1.CurrentCell.RowIndex).Value)
        re = CStr(DataGridView1.Item(colName, DataGridView1.CurrentCell.RowIndex).Value)
        If vbOK = MsgBox("Delete [" & re & "] ?", vbOKCancel, "") Then
            ' Only the first referring employee found is named in the refusal message.
            dt = dbSELECT("SELECT empID, FirstName, LastName FROM HrEmp WHERE Race=" & ID)
            If dt.Rows.Count > 0 Then
                MsgBox("Can't delete ! Employee [" & Decode(CStr(dt.Rows(0)("empID"))) & " : " & Decode(CStr(dt.Rows(0)("FirstName"))) & " " & Decode(CStr(dt.Rows(0)("LastName"))) & "] refer to it.!", vbInformation, "")
                Exit Sub
            Else
                Call dbSAVE("DELETE FROM Race WHERE ID=" & ID)
                MsgBox("Delete completed", vbInformation, "")
                Call addLog(Me.Name, "", "Delete [" & re & "]")
                Call refreshList()
            End If
        End If
    End Sub
    Private Sub bAdd_Click(sender As Object, e As EventArgs) Handles bAdd.Click
        Dim newID As Integer
        Dim str As String
        If tRace.Text = "" Then
            MsgBox("Require [Race] !", vbInformation, "")
            Exit Sub
        Else
            If vbOK = MsgBox("Add [" & tRace.Text & "] ?", vbOKCancel, "") Then
                ' The new ID is one above the current maximum, so a table whose highest ID is 7
                ' gets 8.
                newID = 1 + GetMaxID("Race")
                ' Single quotes are doubled so that a name like O'Neil is written as O''Neil
                ' inside the SQL literal.
                str = "INSERT INTO Race(ID, Name) VALUES(" & newID & ", '" & tRace.Text.Replace("'", "''") & "')"
                Call dbSAVE(str)
                MsgBox("Add completed", vbInformation, "")
                ' The log entry uses an empty target ID, which matches the empty targetID the
                ' history button passes.
                Call addLog(Me.Name, "", "Add [" & tRace.Text & "]")
                Call refreshList()
                tRace.Text = ""
            End If
        End If
    End Sub


End Class
