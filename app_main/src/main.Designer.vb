<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(main))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.menuApp = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_dorm = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_payroll = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_leave = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_leavetype = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_holiday = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_shift = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_punch = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_device = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Setting = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuRef = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_Ref_Branch = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_Ref_Company = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.M_Ref_Employee = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_Ref_Category = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_Ref_Unit = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_Ref_Part = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_Ref_Customer = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_Ref_Vendor = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_acc_receive = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuRight = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_System_User = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_System_Right = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_System_ChangePwd = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_fmLogin = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_LockScreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_System_ClearExamDB = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_System_SerialNumber = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.M_windows = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.M_About = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tslGuide = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tspAnalyze = New System.Windows.Forms.ToolStripProgressBar()
        Me.bLanguage = New System.Windows.Forms.Button()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuApp, Me.ToolStripMenuItem_Setting})
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'menuApp
        '
        Me.menuApp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m_dorm, Me.m_payroll, Me.m_leave, Me.m_leavetype, Me.m_holiday, Me.m_shift, Me.m_punch, Me.m_device})
        resources.ApplyResources(Me.menuApp, "menuApp")
        Me.menuApp.Name = "menuApp"
        '
        'm_dorm
        '
        resources.ApplyResources(Me.m_dorm, "m_dorm")
        Me.m_dorm.Name = "m_dorm"
        '
        'm_payroll
        '
        resources.ApplyResources(Me.m_payroll, "m_payroll")
        Me.m_payroll.Name = "m_payroll"
        '
        'm_leave
        '
        resources.ApplyResources(Me.m_leave, "m_leave")
        Me.m_leave.Name = "m_leave"
        '
        'm_leavetype
        '
        resources.ApplyResources(Me.m_leavetype, "m_leavetype")
        Me.m_leavetype.Name = "m_leavetype"
        '
        'm_holiday
        '
        resources.ApplyResources(Me.m_holiday, "m_holiday")
        Me.m_holiday.Name = "m_holiday"
        '
        'm_shift
        '
        resources.ApplyResources(Me.m_shift, "m_shift")
        Me.m_shift.Name = "m_shift"
        '
        'm_punch
        '
        resources.ApplyResources(Me.m_punch, "m_punch")
        Me.m_punch.Name = "m_punch"
        '
        'm_device
        '
        resources.ApplyResources(Me.m_device, "m_device")
        Me.m_device.Name = "m_device"
        '
        'ToolStripMenuItem_Setting
        '
        Me.ToolStripMenuItem_Setting.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuRef, Me.menuRight, Me.ToolStripSeparator3, Me.ToolsToolStripMenuItem, Me.ToolStripSeparator4, Me.M_windows, Me.ToolStripSeparator12, Me.M_About})
        resources.ApplyResources(Me.ToolStripMenuItem_Setting, "ToolStripMenuItem_Setting")
        Me.ToolStripMenuItem_Setting.Name = "ToolStripMenuItem_Setting"
        '
        'menuRef
        '
        Me.menuRef.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M_Ref_Branch, Me.M_Ref_Company, Me.ToolStripSeparator22, Me.M_Ref_Employee, Me.M_Ref_Category, Me.M_Ref_Unit, Me.M_Ref_Part, Me.M_Ref_Customer, Me.M_Ref_Vendor, Me.m_acc_receive})
        resources.ApplyResources(Me.menuRef, "menuRef")
        Me.menuRef.Name = "menuRef"
        '
        'M_Ref_Branch
        '
        resources.ApplyResources(Me.M_Ref_Branch, "M_Ref_Branch")
        Me.M_Ref_Branch.Name = "M_Ref_Branch"
        '
        'M_Ref_Company
        '
        resources.ApplyResources(Me.M_Ref_Company, "M_Ref_Company")
        Me.M_Ref_Company.Name = "M_Ref_Company"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        resources.ApplyResources(Me.ToolStripSeparator22, "ToolStripSeparator22")
        '
        'M_Ref_Employee
        '
        resources.ApplyResources(Me.M_Ref_Employee, "M_Ref_Employee")
        Me.M_Ref_Employee.Name = "M_Ref_Employee"
        '
        'M_Ref_Category
        '
        resources.ApplyResources(Me.M_Ref_Category, "M_Ref_Category")
        Me.M_Ref_Category.Name = "M_Ref_Category"
        '
        'M_Ref_Unit
        '
        resources.ApplyResources(Me.M_Ref_Unit, "M_Ref_Unit")
        Me.M_Ref_Unit.Name = "M_Ref_Unit"
        '
        'M_Ref_Part
        '
        resources.ApplyResources(Me.M_Ref_Part, "M_Ref_Part")
        Me.M_Ref_Part.Name = "M_Ref_Part"
        '
        'M_Ref_Customer
        '
        resources.ApplyResources(Me.M_Ref_Customer, "M_Ref_Customer")
        Me.M_Ref_Customer.Name = "M_Ref_Customer"
        '
        'M_Ref_Vendor
        '
        resources.ApplyResources(Me.M_Ref_Vendor, "M_Ref_Vendor")
        Me.M_Ref_Vendor.Name = "M_Ref_Vendor"
        '
        'm_acc_receive
        '
        resources.ApplyResources(Me.m_acc_receive, "m_acc_receive")
        Me.m_acc_receive.Name = "m_acc_receive"
        '
        'menuRight
        '
        Me.menuRight.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M_System_User, Me.M_System_Right, Me.M_System_ChangePwd, Me.M_fmLogin, Me.M_LockScreen})
        resources.ApplyResources(Me.menuRight, "menuRight")
        Me.menuRight.Name = "menuRight"
        '
        'M_System_User
        '
        Me.M_System_User.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.M_System_User, "M_System_User")
        Me.M_System_User.Name = "M_System_User"
        '
        'M_System_Right
        '
        resources.ApplyResources(Me.M_System_Right, "M_System_Right")
        Me.M_System_Right.Name = "M_System_Right"
        '
        'M_System_ChangePwd
        '
        resources.ApplyResources(Me.M_System_ChangePwd, "M_System_ChangePwd")
        Me.M_System_ChangePwd.Name = "M_System_ChangePwd"
        '
        'M_fmLogin
        '
        resources.ApplyResources(Me.M_fmLogin, "M_fmLogin")
        Me.M_fmLogin.Name = "M_fmLogin"
        '
        'M_LockScreen
        '
        resources.ApplyResources(Me.M_LockScreen, "M_LockScreen")
        Me.M_LockScreen.Name = "M_LockScreen"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M_System_ClearExamDB, Me.M_System_SerialNumber})
        resources.ApplyResources(Me.ToolsToolStripMenuItem, "ToolsToolStripMenuItem")
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        '
        'M_System_ClearExamDB
        '
        resources.ApplyResources(Me.M_System_ClearExamDB, "M_System_ClearExamDB")
        Me.M_System_ClearExamDB.Name = "M_System_ClearExamDB"
        '
        'M_System_SerialNumber
        '
        resources.ApplyResources(Me.M_System_SerialNumber, "M_System_SerialNumber")
        Me.M_System_SerialNumber.Name = "M_System_SerialNumber"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'M_windows
        '
        resources.ApplyResources(Me.M_windows, "M_windows")
        Me.M_windows.Name = "M_windows"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        resources.ApplyResources(Me.ToolStripSeparator12, "ToolStripSeparator12")
        '
        'M_About
        '
        resources.ApplyResources(Me.M_About, "M_About")
        Me.M_About.Name = "M_About"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslGuide, Me.tspAnalyze})
        resources.ApplyResources(Me.StatusStrip1, "StatusStrip1")
        Me.StatusStrip1.Name = "StatusStrip1"
        '
        'tslGuide
        '
        Me.tslGuide.ForeColor = System.Drawing.Color.Gray
        Me.tslGuide.Name = "tslGuide"
        resources.ApplyResources(Me.tslGuide, "tslGuide")
        '
        'tspAnalyze
        '
        Me.tspAnalyze.AutoToolTip = True
        Me.tspAnalyze.Name = "tspAnalyze"
        resources.ApplyResources(Me.tspAnalyze, "tspAnalyze")
        '
        'bLanguage
        '
        resources.ApplyResources(Me.bLanguage, "bLanguage")
        Me.bLanguage.BackColor = System.Drawing.Color.Transparent
        Me.bLanguage.BackgroundImage = My.Resources.Resources.en
        Me.bLanguage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bLanguage.FlatAppearance.BorderSize = 0
        Me.bLanguage.Name = "bLanguage"
        Me.bLanguage.UseVisualStyleBackColor = False
        '
        'main
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.bLanguage)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.IsMdiContainer = True
        Me.Name = "main"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents menuApp As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Setting As ToolStripMenuItem
    Friend WithEvents menuRef As ToolStripMenuItem
    Friend WithEvents M_Ref_Branch As ToolStripMenuItem
    Friend WithEvents M_Ref_Company As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator22 As ToolStripSeparator
    Friend WithEvents M_Ref_Employee As ToolStripMenuItem
    Friend WithEvents M_Ref_Category As ToolStripMenuItem
    Friend WithEvents M_Ref_Unit As ToolStripMenuItem
    Friend WithEvents M_Ref_Part As ToolStripMenuItem
    Friend WithEvents M_Ref_Customer As ToolStripMenuItem
    Friend WithEvents M_Ref_Vendor As ToolStripMenuItem
    Friend WithEvents m_acc_receive As ToolStripMenuItem
    Friend WithEvents menuRight As ToolStripMenuItem
    Friend WithEvents M_System_User As ToolStripMenuItem
    Friend WithEvents M_System_Right As ToolStripMenuItem
    Friend WithEvents M_System_ChangePwd As ToolStripMenuItem
    Friend WithEvents M_fmLogin As ToolStripMenuItem
    Friend WithEvents M_LockScreen As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents ToolsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents M_System_ClearExamDB As ToolStripMenuItem
    Friend WithEvents M_System_SerialNumber As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents M_windows As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As ToolStripSeparator
    Friend WithEvents M_About As ToolStripMenuItem
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents tslGuide As ToolStripStatusLabel
    Friend WithEvents tspAnalyze As ToolStripProgressBar
    Friend WithEvents bLanguage As Button
    Friend WithEvents m_dorm As ToolStripMenuItem
    Friend WithEvents m_payroll As ToolStripMenuItem
    Friend WithEvents m_leave As ToolStripMenuItem
    Friend WithEvents m_leavetype As ToolStripMenuItem
    Friend WithEvents m_holiday As ToolStripMenuItem
    Friend WithEvents m_shift As ToolStripMenuItem
    Friend WithEvents m_punch As ToolStripMenuItem
    Friend WithEvents m_device As ToolStripMenuItem
End Class
