' Shows an employee filter dialog that translates its controls and title when the current language
' is not English, starts with the first level in From and the last in To, and closes with OK when
' the filter button is pressed.
Imports System.ComponentModel
Imports System.Globalization
Imports fn

Public Class Ask_Filter_Emp
    Private Sub bFilter_Click(sender As Object, e As EventArgs) Handles bFilter.Click

        Me.DialogResult = DialogResult.OK

    End Sub

    Private Sub Ask_Filter_Emp_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If fn.drarobex.currentLanguage <> "en" Then
            Text = "ระบบข้อมูลบุคคล"
            Dim resources As New ComponentResourceManager(Me.GetType())
            For Each ctrl As Control In Controls
                resources.ApplyResources(ctrl, ctrl.Name, New CultureInfo(fn.drarobex.currentLanguage))
            Next
        End If

        ' Both combo boxes must hold items here: index 0 on an empty list throws.
        cbbEmpLevel_From.SelectedIndex = 0
        cbbEmpLevel_To.SelectedIndex = cbbEmpLevel_To.Items.Count - 1

    End Sub

End Class
