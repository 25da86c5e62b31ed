<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class payroll_bank_ask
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(payroll_bank_ask))
        Me.bFilter = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbbBank = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'bFilter
        '
        resources.ApplyResources(Me.bFilter, "bFilter")
        Me.bFilter.Name = "bFilter"
        Me.bFilter.UseVisualStyleBackColor = True
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Name = "Label2"
        '
        'cbbBank
        '
        Me.cbbBank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbBank.FormattingEnabled = True
        resources.ApplyResources(Me.cbbBank, "cbbBank")
        Me.cbbBank.Name = "cbbBank"
        '
        'payroll_bank_ask
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.cbbBank)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.bFilter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "payroll_bank_ask"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bFilter As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents cbbBank As ComboBox
End Class
