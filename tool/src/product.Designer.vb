<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class product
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(product))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lbPart = New System.Windows.Forms.ListBox()
        Me.myPic5 = New fn.ctrlPicture()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.myPic4 = New fn.ctrlPicture()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tPartName = New System.Windows.Forms.TextBox()
        Me.tProdID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tMinQty = New System.Windows.Forms.TextBox()
        Me.tQty = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.gridAlterPart = New System.Windows.Forms.DataGridView()
        Me.tEOQ = New System.Windows.Forms.TextBox()
        Me.myPic1 = New fn.ctrlPicture()
        Me.tPricePerUnit = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.myPic3 = New fn.ctrlPicture()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.myPic2 = New fn.ctrlPicture()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tRemark = New System.Windows.Forms.TextBox()
        Me.RadioButtonA = New System.Windows.Forms.RadioButton()
        Me.bMoreAlternatePart = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.RadioButtonB = New System.Windows.Forms.RadioButton()
        Me.bMoreUnit = New System.Windows.Forms.Button()
        Me.tSupplier3 = New System.Windows.Forms.TextBox()
        Me.bMoreCategory = New System.Windows.Forms.Button()
        Me.RadioButtonC = New System.Windows.Forms.RadioButton()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.tSupplier2 = New System.Windows.Forms.TextBox()
        Me.cbIsConsignmentStock = New System.Windows.Forms.CheckBox()
        Me.cbIsBOI = New System.Windows.Forms.CheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ComboUnit = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cbIsEffectEnv = New System.Windows.Forms.CheckBox()
        Me.tSupplier1 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ComboCategory = New System.Windows.Forms.ComboBox()
        Me.cbIsFromRework = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.myAttachFile = New fn.ctrlAttachFile()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbAdd = New System.Windows.Forms.ToolStripButton()
        Me.tsbRemove = New System.Windows.Forms.ToolStripButton()
        Me.tsbFilter = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSAVE = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLOG = New System.Windows.Forms.ToolStripButton()
        Me.cbAutoShow_MntPart = New System.Windows.Forms.CheckBox()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.gridAlterPart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lbPart)
        '
        'SplitContainer1.Panel2
        '
        resources.ApplyResources(Me.SplitContainer1.Panel2, "SplitContainer1.Panel2")
        Me.SplitContainer1.Panel2.Controls.Add(Me.myPic5)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label8)
        Me.SplitContainer1.Panel2.Controls.Add(Me.myPic4)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label9)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tPartName)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tProdID)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label7)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tMinQty)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tQty)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label23)
        Me.SplitContainer1.Panel2.Controls.Add(Me.gridAlterPart)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tEOQ)
        Me.SplitContainer1.Panel2.Controls.Add(Me.myPic1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tPricePerUnit)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label11)
        Me.SplitContainer1.Panel2.Controls.Add(Me.myPic3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label6)
        Me.SplitContainer1.Panel2.Controls.Add(Me.myPic2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label5)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tRemark)
        Me.SplitContainer1.Panel2.Controls.Add(Me.RadioButtonA)
        Me.SplitContainer1.Panel2.Controls.Add(Me.bMoreAlternatePart)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label4)
        Me.SplitContainer1.Panel2.Controls.Add(Me.RadioButtonB)
        Me.SplitContainer1.Panel2.Controls.Add(Me.bMoreUnit)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tSupplier3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.bMoreCategory)
        Me.SplitContainer1.Panel2.Controls.Add(Me.RadioButtonC)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label58)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tSupplier2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cbIsConsignmentStock)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cbIsBOI)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label17)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ComboUnit)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label14)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cbIsEffectEnv)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tSupplier1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label20)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ComboCategory)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cbIsFromRework)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label13)
        Me.SplitContainer1.Panel2.Controls.Add(Me.myAttachFile)
        '
        'lbPart
        '
        resources.ApplyResources(Me.lbPart, "lbPart")
        Me.lbPart.FormattingEnabled = True
        Me.lbPart.Name = "lbPart"
        '
        'myPic5
        '
        resources.ApplyResources(Me.myPic5, "myPic5")
        Me.myPic5.BackColor = System.Drawing.SystemColors.Window
        Me.myPic5.Name = "myPic5"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.LightGray
        Me.Label8.Name = "Label8"
        '
        'myPic4
        '
        resources.ApplyResources(Me.myPic4, "myPic4")
        Me.myPic4.BackColor = System.Drawing.SystemColors.Window
        Me.myPic4.Name = "myPic4"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.Gray
        Me.Label9.Name = "Label9"
        '
        'tPartName
        '
        resources.ApplyResources(Me.tPartName, "tPartName")
        Me.tPartName.Name = "tPartName"
        '
        'tProdID
        '
        resources.ApplyResources(Me.tProdID, "tProdID")
        Me.tProdID.Name = "tProdID"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Name = "Label1"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.Gray
        Me.Label7.Name = "Label7"
        '
        'tMinQty
        '
        resources.ApplyResources(Me.tMinQty, "tMinQty")
        Me.tMinQty.Name = "tMinQty"
        '
        'tQty
        '
        resources.ApplyResources(Me.tQty, "tQty")
        Me.tQty.Name = "tQty"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Name = "Label2"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.ForeColor = System.Drawing.Color.Gray
        Me.Label23.Name = "Label23"
        '
        'gridAlterPart
        '
        Me.gridAlterPart.AllowUserToAddRows = False
        Me.gridAlterPart.AllowUserToDeleteRows = False
        Me.gridAlterPart.AllowUserToOrderColumns = True
        Me.gridAlterPart.AllowUserToResizeRows = False
        resources.ApplyResources(Me.gridAlterPart, "gridAlterPart")
        Me.gridAlterPart.BackgroundColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridAlterPart.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gridAlterPart.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridAlterPart.ColumnHeadersVisible = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridAlterPart.DefaultCellStyle = DataGridViewCellStyle2
        Me.gridAlterPart.Name = "gridAlterPart"
        Me.gridAlterPart.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridAlterPart.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.gridAlterPart.RowHeadersVisible = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        Me.gridAlterPart.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.gridAlterPart.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'tEOQ
        '
        resources.ApplyResources(Me.tEOQ, "tEOQ")
        Me.tEOQ.Name = "tEOQ"
        '
        'myPic1
        '
        resources.ApplyResources(Me.myPic1, "myPic1")
        Me.myPic1.BackColor = System.Drawing.SystemColors.Window
        Me.myPic1.Name = "myPic1"
        '
        'tPricePerUnit
        '
        resources.ApplyResources(Me.tPricePerUnit, "tPricePerUnit")
        Me.tPricePerUnit.Name = "tPricePerUnit"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Name = "Label3"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.Gray
        Me.Label11.Name = "Label11"
        '
        'myPic3
        '
        resources.ApplyResources(Me.myPic3, "myPic3")
        Me.myPic3.BackColor = System.Drawing.SystemColors.Window
        Me.myPic3.Name = "myPic3"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Name = "Label6"
        '
        'myPic2
        '
        resources.ApplyResources(Me.myPic2, "myPic2")
        Me.myPic2.BackColor = System.Drawing.SystemColors.Window
        Me.myPic2.Name = "myPic2"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Name = "Label5"
        '
        'tRemark
        '
        resources.ApplyResources(Me.tRemark, "tRemark")
        Me.tRemark.Name = "tRemark"
        '
        'RadioButtonA
        '
        resources.ApplyResources(Me.RadioButtonA, "RadioButtonA")
        Me.RadioButtonA.Name = "RadioButtonA"
        Me.RadioButtonA.UseVisualStyleBackColor = True
        '
        'bMoreAlternatePart
        '
        resources.ApplyResources(Me.bMoreAlternatePart, "bMoreAlternatePart")
        Me.bMoreAlternatePart.BackColor = System.Drawing.Color.Transparent
        Me.bMoreAlternatePart.BackgroundImage = My.Resources.Resources.more
        Me.bMoreAlternatePart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bMoreAlternatePart.FlatAppearance.BorderSize = 0
        Me.bMoreAlternatePart.Name = "bMoreAlternatePart"
        Me.bMoreAlternatePart.UseVisualStyleBackColor = False
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Name = "Label4"
        '
        'RadioButtonB
        '
        resources.ApplyResources(Me.RadioButtonB, "RadioButtonB")
        Me.RadioButtonB.Name = "RadioButtonB"
        Me.RadioButtonB.UseVisualStyleBackColor = True
        '
        'bMoreUnit
        '
        resources.ApplyResources(Me.bMoreUnit, "bMoreUnit")
        Me.bMoreUnit.BackColor = System.Drawing.Color.Transparent
        Me.bMoreUnit.BackgroundImage = My.Resources.Resources.more
        Me.bMoreUnit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bMoreUnit.FlatAppearance.BorderSize = 0
        Me.bMoreUnit.Name = "bMoreUnit"
        Me.bMoreUnit.UseVisualStyleBackColor = False
        '
        'tSupplier3
        '
        resources.ApplyResources(Me.tSupplier3, "tSupplier3")
        Me.tSupplier3.Name = "tSupplier3"
        '
        'bMoreCategory
        '
        resources.ApplyResources(Me.bMoreCategory, "bMoreCategory")
        Me.bMoreCategory.BackColor = System.Drawing.Color.Transparent
        Me.bMoreCategory.BackgroundImage = My.Resources.Resources.more
        Me.bMoreCategory.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bMoreCategory.FlatAppearance.BorderSize = 0
        Me.bMoreCategory.Name = "bMoreCategory"
        Me.bMoreCategory.UseVisualStyleBackColor = False
        '
        'RadioButtonC
        '
        resources.ApplyResources(Me.RadioButtonC, "RadioButtonC")
        Me.RadioButtonC.Checked = True
        Me.RadioButtonC.Name = "RadioButtonC"
        Me.RadioButtonC.TabStop = True
        Me.RadioButtonC.UseVisualStyleBackColor = True
        '
        'Label58
        '
        resources.ApplyResources(Me.Label58, "Label58")
        Me.Label58.ForeColor = System.Drawing.Color.Gray
        Me.Label58.Name = "Label58"
        '
        'tSupplier2
        '
        resources.ApplyResources(Me.tSupplier2, "tSupplier2")
        Me.tSupplier2.Name = "tSupplier2"
        '
        'cbIsConsignmentStock
        '
        resources.ApplyResources(Me.cbIsConsignmentStock, "cbIsConsignmentStock")
        Me.cbIsConsignmentStock.Name = "cbIsConsignmentStock"
        Me.cbIsConsignmentStock.UseVisualStyleBackColor = True
        '
        'cbIsBOI
        '
        resources.ApplyResources(Me.cbIsBOI, "cbIsBOI")
        Me.cbIsBOI.Name = "cbIsBOI"
        Me.cbIsBOI.UseVisualStyleBackColor = True
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.ForeColor = System.Drawing.Color.Gray
        Me.Label17.Name = "Label17"
        '
        'ComboUnit
        '
        resources.ApplyResources(Me.ComboUnit, "ComboUnit")
        Me.ComboUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboUnit.FormattingEnabled = True
        Me.ComboUnit.Name = "ComboUnit"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.Gray
        Me.Label14.Name = "Label14"
        '
        'cbIsEffectEnv
        '
        resources.ApplyResources(Me.cbIsEffectEnv, "cbIsEffectEnv")
        Me.cbIsEffectEnv.Name = "cbIsEffectEnv"
        Me.cbIsEffectEnv.UseVisualStyleBackColor = True
        '
        'tSupplier1
        '
        resources.ApplyResources(Me.tSupplier1, "tSupplier1")
        Me.tSupplier1.Name = "tSupplier1"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.ForeColor = System.Drawing.Color.Red
        Me.Label20.Name = "Label20"
        '
        'ComboCategory
        '
        resources.ApplyResources(Me.ComboCategory, "ComboCategory")
        Me.ComboCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCategory.FormattingEnabled = True
        Me.ComboCategory.Name = "ComboCategory"
        '
        'cbIsFromRework
        '
        resources.ApplyResources(Me.cbIsFromRework, "cbIsFromRework")
        Me.cbIsFromRework.Name = "cbIsFromRework"
        Me.cbIsFromRework.UseVisualStyleBackColor = True
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Name = "Label13"
        '
        'myAttachFile
        '
        resources.ApplyResources(Me.myAttachFile, "myAttachFile")
        Me.myAttachFile.BackColor = System.Drawing.Color.Transparent
        Me.myAttachFile.Name = "myAttachFile"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAdd, Me.tsbRemove, Me.tsbFilter, Me.ToolStripSeparator4, Me.tsbSAVE, Me.ToolStripSeparator5, Me.ToolStripLOG})
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'tsbAdd
        '
        Me.tsbAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAdd.Image = My.Resources.Resources.addA
        resources.ApplyResources(Me.tsbAdd, "tsbAdd")
        Me.tsbAdd.Name = "tsbAdd"
        '
        'tsbRemove
        '
        Me.tsbRemove.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbRemove.Image = My.Resources.Resources.deleteA
        resources.ApplyResources(Me.tsbRemove, "tsbRemove")
        Me.tsbRemove.Name = "tsbRemove"
        '
        'tsbFilter
        '
        Me.tsbFilter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbFilter.Image = My.Resources.Resources.Filter
        resources.ApplyResources(Me.tsbFilter, "tsbFilter")
        Me.tsbFilter.Name = "tsbFilter"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'tsbSAVE
        '
        Me.tsbSAVE.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbSAVE, "tsbSAVE")
        Me.tsbSAVE.Name = "tsbSAVE"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'ToolStripLOG
        '
        Me.ToolStripLOG.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripLOG, "ToolStripLOG")
        Me.ToolStripLOG.Name = "ToolStripLOG"
        '
        'cbAutoShow_MntPart
        '
        resources.ApplyResources(Me.cbAutoShow_MntPart, "cbAutoShow_MntPart")
        Me.cbAutoShow_MntPart.Checked = True
        Me.cbAutoShow_MntPart.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbAutoShow_MntPart.Name = "cbAutoShow_MntPart"
        Me.cbAutoShow_MntPart.UseVisualStyleBackColor = True
        '
        'product
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.cbAutoShow_MntPart)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "product"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.gridAlterPart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label14 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents tSupplier1 As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents tPartName As TextBox
    Friend WithEvents ComboUnit As ComboBox
    Friend WithEvents tSupplier2 As TextBox
    Friend WithEvents tSupplier3 As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents tPricePerUnit As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents tMinQty As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents tEOQ As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents RadioButtonA As RadioButton
    Friend WithEvents RadioButtonB As RadioButton
    Friend WithEvents RadioButtonC As RadioButton
    Friend WithEvents cbIsBOI As CheckBox
    Friend WithEvents cbIsEffectEnv As CheckBox
    Friend WithEvents cbIsFromRework As CheckBox
    Friend WithEvents tRemark As TextBox
    Friend WithEvents ComboCategory As ComboBox
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents lbPart As ListBox
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents tsbSAVE As ToolStripButton
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents ToolStripLOG As ToolStripButton
    Friend WithEvents tsbAdd As ToolStripButton
    Friend WithEvents tsbRemove As ToolStripButton
    Friend WithEvents cbAutoShow_MntPart As CheckBox
    Friend WithEvents cbIsConsignmentStock As CheckBox
    Friend WithEvents Label58 As Label
    Friend WithEvents bMoreCategory As Button
    Friend WithEvents bMoreUnit As Button
    Friend WithEvents myAttachFile As fn.ctrlAttachFile
    Friend WithEvents bMoreAlternatePart As Button
    Friend WithEvents myPic1 As fn.ctrlPicture
    Friend WithEvents myPic5 As fn.ctrlPicture
    Friend WithEvents myPic4 As fn.ctrlPicture
    Friend WithEvents myPic3 As fn.ctrlPicture
    Friend WithEvents myPic2 As fn.ctrlPicture
    Friend WithEvents gridAlterPart As DataGridView
    Friend WithEvents Label8 As Label
    Friend WithEvents tsbFilter As ToolStripButton
    Friend WithEvents Label7 As Label
    Friend WithEvents tQty As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents tProdID As TextBox
    Friend WithEvents SplitContainer1 As SplitContainer
End Class
