<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ask_Filter_Emp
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Ask_Filter_Emp))
        Me.bFilter = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tName = New System.Windows.Forms.TextBox()
        Me.tSurname = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tDeptName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cbbEmpLevel_From = New System.Windows.Forms.ComboBox()
        Me.cbbEmpLevel_To = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'bFilter
        '
        resources.ApplyResources(Me.bFilter, "bFilter")
        Me.bFilter.Name = "bFilter"
        Me.bFilter.UseVisualStyleBackColor = True
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.Gray
        Me.Label10.Name = "Label10"
        '
        'tName
        '
        resources.ApplyResources(Me.tName, "tName")
        Me.tName.Name = "tName"
        '
        'tSurname
        '
        resources.ApplyResources(Me.tSurname, "tSurname")
        Me.tSurname.Name = "tSurname"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Name = "Label1"
        '
        'tDeptName
        '
        resources.ApplyResources(Me.tDeptName, "tDeptName")
        Me.tDeptName.Name = "tDeptName"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Name = "Label2"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Name = "Label4"
        '
        'cbbEmpLevel_From
        '
        resources.ApplyResources(Me.cbbEmpLevel_From, "cbbEmpLevel_From")
        Me.cbbEmpLevel_From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbEmpLevel_From.FormattingEnabled = True
        Me.cbbEmpLevel_From.Items.AddRange(New Object() {resources.GetString("cbbEmpLevel_From.Items"), resources.GetString("cbbEmpLevel_From.Items1"), resources.GetString("cbbEmpLevel_From.Items2"), resources.GetString("cbbEmpLevel_From.Items3"), resources.GetString("cbbEmpLevel_From.Items4"), resources.GetString("cbbEmpLevel_From.Items5"), resources.GetString("cbbEmpLevel_From.Items6"), resources.GetString("cbbEmpLevel_From.Items7"), resources.GetString("cbbEmpLevel_From.Items8"), resources.GetString("cbbEmpLevel_From.Items9"), resources.GetString("cbbEmpLevel_From.Items10"), resources.GetString("cbbEmpLevel_From.Items11")})
        Me.cbbEmpLevel_From.Name = "cbbEmpLevel_From"
        '
        'cbbEmpLevel_To
        '
        resources.ApplyResources(Me.cbbEmpLevel_To, "cbbEmpLevel_To")
        Me.cbbEmpLevel_To.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbEmpLevel_To.FormattingEnabled = True
        Me.cbbEmpLevel_To.Items.AddRange(New Object() {resources.GetString("cbbEmpLevel_To.Items"), resources.GetString("cbbEmpLevel_To.Items1"), resources.GetString("cbbEmpLevel_To.Items2"), resources.GetString("cbbEmpLevel_To.Items3"), resources.GetString("cbbEmpLevel_To.Items4"), resources.GetString("cbbEmpLevel_To.Items5"), resources.GetString("cbbEmpLevel_To.Items6"), resources.GetString("cbbEmpLevel_To.Items7"), resources.GetString("cbbEmpLevel_To.Items8"), resources.GetString("cbbEmpLevel_To.Items9"), resources.GetString("cbbEmpLevel_To.Items10"), resources.GetString("cbbEmpLevel_To.Items11")})
        Me.cbbEmpLevel_To.Name = "cbbEmpLevel_To"
        '
        'Ask_Filter_Emp
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.cbbEmpLevel_To)
        Me.Controls.Add(Me.cbbEmpLevel_From)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tDeptName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tSurname)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tName)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.bFilter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Ask_Filter_Emp"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bFilter As Button
    Friend WithEvents Label10 As Label
    Friend WithEvents tName As TextBox
    Friend WithEvents tSurname As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents tDeptName As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents cbbEmpLevel_From As ComboBox
    Friend WithEvents cbbEmpLevel_To As ComboBox
End Class
