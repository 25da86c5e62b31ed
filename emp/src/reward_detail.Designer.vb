<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class reward_detail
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
        Me.bMoreEmp = New System.Windows.Forms.Button()
        Me.lDate = New System.Windows.Forms.Label()
        Me.dtpDate = New System.Windows.Forms.DateTimePicker()
        Me.lTypes = New System.Windows.Forms.Label()
        Me.tTypes = New System.Windows.Forms.TextBox()
        Me.lSubject = New System.Windows.Forms.Label()
        Me.tSubject = New System.Windows.Forms.TextBox()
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
        Me.Label1.Text = "ผลงานดีเด่น"
        '
        'lName
        '
        Me.lName.AutoSize = True
        Me.lName.ForeColor = System.Drawing.Color.Red
        Me.lName.Location = New System.Drawing.Point(15, 60)
        Me.lName.Name = "lName"
        Me.lName.Size = New System.Drawing.Size(110, 17)
        Me.lName.TabIndex = 2
        Me.lName.Text = "พนักงาน"
        '
        'tName
        '
        Me.tName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tName.ReadOnly = True
        Me.tName.Location = New System.Drawing.Point(130, 57)
        Me.tName.Name = "tName"
        Me.tName.Size = New System.Drawing.Size(260, 20)
        Me.tName.TabIndex = 3
        '
        'bMoreEmp
        '
        Me.bMoreEmp.BackColor = System.Drawing.Color.Transparent
        Me.bMoreEmp.BackgroundImage = My.Resources.Resources.more
        Me.bMoreEmp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bMoreEmp.FlatAppearance.BorderSize = 0
        Me.bMoreEmp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bMoreEmp.Location = New System.Drawing.Point(395, 56)
        Me.bMoreEmp.Name = "bMoreEmp"
        Me.bMoreEmp.Size = New System.Drawing.Size(22, 22)
        Me.bMoreEmp.TabIndex = 4
        '
        'lDate
        '
        Me.lDate.AutoSize = True
        Me.lDate.ForeColor = System.Drawing.Color.Red
        Me.lDate.Location = New System.Drawing.Point(15, 88)
        Me.lDate.Name = "lDate"
        Me.lDate.Size = New System.Drawing.Size(110, 17)
        Me.lDate.TabIndex = 5
        Me.lDate.Text = "วันที่"
        '
        'dtpDate
        '
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpDate.Location = New System.Drawing.Point(130, 85)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(110, 20)
        Me.dtpDate.TabIndex = 6
        '
        'lTypes
        '
        Me.lTypes.AutoSize = True
        Me.lTypes.ForeColor = System.Drawing.Color.Gray
        Me.lTypes.Location = New System.Drawing.Point(15, 116)
        Me.lTypes.Name = "lTypes"
        Me.lTypes.Size = New System.Drawing.Size(110, 17)
        Me.lTypes.TabIndex = 7
        Me.lTypes.Text = "ประเภท"
        '
        'tTypes
        '
        Me.tTypes.Location = New System.Drawing.Point(130, 113)
        Me.tTypes.Name = "tTypes"
        Me.tTypes.Size = New System.Drawing.Size(287, 20)
        Me.tTypes.TabIndex = 8
        '
        'lSubject
        '
        Me.lSubject.AutoSize = True
        Me.lSubject.ForeColor = System.Drawing.Color.Red
        Me.lSubject.Location = New System.Drawing.Point(15, 144)
        Me.lSubject.Name = "lSubject"
        Me.lSubject.Size = New System.Drawing.Size(110, 17)
        Me.lSubject.TabIndex = 9
        Me.lSubject.Text = "ผลงาน"
        '
        'tSubject
        '
        Me.tSubject.Location = New System.Drawing.Point(130, 141)
        Me.tSubject.Name = "tSubject"
        Me.tSubject.Size = New System.Drawing.Size(287, 20)
        Me.tSubject.TabIndex = 10
        '
        'reward_detail
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(440, 180)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lName)
        Me.Controls.Add(Me.tName)
        Me.Controls.Add(Me.bMoreEmp)
        Me.Controls.Add(Me.lDate)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.lTypes)
        Me.Controls.Add(Me.tTypes)
        Me.Controls.Add(Me.lSubject)
        Me.Controls.Add(Me.tSubject)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "reward_detail"
        Me.ShowInTaskbar = False
        Me.Text = "ระบบข้อมูลบุคคล : บันทึกผลงานดีเด่น"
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
    Friend WithEvents bMoreEmp As Button
    Friend WithEvents lDate As Label
    Friend WithEvents dtpDate As DateTimePicker
    Friend WithEvents lTypes As Label
    Friend WithEvents tTypes As TextBox
    Friend WithEvents lSubject As Label
    Friend WithEvents tSubject As TextBox
End Class
