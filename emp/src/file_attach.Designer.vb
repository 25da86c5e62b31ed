<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class file_attach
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(file_attach))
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tRemark = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.myAttachFile = New fn.ctrlAttachFile()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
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
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.tRemark)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.myAttachFile)
        Me.Panel1.Controls.Add(Me.Label39)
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
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.LightGray
        Me.Label1.Name = "Label1"
        '
        'tRemark
        '
        resources.ApplyResources(Me.tRemark, "tRemark")
        Me.tRemark.Name = "tRemark"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Name = "Label6"
        '
        'myAttachFile
        '
        resources.ApplyResources(Me.myAttachFile, "myAttachFile")
        Me.myAttachFile.BackColor = System.Drawing.Color.Transparent
        Me.myAttachFile.Name = "myAttachFile"
        '
        'Label39
        '
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.ForeColor = System.Drawing.Color.Gray
        Me.Label39.Name = "Label39"
        '
        'file_attach
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "file_attach"
        Me.ShowInTaskbar = False
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents myPic1 As fn.ctrlPicture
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
    Friend WithEvents myAttachFile As fn.ctrlAttachFile
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents tRemark As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
