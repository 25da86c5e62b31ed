' Shows a dialog that lists each distinct SSO site code and branch name from CompanyBranch in a
' combo box. The Filter button closes it with OK, and the caller then reads cbbSSO.
Imports fn
Public Class payroll_sso_ask
    Public whereText As String = ""

    Private Sub payroll_sso_ask_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only Thai gets localized resources. Any other language keeps the designer text.
        If currentLanguage = "th" Then
            Dim resources = New ComponentModel.ComponentResourceManager(Me.[GetType]())
            For Each ctl As Control In Controls
                resources.ApplyResources(ctl, ctl.Name, New System.Globalization.CultureInfo(currentLanguage))
            Next
        End If

        ' DISTINCT covers both columns, so a site code with two branch names appears twice.
        Dim tb As DataTable = drarobex.dbSELECT("SELECT DISTINCT SsoSiteCode, branchName FROM CompanyBranch ORDER BY SsoSiteCode")
        cbbSSO.DataSource = tb
        cbbSSO.ValueMember = "SsoSiteCode"
        cbbSSO.DisplayMember = "branchName"
    End Sub

    Private Sub bFilter_Click(sender As Object, e As EventArgs) Handles bFilter.Click
        DialogResult = DialogResult.OK
    End Sub
End Class
