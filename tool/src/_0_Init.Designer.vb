<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class _0_Init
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tUsr = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tPwd = New System.Windows.Forms.TextBox()
        Me.bLogin = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.bDbConfig = New System.Windows.Forms.Button()
        Me.bToolAdmin = New System.Windows.Forms.Button()
        Me.bSelectCustomer = New System.Windows.Forms.Button()
        Me.bSelectEmp = New System.Windows.Forms.Button()
        Me.bSelectForbill = New System.Windows.Forms.Button()
        Me.bSelectIv = New System.Windows.Forms.Button()
        Me.bSelectQt = New System.Windows.Forms.Button()
        Me.bSelectReceipt = New System.Windows.Forms.Button()
        Me.cbInvoice = New System.Windows.Forms.CheckBox()
        Me.tResult = New System.Windows.Forms.TextBox()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.Text = "Username"
        Me.Label1.Name = "Label1"
        '
        'tUsr
        '
        Me.tUsr.Location = New System.Drawing.Point(90, 12)
        Me.tUsr.Size = New System.Drawing.Size(150, 20)
        Me.tUsr.TabIndex = 0
        Me.tUsr.Name = "tUsr"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 41)
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.Text = "Password"
        Me.Label2.Name = "Label2"
        '
        'tPwd
        '
        Me.tPwd.Location = New System.Drawing.Point(90, 38)
        Me.tPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tPwd.Size = New System.Drawing.Size(150, 20)
        Me.tPwd.TabIndex = 1
        Me.tPwd.Name = "tPwd"
        '
        'bLogin
        '
        Me.bLogin.Location = New System.Drawing.Point(250, 36)
        Me.bLogin.Size = New System.Drawing.Size(80, 23)
        Me.bLogin.TabIndex = 2
        Me.bLogin.Text = "Sign in"
        Me.bLogin.UseVisualStyleBackColor = True
        Me.bLogin.Name = "bLogin"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.bDbConfig)
        Me.Panel1.Controls.Add(Me.bToolAdmin)
        Me.Panel1.Controls.Add(Me.bSelectCustomer)
        Me.Panel1.Controls.Add(Me.bSelectEmp)
        Me.Panel1.Controls.Add(Me.bSelectForbill)
        Me.Panel1.Controls.Add(Me.bSelectIv)
        Me.Panel1.Controls.Add(Me.bSelectQt)
        Me.Panel1.Controls.Add(Me.bSelectReceipt)
        Me.Panel1.Controls.Add(Me.cbInvoice)
        Me.Panel1.Controls.Add(Me.tResult)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(12, 70)
        Me.Panel1.Size = New System.Drawing.Size(400, 290)
        Me.Panel1.TabIndex = 3
        Me.Panel1.Name = "Panel1"
        '
        'bDbConfig
        '
        Me.bDbConfig.Location = New System.Drawing.Point(8, 8)
        Me.bDbConfig.Size = New System.Drawing.Size(184, 25)
        Me.bDbConfig.TabIndex = 0
        Me.bDbConfig.Text = "Server settings"
        Me.bDbConfig.UseVisualStyleBackColor = True
        Me.bDbConfig.Name = "bDbConfig"
        '
        'bToolAdmin
        '
        Me.bToolAdmin.Location = New System.Drawing.Point(202, 8)
        Me.bToolAdmin.Size = New System.Drawing.Size(184, 25)
        Me.bToolAdmin.TabIndex = 1
        Me.bToolAdmin.Text = "SQL console"
        Me.bToolAdmin.UseVisualStyleBackColor = True
        Me.bToolAdmin.Name = "bToolAdmin"
        '
        'bSelectCustomer
        '
        Me.bSelectCustomer.Location = New System.Drawing.Point(8, 38)
        Me.bSelectCustomer.Size = New System.Drawing.Size(184, 25)
        Me.bSelectCustomer.TabIndex = 2
        Me.bSelectCustomer.Text = "Pick customer"
        Me.bSelectCustomer.UseVisualStyleBackColor = True
        Me.bSelectCustomer.Name = "bSelectCustomer"
        '
        'bSelectEmp
        '
        Me.bSelectEmp.Location = New System.Drawing.Point(202, 38)
        Me.bSelectEmp.Size = New System.Drawing.Size(184, 25)
        Me.bSelectEmp.TabIndex = 3
        Me.bSelectEmp.Text = "Pick employee"
        Me.bSelectEmp.UseVisualStyleBackColor = True
        Me.bSelectEmp.Name = "bSelectEmp"
        '
        'bSelectForbill
        '
        Me.bSelectForbill.Location = New System.Drawing.Point(8, 68)
        Me.bSelectForbill.Size = New System.Drawing.Size(184, 25)
        Me.bSelectForbill.TabIndex = 4
        Me.bSelectForbill.Text = "Pick for billing note"
        Me.bSelectForbill.UseVisualStyleBackColor = True
        Me.bSelectForbill.Name = "bSelectForbill"
        '
        'bSelectIv
        '
        Me.bSelectIv.Location = New System.Drawing.Point(202, 68)
        Me.bSelectIv.Size = New System.Drawing.Size(184, 25)
        Me.bSelectIv.TabIndex = 5
        Me.bSelectIv.Text = "Pick invoice"
        Me.bSelectIv.UseVisualStyleBackColor = True
        Me.bSelectIv.Name = "bSelectIv"
        '
        'bSelectQt
        '
        Me.bSelectQt.Location = New System.Drawing.Point(8, 98)
        Me.bSelectQt.Size = New System.Drawing.Size(184, 25)
        Me.bSelectQt.TabIndex = 6
        Me.bSelectQt.Text = "Pick quotation"
        Me.bSelectQt.UseVisualStyleBackColor = True
        Me.bSelectQt.Name = "bSelectQt"
        '
        'bSelectReceipt
        '
        Me.bSelectReceipt.Location = New System.Drawing.Point(202, 98)
        Me.bSelectReceipt.Size = New System.Drawing.Size(184, 25)
        Me.bSelectReceipt.TabIndex = 7
        Me.bSelectReceipt.Text = "Pick for receipt"
        Me.bSelectReceipt.UseVisualStyleBackColor = True
        Me.bSelectReceipt.Name = "bSelectReceipt"
        '
        'cbInvoice
        '
        Me.cbInvoice.AutoSize = True
        Me.cbInvoice.Location = New System.Drawing.Point(8, 130)
        Me.cbInvoice.Size = New System.Drawing.Size(200, 17)
        Me.cbInvoice.TabIndex = 8
        Me.cbInvoice.Text = "Receipt for invoices (not billing notes)"
        Me.cbInvoice.Name = "cbInvoice"
        '
        'tResult
        '
        Me.tResult.Location = New System.Drawing.Point(8, 156)
        Me.tResult.Multiline = True
        Me.tResult.ReadOnly = True
        Me.tResult.Size = New System.Drawing.Size(378, 120)
        Me.tResult.TabIndex = 9
        Me.tResult.Name = "tResult"
        '
        '_0_Init
        '
        Me.AcceptButton = Me.bLogin
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(424, 372)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Enterprise tool"
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tUsr)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tPwd)
        Me.Controls.Add(Me.bLogin)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "_0_Init"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents tUsr As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents tPwd As TextBox
    Friend WithEvents bLogin As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents bDbConfig As Button
    Friend WithEvents bToolAdmin As Button
    Friend WithEvents bSelectCustomer As Button
    Friend WithEvents bSelectEmp As Button
    Friend WithEvents bSelectForbill As Button
    Friend WithEvents bSelectIv As Button
    Friend WithEvents bSelectQt As Button
    Friend WithEvents bSelectReceipt As Button
    Friend WithEvents cbInvoice As CheckBox
    Friend WithEvents tResult As TextBox
End Class
