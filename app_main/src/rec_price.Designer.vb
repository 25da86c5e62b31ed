<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rec_price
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rec_price))
        Me.bSave = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.tCentral = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tWater = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tElect = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tOther = New System.Windows.Forms.TextBox()
        Me.bHist = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'bSave
        '
        resources.ApplyResources(Me.bSave, "bSave")
        Me.bSave.Name = "bSave"
        Me.bSave.UseVisualStyleBackColor = True
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.ForeColor = System.Drawing.Color.Gray
        Me.Label19.Name = "Label19"
        '
        'tCentral
        '
        resources.ApplyResources(Me.tCentral, "tCentral")
        Me.tCentral.Name = "tCentral"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.ForeColor = System.Drawing.Color.Gray
        Me.Label18.Name = "Label18"
        '
        'tWater
        '
        resources.ApplyResources(Me.tWater, "tWater")
        Me.tWater.Name = "tWater"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.Gray
        Me.Label11.Name = "Label11"
        '
        'tElect
        '
        resources.ApplyResources(Me.tElect, "tElect")
        Me.tElect.Name = "tElect"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Name = "Label1"
        '
        'tOther
        '
        resources.ApplyResources(Me.tOther, "tOther")
        Me.tOther.Name = "tOther"
        '
        'bHist
        '
        Me.bHist.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.bHist, "bHist")
        Me.bHist.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bHist.FlatAppearance.BorderSize = 0
        Me.bHist.Name = "bHist"
        Me.bHist.UseVisualStyleBackColor = False
        '
        'rec_price
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.bHist)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tOther)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.tCentral)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.tWater)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.tElect)
        Me.Controls.Add(Me.bSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "rec_price"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bSave As Button
    Friend WithEvents Label19 As Label
    Friend WithEvents tCentral As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents tWater As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents tElect As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents tOther As TextBox
    Friend WithEvents bHist As Button
End Class
