''' <summary>
''' Submit shows a warning and stays open if the name is empty; otherwise it sets the form's dialog
''' result to OK.
''' </summary>
Public Class contract_partner
    Private Sub bSubmit_Click(sender As Object, e As EventArgs) Handles bSubmit.Click
        If tName.Text = "" Then MsgBox("ต้องใส่ชื่อ!", MsgBoxStyle.Exclamation, "") : Exit Sub
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
