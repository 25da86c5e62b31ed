<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class device_detail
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(device_detail))
		Me.bSave = New System.Windows.Forms.Button()
		Me.Label11 = New System.Windows.Forms.Label()
		Me.tIP = New System.Windows.Forms.TextBox()
		Me.Label33 = New System.Windows.Forms.Label()
		Me.tName = New System.Windows.Forms.TextBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.tTotEmpDB = New System.Windows.Forms.TextBox()
		Me.tTotPunch = New System.Windows.Forms.TextBox()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.bDbToDevice = New System.Windows.Forms.Button()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.tNoFinger = New System.Windows.Forms.TextBox()
		Me.tTotEmpDevice = New System.Windows.Forms.TextBox()
		Me.bDeviceToDB = New System.Windows.Forms.Button()
		Me.bTotEmp = New System.Windows.Forms.Button()
		Me.bNoFinger = New System.Windows.Forms.Button()
		Me.bTotPunch = New System.Windows.Forms.Button()
		Me.bConn = New System.Windows.Forms.Button()
		Me.myPic1 = New fn.ctrlPicture()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.SuspendLayout()
		'
		'bSave
		'
		resources.ApplyResources(Me.bSave, "bSave")
		Me.bSave.Name = "bSave"
		Me.bSave.UseVisualStyleBackColor = True
		'
		'Label11
		'
		resources.ApplyResources(Me.Label11, "Label11")
		Me.Label11.ForeColor = System.Drawing.Color.Red
		Me.Label11.Name = "Label11"
		'
		'tIP
		'
		resources.ApplyResources(Me.tIP, "tIP")
		Me.tIP.Name = "tIP"
		'
		'Label33
		'
		resources.ApplyResources(Me.Label33, "Label33")
		Me.Label33.ForeColor = System.Drawing.Color.Gray
		Me.Label33.Name = "Label33"
		'
		'tName
		'
		resources.ApplyResources(Me.tName, "tName")
		Me.tName.Name = "tName"
		'
		'Label1
		'
		resources.ApplyResources(Me.Label1, "Label1")
		Me.Label1.ForeColor = System.Drawing.Color.Gray
		Me.Label1.Name = "Label1"
		'
		'Label2
		'
		resources.ApplyResources(Me.Label2, "Label2")
		Me.Label2.ForeColor = System.Drawing.Color.Gray
		Me.Label2.Name = "Label2"
		'
		'tTotEmpDB
		'
		resources.ApplyResources(Me.tTotEmpDB, "tTotEmpDB")
		Me.tTotEmpDB.Name = "tTotEmpDB"
		Me.tTotEmpDB.ReadOnly = True
		'
		'tTotPunch
		'
		resources.ApplyResources(Me.tTotPunch, "tTotPunch")
		Me.tTotPunch.Name = "tTotPunch"
		Me.tTotPunch.ReadOnly = True
		'
		'Label5
		'
		resources.ApplyResources(Me.Label5, "Label5")
		Me.Label5.ForeColor = System.Drawing.Color.Gray
		Me.Label5.Name = "Label5"
		'
		'bDbToDevice
		'
		Me.bDbToDevice.BackColor = System.Drawing.Color.Yellow
		resources.ApplyResources(Me.bDbToDevice, "bDbToDevice")
		Me.bDbToDevice.Name = "bDbToDevice"
		Me.bDbToDevice.UseVisualStyleBackColor = False
		'
		'Label7
		'
		resources.ApplyResources(Me.Label7, "Label7")
		Me.Label7.ForeColor = System.Drawing.Color.Gray
		Me.Label7.Name = "Label7"
		'
		'tNoFinger
		'
		Me.tNoFinger.BackColor = System.Drawing.SystemColors.Control
		resources.ApplyResources(Me.tNoFinger, "tNoFinger")
		Me.tNoFinger.ForeColor = System.Drawing.Color.Black
		Me.tNoFinger.Name = "tNoFinger"
		Me.tNoFinger.ReadOnly = True
		'
		'tTotEmpDevice
		'
		Me.tTotEmpDevice.BackColor = System.Drawing.SystemColors.Control
		resources.ApplyResources(Me.tTotEmpDevice, "tTotEmpDevice")
		Me.tTotEmpDevice.ForeColor = System.Drawing.Color.Black
		Me.tTotEmpDevice.Name = "tTotEmpDevice"
		Me.tTotEmpDevice.ReadOnly = True
		'
		'bDeviceToDB
		'
		Me.bDeviceToDB.BackColor = System.Drawing.Color.Lime
		resources.ApplyResources(Me.bDeviceToDB, "bDeviceToDB")
		Me.bDeviceToDB.Name = "bDeviceToDB"
		Me.bDeviceToDB.UseVisualStyleBackColor = False
		'
		'bTotEmp
		'
		Me.bTotEmp.BackColor = System.Drawing.Color.Transparent
		resources.ApplyResources(Me.bTotEmp, "bTotEmp")
		Me.bTotEmp.Cursor = System.Windows.Forms.Cursors.Hand
		Me.bTotEmp.FlatAppearance.BorderSize = 0
		Me.bTotEmp.Image = My.Resources.Resources.info
		Me.bTotEmp.Name = "bTotEmp"
		Me.bTotEmp.UseVisualStyleBackColor = False
		'
		'bNoFinger
		'
		Me.bNoFinger.BackColor = System.Drawing.Color.Transparent
		resources.ApplyResources(Me.bNoFinger, "bNoFinger")
		Me.bNoFinger.Cursor = System.Windows.Forms.Cursors.Hand
		Me.bNoFinger.FlatAppearance.BorderSize = 0
		Me.bNoFinger.Image = My.Resources.Resources.info
		Me.bNoFinger.Name = "bNoFinger"
		Me.bNoFinger.UseVisualStyleBackColor = False
		'
		'bTotPunch
		'
		Me.bTotPunch.BackColor = System.Drawing.Color.Transparent
		resources.ApplyResources(Me.bTotPunch, "bTotPunch")
		Me.bTotPunch.Cursor = System.Windows.Forms.Cursors.Hand
		Me.bTotPunch.FlatAppearance.BorderSize = 0
		Me.bTotPunch.Image = My.Resources.Resources.info
		Me.bTotPunch.Name = "bTotPunch"
		Me.bTotPunch.UseVisualStyleBackColor = False
		'
		'bConn
		'
		Me.bConn.BackColor = System.Drawing.Color.White
		resources.ApplyResources(Me.bConn, "bConn")
		Me.bConn.ForeColor = System.Drawing.Color.Orange
		Me.bConn.Name = "bConn"
		Me.bConn.UseVisualStyleBackColor = False
		'
		'myPic1
		'
		Me.myPic1.BackColor = System.Drawing.SystemColors.Window
		resources.ApplyResources(Me.myPic1, "myPic1")
		Me.myPic1.Name = "myPic1"
		'
		'Label3
		'
		resources.ApplyResources(Me.Label3, "Label3")
		Me.Label3.ForeColor = System.Drawing.Color.Gainsboro
		Me.Label3.Name = "Label3"
		'
		'device_detail
		'
		resources.ApplyResources(Me, "$this")
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.myPic1)
		Me.Controls.Add(Me.bDbToDevice)
		Me.Controls.Add(Me.bDeviceToDB)
		Me.Controls.Add(Me.tNoFinger)
		Me.Controls.Add(Me.bConn)
		Me.Controls.Add(Me.tTotEmpDevice)
		Me.Controls.Add(Me.tName)
		Me.Controls.Add(Me.bSave)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.Label33)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.tIP)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label11)
		Me.Controls.Add(Me.bTotEmp)
		Me.Controls.Add(Me.tTotEmpDB)
		Me.Controls.Add(Me.bNoFinger)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.bTotPunch)
		Me.Controls.Add(Me.tTotPunch)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "device_detail"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents bSave As Button
	Friend WithEvents Label11 As Label
	Friend WithEvents tIP As TextBox
	Friend WithEvents Label33 As Label
	Friend WithEvents tName As TextBox
	Friend WithEvents Label1 As Label
	Friend WithEvents Label2 As Label
	Friend WithEvents bTotEmp As Button
	Friend WithEvents bNoFinger As Button
	Friend WithEvents tTotEmpDB As TextBox
	Friend WithEvents tTotPunch As TextBox
	Friend WithEvents Label5 As Label
	Friend WithEvents bDbToDevice As Button
	Friend WithEvents Label7 As Label
	Friend WithEvents bTotPunch As Button
	Friend WithEvents bConn As Button
	Friend WithEvents bDeviceToDB As Button
	Friend WithEvents tNoFinger As TextBox
	Friend WithEvents tTotEmpDevice As TextBox
	Friend WithEvents myPic1 As fn.ctrlPicture
	Friend WithEvents Label3 As Label
End Class
