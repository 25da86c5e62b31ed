<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class clear_exam_db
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.bClear = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Size = New System.Drawing.Size(360, 90)
        Me.Label1.Text = "Deletes the example data: employees, payroll, time attendance, leave, rooms, contracts, bills, customers, products and sales documents, with their pictures and files. Company settings, branches, reference lists, users and rights, the licence and the history stay."
        Me.Label1.Name = "Label1"
        '
        'bClear
        '
        Me.bClear.Location = New System.Drawing.Point(232, 110)
        Me.bClear.Size = New System.Drawing.Size(140, 25)
        Me.bClear.TabIndex = 0
        Me.bClear.Text = "Clear example data"
        Me.bClear.UseVisualStyleBackColor = True
        Me.bClear.Name = "bClear"
        '
        'clear_exam_db
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(384, 147)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Clear example data"
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.bClear)
        Me.Name = "clear_exam_db"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents bClear As Button
End Class
