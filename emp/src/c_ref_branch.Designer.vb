<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class c_ref_branch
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(c_ref_branch))
        Me.lbBranch = New System.Windows.Forms.ListBox()
        Me.tName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tAddrENG = New System.Windows.Forms.TextBox()
        Me.lBranchName = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tPhone = New System.Windows.Forms.TextBox()
        Me.tFax = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.tProvince = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.tCountry = New System.Windows.Forms.TextBox()
        Me.tZipCode = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tAddrTHAI = New System.Windows.Forms.TextBox()
        Me.ID = New System.Windows.Forms.Label()
        Me.tID = New System.Windows.Forms.TextBox()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.tbADD = New System.Windows.Forms.ToolStripButton()
        Me.tbDELETE = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbSAVE = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbLOG = New System.Windows.Forms.ToolStripButton()
        Me.Panel1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbBranch
        '
        Me.lbBranch.FormattingEnabled = True
        resources.ApplyResources(Me.lbBranch, "lbBranch")
        Me.lbBranch.Name = "lbBranch"
        '
        'tName
        '
        resources.ApplyResources(Me.tName, "tName")
        Me.tName.Name = "tName"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Name = "Label1"
        '
        'tAddrENG
        '
        resources.ApplyResources(Me.tAddrENG, "tAddrENG")
        Me.tAddrENG.Name = "tAddrENG"
        '
        'lBranchName
        '
        resources.ApplyResources(Me.lBranchName, "lBranchName")
        Me.lBranchName.ForeColor = System.Drawing.Color.Red
        Me.lBranchName.Name = "lBranchName"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Name = "Label3"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.Gray
        Me.Label13.Name = "Label13"
        '
        'tPhone
        '
        resources.ApplyResources(Me.tPhone, "tPhone")
        Me.tPhone.Name = "tPhone"
        '
        'tFax
        '
        resources.ApplyResources(Me.tFax, "tFax")
        Me.tFax.Name = "tFax"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.ForeColor = System.Drawing.Color.Gray
        Me.Label19.Name = "Label19"
        '
        'tProvince
        '
        resources.ApplyResources(Me.tProvince, "tProvince")
        Me.tProvince.Name = "tProvince"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.ForeColor = System.Drawing.Color.Gray
        Me.Label16.Name = "Label16"
        '
        'tCountry
        '
        resources.ApplyResources(Me.tCountry, "tCountry")
        Me.tCountry.Name = "tCountry"
        '
        'tZipCode
        '
        resources.ApplyResources(Me.tZipCode, "tZipCode")
        Me.tZipCode.Name = "tZipCode"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.ForeColor = System.Drawing.Color.Gray
        Me.Label24.Name = "Label24"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.tAddrTHAI)
        Me.Panel1.Controls.Add(Me.ID)
        Me.Panel1.Controls.Add(Me.tID)
        Me.Panel1.Controls.Add(Me.tZipCode)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.tCountry)
        Me.Panel1.Controls.Add(Me.tFax)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.tProvince)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.tPhone)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.lBranchName)
        Me.Panel1.Controls.Add(Me.tName)
        Me.Panel1.Controls.Add(Me.tAddrENG)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Name = "Label5"
        '
        'tAddrTHAI
        '
        resources.ApplyResources(Me.tAddrTHAI, "tAddrTHAI")
        Me.tAddrTHAI.Name = "tAddrTHAI"
        '
        'ID
        '
        resources.ApplyResources(Me.ID, "ID")
        Me.ID.ForeColor = System.Drawing.Color.Red
        Me.ID.Name = "ID"
        '
        'tID
        '
        resources.ApplyResources(Me.tID, "tID")
        Me.tID.Name = "tID"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbADD, Me.tbDELETE, Me.ToolStripSeparator5, Me.tbSAVE, Me.ToolStripSeparator6, Me.tbLOG})
        resources.ApplyResources(Me.ToolStrip2, "ToolStrip2")
        Me.ToolStrip2.Name = "ToolStrip2"
        '
        'tbADD
        '
        Me.tbADD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbADD.Image = Global.emp.My.Resources.Resources.addA
        resources.ApplyResources(Me.tbADD, "tbADD")
        Me.tbADD.Name = "tbADD"
        '
        'tbDELETE
        '
        Me.tbDELETE.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbDELETE.Image = Global.emp.My.Resources.Resources.deleteA
        resources.ApplyResources(Me.tbDELETE, "tbDELETE")
        Me.tbDELETE.Name = "tbDELETE"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'tbSAVE
        '
        Me.tbSAVE.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tbSAVE, "tbSAVE")
        Me.tbSAVE.Name = "tbSAVE"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        '
        'tbLOG
        '
        Me.tbLOG.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tbLOG, "tbLOG")
        Me.tbLOG.Name = "tbLOG"
        '
        'c_ref_branch
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lbBranch)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "c_ref_branch"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbBranch As Windows.Forms.ListBox
    Friend WithEvents tName As Windows.Forms.TextBox
    Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents tAddrENG As Windows.Forms.TextBox
    Friend WithEvents Label3 As Windows.Forms.Label
    Friend WithEvents lBranchName As Windows.Forms.Label
    Friend WithEvents tFax As Windows.Forms.TextBox
    Friend WithEvents Label13 As Windows.Forms.Label
    Friend WithEvents tPhone As Windows.Forms.TextBox
    Friend WithEvents Label19 As Windows.Forms.Label
    Friend WithEvents tZipCode As Windows.Forms.TextBox
    Friend WithEvents Label24 As Windows.Forms.Label
    Friend WithEvents tCountry As Windows.Forms.TextBox
    Friend WithEvents Label16 As Windows.Forms.Label
    Friend WithEvents tProvince As Windows.Forms.TextBox
    Friend WithEvents Panel1 As Windows.Forms.Panel
    Friend WithEvents ID As Windows.Forms.Label
    Friend WithEvents tID As Windows.Forms.TextBox
    Friend WithEvents ToolStrip2 As Windows.Forms.ToolStrip
    Friend WithEvents tbADD As Windows.Forms.ToolStripButton
    Friend WithEvents tbDELETE As Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As Windows.Forms.ToolStripSeparator
    Friend WithEvents tbSAVE As Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As Windows.Forms.ToolStripSeparator
    Friend WithEvents tbLOG As Windows.Forms.ToolStripButton
    Friend WithEvents Label5 As Windows.Forms.Label
    Friend WithEvents tAddrTHAI As Windows.Forms.TextBox
End Class
