Imports fn.drarobex

''' <summary>
''' Reads the first row of the DB table, decrypts its server, user, password and database values
''' with EncryptKey, and builds connString_mySql from them; it then shows the company logo and
''' checks the typed credentials against the Login table. The password is matched in encrypted form.
''' On success it fills userName, userNameFULL, userNameEmpID and AllowMaxLevel. It then opens main
''' and hides itself, or, when isCallFromOther is set, hands DialogResult.OK back to the caller.
''' </summary>
Public Class login
    '------------ add from call other program ----------
    Public isCallFromOther As Boolean = False
    ''' <summary>
    ''' This one key both decrypts the stored connection settings and encrypts the typed password,
    ''' so stored values only decrypt or match if they were produced with it.
    ''' </summary>
    Dim EncryptKey As String = "123456"
    '------------ add from call other program ----------

    Private Sub login_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim myTb As DataTable = dbSELECT("SELECT DISTINCT * FROM DB")
        ' If the DB table has no rows, connString_mySql keeps whatever value it already had.
        If myTb.Rows.Count <> 0 Then
            Dim dbName As String
            Dim isPool As Boolean
            Dim dbPassword As String
            Dim dbServer As String = AES_Decrypt(myTb.Rows(0).Item("Server"), EncryptKey)
            Dim dbUser As String = AES_Decrypt(myTb.Rows(0).Item("User"), EncryptKey)
            dbPassword = AES_Decrypt(myTb.Rows(0).Item("Password"), EncryptKey)
            dbName = AES_Decrypt(myTb.Rows(0).Item("Database"), EncryptKey)
            ' The Boolean is concatenated as True or False into the Pooling option.
            isPool = myTb.Rows(0).Item("isPool")
            connString_mySql = "Server=" & dbServer & "; User Id=" & dbUser & "; Password=" & dbPassword & "; Database=" & dbName & "; Pooling=" & isPool & "; Convert Zero Datetime=True;"
        End If
        '-------------- this load picture --------------
        myPic_Logo.AddLogApp = Me.Name
        myPic_Logo.AllowChange = True
        myPic_Logo.picTable = "imagecompany"
        myPic_Logo.picID = "logo"
        myPic_Logo.AddLogPicID = "logo"
        myPic_Logo.SetBorder(0)

        myPic_Logo.viewPic()
        '-------------- this load picture --------------
        tUsr.Focus()
    End Sub


    Private Sub tUsr_KeyDown(sender As Object, e As KeyEventArgs) Handles tUsr.KeyDown
        ' Enter moves focus to the password box, and Enter there submits through loginToSystem,
        ' the same path the button uses.
        If e.KeyCode = Keys.Enter Then
            tPwd.Focus()
        End If
    End Sub
    Private Sub tPwd_KeyDown(sender As Object, e As KeyEventArgs) Handles tPwd.KeyDown
        If e.KeyCode = Keys.Enter Then
            loginToSystem()
        End If
    End Sub
    Private Sub bLogin_Click(sender As Object, e As EventArgs) Handles bLogin.Click
        loginToSystem()
    End Sub
    Sub loginToSystem()
        Dim flagLogin As Boolean = False
        Dim myTb As DataTable, myTb1 As DataTable, myTb2 As DataTable
        Dim frmMs As main
        If isDesktopVerison Then
            ' Single quotes in the user name are doubled. The match depends on AES_Encrypt giving
            ' the same text for the same password each time.
            myTb = dbSELECT("SELECT DISTINCT username, password, Owner, EmpID, AllowMaxLevel FROM Login WHERE userName ='" & Replace(tUsr.Text, "'", "''") & "' AND password='" & AES_Encrypt(tPwd.Text, EncryptKey) & "'")
            If myTb.Rows.Count <> 0 Then
                flagLogin = True
                userName = tUsr.Text
                userNameFULL = myTb.Rows(0).Item("Owner")
                ' A null EmpID becomes an empty string, so later code never sees DBNull.
                If IsDBNull(myTb.Rows(0).Item("EmpID")) = False Then
                    userNameEmpID = myTb.Rows(0).Item("EmpID")
                Else
                    userNameEmpID = ""
                End If
                AllowMaxLevel = myTb.Rows(0).Item("AllowMaxLevel")
                myTb1 = dbSELECT("SELECT * FROM Company")
                If myTb1.Rows.Count <> 0 Then
                    ' The rate is multiplied by 100, so a stored 0.07 gives 7.
                    VatRatio = 100 * myTb1.Rows(0).Item("VAT")
                    HoldingTaxRatio = 100 * myTb1.Rows(0).Item("HoldingTax")
                End If
            End If
        Else
            ' This branch also doubles backslashes before doubling quotes, so a\b becomes a\\b,
            ' and it does not load the VAT or holding-tax ratios.
            myTb2 = dbSELECT("SELECT DISTINCT username, password, Owner, EmpID, AllowMaxLevel FROM Login WHERE userName ='" & Replace(Replace(tUsr.Text, "\", "\\"), "'", "''") & "' AND password='" & AES_Encrypt(tPwd.Text, EncryptKey) & "'")
            If myTb2.Rows.Count <> 0 Then
                flagLogin = True
                userName = tUsr.Text
                userNameFULL = myTb2.Rows(0).Item("Owner")
                If IsDBNull(myTb2.Rows(0).Item("EmpID")) = False Then
                    userNameEmpID = myTb2.Rows(0).Item("EmpID")
                Else
                    userNameEmpID = ""
                End If
                AllowMaxLevel = myTb2.Rows(0).Item("AllowMaxLevel")

            End If

        End If
        If flagLogin = False Then
            MsgBox("ชื่อหรือรหัสผ่านไม่ถูกต้อง !", MsgBoxStyle.Exclamation, "")
            Exit Sub
        Else
            If isCallFromOther = False Then
                frmMs = New main
                frmMs.Show()
                Me.Hide()
            Else
                ' Setting DialogResult closes a form that was shown with ShowDialog.
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        End If
    End Sub

End Class
