''' <summary>
''' Builds whereText, a DataView RowFilter over the decoded columns of payroll's list. "1=1" keeps
''' every row, and each filled box adds an AND.
''' </summary>
Public Class payroll_filter
    Public whereText As String = "1=1"

    Private Sub bFilter_Click(sender As Object, e As EventArgs) Handles bFilter.Click
        For Each t As TextBox In {tPlant, tDept, tSection, tShift, tName, tBank}
            ' The column name is kept in the box's Tag; quotes are doubled to stay inside the literal.
            If t.Text <> "" Then whereText &= " AND " & t.Tag & " LIKE '%" & t.Text.Replace("'", "''") & "%'"
        Next
        DialogResult = DialogResult.OK
    End Sub
End Class
