<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class work_exp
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(work_exp))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.myPic1 = New ctrlPicture()
        Me.tEmpID = New System.Windows.Forms.TextBox()
        Me.tFirstNameEN = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.tFirstNameTH = New System.Windows.Forms.TextBox()
        Me.tLastNameEN = New System.Windows.Forms.TextBox()
        Me.tMiddleNameEN = New System.Windows.Forms.TextBox()
        Me.tMiddleNameTH = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.tLastNameTH = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.gridWorkExp = New System.Windows.Forms.DataGridView()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.bRemoveWorkExp = New System.Windows.Forms.Button()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.bAddWorkExp = New System.Windows.Forms.Button()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.tWorkExpSalary = New System.Windows.Forms.TextBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.dtpWorkExpEnd = New System.Windows.Forms.DateTimePicker()
        Me.tWorkExpCompany = New System.Windows.Forms.TextBox()
        Me.dtpWorkExpStart = New System.Windows.Forms.DateTimePicker()
        Me.tWorkExpPosition = New System.Windows.Forms.TextBox()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.gridWorkExp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'myPic1
        '
        Me.myPic1.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.myPic1, "myPic1")
        Me.myPic1.Name = "myPic1"
        '
        'tEmpID
        '
        Me.tEmpID.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.tEmpID, "tEmpID")
        Me.tEmpID.Name = "tEmpID"
        Me.tEmpID.ReadOnly = True
        '
        'tFirstNameEN
        '
        Me.tFirstNameEN.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.tFirstNameEN, "tFirstNameEN")
        Me.tFirstNameEN.Name = "tFirstNameEN"
        Me.tFirstNameEN.ReadOnly = True
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.ForeColor = System.Drawing.Color.Gray
        Me.Label21.Name = "Label21"
        '
        'tFirstNameTH
        '
        Me.tFirstNameTH.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.tFirstNameTH, "tFirstNameTH")
        Me.tFirstNameTH.Name = "tFirstNameTH"
        Me.tFirstNameTH.ReadOnly = True
        '
        'tLastNameEN
        '
        Me.tLastNameEN.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.tLastNameEN, "tLastNameEN")
        Me.tLastNameEN.Name = "tLastNameEN"
        Me.tLastNameEN.ReadOnly = True
        '
        'tMiddleNameEN
        '
        Me.tMiddleNameEN.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.tMiddleNameEN, "tMiddleNameEN")
        Me.tMiddleNameEN.Name = "tMiddleNameEN"
        Me.tMiddleNameEN.ReadOnly = True
        '
        'tMiddleNameTH
        '
        Me.tMiddleNameTH.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.tMiddleNameTH, "tMiddleNameTH")
        Me.tMiddleNameTH.Name = "tMiddleNameTH"
        Me.tMiddleNameTH.ReadOnly = True
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.Gray
        Me.Label12.Name = "Label12"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.ForeColor = System.Drawing.Color.Gray
        Me.Label17.Name = "Label17"
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.ForeColor = System.Drawing.Color.Gray
        Me.Label37.Name = "Label37"
        '
        'tLastNameTH
        '
        Me.tLastNameTH.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.tLastNameTH, "tLastNameTH")
        Me.tLastNameTH.Name = "tLastNameTH"
        Me.tLastNameTH.ReadOnly = True
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.Gray
        Me.Label14.Name = "Label14"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.tEmpID)
        Me.Panel1.Controls.Add(Me.myPic1)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.tLastNameTH)
        Me.Panel1.Controls.Add(Me.Label37)
        Me.Panel1.Controls.Add(Me.tFirstNameEN)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.tMiddleNameTH)
        Me.Panel1.Controls.Add(Me.tFirstNameTH)
        Me.Panel1.Controls.Add(Me.tMiddleNameEN)
        Me.Panel1.Controls.Add(Me.tLastNameEN)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.Label84)
        Me.Panel2.Controls.Add(Me.gridWorkExp)
        Me.Panel2.Controls.Add(Me.Label83)
        Me.Panel2.Controls.Add(Me.bRemoveWorkExp)
        Me.Panel2.Controls.Add(Me.Label82)
        Me.Panel2.Controls.Add(Me.bAddWorkExp)
        Me.Panel2.Controls.Add(Me.Label85)
        Me.Panel2.Controls.Add(Me.tWorkExpSalary)
        Me.Panel2.Controls.Add(Me.Label86)
        Me.Panel2.Controls.Add(Me.dtpWorkExpEnd)
        Me.Panel2.Controls.Add(Me.tWorkExpCompany)
        Me.Panel2.Controls.Add(Me.dtpWorkExpStart)
        Me.Panel2.Controls.Add(Me.tWorkExpPosition)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'Label84
        '
        resources.ApplyResources(Me.Label84, "Label84")
        Me.Label84.ForeColor = System.Drawing.Color.Red
        Me.Label84.Name = "Label84"
        '
        'gridWorkExp
        '
        Me.gridWorkExp.AllowUserToAddRows = False
        Me.gridWorkExp.AllowUserToDeleteRows = False
        Me.gridWorkExp.AllowUserToOrderColumns = True
        Me.gridWorkExp.AllowUserToResizeRows = False
        Me.gridWorkExp.BackgroundColor = System.Drawing.SystemColors.Window
        Me.gridWorkExp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridWorkExp.ColumnHeadersVisible = False
        resources.ApplyResources(Me.gridWorkExp, "gridWorkExp")
        Me.gridWorkExp.Name = "gridWorkExp"
        Me.gridWorkExp.ReadOnly = True
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Kanit", 8.25!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridWorkExp.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.gridWorkExp.RowHeadersVisible = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        Me.gridWorkExp.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.gridWorkExp.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Label83
        '
        resources.ApplyResources(Me.Label83, "Label83")
        Me.Label83.ForeColor = System.Drawing.Color.Gray
        Me.Label83.Name = "Label83"
        '
        'bRemoveWorkExp
        '
        Me.bRemoveWorkExp.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.bRemoveWorkExp, "bRemoveWorkExp")
        Me.bRemoveWorkExp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bRemoveWorkExp.FlatAppearance.BorderSize = 0
        Me.bRemoveWorkExp.Name = "bRemoveWorkExp"
        Me.bRemoveWorkExp.UseVisualStyleBackColor = False
        '
        'Label82
        '
        resources.ApplyResources(Me.Label82, "Label82")
        Me.Label82.ForeColor = System.Drawing.Color.Gray
        Me.Label82.Name = "Label82"
        '
        'bAddWorkExp
        '
        Me.bAddWorkExp.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.bAddWorkExp, "bAddWorkExp")
        Me.bAddWorkExp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bAddWorkExp.FlatAppearance.BorderSize = 0
        Me.bAddWorkExp.Name = "bAddWorkExp"
        Me.bAddWorkExp.UseVisualStyleBackColor = False
        '
        'Label85
        '
        resources.ApplyResources(Me.Label85, "Label85")
        Me.Label85.ForeColor = System.Drawing.Color.Red
        Me.Label85.Name = "Label85"
        '
        'tWorkExpSalary
        '
        resources.ApplyResources(Me.tWorkExpSalary, "tWorkExpSalary")
        Me.tWorkExpSalary.Name = "tWorkExpSalary"
        '
        'Label86
        '
        resources.ApplyResources(Me.Label86, "Label86")
        Me.Label86.ForeColor = System.Drawing.Color.Gray
        Me.Label86.Name = "Label86"
        '
        'dtpWorkExpEnd
        '
        resources.ApplyResources(Me.dtpWorkExpEnd, "dtpWorkExpEnd")
        Me.dtpWorkExpEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpWorkExpEnd.Name = "dtpWorkExpEnd"
        Me.dtpWorkExpEnd.Value = New Date(2017, 4, 5, 0, 0, 0, 0)
        '
        'tWorkExpCompany
        '
        resources.ApplyResources(Me.tWorkExpCompany, "tWorkExpCompany")
        Me.tWorkExpCompany.Name = "tWorkExpCompany"
        '
        'dtpWorkExpStart
        '
        resources.ApplyResources(Me.dtpWorkExpStart, "dtpWorkExpStart")
        Me.dtpWorkExpStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpWorkExpStart.Name = "dtpWorkExpStart"
        Me.dtpWorkExpStart.Value = New Date(2017, 4, 5, 0, 0, 0, 0)
        '
        'tWorkExpPosition
        '
        resources.ApplyResources(Me.tWorkExpPosition, "tWorkExpPosition")
        Me.tWorkExpPosition.Name = "tWorkExpPosition"
        '
        'work_exp
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "work_exp"
        Me.ShowInTaskbar = False
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.gridWorkExp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents myPic1 As ctrlPicture
    Friend WithEvents tEmpID As TextBox
    Friend WithEvents tFirstNameEN As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents tFirstNameTH As TextBox
    Friend WithEvents tLastNameEN As TextBox
    Friend WithEvents tMiddleNameEN As TextBox
    Friend WithEvents tMiddleNameTH As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents tLastNameTH As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label84 As Label
    Friend WithEvents gridWorkExp As DataGridView
    Friend WithEvents Label83 As Label
    Friend WithEvents bRemoveWorkExp As Button
    Friend WithEvents Label82 As Label
    Friend WithEvents bAddWorkExp As Button
    Friend WithEvents Label85 As Label
    Friend WithEvents tWorkExpSalary As TextBox
    Friend WithEvents Label86 As Label
    Friend WithEvents dtpWorkExpEnd As DateTimePicker
    Friend WithEvents tWorkExpCompany As TextBox
    Friend WithEvents dtpWorkExpStart As DateTimePicker
    Friend WithEvents tWorkExpPosition As TextBox
End Class
