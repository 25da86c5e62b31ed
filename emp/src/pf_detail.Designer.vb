<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class pf_detail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pf_detail))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbSAVE = New System.Windows.Forms.ToolStripButton()
        Me.tName = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tRemark = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.bMoreEmp = New System.Windows.Forms.Button()
        Me.dtpTo = New System.Windows.Forms.DateTimePicker()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.tDeduct_corp = New System.Windows.Forms.TextBox()
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.tPf = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.bMorePF = New System.Windows.Forms.Button()
        Me.tDeduct_emp = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tBank = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tBenefitTo = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cbDateTo = New System.Windows.Forms.CheckBox()
        Me.myAttachFile = New fn.ctrlAttachFile()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSAVE})
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'tsbSAVE
        '
        Me.tsbSAVE.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbSAVE, "tsbSAVE")
        Me.tsbSAVE.Name = "tsbSAVE"
        '
        'tName
        '
        Me.tName.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.tName, "tName")
        Me.tName.Name = "tName"
        Me.tName.ReadOnly = True
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Name = "Label17"
        '
        'tRemark
        '
        resources.ApplyResources(Me.tRemark, "tRemark")
        Me.tRemark.Name = "tRemark"
        '
        'Label66
        '
        resources.ApplyResources(Me.Label66, "Label66")
        Me.Label66.ForeColor = System.Drawing.Color.Gray
        Me.Label66.Name = "Label66"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Name = "Label1"
        '
        'bMoreEmp
        '
        Me.bMoreEmp.BackColor = System.Drawing.Color.Transparent
        Me.bMoreEmp.BackgroundImage = My.Resources.Resources.more
        resources.ApplyResources(Me.bMoreEmp, "bMoreEmp")
        Me.bMoreEmp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bMoreEmp.FlatAppearance.BorderSize = 0
        Me.bMoreEmp.Name = "bMoreEmp"
        Me.bMoreEmp.UseVisualStyleBackColor = False
        '
        'dtpTo
        '
        resources.ApplyResources(Me.dtpTo, "dtpTo")
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Value = New Date(2022, 11, 10, 0, 0, 0, 0)
        '
        'Label60
        '
        resources.ApplyResources(Me.Label60, "Label60")
        Me.Label60.ForeColor = System.Drawing.Color.Red
        Me.Label60.Name = "Label60"
        '
        'tDeduct_corp
        '
        resources.ApplyResources(Me.tDeduct_corp, "tDeduct_corp")
        Me.tDeduct_corp.Name = "tDeduct_corp"
        '
        'dtpFrom
        '
        resources.ApplyResources(Me.dtpFrom, "dtpFrom")
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Value = New Date(2022, 11, 10, 0, 0, 0, 0)
        '
        'Label62
        '
        resources.ApplyResources(Me.Label62, "Label62")
        Me.Label62.ForeColor = System.Drawing.Color.Red
        Me.Label62.Name = "Label62"
        '
        'tPf
        '
        Me.tPf.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.tPf, "tPf")
        Me.tPf.Name = "tPf"
        Me.tPf.ReadOnly = True
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Name = "Label2"
        '
        'bMorePF
        '
        Me.bMorePF.BackColor = System.Drawing.Color.Transparent
        Me.bMorePF.BackgroundImage = My.Resources.Resources.more
        resources.ApplyResources(Me.bMorePF, "bMorePF")
        Me.bMorePF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bMorePF.FlatAppearance.BorderSize = 0
        Me.bMorePF.Name = "bMorePF"
        Me.bMorePF.UseVisualStyleBackColor = False
        '
        'tDeduct_emp
        '
        resources.ApplyResources(Me.tDeduct_emp, "tDeduct_emp")
        Me.tDeduct_emp.Name = "tDeduct_emp"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Name = "Label5"
        '
        'tBank
        '
        resources.ApplyResources(Me.tBank, "tBank")
        Me.tBank.Name = "tBank"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Name = "Label6"
        '
        'tBenefitTo
        '
        resources.ApplyResources(Me.tBenefitTo, "tBenefitTo")
        Me.tBenefitTo.Name = "tBenefitTo"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Name = "Label7"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label3.Name = "Label3"
        '
        'cbDateTo
        '
        resources.ApplyResources(Me.cbDateTo, "cbDateTo")
        Me.cbDateTo.ForeColor = System.Drawing.Color.Red
        Me.cbDateTo.Name = "cbDateTo"
        Me.cbDateTo.UseVisualStyleBackColor = True
        '
        'myAttachFile
        '
        Me.myAttachFile.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.myAttachFile, "myAttachFile")
        Me.myAttachFile.Name = "myAttachFile"
        '
        'pf_detail
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.cbDateTo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tBenefitTo)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.tBank)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.tDeduct_emp)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tPf)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.bMorePF)
        Me.Controls.Add(Me.tRemark)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label66)
        Me.Controls.Add(Me.tName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.myAttachFile)
        Me.Controls.Add(Me.Label62)
        Me.Controls.Add(Me.bMoreEmp)
        Me.Controls.Add(Me.dtpFrom)
        Me.Controls.Add(Me.tDeduct_corp)
        Me.Controls.Add(Me.dtpTo)
        Me.Controls.Add(Me.Label60)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "pf_detail"
        Me.ShowInTaskbar = False
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents tsbSAVE As ToolStripButton
    Friend WithEvents tName As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents bMoreEmp As Button
    Friend WithEvents tRemark As TextBox
    Friend WithEvents Label66 As Label
    Friend WithEvents dtpTo As DateTimePicker
    Friend WithEvents Label60 As Label
    Friend WithEvents tDeduct_corp As TextBox
    Friend WithEvents dtpFrom As DateTimePicker
    Friend WithEvents Label62 As Label
    Friend WithEvents myAttachFile As ctrlAttachFile
    Friend WithEvents Label1 As Label
    Friend WithEvents tPf As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents bMorePF As Button
    Friend WithEvents tDeduct_emp As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents tBank As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents tBenefitTo As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents cbDateTo As CheckBox
End Class
