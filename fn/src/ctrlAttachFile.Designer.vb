<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlAttachFile
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctrlAttachFile))
        Me.lbAttachFiles = New System.Windows.Forms.ListBox()
        Me.bRemove = New System.Windows.Forms.Button()
        Me.bAdd = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbAttachFiles
        '
        Me.lbAttachFiles.BackColor = System.Drawing.SystemColors.Window
        Me.lbAttachFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbAttachFiles.FormattingEnabled = True
        Me.lbAttachFiles.Location = New System.Drawing.Point(0, 0)
        Me.lbAttachFiles.Name = "lbAttachFiles"
        Me.lbAttachFiles.Size = New System.Drawing.Size(222, 51)
        Me.lbAttachFiles.TabIndex = 1042
        '
        'bRemove
        '
        Me.bRemove.BackColor = System.Drawing.Color.Transparent
        Me.bRemove.BackgroundImage = CType(resources.GetObject("bRemove.BackgroundImage"), System.Drawing.Image)
        Me.bRemove.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bRemove.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bRemove.FlatAppearance.BorderSize = 0
        Me.bRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bRemove.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.bRemove.Location = New System.Drawing.Point(2, 28)
        Me.bRemove.Name = "bRemove"
        Me.bRemove.Size = New System.Drawing.Size(18, 18)
        Me.bRemove.TabIndex = 1044
        Me.bRemove.UseVisualStyleBackColor = False
        '
        'bAdd
        '
        Me.bAdd.BackColor = System.Drawing.Color.Transparent
        Me.bAdd.BackgroundImage = CType(resources.GetObject("bAdd.BackgroundImage"), System.Drawing.Image)
        Me.bAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bAdd.FlatAppearance.BorderSize = 0
        Me.bAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.bAdd.Location = New System.Drawing.Point(2, 0)
        Me.bAdd.Name = "bAdd"
        Me.bAdd.Size = New System.Drawing.Size(18, 18)
        Me.bAdd.TabIndex = 1043
        Me.bAdd.UseVisualStyleBackColor = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lbAttachFiles)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.bAdd)
        Me.SplitContainer1.Panel2.Controls.Add(Me.bRemove)
        Me.SplitContainer1.Size = New System.Drawing.Size(252, 51)
        Me.SplitContainer1.SplitterDistance = 222
        Me.SplitContainer1.TabIndex = 1045
        '
        'ctrlAttachFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "ctrlAttachFile"
        Me.Size = New System.Drawing.Size(252, 51)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbAttachFiles As System.Windows.Forms.ListBox
    Friend WithEvents bRemove As System.Windows.Forms.Button
    Friend WithEvents bAdd As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
End Class
