<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class health_detail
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
        Me.lFrom = New System.Windows.Forms.Label()
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.lTo = New System.Windows.Forms.Label()
        Me.dtpTo = New System.Windows.Forms.DateTimePicker()
        Me.lSubject = New System.Windows.Forms.Label()
        Me.tSubject = New System.Windows.Forms.TextBox()
        Me.lLocation = New System.Windows.Forms.Label()
        Me.tLocation = New System.Windows.Forms.TextBox()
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
        Me.Label1.Text = "ประวัติสุขภาพ"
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
        'lFrom
        '
        Me.lFrom.AutoSize = True
        Me.lFrom.ForeColor = System.Drawing.Color.Red
        Me.lFrom.Location = New System.Drawing.Point(15, 88)
        Me.lFrom.Name = "lFrom"
        Me.lFrom.Size = New System.Drawing.Size(110, 17)
        Me.lFrom.TabIndex = 5
        Me.lFrom.Text = "จากวันที่"
        '
        'dtpFrom
        '
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFrom.CustomFormat = "dd/MM/yyyy"
        Me.dtpFrom.Location = New System.Drawing.Point(130, 85)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(110, 20)
        Me.dtpFrom.TabIndex = 6
        '
        'lTo
        '
        Me.lTo.AutoSize = True
        Me.lTo.ForeColor = System.Drawing.Color.Red
        Me.lTo.Location = New System.Drawing.Point(250, 88)
        Me.lTo.Name = "lTo"
        Me.lTo.Size = New System.Drawing.Size(40, 17)
        Me.lTo.TabIndex = 7
        Me.lTo.Text = "ถึง"
        '
        'dtpTo
        '
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTo.CustomFormat = "dd/MM/yyyy"
        Me.dtpTo.Location = New System.Drawing.Point(295, 85)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(122, 20)
        Me.dtpTo.TabIndex = 8
        '
        'lSubject
        '
        Me.lSubject.AutoSize = True
        Me.lSubject.ForeColor = System.Drawing.Color.Red
        Me.lSubject.Location = New System.Drawing.Point(15, 116)
        Me.lSubject.Name = "lSubject"
        Me.lSubject.Size = New System.Drawing.Size(110, 17)
        Me.lSubject.TabIndex = 9
        Me.lSubject.Text = "อาการ"
        '
        'tSubject
        '
        Me.tSubject.Location = New System.Drawing.Point(130, 113)
        Me.tSubject.Name = "tSubject"
        Me.tSubject.Size = New System.Drawing.Size(287, 20)
        Me.tSubject.TabIndex = 10
        '
        'lLocation
        '
        Me.lLocation.AutoSize = True
        Me.lLocation.ForeColor = System.Drawing.Color.Gray
        Me.lLocation.Location = New System.Drawing.Point(15, 144)
        Me.lLocation.Name = "lLocation"
        Me.lLocation.Size = New System.Drawing.Size(110, 17)
        Me.lLocation.TabIndex = 11
        Me.lLocation.Text = "สถานพยาบาล"
        '
        'tLocation
        '
        Me.tLocation.Location = New System.Drawing.Point(130, 141)
        Me.tLocation.Name = "tLocation"
        Me.tLocation.Size = New System.Drawing.Size(287, 20)
        Me.tLocation.TabIndex = 12
        '
        'lRemark
        '
        Me.lRemark.AutoSize = True
        Me.lRemark.ForeColor = System.Drawing.Color.Gray
        Me.lRemark.Location = New System.Drawing.Point(15, 172)
        Me.lRemark.Name = "lRemark"
        Me.lRemark.Size = New System.Drawing.Size(110, 17)
        Me.lRemark.TabIndex = 13
        Me.lRemark.Text = "หมายเหตุ"
        '
        'tRemark
        '
        Me.tRemark.Multiline = True
        Me.tRemark.Location = New System.Drawing.Point(130, 169)
        Me.tRemark.Name = "tRemark"
        Me.tRemark.Size = New System.Drawing.Size(287, 60)
        Me.tRemark.TabIndex = 14
        '
        'health_detail
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(440, 245)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lName)
        Me.Controls.Add(Me.tName)
        Me.Controls.Add(Me.bMoreEmp)
        Me.Controls.Add(Me.lFrom)
        Me.Controls.Add(Me.dtpFrom)
        Me.Controls.Add(Me.lTo)
        Me.Controls.Add(Me.dtpTo)
        Me.Controls.Add(Me.lSubject)
        Me.Controls.Add(Me.tSubject)
        Me.Controls.Add(Me.lLocation)
        Me.Controls.Add(Me.tLocation)
        Me.Controls.Add(Me.lRemark)
        Me.Controls.Add(Me.tRemark)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "health_detail"
        Me.ShowInTaskbar = False
        Me.Text = "ระบบข้อมูลบุคคล : บันทึกประวัติสุขภาพ"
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
    Friend WithEvents lFrom As Label
    Friend WithEvents dtpFrom As DateTimePicker
    Friend WithEvents lTo As Label
    Friend WithEvents dtpTo As DateTimePicker
    Friend WithEvents lSubject As Label
    Friend WithEvents tSubject As TextBox
    Friend WithEvents lLocation As Label
    Friend WithEvents tLocation As TextBox
    Friend WithEvents lRemark As Label
    Friend WithEvents tRemark As TextBox
End Class
