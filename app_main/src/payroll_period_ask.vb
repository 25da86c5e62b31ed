Imports System.ComponentModel
Imports fn

Public Class payroll_period_ask
    Private Sub payroll_period_ask_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If drarobex.currentLanguage <> "en" Then
            Dim resources As ComponentResourceManager = New ComponentResourceManager(Me.GetType)
            For Each con As Control In Me.Controls
                ' Only direct children of the form are re-localized here.
                resources.ApplyResources(con, con.Name, New System.Globalization.CultureInfo(drarobex.currentLanguage))
            Next
        End If

        ' Replaces the designer's fixed date with day 1 of the current month.
        dtpPeriod.Value = DateSerial(Now.Year, Now.Month, 1)
        ' KeyPreview lets the form's KeyDown see Escape even while the date picker has focus.
        Me.KeyPreview = True
        Me.ActiveControl = Label1
    End Sub

    Private Sub bSave_Click(sender As Object, e As EventArgs) Handles bSave.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub MyBase_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub
End Class
