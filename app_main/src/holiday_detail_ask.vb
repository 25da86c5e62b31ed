' Shows a dialog with no data logic of its own. It translates its controls on load and reports the
' user's choice only through DialogResult: OK from the save button, Cancel from Escape.
Imports System.Globalization
Imports fn

Public Class holiday_detail_ask
    Private Sub holiday_detail_ask_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If currentLanguage <> "en" Then
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(Me.GetType())
            For Each c As Control In Me.Controls
                resources.ApplyResources(c, c.Name, New System.Globalization.CultureInfo(currentLanguage))
            Next
        End If

        ' KeyPreview routes Escape to the form's KeyDown whichever control has focus.
        Me.KeyPreview = True
        ' Focusing a label means no input control is active when the dialog opens.
        Me.ActiveControl = Me.Label1
    End Sub

    Private Sub bSave_Click(sender As Object, e As EventArgs) Handles bSave.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub MyBase_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub
End Class
