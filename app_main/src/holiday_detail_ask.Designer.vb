<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class holiday_detail_ask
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(holiday_detail_ask))
        Me.bSave = New System.Windows.Forms.Button()
        Me.dtpYr = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'bSave
        '
        resources.ApplyResources(Me.bSave, "bSave")
        Me.bSave.Name = "bSave"
        Me.bSave.UseVisualStyleBackColor = True
        '
        'dtpYr
        '
        resources.ApplyResources(Me.dtpYr, "dtpYr")
        Me.dtpYr.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpYr.Name = "dtpYr"
        Me.dtpYr.ShowUpDown = True
        Me.dtpYr.Value = New Date(2022, 9, 6, 0, 0, 0, 0)
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Name = "Label1"
        '
        'holiday_detail_ask
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtpYr)
        Me.Controls.Add(Me.bSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "holiday_detail_ask"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents bSave As System.Windows.Forms.Button
    Friend WithEvents dtpYr As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
