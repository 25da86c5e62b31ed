<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ref_PIM_Department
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Ref_PIM_Department))
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.tName = New System.Windows.Forms.TextBox()
        Me.lDeptName = New System.Windows.Forms.Label()
        Me.pnScreenEntry = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tRemark = New System.Windows.Forms.TextBox()
        Me.ID = New System.Windows.Forms.Label()
        Me.tID = New System.Windows.Forms.TextBox()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.tbADD = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbDELETE = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbSAVE = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbLOG = New System.Windows.Forms.ToolStripButton()
        Me.pnScreenEntry.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 17
        Me.ListBox1.Location = New System.Drawing.Point(9, 48)
        Me.ListBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(122, 310)
        Me.ListBox1.TabIndex = 7
        '
        'tName
        '
        Me.tName.Location = New System.Drawing.Point(107, 38)
        Me.tName.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tName.MaxLength = 50
        Me.tName.Name = "tName"
        Me.tName.Size = New System.Drawing.Size(176, 24)
        Me.tName.TabIndex = 9
        '
        'lDeptName
        '
        Me.lDeptName.AutoSize = True
        Me.lDeptName.ForeColor = System.Drawing.Color.Red
        Me.lDeptName.Location = New System.Drawing.Point(8, 42)
        Me.lDeptName.Name = "lDeptName"
        Me.lDeptName.Size = New System.Drawing.Size(97, 17)
        Me.lDeptName.TabIndex = 787
        Me.lDeptName.Text = "Department Name"
        '
        'pnScreenEntry
        '
        Me.pnScreenEntry.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnScreenEntry.Controls.Add(Me.Label3)
        Me.pnScreenEntry.Controls.Add(Me.tRemark)
        Me.pnScreenEntry.Controls.Add(Me.ID)
        Me.pnScreenEntry.Controls.Add(Me.tID)
        Me.pnScreenEntry.Controls.Add(Me.lDeptName)
        Me.pnScreenEntry.Controls.Add(Me.tName)
        Me.pnScreenEntry.Location = New System.Drawing.Point(137, 48)
        Me.pnScreenEntry.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.pnScreenEntry.Name = "pnScreenEntry"
        Me.pnScreenEntry.Size = New System.Drawing.Size(292, 310)
        Me.pnScreenEntry.TabIndex = 874
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(57, 178)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 17)
        Me.Label3.TabIndex = 895
        Me.Label3.Text = "Remark"
        '
        'tRemark
        '
        Me.tRemark.Location = New System.Drawing.Point(107, 72)
        Me.tRemark.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tRemark.MaxLength = 5000
        Me.tRemark.Multiline = True
        Me.tRemark.Name = "tRemark"
        Me.tRemark.Size = New System.Drawing.Size(176, 229)
        Me.tRemark.TabIndex = 894
        '
        'ID
        '
        Me.ID.AutoSize = True
        Me.ID.ForeColor = System.Drawing.Color.Red
        Me.ID.Location = New System.Drawing.Point(83, 8)
        Me.ID.Name = "ID"
        Me.ID.Size = New System.Drawing.Size(18, 17)
        Me.ID.TabIndex = 893
        Me.ID.Text = "ID"
        '
        'tID
        '
        Me.tID.Location = New System.Drawing.Point(107, 4)
        Me.tID.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tID.MaxLength = 50
        Me.tID.Name = "tID"
        Me.tID.Size = New System.Drawing.Size(92, 24)
        Me.tID.TabIndex = 8
        '
        'ToolStrip2
        '
        Me.ToolStrip2.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbADD, Me.ToolStripSeparator3, Me.tbDELETE, Me.ToolStripSeparator5, Me.tbSAVE, Me.ToolStripSeparator6, Me.tbLOG})
        Me.ToolStrip2.Location = New System.Drawing.Point(9, 12)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(420, 25)
        Me.ToolStrip2.TabIndex = 878
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'tbADD
        '
        Me.tbADD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbADD.Image = Global.emp.My.Resources.Resources.addA
        Me.tbADD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbADD.Name = "tbADD"
        Me.tbADD.Size = New System.Drawing.Size(23, 22)
        Me.tbADD.Text = "Add record"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tbDELETE
        '
        Me.tbDELETE.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbDELETE.Image = Global.emp.My.Resources.Resources.deleteA
        Me.tbDELETE.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbDELETE.Name = "tbDELETE"
        Me.tbDELETE.Size = New System.Drawing.Size(23, 22)
        Me.tbDELETE.Text = "Delete record"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'tbSAVE
        '
        Me.tbSAVE.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbSAVE.Image = CType(resources.GetObject("tbSAVE.Image"), System.Drawing.Image)
        Me.tbSAVE.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbSAVE.Name = "tbSAVE"
        Me.tbSAVE.Size = New System.Drawing.Size(23, 22)
        Me.tbSAVE.Text = "Save"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'tbLOG
        '
        Me.tbLOG.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbLOG.Image = CType(resources.GetObject("tbLOG.Image"), System.Drawing.Image)
        Me.tbLOG.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbLOG.Name = "tbLOG"
        Me.tbLOG.Size = New System.Drawing.Size(23, 22)
        Me.tbLOG.Text = "View Data History"
        '
        'Ref_PIM_Department
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(438, 377)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.pnScreenEntry)
        Me.Controls.Add(Me.ListBox1)
        Me.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.Name = "Ref_PIM_Department"
        Me.Padding = New System.Windows.Forms.Padding(9, 12, 9, 12)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "แผนก"
        Me.pnScreenEntry.ResumeLayout(False)
        Me.pnScreenEntry.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents tName As TextBox
    Friend WithEvents lDeptName As Label
    Friend WithEvents pnScreenEntry As Panel
    Friend WithEvents ID As Label
    Friend WithEvents tID As TextBox
    Friend WithEvents ToolStrip2 As ToolStrip
    Friend WithEvents tbADD As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents tbDELETE As ToolStripButton
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents tbSAVE As ToolStripButton
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents tbLOG As ToolStripButton
    Friend WithEvents Label3 As Label
    Friend WithEvents tRemark As TextBox
End Class
