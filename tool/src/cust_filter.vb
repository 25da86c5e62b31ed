' Filter dialog that reapplies localized resources to its controls when the current language isn't
' English, and returns OK when the filter button is clicked.
Imports System.ComponentModel
Imports System.Globalization
Imports fn.drarobex
Public Class cust_filter
    Private Sub cust_filter_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If currentLanguage <> "en" Then
            Me.Text = "กรองข้อมูลลูกค้า"
            Dim resources As ComponentResourceManager = New ComponentResourceManager(Me.GetType())
            ' Me.Controls holds only direct children, so controls nested in containers are not
            ' relocalized.
            For Each control As Control In Me.Controls
                resources.ApplyResources(control, control.Name, New System.Globalization.CultureInfo(fn.drarobex.currentLanguage))
            Next

        End If
    End Sub

    Private Sub bFilter_Click(sender As Object, e As EventArgs) Handles bFilter.Click

        ' Setting DialogResult closes a modal form, giving the ShowDialog caller OK.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

    End Sub
End Class
