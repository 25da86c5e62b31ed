<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class edu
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(edu))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.myPic1 = New fn.ctrlPicture()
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
        Me.Label93 = New System.Windows.Forms.Label()
        Me.gridEducation = New System.Windows.Forms.DataGridView()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.bRemoveEdu = New System.Windows.Forms.Button()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.bAddEdu = New System.Windows.Forms.Button()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.tEduPrimary = New System.Windows.Forms.TextBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.tEduGPA = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.dtpEduEnd = New System.Windows.Forms.DateTimePicker()
        Me.tEduInstitute = New System.Windows.Forms.TextBox()
        Me.dtpEduStart = New System.Windows.Forms.DateTimePicker()
        Me.tEduLevel = New System.Windows.Forms.TextBox()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.gridEducation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'myPic1
        '
        resources.ApplyResources(Me.myPic1, "myPic1")
        Me.myPic1.BackColor = System.Drawing.SystemColors.Window
        Me.myPic1.Name = "myPic1"
        '
        'tEmpID
        '
        resources.ApplyResources(Me.tEmpID, "tEmpID")
        Me.tEmpID.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tEmpID.Name = "tEmpID"
        Me.tEmpID.ReadOnly = True
        '
        'tFirstNameEN
        '
        resources.ApplyResources(Me.tFirstNameEN, "tFirstNameEN")
        Me.tFirstNameEN.BackColor = System.Drawing.Color.WhiteSmoke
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
        resources.ApplyResources(Me.tFirstNameTH, "tFirstNameTH")
        Me.tFirstNameTH.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tFirstNameTH.Name = "tFirstNameTH"
        Me.tFirstNameTH.ReadOnly = True
        '
        'tLastNameEN
        '
        resources.ApplyResources(Me.tLastNameEN, "tLastNameEN")
        Me.tLastNameEN.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tLastNameEN.Name = "tLastNameEN"
        Me.tLastNameEN.ReadOnly = True
        '
        'tMiddleNameEN
        '
        resources.ApplyResources(Me.tMiddleNameEN, "tMiddleNameEN")
        Me.tMiddleNameEN.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tMiddleNameEN.Name = "tMiddleNameEN"
        Me.tMiddleNameEN.ReadOnly = True
        '
        'tMiddleNameTH
        '
        resources.ApplyResources(Me.tMiddleNameTH, "tMiddleNameTH")
        Me.tMiddleNameTH.BackColor = System.Drawing.Color.WhiteSmoke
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
        resources.ApplyResources(Me.tLastNameTH, "tLastNameTH")
        Me.tLastNameTH.BackColor = System.Drawing.Color.WhiteSmoke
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
        resources.ApplyResources(Me.Panel1, "Panel1")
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
        Me.Panel1.Name = "Panel1"
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.Label93)
        Me.Panel2.Controls.Add(Me.gridEducation)
        Me.Panel2.Controls.Add(Me.Label92)
        Me.Panel2.Controls.Add(Me.bRemoveEdu)
        Me.Panel2.Controls.Add(Me.Label91)
        Me.Panel2.Controls.Add(Me.bAddEdu)
        Me.Panel2.Controls.Add(Me.Label90)
        Me.Panel2.Controls.Add(Me.tEduPrimary)
        Me.Panel2.Controls.Add(Me.Label89)
        Me.Panel2.Controls.Add(Me.tEduGPA)
        Me.Panel2.Controls.Add(Me.Label88)
        Me.Panel2.Controls.Add(Me.dtpEduEnd)
        Me.Panel2.Controls.Add(Me.tEduInstitute)
        Me.Panel2.Controls.Add(Me.dtpEduStart)
        Me.Panel2.Controls.Add(Me.tEduLevel)
        Me.Panel2.Name = "Panel2"
        '
        'Label93
        '
        resources.ApplyResources(Me.Label93, "Label93")
        Me.Label93.ForeColor = System.Drawing.Color.Red
        Me.Label93.Name = "Label93"
        '
        'gridEducation
        '
        resources.ApplyResources(Me.gridEducation, "gridEducation")
        Me.gridEducation.AllowUserToAddRows = False
        Me.gridEducation.AllowUserToDeleteRows = False
        Me.gridEducation.AllowUserToOrderColumns = True
        Me.gridEducation.AllowUserToResizeRows = False
        Me.gridEducation.BackgroundColor = System.Drawing.SystemColors.Window
        Me.gridEducation.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridEducation.ColumnHeadersVisible = False
        Me.gridEducation.Name = "gridEducation"
        Me.gridEducation.ReadOnly = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Kanit", 8.25!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridEducation.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gridEducation.RowHeadersVisible = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        Me.gridEducation.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.gridEducation.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Label92
        '
        resources.ApplyResources(Me.Label92, "Label92")
        Me.Label92.ForeColor = System.Drawing.Color.Gray
        Me.Label92.Name = "Label92"
        '
        'bRemoveEdu
        '
        resources.ApplyResources(Me.bRemoveEdu, "bRemoveEdu")
        Me.bRemoveEdu.BackColor = System.Drawing.Color.Transparent
        Me.bRemoveEdu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bRemoveEdu.FlatAppearance.BorderSize = 0
        Me.bRemoveEdu.Name = "bRemoveEdu"
        Me.bRemoveEdu.UseVisualStyleBackColor = False
        '
        'Label91
        '
        resources.ApplyResources(Me.Label91, "Label91")
        Me.Label91.ForeColor = System.Drawing.Color.Gray
        Me.Label91.Name = "Label91"
        '
        'bAddEdu
        '
        resources.ApplyResources(Me.bAddEdu, "bAddEdu")
        Me.bAddEdu.BackColor = System.Drawing.Color.Transparent
        Me.bAddEdu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bAddEdu.FlatAppearance.BorderSize = 0
        Me.bAddEdu.Name = "bAddEdu"
        Me.bAddEdu.UseVisualStyleBackColor = False
        '
        'Label90
        '
        resources.ApplyResources(Me.Label90, "Label90")
        Me.Label90.ForeColor = System.Drawing.Color.Red
        Me.Label90.Name = "Label90"
        '
        'tEduPrimary
        '
        resources.ApplyResources(Me.tEduPrimary, "tEduPrimary")
        Me.tEduPrimary.Name = "tEduPrimary"
        '
        'Label89
        '
        resources.ApplyResources(Me.Label89, "Label89")
        Me.Label89.ForeColor = System.Drawing.Color.Gray
        Me.Label89.Name = "Label89"
        '
        'tEduGPA
        '
        resources.ApplyResources(Me.tEduGPA, "tEduGPA")
        Me.tEduGPA.Name = "tEduGPA"
        '
        'Label88
        '
        resources.ApplyResources(Me.Label88, "Label88")
        Me.Label88.ForeColor = System.Drawing.Color.Gray
        Me.Label88.Name = "Label88"
        '
        'dtpEduEnd
        '
        resources.ApplyResources(Me.dtpEduEnd, "dtpEduEnd")
        Me.dtpEduEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEduEnd.Name = "dtpEduEnd"
        Me.dtpEduEnd.Value = New Date(2019, 6, 7, 0, 0, 0, 0)
        '
        'tEduInstitute
        '
        resources.ApplyResources(Me.tEduInstitute, "tEduInstitute")
        Me.tEduInstitute.Name = "tEduInstitute"
        '
        'dtpEduStart
        '
        resources.ApplyResources(Me.dtpEduStart, "dtpEduStart")
        Me.dtpEduStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEduStart.Name = "dtpEduStart"
        Me.dtpEduStart.Value = New Date(2019, 6, 7, 0, 0, 0, 0)
        '
        'tEduLevel
        '
        resources.ApplyResources(Me.tEduLevel, "tEduLevel")
        Me.tEduLevel.Name = "tEduLevel"
        '
        'edu
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "edu"
        Me.ShowInTaskbar = False
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.gridEducation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents myPic1 As ctrlPicture
    Friend WithEvents tEmpID As System.Windows.Forms.TextBox
    Friend WithEvents tFirstNameEN As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents tFirstNameTH As System.Windows.Forms.TextBox
    Friend WithEvents tLastNameEN As System.Windows.Forms.TextBox
    Friend WithEvents tMiddleNameEN As System.Windows.Forms.TextBox
    Friend WithEvents tMiddleNameTH As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents tLastNameTH As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents gridEducation As System.Windows.Forms.DataGridView
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents bRemoveEdu As System.Windows.Forms.Button
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents bAddEdu As System.Windows.Forms.Button
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents tEduPrimary As System.Windows.Forms.TextBox
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents tEduGPA As System.Windows.Forms.TextBox
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents dtpEduEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents tEduInstitute As System.Windows.Forms.TextBox
    Friend WithEvents dtpEduStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents tEduLevel As System.Windows.Forms.TextBox
End Class
