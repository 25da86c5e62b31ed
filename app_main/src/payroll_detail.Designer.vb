<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class payroll_detail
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tName = New System.Windows.Forms.TextBox()
        Me.bMoreEmp = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tPeriod = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dgvIncome = New System.Windows.Forms.DataGridView()
        Me.bAddIncome = New System.Windows.Forms.Button()
        Me.bEditIncome = New System.Windows.Forms.Button()
        Me.bRemoveIncome = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dgvDeduct = New System.Windows.Forms.DataGridView()
        Me.bAddDeduct = New System.Windows.Forms.Button()
        Me.bEditDeduct = New System.Windows.Forms.Button()
        Me.bRemoveDeduct = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tTotIncome = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tTotDeduct = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tTotPay = New System.Windows.Forms.TextBox()
        Me.bSocial = New System.Windows.Forms.Button()
        Me.bWht = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.bTaAbsent = New System.Windows.Forms.Button()
        Me.bTaDouble = New System.Windows.Forms.Button()
        Me.bTaForgot = New System.Windows.Forms.Button()
        Me.bAbsent = New System.Windows.Forms.Button()
        Me.bLate = New System.Windows.Forms.Button()
        Me.bOT15 = New System.Windows.Forms.Button()
        Me.bOT20 = New System.Windows.Forms.Button()
        Me.bOT30 = New System.Windows.Forms.Button()
        CType(Me.dgvIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvDeduct, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Text = "Employee"
        Me.Label1.Name = "Label1"
        '
        'tName
        '
        Me.tName.Location = New System.Drawing.Point(100, 12)
        Me.tName.Size = New System.Drawing.Size(300, 20)
        Me.tName.ReadOnly = True
        Me.tName.Name = "tName"
        '
        'bMoreEmp
        '
        Me.bMoreEmp.Location = New System.Drawing.Point(405, 10)
        Me.bMoreEmp.Size = New System.Drawing.Size(30, 25)
        Me.bMoreEmp.Text = "..."
        Me.bMoreEmp.UseVisualStyleBackColor = True
        Me.bMoreEmp.Name = "bMoreEmp"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(460, 15)
        Me.Label2.Text = "Period"
        Me.Label2.Name = "Label2"
        '
        'tPeriod
        '
        Me.tPeriod.Location = New System.Drawing.Point(520, 12)
        Me.tPeriod.Size = New System.Drawing.Size(120, 20)
        Me.tPeriod.ReadOnly = True
        Me.tPeriod.Name = "tPeriod"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(12, 48)
        Me.Label3.Text = "Income"
        Me.Label3.Name = "Label3"
        '
        'dgvIncome
        '
        Me.dgvIncome.AllowUserToAddRows = False
        Me.dgvIncome.AllowUserToDeleteRows = False
        Me.dgvIncome.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgvIncome.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvIncome.Location = New System.Drawing.Point(12, 66)
        Me.dgvIncome.ReadOnly = True
        Me.dgvIncome.RowHeadersVisible = False
        Me.dgvIncome.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvIncome.Size = New System.Drawing.Size(360, 220)
        Me.dgvIncome.Name = "dgvIncome"
        '
        'bAddIncome
        '
        Me.bAddIncome.Location = New System.Drawing.Point(12, 292)
        Me.bAddIncome.Size = New System.Drawing.Size(75, 25)
        Me.bAddIncome.Text = "Add"
        Me.bAddIncome.UseVisualStyleBackColor = True
        Me.bAddIncome.Name = "bAddIncome"
        '
        'bEditIncome
        '
        Me.bEditIncome.Location = New System.Drawing.Point(92, 292)
        Me.bEditIncome.Size = New System.Drawing.Size(75, 25)
        Me.bEditIncome.Text = "Edit"
        Me.bEditIncome.UseVisualStyleBackColor = True
        Me.bEditIncome.Name = "bEditIncome"
        '
        'bRemoveIncome
        '
        Me.bRemoveIncome.Location = New System.Drawing.Point(172, 292)
        Me.bRemoveIncome.Size = New System.Drawing.Size(75, 25)
        Me.bRemoveIncome.Text = "Remove"
        Me.bRemoveIncome.UseVisualStyleBackColor = True
        Me.bRemoveIncome.Name = "bRemoveIncome"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Location = New System.Drawing.Point(388, 48)
        Me.Label4.Text = "Deduction"
        Me.Label4.Name = "Label4"
        '
        'dgvDeduct
        '
        Me.dgvDeduct.AllowUserToAddRows = False
        Me.dgvDeduct.AllowUserToDeleteRows = False
        Me.dgvDeduct.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgvDeduct.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvDeduct.Location = New System.Drawing.Point(388, 66)
        Me.dgvDeduct.ReadOnly = True
        Me.dgvDeduct.RowHeadersVisible = False
        Me.dgvDeduct.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDeduct.Size = New System.Drawing.Size(360, 220)
        Me.dgvDeduct.Name = "dgvDeduct"
        '
        'bAddDeduct
        '
        Me.bAddDeduct.Location = New System.Drawing.Point(388, 292)
        Me.bAddDeduct.Size = New System.Drawing.Size(75, 25)
        Me.bAddDeduct.Text = "Add"
        Me.bAddDeduct.UseVisualStyleBackColor = True
        Me.bAddDeduct.Name = "bAddDeduct"
        '
        'bEditDeduct
        '
        Me.bEditDeduct.Location = New System.Drawing.Point(468, 292)
        Me.bEditDeduct.Size = New System.Drawing.Size(75, 25)
        Me.bEditDeduct.Text = "Edit"
        Me.bEditDeduct.UseVisualStyleBackColor = True
        Me.bEditDeduct.Name = "bEditDeduct"
        '
        'bRemoveDeduct
        '
        Me.bRemoveDeduct.Location = New System.Drawing.Point(548, 292)
        Me.bRemoveDeduct.Size = New System.Drawing.Size(75, 25)
        Me.bRemoveDeduct.Text = "Remove"
        Me.bRemoveDeduct.UseVisualStyleBackColor = True
        Me.bRemoveDeduct.Name = "bRemoveDeduct"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Location = New System.Drawing.Point(12, 337)
        Me.Label5.Text = "Total income"
        Me.Label5.Name = "Label5"
        '
        'tTotIncome
        '
        Me.tTotIncome.Location = New System.Drawing.Point(100, 334)
        Me.tTotIncome.Size = New System.Drawing.Size(120, 20)
        Me.tTotIncome.ReadOnly = True
        Me.tTotIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.tTotIncome.Name = "tTotIncome"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Location = New System.Drawing.Point(250, 337)
        Me.Label6.Text = "Total deduction"
        Me.Label6.Name = "Label6"
        '
        'tTotDeduct
        '
        Me.tTotDeduct.Location = New System.Drawing.Point(350, 334)
        Me.tTotDeduct.Size = New System.Drawing.Size(120, 20)
        Me.tTotDeduct.ReadOnly = True
        Me.tTotDeduct.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.tTotDeduct.Name = "tTotDeduct"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Gray
        Me.Label7.Location = New System.Drawing.Point(500, 337)
        Me.Label7.Text = "Net pay"
        Me.Label7.Name = "Label7"
        '
        'tTotPay
        '
        Me.tTotPay.Location = New System.Drawing.Point(560, 334)
        Me.tTotPay.Size = New System.Drawing.Size(120, 20)
        Me.tTotPay.ReadOnly = True
        Me.tTotPay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.tTotPay.Name = "tTotPay"
        '
        'bSocial
        '
        Me.bSocial.Location = New System.Drawing.Point(12, 368)
        Me.bSocial.Size = New System.Drawing.Size(170, 25)
        Me.bSocial.Text = "Social security"
        Me.bSocial.UseVisualStyleBackColor = True
        Me.bSocial.Name = "bSocial"
        '
        'bWht
        '
        Me.bWht.Location = New System.Drawing.Point(188, 368)
        Me.bWht.Size = New System.Drawing.Size(170, 25)
        Me.bWht.Text = "Withholding tax"
        Me.bWht.UseVisualStyleBackColor = True
        Me.bWht.Name = "bWht"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Gray
        Me.Label8.Location = New System.Drawing.Point(12, 410)
        Me.Label8.Text = "Time attendance"
        Me.Label8.Name = "Label8"
        '
        'bTaAbsent
        '
        Me.bTaAbsent.Location = New System.Drawing.Point(12, 430)
        Me.bTaAbsent.Size = New System.Drawing.Size(100, 25)
        Me.bTaAbsent.Text = "Absent days"
        Me.bTaAbsent.UseVisualStyleBackColor = True
        Me.bTaAbsent.Name = "bTaAbsent"
        '
        'bTaDouble
        '
        Me.bTaDouble.Location = New System.Drawing.Point(116, 430)
        Me.bTaDouble.Size = New System.Drawing.Size(100, 25)
        Me.bTaDouble.Text = "Double punches"
        Me.bTaDouble.UseVisualStyleBackColor = True
        Me.bTaDouble.Name = "bTaDouble"
        '
        'bTaForgot
        '
        Me.bTaForgot.Location = New System.Drawing.Point(220, 430)
        Me.bTaForgot.Size = New System.Drawing.Size(110, 25)
        Me.bTaForgot.Text = "Forgotten punches"
        Me.bTaForgot.UseVisualStyleBackColor = True
        Me.bTaForgot.Name = "bTaForgot"
        '
        'bAbsent
        '
        Me.bAbsent.Location = New System.Drawing.Point(334, 430)
        Me.bAbsent.Size = New System.Drawing.Size(110, 25)
        Me.bAbsent.Text = "Absent deduction"
        Me.bAbsent.UseVisualStyleBackColor = True
        Me.bAbsent.Name = "bAbsent"
        '
        'bLate
        '
        Me.bLate.Location = New System.Drawing.Point(448, 430)
        Me.bLate.Size = New System.Drawing.Size(100, 25)
        Me.bLate.Text = "Late deduction"
        Me.bLate.UseVisualStyleBackColor = True
        Me.bLate.Name = "bLate"
        '
        'bOT15
        '
        Me.bOT15.Location = New System.Drawing.Point(552, 430)
        Me.bOT15.Size = New System.Drawing.Size(62, 25)
        Me.bOT15.Text = "OT 1.5"
        Me.bOT15.UseVisualStyleBackColor = True
        Me.bOT15.Tag = "1.5"
        Me.bOT15.Name = "bOT15"
        '
        'bOT20
        '
        Me.bOT20.Location = New System.Drawing.Point(618, 430)
        Me.bOT20.Size = New System.Drawing.Size(62, 25)
        Me.bOT20.Text = "OT 2.0"
        Me.bOT20.UseVisualStyleBackColor = True
        Me.bOT20.Tag = "2.0"
        Me.bOT20.Name = "bOT20"
        '
        'bOT30
        '
        Me.bOT30.Location = New System.Drawing.Point(684, 430)
        Me.bOT30.Size = New System.Drawing.Size(62, 25)
        Me.bOT30.Text = "OT 3.0"
        Me.bOT30.UseVisualStyleBackColor = True
        Me.bOT30.Tag = "3.0"
        Me.bOT30.Name = "bOT30"
        '
        'payroll_detail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(760, 470)
        Me.Controls.Add(Me.bOT30)
        Me.Controls.Add(Me.bOT20)
        Me.Controls.Add(Me.bOT15)
        Me.Controls.Add(Me.bLate)
        Me.Controls.Add(Me.bAbsent)
        Me.Controls.Add(Me.bTaForgot)
        Me.Controls.Add(Me.bTaDouble)
        Me.Controls.Add(Me.bTaAbsent)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.bWht)
        Me.Controls.Add(Me.bSocial)
        Me.Controls.Add(Me.tTotPay)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.tTotDeduct)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.tTotIncome)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.bRemoveDeduct)
        Me.Controls.Add(Me.bEditDeduct)
        Me.Controls.Add(Me.bAddDeduct)
        Me.Controls.Add(Me.dgvDeduct)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.bRemoveIncome)
        Me.Controls.Add(Me.bEditIncome)
        Me.Controls.Add(Me.bAddIncome)
        Me.Controls.Add(Me.dgvIncome)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tPeriod)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.bMoreEmp)
        Me.Controls.Add(Me.tName)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "payroll_detail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Payroll Detail"
        CType(Me.dgvIncome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvDeduct, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tName As System.Windows.Forms.TextBox
    Friend WithEvents bMoreEmp As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tPeriod As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dgvIncome As System.Windows.Forms.DataGridView
    Friend WithEvents bAddIncome As System.Windows.Forms.Button
    Friend WithEvents bEditIncome As System.Windows.Forms.Button
    Friend WithEvents bRemoveIncome As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dgvDeduct As System.Windows.Forms.DataGridView
    Friend WithEvents bAddDeduct As System.Windows.Forms.Button
    Friend WithEvents bEditDeduct As System.Windows.Forms.Button
    Friend WithEvents bRemoveDeduct As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tTotIncome As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tTotDeduct As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tTotPay As System.Windows.Forms.TextBox
    Friend WithEvents bSocial As System.Windows.Forms.Button
    Friend WithEvents bWht As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents bTaAbsent As System.Windows.Forms.Button
    Friend WithEvents bTaDouble As System.Windows.Forms.Button
    Friend WithEvents bTaForgot As System.Windows.Forms.Button
    Friend WithEvents bAbsent As System.Windows.Forms.Button
    Friend WithEvents bLate As System.Windows.Forms.Button
    Friend WithEvents bOT15 As System.Windows.Forms.Button
    Friend WithEvents bOT20 As System.Windows.Forms.Button
    Friend WithEvents bOT30 As System.Windows.Forms.Button
End Class
