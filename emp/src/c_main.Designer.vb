<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class c_main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsEmp = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsRecord = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsLoan = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsRef = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsReport = New System.Windows.Forms.ToolStripDropDownButton()
        Me.gEmp = New System.Windows.Forms.DataGridView()
        Me.lLoan = New System.Windows.Forms.Label()
        Me.gLoan = New System.Windows.Forms.DataGridView()
        Me.cbLoandef = New System.Windows.Forms.ComboBox()
        Me.tLoanAmt = New System.Windows.Forms.TextBox()
        Me.bLoanAdd = New System.Windows.Forms.Button()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.gEmp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gLoan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsEmp, Me.tsRecord, Me.tsLoan, Me.tsRef, Me.tsReport})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'tsEmp
        '
        Me.tsEmp.Name = "tsEmp"
        '
        'tsRecord
        '
        Me.tsRecord.Name = "tsRecord"
        '
        'tsLoan
        '
        Me.tsLoan.Name = "tsLoan"
        '
        'tsRef
        '
        Me.tsRef.Name = "tsRef"
        '
        'tsReport
        '
        Me.tsReport.Name = "tsReport"
        '
        'gEmp
        '
        Me.gEmp.AllowUserToAddRows = False
        Me.gEmp.AllowUserToDeleteRows = False
        Me.gEmp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gEmp.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gEmp.BackgroundColor = System.Drawing.SystemColors.Window
        Me.gEmp.Location = New System.Drawing.Point(12, 32)
        Me.gEmp.MultiSelect = False
        Me.gEmp.Name = "gEmp"
        Me.gEmp.ReadOnly = True
        Me.gEmp.RowHeadersVisible = False
        Me.gEmp.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gEmp.Size = New System.Drawing.Size(876, 280)
        Me.gEmp.TabIndex = 0
        '
        'lLoan
        '
        Me.lLoan.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lLoan.AutoSize = True
        Me.lLoan.ForeColor = System.Drawing.Color.Gray
        Me.lLoan.Location = New System.Drawing.Point(12, 322)
        Me.lLoan.Name = "lLoan"
        '
        'gLoan
        '
        Me.gLoan.AllowUserToAddRows = False
        Me.gLoan.AllowUserToDeleteRows = False
        Me.gLoan.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gLoan.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gLoan.BackgroundColor = System.Drawing.SystemColors.Window
        Me.gLoan.Location = New System.Drawing.Point(12, 342)
        Me.gLoan.MultiSelect = False
        Me.gLoan.Name = "gLoan"
        Me.gLoan.ReadOnly = True
        Me.gLoan.RowHeadersVisible = False
        Me.gLoan.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gLoan.Size = New System.Drawing.Size(876, 150)
        Me.gLoan.TabIndex = 1
        '
        'cbLoandef
        '
        Me.cbLoandef.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbLoandef.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLoandef.Location = New System.Drawing.Point(12, 505)
        Me.cbLoandef.Name = "cbLoandef"
        Me.cbLoandef.Size = New System.Drawing.Size(250, 21)
        Me.cbLoandef.TabIndex = 2
        '
        'tLoanAmt
        '
        Me.tLoanAmt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tLoanAmt.Location = New System.Drawing.Point(270, 505)
        Me.tLoanAmt.Name = "tLoanAmt"
        Me.tLoanAmt.Size = New System.Drawing.Size(100, 20)
        Me.tLoanAmt.TabIndex = 3
        Me.tLoanAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'bLoanAdd
        '
        Me.bLoanAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bLoanAdd.Location = New System.Drawing.Point(380, 503)
        Me.bLoanAdd.Name = "bLoanAdd"
        Me.bLoanAdd.Size = New System.Drawing.Size(120, 24)
        Me.bLoanAdd.TabIndex = 4
        '
        'c_main
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(900, 540)
        Me.Controls.Add(Me.gEmp)
        Me.Controls.Add(Me.lLoan)
        Me.Controls.Add(Me.gLoan)
        Me.Controls.Add(Me.cbLoandef)
        Me.Controls.Add(Me.tLoanAmt)
        Me.Controls.Add(Me.bLoanAdd)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "c_main"
        Me.ShowIcon = False
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.gEmp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gLoan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsEmp As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsRecord As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsLoan As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsRef As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsReport As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents gEmp As System.Windows.Forms.DataGridView
    Friend WithEvents lLoan As System.Windows.Forms.Label
    Friend WithEvents gLoan As System.Windows.Forms.DataGridView
    Friend WithEvents cbLoandef As System.Windows.Forms.ComboBox
    Friend WithEvents tLoanAmt As System.Windows.Forms.TextBox
    Friend WithEvents bLoanAdd As System.Windows.Forms.Button
End Class
