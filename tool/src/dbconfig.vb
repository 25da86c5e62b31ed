' Loads, edits and saves the MySQL connection settings kept in the local SQLite table DB. On load,
' the first row's four columns are decrypted with AES_Decrypt and EncryptKey and shown in the
' form. On save, each value is encrypted and the table is updated, and then connString_mySql is
' rebuilt. mSelect and mSave each open and close their own connection from connString.
Imports System.ComponentModel
Imports System.Globalization
Imports System.Data.SQLite
Imports fn
Public NotInheritable Class dbconfig
    ''' <summary>
    ''' The same key must reach AES_Encrypt and AES_Decrypt, or saved values cannot be read back.
    ''' </summary>
    Dim EncryptKey As String = "123456"

    Private Sub dbconfig_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only top-level controls in Me.Controls get the culture's resources; nested controls are
        ' not visited.
        If currentLanguage <> "en" Then
            Dim resources1 As ComponentResourceManager = New ComponentResourceManager(Me.[GetType])

            ' Start the loop through all of the controls on the form
            For Each cntrl As Control In Me.Controls()
                ' All of the information for a particular control is found in that controls resource object
                resources1.ApplyResources(cntrl, cntrl.Name, New CultureInfo(currentLanguage))
            Next
        End If

        Dim dt As DataTable = mSelect("SELECT DISTINCT * FROM DB")
        ' Nothing means mSelect failed and already showed the error. Only row 0 is read.
        If dt IsNot Nothing AndAlso dt.Rows.Count <> 0 Then
            tServer.Text = AES_Decrypt(CStr(dt.Rows.Item(0)("Server")), EncryptKey)
            tDatabase.Text = AES_Decrypt(CStr(dt.Rows.Item(0)("Database")), EncryptKey)
            tUser.Text = AES_Decrypt(CStr(dt.Rows.Item(0)("User")), EncryptKey)
            tPassword.Text = AES_Decrypt(CStr(dt.Rows.Item(0)("Password")), EncryptKey)
        End If

        ' This lets MyBase_KeyDown see Ctrl+E before the focused textbox does.
        KeyPreview = True
    End Sub
    Private Sub MyBase_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.Control AndAlso e.KeyCode = Keys.E Then
            ' The state of tDatabase drives the toggle for all three boxes; tServer is never
            ' unlocked.
            If tDatabase.ReadOnly Then
                tDatabase.ReadOnly = False
                tUser.ReadOnly = False
                tPassword.ReadOnly = False
            Else
                tDatabase.ReadOnly = True
                tUser.ReadOnly = True
                tPassword.ReadOnly = True
            End If
        End If
    End Sub
    Private Sub bSave_Click(sender As Object, e As EventArgs) Handles bSave.Click
        ' The checks stop at the first empty box, so one message shows per click.
        If tServer.Text = "" Then
            MsgBox("ให้ใส่ [ ฐานข้อมูลอยู่ที่เครื่อง ]!", MsgBoxStyle.Information)
        ElseIf tDatabase.Text = "" Then
            MsgBox("ให้ใส่ [ ชื่อฐานข้อมูล ]!", MsgBoxStyle.Information)
        ElseIf tUser.Text = "" Then
            MsgBox("ให้ใส่ [ ผู้ใช้ฐานข้อมูล ]!", MsgBoxStyle.Information)
        ElseIf tPassword.Text = "" Then
            MsgBox("ให้ใส่ [ รหัสผ่าน ]!", MsgBoxStyle.Information)
        ElseIf MsgBox("บันทึก? ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            mSql = "UPDATE DB"
            ' Doubling single quotes keeps the ciphertext from closing the SQL literal. With no
            ' WHERE clause, every row of DB is updated.
            mSql = mSql & " SET server='" & Replace(AES_Encrypt(tServer.Text, EncryptKey), "'", "''") & "',"
            mSql = mSql & "    database='" & Replace(AES_Encrypt(tDatabase.Text, EncryptKey), "'", "''") & "',"
            mSql = mSql & "    user='" & Replace(AES_Encrypt(tUser.Text, EncryptKey), "'", "''") & "',"
            mSql = mSql & "    password='" & Replace(AES_Encrypt(tPassword.Text, EncryptKey), "'", "''") & "'"
            ' On failure, connString_mySql and DialogResult stay unchanged.
            If Not mSave(mSql) Then Exit Sub
            ' This is built from the plaintext box values, not the encrypted ones.
            connString_mySql = "Server=" & tServer.Text & "; User Id=" & tUser.Text & "; Password=" & tPassword.Text & "; Database=" & tDatabase.Text & "; Pooling=True; Convert Zero Datetime=True;"

            MsgBox("เรียบร้อย", MsgBoxStyle.Information)
            DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub
    ''' <summary>
    ''' Returns Nothing after showing the exception message, so callers must check for it.
    ''' </summary>
    Public Shared Function mSelect(mSql As String) As DataTable
        Dim dt As New DataTable
        Try
            Using SQLconnection = New SQLiteConnection(connString)
                SQLconnection.Open()
                Using SQLcommand = New SQLiteCommand(mSql, SQLconnection)
                    Dim reader As SQLiteDataReader = SQLcommand.ExecuteReader()
                    dt.Load(reader)
                    Return dt
                End Using
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' True only when the statement ran without an exception; errors are shown, not thrown.
    ''' </summary>
    Public Shared Function mSave(mSql As String) As Boolean
        Try
            Using SQLconnection = New SQLiteConnection(connString)
                SQLconnection.Open()
                Using SQLcommand = New SQLiteCommand(mSql, SQLconnection)
                    SQLcommand.ExecuteReader()
                End Using
            End Using
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Unlike Ctrl+E, this click only unlocks the boxes.
    ''' </summary>
    Private Sub Label7_Click(sender As Object, e As EventArgs) Handles Label7.Click
        tDatabase.ReadOnly = False
        tUser.ReadOnly = False
        tPassword.ReadOnly = False
    End Sub
End Class
