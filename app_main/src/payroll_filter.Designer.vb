<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class payroll_filter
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
        Me.tPlant = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tDept = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tSection = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tShift = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tName = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tBank = New System.Windows.Forms.TextBox()
        Me.bFilter = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Text = "Plant"
        Me.Label1.Name = "Label1"
        '
        'tPlant
        '
        Me.tPlant.Location = New System.Drawing.Point(100, 12)
        Me.tPlant.Size = New System.Drawing.Size(200, 20)
        Me.tPlant.Tag = "plant"
        Me.tPlant.Name = "tPlant"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(12, 45)
        Me.Label2.Text = "Department"
        Me.Label2.Name = "Label2"
        '
        'tDept
        '
        Me.tDept.Location = New System.Drawing.Point(100, 42)
        Me.tDept.Size = New System.Drawing.Size(200, 20)
        Me.tDept.Tag = "dept"
        Me.tDept.Name = "tDept"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(12, 75)
        Me.Label3.Text = "Section"
        Me.Label3.Name = "Label3"
        '
        'tSection
        '
        Me.tSection.Location = New System.Drawing.Point(100, 72)
        Me.tSection.Size = New System.Drawing.Size(200, 20)
        Me.tSection.Tag = "section"
        Me.tSection.Name = "tSection"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Location = New System.Drawing.Point(12, 105)
        Me.Label4.Text = "Shift"
        Me.Label4.Name = "Label4"
        '
        'tShift
        '
        Me.tShift.Location = New System.Drawing.Point(100, 102)
        Me.tShift.Size = New System.Drawing.Size(200, 20)
        Me.tShift.Tag = "shift"
        Me.tShift.Name = "tShift"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Location = New System.Drawing.Point(12, 135)
        Me.Label5.Text = "Staff"
        Me.Label5.Name = "Label5"
        '
        'tName
        '
        Me.tName.Location = New System.Drawing.Point(100, 132)
        Me.tName.Size = New System.Drawing.Size(200, 20)
        Me.tName.Tag = "name_emp"
        Me.tName.Name = "tName"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Location = New System.Drawing.Point(12, 165)
        Me.Label6.Text = "Bank"
        Me.Label6.Name = "Label6"
        '
        'tBank
        '
        Me.tBank.Location = New System.Drawing.Point(100, 162)
        Me.tBank.Size = New System.Drawing.Size(200, 20)
        Me.tBank.Tag = "bank"
        Me.tBank.Name = "tBank"
        '
        'bFilter
        '
        Me.bFilter.Location = New System.Drawing.Point(225, 195)
        Me.bFilter.Size = New System.Drawing.Size(75, 25)
        Me.bFilter.Text = "Filter"
        Me.bFilter.UseVisualStyleBackColor = True
        Me.bFilter.Name = "bFilter"
        '
        'payroll_filter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(315, 232)
        Me.Controls.Add(Me.bFilter)
        Me.Controls.Add(Me.tBank)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.tName)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tShift)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tSection)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tDept)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tPlant)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "payroll_filter"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Payroll Filter"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tPlant As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tDept As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tSection As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tShift As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tName As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tBank As System.Windows.Forms.TextBox
    Friend WithEvents bFilter As System.Windows.Forms.Button
End Class
