<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rec_detail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rec_detail))
        Me.tGuest = New System.Windows.Forms.TextBox()
        Me.tRemark = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.tAmtRoom = New System.Windows.Forms.TextBox()
        Me.CtrlPic_Room = New fn.ctrlPicture()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tPeriod = New System.Windows.Forms.TextBox()
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.dtpTo = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tRoom = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tAmtElect = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tAmtWater = New System.Windows.Forms.TextBox()
        Me.tMeterWaterFrom = New System.Windows.Forms.TextBox()
        Me.tMeterElectFrom = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tMeterWaterTo = New System.Windows.Forms.TextBox()
        Me.tMeterElectTo = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.tWaterUnitPrice = New System.Windows.Forms.TextBox()
        Me.tElectUnitPrice = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.CtrlPic_Guest = New fn.ctrlPicture()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tAmtCentral = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.tAmtOther = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.tAmtTotal = New System.Windows.Forms.TextBox()
        Me.bCalPrice = New System.Windows.Forms.Button()
        Me.lGuide = New System.Windows.Forms.Label()
        Me.dtpMeterElect = New System.Windows.Forms.DateTimePicker()
        Me.dtpMeterWater = New System.Windows.Forms.DateTimePicker()
        Me.dtpInvoice = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpReceipt = New System.Windows.Forms.DateTimePicker()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.tReceipt = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tInvoice = New System.Windows.Forms.TextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbInvoice = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbReceipt = New System.Windows.Forms.ToolStripButton()
        Me.cbVAT = New System.Windows.Forms.CheckBox()
        Me.tVAT = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lFixMonthElect = New System.Windows.Forms.Label()
        Me.lFixMonthWater = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tGuest
        '
        resources.ApplyResources(Me.tGuest, "tGuest")
        Me.tGuest.Name = "tGuest"
        Me.tGuest.ReadOnly = True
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
        'tAmtRoom
        '
        resources.ApplyResources(Me.tAmtRoom, "tAmtRoom")
        Me.tAmtRoom.Name = "tAmtRoom"
        '
        'CtrlPic_Room
        '
        Me.CtrlPic_Room.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.CtrlPic_Room, "CtrlPic_Room")
        Me.CtrlPic_Room.Name = "CtrlPic_Room"
        Me.CtrlPic_Room.TabStop = False
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.LightGray
        Me.Label5.Name = "Label5"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Name = "Label6"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.Gray
        Me.Label7.Name = "Label7"
        '
        'tPeriod
        '
        resources.ApplyResources(Me.tPeriod, "tPeriod")
        Me.tPeriod.Name = "tPeriod"
        Me.tPeriod.ReadOnly = True
        '
        'dtpFrom
        '
        resources.ApplyResources(Me.dtpFrom, "dtpFrom")
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Value = New Date(2022, 8, 14, 8, 0, 0, 0)
        '
        'dtpTo
        '
        resources.ApplyResources(Me.dtpTo, "dtpTo")
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Value = New Date(2022, 8, 14, 8, 0, 0, 0)
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.Gray
        Me.Label8.Name = "Label8"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.Gray
        Me.Label9.Name = "Label9"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.Gray
        Me.Label10.Name = "Label10"
        '
        'tRoom
        '
        resources.ApplyResources(Me.tRoom, "tRoom")
        Me.tRoom.Name = "tRoom"
        Me.tRoom.ReadOnly = True
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.Gray
        Me.Label11.Name = "Label11"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.Gray
        Me.Label12.Name = "Label12"
        '
        'tAmtElect
        '
        resources.ApplyResources(Me.tAmtElect, "tAmtElect")
        Me.tAmtElect.Name = "tAmtElect"
        Me.tAmtElect.ReadOnly = True
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.Gray
        Me.Label13.Name = "Label13"
        '
        'tAmtWater
        '
        resources.ApplyResources(Me.tAmtWater, "tAmtWater")
        Me.tAmtWater.Name = "tAmtWater"
        Me.tAmtWater.ReadOnly = True
        '
        'tMeterWaterFrom
        '
        resources.ApplyResources(Me.tMeterWaterFrom, "tMeterWaterFrom")
        Me.tMeterWaterFrom.Name = "tMeterWaterFrom"
        '
        'tMeterElectFrom
        '
        resources.ApplyResources(Me.tMeterElectFrom, "tMeterElectFrom")
        Me.tMeterElectFrom.Name = "tMeterElectFrom"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Name = "Label2"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.Gray
        Me.Label14.Name = "Label14"
        '
        'tMeterWaterTo
        '
        resources.ApplyResources(Me.tMeterWaterTo, "tMeterWaterTo")
        Me.tMeterWaterTo.Name = "tMeterWaterTo"
        '
        'tMeterElectTo
        '
        resources.ApplyResources(Me.tMeterElectTo, "tMeterElectTo")
        Me.tMeterElectTo.Name = "tMeterElectTo"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.ForeColor = System.Drawing.Color.Gray
        Me.Label15.Name = "Label15"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.ForeColor = System.Drawing.Color.Gray
        Me.Label16.Name = "Label16"
        '
        'tWaterUnitPrice
        '
        resources.ApplyResources(Me.tWaterUnitPrice, "tWaterUnitPrice")
        Me.tWaterUnitPrice.Name = "tWaterUnitPrice"
        '
        'tElectUnitPrice
        '
        resources.ApplyResources(Me.tElectUnitPrice, "tElectUnitPrice")
        Me.tElectUnitPrice.Name = "tElectUnitPrice"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.ForeColor = System.Drawing.Color.LightGray
        Me.Label17.Name = "Label17"
        '
        'CtrlPic_Guest
        '
        Me.CtrlPic_Guest.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.CtrlPic_Guest, "CtrlPic_Guest")
        Me.CtrlPic_Guest.Name = "CtrlPic_Guest"
        Me.CtrlPic_Guest.TabStop = False
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.ForeColor = System.Drawing.Color.Gray
        Me.Label18.Name = "Label18"
        '
        'tAmtCentral
        '
        resources.ApplyResources(Me.tAmtCentral, "tAmtCentral")
        Me.tAmtCentral.Name = "tAmtCentral"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.ForeColor = System.Drawing.Color.Gray
        Me.Label19.Name = "Label19"
        '
        'tAmtOther
        '
        resources.ApplyResources(Me.tAmtOther, "tAmtOther")
        Me.tAmtOther.Name = "tAmtOther"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.ForeColor = System.Drawing.Color.Gray
        Me.Label20.Name = "Label20"
        '
        'tAmtTotal
        '
        Me.tAmtTotal.BackColor = System.Drawing.SystemColors.ActiveCaption
        resources.ApplyResources(Me.tAmtTotal, "tAmtTotal")
        Me.tAmtTotal.Name = "tAmtTotal"
        Me.tAmtTotal.ReadOnly = True
        '
        'bCalPrice
        '
        Me.bCalPrice.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.bCalPrice, "bCalPrice")
        Me.bCalPrice.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bCalPrice.FlatAppearance.BorderSize = 0
        Me.bCalPrice.Name = "bCalPrice"
        Me.bCalPrice.UseVisualStyleBackColor = False
        '
        'lGuide
        '
        resources.ApplyResources(Me.lGuide, "lGuide")
        Me.lGuide.ForeColor = System.Drawing.Color.LightGray
        Me.lGuide.Name = "lGuide"
        '
        'dtpMeterElect
        '
        resources.ApplyResources(Me.dtpMeterElect, "dtpMeterElect")
        Me.dtpMeterElect.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpMeterElect.Name = "dtpMeterElect"
        Me.dtpMeterElect.Value = New Date(2022, 12, 3, 0, 0, 0, 0)
        '
        'dtpMeterWater
        '
        resources.ApplyResources(Me.dtpMeterWater, "dtpMeterWater")
        Me.dtpMeterWater.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpMeterWater.Name = "dtpMeterWater"
        Me.dtpMeterWater.Value = New Date(2022, 12, 3, 0, 0, 0, 0)
        '
        'dtpInvoice
        '
        resources.ApplyResources(Me.dtpInvoice, "dtpInvoice")
        Me.dtpInvoice.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpInvoice.Name = "dtpInvoice"
        Me.dtpInvoice.Value = New Date(2022, 12, 3, 0, 0, 0, 0)
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Name = "Label1"
        '
        'dtpReceipt
        '
        resources.ApplyResources(Me.dtpReceipt, "dtpReceipt")
        Me.dtpReceipt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpReceipt.Name = "dtpReceipt"
        Me.dtpReceipt.Value = New Date(2022, 12, 3, 0, 0, 0, 0)
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.ForeColor = System.Drawing.Color.Gray
        Me.Label22.Name = "Label22"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.ForeColor = System.Drawing.Color.Gray
        Me.Label23.Name = "Label23"
        '
        'tReceipt
        '
        resources.ApplyResources(Me.tReceipt, "tReceipt")
        Me.tReceipt.Name = "tReceipt"
        Me.tReceipt.ReadOnly = True
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Name = "Label3"
        '
        'tInvoice
        '
        resources.ApplyResources(Me.tInvoice, "tInvoice")
        Me.tInvoice.Name = "tInvoice"
        Me.tInvoice.ReadOnly = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.ToolStripSeparator4, Me.tsbInvoice, Me.ToolStripSeparator2, Me.tsbReceipt})
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'tsbSave
        '
        Me.tsbSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbSave, "tsbSave")
        Me.tsbSave.Name = "tsbSave"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'tsbInvoice
        '
        Me.tsbInvoice.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbInvoice, "tsbInvoice")
        Me.tsbInvoice.Name = "tsbInvoice"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'tsbReceipt
        '
        Me.tsbReceipt.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbReceipt, "tsbReceipt")
        Me.tsbReceipt.Name = "tsbReceipt"
        '
        'cbVAT
        '
        resources.ApplyResources(Me.cbVAT, "cbVAT")
        Me.cbVAT.ForeColor = System.Drawing.Color.Gray
        Me.cbVAT.Name = "cbVAT"
        Me.cbVAT.UseVisualStyleBackColor = True
        '
        'tVAT
        '
        resources.ApplyResources(Me.tVAT, "tVAT")
        Me.tVAT.Name = "tVAT"
        Me.tVAT.ReadOnly = True
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Name = "Label4"
        '
        'lFixMonthElect
        '
        resources.ApplyResources(Me.lFixMonthElect, "lFixMonthElect")
        Me.lFixMonthElect.ForeColor = System.Drawing.Color.Silver
        Me.lFixMonthElect.Name = "lFixMonthElect"
        '
        'lFixMonthWater
        '
        resources.ApplyResources(Me.lFixMonthWater, "lFixMonthWater")
        Me.lFixMonthWater.ForeColor = System.Drawing.Color.Silver
        Me.lFixMonthWater.Name = "lFixMonthWater"
        '
        'rec_detail
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lFixMonthWater)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tVAT)
        Me.Controls.Add(Me.cbVAT)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tInvoice)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.tReceipt)
        Me.Controls.Add(Me.dtpReceipt)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.dtpInvoice)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtpMeterWater)
        Me.Controls.Add(Me.dtpMeterElect)
        Me.Controls.Add(Me.lGuide)
        Me.Controls.Add(Me.bCalPrice)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.tAmtTotal)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.tAmtOther)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.tAmtCentral)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.CtrlPic_Guest)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.tWaterUnitPrice)
        Me.Controls.Add(Me.tElectUnitPrice)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.tMeterWaterTo)
        Me.Controls.Add(Me.tMeterElectTo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tMeterWaterFrom)
        Me.Controls.Add(Me.tMeterElectFrom)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.tAmtWater)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.tAmtElect)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.tRoom)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.dtpTo)
        Me.Controls.Add(Me.dtpFrom)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.tPeriod)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.CtrlPic_Room)
        Me.Controls.Add(Me.tAmtRoom)
        Me.Controls.Add(Me.tRemark)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.tGuest)
        Me.Controls.Add(Me.lFixMonthElect)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "rec_detail"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tGuest As TextBox
    Friend WithEvents tRemark As TextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents tAmtRoom As TextBox
    Friend WithEvents CtrlPic_Room As fn.ctrlPicture
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents tPeriod As TextBox
    Friend WithEvents dtpFrom As DateTimePicker
    Friend WithEvents dtpTo As DateTimePicker
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents tRoom As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents tAmtElect As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents tAmtWater As TextBox
    Friend WithEvents tMeterWaterFrom As TextBox
    Friend WithEvents tMeterElectFrom As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents tMeterWaterTo As TextBox
    Friend WithEvents tMeterElectTo As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents tWaterUnitPrice As TextBox
    Friend WithEvents tElectUnitPrice As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents CtrlPic_Guest As fn.ctrlPicture
    Friend WithEvents Label18 As Label
    Friend WithEvents tAmtCentral As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents tAmtOther As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents tAmtTotal As TextBox
    Friend WithEvents bCalPrice As Button
    Friend WithEvents lGuide As Label
    Friend WithEvents dtpMeterElect As DateTimePicker
    Friend WithEvents dtpMeterWater As DateTimePicker
    Friend WithEvents dtpInvoice As DateTimePicker
    Friend WithEvents Label1 As Label
    Friend WithEvents dtpReceipt As DateTimePicker
    Friend WithEvents Label22 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents tReceipt As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents tInvoice As TextBox
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents tsbSave As ToolStripButton
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents tsbInvoice As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents tsbReceipt As ToolStripButton
    Friend WithEvents cbVAT As CheckBox
    Friend WithEvents tVAT As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents lFixMonthElect As Label
    Friend WithEvents lFixMonthWater As Label
End Class
