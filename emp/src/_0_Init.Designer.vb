<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class _0_Init
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tUsr = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tPwd = New System.Windows.Forms.TextBox()
        Me.bLogin = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Username"
        '
        'tUsr
        '
        Me.tUsr.Location = New System.Drawing.Point(90, 12)
        Me.tUsr.Name = "tUsr"
        Me.tUsr.Size = New System.Drawing.Size(150, 20)
        Me.tUsr.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Password"
        '
        'tPwd
        '
        Me.tPwd.Location = New System.Drawing.Point(90, 38)
        Me.tPwd.Name = "tPwd"
        Me.tPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tPwd.Size = New System.Drawing.Size(150, 20)
        Me.tPwd.TabIndex = 1
        '
        'bLogin
        '
        Me.bLogin.Location = New System.Drawing.Point(250, 36)
        Me.bLogin.Name = "bLogin"
        Me.bLogin.Size = New System.Drawing.Size(80, 23)
        Me.bLogin.TabIndex = 2
        Me.bLogin.Text = "Sign in"
        '
        '_0_Init
        '
        Me.AcceptButton = Me.bLogin
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(344, 72)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tUsr)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tPwd)
        Me.Controls.Add(Me.bLogin)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "_0_Init"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Employee"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tUsr As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tPwd As System.Windows.Forms.TextBox
    Friend WithEvents bLogin As System.Windows.Forms.Button
End Class
