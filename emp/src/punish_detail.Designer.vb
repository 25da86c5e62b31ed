<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class punish_detail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(punish_detail))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbSAVE = New System.Windows.Forms.ToolStripButton()
        Me.tSubject = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tRemark = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.tName = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.bMoreEmp = New System.Windows.Forms.Button()
        Me.dtpDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpPunish = New System.Windows.Forms.DateTimePicker()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbPunish_Verbal = New System.Windows.Forms.CheckBox()
        Me.cbPunish_Letter = New System.Windows.Forms.CheckBox()
        Me.cbPunish_CutMoney = New System.Windows.Forms.CheckBox()
        Me.cbPunish_StayHome = New System.Windows.Forms.CheckBox()
        Me.cbPunish_DePosition = New System.Windows.Forms.CheckBox()
        Me.cbPunish_Fire = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.pnDePosition = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tPositionNew = New System.Windows.Forms.TextBox()
        Me.bMorePosition = New System.Windows.Forms.Button()
        Me.tPositionOld = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tIncomeNew = New System.Windows.Forms.TextBox()
        Me.lSalary2 = New System.Windows.Forms.Label()
        Me.tIncomeOld = New System.Windows.Forms.TextBox()
        Me.lSalary1 = New System.Windows.Forms.Label()
        Me.pnStayHome = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.dtpStayHomeDay_End = New System.Windows.Forms.DateTimePicker()
        Me.tStayHomeDay_Amt = New System.Windows.Forms.TextBox()
        Me.cbStayHome_ReceiveMoney = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dtpStayHomeDay_Begin = New System.Windows.Forms.DateTimePicker()
        Me.pnCutMoney = New System.Windows.Forms.Panel()
        Me.tCutMoneySubject = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tCutMoneyAmt = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtpCutMoney = New System.Windows.Forms.DateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tId = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.tStatus = New System.Windows.Forms.TextBox()
        Me.myAttachFile = New fn.ctrlAttachFile()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnDePosition.SuspendLayout()
        Me.pnStayHome.SuspendLayout()
        Me.pnCutMoney.SuspendLayout()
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
        'tSubject
        '
        resources.ApplyResources(Me.tSubject, "tSubject")
        Me.tSubject.Name = "tSubject"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Name = "Label6"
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
        'Label62
        '
        resources.ApplyResources(Me.Label62, "Label62")
        Me.Label62.ForeColor = System.Drawing.Color.Gray
        Me.Label62.Name = "Label62"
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
        'dtpDate
        '
        resources.ApplyResources(Me.dtpDate, "dtpDate")
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Value = New Date(2022, 11, 10, 0, 0, 0, 0)
        '
        'dtpPunish
        '
        resources.ApplyResources(Me.dtpPunish, "dtpPunish")
        Me.dtpPunish.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpPunish.Name = "dtpPunish"
        Me.dtpPunish.Value = New Date(2022, 11, 10, 0, 0, 0, 0)
        '
        'Label63
        '
        resources.ApplyResources(Me.Label63, "Label63")
        Me.Label63.ForeColor = System.Drawing.Color.Red
        Me.Label63.Name = "Label63"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Name = "Label1"
        '
        'cbPunish_Verbal
        '
        resources.ApplyResources(Me.cbPunish_Verbal, "cbPunish_Verbal")
        Me.cbPunish_Verbal.ForeColor = System.Drawing.Color.Black
        Me.cbPunish_Verbal.Name = "cbPunish_Verbal"
        Me.cbPunish_Verbal.UseVisualStyleBackColor = True
        '
        'cbPunish_Letter
        '
        resources.ApplyResources(Me.cbPunish_Letter, "cbPunish_Letter")
        Me.cbPunish_Letter.ForeColor = System.Drawing.Color.Black
        Me.cbPunish_Letter.Name = "cbPunish_Letter"
        Me.cbPunish_Letter.UseVisualStyleBackColor = True
        '
        'cbPunish_CutMoney
        '
        resources.ApplyResources(Me.cbPunish_CutMoney, "cbPunish_CutMoney")
        Me.cbPunish_CutMoney.ForeColor = System.Drawing.Color.Black
        Me.cbPunish_CutMoney.Name = "cbPunish_CutMoney"
        Me.cbPunish_CutMoney.UseVisualStyleBackColor = True
        '
        'cbPunish_StayHome
        '
        resources.ApplyResources(Me.cbPunish_StayHome, "cbPunish_StayHome")
        Me.cbPunish_StayHome.ForeColor = System.Drawing.Color.Black
        Me.cbPunish_StayHome.Name = "cbPunish_StayHome"
        Me.cbPunish_StayHome.UseVisualStyleBackColor = True
        '
        'cbPunish_DePosition
        '
        resources.ApplyResources(Me.cbPunish_DePosition, "cbPunish_DePosition")
        Me.cbPunish_DePosition.ForeColor = System.Drawing.Color.Black
        Me.cbPunish_DePosition.Name = "cbPunish_DePosition"
        Me.cbPunish_DePosition.UseVisualStyleBackColor = True
        '
        'cbPunish_Fire
        '
        resources.ApplyResources(Me.cbPunish_Fire, "cbPunish_Fire")
        Me.cbPunish_Fire.ForeColor = System.Drawing.Color.Black
        Me.cbPunish_Fire.Name = "cbPunish_Fire"
        Me.cbPunish_Fire.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.pnDePosition)
        Me.GroupBox1.Controls.Add(Me.pnStayHome)
        Me.GroupBox1.Controls.Add(Me.pnCutMoney)
        Me.GroupBox1.Controls.Add(Me.cbPunish_Fire)
        Me.GroupBox1.Controls.Add(Me.cbPunish_DePosition)
        Me.GroupBox1.Controls.Add(Me.cbPunish_StayHome)
        Me.GroupBox1.Controls.Add(Me.cbPunish_CutMoney)
        Me.GroupBox1.Controls.Add(Me.cbPunish_Verbal)
        Me.GroupBox1.Controls.Add(Me.cbPunish_Letter)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Red
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label19.Name = "Label19"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label18.Name = "Label18"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label16.Name = "Label16"
        '
        'pnDePosition
        '
        Me.pnDePosition.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnDePosition.Controls.Add(Me.Label11)
        Me.pnDePosition.Controls.Add(Me.tPositionNew)
        Me.pnDePosition.Controls.Add(Me.bMorePosition)
        Me.pnDePosition.Controls.Add(Me.tPositionOld)
        Me.pnDePosition.Controls.Add(Me.Label5)
        Me.pnDePosition.Controls.Add(Me.tIncomeNew)
        Me.pnDePosition.Controls.Add(Me.lSalary2)
        Me.pnDePosition.Controls.Add(Me.tIncomeOld)
        Me.pnDePosition.Controls.Add(Me.lSalary1)
        resources.ApplyResources(Me.pnDePosition, "pnDePosition")
        Me.pnDePosition.Name = "pnDePosition"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.Gray
        Me.Label11.Name = "Label11"
        '
        'tPositionNew
        '
        Me.tPositionNew.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.tPositionNew, "tPositionNew")
        Me.tPositionNew.Name = "tPositionNew"
        Me.tPositionNew.ReadOnly = True
        '
        'bMorePosition
        '
        Me.bMorePosition.BackColor = System.Drawing.Color.Transparent
        Me.bMorePosition.BackgroundImage = My.Resources.Resources.more
        resources.ApplyResources(Me.bMorePosition, "bMorePosition")
        Me.bMorePosition.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bMorePosition.FlatAppearance.BorderSize = 0
        Me.bMorePosition.Name = "bMorePosition"
        Me.bMorePosition.UseVisualStyleBackColor = False
        '
        'tPositionOld
        '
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
        'tIncomeNew
        '
        resources.ApplyResources(Me.tIncomeNew, "tIncomeNew")
        Me.tIncomeNew.Name = "tIncomeNew"
        '
        'lSalary2
        '
        resources.ApplyResources(Me.lSalary2, "lSalary2")
        Me.lSalary2.ForeColor = System.Drawing.Color.Red
        Me.lSalary2.Name = "lSalary2"
        '
        'tIncomeOld
        '
        resources.ApplyResources(Me.tIncomeOld, "tIncomeOld")
        Me.tIncomeOld.Name = "tIncomeOld"
        Me.tIncomeOld.ReadOnly = True
        '
        'lSalary1
        '
        resources.ApplyResources(Me.lSalary1, "lSalary1")
        Me.lSalary1.ForeColor = System.Drawing.Color.Gray
        Me.lSalary1.Name = "lSalary1"
        '
        'pnStayHome
        '
        Me.pnStayHome.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnStayHome.Controls.Add(Me.Label7)
        Me.pnStayHome.Controls.Add(Me.Label8)
        Me.pnStayHome.Controls.Add(Me.dtpStayHomeDay_End)
        Me.pnStayHome.Controls.Add(Me.tStayHomeDay_Amt)
        Me.pnStayHome.Controls.Add(Me.cbStayHome_ReceiveMoney)
        Me.pnStayHome.Controls.Add(Me.Label9)
        Me.pnStayHome.Controls.Add(Me.dtpStayHomeDay_Begin)
        resources.ApplyResources(Me.pnStayHome, "pnStayHome")
        Me.pnStayHome.Name = "pnStayHome"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label7.Name = "Label7"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Name = "Label8"
        '
        'dtpStayHomeDay_End
        '
        resources.ApplyResources(Me.dtpStayHomeDay_End, "dtpStayHomeDay_End")
        Me.dtpStayHomeDay_End.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStayHomeDay_End.Name = "dtpStayHomeDay_End"
        Me.dtpStayHomeDay_End.ShowUpDown = True
        Me.dtpStayHomeDay_End.Value = New Date(2022, 11, 10, 0, 0, 0, 0)
        '
        'tStayHomeDay_Amt
        '
        resources.ApplyResources(Me.tStayHomeDay_Amt, "tStayHomeDay_Amt")
        Me.tStayHomeDay_Amt.Name = "tStayHomeDay_Amt"
        '
        'cbStayHome_ReceiveMoney
        '
        resources.ApplyResources(Me.cbStayHome_ReceiveMoney, "cbStayHome_ReceiveMoney")
        Me.cbStayHome_ReceiveMoney.ForeColor = System.Drawing.Color.Black
        Me.cbStayHome_ReceiveMoney.Name = "cbStayHome_ReceiveMoney"
        Me.cbStayHome_ReceiveMoney.UseVisualStyleBackColor = True
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Name = "Label9"
        '
        'dtpStayHomeDay_Begin
        '
        resources.ApplyResources(Me.dtpStayHomeDay_Begin, "dtpStayHomeDay_Begin")
        Me.dtpStayHomeDay_Begin.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStayHomeDay_Begin.Name = "dtpStayHomeDay_Begin"
        Me.dtpStayHomeDay_Begin.ShowUpDown = True
        Me.dtpStayHomeDay_Begin.Value = New Date(2022, 11, 10, 0, 0, 0, 0)
        '
        'pnCutMoney
        '
        Me.pnCutMoney.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnCutMoney.Controls.Add(Me.tCutMoneySubject)
        Me.pnCutMoney.Controls.Add(Me.Label4)
        Me.pnCutMoney.Controls.Add(Me.tCutMoneyAmt)
        Me.pnCutMoney.Controls.Add(Me.Label2)
        Me.pnCutMoney.Controls.Add(Me.Label3)
        Me.pnCutMoney.Controls.Add(Me.dtpCutMoney)
        resources.ApplyResources(Me.pnCutMoney, "pnCutMoney")
        Me.pnCutMoney.Name = "pnCutMoney"
        '
        'tCutMoneySubject
        '
        resources.ApplyResources(Me.tCutMoneySubject, "tCutMoneySubject")
        Me.tCutMoneySubject.Name = "tCutMoneySubject"
        Me.tCutMoneySubject.ReadOnly = True
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Name = "Label4"
        '
        'tCutMoneyAmt
        '
        resources.ApplyResources(Me.tCutMoneyAmt, "tCutMoneyAmt")
        Me.tCutMoneyAmt.Name = "tCutMoneyAmt"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Name = "Label2"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Name = "Label3"
        '
        'dtpCutMoney
        '
        resources.ApplyResources(Me.dtpCutMoney, "dtpCutMoney")
        Me.dtpCutMoney.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCutMoney.Name = "dtpCutMoney"
        Me.dtpCutMoney.ShowUpDown = True
        Me.dtpCutMoney.Value = New Date(2022, 11, 10, 0, 0, 0, 0)
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.Gray
        Me.Label13.Name = "Label13"
        '
        'tId
        '
        Me.tId.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.tId, "tId")
        Me.tId.Name = "tId"
        Me.tId.ReadOnly = True
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.ForeColor = System.Drawing.Color.Gray
        Me.Label20.Name = "Label20"
        '
        'tStatus
        '
        Me.tStatus.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.tStatus, "tStatus")
        Me.tStatus.Name = "tStatus"
        Me.tStatus.ReadOnly = True
        '
        'myAttachFile
        '
        Me.myAttachFile.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.myAttachFile, "myAttachFile")
        Me.myAttachFile.Name = "myAttachFile"
        '
        'punish_detail
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.tStatus)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.tId)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.myAttachFile)
        Me.Controls.Add(Me.tSubject)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.tRemark)
        Me.Controls.Add(Me.Label66)
        Me.Controls.Add(Me.tName)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label62)
        Me.Controls.Add(Me.bMoreEmp)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.dtpPunish)
        Me.Controls.Add(Me.Label63)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "punish_detail"
        Me.ShowInTaskbar = False
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnDePosition.ResumeLayout(False)
        Me.pnDePosition.PerformLayout()
        Me.pnStayHome.ResumeLayout(False)
        Me.pnStayHome.PerformLayout()
        Me.pnCutMoney.ResumeLayout(False)
        Me.pnCutMoney.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSAVE As System.Windows.Forms.ToolStripButton
    Friend WithEvents tSubject As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tRemark As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents tName As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents bMoreEmp As System.Windows.Forms.Button
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpPunish As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents myAttachFile As fn.ctrlAttachFile
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbPunish_Verbal As System.Windows.Forms.CheckBox
    Friend WithEvents cbPunish_Letter As System.Windows.Forms.CheckBox
    Friend WithEvents cbPunish_CutMoney As System.Windows.Forms.CheckBox
    Friend WithEvents cbPunish_StayHome As System.Windows.Forms.CheckBox
    Friend WithEvents cbPunish_DePosition As System.Windows.Forms.CheckBox
    Friend WithEvents cbPunish_Fire As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpCutMoney As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pnCutMoney As System.Windows.Forms.Panel
    Friend WithEvents pnStayHome As System.Windows.Forms.Panel
    Friend WithEvents tStayHomeDay_Amt As System.Windows.Forms.TextBox
    Friend WithEvents cbStayHome_ReceiveMoney As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dtpStayHomeDay_Begin As System.Windows.Forms.DateTimePicker
    Friend WithEvents tCutMoneySubject As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tCutMoneyAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pnDePosition As System.Windows.Forms.Panel
    Friend WithEvents tIncomeNew As System.Windows.Forms.TextBox
    Friend WithEvents lSalary2 As System.Windows.Forms.Label
    Friend WithEvents tIncomeOld As System.Windows.Forms.TextBox
    Friend WithEvents lSalary1 As System.Windows.Forms.Label
    Friend WithEvents tPositionOld As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tPositionNew As System.Windows.Forms.TextBox
    Friend WithEvents bMorePosition As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tId As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dtpStayHomeDay_End As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents tStatus As System.Windows.Forms.TextBox
End Class
