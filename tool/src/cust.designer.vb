<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cust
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cust))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lbCustomer = New System.Windows.Forms.ListBox()
        Me.myPicSupplierContact = New fn.ctrlPicture()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tChequeCond = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tCustMgr = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tCustName = New System.Windows.Forms.TextBox()
        Me.lCurrency = New System.Windows.Forms.Label()
        Me.tBillCond = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.myPicSupplierCompany = New fn.ctrlPicture()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.tCustAddr = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tTaxID = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dtpCustJoin = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tCreditAmount = New System.Windows.Forms.TextBox()
        Me.tCustCreditDay = New System.Windows.Forms.NumericUpDown()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.RadioButtonA = New System.Windows.Forms.RadioButton()
        Me.RadioButtonB = New System.Windows.Forms.RadioButton()
        Me.tCustMail = New System.Windows.Forms.TextBox()
        Me.RadioButtonC = New System.Windows.Forms.RadioButton()
        Me.cbSameAddr = New System.Windows.Forms.CheckBox()
        Me.myAttachFile = New fn.ctrlAttachFile()
        Me.tCustPhone = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tCustProvince = New System.Windows.Forms.TextBox()
        Me.tContactInfo = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.tCustFax = New System.Windows.Forms.TextBox()
        Me.tCustCountry = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.tCustContact = New System.Windows.Forms.TextBox()
        Me.tCustZipCode = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.tCustWebSite = New System.Windows.Forms.TextBox()
        Me.tCustAddrShipTo = New System.Windows.Forms.TextBox()
        Me.tCustContactPosition = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tCustRemark = New System.Windows.Forms.TextBox()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.tsbRefresh = New System.Windows.Forms.ToolStripButton()
        Me.tbADD = New System.Windows.Forms.ToolStripButton()
        Me.tbDELETE = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.tsbExport = New System.Windows.Forms.ToolStripButton()
        Me.tsbImport = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbFilter = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbSAVE = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbLOG = New System.Windows.Forms.ToolStripButton()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.tCustCreditDay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lbCustomer)
        '
        'SplitContainer1.Panel2
        '
        resources.ApplyResources(Me.SplitContainer1.Panel2, "SplitContainer1.Panel2")
        Me.SplitContainer1.Panel2.Controls.Add(Me.myPicSupplierContact)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label8)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tChequeCond)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label18)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tCustMgr)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label9)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tCustName)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lCurrency)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tBillCond)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label58)
        Me.SplitContainer1.Panel2.Controls.Add(Me.myPicSupplierCompany)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label11)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label7)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label20)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tCustAddr)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label15)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tTaxID)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label12)
        Me.SplitContainer1.Panel2.Controls.Add(Me.dtpCustJoin)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label5)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label21)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tCreditAmount)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tCustCreditDay)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label19)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label6)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label31)
        Me.SplitContainer1.Panel2.Controls.Add(Me.RadioButtonA)
        Me.SplitContainer1.Panel2.Controls.Add(Me.RadioButtonB)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tCustMail)
        Me.SplitContainer1.Panel2.Controls.Add(Me.RadioButtonC)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cbSameAddr)
        Me.SplitContainer1.Panel2.Controls.Add(Me.myAttachFile)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tCustPhone)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label13)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tCustProvince)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tContactInfo)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label16)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tCustFax)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tCustCountry)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label14)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label24)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tCustContact)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tCustZipCode)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label25)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label29)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tCustWebSite)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tCustAddrShipTo)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tCustContactPosition)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label23)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label4)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tCustRemark)
        '
        'lbCustomer
        '
        Me.lbCustomer.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.lbCustomer, "lbCustomer")
        Me.lbCustomer.FormattingEnabled = True
        Me.lbCustomer.Name = "lbCustomer"
        '
        'myPicSupplierContact
        '
        resources.ApplyResources(Me.myPicSupplierContact, "myPicSupplierContact")
        Me.myPicSupplierContact.BackColor = System.Drawing.SystemColors.Window
        Me.myPicSupplierContact.Name = "myPicSupplierContact"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.LightGray
        Me.Label8.Name = "Label8"
        '
        'tChequeCond
        '
        resources.ApplyResources(Me.tChequeCond, "tChequeCond")
        Me.tChequeCond.Name = "tChequeCond"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.ForeColor = System.Drawing.Color.Gray
        Me.Label18.Name = "Label18"
        '
        'tCustMgr
        '
        resources.ApplyResources(Me.tCustMgr, "tCustMgr")
        Me.tCustMgr.Name = "tCustMgr"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.Gray
        Me.Label9.Name = "Label9"
        '
        'tCustName
        '
        resources.ApplyResources(Me.tCustName, "tCustName")
        Me.tCustName.Name = "tCustName"
        '
        'lCurrency
        '
        resources.ApplyResources(Me.lCurrency, "lCurrency")
        Me.lCurrency.Cursor = System.Windows.Forms.Cursors.Default
        Me.lCurrency.ForeColor = System.Drawing.Color.Gray
        Me.lCurrency.Name = "lCurrency"
        '
        'tBillCond
        '
        resources.ApplyResources(Me.tBillCond, "tBillCond")
        Me.tBillCond.Name = "tBillCond"
        '
        'Label58
        '
        resources.ApplyResources(Me.Label58, "Label58")
        Me.Label58.ForeColor = System.Drawing.Color.Gray
        Me.Label58.Name = "Label58"
        '
        'myPicSupplierCompany
        '
        resources.ApplyResources(Me.myPicSupplierCompany, "myPicSupplierCompany")
        Me.myPicSupplierCompany.BackColor = System.Drawing.SystemColors.Window
        Me.myPicSupplierCompany.Name = "myPicSupplierCompany"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.Gray
        Me.Label11.Name = "Label11"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.Gray
        Me.Label7.Name = "Label7"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.ForeColor = System.Drawing.Color.Gray
        Me.Label20.Name = "Label20"
        '
        'tCustAddr
        '
        resources.ApplyResources(Me.tCustAddr, "tCustAddr")
        Me.tCustAddr.Name = "tCustAddr"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.ForeColor = System.Drawing.Color.Gray
        Me.Label15.Name = "Label15"
        '
        'tTaxID
        '
        resources.ApplyResources(Me.tTaxID, "tTaxID")
        Me.tTaxID.Name = "tTaxID"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Name = "Label12"
        '
        'dtpCustJoin
        '
        resources.ApplyResources(Me.dtpCustJoin, "dtpCustJoin")
        Me.dtpCustJoin.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCustJoin.Name = "dtpCustJoin"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Name = "Label5"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.ForeColor = System.Drawing.Color.Gray
        Me.Label21.Name = "Label21"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Name = "Label3"
        '
        'tCreditAmount
        '
        resources.ApplyResources(Me.tCreditAmount, "tCreditAmount")
        Me.tCreditAmount.Name = "tCreditAmount"
        '
        'tCustCreditDay
        '
        resources.ApplyResources(Me.tCustCreditDay, "tCustCreditDay")
        Me.tCustCreditDay.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.tCustCreditDay.Name = "tCustCreditDay"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.ForeColor = System.Drawing.Color.Gray
        Me.Label19.Name = "Label19"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Name = "Label6"
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.ForeColor = System.Drawing.Color.Gray
        Me.Label31.Name = "Label31"
        '
        'RadioButtonA
        '
        resources.ApplyResources(Me.RadioButtonA, "RadioButtonA")
        Me.RadioButtonA.Name = "RadioButtonA"
        Me.RadioButtonA.UseVisualStyleBackColor = True
        '
        'RadioButtonB
        '
        resources.ApplyResources(Me.RadioButtonB, "RadioButtonB")
        Me.RadioButtonB.Name = "RadioButtonB"
        Me.RadioButtonB.UseVisualStyleBackColor = True
        '
        'tCustMail
        '
        resources.ApplyResources(Me.tCustMail, "tCustMail")
        Me.tCustMail.Name = "tCustMail"
        '
        'RadioButtonC
        '
        resources.ApplyResources(Me.RadioButtonC, "RadioButtonC")
        Me.RadioButtonC.Checked = True
        Me.RadioButtonC.Name = "RadioButtonC"
        Me.RadioButtonC.TabStop = True
        Me.RadioButtonC.UseVisualStyleBackColor = True
        '
        'cbSameAddr
        '
        resources.ApplyResources(Me.cbSameAddr, "cbSameAddr")
        Me.cbSameAddr.ForeColor = System.Drawing.Color.Gray
        Me.cbSameAddr.Name = "cbSameAddr"
        Me.cbSameAddr.UseVisualStyleBackColor = True
        '
        'myAttachFile
        '
        resources.ApplyResources(Me.myAttachFile, "myAttachFile")
        Me.myAttachFile.BackColor = System.Drawing.Color.Transparent
        Me.myAttachFile.Name = "myAttachFile"
        '
        'tCustPhone
        '
        resources.ApplyResources(Me.tCustPhone, "tCustPhone")
        Me.tCustPhone.Name = "tCustPhone"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.Gray
        Me.Label13.Name = "Label13"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Name = "Label1"
        '
        'tCustProvince
        '
        resources.ApplyResources(Me.tCustProvince, "tCustProvince")
        Me.tCustProvince.Name = "tCustProvince"
        '
        'tContactInfo
        '
        resources.ApplyResources(Me.tContactInfo, "tContactInfo")
        Me.tContactInfo.BackColor = System.Drawing.SystemColors.Window
        Me.tContactInfo.Name = "tContactInfo"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.ForeColor = System.Drawing.Color.Gray
        Me.Label16.Name = "Label16"
        '
        'tCustFax
        '
        resources.ApplyResources(Me.tCustFax, "tCustFax")
        Me.tCustFax.Name = "tCustFax"
        '
        'tCustCountry
        '
        resources.ApplyResources(Me.tCustCountry, "tCustCountry")
        Me.tCustCountry.Name = "tCustCountry"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.Gray
        Me.Label14.Name = "Label14"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.ForeColor = System.Drawing.Color.Gray
        Me.Label24.Name = "Label24"
        '
        'tCustContact
        '
        resources.ApplyResources(Me.tCustContact, "tCustContact")
        Me.tCustContact.Name = "tCustContact"
        '
        'tCustZipCode
        '
        resources.ApplyResources(Me.tCustZipCode, "tCustZipCode")
        Me.tCustZipCode.Name = "tCustZipCode"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.ForeColor = System.Drawing.Color.Gray
        Me.Label25.Name = "Label25"
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.ForeColor = System.Drawing.Color.Gray
        Me.Label29.Name = "Label29"
        '
        'tCustWebSite
        '
        resources.ApplyResources(Me.tCustWebSite, "tCustWebSite")
        Me.tCustWebSite.Name = "tCustWebSite"
        '
        'tCustAddrShipTo
        '
        resources.ApplyResources(Me.tCustAddrShipTo, "tCustAddrShipTo")
        Me.tCustAddrShipTo.Name = "tCustAddrShipTo"
        '
        'tCustContactPosition
        '
        resources.ApplyResources(Me.tCustContactPosition, "tCustContactPosition")
        Me.tCustContactPosition.Name = "tCustContactPosition"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.ForeColor = System.Drawing.Color.LightGray
        Me.Label23.Name = "Label23"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Name = "Label2"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Name = "Label4"
        '
        'tCustRemark
        '
        resources.ApplyResources(Me.tCustRemark, "tCustRemark")
        Me.tCustRemark.Name = "tCustRemark"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbRefresh, Me.tbADD, Me.tbDELETE, Me.ToolStripSeparator1, Me.ToolStripLabel3, Me.tsbExport, Me.tsbImport, Me.ToolStripSeparator3, Me.tsbFilter, Me.ToolStripSeparator5, Me.tbSAVE, Me.ToolStripSeparator6, Me.tbLOG})
        resources.ApplyResources(Me.ToolStrip2, "ToolStrip2")
        Me.ToolStrip2.Name = "ToolStrip2"
        '
        'tsbRefresh
        '
        Me.tsbRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbRefresh, "tsbRefresh")
        Me.tsbRefresh.Name = "tsbRefresh"
        '
        'tbADD
        '
        Me.tbADD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbADD.Image = My.Resources.Resources.addA
        resources.ApplyResources(Me.tbADD, "tbADD")
        Me.tbADD.Name = "tbADD"
        '
        'tbDELETE
        '
        Me.tbDELETE.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbDELETE.Image = My.Resources.Resources.deleteA
        resources.ApplyResources(Me.tbDELETE, "tbDELETE")
        Me.tbDELETE.Name = "tbDELETE"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'ToolStripLabel3
        '
        resources.ApplyResources(Me.ToolStripLabel3, "ToolStripLabel3")
        Me.ToolStripLabel3.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        '
        'tsbExport
        '
        Me.tsbExport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbExport, "tsbExport")
        Me.tsbExport.Name = "tsbExport"
        '
        'tsbImport
        '
        Me.tsbImport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbImport, "tsbImport")
        Me.tsbImport.Name = "tsbImport"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'tsbFilter
        '
        Me.tsbFilter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbFilter.Image = My.Resources.Resources.Filter
        resources.ApplyResources(Me.tsbFilter, "tsbFilter")
        Me.tsbFilter.Name = "tsbFilter"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'tbSAVE
        '
        Me.tbSAVE.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tbSAVE, "tbSAVE")
        Me.tbSAVE.Name = "tbSAVE"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        '
        'tbLOG
        '
        Me.tbLOG.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tbLOG, "tbLOG")
        Me.tbLOG.Name = "tbLOG"
        '
        'ProgressBar1
        '
        resources.ApplyResources(Me.ProgressBar1, "ProgressBar1")
        Me.ProgressBar1.Name = "ProgressBar1"
        '
        'cust
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Name = "cust"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.tCustCreditDay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbCustomer As System.Windows.Forms.ListBox
    Friend WithEvents tCustName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tCustAddr As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tCustContact As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents tCustFax As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tCustPhone As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents dtpCustJoin As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents tCustMail As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents tCreditAmount As System.Windows.Forms.TextBox
    Friend WithEvents tCustZipCode As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents tCustCountry As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents tCustProvince As System.Windows.Forms.TextBox
    Friend WithEvents tCustCreditDay As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents tCustWebSite As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents tCustContactPosition As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tCustAddrShipTo As System.Windows.Forms.TextBox
    Friend WithEvents RadioButtonC As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonB As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonA As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tCustMgr As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents tCustRemark As System.Windows.Forms.TextBox
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents tbADD As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbDELETE As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbSAVE As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbLOG As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents tContactInfo As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents lCurrency As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents cbSameAddr As System.Windows.Forms.CheckBox
    Friend WithEvents myAttachFile As fn.ctrlAttachFile
    Friend WithEvents myPicSupplierContact As fn.ctrlPicture
    Friend WithEvents myPicSupplierCompany As fn.ctrlPicture
    Friend WithEvents tsbFilter As System.Windows.Forms.ToolStripButton
    Friend WithEvents tTaxID As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tBillCond As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tChequeCond As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents tsbRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tsbExport As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbImport As System.Windows.Forms.ToolStripButton
End Class
