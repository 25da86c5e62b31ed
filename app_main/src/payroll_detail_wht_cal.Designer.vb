<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class payroll_detail_wht_cal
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(payroll_detail_wht_cal))
        Me.cb1 = New System.Windows.Forms.CheckBox()
        Me.cb2 = New System.Windows.Forms.CheckBox()
        Me.cb3 = New System.Windows.Forms.CheckBox()
        Me.cb4 = New System.Windows.Forms.CheckBox()
        Me.cb5 = New System.Windows.Forms.CheckBox()
        Me.cb6 = New System.Windows.Forms.CheckBox()
        Me.cb7 = New System.Windows.Forms.CheckBox()
        Me.cb8 = New System.Windows.Forms.CheckBox()
        Me.t7 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.t7t = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.t1 = New System.Windows.Forms.TextBox()
        Me.t1t = New System.Windows.Forms.TextBox()
        Me.t3t = New System.Windows.Forms.TextBox()
        Me.t3 = New System.Windows.Forms.TextBox()
        Me.t4t = New System.Windows.Forms.TextBox()
        Me.t4 = New System.Windows.Forms.TextBox()
        Me.t5t = New System.Windows.Forms.TextBox()
        Me.t5 = New System.Windows.Forms.TextBox()
        Me.t6t = New System.Windows.Forms.TextBox()
        Me.t6 = New System.Windows.Forms.TextBox()
        Me.t8t = New System.Windows.Forms.TextBox()
        Me.t8 = New System.Windows.Forms.TextBox()
        Me.t2t = New System.Windows.Forms.TextBox()
        Me.t2 = New System.Windows.Forms.TextBox()
        Me.tAmtWhtAnnual = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tAmtWht = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tIncome = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.bInfo = New System.Windows.Forms.Button()
        Me.tTaxDiscount = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tIncomeAnnual = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tAmtNet = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tUsePerson = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tTest = New System.Windows.Forms.TextBox()
        Me.bTest = New System.Windows.Forms.Button()
        Me.CtrlPicture1 = New fn.ctrlPicture()
        Me.SuspendLayout()
        '
        'cb1
        '
        resources.ApplyResources(Me.cb1, "cb1")
        Me.cb1.Checked = True
        Me.cb1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb1.ForeColor = System.Drawing.Color.Gray
        Me.cb1.Name = "cb1"
        Me.cb1.UseVisualStyleBackColor = True
        '
        'cb2
        '
        resources.ApplyResources(Me.cb2, "cb2")
        Me.cb2.Checked = True
        Me.cb2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb2.ForeColor = System.Drawing.Color.Gray
        Me.cb2.Name = "cb2"
        Me.cb2.UseVisualStyleBackColor = True
        '
        'cb3
        '
        resources.ApplyResources(Me.cb3, "cb3")
        Me.cb3.Checked = True
        Me.cb3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb3.ForeColor = System.Drawing.Color.Gray
        Me.cb3.Name = "cb3"
        Me.cb3.UseVisualStyleBackColor = True
        '
        'cb4
        '
        resources.ApplyResources(Me.cb4, "cb4")
        Me.cb4.ForeColor = System.Drawing.Color.Gray
        Me.cb4.Name = "cb4"
        Me.cb4.UseVisualStyleBackColor = True
        '
        'cb5
        '
        resources.ApplyResources(Me.cb5, "cb5")
        Me.cb5.ForeColor = System.Drawing.Color.Gray
        Me.cb5.Name = "cb5"
        Me.cb5.UseVisualStyleBackColor = True
        '
        'cb6
        '
        resources.ApplyResources(Me.cb6, "cb6")
        Me.cb6.ForeColor = System.Drawing.Color.Gray
        Me.cb6.Name = "cb6"
        Me.cb6.UseVisualStyleBackColor = True
        '
        'cb7
        '
        resources.ApplyResources(Me.cb7, "cb7")
        Me.cb7.ForeColor = System.Drawing.Color.Gray
        Me.cb7.Name = "cb7"
        Me.cb7.UseVisualStyleBackColor = True
        '
        'cb8
        '
        resources.ApplyResources(Me.cb8, "cb8")
        Me.cb8.ForeColor = System.Drawing.Color.Gray
        Me.cb8.Name = "cb8"
        Me.cb8.UseVisualStyleBackColor = True
        '
        't7
        '
        resources.ApplyResources(Me.t7, "t7")
        Me.t7.Name = "t7"
        Me.t7.ReadOnly = True
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Name = "Label6"
        '
        't7t
        '
        resources.ApplyResources(Me.t7t, "t7t")
        Me.t7t.Name = "t7t"
        Me.t7t.ReadOnly = True
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Name = "Label1"
        '
        't1
        '
        resources.ApplyResources(Me.t1, "t1")
        Me.t1.Name = "t1"
        Me.t1.ReadOnly = True
        '
        't1t
        '
        resources.ApplyResources(Me.t1t, "t1t")
        Me.t1t.Name = "t1t"
        Me.t1t.ReadOnly = True
        '
        't3t
        '
        resources.ApplyResources(Me.t3t, "t3t")
        Me.t3t.Name = "t3t"
        Me.t3t.ReadOnly = True
        '
        't3
        '
        resources.ApplyResources(Me.t3, "t3")
        Me.t3.Name = "t3"
        Me.t3.ReadOnly = True
        '
        't4t
        '
        resources.ApplyResources(Me.t4t, "t4t")
        Me.t4t.Name = "t4t"
        Me.t4t.ReadOnly = True
        '
        't4
        '
        resources.ApplyResources(Me.t4, "t4")
        Me.t4.Name = "t4"
        Me.t4.ReadOnly = True
        '
        't5t
        '
        resources.ApplyResources(Me.t5t, "t5t")
        Me.t5t.Name = "t5t"
        Me.t5t.ReadOnly = True
        '
        't5
        '
        resources.ApplyResources(Me.t5, "t5")
        Me.t5.Name = "t5"
        Me.t5.ReadOnly = True
        '
        't6t
        '
        resources.ApplyResources(Me.t6t, "t6t")
        Me.t6t.Name = "t6t"
        Me.t6t.ReadOnly = True
        '
        't6
        '
        resources.ApplyResources(Me.t6, "t6")
        Me.t6.Name = "t6"
        Me.t6.ReadOnly = True
        '
        't8t
        '
        resources.ApplyResources(Me.t8t, "t8t")
        Me.t8t.Name = "t8t"
        Me.t8t.ReadOnly = True
        '
        't8
        '
        resources.ApplyResources(Me.t8, "t8")
        Me.t8.Name = "t8"
        Me.t8.ReadOnly = True
        '
        't2t
        '
        resources.ApplyResources(Me.t2t, "t2t")
        Me.t2t.Name = "t2t"
        Me.t2t.ReadOnly = True
        '
        't2
        '
        resources.ApplyResources(Me.t2, "t2")
        Me.t2.Name = "t2"
        Me.t2.ReadOnly = True
        '
        'tAmtWhtAnnual
        '
        resources.ApplyResources(Me.tAmtWhtAnnual, "tAmtWhtAnnual")
        Me.tAmtWhtAnnual.Name = "tAmtWhtAnnual"
        Me.tAmtWhtAnnual.ReadOnly = True
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Name = "Label2"
        '
        'tAmtWht
        '
        Me.tAmtWht.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.tAmtWht, "tAmtWht")
        Me.tAmtWht.ForeColor = System.Drawing.Color.Green
        Me.tAmtWht.Name = "tAmtWht"
        Me.tAmtWht.ReadOnly = True
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Name = "Label3"
        '
        'tIncome
        '
        resources.ApplyResources(Me.tIncome, "tIncome")
        Me.tIncome.Name = "tIncome"
        Me.tIncome.ReadOnly = True
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.Gray
        Me.Label8.Name = "Label8"
        '
        'bInfo
        '
        Me.bInfo.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.bInfo, "bInfo")
        Me.bInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bInfo.FlatAppearance.BorderSize = 0
        Me.bInfo.Image = My.Resources.Resources.more
        Me.bInfo.Name = "bInfo"
        Me.bInfo.UseVisualStyleBackColor = False
        '
        'tTaxDiscount
        '
        resources.ApplyResources(Me.tTaxDiscount, "tTaxDiscount")
        Me.tTaxDiscount.Name = "tTaxDiscount"
        Me.tTaxDiscount.ReadOnly = True
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Name = "Label4"
        '
        'tIncomeAnnual
        '
        resources.ApplyResources(Me.tIncomeAnnual, "tIncomeAnnual")
        Me.tIncomeAnnual.Name = "tIncomeAnnual"
        Me.tIncomeAnnual.ReadOnly = True
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Name = "Label5"
        '
        'tAmtNet
        '
        resources.ApplyResources(Me.tAmtNet, "tAmtNet")
        Me.tAmtNet.Name = "tAmtNet"
        Me.tAmtNet.ReadOnly = True
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.Gray
        Me.Label7.Name = "Label7"
        '
        'tUsePerson
        '
        resources.ApplyResources(Me.tUsePerson, "tUsePerson")
        Me.tUsePerson.Name = "tUsePerson"
        Me.tUsePerson.ReadOnly = True
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.Gray
        Me.Label9.Name = "Label9"
        '
        'tTest
        '
        resources.ApplyResources(Me.tTest, "tTest")
        Me.tTest.Name = "tTest"
        '
        'bTest
        '
        resources.ApplyResources(Me.bTest, "bTest")
        Me.bTest.Name = "bTest"
        Me.bTest.UseVisualStyleBackColor = True
        '
        'CtrlPicture1
        '
        Me.CtrlPicture1.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.CtrlPicture1, "CtrlPicture1")
        Me.CtrlPicture1.Name = "CtrlPicture1"
        '
        'payroll_detail_wht_cal
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.CtrlPicture1)
        Me.Controls.Add(Me.bTest)
        Me.Controls.Add(Me.tTest)
        Me.Controls.Add(Me.tUsePerson)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.tAmtNet)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.tIncomeAnnual)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.bInfo)
        Me.Controls.Add(Me.tTaxDiscount)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tIncome)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.tAmtWht)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tAmtWhtAnnual)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.t2t)
        Me.Controls.Add(Me.t2)
        Me.Controls.Add(Me.t8t)
        Me.Controls.Add(Me.t8)
        Me.Controls.Add(Me.t6t)
        Me.Controls.Add(Me.t6)
        Me.Controls.Add(Me.t5t)
        Me.Controls.Add(Me.t5)
        Me.Controls.Add(Me.t4t)
        Me.Controls.Add(Me.t4)
        Me.Controls.Add(Me.t3t)
        Me.Controls.Add(Me.t3)
        Me.Controls.Add(Me.t1t)
        Me.Controls.Add(Me.t1)
        Me.Controls.Add(Me.t7t)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.t7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cb8)
        Me.Controls.Add(Me.cb7)
        Me.Controls.Add(Me.cb6)
        Me.Controls.Add(Me.cb5)
        Me.Controls.Add(Me.cb4)
        Me.Controls.Add(Me.cb3)
        Me.Controls.Add(Me.cb2)
        Me.Controls.Add(Me.cb1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "payroll_detail_wht_cal"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cb1 As CheckBox
    Friend WithEvents cb2 As CheckBox
    Friend WithEvents cb3 As CheckBox
    Friend WithEvents cb4 As CheckBox
    Friend WithEvents cb5 As CheckBox
    Friend WithEvents cb6 As CheckBox
    Friend WithEvents cb7 As CheckBox
    Friend WithEvents cb8 As CheckBox
    Friend WithEvents t7 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents t7t As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents t1 As TextBox
    Friend WithEvents t1t As TextBox
    Friend WithEvents t3t As TextBox
    Friend WithEvents t3 As TextBox
    Friend WithEvents t4t As TextBox
    Friend WithEvents t4 As TextBox
    Friend WithEvents t5t As TextBox
    Friend WithEvents t5 As TextBox
    Friend WithEvents t6t As TextBox
    Friend WithEvents t6 As TextBox
    Friend WithEvents t8t As TextBox
    Friend WithEvents t8 As TextBox
    Friend WithEvents t2t As TextBox
    Friend WithEvents t2 As TextBox
    Friend WithEvents tAmtWhtAnnual As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tAmtWht As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tIncome As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents bInfo As System.Windows.Forms.Button
    Friend WithEvents tTaxDiscount As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tIncomeAnnual As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tAmtNet As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tUsePerson As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tTest As System.Windows.Forms.TextBox
    Friend WithEvents bTest As System.Windows.Forms.Button
    Friend WithEvents CtrlPicture1 As fn.ctrlPicture
End Class
