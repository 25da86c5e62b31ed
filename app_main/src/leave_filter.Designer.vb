<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class leave_filter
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(leave_filter))
        Me.bFilter = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tLvType = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tReqBy = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tApprBy = New System.Windows.Forms.TextBox()
        Me.tEmp = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tStatus = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'bFilter
        '
        resources.ApplyResources(Me.bFilter, "bFilter")
        Me.bFilter.Name = "bFilter"
        Me.bFilter.UseVisualStyleBackColor = True
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Name = "Label5"
        '
        'tLvType
        '
        resources.ApplyResources(Me.tLvType, "tLvType")
        Me.tLvType.Name = "tLvType"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Name = "Label1"
        '
        'tReqBy
        '
        resources.ApplyResources(Me.tReqBy, "tReqBy")
        Me.tReqBy.Name = "tReqBy"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Name = "Label3"
        '
        'tApprBy
        '
        resources.ApplyResources(Me.tApprBy, "tApprBy")
        Me.tApprBy.Name = "tApprBy"
        '
        'tEmp
        '
        resources.ApplyResources(Me.tEmp, "tEmp")
        Me.tEmp.Name = "tEmp"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Name = "Label2"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Name = "Label4"
        '
        'tStatus
        '
        resources.ApplyResources(Me.tStatus, "tStatus")
        Me.tStatus.Name = "tStatus"
        '
        'leave_filter
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tStatus)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tApprBy)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tEmp)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tReqBy)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tLvType)
        Me.Controls.Add(Me.bFilter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "leave_filter"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bFilter As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tLvType As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tReqBy As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tApprBy As System.Windows.Forms.TextBox
    Friend WithEvents tEmp As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tStatus As System.Windows.Forms.TextBox
End Class
