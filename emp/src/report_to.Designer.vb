<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class report_to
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(report_to))
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.Label28 = New System.Windows.Forms.Label()
        Me.gridSubordinate = New System.Windows.Forms.DataGridView()
        Me.bAddChairman = New System.Windows.Forms.Button()
        Me.gridChairman = New System.Windows.Forms.DataGridView()
        Me.bRemoveChairman = New System.Windows.Forms.Button()
        Me.bMoreReportMethod = New System.Windows.Forms.Button()
        Me.cbbChairman = New System.Windows.Forms.ComboBox()
        Me.bRemoveSubordinate = New System.Windows.Forms.Button()
        Me.cbbReportMethod = New System.Windows.Forms.ComboBox()
        Me.bAddSubordinate = New System.Windows.Forms.Button()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.cbbSubordinate = New System.Windows.Forms.ComboBox()
        Me.cbbReportMethodSubordinate = New System.Windows.Forms.ComboBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.gridSubordinate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridChairman, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label28)
        Me.Panel1.Controls.Add(Me.gridSubordinate)
        Me.Panel1.Controls.Add(Me.bAddChairman)
        Me.Panel1.Controls.Add(Me.tEmpID)
        Me.Panel1.Controls.Add(Me.gridChairman)
        Me.Panel1.Controls.Add(Me.myPic1)
        Me.Panel1.Controls.Add(Me.bRemoveChairman)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.bMoreReportMethod)
        Me.Panel1.Controls.Add(Me.tLastNameTH)
        Me.Panel1.Controls.Add(Me.cbbChairman)
        Me.Panel1.Controls.Add(Me.Label37)
        Me.Panel1.Controls.Add(Me.bRemoveSubordinate)
        Me.Panel1.Controls.Add(Me.tFirstNameEN)
        Me.Panel1.Controls.Add(Me.cbbReportMethod)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.bAddSubordinate)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label79)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.Label80)
        Me.Panel1.Controls.Add(Me.tMiddleNameTH)
        Me.Panel1.Controls.Add(Me.cbbSubordinate)
        Me.Panel1.Controls.Add(Me.tFirstNameTH)
        Me.Panel1.Controls.Add(Me.cbbReportMethodSubordinate)
        Me.Panel1.Controls.Add(Me.tMiddleNameEN)
        Me.Panel1.Controls.Add(Me.Label81)
        Me.Panel1.Controls.Add(Me.tLastNameEN)
        Me.Panel1.Name = "Panel1"
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.ForeColor = System.Drawing.Color.Gray
        Me.Label28.Name = "Label28"
        '
        'gridSubordinate
        '
        resources.ApplyResources(Me.gridSubordinate, "gridSubordinate")
        Me.gridSubordinate.AllowUserToAddRows = False
        Me.gridSubordinate.AllowUserToDeleteRows = False
        Me.gridSubordinate.AllowUserToOrderColumns = True
        Me.gridSubordinate.AllowUserToResizeRows = False
        Me.gridSubordinate.BackgroundColor = System.Drawing.SystemColors.Window
        Me.gridSubordinate.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridSubordinate.Name = "gridSubordinate"
        Me.gridSubordinate.ReadOnly = True
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Kanit", 8.25!)
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridSubordinate.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.gridSubordinate.RowHeadersVisible = False
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.White
        Me.gridSubordinate.RowsDefaultCellStyle = DataGridViewCellStyle16
        Me.gridSubordinate.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'bAddChairman
        '
        resources.ApplyResources(Me.bAddChairman, "bAddChairman")
        Me.bAddChairman.BackColor = System.Drawing.Color.Transparent
        Me.bAddChairman.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bAddChairman.FlatAppearance.BorderSize = 0
        Me.bAddChairman.Name = "bAddChairman"
        Me.bAddChairman.UseVisualStyleBackColor = False
        '
        'gridChairman
        '
        resources.ApplyResources(Me.gridChairman, "gridChairman")
        Me.gridChairman.AllowUserToAddRows = False
        Me.gridChairman.AllowUserToDeleteRows = False
        Me.gridChairman.AllowUserToOrderColumns = True
        Me.gridChairman.AllowUserToResizeRows = False
        Me.gridChairman.BackgroundColor = System.Drawing.SystemColors.Window
        Me.gridChairman.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridChairman.Name = "gridChairman"
        Me.gridChairman.ReadOnly = True
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Kanit", 8.25!)
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridChairman.RowHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.gridChairman.RowHeadersVisible = False
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.White
        Me.gridChairman.RowsDefaultCellStyle = DataGridViewCellStyle18
        Me.gridChairman.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'bRemoveChairman
        '
        resources.ApplyResources(Me.bRemoveChairman, "bRemoveChairman")
        Me.bRemoveChairman.BackColor = System.Drawing.Color.Transparent
        Me.bRemoveChairman.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bRemoveChairman.FlatAppearance.BorderSize = 0
        Me.bRemoveChairman.Name = "bRemoveChairman"
        Me.bRemoveChairman.UseVisualStyleBackColor = False
        '
        'bMoreReportMethod
        '
        resources.ApplyResources(Me.bMoreReportMethod, "bMoreReportMethod")
        Me.bMoreReportMethod.BackColor = System.Drawing.Color.Transparent
        Me.bMoreReportMethod.BackgroundImage = My.Resources.Resources.more
        Me.bMoreReportMethod.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bMoreReportMethod.FlatAppearance.BorderSize = 0
        Me.bMoreReportMethod.Name = "bMoreReportMethod"
        Me.bMoreReportMethod.UseVisualStyleBackColor = False
        '
        'cbbChairman
        '
        resources.ApplyResources(Me.cbbChairman, "cbbChairman")
        Me.cbbChairman.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbChairman.FormattingEnabled = True
        Me.cbbChairman.Name = "cbbChairman"
        '
        'bRemoveSubordinate
        '
        resources.ApplyResources(Me.bRemoveSubordinate, "bRemoveSubordinate")
        Me.bRemoveSubordinate.BackColor = System.Drawing.Color.Transparent
        Me.bRemoveSubordinate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bRemoveSubordinate.FlatAppearance.BorderSize = 0
        Me.bRemoveSubordinate.Name = "bRemoveSubordinate"
        Me.bRemoveSubordinate.UseVisualStyleBackColor = False
        '
        'cbbReportMethod
        '
        resources.ApplyResources(Me.cbbReportMethod, "cbbReportMethod")
        Me.cbbReportMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbReportMethod.FormattingEnabled = True
        Me.cbbReportMethod.Name = "cbbReportMethod"
        '
        'bAddSubordinate
        '
        resources.ApplyResources(Me.bAddSubordinate, "bAddSubordinate")
        Me.bAddSubordinate.BackColor = System.Drawing.Color.Transparent
        Me.bAddSubordinate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bAddSubordinate.FlatAppearance.BorderSize = 0
        Me.bAddSubordinate.Name = "bAddSubordinate"
        Me.bAddSubordinate.UseVisualStyleBackColor = False
        '
        'Label79
        '
        resources.ApplyResources(Me.Label79, "Label79")
        Me.Label79.ForeColor = System.Drawing.Color.Gray
        Me.Label79.Name = "Label79"
        '
        'Label80
        '
        resources.ApplyResources(Me.Label80, "Label80")
        Me.Label80.ForeColor = System.Drawing.Color.Gray
        Me.Label80.Name = "Label80"
        '
        'cbbSubordinate
        '
        resources.ApplyResources(Me.cbbSubordinate, "cbbSubordinate")
        Me.cbbSubordinate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbSubordinate.FormattingEnabled = True
        Me.cbbSubordinate.Name = "cbbSubordinate"
        '
        'cbbReportMethodSubordinate
        '
        resources.ApplyResources(Me.cbbReportMethodSubordinate, "cbbReportMethodSubordinate")
        Me.cbbReportMethodSubordinate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbReportMethodSubordinate.FormattingEnabled = True
        Me.cbbReportMethodSubordinate.Name = "cbbReportMethodSubordinate"
        '
        'Label81
        '
        resources.ApplyResources(Me.Label81, "Label81")
        Me.Label81.ForeColor = System.Drawing.Color.Gray
        Me.Label81.Name = "Label81"
        '
        'report_to
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "report_to"
        Me.ShowInTaskbar = False
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.gridSubordinate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridChairman, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents Label28 As Label
    Friend WithEvents gridSubordinate As DataGridView
    Friend WithEvents bAddChairman As Button
    Friend WithEvents gridChairman As DataGridView
    Friend WithEvents bRemoveChairman As Button
    Friend WithEvents bMoreReportMethod As Button
    Friend WithEvents cbbChairman As ComboBox
    Friend WithEvents bRemoveSubordinate As Button
    Friend WithEvents cbbReportMethod As ComboBox
    Friend WithEvents bAddSubordinate As Button
    Friend WithEvents Label79 As Label
    Friend WithEvents Label80 As Label
    Friend WithEvents cbbSubordinate As ComboBox
    Friend WithEvents cbbReportMethodSubordinate As ComboBox
    Friend WithEvents Label81 As Label
End Class
