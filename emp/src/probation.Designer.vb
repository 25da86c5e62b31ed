<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class probation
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(probation))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbSAVE = New System.Windows.Forms.ToolStripButton()
        Me.tEmp = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tRemark = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.bMore_Emp = New System.Windows.Forms.Button()
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.dtpDate = New System.Windows.Forms.DateTimePicker()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.tDays = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tSection = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tDept = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tPosition = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpTo = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.gbApprove = New System.Windows.Forms.GroupBox()
        Me.bApprove = New System.Windows.Forms.Button()
        Me.bMore_Approver = New System.Windows.Forms.Button()
        Me.rdFail = New System.Windows.Forms.RadioButton()
        Me.rdPass = New System.Windows.Forms.RadioButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tApproveResult = New System.Windows.Forms.TextBox()
        Me.tApprover = New System.Windows.Forms.TextBox()
        Me.dtpApprove = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.myAttachFile = New fn.ctrlAttachFile()
        Me.tsbLog = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStrip1.SuspendLayout()
        Me.gbApprove.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSAVE, Me.ToolStripSeparator1, Me.tsbLog})
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'tsbSAVE
        '
        Me.tsbSAVE.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbSAVE, "tsbSAVE")
        Me.tsbSAVE.Name = "tsbSAVE"
        '
        'tEmp
        '
        Me.tEmp.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.tEmp, "tEmp")
        Me.tEmp.Name = "tEmp"
        Me.tEmp.ReadOnly = True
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
        'tDays
        '
        resources.ApplyResources(Me.tDays, "tDays")
        Me.tDays.Name = "tDays"
        Me.tDays.ReadOnly = True
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Name = "Label6"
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
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Name = "Label4"
        '
        'tPosition
        '
        resources.ApplyResources(Me.tPosition, "tPosition")
        Me.tPosition.Name = "tPosition"
        Me.tPosition.ReadOnly = True
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Name = "Label2"
        '
        'dtpTo
        '
        resources.ApplyResources(Me.dtpTo, "dtpTo")
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Value = New Date(2022, 11, 10, 0, 0, 0, 0)
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Name = "Label3"
        '
        'gbApprove
        '
        Me.gbApprove.Controls.Add(Me.bApprove)
        Me.gbApprove.Controls.Add(Me.bMore_Approver)
        Me.gbApprove.Controls.Add(Me.rdFail)
        Me.gbApprove.Controls.Add(Me.rdPass)
        Me.gbApprove.Controls.Add(Me.Label10)
        Me.gbApprove.Controls.Add(Me.Label9)
        Me.gbApprove.Controls.Add(Me.tApproveResult)
        Me.gbApprove.Controls.Add(Me.tApprover)
        Me.gbApprove.Controls.Add(Me.dtpApprove)
        Me.gbApprove.Controls.Add(Me.Label7)
        Me.gbApprove.Controls.Add(Me.Label5)
        resources.ApplyResources(Me.gbApprove, "gbApprove")
        Me.gbApprove.Name = "gbApprove"
        Me.gbApprove.TabStop = False
        '
        'bApprove
        '
        resources.ApplyResources(Me.bApprove, "bApprove")
        Me.bApprove.Name = "bApprove"
        Me.bApprove.UseVisualStyleBackColor = True
        '
        'bMore_Approver
        '
        Me.bMore_Approver.BackColor = System.Drawing.Color.Transparent
        Me.bMore_Approver.BackgroundImage = My.Resources.Resources.more
        resources.ApplyResources(Me.bMore_Approver, "bMore_Approver")
        Me.bMore_Approver.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bMore_Approver.FlatAppearance.BorderSize = 0
        Me.bMore_Approver.Name = "bMore_Approver"
        Me.bMore_Approver.UseVisualStyleBackColor = False
        '
        'rdFail
        '
        resources.ApplyResources(Me.rdFail, "rdFail")
        Me.rdFail.Name = "rdFail"
        Me.rdFail.UseVisualStyleBackColor = True
        '
        'rdPass
        '
        resources.ApplyResources(Me.rdPass, "rdPass")
        Me.rdPass.Checked = True
        Me.rdPass.Name = "rdPass"
        Me.rdPass.TabStop = True
        Me.rdPass.UseVisualStyleBackColor = True
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.Gray
        Me.Label10.Name = "Label10"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.Gray
        Me.Label9.Name = "Label9"
        '
        'tApproveResult
        '
        resources.ApplyResources(Me.tApproveResult, "tApproveResult")
        Me.tApproveResult.Name = "tApproveResult"
        '
        'tApprover
        '
        Me.tApprover.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.tApprover, "tApprover")
        Me.tApprover.Name = "tApprover"
        Me.tApprover.ReadOnly = True
        '
        'dtpApprove
        '
        resources.ApplyResources(Me.dtpApprove, "dtpApprove")
        Me.dtpApprove.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpApprove.Name = "dtpApprove"
        Me.dtpApprove.Value = New Date(2022, 11, 10, 0, 0, 0, 0)
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.Gray
        Me.Label7.Name = "Label7"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Name = "Label5"
        '
        'myAttachFile
        '
        Me.myAttachFile.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.myAttachFile, "myAttachFile")
        Me.myAttachFile.Name = "myAttachFile"
        '
        'tsbLog
        '
        Me.tsbLog.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbLog, "tsbLog")
        Me.tsbLog.Name = "tsbLog"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'probation
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.gbApprove)
        Me.Controls.Add(Me.dtpTo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tSection)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.tDept)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tPosition)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tDays)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.tRemark)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label66)
        Me.Controls.Add(Me.tEmp)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.myAttachFile)
        Me.Controls.Add(Me.Label62)
        Me.Controls.Add(Me.bMore_Emp)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.dtpFrom)
        Me.Controls.Add(Me.Label63)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "probation"
        Me.ShowInTaskbar = False
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.gbApprove.ResumeLayout(False)
        Me.gbApprove.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSAVE As System.Windows.Forms.ToolStripButton
    Friend WithEvents tEmp As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents bMore_Emp As System.Windows.Forms.Button
    Friend WithEvents tRemark As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents myAttachFile As fn.ctrlAttachFile
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tDays As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tSection As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tDept As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tPosition As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents gbApprove As System.Windows.Forms.GroupBox
    Friend WithEvents tApprover As System.Windows.Forms.TextBox
    Friend WithEvents dtpApprove As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tApproveResult As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents rdFail As System.Windows.Forms.RadioButton
    Friend WithEvents rdPass As System.Windows.Forms.RadioButton
    Friend WithEvents bMore_Approver As System.Windows.Forms.Button
    Friend WithEvents bApprove As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbLog As System.Windows.Forms.ToolStripButton
End Class
