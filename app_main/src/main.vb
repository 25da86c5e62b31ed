' The main MDI parent window. On load it checks for the Kanit font, fixes the thread culture to
' en-US, and reads the stored language and company settings from the database. Menu clicks create
' child forms and pass them to formOpen or formOpenMulti, which make them MDI children and list
' their captions under M_windows. ChildFormClosed removes a caption from that list when its form
' closes, and PopupForm brings a form back when its caption is clicked. LockScreen, started from
' the menu or Ctrl+L, disables every other form and the menu until the user's password is entered
' in a login dialog.
Imports System.ComponentModel
Imports System.Globalization
Imports System.Threading
Imports fn.drarobex
Public Class main
    Private Sub main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' When the user declines the install prompt, loading simply continues with whatever font
        ' is available.
        If isFontInstalled("Kanit") = False Then
            If MsgBox("ระบบออกแบบมาให้ใช้กับฟอนต์ Kanit ต้องการติดตั้ง?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Process.Start(Environment.CurrentDirectory & "\DB\Kanit-Regular.ttf")
                login.Dispose()
                Me.Dispose()
            End If
        End If

        ' Only sets the default for threads created later; the culture of the running UI thread is
        ' left unchanged.
        Dim enUS As CultureInfo = CultureInfo.GetCultureInfo("en-US")
        CultureInfo.DefaultThreadCurrentCulture = enUS
        CultureInfo.DefaultThreadCurrentUICulture = enUS

        Dim dt1 As DataTable = dbSELECT("SELECT * FROM Language")
        ' Only the first row of Language is used. If the table is empty, currentLanguage and the
        ' guide text keep their previous values.
        If dt1.Rows.Count <> 0 Then
            currentLanguage = dt1.Rows(0).Item("current")
            changeLanguage(currentLanguage)
            If currentLanguage = "en" Then
                Me.bLanguage.BackgroundImage = My.Resources.en
            Else
                Me.bLanguage.BackgroundImage = My.Resources.th
            End If

            If currentLanguage = "th" Then
                tslGuide.Text = "กดปุ่ม Ctrl+L เพื่อล็อคหน้าจอ"
            Else
                tslGuide.Text = "Press Ctrl+L to lock screen"
            End If
        End If

        ' Key events reach the parent before the focused child, so Ctrl+L in main_KeyDown works
        ' while a child form has focus.
        Me.KeyPreview = True

        Dim dt As DataTable = dbSELECT("SELECT * FROM Company")
        If dt.Rows.Count <> 0 Then
            VatRatio = dt.Rows(0).Item("VAT")
            mainCurrency = dt.Rows(0).Item("mainCurrency")
            yourCompany = dt.Rows(0).Item("NameENG")
        End If
        ' Either a quoted literal holding 201 spaces, because the loop runs i = 0 to 200
        ' inclusive, or the SQL expression SPACE(200), kept in mySpace for queries built
        ' elsewhere.
        If isDesktopVerison = True Then
            Dim spc As String = ""
            For i As Integer = 0 To 200
                spc &= " "
            Next
            mySpace = "'" & spc & "'"
        Else
            mySpace = "SPACE(200)"
        End If

        Me.Text = yourCompany & " | " & userNameFULL

        Dim icoPath As String = Environment.CurrentDirectory & "\DB\YourIcon.ico"

        If My.Computer.FileSystem.FileExists(icoPath) Then
            Me.Icon = New Icon(icoPath)
        End If
    End Sub
    ''' <summary>
    ''' The shared login form instance is disposed along with the main window.
    ''' </summary>
    Private Sub main_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        login.Dispose()
    End Sub

    Private Sub M_Ref_Branch_Click(sender As Object, e As EventArgs) Handles M_Ref_Branch.Click
        Dim fm As New tool.branch
        formOpen(fm)
    End Sub
    Private Sub M_Ref_Company_Click(sender As Object, e As EventArgs) Handles M_Ref_Company.Click
        Dim fm As New tool.company
        formOpen(fm)
    End Sub
    Private Sub M_Ref_Employee_Click(sender As Object, e As EventArgs) Handles M_Ref_Employee.Click
        ' Goes through formOpenMulti, so it skips the duplicate check. Each click opens a new
        ' employee form, and its menu entry is named with the value getID() returns.
        Dim fm As New emp.c_main
        formOpenMulti(fm, "Employee " & getID())
    End Sub

    Private Sub M_Ref_Category_Click(sender As Object, e As EventArgs) Handles M_Ref_Category.Click
        Dim fm As New tool.category
        formOpen(fm)
    End Sub
    Private Sub M_Ref_Unit_Click(sender As Object, e As EventArgs) Handles M_Ref_Unit.Click
        Dim fm As New tool.unit
        formOpen(fm)
    End Sub
    Private Sub M_Ref_Part_Click(sender As Object, e As EventArgs) Handles M_Ref_Part.Click
        Dim fm As New tool.product
        formOpen(fm)
    End Sub
    Private Sub M_Ref_Customer_Click(sender As Object, e As EventArgs) Handles M_Ref_Customer.Click
        Dim fm As New tool.cust
        formOpen(fm)
    End Sub
    Private Sub M_Ref_Vendor_Click(sender As Object, e As EventArgs) Handles M_Ref_Vendor.Click
        Dim fm As New tool.vendor
        formOpen(fm)
    End Sub
    Private Sub m_acc_receive_Click(sender As Object, e As EventArgs) Handles m_acc_receive.Click
        Dim fm As New tool.select_acc
        formOpen(fm)
    End Sub

    Private Sub M_System_User_Click(sender As Object, e As EventArgs) Handles M_System_User.Click
        Dim fm As New tool.user
        formOpen(fm)
    End Sub
    Private Sub M_System_ChangePwd_Click(sender As Object, e As EventArgs) Handles M_System_ChangePwd.Click
        Dim fm As New tool.change_pwd
        formOpen(fm)
    End Sub
    Private Sub M_fmLogin_Click(sender As Object, e As EventArgs) Handles M_fmLogin.Click
        ' Clears the shared login form and shows it again before this window is disposed, which
        ' logs the user out back to the login screen.
        login.tUsr.Text = ""
        login.tPwd.Text = ""
        login.Show()
        login.tUsr.Focus()
        Me.Dispose()
    End Sub
    Private Sub M_LockScreen_Click(sender As Object, e As EventArgs) Handles M_LockScreen.Click
        LockScreen()
    End Sub

    Private Sub M_System_ClearExamDB_Click(sender As Object, e As EventArgs) Handles M_System_ClearExamDB.Click
        Dim fm As New tool.clear_exam_db
        formOpen(fm)
    End Sub
    Private Sub M_System_SerialNumber_Click(sender As Object, e As EventArgs) Handles M_System_SerialNumber.Click
        Dim fm As New tool.sn
        ' prodName is set before formOpen shows the form, so it is in place when the form loads.
        fm.prodName = "mini Dorm"
        formOpen(fm)
    End Sub
    Private Sub M_About_Click(sender As Object, e As EventArgs) Handles M_About.Click
        Dim about As New about
        ' Opened modally on its own, not as an MDI child, so it never appears in the M_windows
        ' list.
        about.StartPosition = FormStartPosition.CenterScreen
        about.ShowDialog()
    End Sub
    Private Sub m_dorm_Click(sender As Object, e As EventArgs) Handles m_dorm.Click
        Dim fm As New rec
        formOpen(fm)
    End Sub
    Private Sub m_payroll_Click(sender As Object, e As EventArgs) Handles m_payroll.Click
        Dim fm As New payroll
        formOpen(fm)
    End Sub
    Private Sub m_leave_Click(sender As Object, e As EventArgs) Handles m_leave.Click
        Dim fm As New leave
        formOpen(fm)
    End Sub
    Private Sub m_leavetype_Click(sender As Object, e As EventArgs) Handles m_leavetype.Click
        Dim fm As New leavetype
        formOpen(fm)
    End Sub
    Private Sub m_holiday_Click(sender As Object, e As EventArgs) Handles m_holiday.Click
        Dim fm As New holiday
        formOpen(fm)
    End Sub
    Private Sub m_shift_Click(sender As Object, e As EventArgs) Handles m_shift.Click
        Dim fm As New shift
        formOpen(fm)
    End Sub
    Private Sub m_punch_Click(sender As Object, e As EventArgs) Handles m_punch.Click
        Dim fm As New punch
        ' The punch form is given the name of the period that contains the current date and time.
        fm.name_period = periodName(periodId(Now))
        formOpen(fm)
    End Sub
    Private Sub m_device_Click(sender As Object, e As EventArgs) Handles m_device.Click
        Dim fm As New device_detail_list
        formOpen(fm)
    End Sub

    ''' <summary>
    ''' Tracks the lock state, so each LockScreen call either locks or shows the unlock dialog.
    ''' </summary>
    Dim isLockScreen As Boolean = False
    Sub LockScreen()
        If Not isLockScreen Then
            If MsgBox("ต้องการล็อคหน้าจอ ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' Disables every other open form; this one keeps its keys for Ctrl+L (it takes the
                ' focus from its disabled child) but loses its menu. The unlock dialog is created
                ' afterwards, so it stays usable.
                formEnable(False)
                Me.Focus()
                isLockScreen = True
                Me.MenuStrip1.Enabled = False
                If currentLanguage = "th" Then
                    tslGuide.Text = "กดปุ่ม Ctrl+L เพื่อปลดล็อคหน้าจอ"
                Else
                    tslGuide.Text = "Press Ctrl+L to un-lock screen"
                End If
                tslGuide.Visible = True
            End If
        Else
            ' A new login instance, not the shared one, is used as the unlock dialog.
            ' isCallFromOther and the locked user name field keep it to checking the current
            ' user's password.
            Dim fm As New login
            fm.isCallFromOther = True
            fm.tUsr.Text = userName
            fm.tUsr.Enabled = False
            If currentLanguage = "th" Then
                fm.Text = "ใส่รหัสผ่านเพื่อปลดล็อคหน้าจอ"
            Else
                fm.Text = "Fill password to unlock screen"
            End If
            fm.tPwd.Text = ""
            fm.tPwd.Focus()
            fm.StartPosition = FormStartPosition.CenterScreen
            ' Any result other than OK, such as closing the dialog, leaves the screen locked.
            If fm.ShowDialog() = DialogResult.OK Then
                formEnable(True)
                isLockScreen = False
                Me.MenuStrip1.Enabled = True
                Me.tslGuide.Visible = True
                If currentLanguage = "th" Then
                    tslGuide.Text = "กดปุ่ม Ctrl+L เพื่อล็อคหน้าจอ"
                Else
                    tslGuide.Text = "Press Ctrl+L to lock screen"
                End If
            End If
        End If
    End Sub

    Private Sub main_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.Control AndAlso e.KeyCode = Keys.L Then
            LockScreen()
        End If
    End Sub

    ''' <summary>
    ''' Matches on the caption, so every open form with that Text is activated and restored. The
    ''' last one matched ends up in front.
    ''' </summary>
    Sub PopupForm(fmName As String)
        For Each fm As Form In Application.OpenForms
            If fm.Text = fmName Then
                fm.Activate()
                fm.WindowState = FormWindowState.Normal
            End If
        Next
    End Sub
    Sub AddFormToMenu(fmName As String)
        ' Menu entries store only the caption. Clicking one finds its form again by Text through
        ' PopupForm.
        Me.M_windows.DropDownItems.Add(fmName, Nothing, New EventHandler(AddressOf MenuItemClicked))
    End Sub
    Private Sub MenuItemClicked(sender As Object, e As EventArgs)
        PopupForm(DirectCast(sender, ToolStripMenuItem).Text)
    End Sub

    ''' <summary>
    ''' Attached to FormClosing, so the closing form is still in OpenForms when the loop runs. The
    ''' late-bound sender.Name and sender.Text calls depend on Option Strict being off.
    ''' </summary>
    Private Sub ChildFormClosed(sender As Object, e As EventArgs)
        Dim name As String
        Dim name2 As String
        name = sender.Name.ToString()
        name2 = sender.Text.ToString()

        For Each fm As Form In Application.OpenForms
            If fm.Name = name Then
                For i As Integer = 0 To M_windows.DropDownItems.Count - 1


                    ' Only the first menu entry whose text equals the closing form's caption is
                    ' removed, and Exit Sub stops the search there. A caption shared by two open
                    ' forms therefore leaves one entry behind.
                    If M_windows.DropDownItems(i).Text = name2 Then
                        M_windows.DropDownItems.RemoveAt(i)
                        Exit Sub

                    End If
                Next
            End If
        Next
    End Sub

    Sub formEnable(isEnable As Boolean)
        For Each fm As Form In Application.OpenForms
            ' The main form is skipped, so it still receives Ctrl+L while the screen is locked.
            If fm IsNot Me Then fm.Enabled = isEnable
        Next
    End Sub
    Sub formOpen(fm As Form)
        Dim b As Boolean = False
        For Each frm As Form In Application.OpenForms
            ' Any open form with the same caption, including this parent, counts as already open.
            ' In that case it is brought forward and the new instance is never shown.
            If frm.Text = fm.Text Then
                b = True
            End If
        Next
        If b Then
            PopupForm(fm.Text)
        Else
            AddFormToMenu(fm.Text)
            fm.MdiParent = Me
            AddHandler fm.FormClosing, AddressOf ChildFormClosed
            fm.Show()
        End If
    End Sub
    Sub formOpenMulti(fm As Form, fname As String)
        AddFormToMenu(fname)
        fm.MdiParent = Me
        AddHandler fm.FormClosing, AddressOf ChildFormClosed
        fm.Show()
    End Sub

    Private Sub bLanguage_Click(sender As Object, e As EventArgs) Handles bLanguage.Click
        If currentLanguage = "en" Then
            ' Saves the opposite language along with the current window size. The size is appended
            ' as plain integers, which the en-US culture set in main_Load keeps free of group
            ' separators.
            dbSAVE("UPDATE Language SET current='th', Height=" & Height & ", Width=" & Width)
        Else
            dbSAVE("UPDATE Language SET current='en', Height=" & Height & ", Width=" & Width)
        End If

        ' The value is read back from the table instead of being flipped in memory, so the UI
        ' follows what was actually stored.
        Dim dt As DataTable = dbSELECT("SELECT current FROM Language")
        If dt.Rows.Count <> 0 Then
            currentLanguage = dt.Rows(0).Item("current")
        End If

        ' Any stored value other than "en" is treated as "th".
        If currentLanguage = "en" Then
            currentLanguage = "en"
            Me.bLanguage.BackgroundImage = My.Resources.en
        Else
            currentLanguage = "th"
            Me.bLanguage.BackgroundImage = My.Resources.th
        End If
        changeLanguage(currentLanguage)
        ' Runs the load logic again to refresh the guide text, company settings, title and icon in
        ' the new language. This repeats the font check and calls changeLanguage a second time.
        main_Load(e, e)
    End Sub

    Sub changeLanguage(lang As String)
        Dim ctrlList As New List(Of ToolStripItem)
        For Each x As ToolStripItem In MenuStrip1.Items
            Me.GetMenues(x, ctrlList)
        Next
        ' Uses this form's resource manager for each menu item by its Name. An item with no entry
        ' for that culture falls back to the neutral resources.
        Dim resources As New ComponentModel.ComponentResourceManager(Me.GetType())
        For Each Control As ToolStripItem In ctrlList
            resources.ApplyResources(Control, Control.Name, New CultureInfo(lang))
        Next
    End Sub

    ''' <summary>
    ''' Adds items depth-first, each parent before its drop-down children. Separators and other
    ''' non-menu items are added but have no children to walk.
    ''' </summary>
    Public Sub GetMenues(Current As ToolStripItem, ByRef menues As List(Of ToolStripItem))
        menues.Add(Current)
        If TypeOf Current Is ToolStripMenuItem Then
            For Each control As ToolStripItem In DirectCast(Current, ToolStripMenuItem).DropDownItems
                GetMenues(control, menues)
            Next
        End If
    End Sub

End Class
