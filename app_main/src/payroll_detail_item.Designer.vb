<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class payroll_detail_item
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(payroll_detail_item))
        Me.bSave = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tAmt = New System.Windows.Forms.TextBox()
        Me.tName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'bSave
        '
        resources.ApplyResources(Me.bSave, "bSave")
        Me.bSave.Name = "bSave"
        Me.bSave.UseVisualStyleBackColor = True
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Name = "Label5"
        '
        'tAmt
        '
        resources.ApplyResources(Me.tAmt, "tAmt")
        Me.tAmt.Name = "tAmt"
        '
        'tName
        '
        resources.ApplyResources(Me.tName, "tName")
        Me.tName.Name = "tName"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Name = "Label2"
        '
        'payroll_detail_item
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tName)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tAmt)
        Me.Controls.Add(Me.bSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "payroll_detail_item"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bSave As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents tName As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents tAmt As TextBox
End Class
