<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ref_PIM_MilitaryStatus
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Ref_PIM_MilitaryStatus))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tMilitaryStatus = New System.Windows.Forms.TextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLOG = New System.Windows.Forms.ToolStripButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.gridMilitaryStatus = New System.Windows.Forms.DataGridView()
        Me.tDesc = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.bRemove = New System.Windows.Forms.Button()
        Me.bAdd = New System.Windows.Forms.Button()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.gridMilitaryStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Name = "Label12"
        '
        'tMilitaryStatus
        '
        resources.ApplyResources(Me.tMilitaryStatus, "tMilitaryStatus")
        Me.tMilitaryStatus.Name = "tMilitaryStatus"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLOG})
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'ToolStripLOG
        '
        Me.ToolStripLOG.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripLOG, "ToolStripLOG")
        Me.ToolStripLOG.Name = "ToolStripLOG"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.tMilitaryStatus)
        Me.Panel1.Controls.Add(Me.gridMilitaryStatus)
        Me.Panel1.Controls.Add(Me.tDesc)
        Me.Panel1.Controls.Add(Me.Label43)
        Me.Panel1.Controls.Add(Me.bRemove)
        Me.Panel1.Controls.Add(Me.bAdd)
        Me.Panel1.Controls.Add(Me.Label12)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'gridMilitaryStatus
        '
        Me.gridMilitaryStatus.AllowUserToAddRows = False
        Me.gridMilitaryStatus.AllowUserToDeleteRows = False
        Me.gridMilitaryStatus.AllowUserToOrderColumns = True
        Me.gridMilitaryStatus.AllowUserToResizeRows = False
        Me.gridMilitaryStatus.BackgroundColor = System.Drawing.SystemColors.Window
        Me.gridMilitaryStatus.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridMilitaryStatus.ColumnHeadersVisible = False
        Me.gridMilitaryStatus.EnableHeadersVisualStyles = False
        resources.ApplyResources(Me.gridMilitaryStatus, "gridMilitaryStatus")
        Me.gridMilitaryStatus.MultiSelect = False
        Me.gridMilitaryStatus.Name = "gridMilitaryStatus"
        Me.gridMilitaryStatus.ReadOnly = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Kanit", 8.25!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridMilitaryStatus.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gridMilitaryStatus.RowHeadersVisible = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        Me.gridMilitaryStatus.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.gridMilitaryStatus.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'tDesc
        '
        resources.ApplyResources(Me.tDesc, "tDesc")
        Me.tDesc.Name = "tDesc"
        '
        'Label43
        '
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.ForeColor = System.Drawing.Color.Gray
        Me.Label43.Name = "Label43"
        '
        'bRemove
        '
        Me.bRemove.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.bRemove, "bRemove")
        Me.bRemove.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bRemove.FlatAppearance.BorderSize = 0
        Me.bRemove.Name = "bRemove"
        Me.bRemove.UseVisualStyleBackColor = False
        '
        'bAdd
        '
        Me.bAdd.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.bAdd, "bAdd")
        Me.bAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bAdd.FlatAppearance.BorderSize = 0
        Me.bAdd.Name = "bAdd"
        Me.bAdd.UseVisualStyleBackColor = False
        '
        'Ref_PIM_MilitaryStatus
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Ref_PIM_MilitaryStatus"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.gridMilitaryStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tMilitaryStatus As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripLOG As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents bRemove As System.Windows.Forms.Button
    Friend WithEvents bAdd As System.Windows.Forms.Button
    Friend WithEvents tDesc As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents gridMilitaryStatus As System.Windows.Forms.DataGridView
End Class
