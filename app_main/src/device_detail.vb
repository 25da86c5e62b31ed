' Edits one fingerprint scanner device record. On load it localizes the controls for a non-English
' language, reads IP and name from c_device in EDIT mode or takes a new id in ADD mode, then shows
' the active employee count and binds the picture control to that id.
Imports fn

Public Class device_detail
	Public id As String = ""
	''' <summary>
	''' Set before the form loads; any other value leaves id unchanged.
	''' </summary>
	Public actionMode As String = ""   'ADD,EDIT
	Dim sysName As String = "DEVICE"
	Dim applicationName As String = "Finger Scan Device"
	Dim id_emp As String = ""
	Dim name_emp As String = ""
	Dim pwd As String = ""
	Dim rights As Integer = 0
	Dim isEnable As Boolean = True

	Dim bIsConnected As Boolean
	Dim err As Integer
	Dim fingerCnt As Integer = 0

	Dim dtDeviceUsr As DataTable

	Private Sub device_detail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

		If drarobex.currentLanguage <> "en" Then
			Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(Me.GetType)
			For Each ctrl As System.Windows.Forms.Control In Me.Controls
				resources.ApplyResources(ctrl, ctrl.Name, New System.Globalization.CultureInfo(drarobex.currentLanguage))
			Next
		End If


		If actionMode = "EDIT" Then
			' Doubling single quotes keeps an id such as O'B inside the SQL literal as O''B.
			Dim dt As DataTable = drarobex.dbSELECT("SELECT * FROM c_device WHERE id='" & Replace(id, "'", "''") & "'")
			If dt.Rows.Count <> 0 Then
				If Not IsDBNull(dt.Rows(0).Item("ip")) Then tIP.Text = dt.Rows(0).Item("ip").ToString
				If Not IsDBNull(dt.Rows(0).Item("name")) Then tName.Text = dt.Rows(0).Item("name").ToString
			End If
		End If

		If actionMode = "ADD" Then
			id = drarobex.getID()
		End If
		Dim dtEmp As DataTable = drarobex.dbSELECT("SELECT id FROM HrEmp WHERE isActive=1")
		tTotEmpDB.Text = Format(dtEmp.Rows.Count, drarobex.myNumericFormat)
		myPic1.AddLogApp = Me.Name
		myPic1.AllowChange = True
		myPic1.picTable = "imageClock"
		' In ADD mode this is the id just issued by getID, so pictures attach to the new record.
		myPic1.picID = id
		myPic1.AddLogPicID = id
		myPic1.viewPic()
		' Lets the form's KeyDown handler see Escape before the focused control does.
		Me.KeyPreview = True
		Me.ActiveControl = Label1

	End Sub

	Private Sub bConn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bConn.Click
		refreshInfo()
	End Sub

	Public Sub refreshInfo()

	End Sub

	Private Sub MyBase_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		If e.KeyCode = Keys.Escape Then
			Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
		End If
	End Sub


End Class
