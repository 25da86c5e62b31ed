<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class about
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
        Me.lProduct = New System.Windows.Forms.Label()
        Me.lVersion = New System.Windows.Forms.Label()
        Me.lContact = New System.Windows.Forms.Label()
        Me.bOK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lProduct
        '
        Me.lProduct.AutoSize = True
        Me.lProduct.Font = New System.Drawing.Font("Kanit", 14.25!)
        Me.lProduct.Location = New System.Drawing.Point(20, 20)
        Me.lProduct.Name = "lProduct"
        Me.lProduct.Text = "mini Dorm"
        '
        'lVersion
        '
        Me.lVersion.AutoSize = True
        Me.lVersion.Location = New System.Drawing.Point(22, 60)
        Me.lVersion.Name = "lVersion"
        Me.lVersion.Text = "Version"
        '
        'lContact
        '
        Me.lContact.AutoSize = True
        Me.lContact.Location = New System.Drawing.Point(22, 85)
        Me.lContact.Name = "lContact"
        Me.lContact.Text = "info@vendor.example" & vbCrLf & "Copyright @2019"
        '
        'bOK
        '
        Me.bOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.bOK.Location = New System.Drawing.Point(207, 125)
        Me.bOK.Name = "bOK"
        Me.bOK.Size = New System.Drawing.Size(75, 27)
        Me.bOK.Text = "OK"
        Me.bOK.UseVisualStyleBackColor = True
        '
        'about
        '
        Me.AcceptButton = Me.bOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(300, 165)
        Me.Controls.Add(Me.bOK)
        Me.Controls.Add(Me.lContact)
        Me.Controls.Add(Me.lVersion)
        Me.Controls.Add(Me.lProduct)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "about"
        Me.ShowInTaskbar = False
        Me.Text = "About"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lProduct As Label
    Friend WithEvents lVersion As Label
    Friend WithEvents lContact As Label
    Friend WithEvents bOK As Button
End Class
