<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmShowSystemLOG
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.tFilterACTION = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.tFilterUSER = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tFilterMACHINE = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.bFilterList = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.rdShowNormal = New System.Windows.Forms.RadioButton()
        Me.rdShowDeleted = New System.Windows.Forms.RadioButton()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Size = New System.Drawing.Size(678, 375)
        Me.DataGridView1.TabIndex = 631
        '
        'tFilterACTION
        '
        Me.tFilterACTION.Location = New System.Drawing.Point(273, 4)
        Me.tFilterACTION.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tFilterACTION.MaxLength = 50
        Me.tFilterACTION.Name = "tFilterACTION"
        Me.tFilterACTION.Size = New System.Drawing.Size(91, 24)
        Me.tFilterACTION.TabIndex = 903
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Gray
        Me.Label21.Location = New System.Drawing.Point(230, 8)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(40, 17)
        Me.Label21.TabIndex = 904
        Me.Label21.Text = "Action"
        '
        'tFilterUSER
        '
        Me.tFilterUSER.Location = New System.Drawing.Point(420, 4)
        Me.tFilterUSER.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tFilterUSER.MaxLength = 50
        Me.tFilterUSER.Name = "tFilterUSER"
        Me.tFilterUSER.Size = New System.Drawing.Size(60, 24)
        Me.tFilterUSER.TabIndex = 905
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(370, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 17)
        Me.Label1.TabIndex = 906
        Me.Label1.Text = "By User"
        '
        'tFilterMACHINE
        '
        Me.tFilterMACHINE.Location = New System.Drawing.Point(557, 4)
        Me.tFilterMACHINE.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tFilterMACHINE.MaxLength = 50
        Me.tFilterMACHINE.Name = "tFilterMACHINE"
        Me.tFilterMACHINE.Size = New System.Drawing.Size(63, 24)
        Me.tFilterMACHINE.TabIndex = 907
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(486, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 17)
        Me.Label2.TabIndex = 908
        Me.Label2.Text = "On Machine"
        '
        'bFilterList
        '
        Me.bFilterList.Location = New System.Drawing.Point(626, 1)
        Me.bFilterList.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bFilterList.Name = "bFilterList"
        Me.bFilterList.Size = New System.Drawing.Size(51, 30)
        Me.bFilterList.TabIndex = 909
        Me.bFilterList.Text = "Search"
        Me.bFilterList.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(9, 12)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.bFilterList)
        Me.SplitContainer1.Panel1.Controls.Add(Me.tFilterMACHINE)
        Me.SplitContainer1.Panel1.Controls.Add(Me.tFilterACTION)
        Me.SplitContainer1.Panel1.Controls.Add(Me.tFilterUSER)
        Me.SplitContainer1.Panel1.Controls.Add(Me.rdShowNormal)
        Me.SplitContainer1.Panel1.Controls.Add(Me.rdShowDeleted)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label21)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.DataGridView1)
        Me.SplitContainer1.Size = New System.Drawing.Size(678, 405)
        Me.SplitContainer1.SplitterDistance = 25
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.TabIndex = 910
        '
        'rdShowNormal
        '
        Me.rdShowNormal.AutoSize = True
        Me.rdShowNormal.Checked = True
        Me.rdShowNormal.Location = New System.Drawing.Point(4, 5)
        Me.rdShowNormal.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.rdShowNormal.Name = "rdShowNormal"
        Me.rdShowNormal.Size = New System.Drawing.Size(87, 21)
        Me.rdShowNormal.TabIndex = 580
        Me.rdShowNormal.TabStop = True
        Me.rdShowNormal.Text = "Default view"
        Me.rdShowNormal.UseVisualStyleBackColor = True
        '
        'rdShowDeleted
        '
        Me.rdShowDeleted.AutoSize = True
        Me.rdShowDeleted.Location = New System.Drawing.Point(96, 5)
        Me.rdShowDeleted.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.rdShowDeleted.Name = "rdShowDeleted"
        Me.rdShowDeleted.Size = New System.Drawing.Size(131, 21)
        Me.rdShowDeleted.TabIndex = 581
        Me.rdShowDeleted.TabStop = True
        Me.rdShowDeleted.Text = "Show deleted records"
        Me.rdShowDeleted.UseVisualStyleBackColor = True
        '
        'fmShowSystemLOG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(696, 429)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fmShowSystemLOG"
        Me.Padding = New System.Windows.Forms.Padding(9, 12, 9, 12)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "System History"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents tFilterACTION As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents tFilterUSER As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents tFilterMACHINE As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents bFilterList As Button
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents rdShowNormal As RadioButton
    Friend WithEvents rdShowDeleted As RadioButton
End Class
