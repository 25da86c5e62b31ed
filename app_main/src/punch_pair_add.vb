' Dialog that gathers an employee ID, name and date range, applies Thai resources to its controls
' on load, and closes with OK only after the input passes validation.
Imports System.ComponentModel
Imports System.Globalization
Imports System.Resources
Imports fn.drarobex

Public Class punch_pair_add
    Private Sub punch_pair_add_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If (currentLanguage = "th") Then
            Dim nsResources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(Me.GetType())
            For Each ctl As Control In Me.Controls
                nsResources.ApplyResources(ctl, ctl.Name, New System.Globalization.CultureInfo(currentLanguage))
            Next
        End If

    End Sub

    Private Sub bFilter_Click(sender As Object, e As EventArgs) Handles bFilter.Click
        ' Checks stop at the first failure; identical From and To values are rejected, and
        ' anything else closes the dialog as OK.
        If tId.Text = "" Then
            MsgBox("ต้องใส่รหัสพนักงาน!", vbExclamation, "")
        ElseIf tName.Text = "" Then
            MsgBox("ต้องใส่ชื่อพนักงาน!", vbExclamation, "")
        ElseIf dtpFrom.Value = dtpTo.Value Then
            MsgBox("ช่วงเวลาไม่ถูกต้อง!", vbExclamation, "")
        Else
            Me.DialogResult = DialogResult.OK
        End If

    End Sub
End Class
