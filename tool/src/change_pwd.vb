Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports System.Globalization
Imports System.Data.OleDb
Imports fn

''' <summary>
''' Form where the logged-in user in drarobex.userName changes their own password after confirming
''' the current one.
''' </summary>
Public NotInheritable Class change_pwd

    Public targetName As String = ""
    ''' <summary>
    ''' The same key encrypts both the typed current password and the new one, so stored and
    ''' compared ciphertexts stay consistent.
    ''' </summary>
    Private EncryptKey As String = "123456"
    Dim mSql As String = ""
    Private userIdOnEditCell As String = ""
    Private addNewFlag As Boolean = False
    Private appRight As Integer = 0

    Private Sub change_pwd_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only direct children of Me.Controls get localized resources; controls nested inside
        ' containers are not reapplied here.
        If drarobex.currentLanguage <> "en" Then
            Me.Text = "เปลี่ยนรหัสผ่าน"

            Dim resources As New System.ComponentModel.ComponentResourceManager(Me.GetType())
            For Each c As Control In Me.Controls
                resources.ApplyResources(c, c.Name, New System.Globalization.CultureInfo(drarobex.currentLanguage))
            Next
        End If
        Me.Text = Me.Text & " : " & drarobex.userName

    End Sub

    ''' <summary>
    ''' Clears the three password boxes and returns focus to the current-password box after a
    ''' successful change.
    ''' </summary>
    Sub initFields()
        tCurrentPwd.Text = ""
        tPwd.Text = ""
        tConfirmPwd.Text = ""
        tCurrentPwd.Focus()

    End Sub
    Private Sub ToolStripButtonSAVE_Click(sender As Object, e As EventArgs) Handles tsbSave.Click

        ' The current password is verified by encrypting the typed text and matching the stored
        ' ciphertext; single quotes are doubled in both values.
        Dim ufTable As DataTable = drarobex.dbSELECT("SELECT DISTINCT username, password, Owner, AllowMaxLevel FROM Login WHERE userName ='" & Replace(drarobex.userName, "'", "''") & "' AND password='" & Replace(drarobex.AES_Encrypt(tCurrentPwd.Text, EncryptKey), "'", "''") & "'")

        ' Checks run in order (current password, confirmation, length) and the first failure stops
        ' the save.
        If ufTable.Rows.Count = 0 Then
            MsgBox("รหัสผ่านไม่ถูกต้อง [รหัสผ่านปัจจุบัน] !", MsgBoxStyle.Information, "")
            Return
        End If

        If tPwd.Text <> tConfirmPwd.Text Then
            MsgBox("รหัสผ่านไม่เหมือนกัน !", MsgBoxStyle.Information, "")
            Return
        End If

        ' For example, "abc" (3 characters) is rejected and "abcd" passes.
        If Len(tPwd.Text) < 4 Then
            MsgBox("รหัสผ่านสั้นเกินไป !", MsgBoxStyle.Information, "")
            Return
        End If
        If MsgBox("เปลี่ยนรหัสผ่าน? ", MsgBoxStyle.OkCancel, "") = MsgBoxResult.Ok Then
            ' The row is selected by user name only.
            mSql = "UPDATE Login SET Password='" & Replace(drarobex.AES_Encrypt(tPwd.Text, EncryptKey), "'", "''") & "' WHERE UserName='" & Replace(drarobex.userName, "'", "''") & "'"
            drarobex.dbSAVE(mSql)
            drarobex.addLog(Me.Name, drarobex.userName, "Change password user " & drarobex.userName)
            MsgBox("เรียบร้อย", MsgBoxStyle.Information, "")
            initFields()

        End If

    End Sub

    Private Sub ToolStripLOG_Click_1(sender As Object, e As EventArgs) Handles ToolStripLOG.Click
        ' Opens the log viewer modally for this form and user, then disposes it.
        Dim fm As New log
        fm.targetModule = Me.Name
        fm.targetName = Me.Text
        fm.targetID = drarobex.userName
        fm.StartPosition = FormStartPosition.CenterParent
        fm.ShowDialog()
        fm.Dispose()
    End Sub
End Class
