<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class contract_detail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(contract_detail))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tRoom = New System.Windows.Forms.TextBox()
        Me.tRemark = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.tPrice = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tCnt = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cbAir = New System.Windows.Forms.CheckBox()
        Me.cbHotwater = New System.Windows.Forms.CheckBox()
        Me.cbWifi = New System.Windows.Forms.CheckBox()
        Me.cbCarpark = New System.Windows.Forms.CheckBox()
        Me.tWarrantee = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.myPic_Room = New fn.ctrlPicture()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tContract_Name = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.myPic_Contract = New fn.ctrlPicture()
        Me.tContract_Phone = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tContract_Addr = New System.Windows.Forms.TextBox()
        Me.tContract_SSN = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.myPic_Guest = New fn.ctrlPicture()
        Me.cbIsSameContractGuest = New System.Windows.Forms.CheckBox()
        Me.bPartner_Edit = New System.Windows.Forms.Button()
        Me.bPartner_Add = New System.Windows.Forms.Button()
        Me.bPartner_Remove = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.tGuest_Phone = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tGuest_Addr = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tGuest_SSN = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tGuest_Name = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.dtpContract = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.dtpIn_Plan = New System.Windows.Forms.DateTimePicker()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tDeposit = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.nPayEvery = New System.Windows.Forms.NumericUpDown()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.tId = New System.Windows.Forms.TextBox()
        Me.cbIsdoneContract = New System.Windows.Forms.CheckBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.tReceiptID = New System.Windows.Forms.TextBox()
        Me.tReceiveBy = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbReceiveMoney = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.tsbDoc = New System.Windows.Forms.ToolStripComboBox()
        Me.tsbPrint = New System.Windows.Forms.ToolStripButton()
        Me.CtrlAttachFile1 = New fn.ctrlAttachFile()
        Me.bMore_Room = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.tRemarkIn = New System.Windows.Forms.TextBox()
        Me.cbIsdoneIn = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.dtpIn_Actual = New System.Windows.Forms.DateTimePicker()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.dtpIn_Plan2 = New System.Windows.Forms.DateTimePicker()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.tsbSave_In = New System.Windows.Forms.ToolStripButton()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.cbMoveOutNotify = New System.Windows.Forms.CheckBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.dtpOut_Notify = New System.Windows.Forms.DateTimePicker()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.dtpOut_Plan = New System.Windows.Forms.DateTimePicker()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.tsbSave_OutNotify = New System.Windows.Forms.ToolStripButton()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.ToolStrip4 = New System.Windows.Forms.ToolStrip()
        Me.tsbSave_Out = New System.Windows.Forms.ToolStripButton()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.dtpOut_Actual = New System.Windows.Forms.DateTimePicker()
        Me.tRemarkOut = New System.Windows.Forms.TextBox()
        Me.tWarranteeReturn = New System.Windows.Forms.TextBox()
        Me.cbIsdoneOut = New System.Windows.Forms.CheckBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.nPayEvery, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.ToolStrip4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Name = "Label1"
        '
        'tRoom
        '
        resources.ApplyResources(Me.tRoom, "tRoom")
        Me.tRoom.Name = "tRoom"
        Me.tRoom.ReadOnly = True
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
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.ForeColor = System.Drawing.Color.Gray
        Me.Label33.Name = "Label33"
        '
        'tPrice
        '
        resources.ApplyResources(Me.tPrice, "tPrice")
        Me.tPrice.Name = "tPrice"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Name = "Label2"
        '
        'tCnt
        '
        resources.ApplyResources(Me.tCnt, "tCnt")
        Me.tCnt.Name = "tCnt"
        Me.tCnt.ReadOnly = True
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Name = "Label3"
        '
        'cbAir
        '
        resources.ApplyResources(Me.cbAir, "cbAir")
        Me.cbAir.Checked = True
        Me.cbAir.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbAir.Name = "cbAir"
        Me.cbAir.UseVisualStyleBackColor = True
        '
        'cbHotwater
        '
        resources.ApplyResources(Me.cbHotwater, "cbHotwater")
        Me.cbHotwater.Checked = True
        Me.cbHotwater.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbHotwater.Name = "cbHotwater"
        Me.cbHotwater.UseVisualStyleBackColor = True
        '
        'cbWifi
        '
        resources.ApplyResources(Me.cbWifi, "cbWifi")
        Me.cbWifi.Checked = True
        Me.cbWifi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbWifi.Name = "cbWifi"
        Me.cbWifi.UseVisualStyleBackColor = True
        '
        'cbCarpark
        '
        resources.ApplyResources(Me.cbCarpark, "cbCarpark")
        Me.cbCarpark.Name = "cbCarpark"
        Me.cbCarpark.UseVisualStyleBackColor = True
        '
        'tWarrantee
        '
        resources.ApplyResources(Me.tWarrantee, "tWarrantee")
        Me.tWarrantee.Name = "tWarrantee"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Name = "Label4"
        '
        'myPic_Room
        '
        Me.myPic_Room.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.myPic_Room, "myPic_Room")
        Me.myPic_Room.Name = "myPic_Room"
        Me.myPic_Room.TabStop = False
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Name = "Label7"
        '
        'tContract_Name
        '
        resources.ApplyResources(Me.tContract_Name, "tContract_Name")
        Me.tContract_Name.Name = "tContract_Name"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.myPic_Contract)
        Me.GroupBox1.Controls.Add(Me.tContract_Phone)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.tContract_Addr)
        Me.GroupBox1.Controls.Add(Me.tContract_SSN)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.tContract_Name)
        Me.GroupBox1.Controls.Add(Me.Label7)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'myPic_Contract
        '
        Me.myPic_Contract.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.myPic_Contract, "myPic_Contract")
        Me.myPic_Contract.Name = "myPic_Contract"
        Me.myPic_Contract.TabStop = False
        '
        'tContract_Phone
        '
        resources.ApplyResources(Me.tContract_Phone, "tContract_Phone")
        Me.tContract_Phone.Name = "tContract_Phone"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.Gray
        Me.Label11.Name = "Label11"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.Gray
        Me.Label10.Name = "Label10"
        '
        'tContract_Addr
        '
        resources.ApplyResources(Me.tContract_Addr, "tContract_Addr")
        Me.tContract_Addr.Name = "tContract_Addr"
        '
        'tContract_SSN
        '
        resources.ApplyResources(Me.tContract_SSN, "tContract_SSN")
        Me.tContract_SSN.Name = "tContract_SSN"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Name = "Label8"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.myPic_Guest)
        Me.GroupBox2.Controls.Add(Me.cbIsSameContractGuest)
        Me.GroupBox2.Controls.Add(Me.bPartner_Edit)
        Me.GroupBox2.Controls.Add(Me.bPartner_Add)
        Me.GroupBox2.Controls.Add(Me.bPartner_Remove)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.DataGridView1)
        Me.GroupBox2.Controls.Add(Me.tGuest_Phone)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.tGuest_Addr)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.tGuest_SSN)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.tGuest_Name)
        Me.GroupBox2.Controls.Add(Me.Label16)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'myPic_Guest
        '
        Me.myPic_Guest.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.myPic_Guest, "myPic_Guest")
        Me.myPic_Guest.Name = "myPic_Guest"
        Me.myPic_Guest.TabStop = False
        '
        'cbIsSameContractGuest
        '
        resources.ApplyResources(Me.cbIsSameContractGuest, "cbIsSameContractGuest")
        Me.cbIsSameContractGuest.ForeColor = System.Drawing.Color.Gray
        Me.cbIsSameContractGuest.Name = "cbIsSameContractGuest"
        Me.cbIsSameContractGuest.UseVisualStyleBackColor = True
        '
        'bPartner_Edit
        '
        Me.bPartner_Edit.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.bPartner_Edit, "bPartner_Edit")
        Me.bPartner_Edit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bPartner_Edit.FlatAppearance.BorderSize = 0
        Me.bPartner_Edit.Name = "bPartner_Edit"
        Me.bPartner_Edit.UseVisualStyleBackColor = False
        '
        'bPartner_Add
        '
        Me.bPartner_Add.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.bPartner_Add, "bPartner_Add")
        Me.bPartner_Add.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bPartner_Add.FlatAppearance.BorderSize = 0
        Me.bPartner_Add.Image = My.Resources.Resources.addA
        Me.bPartner_Add.Name = "bPartner_Add"
        Me.bPartner_Add.UseVisualStyleBackColor = False
        '
        'bPartner_Remove
        '
        Me.bPartner_Remove.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.bPartner_Remove, "bPartner_Remove")
        Me.bPartner_Remove.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bPartner_Remove.FlatAppearance.BorderSize = 0
        Me.bPartner_Remove.Image = My.Resources.Resources.deleteA
        Me.bPartner_Remove.Name = "bPartner_Remove"
        Me.bPartner_Remove.UseVisualStyleBackColor = False
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Name = "Label6"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridView1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Kanit", 8.25!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Kanit", 8.25!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.GridColor = System.Drawing.Color.LightGray
        resources.ApplyResources(Me.DataGridView1, "DataGridView1")
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'tGuest_Phone
        '
        resources.ApplyResources(Me.tGuest_Phone, "tGuest_Phone")
        Me.tGuest_Phone.Name = "tGuest_Phone"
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
        Me.Label13.ForeColor = System.Drawing.Color.Gray
        Me.Label13.Name = "Label13"
        '
        'tGuest_Addr
        '
        resources.ApplyResources(Me.tGuest_Addr, "tGuest_Addr")
        Me.tGuest_Addr.Name = "tGuest_Addr"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.Gray
        Me.Label14.Name = "Label14"
        '
        'tGuest_SSN
        '
        resources.ApplyResources(Me.tGuest_SSN, "tGuest_SSN")
        Me.tGuest_SSN.Name = "tGuest_SSN"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.ForeColor = System.Drawing.Color.Gray
        Me.Label15.Name = "Label15"
        '
        'tGuest_Name
        '
        resources.ApplyResources(Me.tGuest_Name, "tGuest_Name")
        Me.tGuest_Name.Name = "tGuest_Name"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.ForeColor = System.Drawing.Color.Red
        Me.Label16.Name = "Label16"
        '
        'dtpContract
        '
        resources.ApplyResources(Me.dtpContract, "dtpContract")
        Me.dtpContract.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpContract.Name = "dtpContract"
        Me.dtpContract.Value = New Date(2022, 8, 14, 8, 0, 0, 0)
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.Gray
        Me.Label9.Name = "Label9"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Name = "Label17"
        '
        'dtpIn_Plan
        '
        resources.ApplyResources(Me.dtpIn_Plan, "dtpIn_Plan")
        Me.dtpIn_Plan.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpIn_Plan.Name = "dtpIn_Plan"
        Me.dtpIn_Plan.Value = New Date(2022, 8, 14, 8, 0, 0, 0)
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.ForeColor = System.Drawing.Color.Gray
        Me.Label18.Name = "Label18"
        '
        'tDeposit
        '
        resources.ApplyResources(Me.tDeposit, "tDeposit")
        Me.tDeposit.Name = "tDeposit"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.TabPage1.Controls.Add(Me.nPayEvery)
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.tId)
        Me.TabPage1.Controls.Add(Me.cbIsdoneContract)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.tReceiptID)
        Me.TabPage1.Controls.Add(Me.tReceiveBy)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.tRoom)
        Me.TabPage1.Controls.Add(Me.ToolStrip1)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.tDeposit)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.Label33)
        Me.TabPage1.Controls.Add(Me.dtpIn_Plan)
        Me.TabPage1.Controls.Add(Me.CtrlAttachFile1)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.dtpContract)
        Me.TabPage1.Controls.Add(Me.tRemark)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.tPrice)
        Me.TabPage1.Controls.Add(Me.bMore_Room)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.myPic_Room)
        Me.TabPage1.Controls.Add(Me.tCnt)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.cbAir)
        Me.TabPage1.Controls.Add(Me.tWarrantee)
        Me.TabPage1.Controls.Add(Me.cbHotwater)
        Me.TabPage1.Controls.Add(Me.cbCarpark)
        Me.TabPage1.Controls.Add(Me.cbWifi)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.ForeColor = System.Drawing.Color.LightGray
        Me.Label32.Name = "Label32"
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.ForeColor = System.Drawing.Color.Gray
        Me.Label31.Name = "Label31"
        '
        'nPayEvery
        '
        resources.ApplyResources(Me.nPayEvery, "nPayEvery")
        Me.nPayEvery.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.nPayEvery.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nPayEvery.Name = "nPayEvery"
        Me.nPayEvery.ReadOnly = True
        Me.nPayEvery.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.ForeColor = System.Drawing.Color.Gray
        Me.Label30.Name = "Label30"
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.ForeColor = System.Drawing.Color.Gray
        Me.Label29.Name = "Label29"
        '
        'tId
        '
        resources.ApplyResources(Me.tId, "tId")
        Me.tId.Name = "tId"
        Me.tId.ReadOnly = True
        '
        'cbIsdoneContract
        '
        resources.ApplyResources(Me.cbIsdoneContract, "cbIsdoneContract")
        Me.cbIsdoneContract.Checked = True
        Me.cbIsdoneContract.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbIsdoneContract.Name = "cbIsdoneContract"
        Me.cbIsdoneContract.UseVisualStyleBackColor = True
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.ForeColor = System.Drawing.Color.Gray
        Me.Label19.Name = "Label19"
        '
        'tReceiptID
        '
        resources.ApplyResources(Me.tReceiptID, "tReceiptID")
        Me.tReceiptID.Name = "tReceiptID"
        Me.tReceiptID.ReadOnly = True
        '
        'tReceiveBy
        '
        resources.ApplyResources(Me.tReceiveBy, "tReceiveBy")
        Me.tReceiveBy.Name = "tReceiveBy"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Name = "Label5"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.ToolStripSeparator1, Me.tsbReceiveMoney, Me.ToolStripLabel2, Me.tsbDoc, Me.tsbPrint})
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'tsbSave
        '
        Me.tsbSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbSave, "tsbSave")
        Me.tsbSave.Name = "tsbSave"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'tsbReceiveMoney
        '
        Me.tsbReceiveMoney.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbReceiveMoney, "tsbReceiveMoney")
        Me.tsbReceiveMoney.Name = "tsbReceiveMoney"
        '
        'ToolStripLabel2
        '
        resources.ApplyResources(Me.ToolStripLabel2, "ToolStripLabel2")
        Me.ToolStripLabel2.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        '
        'tsbDoc
        '
        Me.tsbDoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.tsbDoc, "tsbDoc")
        Me.tsbDoc.ForeColor = System.Drawing.Color.Green
        Me.tsbDoc.Items.AddRange(New Object() {resources.GetString("tsbDoc.Items"), resources.GetString("tsbDoc.Items1"), resources.GetString("tsbDoc.Items2"), resources.GetString("tsbDoc.Items3")})
        Me.tsbDoc.Name = "tsbDoc"
        '
        'tsbPrint
        '
        Me.tsbPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbPrint, "tsbPrint")
        Me.tsbPrint.Name = "tsbPrint"
        '
        'CtrlAttachFile1
        '
        Me.CtrlAttachFile1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.CtrlAttachFile1, "CtrlAttachFile1")
        Me.CtrlAttachFile1.Name = "CtrlAttachFile1"
        '
        'bMore_Room
        '
        Me.bMore_Room.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.bMore_Room, "bMore_Room")
        Me.bMore_Room.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bMore_Room.FlatAppearance.BorderSize = 0
        Me.bMore_Room.Image = My.Resources.Resources.more
        Me.bMore_Room.Name = "bMore_Room"
        Me.bMore_Room.UseVisualStyleBackColor = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label26)
        Me.TabPage2.Controls.Add(Me.tRemarkIn)
        Me.TabPage2.Controls.Add(Me.cbIsdoneIn)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.dtpIn_Actual)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.dtpIn_Plan2)
        Me.TabPage2.Controls.Add(Me.ToolStrip2)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.ForeColor = System.Drawing.Color.Gray
        Me.Label26.Name = "Label26"
        '
        'tRemarkIn
        '
        resources.ApplyResources(Me.tRemarkIn, "tRemarkIn")
        Me.tRemarkIn.Name = "tRemarkIn"
        Me.tRemarkIn.ReadOnly = True
        '
        'cbIsdoneIn
        '
        resources.ApplyResources(Me.cbIsdoneIn, "cbIsdoneIn")
        Me.cbIsdoneIn.Name = "cbIsdoneIn"
        Me.cbIsdoneIn.UseVisualStyleBackColor = True
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.ForeColor = System.Drawing.Color.Red
        Me.Label21.Name = "Label21"
        '
        'dtpIn_Actual
        '
        resources.ApplyResources(Me.dtpIn_Actual, "dtpIn_Actual")
        Me.dtpIn_Actual.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpIn_Actual.Name = "dtpIn_Actual"
        Me.dtpIn_Actual.Value = New Date(2022, 8, 14, 8, 0, 0, 0)
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.ForeColor = System.Drawing.Color.Gray
        Me.Label20.Name = "Label20"
        '
        'dtpIn_Plan2
        '
        resources.ApplyResources(Me.dtpIn_Plan2, "dtpIn_Plan2")
        Me.dtpIn_Plan2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpIn_Plan2.Name = "dtpIn_Plan2"
        Me.dtpIn_Plan2.Value = New Date(2022, 8, 14, 8, 0, 0, 0)
        '
        'ToolStrip2
        '
        Me.ToolStrip2.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave_In})
        resources.ApplyResources(Me.ToolStrip2, "ToolStrip2")
        Me.ToolStrip2.Name = "ToolStrip2"
        '
        'tsbSave_In
        '
        Me.tsbSave_In.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbSave_In, "tsbSave_In")
        Me.tsbSave_In.Name = "tsbSave_In"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.cbMoveOutNotify)
        Me.TabPage3.Controls.Add(Me.Label24)
        Me.TabPage3.Controls.Add(Me.dtpOut_Notify)
        Me.TabPage3.Controls.Add(Me.Label23)
        Me.TabPage3.Controls.Add(Me.dtpOut_Plan)
        Me.TabPage3.Controls.Add(Me.ToolStrip3)
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'cbMoveOutNotify
        '
        resources.ApplyResources(Me.cbMoveOutNotify, "cbMoveOutNotify")
        Me.cbMoveOutNotify.Name = "cbMoveOutNotify"
        Me.cbMoveOutNotify.UseVisualStyleBackColor = True
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.ForeColor = System.Drawing.Color.Gray
        Me.Label24.Name = "Label24"
        '
        'dtpOut_Notify
        '
        resources.ApplyResources(Me.dtpOut_Notify, "dtpOut_Notify")
        Me.dtpOut_Notify.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpOut_Notify.Name = "dtpOut_Notify"
        Me.dtpOut_Notify.Value = New Date(2022, 8, 14, 8, 0, 0, 0)
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.ForeColor = System.Drawing.Color.Red
        Me.Label23.Name = "Label23"
        '
        'dtpOut_Plan
        '
        resources.ApplyResources(Me.dtpOut_Plan, "dtpOut_Plan")
        Me.dtpOut_Plan.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpOut_Plan.Name = "dtpOut_Plan"
        Me.dtpOut_Plan.Value = New Date(2022, 8, 14, 8, 0, 0, 0)
        '
        'ToolStrip3
        '
        Me.ToolStrip3.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave_OutNotify})
        resources.ApplyResources(Me.ToolStrip3, "ToolStrip3")
        Me.ToolStrip3.Name = "ToolStrip3"
        '
        'tsbSave_OutNotify
        '
        Me.tsbSave_OutNotify.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbSave_OutNotify, "tsbSave_OutNotify")
        Me.tsbSave_OutNotify.Name = "tsbSave_OutNotify"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.ToolStrip4)
        Me.TabPage4.Controls.Add(Me.Label28)
        Me.TabPage4.Controls.Add(Me.dtpOut_Actual)
        Me.TabPage4.Controls.Add(Me.tRemarkOut)
        Me.TabPage4.Controls.Add(Me.tWarranteeReturn)
        Me.TabPage4.Controls.Add(Me.cbIsdoneOut)
        Me.TabPage4.Controls.Add(Me.Label27)
        Me.TabPage4.Controls.Add(Me.Label22)
        resources.ApplyResources(Me.TabPage4, "TabPage4")
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'ToolStrip4
        '
        Me.ToolStrip4.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave_Out})
        resources.ApplyResources(Me.ToolStrip4, "ToolStrip4")
        Me.ToolStrip4.Name = "ToolStrip4"
        '
        'tsbSave_Out
        '
        Me.tsbSave_Out.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbSave_Out, "tsbSave_Out")
        Me.tsbSave_Out.Name = "tsbSave_Out"
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.ForeColor = System.Drawing.Color.Gray
        Me.Label28.Name = "Label28"
        '
        'dtpOut_Actual
        '
        resources.ApplyResources(Me.dtpOut_Actual, "dtpOut_Actual")
        Me.dtpOut_Actual.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpOut_Actual.Name = "dtpOut_Actual"
        Me.dtpOut_Actual.Value = New Date(2022, 8, 14, 8, 0, 0, 0)
        '
        'tRemarkOut
        '
        resources.ApplyResources(Me.tRemarkOut, "tRemarkOut")
        Me.tRemarkOut.Name = "tRemarkOut"
        Me.tRemarkOut.ReadOnly = True
        '
        'tWarranteeReturn
        '
        resources.ApplyResources(Me.tWarranteeReturn, "tWarranteeReturn")
        Me.tWarranteeReturn.Name = "tWarranteeReturn"
        Me.tWarranteeReturn.ReadOnly = True
        '
        'cbIsdoneOut
        '
        resources.ApplyResources(Me.cbIsdoneOut, "cbIsdoneOut")
        Me.cbIsdoneOut.Name = "cbIsdoneOut"
        Me.cbIsdoneOut.UseVisualStyleBackColor = True
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.ForeColor = System.Drawing.Color.Gray
        Me.Label27.Name = "Label27"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.ForeColor = System.Drawing.Color.Red
        Me.Label22.Name = "Label22"
        '
        'contract_detail
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "contract_detail"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.nPayEvery, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.ToolStrip4.ResumeLayout(False)
        Me.ToolStrip4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents tRoom As TextBox
    Friend WithEvents tRemark As TextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents CtrlAttachFile1 As fn.ctrlAttachFile
    Friend WithEvents tPrice As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents tCnt As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents cbAir As CheckBox
    Friend WithEvents cbHotwater As CheckBox
    Friend WithEvents cbWifi As CheckBox
    Friend WithEvents cbCarpark As CheckBox
    Friend WithEvents tWarrantee As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents myPic_Room As fn.ctrlPicture
    Friend WithEvents Label7 As Label
    Friend WithEvents tContract_Name As TextBox
    Friend WithEvents bMore_Room As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents tContract_Phone As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents tContract_Addr As TextBox
    Friend WithEvents tContract_SSN As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents tGuest_Phone As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents tGuest_Addr As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents tGuest_SSN As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents tGuest_Name As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents Label6 As Label
    Friend WithEvents bPartner_Edit As Button
    Friend WithEvents bPartner_Add As Button
    Friend WithEvents bPartner_Remove As Button
    Friend WithEvents cbIsSameContractGuest As CheckBox
    Friend WithEvents dtpContract As DateTimePicker
    Friend WithEvents Label9 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents dtpIn_Plan As DateTimePicker
    Friend WithEvents Label18 As Label
    Friend WithEvents tDeposit As TextBox
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents tsbSave As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripLabel2 As ToolStripLabel
    Friend WithEvents tsbDoc As ToolStripComboBox
    Friend WithEvents tsbPrint As ToolStripButton
    Friend WithEvents tReceiveBy As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents tReceiptID As TextBox
    Friend WithEvents ToolStrip2 As ToolStrip
    Friend WithEvents tsbSave_In As ToolStripButton
    Friend WithEvents cbIsdoneIn As CheckBox
    Friend WithEvents Label21 As Label
    Friend WithEvents dtpIn_Actual As DateTimePicker
    Friend WithEvents Label20 As Label
    Friend WithEvents dtpIn_Plan2 As DateTimePicker
    Friend WithEvents Label24 As Label
    Friend WithEvents dtpOut_Notify As DateTimePicker
    Friend WithEvents cbIsdoneOut As CheckBox
    Friend WithEvents Label22 As Label
    Friend WithEvents dtpOut_Actual As DateTimePicker
    Friend WithEvents Label23 As Label
    Friend WithEvents dtpOut_Plan As DateTimePicker
    Friend WithEvents ToolStrip3 As ToolStrip
    Friend WithEvents tsbSave_OutNotify As ToolStripButton
    Friend WithEvents Label26 As Label
    Friend WithEvents tRemarkIn As TextBox
    Friend WithEvents Label27 As Label
    Friend WithEvents tRemarkOut As TextBox
    Friend WithEvents cbIsdoneContract As CheckBox
    Friend WithEvents Label28 As Label
    Friend WithEvents tWarranteeReturn As TextBox
    Friend WithEvents myPic_Guest As fn.ctrlPicture
    Friend WithEvents myPic_Contract As fn.ctrlPicture
    Friend WithEvents tsbReceiveMoney As ToolStripButton
    Friend WithEvents Label29 As Label
    Friend WithEvents tId As TextBox
    Friend WithEvents Label31 As Label
    Friend WithEvents nPayEvery As NumericUpDown
    Friend WithEvents Label30 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents ToolStrip4 As ToolStrip
    Friend WithEvents tsbSave_Out As ToolStripButton
    Friend WithEvents cbMoveOutNotify As CheckBox
End Class
