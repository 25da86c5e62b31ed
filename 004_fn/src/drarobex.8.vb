Partial Public Class drarobex

    ''' <summary>
    ''' The sign-in of the parts that start on their own (emp, tool): the user and password checked
    ''' against Login as app_main's login form does, and the signed-in user's fields set.
    ''' </summary>
    Public Shared Function signIn(usr As String, pwd As String) As Boolean
        Dim dt As DataTable = dbSELECT("SELECT Owner, EmpID, AllowMaxLevel FROM Login WHERE userName=@p0 AND password=@p1", usr, AES_Encrypt(pwd, "123456"))
        If dt.Rows.Count = 0 Then Return False
        userName = usr
        userNameFULL = dt.Rows(0).Item("Owner").ToString
        userNameEmpID = dt.Rows(0).Item("EmpID").ToString
        AllowMaxLevel = dt.Rows(0).Item("AllowMaxLevel")
        Return True
    End Function
End Class
