' Shows a bank picker: on load it applies Thai resources to each top-level control when needed,
' then fills cbbBank with the distinct PayToBank values, decoded and sorted. The button only
' closes the dialog with OK.
Imports System.ComponentModel
Imports System.Globalization
Imports fn
Public Class payroll_bank_ask
    Private Sub payroll_bank_ask_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If currentLanguage = "th" Then
            Dim resources As ComponentResourceManager = New ComponentResourceManager(Me.GetType())

            For Each ctl As Control In Me.Controls
                resources.ApplyResources(ctl, ctl.Name, New CultureInfo(currentLanguage))
            Next
        End If

        Dim dt As DataTable = dbSELECT("SELECT DISTINCT PayToBank FROM HrEmp")
        For Each dr As DataRow In dt.Rows
            If IsDBNull(dr("PayToBank")) = False Then
                ' Decoding comes before the sort, so the list is ordered by the decoded text, not
                ' the stored form.
                dr("PayToBank") = Decode(CStr(dr("PayToBank")))
            End If
        Next
        dt.DefaultView.Sort = "PayToBank"
        dt = dt.DefaultView.ToTable

        Dim iSource As New DataView(dt)
        ' Blank entries are hidden from the list.
        iSource.RowFilter = "PayToBank <> ''"
        cbbBank.DataSource = iSource
        cbbBank.ValueMember = "PayToBank"
        cbbBank.DisplayMember = "PayToBank"
        ' Selecting index 0 on an empty list would throw.
        If iSource.Count <> 0 Then
            cbbBank.SelectedIndex = 0
        End If
    End Sub
    Private Sub bFilter_Click(sender As Object, e As EventArgs) Handles bFilter.Click
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
