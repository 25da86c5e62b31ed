<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class leave_detail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(leave_detail))
        Me.bSave = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tName = New System.Windows.Forms.TextBox()
        Me.tRemark = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tLvType = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtpTo = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.myPic1 = New fn.ctrlPicture()
        Me.cbAutoApprove = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tDayUsed = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tDayAvai = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tId = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tStatus = New System.Windows.Forms.TextBox()
        Me.CtrlAttachFile1 = New fn.ctrlAttachFile()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.bMoreLvType = New System.Windows.Forms.Button()
        Me.bMoreEmp = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.bMoreApprover = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tReqDate = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tReqBy = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tApproveDate = New System.Windows.Forms.TextBox()
        Me.rdDisappr = New System.Windows.Forms.RadioButton()
        Me.rdAppr = New System.Windows.Forms.RadioButton()
        Me.bAppr = New System.Windows.Forms.Button()
        Me.tApproveBy = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tApproveComment = New System.Windows.Forms.TextBox()
        Me.bInfo1 = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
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
        Me.tName.ReadOnly = True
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
        'dtpFrom
        '
        resources.ApplyResources(Me.dtpFrom, "dtpFrom")
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.ShowUpDown = True
        Me.dtpFrom.Value = New Date(2022, 8, 14, 8, 0, 0, 0)
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Name = "Label2"
        '
        'tLvType
        '
        resources.ApplyResources(Me.tLvType, "tLvType")
        Me.tLvType.Name = "tLvType"
        Me.tLvType.ReadOnly = True
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Name = "Label3"
        '
        'dtpTo
        '
        resources.ApplyResources(Me.dtpTo, "dtpTo")
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.ShowUpDown = True
        Me.dtpTo.Value = New Date(2022, 8, 14, 17, 0, 0, 0)
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Name = "Label1"
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.bInfo1)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.myPic1)
        Me.TabPage1.Controls.Add(Me.cbAutoApprove)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.tDayUsed)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.tDayAvai)
        Me.TabPage1.Controls.Add(Me.bSave)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.tId)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.tStatus)
        Me.TabPage1.Controls.Add(Me.CtrlAttachFile1)
        Me.TabPage1.Controls.Add(Me.Label33)
        Me.TabPage1.Controls.Add(Me.tName)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.dtpTo)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.bMoreLvType)
        Me.TabPage1.Controls.Add(Me.tRemark)
        Me.TabPage1.Controls.Add(Me.tLvType)
        Me.TabPage1.Controls.Add(Me.bMoreEmp)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.dtpFrom)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.Image = My.Resources.Resources.more
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'myPic1
        '
        Me.myPic1.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.myPic1, "myPic1")
        Me.myPic1.Name = "myPic1"
        '
        'cbAutoApprove
        '
        resources.ApplyResources(Me.cbAutoApprove, "cbAutoApprove")
        Me.cbAutoApprove.Checked = True
        Me.cbAutoApprove.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbAutoApprove.Name = "cbAutoApprove"
        Me.cbAutoApprove.UseVisualStyleBackColor = True
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.ForeColor = System.Drawing.Color.Gray
        Me.Label15.Name = "Label15"
        '
        'tDayUsed
        '
        resources.ApplyResources(Me.tDayUsed, "tDayUsed")
        Me.tDayUsed.Name = "tDayUsed"
        Me.tDayUsed.ReadOnly = True
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.Gray
        Me.Label14.Name = "Label14"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.Gray
        Me.Label9.Name = "Label9"
        '
        'tDayAvai
        '
        resources.ApplyResources(Me.tDayAvai, "tDayAvai")
        Me.tDayAvai.Name = "tDayAvai"
        Me.tDayAvai.ReadOnly = True
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Name = "Label5"
        '
        'tId
        '
        resources.ApplyResources(Me.tId, "tId")
        Me.tId.Name = "tId"
        Me.tId.ReadOnly = True
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Name = "Label4"
        '
        'tStatus
        '
        resources.ApplyResources(Me.tStatus, "tStatus")
        Me.tStatus.Name = "tStatus"
        Me.tStatus.ReadOnly = True
        '
        'CtrlAttachFile1
        '
        Me.CtrlAttachFile1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.CtrlAttachFile1, "CtrlAttachFile1")
        Me.CtrlAttachFile1.Name = "CtrlAttachFile1"
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.ForeColor = System.Drawing.Color.Gray
        Me.Label33.Name = "Label33"
        '
        'bMoreLvType
        '
        Me.bMoreLvType.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.bMoreLvType, "bMoreLvType")
        Me.bMoreLvType.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bMoreLvType.FlatAppearance.BorderSize = 0
        Me.bMoreLvType.Image = My.Resources.Resources.more
        Me.bMoreLvType.Name = "bMoreLvType"
        Me.bMoreLvType.UseVisualStyleBackColor = False
        '
        'bMoreEmp
        '
        Me.bMoreEmp.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.bMoreEmp, "bMoreEmp")
        Me.bMoreEmp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bMoreEmp.FlatAppearance.BorderSize = 0
        Me.bMoreEmp.Image = My.Resources.Resources.more
        Me.bMoreEmp.Name = "bMoreEmp"
        Me.bMoreEmp.UseVisualStyleBackColor = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.bMoreApprover)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.tReqDate)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.tReqBy)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.tApproveDate)
        Me.TabPage2.Controls.Add(Me.rdDisappr)
        Me.TabPage2.Controls.Add(Me.rdAppr)
        Me.TabPage2.Controls.Add(Me.bAppr)
        Me.TabPage2.Controls.Add(Me.tApproveBy)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.tApproveComment)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'bMoreApprover
        '
        Me.bMoreApprover.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.bMoreApprover, "bMoreApprover")
        Me.bMoreApprover.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bMoreApprover.FlatAppearance.BorderSize = 0
        Me.bMoreApprover.Image = My.Resources.Resources.more
        Me.bMoreApprover.Name = "bMoreApprover"
        Me.bMoreApprover.UseVisualStyleBackColor = False
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.Gray
        Me.Label8.Name = "Label8"
        '
        'tReqDate
        '
        resources.ApplyResources(Me.tReqDate, "tReqDate")
        Me.tReqDate.Name = "tReqDate"
        Me.tReqDate.ReadOnly = True
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.Gray
        Me.Label7.Name = "Label7"
        '
        'tReqBy
        '
        resources.ApplyResources(Me.tReqBy, "tReqBy")
        Me.tReqBy.Name = "tReqBy"
        Me.tReqBy.ReadOnly = True
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Name = "Label6"
        '
        'tApproveDate
        '
        resources.ApplyResources(Me.tApproveDate, "tApproveDate")
        Me.tApproveDate.Name = "tApproveDate"
        Me.tApproveDate.ReadOnly = True
        '
        'rdDisappr
        '
        resources.ApplyResources(Me.rdDisappr, "rdDisappr")
        Me.rdDisappr.Name = "rdDisappr"
        Me.rdDisappr.UseVisualStyleBackColor = True
        '
        'rdAppr
        '
        resources.ApplyResources(Me.rdAppr, "rdAppr")
        Me.rdAppr.Checked = True
        Me.rdAppr.Name = "rdAppr"
        Me.rdAppr.TabStop = True
        Me.rdAppr.UseVisualStyleBackColor = True
        '
        'bAppr
        '
        resources.ApplyResources(Me.bAppr, "bAppr")
        Me.bAppr.Name = "bAppr"
        Me.bAppr.UseVisualStyleBackColor = True
        '
        'tApproveBy
        '
        resources.ApplyResources(Me.tApproveBy, "tApproveBy")
        Me.tApproveBy.Name = "tApproveBy"
        Me.tApproveBy.ReadOnly = True
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Name = "Label10"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.Gray
        Me.Label12.Name = "Label12"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Name = "Label13"
        '
        'tApproveComment
        '
        resources.ApplyResources(Me.tApproveComment, "tApproveComment")
        Me.tApproveComment.Name = "tApproveComment"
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
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label16.Name = "Label16"
        '
        'leave_detail
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "leave_detail"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents bSave As Button
    Friend WithEvents Label11 As Label
    Friend WithEvents tName As TextBox
    Friend WithEvents tRemark As TextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents bMoreEmp As Button
    Friend WithEvents dtpFrom As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents bMoreLvType As Button
    Friend WithEvents tLvType As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents dtpTo As DateTimePicker
    Friend WithEvents Label1 As Label
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents Label4 As Label
    Friend WithEvents tStatus As TextBox
    Friend WithEvents CtrlAttachFile1 As fn.ctrlAttachFile
    Friend WithEvents Label33 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents tId As TextBox
    Friend WithEvents rdDisappr As RadioButton
    Friend WithEvents rdAppr As RadioButton
    Friend WithEvents bAppr As Button
    Friend WithEvents tApproveBy As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents tApproveComment As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents tApproveDate As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents tReqDate As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents tReqBy As TextBox
    Friend WithEvents bMoreApprover As Button
    Friend WithEvents Label15 As Label
    Friend WithEvents tDayUsed As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents tDayAvai As TextBox
    Friend WithEvents cbAutoApprove As CheckBox
    Friend WithEvents Button1 As Button
    Friend WithEvents myPic1 As fn.ctrlPicture
    Friend WithEvents bInfo1 As Button
    Friend WithEvents Label16 As Label
End Class
