<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlCirProblemCount
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.lTitle = New System.Windows.Forms.Label()
        Me.myCircle_PotentialProblem = New emp.ctrlProgressCircle()
        Me.SuspendLayout()
        '
        'lTitle
        '
        Me.lTitle.BackColor = System.Drawing.Color.Transparent
        Me.lTitle.ForeColor = System.Drawing.Color.DimGray
        Me.lTitle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lTitle.Location = New System.Drawing.Point(3, 3)
        Me.lTitle.Name = "lTitle"
        Me.lTitle.Size = New System.Drawing.Size(142, 13)
        Me.lTitle.TabIndex = 1226
        Me.lTitle.Text = "จำนวนครั้งที่มีปัญหา"
        Me.lTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'myCircle_PotentialProblem
        '
        Me.myCircle_PotentialProblem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.myCircle_PotentialProblem.Location = New System.Drawing.Point(30, 16)
        Me.myCircle_PotentialProblem.Name = "myCircle_PotentialProblem"
        Me.myCircle_PotentialProblem.Size = New System.Drawing.Size(91, 93)
        Me.myCircle_PotentialProblem.TabIndex = 1225
        '
        'ctrlCirProblemCount
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.lTitle)
        Me.Controls.Add(Me.myCircle_PotentialProblem)
        Me.Name = "ctrlCirProblemCount"
        Me.Size = New System.Drawing.Size(150, 108)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lTitle As System.Windows.Forms.Label
    Friend WithEvents myCircle_PotentialProblem As emp.ctrlProgressCircle

End Class
