<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class promote_detail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(promote_detail))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbSAVE = New System.Windows.Forms.ToolStripButton()
        Me.tName = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tReason = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.bMoreEmp = New System.Windows.Forms.Button()
        Me.dtpPropose = New System.Windows.Forms.DateTimePicker()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.dtpDate = New System.Windows.Forms.DateTimePicker()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.dtpEffective = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tRemark = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tPositionNew = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tPositionOld = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.bPosition = New System.Windows.Forms.Button()
        Me.bDept = New System.Windows.Forms.Button()
        Me.tDeptOld = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tDeptNew = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tSectionOld = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tSectionNew = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tIncomeOld = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.myAttachFile = New fn.ctrlAttachFile()
        Me.tIncomeNew = New System.Windows.Forms.TextBox()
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
        'tsbSAVE
        '
        Me.tsbSAVE.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbSAVE, "tsbSAVE")
        Me.tsbSAVE.Name = "tsbSAVE"
        '
        'tName
        '
        Me.tName.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.tName, "tName")
        Me.tName.Name = "tName"
        Me.tName.ReadOnly = True
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Name = "Label17"
        '
        'tReason
        '
        resources.ApplyResources(Me.tReason, "tReason")
        Me.tReason.Name = "tReason"
        '
        'Label66
        '
        resources.ApplyResources(Me.Label66, "Label66")
        Me.Label66.ForeColor = System.Drawing.Color.Red
        Me.Label66.Name = "Label66"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Name = "Label1"
        '
        'bMoreEmp
        '
        Me.bMoreEmp.BackColor = System.Drawing.Color.Transparent
        Me.bMoreEmp.BackgroundImage = My.Resources.Resources.more
        resources.ApplyResources(Me.bMoreEmp, "bMoreEmp")
        Me.bMoreEmp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bMoreEmp.FlatAppearance.BorderSize = 0
        Me.bMoreEmp.Name = "bMoreEmp"
        Me.bMoreEmp.UseVisualStyleBackColor = False
        '
        'dtpPropose
        '
        resources.ApplyResources(Me.dtpPropose, "dtpPropose")
        Me.dtpPropose.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpPropose.Name = "dtpPropose"
        Me.dtpPropose.Value = New Date(2022, 11, 10, 0, 0, 0, 0)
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
        'dtpEffective
        '
        resources.ApplyResources(Me.dtpEffective, "dtpEffective")
        Me.dtpEffective.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEffective.Name = "dtpEffective"
        Me.dtpEffective.ShowUpDown = True
        Me.dtpEffective.Value = New Date(2022, 11, 10, 0, 0, 0, 0)
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Name = "Label2"
        '
        'tRemark
        '
        resources.ApplyResources(Me.tRemark, "tRemark")
        Me.tRemark.Name = "tRemark"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Name = "Label3"
        '
        'tPositionNew
        '
        Me.tPositionNew.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.tPositionNew, "tPositionNew")
        Me.tPositionNew.Name = "tPositionNew"
        Me.tPositionNew.ReadOnly = True
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Name = "Label4"
        '
        'tPositionOld
        '
        Me.tPositionOld.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.tPositionOld, "tPositionOld")
        Me.tPositionOld.Name = "tPositionOld"
        Me.tPositionOld.ReadOnly = True
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Name = "Label5"
        '
        'bPosition
        '
        Me.bPosition.BackColor = System.Drawing.Color.Transparent
        Me.bPosition.BackgroundImage = My.Resources.Resources.more
        resources.ApplyResources(Me.bPosition, "bPosition")
        Me.bPosition.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bPosition.FlatAppearance.BorderSize = 0
        Me.bPosition.Name = "bPosition"
        Me.bPosition.UseVisualStyleBackColor = False
        '
        'bDept
        '
        Me.bDept.BackColor = System.Drawing.Color.Transparent
        Me.bDept.BackgroundImage = My.Resources.Resources.more
        resources.ApplyResources(Me.bDept, "bDept")
        Me.bDept.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bDept.FlatAppearance.BorderSize = 0
        Me.bDept.Name = "bDept"
        Me.bDept.UseVisualStyleBackColor = False
        '
        'tDeptOld
        '
        Me.tDeptOld.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.tDeptOld, "tDeptOld")
        Me.tDeptOld.Name = "tDeptOld"
        Me.tDeptOld.ReadOnly = True
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Name = "Label6"
        '
        'tDeptNew
        '
        Me.tDeptNew.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.tDeptNew, "tDeptNew")
        Me.tDeptNew.Name = "tDeptNew"
        Me.tDeptNew.ReadOnly = True
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Name = "Label7"
        '
        'tSectionOld
        '
        Me.tSectionOld.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.tSectionOld, "tSectionOld")
        Me.tSectionOld.Name = "tSectionOld"
        Me.tSectionOld.ReadOnly = True
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.Gray
        Me.Label8.Name = "Label8"
        '
        'tSectionNew
        '
        Me.tSectionNew.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.tSectionNew, "tSectionNew")
        Me.tSectionNew.Name = "tSectionNew"
        Me.tSectionNew.ReadOnly = True
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Name = "Label9"
        '
        'tIncomeOld
        '
        Me.tIncomeOld.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.tIncomeOld, "tIncomeOld")
        Me.tIncomeOld.Name = "tIncomeOld"
        Me.tIncomeOld.ReadOnly = True
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.Gray
        Me.Label10.Name = "Label10"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Name = "Label11"
        '
        'myAttachFile
        '
        Me.myAttachFile.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.myAttachFile, "myAttachFile")
        Me.myAttachFile.Name = "myAttachFile"
        '
        'tIncomeNew
        '
        resources.ApplyResources(Me.tIncomeNew, "tIncomeNew")
        Me.tIncomeNew.Name = "tIncomeNew"
        '
        'promote_detail
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.tIncomeNew)
        Me.Controls.Add(Me.tIncomeOld)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.tSectionOld)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.tSectionNew)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.bDept)
        Me.Controls.Add(Me.tDeptOld)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.tDeptNew)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.bPosition)
        Me.Controls.Add(Me.tPositionOld)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tPositionNew)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tRemark)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dtpEffective)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tReason)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label66)
        Me.Controls.Add(Me.tName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.myAttachFile)
        Me.Controls.Add(Me.Label62)
        Me.Controls.Add(Me.bMoreEmp)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.dtpPropose)
        Me.Controls.Add(Me.Label63)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "promote_detail"
        Me.ShowInTaskbar = False
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSAVE As System.Windows.Forms.ToolStripButton
    Friend WithEvents tName As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents bMoreEmp As System.Windows.Forms.Button
    Friend WithEvents tReason As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents dtpPropose As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents myAttachFile As fn.ctrlAttachFile
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpEffective As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tRemark As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tPositionNew As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tPositionOld As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents bPosition As System.Windows.Forms.Button
    Friend WithEvents bDept As System.Windows.Forms.Button
    Friend WithEvents tDeptOld As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tDeptNew As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tSectionOld As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tSectionNew As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tIncomeOld As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tIncomeNew As System.Windows.Forms.TextBox
End Class
