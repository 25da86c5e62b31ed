<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class login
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(login))
		Me.tPwd = New System.Windows.Forms.TextBox()
		Me.tUsr = New System.Windows.Forms.TextBox()
		Me.bLogin = New System.Windows.Forms.Button()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.lWelcomMsg = New System.Windows.Forms.Label()
		Me.myPic_Logo = New fn.ctrlPicture()
		Me.SuspendLayout()
		'
		'tPwd
		'
		Me.tPwd.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.tPwd.Location = New System.Drawing.Point(97, 255)
		Me.tPwd.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.tPwd.MaxLength = 20
		Me.tPwd.Name = "tPwd"
		Me.tPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.tPwd.Size = New System.Drawing.Size(100, 24)
		Me.tPwd.TabIndex = 416
		Me.tPwd.Text = "admin"
		Me.tPwd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'tUsr
		'
		Me.tUsr.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.tUsr.Location = New System.Drawing.Point(97, 218)
		Me.tUsr.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.tUsr.MaxLength = 20
		Me.tUsr.Name = "tUsr"
		Me.tUsr.Size = New System.Drawing.Size(100, 24)
		Me.tUsr.TabIndex = 415
		Me.tUsr.Text = "admin"
		Me.tUsr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'bLogin
		'
		Me.bLogin.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.bLogin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bLogin.Location = New System.Drawing.Point(97, 293)
		Me.bLogin.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.bLogin.Name = "bLogin"
		Me.bLogin.Size = New System.Drawing.Size(100, 42)
		Me.bLogin.TabIndex = 414
		Me.bLogin.Text = "Login"
		Me.bLogin.UseVisualStyleBackColor = True
		'
		'Label1
		'
		Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.ForeColor = System.Drawing.Color.Black
		Me.Label1.Location = New System.Drawing.Point(38, 222)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(57, 17)
		Me.Label1.TabIndex = 417
		Me.Label1.Text = "Username"
		'
		'Label2
		'
		Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.ForeColor = System.Drawing.Color.Black
		Me.Label2.Location = New System.Drawing.Point(38, 259)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(54, 17)
		Me.Label2.TabIndex = 418
		Me.Label2.Text = "Password"
		'
		'lWelcomMsg
		'
		Me.lWelcomMsg.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.lWelcomMsg.AutoSize = True
		Me.lWelcomMsg.BackColor = System.Drawing.Color.Transparent
		Me.lWelcomMsg.ForeColor = System.Drawing.Color.Black
		Me.lWelcomMsg.Location = New System.Drawing.Point(97, 196)
		Me.lWelcomMsg.Name = "lWelcomMsg"
		Me.lWelcomMsg.Size = New System.Drawing.Size(105, 17)
		Me.lWelcomMsg.TabIndex = 419
		Me.lWelcomMsg.Text = "Welcome to System"
		'
		'myPic_Logo
		'
		Me.myPic_Logo.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.myPic_Logo.BackColor = System.Drawing.Color.Transparent
		Me.myPic_Logo.Location = New System.Drawing.Point(83, 64)
		Me.myPic_Logo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.myPic_Logo.Name = "myPic_Logo"
		Me.myPic_Logo.Size = New System.Drawing.Size(125, 125)
		Me.myPic_Logo.TabIndex = 1173
		'
		'login
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 17.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
		Me.ClientSize = New System.Drawing.Size(277, 398)
		Me.Controls.Add(Me.myPic_Logo)
		Me.Controls.Add(Me.lWelcomMsg)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.tPwd)
		Me.Controls.Add(Me.tUsr)
		Me.Controls.Add(Me.bLogin)
		Me.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
		Me.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "login"
		Me.ShowIcon = False
		Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Login to System"
		Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
    Friend WithEvents bLogin As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lWelcomMsg As System.Windows.Forms.Label
    Friend WithEvents myPic_Logo As fn.ctrlPicture
    Public WithEvents tUsr As System.Windows.Forms.TextBox
    Public WithEvents tPwd As System.Windows.Forms.TextBox
End Class
