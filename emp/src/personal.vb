' Loads one employee row from HrEmp by targetID into the form's text boxes, check boxes and lookup
' lists, and writes the edited values back with a single UPDATE on save. Load runs in a fixed
' order: it applies translated resources when the language is not "en", then reads the user's
' right with GetRight_PIM, fills the six lookup lists, reads the record, and finally sets up the
' five photo controls and the signature control. The lists must be bound before the record is
' read, because setting SelectedValue only finds an item once the list holds rows. Each "More"
' button opens a reference dialog and rebinds its list when the dialog closes.
Imports fn

Public Class personal
    'Module : Module :Personel Infomation : หน้าจอ ข้อมูลบุคคล
    'Filename: personal.vb   (personal.designer.vb)
    'Tables  : HrEmp     (view, insert, update)
    '--------------------------------------------------------------------
    Public targetID As String = ""
    ''' <summary>
    ''' Passed unchanged to every picture control as picName; it is not read from or written to
    ''' HrEmp.
    ''' </summary>
    Public targetName As String = ""

    Private Sub personal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only the direct children of Panel1 receive resources; controls nested inside other
        ' containers keep their designer text.
        If currentLanguage <> "en" Then
            Me.Text = "ระบบข้อมูลบุคคล : ข้อมูลส่วนตัว"
            Dim resources As New System.ComponentModel.ComponentResourceManager(Me.GetType())
            For Each ctl As Control In Me.Panel1.Controls
                resources.ApplyResources(ctl, ctl.Name, New System.Globalization.CultureInfo(currentLanguage))
            Next
        End If

        '//-----ตรวจสอบสิทธิ์ของ User ก่อน INITIAL หน้าจอ
        Dim personalRight As Integer = GetRight_PIM("Info_Personel")
        ' A value of 0 or 1 locks every input and disables saving. Any other value leaves the
        ' form editable. The picture controls below follow the same check.
        If personalRight <= 1 Then
            tsbSAVE.Enabled = False
            tEmpID.ReadOnly = True
            tFirstNameTH.ReadOnly = True
            tMiddleNameTH.ReadOnly = True
            tLastNameTH.ReadOnly = True
            tFirstNameEN.ReadOnly = True
            tMiddleNameEN.ReadOnly = True
            tLastNameEN.ReadOnly = True
            tMailBiz.ReadOnly = True
            tPhoneBiz.ReadOnly = True
            tExtensionBiz.ReadOnly = True
            tNickName.ReadOnly = True
            tIdSSN.ReadOnly = True
            tIdSIN.ReadOnly = True
            tIdOther.ReadOnly = True
            tIdDriving.ReadOnly = True
            tCrime.ReadOnly = True
            tBloodGroup.ReadOnly = True

            cbbNamePrefix.Enabled = False
            dtpDrivingExpire.Enabled = False
            cbIsCarOwner.Enabled = False
            cbIsSmoke.Enabled = False
            cbIsCrime.Enabled = False
            cbbEmpLevel.Enabled = False
            cbbNationality.Enabled = False
            cbbRace.Enabled = False
            cbbReligion.Enabled = False
            cbbMaritalStatus.Enabled = False
            dtpBirthday.Enabled = False
            cbbMilitaryStatus.Enabled = False
        End If
        '//-----End ตรวจสอบสิทธิ์ของ User ก่อน INITIAL หน้าจอ

        refreshNamePrefix()
        refreshListNationality()
        refreshListRace()
        refreshListMilitaryStatus()
        refreshListMaritalStatus()
        refreshListReligion()

        Dim mySelect As String
        Dim tb As DataTable

        ' Doubling single quotes keeps the ID inside the SQL string literal, so an ID of O'Neil is
        ' sent as 'O''Neil'.
        mySelect = "SELECT * FROM HrEmp WHERE ID = '" & Replace(targetID, "'", "''") & "'"
        tb = dbSELECT(mySelect)
        ' When no row matches, every control keeps its default, and a later save sends an UPDATE
        ' that changes no row.
        If tb.Rows.Count <> 0 Then
            ' Each text column follows the same rule: a NULL shows as an empty box, and any other
            ' value passes through Decode; on save the same boxes pass through Encode.
            If IsDBNull(tb.Rows(0)("EmpID")) Then
                tEmpID.Text = ""
            Else
                tEmpID.Text = Decode(tb.Rows(0)("EmpID"))
            End If

            If IsDBNull(tb.Rows(0)("FirstName")) Then
                tFirstNameTH.Text = ""
            Else
                tFirstNameTH.Text = Decode(tb.Rows(0)("FirstName"))
            End If

            If IsDBNull(tb.Rows(0)("MiddleName")) Then
                tMiddleNameTH.Text = ""
            Else
                tMiddleNameTH.Text = Decode(tb.Rows(0)("MiddleName"))
            End If

            If IsDBNull(tb.Rows(0)("LastName")) Then
                tLastNameTH.Text = ""
            Else
                tLastNameTH.Text = Decode(tb.Rows(0)("LastName"))
            End If

            '//-------------
            If IsDBNull(tb.Rows(0)("FirstNameENG")) Then
                tFirstNameEN.Text = ""
            Else
                tFirstNameEN.Text = Decode(tb.Rows(0)("FirstNameENG"))
            End If

            If IsDBNull(tb.Rows(0)("MiddleNameENG")) Then
                tMiddleNameEN.Text = ""
            Else
                tMiddleNameEN.Text = Decode(tb.Rows(0)("MiddleNameENG"))
            End If

            If IsDBNull(tb.Rows(0)("LastNameENG")) Then
                tLastNameEN.Text = ""
            Else
                tLastNameEN.Text = Decode(tb.Rows(0)("LastNameENG"))
            End If

            If IsDBNull(tb.Rows(0)("Mail")) Then
                tMailBiz.Text = ""
            Else
                tMailBiz.Text = Decode(tb.Rows(0)("Mail"))
            End If

            If IsDBNull(tb.Rows(0)("Phone")) Then
                tPhoneBiz.Text = ""
            Else
                tPhoneBiz.Text = Decode(tb.Rows(0)("Phone"))
            End If

            If IsDBNull(tb.Rows(0)("Extension")) Then
                tExtensionBiz.Text = ""
            Else
                tExtensionBiz.Text = Decode(tb.Rows(0)("Extension"))
            End If

            ' A NULL gender selects Female. A string other than the three handled values leaves
            ' the radio buttons as the designer set them.
            If IsDBNull(tb.Rows(0)("Gender")) Then
                rdFemal.Checked = True
            Else
                Dim GenderSTR As String = tb.Rows(0)("Gender")

                Select Case GenderSTR
                    Case "Male"
                        rdMale.Checked = True
                    Case "Female"
                        rdFemal.Checked = True
                    Case "ThirdGender"
                        rdThirdGender.Checked = True
                End Select
            End If

            ' Because the lists are ordered by ID, index 0 is the row with the lowest ID. Lookup
            ' values are matched by ID through SelectedValue, not by their display text.
            If IsDBNull(tb.Rows(0)("NamePrefix")) Then
                cbbNamePrefix.SelectedIndex = 0
            Else
                cbbNamePrefix.SelectedValue = tb.Rows(0)("NamePrefix")
            End If

            If IsDBNull(tb.Rows(0)("NickName")) Then
                tNickName.Text = ""
            Else
                tNickName.Text = Decode(tb.Rows(0)("NickName"))
            End If

            If IsDBNull(tb.Rows(0)("SSN")) Then
                tIdSSN.Text = ""
            Else
                tIdSSN.Text = Decode(tb.Rows(0)("SSN"))
            End If

            If IsDBNull(tb.Rows(0)("SIN")) Then
                tIdSIN.Text = ""
            Else
                tIdSIN.Text = Decode(tb.Rows(0)("SIN"))
            End If

            If IsDBNull(tb.Rows(0)("OtherID")) Then
                tIdOther.Text = ""
            Else
                tIdOther.Text = Decode(tb.Rows(0)("OtherID"))
            End If

            If IsDBNull(tb.Rows(0)("DrivingID")) Then
                tIdDriving.Text = ""
            Else
                tIdDriving.Text = Decode(tb.Rows(0)("DrivingID"))
            End If

            If IsDBNull(tb.Rows(0)("DrivingExpire")) Then
                dtpDrivingExpire.Text = ""
            Else
                dtpDrivingExpire.Value = tb.Rows(0)("DrivingExpire")
            End If

            If IsDBNull(tb.Rows(0)("IsCarOwner")) Then
                cbIsCarOwner.Checked = False
            Else
                ' The stored flag is converted to Boolean on assignment, so 0 gives unchecked and
                ' any other number gives checked.
                cbIsCarOwner.Checked = tb.Rows(0)("IsCarOwner")
            End If

            If IsDBNull(tb.Rows(0)("IsSmoker")) Then
                cbIsSmoke.Checked = False
            Else
                cbIsSmoke.Checked = tb.Rows(0)("IsSmoker")
            End If

            If IsDBNull(tb.Rows(0)("Crime")) Then
                tCrime.Text = ""
            Else
                tCrime.Text = Decode(tb.Rows(0)("Crime"))
            End If

            If IsDBNull(tb.Rows(0)("IsCrime")) Then
                cbIsCrime.Checked = False
            Else
                ' Changing Checked here raises cbIsCrime_CheckedChanged, which enables or disables
                ' the crime text box to match.
                cbIsCrime.Checked = tb.Rows(0)("IsCrime")
            End If

            ' Unlike the other lists, the employee level is matched by its text and stored as
            ' encoded text rather than as an ID.
            If IsDBNull(tb.Rows(0)("EmpLevel")) Then
                cbbEmpLevel.SelectedIndex = 0
            Else
                cbbEmpLevel.Text = Decode(tb.Rows(0)("EmpLevel"))
            End If

            If IsDBNull(tb.Rows(0)("Nationality")) Then
                cbbNationality.SelectedIndex = 0
            Else
                cbbNationality.SelectedValue = tb.Rows(0)("Nationality")
            End If

            If IsDBNull(tb.Rows(0)("Race")) Then
                cbbRace.SelectedIndex = 0
            Else
                cbbRace.SelectedValue = tb.Rows(0)("Race")
            End If

            If IsDBNull(tb.Rows(0)("Religion")) Then
                cbbReligion.SelectedIndex = 0
            Else
                cbbReligion.SelectedValue = tb.Rows(0)("Religion")
            End If

            If IsDBNull(tb.Rows(0)("bloodGroup")) Then
                tBloodGroup.Text = ""
            Else
                ' Blood group is shown without Decode; the save step stores it with only its
                ' quotes doubled.
                tBloodGroup.Text = tb.Rows(0)("bloodGroup")
            End If

            If IsDBNull(tb.Rows(0)("MaritalStatus")) Then
                cbbMaritalStatus.SelectedIndex = 0
            Else
                cbbMaritalStatus.SelectedValue = tb.Rows(0)("MaritalStatus")
            End If

            If IsDBNull(tb.Rows(0)("BirthDate")) Then
                ' A NULL birth date shows today's date, and saving without editing it then writes
                ' today's date into BirthDate.
                dtpBirthday.Value = Now
            Else
                dtpBirthday.Value = tb.Rows(0)("BirthDate")
            End If

            If IsDBNull(tb.Rows(0)("MilitaryStatus")) Then
                cbbMilitaryStatus.SelectedIndex = 0
            Else
                cbbMilitaryStatus.SelectedValue = tb.Rows(0)("MilitaryStatus")
            End If

            ' With the crime flag unchecked, the detail text is cleared, so the next save writes
            ' an empty Crime value.
            If cbIsCrime.Checked = False Then
                tCrime.Text = ""
            End If
        End If   '//If tb.Rows.Count <> 0 Then

        Dim _ID, _Name As String
        _ID = targetID
        _Name = targetName

        ' The five photo slots share the imageEmp table and differ only by suffix, so targetID
        ' "E01" gives picture IDs "E01_1" through "E01_5". The signature below uses the bare ID in
        ' imageEmpSign. Changes are allowed only above right level 1, which is the same check that
        ' locks the inputs.
        myPic1.picName = _Name
        myPic1.AddLogApp = c_main.Name
        myPic1.AllowChange = (personalRight > 1)
        myPic1.picTable = "imageEmp"
        myPic1.picID = _ID & "_1"
        myPic1.AddLogPicID = _ID
        myPic1.viewPic()

        myPic2.picName = _Name
        myPic2.AddLogApp = c_main.Name
        myPic2.AllowChange = (personalRight > 1)
        myPic2.picTable = "imageEmp"
        myPic2.picID = _ID & "_2"
        myPic2.AddLogPicID = _ID
        myPic2.viewPic()

        myPic3.picName = _Name
        myPic3.AddLogApp = c_main.Name
        myPic3.AllowChange = (personalRight > 1)
        myPic3.picTable = "imageEmp"
        myPic3.picID = _ID & "_3"
        myPic3.AddLogPicID = _ID
        myPic3.viewPic()

        myPic4.picName = _Name
        myPic4.AddLogApp = c_main.Name
        myPic4.AllowChange = (personalRight > 1)
        myPic4.picTable = "imageEmp"
        myPic4.picID = _ID & "_4"
        myPic4.AddLogPicID = _ID
        myPic4.viewPic()

        myPic5.picName = _Name
        myPic5.AddLogApp = c_main.Name
        myPic5.AllowChange = (personalRight > 1)
        myPic5.picTable = "imageEmp"
        myPic5.picID = _ID & "_5"
        myPic5.AddLogPicID = _ID
        myPic5.viewPic()

        mySign.picName = _Name
        mySign.AddLogApp = c_main.Name
        mySign.AllowChange = (personalRight > 1)
        mySign.picTable = "imageEmpSign"
        mySign.picID = _ID
        mySign.AddLogPicID = _ID
        mySign.viewPic()
    End Sub
    ''' <summary>
    ''' Each refresh method binds the ID and Name columns to its list. DisplayMember and ValueMember
    ''' are set before DataSource, and an empty query result skips the binding, so the list keeps
    ''' whatever it held before.
    ''' </summary>
    Public Sub refreshNamePrefix()
        Dim myView As DataTable
        Dim mySql As String
        mySql = "SELECT ID, Name FROM NamePrefix ORDER By ID"
        myView = dbSELECT(mySql)
        If myView.Rows.Count <> 0 Then
            cbbNamePrefix.DisplayMember = "Name"
            cbbNamePrefix.ValueMember = "ID"
            cbbNamePrefix.DataSource = myView
        End If
    End Sub
    Public Sub refreshListNationality()
        Dim myView As DataTable
        Dim mySql As String
        mySql = "SELECT ID, Name FROM Nationality ORDER By ID"
        myView = dbSELECT(mySql)
        If myView.Rows.Count <> 0 Then
            cbbNationality.DisplayMember = "Name"
            cbbNationality.ValueMember = "ID"
            cbbNationality.DataSource = myView
        End If
    End Sub
    Public Sub refreshListRace()
        Dim myView As DataTable
        Dim mySql As String
        mySql = "SELECT ID, Name FROM Race ORDER By ID"
        myView = dbSELECT(mySql)
        If myView.Rows.Count <> 0 Then
            cbbRace.DisplayMember = "Name"
            cbbRace.ValueMember = "ID"
            cbbRace.DataSource = myView
        End If
    End Sub
    Public Sub refreshListMaritalStatus()
        Dim myView As DataTable
        Dim mySql As String
        mySql = "SELECT ID, Name FROM MaritalStatus ORDER By ID"
        myView = dbSELECT(mySql)
        If myView.Rows.Count <> 0 Then
            cbbMaritalStatus.DisplayMember = "Name"
            cbbMaritalStatus.ValueMember = "ID"
            cbbMaritalStatus.DataSource = myView
        End If
    End Sub
    Public Sub refreshListReligion()
        Dim myView As DataTable
        Dim mySql As String
        mySql = "SELECT ID, Name FROM Religion ORDER By ID"
        myView = dbSELECT(mySql)
        If myView.Rows.Count <> 0 Then
            cbbReligion.DisplayMember = "Name"
            cbbReligion.ValueMember = "ID"
            cbbReligion.DataSource = myView
        End If
    End Sub
    Public Sub refreshListMilitaryStatus()
        Dim myView As DataTable
        Dim mySql As String
        mySql = "SELECT ID, Name FROM MilitaryStatus ORDER By ID"
        myView = dbSELECT(mySql)
        If myView.Rows.Count <> 0 Then
            cbbMilitaryStatus.DisplayMember = "Name"
            cbbMilitaryStatus.ValueMember = "ID"
            cbbMilitaryStatus.DataSource = myView
        End If
    End Sub

    ''' <summary>
    ''' The reference dialog is modal, so the list is reloaded only after it closes and then shows
    ''' any entries added or changed there.
    ''' </summary>
    Private Sub bMoreNamePrefix_Click(sender As Object, e As EventArgs) Handles bMoreNamePrefix.Click
        Dim frmRef As New Ref_PIM_NamePrefix
        frmRef.StartPosition = FormStartPosition.CenterParent
        frmRef.ShowDialog()

        refreshNamePrefix()
    End Sub
    Private Sub bMoreNationality_Click(sender As Object, e As EventArgs) Handles bMoreNationality.Click
        Dim frmRef As New Ref_PIM_Nationality
        frmRef.StartPosition = FormStartPosition.CenterParent
        frmRef.ShowDialog()

        refreshListNationality()
    End Sub

    Private Sub bMoreRace_Click(sender As Object, e As EventArgs) Handles bMoreRace.Click
        Dim frmRef As New Ref_PIM_Race
        frmRef.StartPosition = FormStartPosition.CenterParent
        frmRef.ShowDialog()

        refreshListRace()
    End Sub
    Private Sub bMoreMaritalStatus_Click(sender As Object, e As EventArgs) Handles bMoreMaritalStatus.Click
        Dim frmRef As New Ref_PIM_MaritalStatus
        frmRef.StartPosition = FormStartPosition.CenterParent
        frmRef.ShowDialog()

        refreshListMaritalStatus()
    End Sub
    Private Sub bMoreMilitaryStatus_Click(sender As Object, e As EventArgs) Handles bMoreMilitaryStatus.Click
        Dim frmRef As New Ref_PIM_MilitaryStatus
        frmRef.StartPosition = FormStartPosition.CenterParent
        frmRef.ShowDialog()

        refreshListMilitaryStatus()
    End Sub
    Private Sub bMoreReligion_Click(sender As Object, e As EventArgs) Handles bMoreReligion.Click
        Dim frmRef As New Ref_PIM_Religion
        frmRef.StartPosition = FormStartPosition.CenterParent
        frmRef.ShowDialog()

        refreshListReligion()
    End Sub

    Private Sub tsbSAVE_Click(sender As Object, e As EventArgs) Handles tsbSAVE.Click
        ' The Thai first name is the only required field; every other box may be saved empty.
        If tFirstNameTH.Text = "" Then
            showMessage("ต้องใส่ [ชื่อไทย] !", "Require [Name-Thai] !", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If MsgBox("Save ?", MsgBoxStyle.OkCancel, "") <> MsgBoxResult.Ok Then
            Exit Sub
        End If

        ' If no gender radio button is checked, an empty string is written.
        Dim GenderSTR As String = ""
        If rdMale.Checked = True Then GenderSTR = "Male"
        If rdFemal.Checked = True Then GenderSTR = "Female"
        If rdThirdGender.Checked = True Then GenderSTR = "ThirdGender"

        ' The UPDATE is built as one string; each text field goes through Encode, and blood group
        ' and prefix name get their quotes doubled.
        mSql = "UPDATE HrEmp SET Gender='" & GenderSTR & "',"
        mSql &= "EmpID='" & Encode(tEmpID.Text) & "',"
        ' Lookup IDs are inserted without quotes, so a SelectedValue of 3 produces NamePrefix=3.
        ' The displayed prefix text is also stored in NamePrefixName next to its ID.
        mSql &= "NamePrefix=" & cbbNamePrefix.SelectedValue & ","
        mSql &= "NamePrefixName='" & Replace(cbbNamePrefix.Text, "'", "''") & "',"
        mSql &= "NickName='" & Encode(tNickName.Text) & "',"
        mSql &= "SSN='" & Encode(tIdSSN.Text) & "',"
        mSql &= "SIN='" & Encode(tIdSIN.Text) & "',"
        mSql &= "OtherID='" & Encode(tIdOther.Text) & "',"
        mSql &= "DrivingID='" & Encode(tIdDriving.Text) & "',"
        ' Only the date part is kept. The invariant culture keeps the year in the Gregorian calendar.
        mSql &= "DrivingExpire='" & dtpDrivingExpire.Value.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "',"
        ' Convert.ToInt32 turns the check state into 1 for checked and 0 for unchecked.
        mSql &= "IsCarOwner=" & Convert.ToInt32(cbIsCarOwner.Checked) & ","
        mSql &= "IsSmoker=" & Convert.ToInt32(cbIsSmoke.Checked) & ","
        mSql &= "IsCrime=" & Convert.ToInt32(cbIsCrime.Checked) & ","
        mSql &= "Crime='" & Encode(tCrime.Text) & "',"
        mSql &= "EmpLevel='" & Encode(cbbEmpLevel.Text) & "',"
        mSql &= "Nationality=" & cbbNationality.SelectedValue & ","
        mSql &= "Race=" & cbbRace.SelectedValue & ","
        mSql &= "Religion=" & cbbReligion.SelectedValue & ","
        mSql &= "bloodGroup='" & Replace(tBloodGroup.Text, "'", "''") & "',"
        mSql &= "MaritalStatus=" & cbbMaritalStatus.SelectedValue & ","
        ' Same fixed yyyy-MM-dd invariant format as the driving expiry date, so the stored value
        ' does not depend on the user's culture.
        mSql &= "BirthDate='" & dtpBirthday.Value.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "',"
        mSql &= "MilitaryStatus=" & cbbMilitaryStatus.SelectedValue & ","

        ' The combined name column holds the Thai first and last names joined by one space and
        ' leaves out the middle name; first "A" and last "B" are encoded as "A B".
        mSql &= "name='" & Encode(tFirstNameTH.Text & " " & tLastNameTH.Text) & "',"
        mSql &= "FirstName='" & Encode(tFirstNameTH.Text) & "',"
        mSql &= "MiddleName='" & Encode(tMiddleNameTH.Text) & "',"
        mSql &= "LastName='" & Encode(tLastNameTH.Text) & "',"
        '//-----
        mSql &= "FirstNameENG='" & Encode(tFirstNameEN.Text) & "',"
        mSql &= "MiddleNameENG='" & Encode(tMiddleNameEN.Text) & "',"
        mSql &= "LastNameENG='" & Encode(tLastNameEN.Text) & "',"

        mSql &= "Mail='" & Encode(tMailBiz.Text) & "',"
        mSql &= "Phone='" & Encode(tPhoneBiz.Text) & "',"
        ' The last assignment has no trailing comma, since the WHERE clause follows directly.
        mSql &= "Extension='" & Encode(tExtensionBiz.Text) & "'"
        mSql &= " WHERE ID = '" & Replace(targetID, "'", "''") & "'"
        Call dbSAVE(mSql)

        ' The log entry runs only after dbSAVE returns. It records the employee code and the
        ' English name, even when the validation above checked only the Thai name.
        Call addLog(c_main.Name, targetID, "Modify employee info - Personal [" & tEmpID.Text & " : " & tFirstNameEN.Text & " " & tLastNameEN.Text & "]")
        showMessage("บันทึกเรียบร้อย", "Save completed", MsgBoxStyle.Information)
    End Sub
    Private Sub cbIsCrime_CheckedChanged(sender As Object, e As EventArgs) Handles cbIsCrime.CheckedChanged
        ' The crime detail box can be edited only while the crime flag is checked.
        tCrime.Enabled = cbIsCrime.Checked
    End Sub

End Class
