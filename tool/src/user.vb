Imports fn
Imports System.Windows.Forms

Public NotInheritable Class user
    Public targetName As String = ""
    ''' <summary>
    ''' EncryptKey is the key passed to drarobex.AES_Encrypt both when a new user's first password
    ''' is stored and when a password is changed, so both writes use the same key.
    ''' </summary>
    Dim EncryptKey As String = "123456"

    ''' <summary>
    ''' mSql is shared by refreshList and the save handler, and it is reassigned in full before each
    ''' use, so no SQL text carries over between calls.
    ''' </summary>
    Dim mSql As String = ""
    Dim userIdOnEditCell As String = ""
    ''' <summary>
    ''' addNewFlag decides between INSERT and UPDATE on save. Only the NEW button sets it True. Any
    ''' grid selection change resets it, including the one raised when refreshList rebinds the grid.
    ''' </summary>
    Dim addNewFlag As Boolean = False
    ''' <summary>
    ''' When the language is not "en", resources are applied in four steps: the form's top-level
    ''' controls, the controls on tab page 0, the controls on tab page 1, then the two tab pages
    ''' themselves. Applying resources to Me.Controls alone does not reach the controls inside the
    ''' pages. Rights are set before refreshList fills the grid.
    ''' </summary>
    Private Sub user_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If drarobex.currentLanguage <> "en" Then
            Me.Text = "ผู้ใช้ระบบ"
            Dim resources As New System.ComponentModel.ComponentResourceManager(Me.GetType)
            For Each ctl As Control In Me.Controls
                resources.ApplyResources(ctl, ctl.Name, New Globalization.CultureInfo(drarobex.currentLanguage))
            Next

            For Each ctl As Control In tcMain.TabPages(0).Controls
                resources.ApplyResources(ctl, ctl.Name, New Globalization.CultureInfo(drarobex.currentLanguage))
            Next

            For Each ctl As Control In tcMain.TabPages(1).Controls
                resources.ApplyResources(ctl, ctl.Name, New Globalization.CultureInfo(drarobex.currentLanguage))
            Next
            resources.ApplyResources(tcMain.TabPages.Item(0), tcMain.TabPages.Item(0).Name, New Globalization.CultureInfo(drarobex.currentLanguage))
            resources.ApplyResources(tcMain.TabPages.Item(1), tcMain.TabPages.Item(1).Name, New Globalization.CultureInfo(drarobex.currentLanguage))

        End If
        ' A rights value of 1 gives read-only and 2 gives full access. Any other value leaves the
        ' buttons and tabs in their designer state.
        Select Case drarobex.GetRight_APP(Me.Name)
            Case 1
                setRightREAD()
            Case 2
                setRightFULL()
        End Select
        refreshList()
    End Sub
    ''' <summary>
    ''' ChangeLanguage only touches the form's top-level controls, so controls inside the tab pages
    ''' keep their current text.
    ''' </summary>
    Private Sub ChangeLanguage(lang As String)
        For Each ctl As Control In Me.Controls
            Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(user))
            resources.ApplyResources(ctl, ctl.Name, New Globalization.CultureInfo(lang))
        Next
    End Sub
    ''' <summary>
    ''' Disabling tcMain blocks editing in both tabs, while the grid stays usable for browsing.
    ''' </summary>
    Public Sub setRightREAD()
        ToolStripButtonNEW.Enabled = False
        tsbDELETE.Enabled = False
        tsbSAVE.Enabled = False
        tcMain.Enabled = False
    End Sub
    Public Sub setRightFULL()
        ToolStripButtonNEW.Enabled = True
        tsbDELETE.Enabled = True
        tsbSAVE.Enabled = True
        tcMain.Enabled = True
    End Sub
    ''' <summary>
    ''' refreshList clears the edit fields first and then rebinds. Column indexes 0 to 3 follow the
    ''' SELECT order (UserName, Owner, EmpID, AllowMaxLevel), so changing the query means changing
    ''' these indexes.
    ''' </summary>
    Public Sub refreshList()
        initFields()
        Dim dtTab As DataTable = Nothing

        mSql = "SELECT UserName, Owner, EmpID, AllowMaxLevel FROM Login  "
        mSql &= " ORDER BY UserName "
        dtTab = drarobex.dbSELECT(mSql)
        DataGridView1.DataSource = dtTab
        DataGridView1.Columns(0).HeaderText = "Username"
        DataGridView1.Columns(0).Width = 80
        DataGridView1.Columns(0).ReadOnly = False
        DataGridView1.Columns(1).HeaderText = "Full Name"
        DataGridView1.Columns(1).Width = 120
        DataGridView1.Columns(1).ReadOnly = False
        DataGridView1.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        DataGridView1.Columns(2).Visible = False
        DataGridView1.Columns(3).Visible = False
        DataGridView1.RowHeadersVisible = False

        ' Header-click sorting is turned off so rows stay in the ORDER BY UserName order.
        For i As Integer = 0 To DataGridView1.Columns.Count - 1
            DataGridView1.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub
    ''' <summary>
    ''' SelectionChanged copies the current row into the edit fields. It also locks tUsername,
    ''' because that text is the key used by the UPDATE and DELETE statements.
    ''' </summary>
    Private Sub DataGridView1_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView1.SelectionChanged
        addNewFlag = False
        ' Rebinding the grid (refreshList) raises this with no current row under Mono.
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        ' If the username cell is DBNull or Nothing, the row is skipped and the fields keep their
        ' previous values.
        If Not (IsDBNull(DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value)) And Not (DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value Is Nothing) Then
            tUsername.Text = DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value
            tOwner.Text = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value

            tUsername.Enabled = False

            ' LCase makes the admin check case-insensitive, so "Admin" and "ADMIN" also disable
            ' delete.
            If LCase(tUsername.Text) = "admin" Then
                tsbDELETE.Enabled = False
            Else
                tsbDELETE.Enabled = True
            End If
        End If
    End Sub
    Public Sub initFields()
        tUsername.Text = ""
        tOwner.Text = ""
        tPassword.Text = ""
        tConfirmPassword.Text = ""
    End Sub
    ''' <summary>
    ''' Clears name and owner and unlocks tUsername for a new key. The password fields are left as
    ''' they are, because a new account's password is set from the username.
    ''' </summary>
    Private Sub ToolStripButtonNEW_Click(sender As Object, e As EventArgs) Handles ToolStripButtonNEW.Click
        addNewFlag = True
        tOwner.Text = ""
        tUsername.Text = ""
        tUsername.Enabled = True
        tUsername.Focus()
    End Sub
    ''' <summary>
    ''' Three guards run in order: the logged-in user, then admin (case-insensitive), then an
    ''' OK/Cancel prompt. Replace doubles single quotes, so O'Neil becomes O''Neil inside the SQL
    ''' literal.
    ''' </summary>
    Private Sub ToolStripButtonDELETE_Click(sender As Object, e As EventArgs) Handles tsbDELETE.Click
        If tUsername.Text = drarobex.userName Then
            drarobex.showMessage("ลบไม่ได้ ยังใช้ล็อกอินชื่อนี้อยู่ !", "Can't delete while currently using !", MsgBoxStyle.Exclamation)
            Return
        End If
        If LCase(tUsername.Text) = "admin" Then
            drarobex.showMessage("ลบ admin ไม่ได้ !", "Not allow to delete admin !", MsgBoxStyle.Exclamation)
            Return
        End If

        If MsgBox("Delete user " & tUsername.Text & " ? ", MsgBoxStyle.OkCancel, "") = MsgBoxResult.Ok Then
            drarobex.dbSAVE("DELETE FROM Login WHERE UserName='" & Replace(tUsername.Text, "'", "''") & "'")
            drarobex.dbSAVE("DELETE FROM RightAPP WHERE UserName='" & Replace(tUsername.Text, "'", "''") & "'")
            drarobex.dbSAVE("DELETE FROM RightPIM WHERE UserName='" & Replace(tUsername.Text, "'", "''") & "'")
            drarobex.addLog(Me.Name, tUsername.Text, "Delete user [ " & tUsername.Text & " ]")
            drarobex.showMessage("ลบเรียบร้อย", "Done", MsgBoxStyle.Information)
            refreshList()
            Return
        End If
    End Sub
    ''' <summary>
    ''' The action depends on the selected tab's Name. TabPageNAME saves the account, TabPagePWD
    ''' changes its password, and any other tab does nothing.
    ''' </summary>
    Private Sub ToolStripButtonSAVE_Click(sender As Object, e As EventArgs) Handles tsbSAVE.Click
        If tcMain.SelectedTab.Name = "TabPageNAME" Then
            If MsgBox("Save ? ", MsgBoxStyle.OkCancel, "") = MsgBoxResult.Ok Then
                If addNewFlag Then
                    ' New rows get AllowMaxLevel 9 and an EmpID made of the current time as 12
                    ' digits (yyMMddHHmmss). Two users added in the same second therefore get the
                    ' same EmpID. The stored password is the encrypted username.
                    drarobex.dbSAVE("INSERT INTO Login(Username, Owner, AllowMaxLevel, EmpID, Password) VALUES('" & Replace(tUsername.Text, "'", "''") & "', '" & Replace(tOwner.Text, "'", "''") & "', 9, '" & Format(Now, "yyMMddHHmmss") & "', '" & drarobex.AES_Encrypt(tUsername.Text, EncryptKey) & "')")     ' default password = username
                    drarobex.dbSAVE("INSERT INTO RightPIM(Username) VALUES('" & Replace(tUsername.Text, "'", "''") & "')")
                    drarobex.dbSAVE("INSERT INTO RightRef(Username) VALUES('" & Replace(tUsername.Text, "'", "''") & "')")

                    ' These run after the RightPIM and RightRef inserts, so each table already has
                    ' the new user's row for initRightTableColumn to update with 0.
                    initRightTableColumn("RightPIM", 0, tUsername.Text)
                    initRightTableColumn("RightRef", 0, tUsername.Text)

                    drarobex.addLog(Me.Name, tUsername.Text, "Add user [ " & tUsername.Text & " ]")
                    drarobex.showMessage("สร้างเรียบร้อย รหัสผ่านจะเหมือนกับชื่อล็อกอิน", "Done. Password is the same as username.", MsgBoxStyle.Information)
                Else
                    ' When the logged-in user edits their own record, the session's full name is
                    ' updated as well.
                    If drarobex.userName = tUsername.Text Then drarobex.userNameFULL = tOwner.Text
                    mSql = "UPDATE Login SET Owner='" & Replace(tOwner.Text, "'", "''") & "' WHERE UserName='" & Replace(tUsername.Text, "'", "''") & "'"
                    drarobex.dbSAVE(mSql)
                    drarobex.addLog(Me.Name, tUsername.Text, "Modify user [ " & tUsername.Text & " ]")
                    drarobex.showMessage("บันทึกเรียบร้อย", "Done", MsgBoxStyle.Information)
                End If
                refreshList()
            End If
        ElseIf tcMain.SelectedTab.Name = "TabPagePWD" Then
            ' The match check runs before the length check. For example, "abc" typed in both boxes
            ' passes the match but fails the minimum of 4 characters. The new password applies to
            ' whichever user is in tUsername.
            If tPassword.Text <> tConfirmPassword.Text Then
                drarobex.showMessage("รหัสผ่านไม่เหมือนกัน !", "Not same password !", MsgBoxStyle.Exclamation)
                Return
            End If
            If Len(tPassword.Text) < 4 Then
                drarobex.showMessage("รหัสผ่านสั้นเกินไป !", "Too short password !", MsgBoxStyle.Exclamation)
                Return
            End If
            If MsgBox("Change password ? ", MsgBoxStyle.OkCancel, "") = MsgBoxResult.Ok Then
                mSql = "UPDATE Login SET Password='" & drarobex.AES_Encrypt(tPassword.Text, EncryptKey) & "' WHERE UserName='" & Replace(tUsername.Text, "'", "''") & "'"
                drarobex.dbSAVE(mSql)
                drarobex.addLog(Me.Name, tUsername.Text, "Change password user [ " & tUsername.Text & " ]")
                drarobex.showMessage("บันทึกเรียบร้อย", "Done", MsgBoxStyle.Information)
                refreshList()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The table is read in full only to get its column names. Column 0 is skipped, and each
    ''' remaining column gets its own UPDATE setting value for usr. With no rows at all, the method
    ''' returns without writing anything.
    ''' </summary>
    Sub initRightTableColumn(ByVal tableName As String, ByVal value As Integer, usr As String)
        Dim dt As DataTable = drarobex.dbSELECT("SELECT * FROM " & tableName)
        If dt.Rows.Count = 0 Then Return

        For i As Integer = 1 To dt.Columns.Count - 1
            drarobex.dbSAVE("UPDATE " & tableName & " SET " & dt.Columns(i).ColumnName & "=" & value & " WHERE Username='" & Replace(usr, "'", "''") & "'")
        Next
    End Sub

    ''' <summary>
    ''' The log dialog opens modally with this form's name, its title and the current username as
    ''' the ID. Dispose is called after ShowDialog returns because a modal form is not disposed on
    ''' close.
    ''' </summary>
    Private Sub ToolStripLOG_Click_1(sender As Object, e As EventArgs) Handles ToolStripLOG.Click
        With New log
            .targetModule = Me.Name
            .targetName = Me.Text
            .targetID = tUsername.Text
            .StartPosition = FormStartPosition.CenterParent
            .ShowDialog()
            .Dispose()
        End With
    End Sub

End Class
