<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class room_detail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(room_detail))
        Me.bSave = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tName = New System.Windows.Forms.TextBox()
        Me.tRemark = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.CtrlAttachFile1 = New fn.ctrlAttachFile()
        Me.tAmt = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tCnt = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cbAir = New System.Windows.Forms.CheckBox()
        Me.cbHotwater = New System.Windows.Forms.CheckBox()
        Me.cbWifi = New System.Windows.Forms.CheckBox()
        Me.cbCarpark = New System.Windows.Forms.CheckBox()
        Me.tWarrantee = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.myPic1 = New fn.ctrlPicture()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbIsAvai = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tMeterWater = New System.Windows.Forms.TextBox()
        Me.tMeterElect = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cbFixMonthElect = New System.Windows.Forms.CheckBox()
        Me.tFixMonthWater = New System.Windows.Forms.TextBox()
        Me.tFixMonthElect = New System.Windows.Forms.TextBox()
        Me.cbFixMonthWater = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'bSave
        '
        resources.ApplyResources(Me.bSave, "bSave")
        Me.bSave.Name = "bSave"
        Me.bSave.UseVisualStyleBackColor = True
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Name = "Label1"
        '
        'tName
        '
        resources.ApplyResources(Me.tName, "tName")
        Me.tName.Name = "tName"
        '
        'tRemark
        '
        resources.ApplyResources(Me.tRemark, "tRemark")
        Me.tRemark.Name = "tRemark"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.ForeColor = System.Drawing.Color.Gray
        Me.Label25.Name = "Label25"
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.ForeColor = System.Drawing.Color.Gray
        Me.Label33.Name = "Label33"
        '
        'CtrlAttachFile1
        '
        Me.CtrlAttachFile1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.CtrlAttachFile1, "CtrlAttachFile1")
        Me.CtrlAttachFile1.Name = "CtrlAttachFile1"
        '
        'tAmt
        '
        resources.ApplyResources(Me.tAmt, "tAmt")
        Me.tAmt.Name = "tAmt"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Name = "Label2"
        '
        'tCnt
        '
        resources.ApplyResources(Me.tCnt, "tCnt")
        Me.tCnt.Name = "tCnt"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Name = "Label3"
        '
        'cbAir
        '
        resources.ApplyResources(Me.cbAir, "cbAir")
        Me.cbAir.Checked = True
        Me.cbAir.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbAir.Name = "cbAir"
        Me.cbAir.UseVisualStyleBackColor = True
        '
        'cbHotwater
        '
        resources.ApplyResources(Me.cbHotwater, "cbHotwater")
        Me.cbHotwater.Checked = True
        Me.cbHotwater.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbHotwater.Name = "cbHotwater"
        Me.cbHotwater.UseVisualStyleBackColor = True
        '
        'cbWifi
        '
        resources.ApplyResources(Me.cbWifi, "cbWifi")
        Me.cbWifi.Checked = True
        Me.cbWifi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbWifi.Name = "cbWifi"
        Me.cbWifi.UseVisualStyleBackColor = True
        '
        'cbCarpark
        '
        resources.ApplyResources(Me.cbCarpark, "cbCarpark")
        Me.cbCarpark.Name = "cbCarpark"
        Me.cbCarpark.UseVisualStyleBackColor = True
        '
        'tWarrantee
        '
        resources.ApplyResources(Me.tWarrantee, "tWarrantee")
        Me.tWarrantee.Name = "tWarrantee"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Name = "Label4"
        '
        'myPic1
        '
        Me.myPic1.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.myPic1, "myPic1")
        Me.myPic1.Name = "myPic1"
        Me.myPic1.TabStop = False
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.LightGray
        Me.Label5.Name = "Label5"
        '
        'cbIsAvai
        '
        resources.ApplyResources(Me.cbIsAvai, "cbIsAvai")
        Me.cbIsAvai.Checked = True
        Me.cbIsAvai.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbIsAvai.Name = "cbIsAvai"
        Me.cbIsAvai.UseVisualStyleBackColor = True
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Name = "Label6"
        '
        'tMeterWater
        '
        resources.ApplyResources(Me.tMeterWater, "tMeterWater")
        Me.tMeterWater.Name = "tMeterWater"
        '
        'tMeterElect
        '
        resources.ApplyResources(Me.tMeterElect, "tMeterElect")
        Me.tMeterElect.Name = "tMeterElect"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.Gray
        Me.Label7.Name = "Label7"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.LightGray
        Me.Label8.Name = "Label8"
        '
        'cbFixMonthElect
        '
        resources.ApplyResources(Me.cbFixMonthElect, "cbFixMonthElect")
        Me.cbFixMonthElect.ForeColor = System.Drawing.Color.Gray
        Me.cbFixMonthElect.Name = "cbFixMonthElect"
        Me.cbFixMonthElect.UseVisualStyleBackColor = True
        '
        'tFixMonthWater
        '
        resources.ApplyResources(Me.tFixMonthWater, "tFixMonthWater")
        Me.tFixMonthWater.Name = "tFixMonthWater"
        Me.tFixMonthWater.ReadOnly = True
        '
        'tFixMonthElect
        '
        resources.ApplyResources(Me.tFixMonthElect, "tFixMonthElect")
        Me.tFixMonthElect.Name = "tFixMonthElect"
        Me.tFixMonthElect.ReadOnly = True
        '
        'cbFixMonthWater
        '
        resources.ApplyResources(Me.cbFixMonthWater, "cbFixMonthWater")
        Me.cbFixMonthWater.ForeColor = System.Drawing.Color.Gray
        Me.cbFixMonthWater.Name = "cbFixMonthWater"
        Me.cbFixMonthWater.UseVisualStyleBackColor = True
        '
        'room_detail
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cbFixMonthWater)
        Me.Controls.Add(Me.tFixMonthWater)
        Me.Controls.Add(Me.tFixMonthElect)
        Me.Controls.Add(Me.cbFixMonthElect)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.tMeterWater)
        Me.Controls.Add(Me.tMeterElect)
        Me.Controls.Add(Me.cbIsAvai)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.myPic1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tWarrantee)
        Me.Controls.Add(Me.cbCarpark)
        Me.Controls.Add(Me.cbWifi)
        Me.Controls.Add(Me.cbHotwater)
        Me.Controls.Add(Me.cbAir)
        Me.Controls.Add(Me.tCnt)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tAmt)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tRemark)
        Me.Controls.Add(Me.bSave)
        Me.Controls.Add(Me.CtrlAttachFile1)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.tName)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "room_detail"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bSave As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tName As System.Windows.Forms.TextBox
    Friend WithEvents tRemark As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents CtrlAttachFile1 As fn.ctrlAttachFile
    Friend WithEvents tAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tCnt As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbAir As System.Windows.Forms.CheckBox
    Friend WithEvents cbHotwater As System.Windows.Forms.CheckBox
    Friend WithEvents cbWifi As System.Windows.Forms.CheckBox
    Friend WithEvents cbCarpark As System.Windows.Forms.CheckBox
    Friend WithEvents tWarrantee As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents myPic1 As fn.ctrlPicture
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cbIsAvai As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tMeterWater As System.Windows.Forms.TextBox
    Friend WithEvents tMeterElect As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cbFixMonthElect As System.Windows.Forms.CheckBox
    Friend WithEvents tFixMonthWater As System.Windows.Forms.TextBox
    Friend WithEvents tFixMonthElect As System.Windows.Forms.TextBox
    Friend WithEvents cbFixMonthWater As System.Windows.Forms.CheckBox
End Class
