<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dbconfig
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dbconfig))
        Me.tPassword = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tServer = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tDatabase = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tUser = New System.Windows.Forms.TextBox()
        Me.bSave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'tPassword
        '
        resources.ApplyResources(Me.tPassword, "tPassword")
        Me.tPassword.Name = "tPassword"
        Me.tPassword.ReadOnly = True
        Me.tPassword.UseSystemPasswordChar = True
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.Gray
        Me.Label7.Name = "Label7"
        '
        'tServer
        '
        resources.ApplyResources(Me.tServer, "tServer")
        Me.tServer.Name = "tServer"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Name = "Label2"
        '
        'tDatabase
        '
        resources.ApplyResources(Me.tDatabase, "tDatabase")
        Me.tDatabase.Name = "tDatabase"
        Me.tDatabase.ReadOnly = True
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Name = "Label3"
        '
        'tUser
        '
        resources.ApplyResources(Me.tUser, "tUser")
        Me.tUser.Name = "tUser"
        Me.tUser.ReadOnly = True
        '
        'bSave
        '
        resources.ApplyResources(Me.bSave, "bSave")
        Me.bSave.Name = "bSave"
        Me.bSave.UseVisualStyleBackColor = True
        '
        'dbconfig
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.bSave)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tUser)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tDatabase)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tServer)
        Me.Controls.Add(Me.tPassword)
        Me.Controls.Add(Me.Label7)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "dbconfig"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tPassword As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents tServer As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents tDatabase As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents tUser As TextBox
    Friend WithEvents bSave As Button
End Class
