' Collects a new employee's first and last names in English and Thai, and localizes its title and
' controls on load when the language is not English.
Imports System.ComponentModel
Imports System.Globalization
Imports fn

Public Class Ask_NewEmp

    Private Sub Ask_NewEmp_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If fn.drarobex.currentLanguage <> "en" Then

            Text = "เพิ่มพนักงานใหม่"

            Dim resources As New ComponentResourceManager(Me.GetType())
            ' Only the form's direct child controls are visited; controls nested inside containers
            ' keep their designer text.
            For Each ctrl As Control In Controls
                resources.ApplyResources(ctrl, ctrl.Name, New CultureInfo(fn.drarobex.currentLanguage))
            Next

        End If

        ' Lets the form's KeyDown see keys before the focused control, so Escape closes the dialog
        ' from any field.
        Me.KeyPreview = True
    End Sub

    Private Sub Ask_NewEmp_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

    End Sub

    Private Sub bSubmit_Click(sender As Object, e As EventArgs) Handles bSubmit.Click

        ' Checks stop at the first empty box, so one warning shows per click; whitespace-only text
        ' passes because only an exact empty string is rejected.
        If tFirstNameEN.Text = "" Then
            drarobex.showMessage("ต้องใส่ [ชื่อภาษาอังกฤษ] !", "Require [First Name - English] !", MsgBoxStyle.Exclamation)

        ElseIf tLastNameEN.Text = "" Then
            drarobex.showMessage("ต้องใส่ [นามสกุลภาษาอังกฤษ] !", "Require [Last Name - English] !", MsgBoxStyle.Exclamation)

        ElseIf tFirstNameTH.Text = "" Then
            drarobex.showMessage("ต้องใส่ [ชื่อภาษาไทย] !", "Require [First Name - Thai] !", MsgBoxStyle.Exclamation)

        ElseIf tLastNameTH.Text = "" Then
            drarobex.showMessage("ต้องใส่ [นามสกุลภาษาไทย] !", "Require [Last Name - Thai] !", MsgBoxStyle.Exclamation)

        Else

            ' On a modal form this closes the dialog and tells the caller the names are complete;
            ' after a warning it stays open.
            Me.DialogResult = DialogResult.OK

        End If

    End Sub

End Class
