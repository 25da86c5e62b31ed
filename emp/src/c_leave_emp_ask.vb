''' <summary>
''' Asks the user for a year and returns it through yr when closed with OK.
''' </summary>
Public Class c_leave_emp_ask
    ''' <summary>
    ''' Keeps the current year unless Save is clicked.
    ''' </summary>
    Public yr As Integer = Now.Year
    Private Sub bSave_Click(sender As Object, e As EventArgs) Handles bSave.Click
        yr = dtpYr.Value.Year
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
