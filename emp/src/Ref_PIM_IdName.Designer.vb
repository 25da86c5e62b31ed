<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Ref_PIM_IdName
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
        Me.lName = New System.Windows.Forms.Label()
        Me.tName = New System.Windows.Forms.TextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLOG = New System.Windows.Forms.ToolStripButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.bRemove = New System.Windows.Forms.Button()
        Me.bAdd = New System.Windows.Forms.Button()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lName
        '
        Me.lName.AutoSize = True
        Me.lName.ForeColor = System.Drawing.Color.Red
        Me.lName.Location = New System.Drawing.Point(3, 8)
        Me.lName.Name = "lName"
        Me.lName.Size = New System.Drawing.Size(90, 17)
        Me.lName.TabIndex = 787
        '
        'tName
        '
        Me.tName.Location = New System.Drawing.Point(96, 4)
        Me.tName.MaxLength = 200
        Me.tName.Name = "tName"
        Me.tName.Size = New System.Drawing.Size(180, 24)
        Me.tName.TabIndex = 3
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLOG})
        Me.ToolStrip1.Location = New System.Drawing.Point(9, 12)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(318, 25)
        Me.ToolStrip1.TabIndex = 5
        '
        'ToolStripLOG
        '
        Me.ToolStripLOG.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripLOG.Name = "ToolStripLOG"
        Me.ToolStripLOG.Text = "ดูประวัติข้อมูล"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.DataGridView1)
        Me.Panel1.Controls.Add(Me.bRemove)
        Me.Panel1.Controls.Add(Me.bAdd)
        Me.Panel1.Controls.Add(Me.lName)
        Me.Panel1.Controls.Add(Me.tName)
        Me.Panel1.Location = New System.Drawing.Point(9, 46)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(318, 420)
        Me.Panel1.TabIndex = 885
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(96, 38)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(180, 370)
        Me.DataGridView1.TabIndex = 0
        '
        'bRemove
        '
        Me.bRemove.BackColor = System.Drawing.Color.Transparent
        Me.bRemove.BackgroundImage = My.Resources.Resources.deleteA
        Me.bRemove.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bRemove.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bRemove.FlatAppearance.BorderSize = 0
        Me.bRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bRemove.Location = New System.Drawing.Point(282, 382)
        Me.bRemove.Name = "bRemove"
        Me.bRemove.Size = New System.Drawing.Size(26, 26)
        Me.bRemove.TabIndex = 2
        Me.bRemove.UseVisualStyleBackColor = False
        '
        'bAdd
        '
        Me.bAdd.BackColor = System.Drawing.Color.Transparent
        Me.bAdd.BackgroundImage = My.Resources.Resources.addA
        Me.bAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bAdd.FlatAppearance.BorderSize = 0
        Me.bAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bAdd.Location = New System.Drawing.Point(282, 3)
        Me.bAdd.Name = "bAdd"
        Me.bAdd.Size = New System.Drawing.Size(26, 26)
        Me.bAdd.TabIndex = 1
        Me.bAdd.UseVisualStyleBackColor = False
        '
        'Ref_PIM_IdName
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(336, 478)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Ref_PIM_IdName"
        Me.Padding = New System.Windows.Forms.Padding(9, 12, 9, 12)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lName As Windows.Forms.Label
    Friend WithEvents tName As Windows.Forms.TextBox
    Friend WithEvents ToolStripLOG As Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip1 As Windows.Forms.ToolStrip
    Friend WithEvents Panel1 As Windows.Forms.Panel
    Friend WithEvents bRemove As Windows.Forms.Button
    Friend WithEvents bAdd As Windows.Forms.Button
    Friend WithEvents DataGridView1 As Windows.Forms.DataGridView
End Class
