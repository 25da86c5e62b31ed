<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cust_filter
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cust_filter))
        Me.bFilter = New System.Windows.Forms.Button()
        Me.tFilterProvince = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cbFilterGradeC = New System.Windows.Forms.CheckBox()
        Me.cbFilterGradeB = New System.Windows.Forms.CheckBox()
        Me.cbFilterGradeA = New System.Windows.Forms.CheckBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tFilterCust = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tFilterContactPerson = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'bFilter
        '
        resources.ApplyResources(Me.bFilter, "bFilter")
        Me.bFilter.Name = "bFilter"
        Me.bFilter.UseVisualStyleBackColor = True
        '
        'tFilterProvince
        '
        Me.tFilterProvince.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.tFilterProvince, "tFilterProvince")
        Me.tFilterProvince.Name = "tFilterProvince"
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.ForeColor = System.Drawing.Color.Gray
        Me.Label28.Name = "Label28"
        '
        'cbFilterGradeC
        '
        resources.ApplyResources(Me.cbFilterGradeC, "cbFilterGradeC")
        Me.cbFilterGradeC.Checked = True
        Me.cbFilterGradeC.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbFilterGradeC.ForeColor = System.Drawing.Color.Black
        Me.cbFilterGradeC.Name = "cbFilterGradeC"
        Me.cbFilterGradeC.UseVisualStyleBackColor = True
        '
        'cbFilterGradeB
        '
        resources.ApplyResources(Me.cbFilterGradeB, "cbFilterGradeB")
        Me.cbFilterGradeB.Checked = True
        Me.cbFilterGradeB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbFilterGradeB.ForeColor = System.Drawing.Color.Black
        Me.cbFilterGradeB.Name = "cbFilterGradeB"
        Me.cbFilterGradeB.UseVisualStyleBackColor = True
        '
        'cbFilterGradeA
        '
        resources.ApplyResources(Me.cbFilterGradeA, "cbFilterGradeA")
        Me.cbFilterGradeA.Checked = True
        Me.cbFilterGradeA.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbFilterGradeA.ForeColor = System.Drawing.Color.Black
        Me.cbFilterGradeA.Name = "cbFilterGradeA"
        Me.cbFilterGradeA.UseVisualStyleBackColor = True
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.ForeColor = System.Drawing.Color.Gray
        Me.Label27.Name = "Label27"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.Gray
        Me.Label7.Name = "Label7"
        '
        'tFilterCust
        '
        resources.ApplyResources(Me.tFilterCust, "tFilterCust")
        Me.tFilterCust.Name = "tFilterCust"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.Gray
        Me.Label9.Name = "Label9"
        '
        'tFilterContactPerson
        '
        resources.ApplyResources(Me.tFilterContactPerson, "tFilterContactPerson")
        Me.tFilterContactPerson.Name = "tFilterContactPerson"
        '
        'cust_filter
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.tFilterProvince)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.cbFilterGradeC)
        Me.Controls.Add(Me.cbFilterGradeB)
        Me.Controls.Add(Me.cbFilterGradeA)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.tFilterCust)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.tFilterContactPerson)
        Me.Controls.Add(Me.bFilter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "cust_filter"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bFilter As Button
    Friend WithEvents tFilterProvince As TextBox
    Friend WithEvents Label28 As Label
    Friend WithEvents cbFilterGradeC As CheckBox
    Friend WithEvents cbFilterGradeB As CheckBox
    Friend WithEvents cbFilterGradeA As CheckBox
    Friend WithEvents Label27 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents tFilterCust As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents tFilterContactPerson As TextBox
End Class
