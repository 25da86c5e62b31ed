<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class select_customer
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.tCustContact = New System.Windows.Forms.TextBox()
        Me.PanelQuotation = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tCustAddrShipTo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tCustID = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.tCustRemark = New System.Windows.Forms.TextBox()
        Me.RadioButtonC = New System.Windows.Forms.RadioButton()
        Me.RadioButtonB = New System.Windows.Forms.RadioButton()
        Me.RadioButtonA = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tContactInfo = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tCustContactPosition = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tCustWebSite = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tCustFax = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tCustPhone = New System.Windows.Forms.TextBox()
        Me.tCustMail = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tCustName = New System.Windows.Forms.TextBox()
        Me.tCustAddr = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.bFilterList = New System.Windows.Forms.Button()
        Me.tFilterCust = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tFilterCreateBy = New System.Windows.Forms.TextBox()
        Me.lbCustomer = New System.Windows.Forms.ListBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.PanelQuotation.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(488, 435)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 40)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 34)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "ตกลง"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.AutoSize = True
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 34)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "ยกเลิก"
        '
        'tCustContact
        '
        Me.tCustContact.Location = New System.Drawing.Point(9, 44)
        Me.tCustContact.MaxLength = 50
        Me.tCustContact.Name = "tCustContact"
        Me.tCustContact.Size = New System.Drawing.Size(176, 24)
        Me.tCustContact.TabIndex = 796
        '
        'PanelQuotation
        '
        Me.PanelQuotation.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelQuotation.Controls.Add(Me.Label5)
        Me.PanelQuotation.Controls.Add(Me.tCustAddrShipTo)
        Me.PanelQuotation.Controls.Add(Me.Label1)
        Me.PanelQuotation.Controls.Add(Me.tCustID)
        Me.PanelQuotation.Controls.Add(Me.Label20)
        Me.PanelQuotation.Controls.Add(Me.tCustRemark)
        Me.PanelQuotation.Controls.Add(Me.RadioButtonC)
        Me.PanelQuotation.Controls.Add(Me.RadioButtonB)
        Me.PanelQuotation.Controls.Add(Me.RadioButtonA)
        Me.PanelQuotation.Controls.Add(Me.Label6)
        Me.PanelQuotation.Controls.Add(Me.GroupBox1)
        Me.PanelQuotation.Controls.Add(Me.tCustWebSite)
        Me.PanelQuotation.Controls.Add(Me.Label25)
        Me.PanelQuotation.Controls.Add(Me.Label14)
        Me.PanelQuotation.Controls.Add(Me.tCustFax)
        Me.PanelQuotation.Controls.Add(Me.Label13)
        Me.PanelQuotation.Controls.Add(Me.tCustPhone)
        Me.PanelQuotation.Controls.Add(Me.tCustMail)
        Me.PanelQuotation.Controls.Add(Me.Label19)
        Me.PanelQuotation.Controls.Add(Me.Label3)
        Me.PanelQuotation.Controls.Add(Me.Label12)
        Me.PanelQuotation.Controls.Add(Me.tCustName)
        Me.PanelQuotation.Controls.Add(Me.tCustAddr)
        Me.PanelQuotation.Enabled = False
        Me.PanelQuotation.Location = New System.Drawing.Point(157, 7)
        Me.PanelQuotation.Name = "PanelQuotation"
        Me.PanelQuotation.Size = New System.Drawing.Size(477, 420)
        Me.PanelQuotation.TabIndex = 883
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Location = New System.Drawing.Point(3, 157)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(82, 17)
        Me.Label5.TabIndex = 899
        Me.Label5.Text = "ที่อยู่ในการจัดส่ง"
        '
        'tCustAddrShipTo
        '
        Me.tCustAddrShipTo.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tCustAddrShipTo.Location = New System.Drawing.Point(91, 138)
        Me.tCustAddrShipTo.MaxLength = 50
        Me.tCustAddrShipTo.Multiline = True
        Me.tCustAddrShipTo.Name = "tCustAddrShipTo"
        Me.tCustAddrShipTo.Size = New System.Drawing.Size(176, 46)
        Me.tCustAddrShipTo.TabIndex = 898
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(31, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 17)
        Me.Label1.TabIndex = 897
        Me.Label1.Text = "รหัสลูกค้า"
        '
        'tCustID
        '
        Me.tCustID.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tCustID.Location = New System.Drawing.Point(91, 26)
        Me.tCustID.MaxLength = 50
        Me.tCustID.Name = "tCustID"
        Me.tCustID.Size = New System.Drawing.Size(176, 24)
        Me.tCustID.TabIndex = 896
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Gray
        Me.Label20.Location = New System.Drawing.Point(34, 299)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(51, 17)
        Me.Label20.TabIndex = 895
        Me.Label20.Text = "หมายเหตุ"
        '
        'tCustRemark
        '
        Me.tCustRemark.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tCustRemark.Location = New System.Drawing.Point(91, 280)
        Me.tCustRemark.MaxLength = 50
        Me.tCustRemark.Multiline = True
        Me.tCustRemark.Name = "tCustRemark"
        Me.tCustRemark.Size = New System.Drawing.Size(176, 53)
        Me.tCustRemark.TabIndex = 894
        '
        'RadioButtonC
        '
        Me.RadioButtonC.AutoSize = True
        Me.RadioButtonC.Checked = True
        Me.RadioButtonC.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonC.Location = New System.Drawing.Point(167, 339)
        Me.RadioButtonC.Name = "RadioButtonC"
        Me.RadioButtonC.Size = New System.Drawing.Size(33, 21)
        Me.RadioButtonC.TabIndex = 887
        Me.RadioButtonC.TabStop = True
        Me.RadioButtonC.Text = "C"
        Me.RadioButtonC.UseVisualStyleBackColor = True
        '
        'RadioButtonB
        '
        Me.RadioButtonB.AutoSize = True
        Me.RadioButtonB.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonB.Location = New System.Drawing.Point(129, 339)
        Me.RadioButtonB.Name = "RadioButtonB"
        Me.RadioButtonB.Size = New System.Drawing.Size(33, 21)
        Me.RadioButtonB.TabIndex = 886
        Me.RadioButtonB.Text = "B"
        Me.RadioButtonB.UseVisualStyleBackColor = True
        '
        'RadioButtonA
        '
        Me.RadioButtonA.AutoSize = True
        Me.RadioButtonA.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonA.Location = New System.Drawing.Point(91, 339)
        Me.RadioButtonA.Name = "RadioButtonA"
        Me.RadioButtonA.Size = New System.Drawing.Size(34, 21)
        Me.RadioButtonA.TabIndex = 885
        Me.RadioButtonA.Text = "A"
        Me.RadioButtonA.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Location = New System.Drawing.Point(9, 339)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(76, 17)
        Me.Label6.TabIndex = 884
        Me.Label6.Text = "ระดับของลูกค้า"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tContactInfo)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.tCustContactPosition)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.tCustContact)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(273, 26)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(194, 364)
        Me.GroupBox1.TabIndex = 881
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ผู้ติดต่อฝั่งลูกค้า"
        '
        'tContactInfo
        '
        Me.tContactInfo.Location = New System.Drawing.Point(9, 130)
        Me.tContactInfo.MaxLength = 50
        Me.tContactInfo.Name = "tContactInfo"
        Me.tContactInfo.Size = New System.Drawing.Size(176, 24)
        Me.tContactInfo.TabIndex = 883
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Gray
        Me.Label8.Location = New System.Drawing.Point(6, 114)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 17)
        Me.Label8.TabIndex = 884
        Me.Label8.Text = "ข้อมูลการติดต่อ"
        '
        'tCustContactPosition
        '
        Me.tCustContactPosition.Location = New System.Drawing.Point(9, 87)
        Me.tCustContactPosition.MaxLength = 50
        Me.tCustContactPosition.Name = "tCustContactPosition"
        Me.tCustContactPosition.Size = New System.Drawing.Size(176, 24)
        Me.tCustContactPosition.TabIndex = 881
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Location = New System.Drawing.Point(6, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 17)
        Me.Label4.TabIndex = 882
        Me.Label4.Text = "ตำแหน่ง"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(9, 160)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(176, 176)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 878
        Me.PictureBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(6, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 17)
        Me.Label2.TabIndex = 880
        Me.Label2.Text = "ชื่อ"
        '
        'tCustWebSite
        '
        Me.tCustWebSite.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tCustWebSite.Location = New System.Drawing.Point(91, 366)
        Me.tCustWebSite.MaxLength = 50
        Me.tCustWebSite.Name = "tCustWebSite"
        Me.tCustWebSite.Size = New System.Drawing.Size(176, 24)
        Me.tCustWebSite.TabIndex = 876
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Gray
        Me.Label25.Location = New System.Drawing.Point(46, 369)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(39, 17)
        Me.Label25.TabIndex = 877
        Me.Label25.Text = "เว็บไซต์"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Gray
        Me.Label14.Location = New System.Drawing.Point(60, 193)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(25, 17)
        Me.Label14.TabIndex = 801
        Me.Label14.Text = "เมล์"
        '
        'tCustFax
        '
        Me.tCustFax.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tCustFax.Location = New System.Drawing.Point(91, 250)
        Me.tCustFax.MaxLength = 50
        Me.tCustFax.Name = "tCustFax"
        Me.tCustFax.Size = New System.Drawing.Size(176, 24)
        Me.tCustFax.TabIndex = 800
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Gray
        Me.Label13.Location = New System.Drawing.Point(39, 221)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(46, 17)
        Me.Label13.TabIndex = 799
        Me.Label13.Text = "โทรศัพท์"
        '
        'tCustPhone
        '
        Me.tCustPhone.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tCustPhone.Location = New System.Drawing.Point(91, 220)
        Me.tCustPhone.MaxLength = 50
        Me.tCustPhone.Name = "tCustPhone"
        Me.tCustPhone.Size = New System.Drawing.Size(176, 24)
        Me.tCustPhone.TabIndex = 798
        '
        'tCustMail
        '
        Me.tCustMail.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tCustMail.Location = New System.Drawing.Point(91, 190)
        Me.tCustMail.MaxLength = 50
        Me.tCustMail.Name = "tCustMail"
        Me.tCustMail.Size = New System.Drawing.Size(176, 24)
        Me.tCustMail.TabIndex = 861
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Gray
        Me.Label19.Location = New System.Drawing.Point(50, 253)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(35, 17)
        Me.Label19.TabIndex = 862
        Me.Label19.Text = "แฟกซ์"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(57, 105)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(28, 17)
        Me.Label3.TabIndex = 795
        Me.Label3.Text = "ที่อยู่"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Gray
        Me.Label12.Location = New System.Drawing.Point(12, 59)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(73, 17)
        Me.Label12.TabIndex = 787
        Me.Label12.Text = "ชื่อบริษัทลูกค้า"
        '
        'tCustName
        '
        Me.tCustName.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tCustName.Location = New System.Drawing.Point(91, 56)
        Me.tCustName.MaxLength = 50
        Me.tCustName.Name = "tCustName"
        Me.tCustName.Size = New System.Drawing.Size(176, 24)
        Me.tCustName.TabIndex = 749
        '
        'tCustAddr
        '
        Me.tCustAddr.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tCustAddr.Location = New System.Drawing.Point(91, 86)
        Me.tCustAddr.MaxLength = 50
        Me.tCustAddr.Multiline = True
        Me.tCustAddr.Name = "tCustAddr"
        Me.tCustAddr.Size = New System.Drawing.Size(176, 46)
        Me.tCustAddr.TabIndex = 702
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Gray
        Me.Label7.Location = New System.Drawing.Point(2, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 17)
        Me.Label7.TabIndex = 878
        Me.Label7.Text = "ชื่อผู้ติดต่อ"
        '
        'bFilterList
        '
        Me.bFilterList.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bFilterList.Location = New System.Drawing.Point(5, 98)
        Me.bFilterList.Name = "bFilterList"
        Me.bFilterList.Size = New System.Drawing.Size(79, 30)
        Me.bFilterList.TabIndex = 882
        Me.bFilterList.Text = "กรองข้อมูล"
        Me.bFilterList.UseVisualStyleBackColor = True
        '
        'tFilterCust
        '
        Me.tFilterCust.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tFilterCust.Location = New System.Drawing.Point(5, 21)
        Me.tFilterCust.MaxLength = 50
        Me.tFilterCust.Name = "tFilterCust"
        Me.tFilterCust.Size = New System.Drawing.Size(146, 24)
        Me.tFilterCust.TabIndex = 881
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Gray
        Me.Label9.Location = New System.Drawing.Point(2, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(61, 17)
        Me.Label9.TabIndex = 880
        Me.Label9.Text = "บริษัทลูกค้า"
        '
        'tFilterCreateBy
        '
        Me.tFilterCreateBy.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tFilterCreateBy.Location = New System.Drawing.Point(5, 68)
        Me.tFilterCreateBy.MaxLength = 50
        Me.tFilterCreateBy.Name = "tFilterCreateBy"
        Me.tFilterCreateBy.Size = New System.Drawing.Size(146, 24)
        Me.tFilterCreateBy.TabIndex = 879
        '
        'lbCustomer
        '
        Me.lbCustomer.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCustomer.FormattingEnabled = True
        Me.lbCustomer.ItemHeight = 17
        Me.lbCustomer.Location = New System.Drawing.Point(5, 134)
        Me.lbCustomer.Name = "lbCustomer"
        Me.lbCustomer.Size = New System.Drawing.Size(146, 293)
        Me.lbCustomer.TabIndex = 876
        '
        'select_customer
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(646, 487)
        Me.Controls.Add(Me.PanelQuotation)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.bFilterList)
        Me.Controls.Add(Me.tFilterCust)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.tFilterCreateBy)
        Me.Controls.Add(Me.lbCustomer)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "select_customer"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "เลือกลูกค้า"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.PanelQuotation.ResumeLayout(False)
        Me.PanelQuotation.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents OK_Button As Button
    Friend WithEvents Cancel_Button As Button
    Friend WithEvents tCustContact As TextBox
    Friend WithEvents PanelQuotation As Panel
    Friend WithEvents Label20 As Label
    Friend WithEvents tCustRemark As TextBox
    Friend WithEvents RadioButtonC As RadioButton
    Friend WithEvents RadioButtonB As RadioButton
    Friend WithEvents RadioButtonA As RadioButton
    Friend WithEvents Label6 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents tCustContactPosition As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label2 As Label
    Friend WithEvents tCustWebSite As TextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents tCustFax As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents tCustPhone As TextBox
    Friend WithEvents tCustMail As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents tCustName As TextBox
    Friend WithEvents tCustAddr As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents bFilterList As Button
    Friend WithEvents tFilterCust As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents tFilterCreateBy As TextBox
    Friend WithEvents lbCustomer As ListBox
    Friend WithEvents Label1 As Label
    Friend WithEvents tCustID As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents tCustAddrShipTo As TextBox
    Friend WithEvents tContactInfo As TextBox
    Friend WithEvents Label8 As Label
End Class
