<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class jobcontract_detail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(jobcontract_detail))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tEmploy = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tRemark = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.dtpDate = New System.Windows.Forms.DateTimePicker()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.tInLocation = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tId = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tEmp = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpTo = New System.Windows.Forms.DateTimePicker()
        Me.cbDateEnd = New System.Windows.Forms.CheckBox()
        Me.tDept = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tSection = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tIncome = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tPosition = New System.Windows.Forms.TextBox()
        Me.bMore_Position = New System.Windows.Forms.Button()
        Me.bMore_Dept = New System.Windows.Forms.Button()
        Me.bMore_Emp = New System.Windows.Forms.Button()
        Me.tsbSAVE = New System.Windows.Forms.ToolStripButton()
        Me.bMore_Employ = New System.Windows.Forms.Button()
        Me.myAttachFile = New fn.ctrlAttachFile()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSAVE})
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'tEmploy
        '
        Me.tEmploy.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.tEmploy, "tEmploy")
        Me.tEmploy.Name = "tEmploy"
        Me.tEmploy.ReadOnly = True
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Name = "Label17"
        '
        'tRemark
        '
        resources.ApplyResources(Me.tRemark, "tRemark")
        Me.tRemark.Name = "tRemark"
        '
        'Label66
        '
        resources.ApplyResources(Me.Label66, "Label66")
        Me.Label66.ForeColor = System.Drawing.Color.Gray
        Me.Label66.Name = "Label66"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Name = "Label1"
        '
        'dtpFrom
        '
        resources.ApplyResources(Me.dtpFrom, "dtpFrom")
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Value = New Date(2022, 11, 10, 0, 0, 0, 0)
        '
        'Label63
        '
        resources.ApplyResources(Me.Label63, "Label63")
        Me.Label63.ForeColor = System.Drawing.Color.Red
        Me.Label63.Name = "Label63"
        '
        'dtpDate
        '
        resources.ApplyResources(Me.dtpDate, "dtpDate")
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Value = New Date(2022, 11, 10, 0, 0, 0, 0)
        '
        'Label62
        '
        resources.ApplyResources(Me.Label62, "Label62")
        Me.Label62.ForeColor = System.Drawing.Color.Gray
        Me.Label62.Name = "Label62"
        '
        'tInLocation
        '
        resources.ApplyResources(Me.tInLocation, "tInLocation")
        Me.tInLocation.Name = "tInLocation"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Name = "Label6"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Name = "Label7"
        '
        'tId
        '
        Me.tId.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.tId, "tId")
        Me.tId.Name = "tId"
        Me.tId.ReadOnly = True
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Name = "Label3"
        '
        'tEmp
        '
        Me.tEmp.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.tEmp, "tEmp")
        Me.tEmp.Name = "tEmp"
        Me.tEmp.ReadOnly = True
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Name = "Label2"
        '
        'dtpTo
        '
        resources.ApplyResources(Me.dtpTo, "dtpTo")
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Value = New Date(2022, 11, 10, 0, 0, 0, 0)
        '
        'cbDateEnd
        '
        resources.ApplyResources(Me.cbDateEnd, "cbDateEnd")
        Me.cbDateEnd.ForeColor = System.Drawing.Color.Red
        Me.cbDateEnd.Name = "cbDateEnd"
        Me.cbDateEnd.UseVisualStyleBackColor = True
        '
        'tDept
        '
        Me.tDept.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.tDept, "tDept")
        Me.tDept.Name = "tDept"
        Me.tDept.ReadOnly = True
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Name = "Label4"
        '
        'tSection
        '
        Me.tSection.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.tSection, "tSection")
        Me.tSection.Name = "tSection"
        Me.tSection.ReadOnly = True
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
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Name = "Label9"
        '
        'tPosition
        '
        Me.tPosition.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.tPosition, "tPosition")
        Me.tPosition.Name = "tPosition"
        Me.tPosition.ReadOnly = True
        '
        'bMore_Position
        '
        Me.bMore_Position.BackColor = System.Drawing.Color.Transparent
        Me.bMore_Position.BackgroundImage = My.Resources.Resources.more
        resources.ApplyResources(Me.bMore_Position, "bMore_Position")
        Me.bMore_Position.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bMore_Position.FlatAppearance.BorderSize = 0
        Me.bMore_Position.Name = "bMore_Position"
        Me.bMore_Position.UseVisualStyleBackColor = False
        '
        'bMore_Dept
        '
        Me.bMore_Dept.BackColor = System.Drawing.Color.Transparent
        Me.bMore_Dept.BackgroundImage = My.Resources.Resources.more
        resources.ApplyResources(Me.bMore_Dept, "bMore_Dept")
        Me.bMore_Dept.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bMore_Dept.FlatAppearance.BorderSize = 0
        Me.bMore_Dept.Name = "bMore_Dept"
        Me.bMore_Dept.UseVisualStyleBackColor = False
        '
        'bMore_Emp
        '
        Me.bMore_Emp.BackColor = System.Drawing.Color.Transparent
        Me.bMore_Emp.BackgroundImage = My.Resources.Resources.more
        resources.ApplyResources(Me.bMore_Emp, "bMore_Emp")
        Me.bMore_Emp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bMore_Emp.FlatAppearance.BorderSize = 0
        Me.bMore_Emp.Name = "bMore_Emp"
        Me.bMore_Emp.UseVisualStyleBackColor = False
        '
        'tsbSAVE
        '
        Me.tsbSAVE.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbSAVE, "tsbSAVE")
        Me.tsbSAVE.Name = "tsbSAVE"
        '
        'bMore_Employ
        '
        Me.bMore_Employ.BackColor = System.Drawing.Color.Transparent
        Me.bMore_Employ.BackgroundImage = My.Resources.Resources.more
        resources.ApplyResources(Me.bMore_Employ, "bMore_Employ")
        Me.bMore_Employ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bMore_Employ.FlatAppearance.BorderSize = 0
        Me.bMore_Employ.Name = "bMore_Employ"
        Me.bMore_Employ.UseVisualStyleBackColor = False
        '
        'myAttachFile
        '
        Me.myAttachFile.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.myAttachFile, "myAttachFile")
        Me.myAttachFile.Name = "myAttachFile"
        '
        'jobcontract_detail
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.tPosition)
        Me.Controls.Add(Me.bMore_Position)
        Me.Controls.Add(Me.tIncome)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.tSection)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.tDept)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.bMore_Dept)
        Me.Controls.Add(Me.cbDateEnd)
        Me.Controls.Add(Me.dtpTo)
        Me.Controls.Add(Me.tEmp)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.bMore_Emp)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tId)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.tInLocation)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.tRemark)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label66)
        Me.Controls.Add(Me.tEmploy)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.myAttachFile)
        Me.Controls.Add(Me.Label62)
        Me.Controls.Add(Me.bMore_Employ)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.dtpFrom)
        Me.Controls.Add(Me.Label63)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "jobcontract_detail"
        Me.ShowInTaskbar = False
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSAVE As System.Windows.Forms.ToolStripButton
    Friend WithEvents tEmploy As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents bMore_Employ As System.Windows.Forms.Button
    Friend WithEvents tRemark As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents myAttachFile As fn.ctrlAttachFile
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tInLocation As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tId As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tEmp As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bMore_Emp As System.Windows.Forms.Button
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents cbDateEnd As System.Windows.Forms.CheckBox
    Friend WithEvents tDept As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents bMore_Dept As System.Windows.Forms.Button
    Friend WithEvents tSection As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tIncome As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tPosition As System.Windows.Forms.TextBox
    Friend WithEvents bMore_Position As System.Windows.Forms.Button

End Class
