''' <summary>
''' Wraps a PictureBox that shows an image stored in the row picID of picTable, using the MySql or
''' Sqlite helper in fn.drarobex according to its isDesktopVerison flag. The caller sets picID and
''' picTable before calling viewPic to load the image; clearPic blanks it and isHaveImage reports
''' whether one is shown. When AllowChange is True, a double-click replaces the image through the
''' matching changePicture helper and writes a log entry built from AddLogApp, AddLogPicID and
''' picName. A right-click passes the same row to the matching openFile helper. SetBorder maps 0, 1
''' and 2 to None, FixedSingle and Fixed3D and leaves the border unchanged for other values.
''' </summary>
Public Class ctrlPicture
    Public AddLogApp As String

    Public AddLogPicID As String
    Public picID As String = ""
    Public picName As String = ""
    Public picTable As String = ""

    Public AllowChange As Boolean = True

    Private Sub PictureBox1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDoubleClick
        If AllowChange = True Then
            If fn.drarobex.isDesktopVerison = False Then
                PictureBox1.Image = fn.drarobex.changePictureMySql(picID, picTable)
                fn.drarobex.addLog(AddLogApp, AddLogPicID, "Modify picture [" & picName & "]")
            Else
                PictureBox1.Image = fn.drarobex.changePictureSqlite(picID, picTable)
                fn.drarobex.addLog(AddLogApp, AddLogPicID, "Modify picture [" & picName & "]")
            End If
        End If
    End Sub

    Private Sub PictureBox1_MouseClick(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If fn.drarobex.isDesktopVerison = False Then
                fn.drarobex.openFileMySql(picID, picTable)
            Else
                fn.drarobex.openFileSqlite(picID, picTable)
            End If
        End If

    End Sub

    Public Sub viewPic()
        If fn.drarobex.isDesktopVerison = False Then
            PictureBox1.Image = fn.drarobex.viewFileMySql(picID, picTable)
        Else
            PictureBox1.Image = fn.drarobex.viewFileSqlite(picID, picTable)
        End If
    End Sub
    Public Sub clearPic()
        PictureBox1.Image = Nothing
    End Sub
    Public Sub SetBorder(bStyle As Integer)
        Select Case bStyle
            Case 0
                PictureBox1.BorderStyle = BorderStyle.None
            Case 1
                PictureBox1.BorderStyle = BorderStyle.FixedSingle
            Case 2
                PictureBox1.BorderStyle = BorderStyle.Fixed3D

        End Select

    End Sub
    Public Function isHaveImage() As Boolean
        If PictureBox1.Image Is Nothing Then
            Return False
        Else
            Return True
        End If

    End Function

End Class
