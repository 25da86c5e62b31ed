<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class loandef_detail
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbSAVE = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lName = New System.Windows.Forms.Label()
        Me.tName = New System.Windows.Forms.TextBox()
        Me.lFrom = New System.Windows.Forms.Label()
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.cbDateTo = New System.Windows.Forms.CheckBox()
        Me.dtpTo = New System.Windows.Forms.DateTimePicker()
        Me.lAmtMax = New System.Windows.Forms.Label()
        Me.tAmtMax = New System.Windows.Forms.TextBox()
        Me.lInterest = New System.Windows.Forms.Label()
        Me.tInterest = New System.Windows.Forms.TextBox()
        Me.lRemark = New System.Windows.Forms.Label()
        Me.tRemark = New System.Windows.Forms.TextBox()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSAVE})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(440, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'tsbSAVE
        '
        Me.tsbSAVE.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbSAVE.Name = "tsbSAVE"
        Me.tsbSAVE.Text = "บันทึก"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(15, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(300, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "สวัสดิการเงินกู้"
        '
        'lName
        '
        Me.lName.AutoSize = True
        Me.lName.ForeColor = System.Drawing.Color.Red
        Me.lName.Location = New System.Drawing.Point(15, 60)
        Me.lName.Name = "lName"
        Me.lName.Size = New System.Drawing.Size(110, 17)
        Me.lName.TabIndex = 2
        Me.lName.Text = "ชื่อสวัสดิการเงินกู้"
        '
        'tName
        '
        Me.tName.Location = New System.Drawing.Point(130, 57)
        Me.tName.Name = "tName"
        Me.tName.Size = New System.Drawing.Size(287, 20)
        Me.tName.TabIndex = 3
        '
        'lFrom
        '
        Me.lFrom.AutoSize = True
        Me.lFrom.ForeColor = System.Drawing.Color.Red
        Me.lFrom.Location = New System.Drawing.Point(15, 88)
        Me.lFrom.Name = "lFrom"
        Me.lFrom.Size = New System.Drawing.Size(110, 17)
        Me.lFrom.TabIndex = 4
        Me.lFrom.Text = "วันที่เริ่มต้น"
        '
        'dtpFrom
        '
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFrom.CustomFormat = "dd/MM/yyyy"
        Me.dtpFrom.Location = New System.Drawing.Point(130, 85)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(110, 20)
        Me.dtpFrom.TabIndex = 5
        '
        'cbDateTo
        '
        Me.cbDateTo.AutoSize = True
        Me.cbDateTo.ForeColor = System.Drawing.Color.Red
        Me.cbDateTo.Location = New System.Drawing.Point(250, 87)
        Me.cbDateTo.Name = "cbDateTo"
        Me.cbDateTo.Size = New System.Drawing.Size(60, 17)
        Me.cbDateTo.TabIndex = 6
        Me.cbDateTo.Text = "ถึง"
        '
        'dtpTo
        '
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTo.CustomFormat = "dd/MM/yyyy"
        Me.dtpTo.Location = New System.Drawing.Point(315, 85)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(102, 20)
        Me.dtpTo.TabIndex = 7
        '
        'lAmtMax
        '
        Me.lAmtMax.AutoSize = True
        Me.lAmtMax.ForeColor = System.Drawing.Color.Red
        Me.lAmtMax.Location = New System.Drawing.Point(15, 116)
        Me.lAmtMax.Name = "lAmtMax"
        Me.lAmtMax.Size = New System.Drawing.Size(110, 17)
        Me.lAmtMax.TabIndex = 8
        Me.lAmtMax.Text = "วงเงินสูงสุด"
        '
        'tAmtMax
        '
        Me.tAmtMax.Location = New System.Drawing.Point(130, 113)
        Me.tAmtMax.Name = "tAmtMax"
        Me.tAmtMax.Size = New System.Drawing.Size(110, 20)
        Me.tAmtMax.TabIndex = 9
        '
        'lInterest
        '
        Me.lInterest.AutoSize = True
        Me.lInterest.ForeColor = System.Drawing.Color.Red
        Me.lInterest.Location = New System.Drawing.Point(250, 116)
        Me.lInterest.Name = "lInterest"
        Me.lInterest.Size = New System.Drawing.Size(60, 17)
        Me.lInterest.TabIndex = 10
        Me.lInterest.Text = "ดอกเบี้ย%"
        '
        'tInterest
        '
        Me.tInterest.Location = New System.Drawing.Point(315, 113)
        Me.tInterest.Name = "tInterest"
        Me.tInterest.Size = New System.Drawing.Size(102, 20)
        Me.tInterest.TabIndex = 11
        '
        'lRemark
        '
        Me.lRemark.AutoSize = True
        Me.lRemark.ForeColor = System.Drawing.Color.Gray
        Me.lRemark.Location = New System.Drawing.Point(15, 144)
        Me.lRemark.Name = "lRemark"
        Me.lRemark.Size = New System.Drawing.Size(110, 17)
        Me.lRemark.TabIndex = 12
        Me.lRemark.Text = "หมายเหตุ"
        '
        'tRemark
        '
        Me.tRemark.Multiline = True
        Me.tRemark.Location = New System.Drawing.Point(130, 141)
        Me.tRemark.Name = "tRemark"
        Me.tRemark.Size = New System.Drawing.Size(287, 88)
        Me.tRemark.TabIndex = 13
        '
        'loandef_detail
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(440, 245)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lName)
        Me.Controls.Add(Me.tName)
        Me.Controls.Add(Me.lFrom)
        Me.Controls.Add(Me.dtpFrom)
        Me.Controls.Add(Me.cbDateTo)
        Me.Controls.Add(Me.dtpTo)
        Me.Controls.Add(Me.lAmtMax)
        Me.Controls.Add(Me.tAmtMax)
        Me.Controls.Add(Me.lInterest)
        Me.Controls.Add(Me.tInterest)
        Me.Controls.Add(Me.lRemark)
        Me.Controls.Add(Me.tRemark)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "loandef_detail"
        Me.ShowInTaskbar = False
        Me.Text = "บันทึกสวัสดิการเงินกู้"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents tsbSAVE As ToolStripButton
    Friend WithEvents Label1 As Label
    Friend WithEvents lName As Label
    Friend WithEvents tName As TextBox
    Friend WithEvents lFrom As Label
    Friend WithEvents dtpFrom As DateTimePicker
    Friend WithEvents cbDateTo As CheckBox
    Friend WithEvents dtpTo As DateTimePicker
    Friend WithEvents lAmtMax As Label
    Friend WithEvents tAmtMax As TextBox
    Friend WithEvents lInterest As Label
    Friend WithEvents tInterest As TextBox
    Friend WithEvents lRemark As Label
    Friend WithEvents tRemark As TextBox
End Class
