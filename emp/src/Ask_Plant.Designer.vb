<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Ask_Plant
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
        Me.cbAllPlant = New System.Windows.Forms.CheckBox()
        Me.comboPlant = New System.Windows.Forms.ComboBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'cbAllPlant
        '
        Me.cbAllPlant.AutoSize = True
        Me.cbAllPlant.Checked = True
        Me.cbAllPlant.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbAllPlant.Location = New System.Drawing.Point(15, 15)
        Me.cbAllPlant.Name = "cbAllPlant"
        Me.cbAllPlant.Size = New System.Drawing.Size(70, 17)
        Me.cbAllPlant.TabIndex = 0
        Me.cbAllPlant.Text = "All plants"
        '
        'comboPlant
        '
        Me.comboPlant.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboPlant.Enabled = False
        Me.comboPlant.Location = New System.Drawing.Point(15, 42)
        Me.comboPlant.Name = "comboPlant"
        Me.comboPlant.Size = New System.Drawing.Size(250, 21)
        Me.comboPlant.TabIndex = 1
        '
        'OK_Button
        '
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK_Button.Location = New System.Drawing.Point(109, 78)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(75, 25)
        Me.OK_Button.TabIndex = 2
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(190, 78)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 25)
        Me.Cancel_Button.TabIndex = 3
        Me.Cancel_Button.Text = "Cancel"
        '
        'Ask_Plant
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(280, 115)
        Me.Controls.Add(Me.cbAllPlant)
        Me.Controls.Add(Me.comboPlant)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Ask_Plant"
        Me.ShowInTaskbar = False
        Me.Text = "Plant"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cbAllPlant As System.Windows.Forms.CheckBox
    Friend WithEvents comboPlant As System.Windows.Forms.ComboBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
End Class
