<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ask_NewEmp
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Ask_NewEmp))
        Me.bSubmit = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tLastNameTH = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.tFirstNameEN = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.tFirstNameTH = New System.Windows.Forms.TextBox()
        Me.tLastNameEN = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'bSubmit
        '
        resources.ApplyResources(Me.bSubmit, "bSubmit")
        Me.bSubmit.Name = "bSubmit"
        Me.bSubmit.UseVisualStyleBackColor = True
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.Gray
        Me.Label14.Name = "Label14"
        '
        'tLastNameTH
        '
        resources.ApplyResources(Me.tLastNameTH, "tLastNameTH")
        Me.tLastNameTH.Name = "tLastNameTH"
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.ForeColor = System.Drawing.Color.Gray
        Me.Label37.Name = "Label37"
        '
        'tFirstNameEN
        '
        resources.ApplyResources(Me.tFirstNameEN, "tFirstNameEN")
        Me.tFirstNameEN.BackColor = System.Drawing.SystemColors.Window
        Me.tFirstNameEN.Name = "tFirstNameEN"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Name = "Label12"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.ForeColor = System.Drawing.Color.Red
        Me.Label21.Name = "Label21"
        '
        'tFirstNameTH
        '
        resources.ApplyResources(Me.tFirstNameTH, "tFirstNameTH")
        Me.tFirstNameTH.Name = "tFirstNameTH"
        '
        'tLastNameEN
        '
        resources.ApplyResources(Me.tLastNameEN, "tLastNameEN")
        Me.tLastNameEN.BackColor = System.Drawing.SystemColors.Window
        Me.tLastNameEN.Name = "tLastNameEN"
        '
        'Ask_NewEmp
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.tLastNameTH)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.tFirstNameEN)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.tFirstNameTH)
        Me.Controls.Add(Me.tLastNameEN)
        Me.Controls.Add(Me.bSubmit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Ask_NewEmp"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bSubmit As Button
    Friend WithEvents Label14 As Label
    Friend WithEvents tLastNameTH As TextBox
    Friend WithEvents Label37 As Label
    Friend WithEvents tFirstNameEN As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents tFirstNameTH As TextBox
    Friend WithEvents tLastNameEN As TextBox
End Class
