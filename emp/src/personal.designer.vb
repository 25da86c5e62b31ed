<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class personal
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(personal))
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.tsbSAVE = New System.Windows.Forms.ToolStripButton()
        Me.myPic1 = New fn.ctrlPicture()
        Me.tEmpID = New System.Windows.Forms.TextBox()
        Me.tMailBiz = New System.Windows.Forms.TextBox()
        Me.tExtensionBiz = New System.Windows.Forms.TextBox()
        Me.tFirstNameEN = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.tFirstNameTH = New System.Windows.Forms.TextBox()
        Me.tLastNameEN = New System.Windows.Forms.TextBox()
        Me.tMiddleNameEN = New System.Windows.Forms.TextBox()
        Me.tMiddleNameTH = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tPhoneBiz = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.tLastNameTH = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.mySign = New fn.ctrlPicture()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cbIsCarOwner = New System.Windows.Forms.CheckBox()
        Me.cbIsSmoke = New System.Windows.Forms.CheckBox()
        Me.cbIsCrime = New System.Windows.Forms.CheckBox()
        Me.tCrime = New System.Windows.Forms.TextBox()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.rdMale = New System.Windows.Forms.RadioButton()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.cbbEmpLevel = New System.Windows.Forms.ComboBox()
        Me.bMoreReligion = New System.Windows.Forms.Button()
        Me.tNickName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbbReligion = New System.Windows.Forms.ComboBox()
        Me.rdFemal = New System.Windows.Forms.RadioButton()
        Me.bMoreNationality = New System.Windows.Forms.Button()
        Me.myPic4 = New fn.ctrlPicture()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.myPic5 = New fn.ctrlPicture()
        Me.bMoreRace = New System.Windows.Forms.Button()
        Me.dtpDrivingExpire = New System.Windows.Forms.DateTimePicker()
        Me.myPic2 = New fn.ctrlPicture()
        Me.bMoreMaritalStatus = New System.Windows.Forms.Button()
        Me.myPic3 = New fn.ctrlPicture()
        Me.bMoreMilitaryStatus = New System.Windows.Forms.Button()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.cbbMilitaryStatus = New System.Windows.Forms.ComboBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.cbbNationality = New System.Windows.Forms.ComboBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.tBloodGroup = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.cbbNamePrefix = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.dtpBirthday = New System.Windows.Forms.DateTimePicker()
        Me.cbbMaritalStatus = New System.Windows.Forms.ComboBox()
        Me.bMoreNamePrefix = New System.Windows.Forms.Button()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.cbbRace = New System.Windows.Forms.ComboBox()
        Me.tIdSSN = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.tIdOther = New System.Windows.Forms.TextBox()
        Me.tIdSIN = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.rdThirdGender = New System.Windows.Forms.RadioButton()
        Me.tIdDriving = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ToolStrip2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip2
        '
        Me.ToolStrip2.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSAVE})
        resources.ApplyResources(Me.ToolStrip2, "ToolStrip2")
        Me.ToolStrip2.Name = "ToolStrip2"
        '
        'tsbSAVE
        '
        Me.tsbSAVE.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbSAVE, "tsbSAVE")
        Me.tsbSAVE.Name = "tsbSAVE"
        '
        'myPic1
        '
        Me.myPic1.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.myPic1, "myPic1")
        Me.myPic1.Name = "myPic1"
        '
        'tEmpID
        '
        resources.ApplyResources(Me.tEmpID, "tEmpID")
        Me.tEmpID.Name = "tEmpID"
        '
        'tMailBiz
        '
        resources.ApplyResources(Me.tMailBiz, "tMailBiz")
        Me.tMailBiz.Name = "tMailBiz"
        '
        'tExtensionBiz
        '
        resources.ApplyResources(Me.tExtensionBiz, "tExtensionBiz")
        Me.tExtensionBiz.Name = "tExtensionBiz"
        '
        'tFirstNameEN
        '
        Me.tFirstNameEN.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.tFirstNameEN, "tFirstNameEN")
        Me.tFirstNameEN.Name = "tFirstNameEN"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Name = "Label4"
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.ForeColor = System.Drawing.Color.Gray
        Me.Label31.Name = "Label31"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.ForeColor = System.Drawing.Color.Gray
        Me.Label21.Name = "Label21"
        '
        'tFirstNameTH
        '
        resources.ApplyResources(Me.tFirstNameTH, "tFirstNameTH")
        Me.tFirstNameTH.Name = "tFirstNameTH"
        '
        'tLastNameEN
        '
        Me.tLastNameEN.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.tLastNameEN, "tLastNameEN")
        Me.tLastNameEN.Name = "tLastNameEN"
        '
        'tMiddleNameEN
        '
        Me.tMiddleNameEN.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.tMiddleNameEN, "tMiddleNameEN")
        Me.tMiddleNameEN.Name = "tMiddleNameEN"
        '
        'tMiddleNameTH
        '
        Me.tMiddleNameTH.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.tMiddleNameTH, "tMiddleNameTH")
        Me.tMiddleNameTH.Name = "tMiddleNameTH"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Name = "Label12"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.ForeColor = System.Drawing.Color.Gray
        Me.Label17.Name = "Label17"
        '
        'tPhoneBiz
        '
        resources.ApplyResources(Me.tPhoneBiz, "tPhoneBiz")
        Me.tPhoneBiz.Name = "tPhoneBiz"
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.ForeColor = System.Drawing.Color.Gray
        Me.Label37.Name = "Label37"
        '
        'tLastNameTH
        '
        resources.ApplyResources(Me.tLastNameTH, "tLastNameTH")
        Me.tLastNameTH.Name = "tLastNameTH"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.Gray
        Me.Label14.Name = "Label14"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.ForeColor = System.Drawing.Color.Gray
        Me.Label25.Name = "Label25"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.mySign)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.cbIsCarOwner)
        Me.Panel1.Controls.Add(Me.cbIsSmoke)
        Me.Panel1.Controls.Add(Me.cbIsCrime)
        Me.Panel1.Controls.Add(Me.tCrime)
        Me.Panel1.Controls.Add(Me.Label108)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.tMailBiz)
        Me.Panel1.Controls.Add(Me.tExtensionBiz)
        Me.Panel1.Controls.Add(Me.rdMale)
        Me.Panel1.Controls.Add(Me.tPhoneBiz)
        Me.Panel1.Controls.Add(Me.Label36)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.cbbEmpLevel)
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.bMoreReligion)
        Me.Panel1.Controls.Add(Me.tNickName)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cbbReligion)
        Me.Panel1.Controls.Add(Me.rdFemal)
        Me.Panel1.Controls.Add(Me.bMoreNationality)
        Me.Panel1.Controls.Add(Me.myPic4)
        Me.Panel1.Controls.Add(Me.Label50)
        Me.Panel1.Controls.Add(Me.myPic5)
        Me.Panel1.Controls.Add(Me.bMoreRace)
        Me.Panel1.Controls.Add(Me.dtpDrivingExpire)
        Me.Panel1.Controls.Add(Me.myPic2)
        Me.Panel1.Controls.Add(Me.bMoreMaritalStatus)
        Me.Panel1.Controls.Add(Me.myPic3)
        Me.Panel1.Controls.Add(Me.bMoreMilitaryStatus)
        Me.Panel1.Controls.Add(Me.Label49)
        Me.Panel1.Controls.Add(Me.cbbMilitaryStatus)
        Me.Panel1.Controls.Add(Me.tEmpID)
        Me.Panel1.Controls.Add(Me.Label44)
        Me.Panel1.Controls.Add(Me.myPic1)
        Me.Panel1.Controls.Add(Me.cbbNationality)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label45)
        Me.Panel1.Controls.Add(Me.tLastNameTH)
        Me.Panel1.Controls.Add(Me.tBloodGroup)
        Me.Panel1.Controls.Add(Me.Label37)
        Me.Panel1.Controls.Add(Me.Label46)
        Me.Panel1.Controls.Add(Me.cbbNamePrefix)
        Me.Panel1.Controls.Add(Me.Label32)
        Me.Panel1.Controls.Add(Me.tFirstNameEN)
        Me.Panel1.Controls.Add(Me.Label48)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.dtpBirthday)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.cbbMaritalStatus)
        Me.Panel1.Controls.Add(Me.bMoreNamePrefix)
        Me.Panel1.Controls.Add(Me.Label33)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.Label47)
        Me.Panel1.Controls.Add(Me.tMiddleNameTH)
        Me.Panel1.Controls.Add(Me.cbbRace)
        Me.Panel1.Controls.Add(Me.tFirstNameTH)
        Me.Panel1.Controls.Add(Me.tIdSSN)
        Me.Panel1.Controls.Add(Me.tMiddleNameEN)
        Me.Panel1.Controls.Add(Me.tLastNameEN)
        Me.Panel1.Controls.Add(Me.Label41)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.tIdOther)
        Me.Panel1.Controls.Add(Me.tIdSIN)
        Me.Panel1.Controls.Add(Me.Label42)
        Me.Panel1.Controls.Add(Me.Label43)
        Me.Panel1.Controls.Add(Me.rdThirdGender)
        Me.Panel1.Controls.Add(Me.tIdDriving)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label25)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'mySign
        '
        Me.mySign.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.mySign, "mySign")
        Me.mySign.Name = "mySign"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.Gray
        Me.Label8.Name = "Label8"
        '
        'cbIsCarOwner
        '
        resources.ApplyResources(Me.cbIsCarOwner, "cbIsCarOwner")
        Me.cbIsCarOwner.Name = "cbIsCarOwner"
        Me.cbIsCarOwner.UseVisualStyleBackColor = True
        '
        'cbIsSmoke
        '
        resources.ApplyResources(Me.cbIsSmoke, "cbIsSmoke")
        Me.cbIsSmoke.Name = "cbIsSmoke"
        Me.cbIsSmoke.UseVisualStyleBackColor = True
        '
        'cbIsCrime
        '
        resources.ApplyResources(Me.cbIsCrime, "cbIsCrime")
        Me.cbIsCrime.Name = "cbIsCrime"
        Me.cbIsCrime.UseVisualStyleBackColor = True
        '
        'tCrime
        '
        resources.ApplyResources(Me.tCrime, "tCrime")
        Me.tCrime.Name = "tCrime"
        '
        'Label108
        '
        resources.ApplyResources(Me.Label108, "Label108")
        Me.Label108.ForeColor = System.Drawing.Color.Gray
        Me.Label108.Name = "Label108"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Name = "Label5"
        '
        'rdMale
        '
        resources.ApplyResources(Me.rdMale, "rdMale")
        Me.rdMale.Name = "rdMale"
        Me.rdMale.UseVisualStyleBackColor = True
        '
        'Label36
        '
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.ForeColor = System.Drawing.Color.Gray
        Me.Label36.Name = "Label36"
        '
        'cbbEmpLevel
        '
        Me.cbbEmpLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbEmpLevel.FormattingEnabled = True
        Me.cbbEmpLevel.Items.AddRange(New Object() {resources.GetString("cbbEmpLevel.Items"), resources.GetString("cbbEmpLevel.Items1"), resources.GetString("cbbEmpLevel.Items2"), resources.GetString("cbbEmpLevel.Items3"), resources.GetString("cbbEmpLevel.Items4"), resources.GetString("cbbEmpLevel.Items5"), resources.GetString("cbbEmpLevel.Items6"), resources.GetString("cbbEmpLevel.Items7"), resources.GetString("cbbEmpLevel.Items8"), resources.GetString("cbbEmpLevel.Items9"), resources.GetString("cbbEmpLevel.Items10"), resources.GetString("cbbEmpLevel.Items11")})
        resources.ApplyResources(Me.cbbEmpLevel, "cbbEmpLevel")
        Me.cbbEmpLevel.Name = "cbbEmpLevel"
        '
        'bMoreReligion
        '
        Me.bMoreReligion.BackColor = System.Drawing.Color.Transparent
        Me.bMoreReligion.BackgroundImage = My.Resources.Resources.more
        resources.ApplyResources(Me.bMoreReligion, "bMoreReligion")
        Me.bMoreReligion.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bMoreReligion.FlatAppearance.BorderSize = 0
        Me.bMoreReligion.Name = "bMoreReligion"
        Me.bMoreReligion.UseVisualStyleBackColor = False
        '
        'tNickName
        '
        Me.tNickName.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.tNickName, "tNickName")
        Me.tNickName.Name = "tNickName"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.LightGray
        Me.Label1.Name = "Label1"
        '
        'cbbReligion
        '
        Me.cbbReligion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbReligion.FormattingEnabled = True
        resources.ApplyResources(Me.cbbReligion, "cbbReligion")
        Me.cbbReligion.Name = "cbbReligion"
        '
        'rdFemal
        '
        resources.ApplyResources(Me.rdFemal, "rdFemal")
        Me.rdFemal.Checked = True
        Me.rdFemal.Name = "rdFemal"
        Me.rdFemal.TabStop = True
        Me.rdFemal.UseVisualStyleBackColor = True
        '
        'bMoreNationality
        '
        Me.bMoreNationality.BackColor = System.Drawing.Color.Transparent
        Me.bMoreNationality.BackgroundImage = My.Resources.Resources.more
        resources.ApplyResources(Me.bMoreNationality, "bMoreNationality")
        Me.bMoreNationality.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bMoreNationality.FlatAppearance.BorderSize = 0
        Me.bMoreNationality.Name = "bMoreNationality"
        Me.bMoreNationality.UseVisualStyleBackColor = False
        '
        'myPic4
        '
        Me.myPic4.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.myPic4, "myPic4")
        Me.myPic4.Name = "myPic4"
        '
        'Label50
        '
        resources.ApplyResources(Me.Label50, "Label50")
        Me.Label50.ForeColor = System.Drawing.Color.Gray
        Me.Label50.Name = "Label50"
        '
        'myPic5
        '
        Me.myPic5.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.myPic5, "myPic5")
        Me.myPic5.Name = "myPic5"
        '
        'bMoreRace
        '
        Me.bMoreRace.BackColor = System.Drawing.Color.Transparent
        Me.bMoreRace.BackgroundImage = My.Resources.Resources.more
        resources.ApplyResources(Me.bMoreRace, "bMoreRace")
        Me.bMoreRace.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bMoreRace.FlatAppearance.BorderSize = 0
        Me.bMoreRace.Name = "bMoreRace"
        Me.bMoreRace.UseVisualStyleBackColor = False
        '
        'dtpDrivingExpire
        '
        resources.ApplyResources(Me.dtpDrivingExpire, "dtpDrivingExpire")
        Me.dtpDrivingExpire.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDrivingExpire.Name = "dtpDrivingExpire"
        Me.dtpDrivingExpire.Value = New Date(2999, 1, 1, 23, 25, 0, 0)
        '
        'myPic2
        '
        Me.myPic2.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.myPic2, "myPic2")
        Me.myPic2.Name = "myPic2"
        '
        'bMoreMaritalStatus
        '
        Me.bMoreMaritalStatus.BackColor = System.Drawing.Color.Transparent
        Me.bMoreMaritalStatus.BackgroundImage = My.Resources.Resources.more
        resources.ApplyResources(Me.bMoreMaritalStatus, "bMoreMaritalStatus")
        Me.bMoreMaritalStatus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bMoreMaritalStatus.FlatAppearance.BorderSize = 0
        Me.bMoreMaritalStatus.Name = "bMoreMaritalStatus"
        Me.bMoreMaritalStatus.UseVisualStyleBackColor = False
        '
        'myPic3
        '
        Me.myPic3.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.myPic3, "myPic3")
        Me.myPic3.Name = "myPic3"
        '
        'bMoreMilitaryStatus
        '
        Me.bMoreMilitaryStatus.BackColor = System.Drawing.Color.Transparent
        Me.bMoreMilitaryStatus.BackgroundImage = My.Resources.Resources.more
        resources.ApplyResources(Me.bMoreMilitaryStatus, "bMoreMilitaryStatus")
        Me.bMoreMilitaryStatus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bMoreMilitaryStatus.FlatAppearance.BorderSize = 0
        Me.bMoreMilitaryStatus.Name = "bMoreMilitaryStatus"
        Me.bMoreMilitaryStatus.UseVisualStyleBackColor = False
        '
        'Label49
        '
        resources.ApplyResources(Me.Label49, "Label49")
        Me.Label49.ForeColor = System.Drawing.Color.Gray
        Me.Label49.Name = "Label49"
        '
        'cbbMilitaryStatus
        '
        Me.cbbMilitaryStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbMilitaryStatus.FormattingEnabled = True
        resources.ApplyResources(Me.cbbMilitaryStatus, "cbbMilitaryStatus")
        Me.cbbMilitaryStatus.Name = "cbbMilitaryStatus"
        '
        'Label44
        '
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.ForeColor = System.Drawing.Color.Gray
        Me.Label44.Name = "Label44"
        '
        'cbbNationality
        '
        Me.cbbNationality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbNationality.FormattingEnabled = True
        resources.ApplyResources(Me.cbbNationality, "cbbNationality")
        Me.cbbNationality.Name = "cbbNationality"
        '
        'Label45
        '
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.ForeColor = System.Drawing.Color.Gray
        Me.Label45.Name = "Label45"
        '
        'tBloodGroup
        '
        resources.ApplyResources(Me.tBloodGroup, "tBloodGroup")
        Me.tBloodGroup.Name = "tBloodGroup"
        '
        'Label46
        '
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.ForeColor = System.Drawing.Color.Gray
        Me.Label46.Name = "Label46"
        '
        'cbbNamePrefix
        '
        Me.cbbNamePrefix.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbNamePrefix.FormattingEnabled = True
        resources.ApplyResources(Me.cbbNamePrefix, "cbbNamePrefix")
        Me.cbbNamePrefix.Name = "cbbNamePrefix"
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.ForeColor = System.Drawing.Color.Gray
        Me.Label32.Name = "Label32"
        '
        'Label48
        '
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.ForeColor = System.Drawing.Color.Gray
        Me.Label48.Name = "Label48"
        '
        'dtpBirthday
        '
        resources.ApplyResources(Me.dtpBirthday, "dtpBirthday")
        Me.dtpBirthday.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBirthday.Name = "dtpBirthday"
        Me.dtpBirthday.Value = New Date(2999, 1, 1, 23, 25, 0, 0)
        '
        'cbbMaritalStatus
        '
        Me.cbbMaritalStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbMaritalStatus.FormattingEnabled = True
        resources.ApplyResources(Me.cbbMaritalStatus, "cbbMaritalStatus")
        Me.cbbMaritalStatus.Name = "cbbMaritalStatus"
        '
        'bMoreNamePrefix
        '
        Me.bMoreNamePrefix.BackColor = System.Drawing.Color.Transparent
        Me.bMoreNamePrefix.BackgroundImage = My.Resources.Resources.more
        resources.ApplyResources(Me.bMoreNamePrefix, "bMoreNamePrefix")
        Me.bMoreNamePrefix.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bMoreNamePrefix.FlatAppearance.BorderSize = 0
        Me.bMoreNamePrefix.Name = "bMoreNamePrefix"
        Me.bMoreNamePrefix.UseVisualStyleBackColor = False
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.ForeColor = System.Drawing.Color.Gray
        Me.Label33.Name = "Label33"
        '
        'Label47
        '
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.ForeColor = System.Drawing.Color.Gray
        Me.Label47.Name = "Label47"
        '
        'cbbRace
        '
        Me.cbbRace.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbRace.FormattingEnabled = True
        resources.ApplyResources(Me.cbbRace, "cbbRace")
        Me.cbbRace.Name = "cbbRace"
        '
        'tIdSSN
        '
        Me.tIdSSN.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.tIdSSN, "tIdSSN")
        Me.tIdSSN.Name = "tIdSSN"
        '
        'Label41
        '
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.ForeColor = System.Drawing.Color.Gray
        Me.Label41.Name = "Label41"
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.ForeColor = System.Drawing.Color.Gray
        Me.Label26.Name = "Label26"
        '
        'tIdOther
        '
        Me.tIdOther.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.tIdOther, "tIdOther")
        Me.tIdOther.Name = "tIdOther"
        '
        'tIdSIN
        '
        Me.tIdSIN.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.tIdSIN, "tIdSIN")
        Me.tIdSIN.Name = "tIdSIN"
        '
        'Label42
        '
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.ForeColor = System.Drawing.Color.Gray
        Me.Label42.Name = "Label42"
        '
        'Label43
        '
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.ForeColor = System.Drawing.Color.Gray
        Me.Label43.Name = "Label43"
        '
        'rdThirdGender
        '
        resources.ApplyResources(Me.rdThirdGender, "rdThirdGender")
        Me.rdThirdGender.Name = "rdThirdGender"
        Me.rdThirdGender.UseVisualStyleBackColor = True
        '
        'tIdDriving
        '
        Me.tIdDriving.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.tIdDriving, "tIdDriving")
        Me.tIdDriving.Name = "tIdDriving"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.ForeColor = System.Drawing.Color.Gray
        Me.Label18.Name = "Label18"
        '
        'personal
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "personal"
        Me.ShowInTaskbar = False
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSAVE As System.Windows.Forms.ToolStripButton
    Friend WithEvents myPic1 As fn.ctrlPicture
    Friend WithEvents tEmpID As System.Windows.Forms.TextBox
    Friend WithEvents tMailBiz As System.Windows.Forms.TextBox
    Friend WithEvents tExtensionBiz As System.Windows.Forms.TextBox
    Friend WithEvents tFirstNameEN As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents tFirstNameTH As System.Windows.Forms.TextBox
    Friend WithEvents tLastNameEN As System.Windows.Forms.TextBox
    Friend WithEvents tMiddleNameEN As System.Windows.Forms.TextBox
    Friend WithEvents tMiddleNameTH As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents tPhoneBiz As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents tLastNameTH As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents tIdSSN As System.Windows.Forms.TextBox
    Friend WithEvents cbbEmpLevel As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents rdThirdGender As System.Windows.Forms.RadioButton
    Friend WithEvents tIdSIN As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents bMoreReligion As System.Windows.Forms.Button
    Friend WithEvents tIdOther As System.Windows.Forms.TextBox
    Friend WithEvents cbbReligion As System.Windows.Forms.ComboBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents bMoreNationality As System.Windows.Forms.Button
    Friend WithEvents tIdDriving As System.Windows.Forms.TextBox
    Friend WithEvents bMoreRace As System.Windows.Forms.Button
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents bMoreMaritalStatus As System.Windows.Forms.Button
    Friend WithEvents cbIsSmoke As System.Windows.Forms.CheckBox
    Friend WithEvents bMoreMilitaryStatus As System.Windows.Forms.Button
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents cbbMilitaryStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents bMoreNamePrefix As System.Windows.Forms.Button
    Friend WithEvents cbbNationality As System.Windows.Forms.ComboBox
    Friend WithEvents cbbNamePrefix As System.Windows.Forms.ComboBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents tBloodGroup As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents dtpBirthday As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents cbbRace As System.Windows.Forms.ComboBox
    Friend WithEvents tCrime As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents dtpDrivingExpire As System.Windows.Forms.DateTimePicker
    Friend WithEvents cbIsCrime As System.Windows.Forms.CheckBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents cbbMaritalStatus As System.Windows.Forms.ComboBox
    Friend WithEvents rdFemal As System.Windows.Forms.RadioButton
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents tNickName As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents rdMale As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents myPic4 As fn.ctrlPicture
    Friend WithEvents myPic5 As fn.ctrlPicture
    Friend WithEvents myPic2 As fn.ctrlPicture
    Friend WithEvents myPic3 As fn.ctrlPicture
    Friend WithEvents cbIsCarOwner As System.Windows.Forms.CheckBox
    Friend WithEvents mySign As fn.ctrlPicture
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
