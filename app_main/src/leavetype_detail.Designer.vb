<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class leavetype_detail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(leavetype_detail))
        Me.bSave = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tName = New System.Windows.Forms.TextBox()
        Me.tRemark = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.nDays = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbIsMoney = New System.Windows.Forms.CheckBox()
        CType(Me.nDays, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bSave
        '
        resources.ApplyResources(Me.bSave, "bSave")
        Me.bSave.Name = "bSave"
        Me.bSave.UseVisualStyleBackColor = True
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Name = "Label11"
        '
        'tName
        '
        resources.ApplyResources(Me.tName, "tName")
        Me.tName.Name = "tName"
        '
        'tRemark
        '
        resources.ApplyResources(Me.tRemark, "tRemark")
        Me.tRemark.Name = "tRemark"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.ForeColor = System.Drawing.Color.Gray
        Me.Label25.Name = "Label25"
        '
        'nDays
        '
        resources.ApplyResources(Me.nDays, "nDays")
        Me.nDays.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nDays.Name = "nDays"
        Me.nDays.Value = New Decimal(New Integer() {7, 0, 0, 0})
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Name = "Label1"
        '
        'cbIsMoney
        '
        resources.ApplyResources(Me.cbIsMoney, "cbIsMoney")
        Me.cbIsMoney.Checked = True
        Me.cbIsMoney.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbIsMoney.Name = "cbIsMoney"
        Me.cbIsMoney.UseVisualStyleBackColor = True
        '
        'leavetype_detail
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cbIsMoney)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.nDays)
        Me.Controls.Add(Me.tRemark)
        Me.Controls.Add(Me.bSave)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.tName)
        Me.Controls.Add(Me.Label11)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "leavetype_detail"
        CType(Me.nDays, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents bSave As Button
    Friend WithEvents Label11 As Label
    Friend WithEvents tName As TextBox
    Friend WithEvents tRemark As TextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents nDays As NumericUpDown
    Friend WithEvents Label1 As Label
    Friend WithEvents cbIsMoney As CheckBox
End Class
