''' <summary>
''' A small date-prompt dialog. On load it applies localized control resources when the current
''' language is not "en", sets dtpDate to the current date and time, and focuses Label1. Save closes
''' it with OK, and Escape closes it with Cancel, because KeyPreview lets the form see keys first.
''' </summary>
Public Class ta_detail_absent_ask
    Private Sub ta_detail_absent_ask_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Not fn.drarobex.currentLanguage = "en" Then
            Dim resources As New System.ComponentModel.ComponentResourceManager(Me.GetType)
            For Each c As Control In Me.Controls
                resources.ApplyResources(c, c.Name, New System.Globalization.CultureInfo(fn.drarobex.currentLanguage))
            Next
        End If

        dtpDate.Value = Now()

        KeyPreview = True
        ActiveControl = Label1
    End Sub

    Private Sub bSave_Click(sender As Object, e As EventArgs) Handles bSave.Click
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub MyBase_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            DialogResult = Windows.Forms.DialogResult.Cancel
        End If

    End Sub
End Class
