<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class guarantee_detail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(guarantee_detail))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbSAVE = New System.Windows.Forms.ToolStripButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cbDateEnd = New System.Windows.Forms.CheckBox()
        Me.dtpTo = New System.Windows.Forms.DateTimePicker()
        Me.tEmp = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.bMore_Emp = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tId = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tRemark = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.myAttachFile = New fn.ctrlAttachFile()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.dtpDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tInLocation = New System.Windows.Forms.TextBox()
        Me.tPerson1 = New System.Windows.Forms.TextBox()
        Me.tPerson2 = New System.Windows.Forms.TextBox()
        Me.tAmt = New System.Windows.Forms.TextBox()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbLog = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSAVE, Me.ToolStripSeparator1, Me.tsbLog})
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'tsbSAVE
        '
        Me.tsbSAVE.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbSAVE, "tsbSAVE")
        Me.tsbSAVE.Name = "tsbSAVE"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Name = "Label9"
        '
        'cbDateEnd
        '
        resources.ApplyResources(Me.cbDateEnd, "cbDateEnd")
        Me.cbDateEnd.ForeColor = System.Drawing.Color.Red
        Me.cbDateEnd.Name = "cbDateEnd"
        Me.cbDateEnd.UseVisualStyleBackColor = True
        '
        'dtpTo
        '
        resources.ApplyResources(Me.dtpTo, "dtpTo")
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Value = New Date(2022, 11, 10, 0, 0, 0, 0)
        '
        'tEmp
        '
        Me.tEmp.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.tEmp, "tEmp")
        Me.tEmp.Name = "tEmp"
        Me.tEmp.ReadOnly = True
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Name = "Label2"
        '
        'bMore_Emp
        '
        Me.bMore_Emp.BackColor = System.Drawing.Color.Transparent
        Me.bMore_Emp.BackgroundImage = My.Resources.Resources.more
        resources.ApplyResources(Me.bMore_Emp, "bMore_Emp")
        Me.bMore_Emp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bMore_Emp.FlatAppearance.BorderSize = 0
        Me.bMore_Emp.Name = "bMore_Emp"
        Me.bMore_Emp.UseVisualStyleBackColor = False
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Name = "Label3"
        '
        'tId
        '
        Me.tId.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.tId, "tId")
        Me.tId.Name = "tId"
        Me.tId.ReadOnly = True
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Name = "Label6"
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
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Name = "Label17"
        '
        'myAttachFile
        '
        Me.myAttachFile.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.myAttachFile, "myAttachFile")
        Me.myAttachFile.Name = "myAttachFile"
        '
        'Label62
        '
        resources.ApplyResources(Me.Label62, "Label62")
        Me.Label62.ForeColor = System.Drawing.Color.Gray
        Me.Label62.Name = "Label62"
        '
        'dtpDate
        '
        resources.ApplyResources(Me.dtpDate, "dtpDate")
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Value = New Date(2022, 11, 10, 0, 0, 0, 0)
        '
        'dtpFrom
        '
        resources.ApplyResources(Me.dtpFrom, "dtpFrom")
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Value = New Date(2022, 11, 10, 0, 0, 0, 0)
        '
        'Label63
        '
        resources.ApplyResources(Me.Label63, "Label63")
        Me.Label63.ForeColor = System.Drawing.Color.Red
        Me.Label63.Name = "Label63"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Name = "Label4"
        '
        'tInLocation
        '
        resources.ApplyResources(Me.tInLocation, "tInLocation")
        Me.tInLocation.Name = "tInLocation"
        '
        'tPerson1
        '
        resources.ApplyResources(Me.tPerson1, "tPerson1")
        Me.tPerson1.Name = "tPerson1"
        '
        'tPerson2
        '
        resources.ApplyResources(Me.tPerson2, "tPerson2")
        Me.tPerson2.Name = "tPerson2"
        '
        'tAmt
        '
        resources.ApplyResources(Me.tAmt, "tAmt")
        Me.tAmt.Name = "tAmt"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'tsbLog
        '
        Me.tsbLog.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbLog, "tsbLog")
        Me.tsbLog.Name = "tsbLog"
        '
        'guarantee_detail
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.tAmt)
        Me.Controls.Add(Me.tPerson2)
        Me.Controls.Add(Me.tPerson1)
        Me.Controls.Add(Me.tInLocation)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cbDateEnd)
        Me.Controls.Add(Me.dtpTo)
        Me.Controls.Add(Me.tEmp)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.bMore_Emp)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tId)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.tRemark)
        Me.Controls.Add(Me.Label66)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.myAttachFile)
        Me.Controls.Add(Me.Label62)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.dtpFrom)
        Me.Controls.Add(Me.Label63)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "guarantee_detail"
        Me.ShowInTaskbar = False
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents tsbSAVE As ToolStripButton
    Friend WithEvents Label9 As Label
    Friend WithEvents cbDateEnd As CheckBox
    Friend WithEvents dtpTo As DateTimePicker
    Friend WithEvents tEmp As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents bMore_Emp As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents tId As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents tRemark As TextBox
    Friend WithEvents Label66 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents myAttachFile As ctrlAttachFile
    Friend WithEvents Label62 As Label
    Friend WithEvents dtpDate As DateTimePicker
    Friend WithEvents dtpFrom As DateTimePicker
    Friend WithEvents Label63 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents tInLocation As TextBox
    Friend WithEvents tPerson1 As TextBox
    Friend WithEvents tPerson2 As TextBox
    Friend WithEvents tAmt As TextBox
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tsbLog As ToolStripButton
End Class
