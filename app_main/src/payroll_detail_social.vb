''' <summary>
''' Shows an employee's income, the social deduction computed from it, and the employee's first
''' picture. The caller sets income and id_emp before showing it. Escape closes it with Cancel.
''' </summary>
Public Class payroll_detail_social
    Public id As String = ""
    Public id_period As String = ""
    Public id_emp As String = ""
    Public income As Double = 0
    Public amt As Double = 0

    Private Sub payroll_detail_social_Load(sender As Object, e As EventArgs) Handles Me.Load
        If fn.drarobex.currentLanguage = "th" Then
            Dim rm As New System.ComponentModel.ComponentResourceManager(Me.GetType())
            Dim ct As Control
            For Each ct In Me.Controls
                rm.ApplyResources(ct, ct.Name, New System.Globalization.CultureInfo(fn.drarobex.currentLanguage))
            Next
        End If

        tIncome.Text = Format(income, fn.drarobex.myNumericFormat)
        ' For example, 8001 gives 400.05, shown as 401.
        ' Below 15000 the deduction is 5% rounded up; 15000 and above is a flat 750.
        If income < 15000 Then
            tAmt.Text = Format(Math.Ceiling(0.05 * income), fn.drarobex.myNumericFormat)
        Else
            ' At the boundary the two rules agree: 5% of 15000 is 750. Just below, 14999 gives
            ' 749.95, which rounds up to 750, so the amount never jumps.
            tAmt.Text = "750"
        End If


        CtrlPicture1.AllowChange = False
        CtrlPicture1.picTable = "imageEmp"
        ' Picture key is the employee id plus "_1", e.g. "E01" becomes "E01_1".
        CtrlPicture1.picID = id_emp & "_1"
        CtrlPicture1.viewPic()
        KeyPreview = True
        Me.ActiveControl = Label1
    End Sub

    Private Sub MyBase_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub
End Class
