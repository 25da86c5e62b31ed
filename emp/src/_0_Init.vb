''' <summary>Start of emp.exe run on its own: the shared start-up, the sign-in, then the employee main form.</summary>
Public Class _0_Init

    Private Sub _0_Init_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        startUp()
        ' The blank name column report_to fills, as app_main's main form sets it.
        mySpace = If(isDesktopVerison, "'" & Space(201) & "'", "SPACE(200)")
    End Sub

    Private Sub bLogin_Click(sender As Object, e As EventArgs) Handles bLogin.Click
        If Not signIn(tUsr.Text, tPwd.Text) Then
            MsgBox("ชื่อหรือรหัสผ่านไม่ถูกต้อง !", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        Hide()
        Dim f As New c_main
        f.ShowDialog()
        Close()
    End Sub
End Class
