<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ask_EmpCardParam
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Ask_EmpCardParam))
        Me.bFilter = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.numCardWidth = New System.Windows.Forms.NumericUpDown()
        Me.numCardHeight = New System.Windows.Forms.NumericUpDown()
        Me.numFontCompany = New System.Windows.Forms.NumericUpDown()
        Me.numLogoWidth = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.numLogoY = New System.Windows.Forms.NumericUpDown()
        Me.numLogoX = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.numCompanyY = New System.Windows.Forms.NumericUpDown()
        Me.numCompanyX = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.numAddr1Y = New System.Windows.Forms.NumericUpDown()
        Me.numAddr1X = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.numAddr2Y = New System.Windows.Forms.NumericUpDown()
        Me.numAddr2X = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.numEmpNameY = New System.Windows.Forms.NumericUpDown()
        Me.numEmpNameX = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.numEmpPositionY = New System.Windows.Forms.NumericUpDown()
        Me.numEmpPositionX = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.numPhotoHeight = New System.Windows.Forms.NumericUpDown()
        Me.numFontAddr = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.numFontPosition = New System.Windows.Forms.NumericUpDown()
        Me.numFontName = New System.Windows.Forms.NumericUpDown()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.numFontBarcode = New System.Windows.Forms.NumericUpDown()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.tsbSAVE = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbRESTORE = New System.Windows.Forms.ToolStripButton()
        CType(Me.numCardWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCardHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numFontCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLogoWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLogoY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLogoX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCompanyY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCompanyX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAddr1Y, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAddr1X, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAddr2Y, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAddr2X, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numEmpNameY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numEmpNameX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numEmpPositionY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numEmpPositionX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPhotoHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numFontAddr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numFontPosition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numFontName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numFontBarcode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'bFilter
        '
        resources.ApplyResources(Me.bFilter, "bFilter")
        Me.bFilter.Name = "bFilter"
        Me.bFilter.UseVisualStyleBackColor = True
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.Gray
        Me.Label10.Name = "Label10"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Name = "Label1"
        '
        'numCardWidth
        '
        resources.ApplyResources(Me.numCardWidth, "numCardWidth")
        Me.numCardWidth.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.numCardWidth.Name = "numCardWidth"
        '
        'numCardHeight
        '
        resources.ApplyResources(Me.numCardHeight, "numCardHeight")
        Me.numCardHeight.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.numCardHeight.Name = "numCardHeight"
        '
        'numFontCompany
        '
        resources.ApplyResources(Me.numFontCompany, "numFontCompany")
        Me.numFontCompany.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.numFontCompany.Name = "numFontCompany"
        '
        'numLogoWidth
        '
        resources.ApplyResources(Me.numLogoWidth, "numLogoWidth")
        Me.numLogoWidth.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.numLogoWidth.Name = "numLogoWidth"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Name = "Label2"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Name = "Label4"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Name = "Label5"
        '
        'numLogoY
        '
        resources.ApplyResources(Me.numLogoY, "numLogoY")
        Me.numLogoY.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.numLogoY.Name = "numLogoY"
        '
        'numLogoX
        '
        resources.ApplyResources(Me.numLogoX, "numLogoX")
        Me.numLogoX.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.numLogoX.Name = "numLogoX"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Name = "Label6"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.Gray
        Me.Label7.Name = "Label7"
        '
        'numCompanyY
        '
        resources.ApplyResources(Me.numCompanyY, "numCompanyY")
        Me.numCompanyY.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.numCompanyY.Name = "numCompanyY"
        '
        'numCompanyX
        '
        resources.ApplyResources(Me.numCompanyX, "numCompanyX")
        Me.numCompanyX.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.numCompanyX.Name = "numCompanyX"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.Gray
        Me.Label8.Name = "Label8"
        '
        'numAddr1Y
        '
        resources.ApplyResources(Me.numAddr1Y, "numAddr1Y")
        Me.numAddr1Y.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.numAddr1Y.Name = "numAddr1Y"
        '
        'numAddr1X
        '
        resources.ApplyResources(Me.numAddr1X, "numAddr1X")
        Me.numAddr1X.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.numAddr1X.Name = "numAddr1X"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.Gray
        Me.Label9.Name = "Label9"
        '
        'numAddr2Y
        '
        resources.ApplyResources(Me.numAddr2Y, "numAddr2Y")
        Me.numAddr2Y.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.numAddr2Y.Name = "numAddr2Y"
        '
        'numAddr2X
        '
        resources.ApplyResources(Me.numAddr2X, "numAddr2X")
        Me.numAddr2X.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.numAddr2X.Name = "numAddr2X"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.Gray
        Me.Label11.Name = "Label11"
        '
        'numEmpNameY
        '
        resources.ApplyResources(Me.numEmpNameY, "numEmpNameY")
        Me.numEmpNameY.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.numEmpNameY.Name = "numEmpNameY"
        '
        'numEmpNameX
        '
        resources.ApplyResources(Me.numEmpNameX, "numEmpNameX")
        Me.numEmpNameX.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.numEmpNameX.Name = "numEmpNameX"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.Gray
        Me.Label12.Name = "Label12"
        '
        'numEmpPositionY
        '
        resources.ApplyResources(Me.numEmpPositionY, "numEmpPositionY")
        Me.numEmpPositionY.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.numEmpPositionY.Name = "numEmpPositionY"
        '
        'numEmpPositionX
        '
        resources.ApplyResources(Me.numEmpPositionX, "numEmpPositionX")
        Me.numEmpPositionX.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.numEmpPositionX.Name = "numEmpPositionX"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.Gray
        Me.Label13.Name = "Label13"
        '
        'numPhotoHeight
        '
        resources.ApplyResources(Me.numPhotoHeight, "numPhotoHeight")
        Me.numPhotoHeight.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.numPhotoHeight.Name = "numPhotoHeight"
        '
        'numFontAddr
        '
        resources.ApplyResources(Me.numFontAddr, "numFontAddr")
        Me.numFontAddr.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.numFontAddr.Name = "numFontAddr"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.Gray
        Me.Label14.Name = "Label14"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.ForeColor = System.Drawing.Color.Gray
        Me.Label15.Name = "Label15"
        '
        'numFontPosition
        '
        resources.ApplyResources(Me.numFontPosition, "numFontPosition")
        Me.numFontPosition.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.numFontPosition.Name = "numFontPosition"
        '
        'numFontName
        '
        resources.ApplyResources(Me.numFontName, "numFontName")
        Me.numFontName.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.numFontName.Name = "numFontName"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.ForeColor = System.Drawing.Color.Gray
        Me.Label16.Name = "Label16"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.ForeColor = System.Drawing.Color.Gray
        Me.Label17.Name = "Label17"
        '
        'numFontBarcode
        '
        resources.ApplyResources(Me.numFontBarcode, "numFontBarcode")
        Me.numFontBarcode.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.numFontBarcode.Name = "numFontBarcode"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.ForeColor = System.Drawing.Color.Gray
        Me.Label18.Name = "Label18"
        '
        'ToolStrip2
        '
        resources.ApplyResources(Me.ToolStrip2, "ToolStrip2")
        Me.ToolStrip2.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSAVE, Me.ToolStripSeparator1, Me.tsbRESTORE})
        Me.ToolStrip2.Name = "ToolStrip2"
        '
        'tsbSAVE
        '
        resources.ApplyResources(Me.tsbSAVE, "tsbSAVE")
        Me.tsbSAVE.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSAVE.Name = "tsbSAVE"
        '
        'ToolStripSeparator1
        '
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'tsbRESTORE
        '
        resources.ApplyResources(Me.tsbRESTORE, "tsbRESTORE")
        Me.tsbRESTORE.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbRESTORE.Name = "tsbRESTORE"
        '
        'Ask_EmpCardParam
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.numFontBarcode)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.numFontPosition)
        Me.Controls.Add(Me.numFontName)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.numPhotoHeight)
        Me.Controls.Add(Me.numFontAddr)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.numEmpPositionY)
        Me.Controls.Add(Me.numEmpPositionX)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.numEmpNameY)
        Me.Controls.Add(Me.numEmpNameX)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.numAddr2Y)
        Me.Controls.Add(Me.numAddr2X)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.numAddr1Y)
        Me.Controls.Add(Me.numAddr1X)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.numCompanyY)
        Me.Controls.Add(Me.numCompanyX)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.numLogoY)
        Me.Controls.Add(Me.numLogoX)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.numFontCompany)
        Me.Controls.Add(Me.numLogoWidth)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.numCardHeight)
        Me.Controls.Add(Me.numCardWidth)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.bFilter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Ask_EmpCardParam"
        Me.ShowInTaskbar = False
        CType(Me.numCardWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCardHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numFontCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLogoWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLogoY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLogoX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCompanyY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCompanyX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAddr1Y, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAddr1X, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAddr2Y, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAddr2X, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numEmpNameY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numEmpNameX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numEmpPositionY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numEmpPositionX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPhotoHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numFontAddr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numFontPosition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numFontName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numFontBarcode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents bFilter As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents numCardWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents numCardHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents numFontCompany As System.Windows.Forms.NumericUpDown
    Friend WithEvents numLogoWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents numLogoY As System.Windows.Forms.NumericUpDown
    Friend WithEvents numLogoX As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents numCompanyY As System.Windows.Forms.NumericUpDown
    Friend WithEvents numCompanyX As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents numAddr1Y As System.Windows.Forms.NumericUpDown
    Friend WithEvents numAddr1X As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents numAddr2Y As System.Windows.Forms.NumericUpDown
    Friend WithEvents numAddr2X As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents numEmpNameY As System.Windows.Forms.NumericUpDown
    Friend WithEvents numEmpNameX As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents numEmpPositionY As System.Windows.Forms.NumericUpDown
    Friend WithEvents numEmpPositionX As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents numPhotoHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents numFontAddr As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents numFontPosition As System.Windows.Forms.NumericUpDown
    Friend WithEvents numFontName As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents numFontBarcode As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSAVE As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbRESTORE As System.Windows.Forms.ToolStripButton

End Class
