' Windows form that maintains the MilitaryStatus lookup table. On load it localizes itself, checks
' the user's right and fills the grid. Add inserts a row with the next ID. Remove deletes the
' selected row only when no HrEmp row refers to it. Both changes are logged and followed by
' refreshList.
Imports fn

Public NotInheritable Class Ref_PIM_MilitaryStatus
    ''' <summary>
    ''' These indexes follow the column order of the SELECT in refreshList (ID, Name, tDesc), so
    ''' reordering that query breaks both the grid setup and the value lookups in bRemove_Click.
    ''' </summary>
    Private colID As Integer = 0, colName As Integer = 1, colRemark As Integer = 2

    Private Sub Ref_PIM_MilitaryStatus_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' For any language but "en", the caption is replaced and each control directly inside
        ' Panel1 gets its resources for that culture; controls outside Panel1 are not touched.
        If currentLanguage <> "en" Then
            Me.Text = "สถานะทางทหาร"
            Dim resources As New System.ComponentModel.ComponentResourceManager(Me.GetType)
            For Each ctl As Control In Panel1.Controls
                resources.ApplyResources(ctl, ctl.Name, New System.Globalization.CultureInfo(currentLanguage))
            Next
        End If

        Dim right As Integer
        right = GetRight_PIM("Ref_PIM_MilitaryStatus") 'set right
        ' A right of 0 closes the form and 1 disables add and remove; any other value leaves both
        ' buttons enabled.
        If right = 0 Then
            MsgBox("You have no right on [Military Status]", MsgBoxStyle.Information)
            Close()
        ElseIf right = 1 Then
            MsgBox("You have READ-ONLY right on [Military Status]", MsgBoxStyle.Information)
            bAdd.Enabled = False
            bRemove.Enabled = False
        End If

        refreshList()
    End Sub

    Sub refreshList()
        Dim dt As DataTable
        dt = dbSELECT("SELECT ID, Name, tDesc FROM MilitaryStatus ORDER BY ID")
        ' Columns are configured only when rows came back, because with DataSource set to Nothing
        ' there are no columns to index.
        If dt.Rows.Count <> 0 Then
            gridMilitaryStatus.DataSource = dt
            gridMilitaryStatus.Columns(colID).Visible = False
            gridMilitaryStatus.Columns(colID).HeaderText = "ID"
            gridMilitaryStatus.Columns(colID).Width = 80
            gridMilitaryStatus.Columns(colName).HeaderText = "Military Status"
            gridMilitaryStatus.Columns(colName).Width = 150
            gridMilitaryStatus.Columns(colRemark).HeaderText = "Remark"
            gridMilitaryStatus.Columns(colRemark).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Else
            gridMilitaryStatus.DataSource = Nothing
        End If
    End Sub

    Private Sub ToolStripLOG_Click(sender As Object, e As EventArgs) Handles ToolStripLOG.Click
        ' The history dialog opens modally and is centred on this form; it is given this form's
        ' Name as the module to show.
        Dim fm = New Gen_History
        fm.fromHistLogTable = "HistLog"
        fm.targetName = "Military Status"
        fm.targetID = ""
        fm.targetModule = Me.Name
        fm.StartPosition = FormStartPosition.CenterParent
        fm.ShowDialog()
    End Sub

    Private Sub bRemove_Click(sender As Object, e As EventArgs) Handles bRemove.Click
        If gridMilitaryStatus.CurrentCell Is Nothing Then Return

        Dim ID As Integer
        ' Both values are read from the row of the current cell, so a click on any cell in a row
        ' selects that row.
        ID = gridMilitaryStatus(colID, gridMilitaryStatus.CurrentCell.RowIndex).Value
        Dim sName As String
        sName = gridMilitaryStatus(colName, gridMilitaryStatus.CurrentCell.RowIndex).Value 'for log

        If MsgBox("Delete [" & sName & "] ?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Dim dt As DataTable
            dt = dbSELECT("SELECT empID, FirstName, LastName FROM HrEmp WHERE MilitaryStatus=" & ID) 'ป้องกันการลบ ถ้าถูกใช้งานอยู่. Check ว่ามีใครใช้ ID นี้อยู่หรือไม่
            ' Any referencing employee blocks the delete, but only the first one returned is named
            ' in the message.
            If dt.Rows.Count <> 0 Then
                MsgBox("Can't delete ! Employee [" & Decode(dt.Rows(0)("empID")) & " : " & Decode(dt.Rows(0)("FirstName")) & " " & Decode(dt.Rows(0)("LastName")) & "] refer to it.", MsgBoxStyle.Information)
            Else
                dbSAVE("DELETE FROM MilitaryStatus WHERE ID=" & ID)
                MsgBox("Delete completed", MsgBoxStyle.Information)
                addLog(Name, "", "Delete [" & sName & "]")
                refreshList()
            End If
        End If
    End Sub

    Private Sub bAdd_Click(sender As Object, e As EventArgs) Handles bAdd.Click
        If tMilitaryStatus.Text = "" Then
            MsgBox("Require [Military Status] !", MsgBoxStyle.Information)
            Return
        End If

        If MsgBox("Add [" & tMilitaryStatus.Text & "] ?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Dim newID As Integer
            ' With a current maximum of 5 from GetMaxID, the new row gets ID 6.
            newID = 1 + GetMaxID("MilitaryStatus")
            ' Quotes are doubled so that a name such as O'Neil is stored through the literal
            ' 'O''Neil'; the ID is inserted as a bare number.
            dbSAVE("INSERT INTO MilitaryStatus(ID, Name, tDesc) VALUES(" & newID & ", '" & Replace(tMilitaryStatus.Text, "'", "''") & "','" & Replace(tDesc.Text, "'", "''") & "')")
            MsgBox("Add completed", MsgBoxStyle.Information)
            addLog(Name, "", "Add [" & tMilitaryStatus.Text & "]")

            refreshList()
            ' The inputs are cleared only after a confirmed add, so choosing Cancel keeps the
            ' typed text.
            tMilitaryStatus.Text = ""
            tDesc.Text = ""
        End If
    End Sub
End Class
