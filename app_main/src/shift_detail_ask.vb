' Confirmation dialog that reapplies localized resources to its controls for non-English
' languages; setting DialogResult, OK from save or Cancel from Escape, closes it and becomes
' ShowDialog's return value.
Imports System.ComponentModel
Imports System.Globalization
Imports fn.DraroBex
Public Class shift_detail_ask

#Region "Loading"

    Private Sub shift_detail_ask_Load(sender As Object, e As EventArgs) Handles Me.Load

        'Change Language
        If currentLanguage <> "en" Then
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(Me.GetType())

            'Language

            For Each ctl As Control In Controls
                ' Only the form's direct children are visited; controls nested in containers stay
                ' unlocalized.
                resources.ApplyResources(ctl, ctl.Name, New CultureInfo(currentLanguage))
            Next

        End If

        ' Lets Escape reach the form's KeyDown handler even while a child control has focus.
        Me.KeyPreview = True
        ActiveControl = Label1
    End Sub

#End Region

#Region "Click"

    Private Sub bSave_Click(sender As Object, e As EventArgs) Handles bSave.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

#End Region

#Region "Key"

    Private Sub MyBase_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Exit form
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If
    End Sub

#End Region

End Class
