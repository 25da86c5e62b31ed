Imports emp

''' <summary>The employee jobs, each run from c_main as the program opens it.</summary>
Public Class EmpTests

    ''' <summary>The texts of the message boxes the windows worked by use() showed.</summary>
    Private msgs As New List(Of String)

    ''' <summary>
    ''' An answer that works the window as a T: body runs while a Dialogs of its own answers the
    ''' windows body opens (the window itself is left open: None), then the window is closed.
    ''' </summary>
    Private Function use(Of T As Form)(body As Action(Of T), ParamArray answers() As Object) As Action(Of Form)
        Return Sub(w)
                   Using d As New Dialogs(New Object() {DialogResult.None}.Concat(answers).ToArray())
                       body(CType(w, T))
                       msgs.AddRange(d.Messages)
                   End Using
                   w.Close()
               End Sub
    End Function

    <Fact>
    Public Sub EmpStartSignsInThenOpensTheEmployeeMainForm()
        Dim init As New _0_Init
        init.Show()
        Using d As New Dialogs(DialogResult.OK, use(Of c_main)(Sub(f) f.bLoanAdd.PerformClick()))
            init.tUsr.Text = "admin"
            init.tPwd.Text = "wrong"
            init.bLogin.PerformClick()
            init.tPwd.Text = "admin"
            init.bLogin.PerformClick()
            Assert.Equal("ชื่อหรือรหัสผ่านไม่ถูกต้อง !", d.Messages.Single())
        End Using
        Assert.Equal("Require [Employee], [Loan scheme] and [Amount] !", msgs.Single())
        Assert.Equal("Administrator", userNameFULL)
    End Sub
End Class
