<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class payroll_detail_social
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(payroll_detail_social))
        Me.tPeriod = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tName = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tIncome = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CtrlPicture1 = New fn.ctrlPicture()
        Me.tAmt = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'tPeriod
        '
        resources.ApplyResources(Me.tPeriod, "tPeriod")
        Me.tPeriod.Name = "tPeriod"
        Me.tPeriod.ReadOnly = True
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Name = "Label6"
        '
        'tName
        '
        resources.ApplyResources(Me.tName, "tName")
        Me.tName.Name = "tName"
        Me.tName.ReadOnly = True
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.ForeColor = System.Drawing.Color.Gray
        Me.Label15.Name = "Label15"
        '
        'tIncome
        '
        resources.ApplyResources(Me.tIncome, "tIncome")
        Me.tIncome.Name = "tIncome"
        Me.tIncome.ReadOnly = True
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.Gray
        Me.Label7.Name = "Label7"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.Gray
        Me.Label8.Name = "Label8"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label1.Name = "Label1"
        '
        'CtrlPicture1
        '
        Me.CtrlPicture1.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.CtrlPicture1, "CtrlPicture1")
        Me.CtrlPicture1.Name = "CtrlPicture1"
        '
        'tAmt
        '
        Me.tAmt.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.tAmt, "tAmt")
        Me.tAmt.ForeColor = System.Drawing.Color.Green
        Me.tAmt.Name = "tAmt"
        Me.tAmt.ReadOnly = True
        '
        'payroll_detail_social
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.tAmt)
        Me.Controls.Add(Me.CtrlPicture1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.tIncome)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.tPeriod)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.tName)
        Me.Controls.Add(Me.Label15)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "payroll_detail_social"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tPeriod As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents tName As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents tIncome As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents CtrlPicture1 As fn.ctrlPicture
    Friend WithEvents tAmt As TextBox
End Class
