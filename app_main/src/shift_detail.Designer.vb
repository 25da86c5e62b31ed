<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class shift_detail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(shift_detail))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.bSave = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tName = New System.Windows.Forms.TextBox()
        Me.tRemark = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.CtrlAttachFile1 = New fn.ctrlAttachFile()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.lSum = New System.Windows.Forms.Label()
        Me.bEdit = New System.Windows.Forms.Button()
        Me.bAdd = New System.Windows.Forms.Button()
        Me.bRemove = New System.Windows.Forms.Button()
        Me.cbDaily = New System.Windows.Forms.CheckBox()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bSave
        '
        resources.ApplyResources(Me.bSave, "bSave")
        Me.bSave.Name = "bSave"
        Me.bSave.UseVisualStyleBackColor = True
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Name = "Label1"
        '
        'tName
        '
        resources.ApplyResources(Me.tName, "tName")
        Me.tName.Name = "tName"
        '
        'tRemark
        '
        resources.ApplyResources(Me.tRemark, "tRemark")
        Me.tRemark.Name = "tRemark"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.ForeColor = System.Drawing.Color.Gray
        Me.Label25.Name = "Label25"
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.ForeColor = System.Drawing.Color.Gray
        Me.Label33.Name = "Label33"
        '
        'CtrlAttachFile1
        '
        Me.CtrlAttachFile1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.CtrlAttachFile1, "CtrlAttachFile1")
        Me.CtrlAttachFile1.Name = "CtrlAttachFile1"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.GridColor = System.Drawing.Color.LightGray
        resources.ApplyResources(Me.DataGridView1, "DataGridView1")
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'lSum
        '
        Me.lSum.ForeColor = System.Drawing.Color.Gray
        resources.ApplyResources(Me.lSum, "lSum")
        Me.lSum.Name = "lSum"
        '
        'bEdit
        '
        Me.bEdit.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.bEdit, "bEdit")
        Me.bEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bEdit.FlatAppearance.BorderSize = 0
        Me.bEdit.Name = "bEdit"
        Me.bEdit.UseVisualStyleBackColor = False
        '
        'bAdd
        '
        Me.bAdd.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.bAdd, "bAdd")
        Me.bAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bAdd.FlatAppearance.BorderSize = 0
        Me.bAdd.Image = My.Resources.Resources.addA
        Me.bAdd.Name = "bAdd"
        Me.bAdd.UseVisualStyleBackColor = False
        '
        'bRemove
        '
        Me.bRemove.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.bRemove, "bRemove")
        Me.bRemove.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bRemove.FlatAppearance.BorderSize = 0
        Me.bRemove.Image = My.Resources.Resources.deleteA
        Me.bRemove.Name = "bRemove"
        Me.bRemove.UseVisualStyleBackColor = False
        '
        'cbDaily
        '
        resources.ApplyResources(Me.cbDaily, "cbDaily")
        Me.cbDaily.Name = "cbDaily"
        Me.cbDaily.UseVisualStyleBackColor = True
        '
        'shift_detail
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cbDaily)
        Me.Controls.Add(Me.tRemark)
        Me.Controls.Add(Me.bSave)
        Me.Controls.Add(Me.lSum)
        Me.Controls.Add(Me.bEdit)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.bAdd)
        Me.Controls.Add(Me.bRemove)
        Me.Controls.Add(Me.CtrlAttachFile1)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.tName)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "shift_detail"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bSave As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents tName As TextBox
    Friend WithEvents tRemark As TextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents CtrlAttachFile1 As fn.ctrlAttachFile
    Friend WithEvents bEdit As Button
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents bAdd As Button
    Friend WithEvents bRemove As Button
    Friend WithEvents lSum As Label
    Friend WithEvents cbDaily As CheckBox
End Class
