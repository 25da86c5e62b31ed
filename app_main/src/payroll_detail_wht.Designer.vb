<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class payroll_detail_wht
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(payroll_detail_wht))
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tIncome = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.rdA = New System.Windows.Forms.RadioButton()
        Me.rdB = New System.Windows.Forms.RadioButton()
        Me.rdC = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tAmt = New System.Windows.Forms.TextBox()
        Me.bInfo2 = New System.Windows.Forms.Button()
        Me.bInfo1 = New System.Windows.Forms.Button()
        Me.CtrlPicture1 = New fn.ctrlPicture()
        Me.tPeriod = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.Gray
        Me.Label8.Name = "Label8"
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
        'rdA
        '
        resources.ApplyResources(Me.rdA, "rdA")
        Me.rdA.Name = "rdA"
        Me.rdA.UseVisualStyleBackColor = True
        '
        'rdB
        '
        resources.ApplyResources(Me.rdB, "rdB")
        Me.rdB.Name = "rdB"
        Me.rdB.UseVisualStyleBackColor = True
        '
        'rdC
        '
        resources.ApplyResources(Me.rdC, "rdC")
        Me.rdC.Checked = True
        Me.rdC.Name = "rdC"
        Me.rdC.TabStop = True
        Me.rdC.UseVisualStyleBackColor = True
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Name = "Label2"
        '
        'tAmt
        '
        Me.tAmt.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.tAmt, "tAmt")
        Me.tAmt.ForeColor = System.Drawing.Color.Green
        Me.tAmt.Name = "tAmt"
        Me.tAmt.ReadOnly = True
        '
        'bInfo2
        '
        Me.bInfo2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.bInfo2, "bInfo2")
        Me.bInfo2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bInfo2.FlatAppearance.BorderSize = 0
        Me.bInfo2.Image = Global.app_main.My.Resources.Resources.more
        Me.bInfo2.Name = "bInfo2"
        Me.bInfo2.UseVisualStyleBackColor = False
        '
        'bInfo1
        '
        Me.bInfo1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.bInfo1, "bInfo1")
        Me.bInfo1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bInfo1.FlatAppearance.BorderSize = 0
        Me.bInfo1.Name = "bInfo1"
        Me.bInfo1.UseVisualStyleBackColor = False
        '
        'CtrlPicture1
        '
        Me.CtrlPicture1.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.CtrlPicture1, "CtrlPicture1")
        Me.CtrlPicture1.Name = "CtrlPicture1"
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
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Name = "Label1"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label3.Name = "Label3"
        '
        'payroll_detail_wht
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.CtrlPicture1)
        Me.Controls.Add(Me.tPeriod)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.tName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tAmt)
        Me.Controls.Add(Me.bInfo2)
        Me.Controls.Add(Me.bInfo1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.rdC)
        Me.Controls.Add(Me.rdB)
        Me.Controls.Add(Me.rdA)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.tIncome)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "payroll_detail_wht"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label8 As Label
    Friend WithEvents tIncome As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents rdA As RadioButton
    Friend WithEvents rdB As RadioButton
    Friend WithEvents rdC As RadioButton
    Friend WithEvents Label2 As Label
    Friend WithEvents bInfo1 As Button
    Friend WithEvents bInfo2 As Button
    Friend WithEvents tAmt As TextBox
    Friend WithEvents CtrlPicture1 As fn.ctrlPicture
    Friend WithEvents tPeriod As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents tName As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label3 As Label
End Class
