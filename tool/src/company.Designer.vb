<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class company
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
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.tbSAVE = New System.Windows.Forms.ToolStripButton()
        Me.tbLOG = New System.Windows.Forms.ToolStripButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tNameENG = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tRegisterID = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tMail = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tWebSite = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tVAT = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tHoldingTax = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tCurrency = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cbBranch = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tAddress = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tAddressENG = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tProvince = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tCountry = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tZipCode = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tPhone = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.tFax = New System.Windows.Forms.TextBox()
        Me.myPicLogo = New fn.ctrlPicture()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ToolStrip2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbSAVE, Me.tbLOG})
        Me.ToolStrip2.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Size = New System.Drawing.Size(640, 25)
        Me.ToolStrip2.TabIndex = 0
        Me.ToolStrip2.Name = "ToolStrip2"
        '
        'tbSAVE
        '
        Me.tbSAVE.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbSAVE.Size = New System.Drawing.Size(40, 22)
        Me.tbSAVE.Text = "Save"
        Me.tbSAVE.Name = "tbSAVE"
        '
        'tbLOG
        '
        Me.tbLOG.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbLOG.Size = New System.Drawing.Size(40, 22)
        Me.tbLOG.Text = "Log"
        Me.tbLOG.Name = "tbLOG"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.tName)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.tNameENG)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.tRegisterID)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.tMail)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.tWebSite)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.tVAT)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.tHoldingTax)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.tCurrency)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.cbBranch)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.tAddress)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.tAddressENG)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.tProvince)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.tCountry)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.tZipCode)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.tPhone)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.tFax)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Location = New System.Drawing.Point(12, 36)
        Me.Panel1.Size = New System.Drawing.Size(450, 510)
        Me.Panel1.TabIndex = 1
        Me.Panel1.Name = "Panel1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(8, 13)
        Me.Label1.Size = New System.Drawing.Size(140, 13)
        Me.Label1.Text = "Company name (Thai)"
        Me.Label1.Name = "Label1"
        '
        'tName
        '
        Me.tName.Location = New System.Drawing.Point(160, 10)
        Me.tName.Size = New System.Drawing.Size(270, 20)
        Me.tName.TabIndex = 1
        Me.tName.Name = "tName"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(8, 41)
        Me.Label2.Size = New System.Drawing.Size(140, 13)
        Me.Label2.Text = "Company name (English)"
        Me.Label2.Name = "Label2"
        '
        'tNameENG
        '
        Me.tNameENG.Location = New System.Drawing.Point(160, 38)
        Me.tNameENG.Size = New System.Drawing.Size(270, 20)
        Me.tNameENG.TabIndex = 2
        Me.tNameENG.Name = "tNameENG"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(8, 69)
        Me.Label3.Size = New System.Drawing.Size(140, 13)
        Me.Label3.Text = "Tax ID (13 digits)"
        Me.Label3.Name = "Label3"
        '
        'tRegisterID
        '
        Me.tRegisterID.Location = New System.Drawing.Point(160, 66)
        Me.tRegisterID.Size = New System.Drawing.Size(270, 20)
        Me.tRegisterID.TabIndex = 3
        Me.tRegisterID.Name = "tRegisterID"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Location = New System.Drawing.Point(8, 97)
        Me.Label4.Size = New System.Drawing.Size(140, 13)
        Me.Label4.Text = "E-mail"
        Me.Label4.Name = "Label4"
        '
        'tMail
        '
        Me.tMail.Location = New System.Drawing.Point(160, 94)
        Me.tMail.Size = New System.Drawing.Size(270, 20)
        Me.tMail.TabIndex = 4
        Me.tMail.Name = "tMail"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Location = New System.Drawing.Point(8, 125)
        Me.Label5.Size = New System.Drawing.Size(140, 13)
        Me.Label5.Text = "Web site"
        Me.Label5.Name = "Label5"
        '
        'tWebSite
        '
        Me.tWebSite.Location = New System.Drawing.Point(160, 122)
        Me.tWebSite.Size = New System.Drawing.Size(270, 20)
        Me.tWebSite.TabIndex = 5
        Me.tWebSite.Name = "tWebSite"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Location = New System.Drawing.Point(8, 153)
        Me.Label6.Size = New System.Drawing.Size(140, 13)
        Me.Label6.Text = "VAT (%)"
        Me.Label6.Name = "Label6"
        '
        'tVAT
        '
        Me.tVAT.Location = New System.Drawing.Point(160, 150)
        Me.tVAT.Size = New System.Drawing.Size(270, 20)
        Me.tVAT.TabIndex = 6
        Me.tVAT.Name = "tVAT"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Gray
        Me.Label7.Location = New System.Drawing.Point(8, 181)
        Me.Label7.Size = New System.Drawing.Size(140, 13)
        Me.Label7.Text = "Withholding tax (%)"
        Me.Label7.Name = "Label7"
        '
        'tHoldingTax
        '
        Me.tHoldingTax.Location = New System.Drawing.Point(160, 178)
        Me.tHoldingTax.Size = New System.Drawing.Size(270, 20)
        Me.tHoldingTax.TabIndex = 7
        Me.tHoldingTax.Name = "tHoldingTax"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Gray
        Me.Label8.Location = New System.Drawing.Point(8, 209)
        Me.Label8.Size = New System.Drawing.Size(140, 13)
        Me.Label8.Text = "Main currency"
        Me.Label8.Name = "Label8"
        '
        'tCurrency
        '
        Me.tCurrency.Location = New System.Drawing.Point(160, 206)
        Me.tCurrency.Size = New System.Drawing.Size(270, 20)
        Me.tCurrency.TabIndex = 8
        Me.tCurrency.Name = "tCurrency"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Gray
        Me.Label9.Location = New System.Drawing.Point(8, 237)
        Me.Label9.Size = New System.Drawing.Size(140, 13)
        Me.Label9.Text = "Main branch (its address)"
        Me.Label9.Name = "Label9"
        '
        'cbBranch
        '
        Me.cbBranch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBranch.Location = New System.Drawing.Point(160, 234)
        Me.cbBranch.Size = New System.Drawing.Size(270, 21)
        Me.cbBranch.TabIndex = 9
        Me.cbBranch.Name = "cbBranch"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Gray
        Me.Label10.Location = New System.Drawing.Point(8, 265)
        Me.Label10.Size = New System.Drawing.Size(140, 13)
        Me.Label10.Text = "Address (Thai)"
        Me.Label10.Name = "Label10"
        '
        'tAddress
        '
        Me.tAddress.Multiline = True
        Me.tAddress.Location = New System.Drawing.Point(160, 262)
        Me.tAddress.Size = New System.Drawing.Size(270, 46)
        Me.tAddress.TabIndex = 10
        Me.tAddress.Name = "tAddress"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Gray
        Me.Label11.Location = New System.Drawing.Point(8, 319)
        Me.Label11.Size = New System.Drawing.Size(140, 13)
        Me.Label11.Text = "Address (English)"
        Me.Label11.Name = "Label11"
        '
        'tAddressENG
        '
        Me.tAddressENG.Multiline = True
        Me.tAddressENG.Location = New System.Drawing.Point(160, 316)
        Me.tAddressENG.Size = New System.Drawing.Size(270, 46)
        Me.tAddressENG.TabIndex = 11
        Me.tAddressENG.Name = "tAddressENG"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Gray
        Me.Label12.Location = New System.Drawing.Point(8, 373)
        Me.Label12.Size = New System.Drawing.Size(140, 13)
        Me.Label12.Text = "Province"
        Me.Label12.Name = "Label12"
        '
        'tProvince
        '
        Me.tProvince.Location = New System.Drawing.Point(160, 370)
        Me.tProvince.Size = New System.Drawing.Size(270, 20)
        Me.tProvince.TabIndex = 12
        Me.tProvince.Name = "tProvince"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.Gray
        Me.Label13.Location = New System.Drawing.Point(8, 401)
        Me.Label13.Size = New System.Drawing.Size(140, 13)
        Me.Label13.Text = "Country"
        Me.Label13.Name = "Label13"
        '
        'tCountry
        '
        Me.tCountry.Location = New System.Drawing.Point(160, 398)
        Me.tCountry.Size = New System.Drawing.Size(270, 20)
        Me.tCountry.TabIndex = 13
        Me.tCountry.Name = "tCountry"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Gray
        Me.Label14.Location = New System.Drawing.Point(8, 429)
        Me.Label14.Size = New System.Drawing.Size(140, 13)
        Me.Label14.Text = "Zip code"
        Me.Label14.Name = "Label14"
        '
        'tZipCode
        '
        Me.tZipCode.Location = New System.Drawing.Point(160, 426)
        Me.tZipCode.Size = New System.Drawing.Size(270, 20)
        Me.tZipCode.TabIndex = 14
        Me.tZipCode.Name = "tZipCode"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Gray
        Me.Label15.Location = New System.Drawing.Point(8, 457)
        Me.Label15.Size = New System.Drawing.Size(140, 13)
        Me.Label15.Text = "Phone"
        Me.Label15.Name = "Label15"
        '
        'tPhone
        '
        Me.tPhone.Location = New System.Drawing.Point(160, 454)
        Me.tPhone.Size = New System.Drawing.Size(270, 20)
        Me.tPhone.TabIndex = 15
        Me.tPhone.Name = "tPhone"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.Gray
        Me.Label16.Location = New System.Drawing.Point(8, 485)
        Me.Label16.Size = New System.Drawing.Size(140, 13)
        Me.Label16.Text = "Fax"
        Me.Label16.Name = "Label16"
        '
        'tFax
        '
        Me.tFax.Location = New System.Drawing.Point(160, 482)
        Me.tFax.Size = New System.Drawing.Size(270, 20)
        Me.tFax.TabIndex = 16
        Me.tFax.Name = "tFax"
        '
        'myPicLogo
        '
        Me.myPicLogo.BackColor = System.Drawing.Color.White
        Me.myPicLogo.Location = New System.Drawing.Point(476, 36)
        Me.myPicLogo.Size = New System.Drawing.Size(150, 150)
        Me.myPicLogo.TabIndex = 2
        Me.myPicLogo.Name = "myPicLogo"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Gray
        Me.Label20.Location = New System.Drawing.Point(476, 192)
        Me.Label20.Size = New System.Drawing.Size(150, 13)
        Me.Label20.Text = "Logo (double-click to change)"
        Me.Label20.Name = "Label20"
        '
        'company
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(640, 560)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Company information"
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.myPicLogo)
        Me.Controls.Add(Me.Label20)
        Me.Name = "company"
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip2 As ToolStrip
    Friend WithEvents tbSAVE As ToolStripButton
    Friend WithEvents tbLOG As ToolStripButton
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents tName As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents tNameENG As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents tRegisterID As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents tMail As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents tWebSite As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents tVAT As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents tHoldingTax As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents tCurrency As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents cbBranch As ComboBox
    Friend WithEvents Label10 As Label
    Friend WithEvents tAddress As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents tAddressENG As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents tProvince As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents tCountry As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents tZipCode As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents tPhone As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents tFax As TextBox
    Friend WithEvents myPicLogo As fn.ctrlPicture
    Friend WithEvents Label20 As Label
End Class
