<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class license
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(license))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.Label105 = New System.Windows.Forms.Label()
        Me.gridLicense = New System.Windows.Forms.DataGridView()
        Me.tLicenseName = New System.Windows.Forms.TextBox()
        Me.bRemoveLicense = New System.Windows.Forms.Button()
        Me.tLicenseID = New System.Windows.Forms.TextBox()
        Me.bAddLicense = New System.Windows.Forms.Button()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.dtpLicenseExpire = New System.Windows.Forms.DateTimePicker()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.dtpLicenseIssue = New System.Windows.Forms.DateTimePicker()
        Me.myPic1 = New fn.ctrlPicture()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.gridLicense, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.Panel2.Controls.Add(Me.Label105)
        Me.Panel2.Controls.Add(Me.gridLicense)
        Me.Panel2.Controls.Add(Me.tLicenseName)
        Me.Panel2.Controls.Add(Me.bRemoveLicense)
        Me.Panel2.Controls.Add(Me.tLicenseID)
        Me.Panel2.Controls.Add(Me.bAddLicense)
        Me.Panel2.Controls.Add(Me.Label103)
        Me.Panel2.Controls.Add(Me.dtpLicenseExpire)
        Me.Panel2.Controls.Add(Me.Label101)
        Me.Panel2.Controls.Add(Me.Label100)
        Me.Panel2.Controls.Add(Me.dtpLicenseIssue)
        Me.Panel2.Name = "Panel2"
        '
        'Label105
        '
        resources.ApplyResources(Me.Label105, "Label105")
        Me.Label105.ForeColor = System.Drawing.Color.Red
        Me.Label105.Name = "Label105"
        '
        'gridLicense
        '
        resources.ApplyResources(Me.gridLicense, "gridLicense")
        Me.gridLicense.AllowUserToAddRows = False
        Me.gridLicense.AllowUserToDeleteRows = False
        Me.gridLicense.AllowUserToOrderColumns = True
        Me.gridLicense.AllowUserToResizeRows = False
        Me.gridLicense.BackgroundColor = System.Drawing.SystemColors.Window
        Me.gridLicense.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridLicense.ColumnHeadersVisible = False
        Me.gridLicense.Name = "gridLicense"
        Me.gridLicense.ReadOnly = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Kanit", 8.25!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridLicense.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gridLicense.RowHeadersVisible = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        Me.gridLicense.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.gridLicense.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'tLicenseName
        '
        resources.ApplyResources(Me.tLicenseName, "tLicenseName")
        Me.tLicenseName.BackColor = System.Drawing.SystemColors.Window
        Me.tLicenseName.Name = "tLicenseName"
        '
        'bRemoveLicense
        '
        resources.ApplyResources(Me.bRemoveLicense, "bRemoveLicense")
        Me.bRemoveLicense.BackColor = System.Drawing.Color.Transparent
        Me.bRemoveLicense.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bRemoveLicense.FlatAppearance.BorderSize = 0
        Me.bRemoveLicense.Name = "bRemoveLicense"
        Me.bRemoveLicense.UseVisualStyleBackColor = False
        '
        'tLicenseID
        '
        resources.ApplyResources(Me.tLicenseID, "tLicenseID")
        Me.tLicenseID.BackColor = System.Drawing.SystemColors.Window
        Me.tLicenseID.Name = "tLicenseID"
        '
        'bAddLicense
        '
        resources.ApplyResources(Me.bAddLicense, "bAddLicense")
        Me.bAddLicense.BackColor = System.Drawing.Color.Transparent
        Me.bAddLicense.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bAddLicense.FlatAppearance.BorderSize = 0
        Me.bAddLicense.Name = "bAddLicense"
        Me.bAddLicense.UseVisualStyleBackColor = False
        '
        'Label103
        '
        resources.ApplyResources(Me.Label103, "Label103")
        Me.Label103.ForeColor = System.Drawing.Color.Red
        Me.Label103.Name = "Label103"
        '
        'dtpLicenseExpire
        '
        resources.ApplyResources(Me.dtpLicenseExpire, "dtpLicenseExpire")
        Me.dtpLicenseExpire.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpLicenseExpire.Name = "dtpLicenseExpire"
        Me.dtpLicenseExpire.Value = New Date(2019, 6, 7, 0, 0, 0, 0)
        '
        'Label101
        '
        resources.ApplyResources(Me.Label101, "Label101")
        Me.Label101.ForeColor = System.Drawing.Color.Gray
        Me.Label101.Name = "Label101"
        '
        'Label100
        '
        resources.ApplyResources(Me.Label100, "Label100")
        Me.Label100.ForeColor = System.Drawing.Color.Gray
        Me.Label100.Name = "Label100"
        '
        'dtpLicenseIssue
        '
        resources.ApplyResources(Me.dtpLicenseIssue, "dtpLicenseIssue")
        Me.dtpLicenseIssue.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpLicenseIssue.Name = "dtpLicenseIssue"
        Me.dtpLicenseIssue.Value = New Date(2019, 6, 7, 0, 0, 0, 0)
        '
        'myPic1
        '
        resources.ApplyResources(Me.myPic1, "myPic1")
        Me.myPic1.BackColor = System.Drawing.SystemColors.Window
        Me.myPic1.Name = "myPic1"
        '
        'license
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "license"
        Me.ShowInTaskbar = False
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.gridLicense, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents Label105 As Label
    Friend WithEvents gridLicense As DataGridView
    Friend WithEvents tLicenseName As TextBox
    Friend WithEvents bRemoveLicense As Button
    Friend WithEvents tLicenseID As TextBox
    Friend WithEvents bAddLicense As Button
    Friend WithEvents Label103 As Label
    Friend WithEvents dtpLicenseExpire As DateTimePicker
    Friend WithEvents Label101 As Label
    Friend WithEvents Label100 As Label
    Friend WithEvents dtpLicenseIssue As DateTimePicker
End Class
