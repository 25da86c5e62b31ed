''' <summary>
''' Dialog for entering one payroll line made of a name and an amount. A caller can set nm and amt
''' before showing it to prefill the boxes. The Save button and the Enter key in the amount box both
''' go through chk. chk sets DialogResult to OK only when both boxes pass its checks. Escape sets
''' Cancel. The entered values remain in tName and tAmt, and nm and amt are not updated.
''' </summary>
Public Class payroll_detail_item
    Public nm As String = ""
    Public amt As Double = 0
    Private Sub payroll_detail_item_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Resources are reapplied only for Thai, using each control's name as its key, and only
        ' for controls directly on the form.
        If fn.drarobex.currentLanguage = "th" Then
            Dim rm As New System.ComponentModel.ComponentResourceManager(Me.GetType())
            Dim ct As Control
            For Each ct In Me.Controls
                rm.ApplyResources(ct, ct.Name, New System.Globalization.CultureInfo(fn.drarobex.currentLanguage))
            Next
        End If
        ' Lets the form's KeyDown see Escape even while a text box has focus.
        KeyPreview = True
        ' An empty nm skips prefilling entirely, so an amt set without a name is ignored.
        If nm <> "" Then
            tName.Text = nm
            tAmt.Text = Format(amt, fn.drarobex.myNumericFormat)
        End If
    End Sub

    Sub chk()
        If tName.Text = "" Then
            MsgBox("ต้องใส่ชื่อ!", MsgBoxStyle.Exclamation, "")
        ElseIf tAmt.Text = "" OrElse CDbl(tAmt.Text) = 0 Then
            MsgBox("ต้องใส่จำนวนเงิน!", MsgBoxStyle.Exclamation, "")
        Else
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub bSave_Click(sender As Object, e As EventArgs) Handles bSave.Click
        chk()
    End Sub

    Private Sub tAmt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tAmt.KeyPress
        fn.drarobex.inputNumericOnly(sender, e)
    End Sub

    Private Sub tAmt_KeyDown(sender As Object, e As KeyEventArgs) Handles tAmt.KeyDown
        If e.KeyCode = Keys.Enter Then
            chk()
        End If
    End Sub

    Private Sub payroll_detail_item_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub
End Class
