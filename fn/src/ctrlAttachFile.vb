''' <summary>
''' Lists, adds, opens and removes attachments kept in the table named by attachTable, keyed by
''' attachID. The caller sets attachTable, attachID and AddLogApp before calling listAttchFile.
''' Adding and opening go to either the MySql or the Sqlite helper, depending on isDesktopVerison.
''' After an add or a remove, the control writes a log entry under AddLogApp and reloads the list.
''' </summary>
Public Class ctrlAttachFile
    Public AddLogApp As String
    Public attachID As String
    Public attachTable As String
    Sub listAttchFile()
        lbAttachFiles.Items.Clear()

        ' attachTable is placed into the SQL text as is. Single quotes in attachID are doubled, so
        ' an ID of O'N becomes 'O''N'.
        Dim mSql As String = "SELECT Name FROM " & attachTable & " WHERE ID='" & Replace(attachID, "'", "''") & "'"
        Dim tbl As DataTable = fn.drarobex.dbSELECT(mSql)
        ' With no rows the list stays empty, because it was cleared above.
        If tbl.Rows.Count = 0 Then Exit Sub

        Dim i As Integer = 0
        For i = 0 To tbl.Rows.Count - 1
            lbAttachFiles.Items.Add(tbl.Rows(i).Item("Name"))
        Next
    End Sub

    Public Sub clearList()
        lbAttachFiles.Items.Clear()
    End Sub

    Private Sub lbAttachFiles_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lbAttachFiles.MouseDoubleClick
        If lbAttachFiles.Items.Count = 0 Then Exit Sub
        If lbAttachFiles.SelectedItem Is Nothing Then Exit Sub
        If fn.drarobex.isDesktopVerison = False Then
            fn.drarobex.OpenEncryptFile_MySql(attachID, lbAttachFiles.SelectedItem.ToString, attachTable)
            Exit Sub
        Else
            fn.drarobex.OpenEncryptFile_Sqlite(attachID, lbAttachFiles.SelectedItem.ToString, attachTable)
        End If
    End Sub

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Public Sub setReadOnly()
        bAdd.Visible = False
        bRemove.Visible = False
    End Sub

    ''' <summary>
    ''' Passing True hides the add and remove buttons, and passing False shows them again.
    ''' </summary>
    Public Sub setReadOnly(act As Boolean)
        bAdd.Visible = Not act
        bRemove.Visible = Not act
    End Sub
    Private Sub bAdd_Click(sender As Object, e As EventArgs) Handles bAdd.Click
        If fn.drarobex.isDesktopVerison = False Then
            ' The returned file name is used only in the log text.
            Dim sourceFileName As String = fn.drarobex.AttachEncryptFile_MySql(attachID, attachTable)
            fn.drarobex.addLog(AddLogApp, attachID, "Add attach file " & sourceFileName)
            listAttchFile()
        Else
            Dim sourceFileName As String = fn.drarobex.AttachEncryptFile_Sqlite(attachID, attachTable)
            fn.drarobex.addLog(AddLogApp, attachID, "Add attach file " & sourceFileName)
            listAttchFile()
        End If
    End Sub

    Private Sub bRemove_Click(sender As Object, e As EventArgs) Handles bRemove.Click
        If lbAttachFiles.SelectedItem Is Nothing Then
            MsgBox("No selected file !", MsgBoxStyle.Information, "")
            Exit Sub
        Else
            Dim ans As MsgBoxResult = MsgBox("Remove attached file " & lbAttachFiles.SelectedItem.ToString & "?", MsgBoxStyle.OkCancel, "")
            If ans = MsgBoxResult.Ok Then
                ' The match uses both ID and Name, so every row with this name under the attachID
                ' is deleted.
                Dim tblFileName As String = "DELETE FROM " & attachTable & " WHERE ID='" & Replace(attachID, "'", "''") & "' AND Name='" & Replace(lbAttachFiles.SelectedItem.ToString, "'", "''") & "'"
                fn.drarobex.dbSAVE(tblFileName)

                ' This must run before listAttchFile, because reloading clears the list and
                ' SelectedItem with it.
                fn.drarobex.addLog(AddLogApp, attachID, "Remove attach file " & lbAttachFiles.SelectedItem.ToString)
                listAttchFile()
            End If
        End If

    End Sub

    Public Function rowCnt() As Integer
        Return lbAttachFiles.Items.Count
    End Function
End Class
