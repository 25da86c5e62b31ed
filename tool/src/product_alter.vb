' Shows the part rows stored in MntAssetPartAlter for one main part and lets the user add or
' delete them or open the history log. The caller must set partID and partName before showing the
' form: Load puts partName in the title, and every query filters on partID. Each add or delete
' goes through drarobex.dbSAVE, writes a log entry, and then calls refreshList to reload the grid
' from the table.
Imports fn
Public NotInheritable Class product_alter
    Public partID, partName As String
    ''' <summary>
    ''' colID and colName are grid column indexes that follow the SELECT order in refreshList, where
    ''' ID is column 0 and Part Name is column 1.
    ''' </summary>
    Dim colID As Integer = 0
    Dim colName As Integer = 1
    Dim refTableName As String = "MntAssetPartAlter"
    Private Sub product_alter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = Me.Text & " [ " & partName & " ]"
        refreshList()
    End Sub
    Sub refreshList()
        ' Single quotes in partID are doubled so the text literal stays intact, so O'Ring becomes
        ' O''Ring.
        Dim dt As DataTable = drarobex.dbSELECT("SELECT ID, Name AS 'Part Name', VendorName AS Vendor, Price, Remark FROM " & refTableName & " WHERE mainPartID='" & Replace(partID, "'", "''") & "' ORDER BY Name")
        DataGridView1.DataSource = dt
        DataGridView1.Columns(colID).Visible = False
        DataGridView1.Columns(colName).Width = 150
        ' Column 2 is Vendor, which fills the width left over by the other columns.
        DataGridView1.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
    End Sub

    Private Sub ToolStripLOG_Click(sender As Object, e As EventArgs) Handles ToolStripLOG.Click
        Dim log As New log
        log.fromHistLogTable = "HistLog"
        log.targetName = partName
        log.targetID = partID
        log.targetModule = Me.Name
        log.StartPosition = FormStartPosition.CenterParent
        log.ShowDialog()
        log.Dispose()

    End Sub

    Private Sub bRemove_Click(sender As Object, e As EventArgs) Handles bRemove.Click
        If DataGridView1.CurrentCell Is Nothing Then Exit Sub
        ' The hidden ID column gives the row's key, and the DELETE also matches MainPartID, so it
        ' can only remove rows of this part.
        Dim serial As Integer = DataGridView1.Item(colID, DataGridView1.CurrentCell.RowIndex).Value
        Dim name As String = DataGridView1.Item(colName, DataGridView1.CurrentCell.RowIndex).Value
        If MsgBox("Delete [" & name & "] ?",
                  MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            drarobex.dbSAVE("DELETE FROM " & refTableName & " WHERE MainPartID='" & Replace(partID, "'", "''") & "' AND ID=" & serial)
            MsgBox("Delete completed", MsgBoxStyle.Information)
            drarobex.addLog(Me.Name, partID, "Delete [" & name & "]")
            refreshList()
        End If
    End Sub

    Private Sub bAdd_Click(sender As Object, e As EventArgs) Handles bAdd.Click
        Dim frm As New product_alter_ask
        frm.StartPosition = FormStartPosition.CenterScreen
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The name is trimmed here just as it is at insert, so a name with extra spaces still
            ' counts as a duplicate.
            Dim dt As DataTable = drarobex.dbSELECT("SELECT * FROM " & refTableName & " WHERE MainPartID='" & Replace(partID, "'", "''") & "' AND Name='" & Replace(Trim(frm.tName.Text), "'", "''") & "'")
            If dt.Rows.Count <> 0 Then
                MsgBox("Name [ " & frm.tName.Text & " ] already exist !", MsgBoxStyle.Information)
                Exit Sub
            End If
            If MsgBox("Add [" & frm.tName.Text & "] ?",
            MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                ' The new ID is the table's maximum plus one, so a maximum of 41 gives 42.
                Dim serial As Integer = drarobex.GetMaxID(refTableName) + 1
                ' CDbl throws on price text that is not a number, before the INSERT runs. Quotes
                ' in the remark become spaces rather than being doubled.
                drarobex.dbSAVE("INSERT INTO " & refTableName & "(ID, Name, vendorID, vendorName, mainPartID, mainPartName, Price, Remark) VALUES(" & serial & ", '" & Replace(Trim(frm.tName.Text), "'", "''") & "', '" & frm.comboVendor.SelectedValue & "', '" & Replace(frm.comboVendor.Text, "'", "''") & "', '" & Replace(partID, "'", "''") & "', '" & Replace(partName, "'", "''") & "', " & CDbl(frm.tPrice.Text) & ", '" & frm.tRemark.Text.Replace("'", " ") & "')")
                MsgBox("Add completed", MsgBoxStyle.Information)
                drarobex.addLog(Me.Name, partID, "Add [" & frm.tName.Text & "]")
                refreshList()
            End If

        End If
    End Sub

End Class
