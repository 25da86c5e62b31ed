<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tax_discount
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
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.cb2 = New System.Windows.Forms.CheckBox()
        Me.CtrlAttachFile1 = New fn.ctrlAttachFile()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.tRemark = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cb3 = New System.Windows.Forms.CheckBox()
        Me.t3 = New System.Windows.Forms.TextBox()
        Me.cb4 = New System.Windows.Forms.CheckBox()
        Me.t4 = New System.Windows.Forms.TextBox()
        Me.cb5 = New System.Windows.Forms.CheckBox()
        Me.t5 = New System.Windows.Forms.TextBox()
        Me.cb6 = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.t9 = New System.Windows.Forms.TextBox()
        Me.cb10 = New System.Windows.Forms.CheckBox()
        Me.cb9 = New System.Windows.Forms.CheckBox()
        Me.cb7 = New System.Windows.Forms.CheckBox()
        Me.t7 = New System.Windows.Forms.TextBox()
        Me.t8 = New System.Windows.Forms.TextBox()
        Me.cb8 = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cb14 = New System.Windows.Forms.CheckBox()
        Me.cb13 = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.t11 = New System.Windows.Forms.TextBox()
        Me.cb12 = New System.Windows.Forms.CheckBox()
        Me.cb11 = New System.Windows.Forms.CheckBox()
        Me.tAmtDiscount = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.bSave = New System.Windows.Forms.Button()
        Me.CtrlPicture1 = New fn.ctrlPicture()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Enabled = False
        Me.CheckBox1.ForeColor = System.Drawing.Color.Black
        Me.CheckBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox1.Location = New System.Drawing.Point(109, 147)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(157, 21)
        Me.CheckBox1.TabIndex = 1754
        Me.CheckBox1.Text = "ค่าใช้้จ่ายส่วนตัว 60,000 บาท"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'cb2
        '
        Me.cb2.AutoSize = True
        Me.cb2.ForeColor = System.Drawing.Color.Black
        Me.cb2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb2.Location = New System.Drawing.Point(109, 177)
        Me.cb2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb2.Name = "cb2"
        Me.cb2.Size = New System.Drawing.Size(121, 21)
        Me.cb2.TabIndex = 1755
        Me.cb2.Text = "คู่สมรส 60,000 บาท"
        Me.cb2.UseVisualStyleBackColor = True
        '
        'CtrlAttachFile1
        '
        Me.CtrlAttachFile1.BackColor = System.Drawing.Color.Transparent
        Me.CtrlAttachFile1.Location = New System.Drawing.Point(109, 24)
        Me.CtrlAttachFile1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CtrlAttachFile1.Name = "CtrlAttachFile1"
        Me.CtrlAttachFile1.Size = New System.Drawing.Size(233, 67)
        Me.CtrlAttachFile1.TabIndex = 1757
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.Color.Gray
        Me.Label33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label33.Location = New System.Drawing.Point(53, 43)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(46, 17)
        Me.Label33.TabIndex = 1756
        Me.Label33.Text = "ไฟล์แนบ"
        '
        'tRemark
        '
        Me.tRemark.Location = New System.Drawing.Point(109, 87)
        Me.tRemark.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tRemark.MaxLength = 2000
        Me.tRemark.Multiline = True
        Me.tRemark.Name = "tRemark"
        Me.tRemark.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tRemark.Size = New System.Drawing.Size(204, 51)
        Me.tRemark.TabIndex = 1758
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.Gray
        Me.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label25.Location = New System.Drawing.Point(51, 105)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(51, 17)
        Me.Label25.TabIndex = 1759
        Me.Label25.Text = "หมายเหตุ"
        '
        'cb3
        '
        Me.cb3.AutoSize = True
        Me.cb3.ForeColor = System.Drawing.Color.Black
        Me.cb3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb3.Location = New System.Drawing.Point(109, 207)
        Me.cb3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb3.Name = "cb3"
        Me.cb3.Size = New System.Drawing.Size(238, 21)
        Me.cb3.TabIndex = 1760
        Me.cb3.Text = "ค่าฝากครรภ์และคลอดบุตร ไม่เกิน 60,000 บาท"
        Me.cb3.UseVisualStyleBackColor = True
        '
        't3
        '
        Me.t3.Location = New System.Drawing.Point(357, 205)
        Me.t3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.t3.MaxLength = 200
        Me.t3.Name = "t3"
        Me.t3.ReadOnly = True
        Me.t3.Size = New System.Drawing.Size(79, 24)
        Me.t3.TabIndex = 1761
        Me.t3.Text = "60,000"
        Me.t3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cb4
        '
        Me.cb4.AutoSize = True
        Me.cb4.ForeColor = System.Drawing.Color.Black
        Me.cb4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb4.Location = New System.Drawing.Point(109, 237)
        Me.cb4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb4.Name = "cb4"
        Me.cb4.Size = New System.Drawing.Size(243, 21)
        Me.cb4.TabIndex = 1762
        Me.cb4.Text = "บุตรคนละ 30,000 บาท ( คนที่ 2 ขึ้นไป 60,000 )"
        Me.cb4.UseVisualStyleBackColor = True
        '
        't4
        '
        Me.t4.Location = New System.Drawing.Point(357, 235)
        Me.t4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.t4.MaxLength = 200
        Me.t4.Name = "t4"
        Me.t4.ReadOnly = True
        Me.t4.Size = New System.Drawing.Size(79, 24)
        Me.t4.TabIndex = 1763
        Me.t4.Text = "30,000"
        Me.t4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cb5
        '
        Me.cb5.AutoSize = True
        Me.cb5.ForeColor = System.Drawing.Color.Black
        Me.cb5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb5.Location = New System.Drawing.Point(109, 267)
        Me.cb5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb5.Name = "cb5"
        Me.cb5.Size = New System.Drawing.Size(206, 21)
        Me.cb5.TabIndex = 1764
        Me.cb5.Text = "ค่าเลี้ยงดูบิดามารดา คนละ 30,000 บาท"
        Me.cb5.UseVisualStyleBackColor = True
        '
        't5
        '
        Me.t5.Location = New System.Drawing.Point(357, 265)
        Me.t5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.t5.MaxLength = 200
        Me.t5.Name = "t5"
        Me.t5.ReadOnly = True
        Me.t5.Size = New System.Drawing.Size(79, 24)
        Me.t5.TabIndex = 1765
        Me.t5.Text = "60,000"
        Me.t5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cb6
        '
        Me.cb6.AutoSize = True
        Me.cb6.ForeColor = System.Drawing.Color.Black
        Me.cb6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb6.Location = New System.Drawing.Point(109, 298)
        Me.cb6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb6.Name = "cb6"
        Me.cb6.Size = New System.Drawing.Size(242, 21)
        Me.cb6.TabIndex = 1766
        Me.cb6.Text = "ค่าอุปการะผู้พิการ-ทุพลภาพ คนละ 60,000 บาท"
        Me.cb6.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.t9)
        Me.Panel1.Controls.Add(Me.cb10)
        Me.Panel1.Controls.Add(Me.cb9)
        Me.Panel1.Location = New System.Drawing.Point(87, 389)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(366, 69)
        Me.Panel1.TabIndex = 1768
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(261, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 17)
        Me.Label1.TabIndex = 1769
        Me.Label1.Text = "(รวมไม่เกิน 100,000)"
        '
        't9
        '
        Me.t9.Location = New System.Drawing.Point(280, 41)
        Me.t9.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.t9.MaxLength = 200
        Me.t9.Name = "t9"
        Me.t9.ReadOnly = True
        Me.t9.Size = New System.Drawing.Size(79, 24)
        Me.t9.TabIndex = 1769
        Me.t9.Text = "60,000"
        Me.t9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cb10
        '
        Me.cb10.AutoSize = True
        Me.cb10.ForeColor = System.Drawing.Color.Black
        Me.cb10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb10.Location = New System.Drawing.Point(32, 48)
        Me.cb10.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb10.Name = "cb10"
        Me.cb10.Size = New System.Drawing.Size(193, 21)
        Me.cb10.TabIndex = 1770
        Me.cb10.Text = "ค่าประกันสุขภาพ ไม่เกิน 25,000 บาท"
        Me.cb10.UseVisualStyleBackColor = True
        '
        'cb9
        '
        Me.cb9.AutoSize = True
        Me.cb9.ForeColor = System.Drawing.Color.Black
        Me.cb9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb9.Location = New System.Drawing.Point(32, 18)
        Me.cb9.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb9.Name = "cb9"
        Me.cb9.Size = New System.Drawing.Size(183, 21)
        Me.cb9.TabIndex = 1769
        Me.cb9.Text = "ค่าประกันชีวิต ไม่เกิน 100,000 บาท"
        Me.cb9.UseVisualStyleBackColor = True
        '
        'cb7
        '
        Me.cb7.AutoSize = True
        Me.cb7.ForeColor = System.Drawing.Color.Black
        Me.cb7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb7.Location = New System.Drawing.Point(109, 328)
        Me.cb7.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb7.Name = "cb7"
        Me.cb7.Size = New System.Drawing.Size(181, 21)
        Me.cb7.TabIndex = 1769
        Me.cb7.Text = "ค่าประกันสังคม ไม่เกิน 9,000 บาท"
        Me.cb7.UseVisualStyleBackColor = True
        '
        't7
        '
        Me.t7.Location = New System.Drawing.Point(357, 325)
        Me.t7.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.t7.MaxLength = 200
        Me.t7.Name = "t7"
        Me.t7.ReadOnly = True
        Me.t7.Size = New System.Drawing.Size(79, 24)
        Me.t7.TabIndex = 1770
        Me.t7.Text = "9,000"
        Me.t7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't8
        '
        Me.t8.Location = New System.Drawing.Point(357, 355)
        Me.t8.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.t8.MaxLength = 200
        Me.t8.Name = "t8"
        Me.t8.ReadOnly = True
        Me.t8.Size = New System.Drawing.Size(79, 24)
        Me.t8.TabIndex = 1772
        Me.t8.Text = "15,000"
        Me.t8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cb8
        '
        Me.cb8.AutoSize = True
        Me.cb8.ForeColor = System.Drawing.Color.Black
        Me.cb8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb8.Location = New System.Drawing.Point(109, 358)
        Me.cb8.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb8.Name = "cb8"
        Me.cb8.Size = New System.Drawing.Size(240, 21)
        Me.cb8.TabIndex = 1771
        Me.cb8.Text = "ค่าประกันสุขภาพบิดามารดา ไม่เกิน 15,000 บาท"
        Me.cb8.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.cb14)
        Me.Panel2.Controls.Add(Me.cb13)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.t11)
        Me.Panel2.Controls.Add(Me.cb12)
        Me.Panel2.Controls.Add(Me.cb11)
        Me.Panel2.Location = New System.Drawing.Point(87, 468)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(366, 132)
        Me.Panel2.TabIndex = 1771
        '
        'cb14
        '
        Me.cb14.AutoSize = True
        Me.cb14.ForeColor = System.Drawing.Color.Black
        Me.cb14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb14.Location = New System.Drawing.Point(32, 109)
        Me.cb14.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb14.Name = "cb14"
        Me.cb14.Size = New System.Drawing.Size(166, 21)
        Me.cb14.TabIndex = 1772
        Me.cb14.Text = "กองทุนการออมแห่งชาติ (กอช.)"
        Me.cb14.UseVisualStyleBackColor = True
        '
        'cb13
        '
        Me.cb13.AutoSize = True
        Me.cb13.ForeColor = System.Drawing.Color.Black
        Me.cb13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb13.Location = New System.Drawing.Point(32, 79)
        Me.cb13.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb13.Name = "cb13"
        Me.cb13.Size = New System.Drawing.Size(192, 21)
        Me.cb13.TabIndex = 1771
        Me.cb13.Text = "กองทุนสำรองเลี้ยงชีพ (PVD) / กบข."
        Me.cb13.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(261, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(106, 17)
        Me.Label2.TabIndex = 1769
        Me.Label2.Text = "(รวมไม่เกิน 500,000)"
        '
        't11
        '
        Me.t11.Location = New System.Drawing.Point(280, 72)
        Me.t11.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.t11.MaxLength = 200
        Me.t11.Name = "t11"
        Me.t11.ReadOnly = True
        Me.t11.Size = New System.Drawing.Size(79, 24)
        Me.t11.TabIndex = 1769
        Me.t11.Text = "500,000"
        Me.t11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cb12
        '
        Me.cb12.AutoSize = True
        Me.cb12.ForeColor = System.Drawing.Color.Black
        Me.cb12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb12.Location = New System.Drawing.Point(32, 49)
        Me.cb12.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb12.Name = "cb12"
        Me.cb12.Size = New System.Drawing.Size(161, 21)
        Me.cb12.TabIndex = 1770
        Me.cb12.Text = "กองทุนรวมเพื่อการออม (SSF)"
        Me.cb12.UseVisualStyleBackColor = True
        '
        'cb11
        '
        Me.cb11.AutoSize = True
        Me.cb11.ForeColor = System.Drawing.Color.Black
        Me.cb11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb11.Location = New System.Drawing.Point(32, 19)
        Me.cb11.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb11.Name = "cb11"
        Me.cb11.Size = New System.Drawing.Size(182, 21)
        Me.cb11.TabIndex = 1769
        Me.cb11.Text = "กองทุนรวมเพื่อการเลี้ยงชีพ (RMF)"
        Me.cb11.UseVisualStyleBackColor = True
        '
        'tAmtDiscount
        '
        Me.tAmtDiscount.BackColor = System.Drawing.SystemColors.Control
        Me.tAmtDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tAmtDiscount.ForeColor = System.Drawing.Color.Green
        Me.tAmtDiscount.Location = New System.Drawing.Point(357, 609)
        Me.tAmtDiscount.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tAmtDiscount.MaxLength = 200
        Me.tAmtDiscount.Name = "tAmtDiscount"
        Me.tAmtDiscount.ReadOnly = True
        Me.tAmtDiscount.Size = New System.Drawing.Size(79, 20)
        Me.tAmtDiscount.TabIndex = 1773
        Me.tAmtDiscount.Text = "60,000"
        Me.tAmtDiscount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(258, 613)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 17)
        Me.Label3.TabIndex = 1774
        Me.Label3.Text = "รวมหักค่าลดหย่อน"
        '
        'bSave
        '
        Me.bSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.bSave.Location = New System.Drawing.Point(357, 643)
        Me.bSave.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bSave.Name = "bSave"
        Me.bSave.Size = New System.Drawing.Size(79, 38)
        Me.bSave.TabIndex = 1775
        Me.bSave.Text = "บันทึก"
        Me.bSave.UseVisualStyleBackColor = True
        '
        'CtrlPicture1
        '
        Me.CtrlPicture1.BackColor = System.Drawing.SystemColors.Window
        Me.CtrlPicture1.Location = New System.Drawing.Point(348, 24)
        Me.CtrlPicture1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CtrlPicture1.Name = "CtrlPicture1"
        Me.CtrlPicture1.Size = New System.Drawing.Size(115, 115)
        Me.CtrlPicture1.TabIndex = 1776
        '
        'tax_discount
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(515, 699)
        Me.Controls.Add(Me.CtrlPicture1)
        Me.Controls.Add(Me.bSave)
        Me.Controls.Add(Me.tAmtDiscount)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.t8)
        Me.Controls.Add(Me.cb8)
        Me.Controls.Add(Me.t7)
        Me.Controls.Add(Me.cb7)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cb6)
        Me.Controls.Add(Me.t5)
        Me.Controls.Add(Me.cb5)
        Me.Controls.Add(Me.t4)
        Me.Controls.Add(Me.cb4)
        Me.Controls.Add(Me.t3)
        Me.Controls.Add(Me.cb3)
        Me.Controls.Add(Me.tRemark)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.CtrlAttachFile1)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.cb2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "tax_discount"
        Me.ShowIcon = False
        Me.Text = "ค่าลดหย่อนของกรมสรรพากร"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CheckBox1 As Windows.Forms.CheckBox
    Friend WithEvents cb2 As Windows.Forms.CheckBox
    Friend WithEvents CtrlAttachFile1 As fn.ctrlAttachFile
    Friend WithEvents Label33 As Windows.Forms.Label
    Friend WithEvents tRemark As Windows.Forms.TextBox
    Friend WithEvents Label25 As Windows.Forms.Label
    Friend WithEvents cb3 As Windows.Forms.CheckBox
    Friend WithEvents t3 As Windows.Forms.TextBox
    Friend WithEvents cb4 As Windows.Forms.CheckBox
    Friend WithEvents t4 As Windows.Forms.TextBox
    Friend WithEvents cb5 As Windows.Forms.CheckBox
    Friend WithEvents t5 As Windows.Forms.TextBox
    Friend WithEvents cb6 As Windows.Forms.CheckBox
    Friend WithEvents Panel1 As Windows.Forms.Panel
    Friend WithEvents cb9 As Windows.Forms.CheckBox
    Friend WithEvents cb10 As Windows.Forms.CheckBox
    Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents t9 As Windows.Forms.TextBox
    Friend WithEvents cb7 As Windows.Forms.CheckBox
    Friend WithEvents t7 As Windows.Forms.TextBox
    Friend WithEvents t8 As Windows.Forms.TextBox
    Friend WithEvents cb8 As Windows.Forms.CheckBox
    Friend WithEvents Panel2 As Windows.Forms.Panel
    Friend WithEvents Label2 As Windows.Forms.Label
    Friend WithEvents t11 As Windows.Forms.TextBox
    Friend WithEvents cb12 As Windows.Forms.CheckBox
    Friend WithEvents cb11 As Windows.Forms.CheckBox
    Friend WithEvents cb13 As Windows.Forms.CheckBox
    Friend WithEvents cb14 As Windows.Forms.CheckBox
    Friend WithEvents tAmtDiscount As Windows.Forms.TextBox
    Friend WithEvents Label3 As Windows.Forms.Label
    Friend WithEvents bSave As Windows.Forms.Button
    Friend WithEvents CtrlPicture1 As fn.ctrlPicture
End Class
