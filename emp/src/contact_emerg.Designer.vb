<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class contact_emerg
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(contact_emerg))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.tEmergencyName = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.tEmergencyMobile = New System.Windows.Forms.TextBox()
        Me.gridEmergencyContact = New System.Windows.Forms.DataGridView()
        Me.tEmergencyPhone = New System.Windows.Forms.TextBox()
        Me.bAddEContact = New System.Windows.Forms.Button()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.bRemoveEContact = New System.Windows.Forms.Button()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.cbbRelationEmergency = New System.Windows.Forms.ComboBox()
        Me.bMoreRelationEmergency = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.gridEmergencyContact, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Panel2.Controls.Add(Me.tEmergencyName)
        Me.Panel2.Controls.Add(Me.Label55)
        Me.Panel2.Controls.Add(Me.Label54)
        Me.Panel2.Controls.Add(Me.tEmergencyMobile)
        Me.Panel2.Controls.Add(Me.gridEmergencyContact)
        Me.Panel2.Controls.Add(Me.tEmergencyPhone)
        Me.Panel2.Controls.Add(Me.bAddEContact)
        Me.Panel2.Controls.Add(Me.Label53)
        Me.Panel2.Controls.Add(Me.bRemoveEContact)
        Me.Panel2.Controls.Add(Me.Label34)
        Me.Panel2.Controls.Add(Me.cbbRelationEmergency)
        Me.Panel2.Controls.Add(Me.bMoreRelationEmergency)
        Me.Panel2.Name = "Panel2"
        '
        'tEmergencyName
        '
        resources.ApplyResources(Me.tEmergencyName, "tEmergencyName")
        Me.tEmergencyName.Name = "tEmergencyName"
        '
        'Label55
        '
        resources.ApplyResources(Me.Label55, "Label55")
        Me.Label55.ForeColor = System.Drawing.Color.Gray
        Me.Label55.Name = "Label55"
        '
        'Label54
        '
        resources.ApplyResources(Me.Label54, "Label54")
        Me.Label54.ForeColor = System.Drawing.Color.Gray
        Me.Label54.Name = "Label54"
        '
        'tEmergencyMobile
        '
        resources.ApplyResources(Me.tEmergencyMobile, "tEmergencyMobile")
        Me.tEmergencyMobile.Name = "tEmergencyMobile"
        '
        'gridEmergencyContact
        '
        resources.ApplyResources(Me.gridEmergencyContact, "gridEmergencyContact")
        Me.gridEmergencyContact.AllowUserToAddRows = False
        Me.gridEmergencyContact.AllowUserToDeleteRows = False
        Me.gridEmergencyContact.AllowUserToOrderColumns = True
        Me.gridEmergencyContact.AllowUserToResizeRows = False
        Me.gridEmergencyContact.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Kanit", 8.25!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridEmergencyContact.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.gridEmergencyContact.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridEmergencyContact.Name = "gridEmergencyContact"
        Me.gridEmergencyContact.ReadOnly = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Kanit", 8.25!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridEmergencyContact.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.gridEmergencyContact.RowHeadersVisible = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        Me.gridEmergencyContact.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.gridEmergencyContact.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'tEmergencyPhone
        '
        resources.ApplyResources(Me.tEmergencyPhone, "tEmergencyPhone")
        Me.tEmergencyPhone.Name = "tEmergencyPhone"
        '
        'bAddEContact
        '
        resources.ApplyResources(Me.bAddEContact, "bAddEContact")
        Me.bAddEContact.BackColor = System.Drawing.Color.Transparent
        Me.bAddEContact.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bAddEContact.FlatAppearance.BorderSize = 0
        Me.bAddEContact.Name = "bAddEContact"
        Me.bAddEContact.UseVisualStyleBackColor = False
        '
        'Label53
        '
        resources.ApplyResources(Me.Label53, "Label53")
        Me.Label53.ForeColor = System.Drawing.Color.Red
        Me.Label53.Name = "Label53"
        '
        'bRemoveEContact
        '
        resources.ApplyResources(Me.bRemoveEContact, "bRemoveEContact")
        Me.bRemoveEContact.BackColor = System.Drawing.Color.Transparent
        Me.bRemoveEContact.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bRemoveEContact.FlatAppearance.BorderSize = 0
        Me.bRemoveEContact.Name = "bRemoveEContact"
        Me.bRemoveEContact.UseVisualStyleBackColor = False
        '
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.ForeColor = System.Drawing.Color.Red
        Me.Label34.Name = "Label34"
        '
        'cbbRelationEmergency
        '
        resources.ApplyResources(Me.cbbRelationEmergency, "cbbRelationEmergency")
        Me.cbbRelationEmergency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbRelationEmergency.FormattingEnabled = True
        Me.cbbRelationEmergency.Name = "cbbRelationEmergency"
        '
        'bMoreRelationEmergency
        '
        resources.ApplyResources(Me.bMoreRelationEmergency, "bMoreRelationEmergency")
        Me.bMoreRelationEmergency.BackColor = System.Drawing.Color.Transparent
        Me.bMoreRelationEmergency.BackgroundImage = Global.emp.My.Resources.Resources.more
        Me.bMoreRelationEmergency.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bMoreRelationEmergency.FlatAppearance.BorderSize = 0
        Me.bMoreRelationEmergency.Name = "bMoreRelationEmergency"
        Me.bMoreRelationEmergency.UseVisualStyleBackColor = False
        '
        'contact_emerg
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "contact_emerg"
        Me.ShowInTaskbar = False
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.gridEmergencyContact, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents gridEmergencyContact As DataGridView
    Friend WithEvents bAddEContact As Button
    Friend WithEvents bMoreRelationEmergency As Button
    Friend WithEvents bRemoveEContact As Button
    Friend WithEvents cbbRelationEmergency As ComboBox
    Friend WithEvents tEmergencyMobile As TextBox
    Friend WithEvents tEmergencyPhone As TextBox
    Friend WithEvents tEmergencyName As TextBox
    Friend WithEvents Label34 As Label
    Friend WithEvents Label53 As Label
    Friend WithEvents Label54 As Label
    Friend WithEvents Label55 As Label
    Friend WithEvents Panel2 As Panel
End Class
