<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class product_alter_ask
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
        Me.bSave = New System.Windows.Forms.Button()
        Me.comboVendor = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tRemark = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tPrice = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tID = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tName = New System.Windows.Forms.TextBox()
        Me.bMoreVendor = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'bSave
        '
        Me.bSave.Location = New System.Drawing.Point(126, 154)
        Me.bSave.Name = "bSave"
        Me.bSave.Size = New System.Drawing.Size(60, 23)
        Me.bSave.TabIndex = 1101
        Me.bSave.Text = "OK"
        Me.bSave.UseVisualStyleBackColor = True
        '
        'comboVendor
        '
        Me.comboVendor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboVendor.FormattingEnabled = True
        Me.comboVendor.Location = New System.Drawing.Point(126, 23)
        Me.comboVendor.Name = "comboVendor"
        Me.comboVendor.Size = New System.Drawing.Size(222, 21)
        Me.comboVendor.TabIndex = 1242
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(79, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 13)
        Me.Label3.TabIndex = 1241
        Me.Label3.Text = "Vendor"
        '
        'tRemark
        '
        Me.tRemark.Location = New System.Drawing.Point(126, 128)
        Me.tRemark.MaxLength = 2000
        Me.tRemark.Name = "tRemark"
        Me.tRemark.Size = New System.Drawing.Size(222, 20)
        Me.tRemark.TabIndex = 1240
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(89, 105)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 1239
        Me.Label2.Text = "Price"
        '
        'tPrice
        '
        Me.tPrice.Location = New System.Drawing.Point(126, 102)
        Me.tPrice.MaxLength = 200
        Me.tPrice.Name = "tPrice"
        Me.tPrice.Size = New System.Drawing.Size(72, 20)
        Me.tPrice.TabIndex = 1238
        Me.tPrice.Text = "0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(43, 79)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 13)
        Me.Label1.TabIndex = 1237
        Me.Label1.Text = "Vendor Part ID"
        '
        'tID
        '
        Me.tID.Location = New System.Drawing.Point(126, 76)
        Me.tID.MaxLength = 200
        Me.tID.Name = "tID"
        Me.tID.Size = New System.Drawing.Size(74, 20)
        Me.tID.TabIndex = 1236
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.DimGray
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(76, 131)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 13)
        Me.Label8.TabIndex = 1235
        Me.Label8.Text = "Remark"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(63, 53)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(57, 13)
        Me.Label12.TabIndex = 1234
        Me.Label12.Text = "Part Name"
        '
        'tName
        '
        Me.tName.Location = New System.Drawing.Point(126, 50)
        Me.tName.MaxLength = 200
        Me.tName.Name = "tName"
        Me.tName.Size = New System.Drawing.Size(222, 20)
        Me.tName.TabIndex = 1233
        '
        'bMoreVendor
        '
        Me.bMoreVendor.BackColor = System.Drawing.Color.Transparent
        Me.bMoreVendor.BackgroundImage = My.Resources.Resources.more
        Me.bMoreVendor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bMoreVendor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bMoreVendor.FlatAppearance.BorderSize = 0
        Me.bMoreVendor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bMoreVendor.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.bMoreVendor.Location = New System.Drawing.Point(354, 24)
        Me.bMoreVendor.Name = "bMoreVendor"
        Me.bMoreVendor.Size = New System.Drawing.Size(20, 20)
        Me.bMoreVendor.TabIndex = 1243
        Me.bMoreVendor.UseVisualStyleBackColor = False
        '
        'Ask_AlterPart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(394, 189)
        Me.Controls.Add(Me.bMoreVendor)
        Me.Controls.Add(Me.comboVendor)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tRemark)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tPrice)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tID)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.tName)
        Me.Controls.Add(Me.bSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Ask_AlterPart"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Alternate Part"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents bSave As Button
    Friend WithEvents comboVendor As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents tRemark As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents tPrice As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents tID As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents tName As TextBox
    Friend WithEvents bMoreVendor As Button
End Class
