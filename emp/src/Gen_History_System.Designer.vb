<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Gen_History_System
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Gen_History_System))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.rdShowNormal = New System.Windows.Forms.RadioButton()
        Me.bFilterList = New System.Windows.Forms.Button()
        Me.rdShowDeleted = New System.Windows.Forms.RadioButton()
        Me.tFilterMACHINE = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tFilterACTION = New System.Windows.Forms.TextBox()
        Me.tFilterUSER = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        resources.ApplyResources(Me.SplitContainer1.Panel1, "SplitContainer1.Panel1")
        Me.SplitContainer1.Panel1.Controls.Add(Me.rdShowNormal)
        Me.SplitContainer1.Panel1.Controls.Add(Me.bFilterList)
        Me.SplitContainer1.Panel1.Controls.Add(Me.rdShowDeleted)
        Me.SplitContainer1.Panel1.Controls.Add(Me.tFilterMACHINE)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label21)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.tFilterACTION)
        Me.SplitContainer1.Panel1.Controls.Add(Me.tFilterUSER)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        '
        'SplitContainer1.Panel2
        '
        resources.ApplyResources(Me.SplitContainer1.Panel2, "SplitContainer1.Panel2")
        Me.SplitContainer1.Panel2.Controls.Add(Me.DataGridView1)
        '
        'rdShowNormal
        '
        resources.ApplyResources(Me.rdShowNormal, "rdShowNormal")
        Me.rdShowNormal.Checked = True
        Me.rdShowNormal.Name = "rdShowNormal"
        Me.rdShowNormal.TabStop = True
        Me.rdShowNormal.UseVisualStyleBackColor = True
        '
        'bFilterList
        '
        resources.ApplyResources(Me.bFilterList, "bFilterList")
        Me.bFilterList.Name = "bFilterList"
        Me.bFilterList.UseVisualStyleBackColor = True
        '
        'rdShowDeleted
        '
        resources.ApplyResources(Me.rdShowDeleted, "rdShowDeleted")
        Me.rdShowDeleted.Name = "rdShowDeleted"
        Me.rdShowDeleted.TabStop = True
        Me.rdShowDeleted.UseVisualStyleBackColor = True
        '
        'tFilterMACHINE
        '
        resources.ApplyResources(Me.tFilterMACHINE, "tFilterMACHINE")
        Me.tFilterMACHINE.Name = "tFilterMACHINE"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.ForeColor = System.Drawing.Color.Gray
        Me.Label21.Name = "Label21"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Name = "Label2"
        '
        'tFilterACTION
        '
        resources.ApplyResources(Me.tFilterACTION, "tFilterACTION")
        Me.tFilterACTION.Name = "tFilterACTION"
        '
        'tFilterUSER
        '
        resources.ApplyResources(Me.tFilterUSER, "tFilterUSER")
        Me.tFilterUSER.Name = "tFilterUSER"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Name = "Label1"
        '
        'DataGridView1
        '
        resources.ApplyResources(Me.DataGridView1, "DataGridView1")
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Kanit", 8.25!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        '
        'Gen_History_System
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.SplitContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Gen_History_System"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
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
