Partial Public Class drarobex

    ''' <summary>
    ''' The sign-in of the parts that start on their own (emp, tool): the user and password checked
    ''' against Login as app_main's login form does, and the signed-in user's fields set. The server
    ''' edition first takes its server from the DB row of the SQLite file, as that form does.
    ''' </summary>
    Public Shared Function signIn(usr As String, pwd As String) As Boolean
        If Not isDesktopVerison AndAlso String.IsNullOrEmpty(connString_mySql) Then
            Dim db As DataTable = dbSELECT("SELECT * FROM DB")
            If db.Rows.Count <> 0 Then
                Dim r As DataRow = db.Rows(0)
                connString_mySql = "Server=" & AES_Decrypt(r("Server"), "123456") & "; User Id=" & AES_Decrypt(r("User"), "123456") & "; Password=" & AES_Decrypt(r("Password"), "123456") &
                    "; Database=" & AES_Decrypt(r("Database"), "123456") & "; Pooling=" & CBool(r("isPool")) & "; Convert Zero Datetime=True;"
            End If
        End If
        Dim dt As DataTable = dbSELECT("SELECT Owner, EmpID, AllowMaxLevel FROM Login WHERE userName=@p0 AND password=@p1", usr, AES_Encrypt(pwd, "123456"))
        If dt.Rows.Count = 0 Then Return False
        userName = usr
        userNameFULL = dt.Rows(0).Item("Owner").ToString
        userNameEmpID = dt.Rows(0).Item("EmpID").ToString
        AllowMaxLevel = dt.Rows(0).Item("AllowMaxLevel")
        Return True
    End Function
End Class
