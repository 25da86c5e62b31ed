<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class c_leave_emp_ask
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
        Me.dtpYr = New System.Windows.Forms.DateTimePicker()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.bSave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'dtpYr
        '
        Me.dtpYr.CustomFormat = "yyyy"
        Me.dtpYr.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpYr.Location = New System.Drawing.Point(77, 30)
        Me.dtpYr.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dtpYr.Name = "dtpYr"
        Me.dtpYr.ShowUpDown = True
        Me.dtpYr.Size = New System.Drawing.Size(82, 24)
        Me.dtpYr.TabIndex = 1653
        Me.dtpYr.Value = New Date(2022, 8, 14, 8, 0, 0, 0)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Gray
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(57, 32)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(15, 17)
        Me.Label11.TabIndex = 1652
        Me.Label11.Text = "ปี"
        '
        'bSave
        '
        Me.bSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.bSave.Location = New System.Drawing.Point(77, 62)
        Me.bSave.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bSave.Name = "bSave"
        Me.bSave.Size = New System.Drawing.Size(82, 37)
        Me.bSave.TabIndex = 1651
        Me.bSave.Text = "เลือก"
        Me.bSave.UseVisualStyleBackColor = True
        '
        'c_leave_emp_ask
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(224, 135)
        Me.Controls.Add(Me.dtpYr)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.bSave)
        Me.Font = New System.Drawing.Font("Kanit", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "c_leave_emp_ask"
        Me.ShowIcon = False
        Me.Text = "เลือกปี"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtpYr As DateTimePicker
    Friend WithEvents Label11 As Label
    Friend WithEvents bSave As Button
End Class
