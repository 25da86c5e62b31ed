<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class category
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLOG = New System.Windows.Forms.ToolStripButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tName = New System.Windows.Forms.TextBox()
        Me.bAdd = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.bRemove = New System.Windows.Forms.Button()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLOG})
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Size = New System.Drawing.Size(384, 25)
        Me.ToolStrip1.TabIndex = 5
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'ToolStripLOG
        '
        Me.ToolStripLOG.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripLOG.Size = New System.Drawing.Size(40, 22)
        Me.ToolStripLOG.Text = "Log"
        Me.ToolStripLOG.Name = "ToolStripLOG"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Gray
        Me.Label12.Location = New System.Drawing.Point(12, 39)
        Me.Label12.Size = New System.Drawing.Size(35, 13)
        Me.Label12.Text = "Name"
        Me.Label12.Name = "Label12"
        '
        'tName
        '
        Me.tName.Location = New System.Drawing.Point(60, 36)
        Me.tName.Size = New System.Drawing.Size(230, 20)
        Me.tName.TabIndex = 0
        Me.tName.Name = "tName"
        '
        'bAdd
        '
        Me.bAdd.Location = New System.Drawing.Point(300, 34)
        Me.bAdd.Size = New System.Drawing.Size(70, 23)
        Me.bAdd.TabIndex = 1
        Me.bAdd.Text = "Add"
        Me.bAdd.UseVisualStyleBackColor = True
        Me.bAdd.Name = "bAdd"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DataGridView1.Location = New System.Drawing.Point(12, 64)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(358, 260)
        Me.DataGridView1.TabIndex = 2
        Me.DataGridView1.Name = "DataGridView1"
        '
        'bRemove
        '
        Me.bRemove.Location = New System.Drawing.Point(300, 330)
        Me.bRemove.Size = New System.Drawing.Size(70, 23)
        Me.bRemove.TabIndex = 3
        Me.bRemove.Text = "Delete"
        Me.bRemove.UseVisualStyleBackColor = True
        Me.bRemove.Name = "bRemove"
        '
        'category
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(384, 366)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Product category"
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.tName)
        Me.Controls.Add(Me.bAdd)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.bRemove)
        Me.Name = "category"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripLOG As ToolStripButton
    Friend WithEvents Label12 As Label
    Friend WithEvents tName As TextBox
    Friend WithEvents bAdd As Button
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents bRemove As Button
End Class
