Imports fn.drarobex

''' <summary>
''' ID/Name list of product categories. Ref_Product stores Category unquoted, so IDs are numbers:
''' the highest in the table plus one. unit and vendor are the same list over their own tables,
''' whose IDs are text (Ref_Product.UnitID, MntAssetPartAlter.vendorID): a new getID().
''' </summary>
Public Class category
    ''' <summary>
    ''' A form that inherits this one sets these two to point it at another table. isTextID makes
    ''' bAdd_Click use getID() instead of the highest ID plus one.
    ''' </summary>
    Protected refTableName As String = "MntRefCategory"
    Protected isTextID As Boolean = False
    ''' <summary>
    ''' These are column positions in the SELECT of refreshList, ID first and Name second. Change
    ''' both together.
    ''' </summary>
    Dim colID As Integer = 0
    Dim colName As Integer = 1

    Private Sub category_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        refreshList()
    End Sub

    Sub refreshList()
        ' The table name is joined into the text because @p parameters can carry only values, not
        ' names.
        DataGridView1.DataSource = dbSELECT("SELECT ID, Name FROM " & refTableName & " ORDER BY Name")
        ' The ID column is hidden but stays in the grid, so bRemove_Click can still read it
        ' through colID.
        DataGridView1.Columns(colID).Visible = False
        DataGridView1.Columns(colName).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
    End Sub

    Private Sub bAdd_Click(sender As Object, e As EventArgs) Handles bAdd.Click
        Dim name As String = Trim(tName.Text)
        If name = "" Then
            MsgBox("Require [ Name ] !", MsgBoxStyle.Information, "")
            Exit Sub
        End If
        ' The name is compared after Trim, so " Pump " and "Pump" count as the same name.
        If dbSELECT("SELECT ID FROM " & refTableName & " WHERE Name=@p0", name).Rows.Count <> 0 Then
            MsgBox("Name [ " & name & " ] already exist !", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Add [" & name & "] ?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            ' CObj makes both branches of If an Object, so either a text ID or a number can be
            ' passed. For example, a highest ID of 7 gives the new row 8.
            dbSAVE("INSERT INTO " & refTableName & "(ID, Name) VALUES(@p0, @p1)", If(isTextID, getID(), CObj(GetMaxID(refTableName) + 1)), name)
            addLog(Me.Name, "", "Add [" & name & "]")
            tName.Text = ""
            refreshList()
        End If
    End Sub

    Private Sub bRemove_Click(sender As Object, e As EventArgs) Handles bRemove.Click
        ' With nothing selected, for example an empty list, the method returns without a prompt.
        If DataGridView1.CurrentCell Is Nothing Then Exit Sub
        Dim ID As Object = DataGridView1.Item(colID, DataGridView1.CurrentCell.RowIndex).Value
        Dim name As String = DataGridView1.Item(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString
        If MsgBox("Delete [" & name & "] ?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            dbSAVE("DELETE FROM " & refTableName & " WHERE ID=@p0", ID)
            addLog(Me.Name, "", "Delete [" & name & "]")
            refreshList()
        End If
    End Sub

    Private Sub ToolStripLOG_Click(sender As Object, e As EventArgs) Handles ToolStripLOG.Click
        ' targetID is "" to match the empty second argument that addLog gets on add and on delete.
        Dim f As New log With {.targetModule = Me.Name, .targetName = Me.Text, .targetID = ""}
        f.StartPosition = FormStartPosition.CenterParent
        f.ShowDialog()
        f.Dispose()
    End Sub
End Class
