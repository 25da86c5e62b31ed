' Shows one employee's identity details, photo and attached files, all keyed by targetID. On load
' the form first localizes its panel controls and applies the user's right level. It then fills
' the name and remark boxes from the HrEmp row whose ID matches targetID. Finally it hands
' targetID to the picture viewer and the attachment list, so each loads its own records.
Imports System.Globalization
Imports System.Resources
Imports fn

Public Class file_attach
    ''' <summary>
    ''' Employee key that the caller must set before the form loads. An empty or unmatched value
    ''' leaves the text boxes unfilled and points the photo and attachment controls at records with
    ''' that key.
    ''' </summary>
    Public targetID As String = ""
    Dim colWorkExpCompany As Integer = 0
    Dim colWorkExpPosition As Integer = 1
    Dim colWorkExpStart As Integer = 2
    Dim colWorkExpEnd As Integer = 3
    Dim colWorkExpSalary As Integer = 4
    Dim colWorkExpEmpID As Integer = 5
    Dim dtWorkExp As DataTable

    Private Sub file_attach_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Multi Language
        If Not draroBex.currentLanguage = "en" Then
            Me.Text = "ระบบข้อมูลบุคคล : ไฟล์แนบต่างๆ"
            Dim resources As System.ComponentModel.ComponentResourceManager
            resources = New System.ComponentModel.ComponentResourceManager(Me.GetType())
            For Each c As Control In panel1.Controls
                resources.ApplyResources(c, c.Name, New CultureInfo(draroBex.currentLanguage))
            Next
        End If
        '*********************************************************
        '*    SET USER RIGHT
        '*********************************************************
        If draroBex.GetRight_PIM("Info_FileAttach") <= 1 Then
            ' Right level 0 or 1 locks the attachment list; the name boxes are already read-only
            ' from the designer.
            myAttachFile.setReadOnly()
            tEmpID.ReadOnly = True
            tFirstNameTH.ReadOnly = True
            tMiddleNameTH.ReadOnly = True
            tLastNameTH.ReadOnly = True
            tFirstNameEN.ReadOnly = True
            tMiddleNameEN.ReadOnly = True
            tLastNameEN.ReadOnly = True
        End If
        '*********************************************************
        Dim dt As DataTable = draroBex.dbSELECT("SELECT * FROM HrEmp WHERE ID = '" & Replace(targetID, "'", "''") & "'")
        ' Only the first matching row is read; with no row, every box keeps its designer text.
        If dt.Rows.Count <> 0 Then
            ' A null column shows as empty text; any other value is passed through draroBex.Decode
            ' first.
            If IsDBNull(dt.Rows(0).Item("EmpID")) Then
                tEmpID.Text = ""
            Else
                tEmpID.Text = draroBex.Decode(dt.Rows(0).Item("EmpID"))
            End If
            If IsDBNull(dt.Rows(0).Item("FirstName")) Then
                tFirstNameTH.Text = ""
            Else
                tFirstNameTH.Text = draroBex.Decode(dt.Rows(0).Item("FirstName"))
            End If
            If IsDBNull(dt.Rows(0).Item("MiddleName")) Then
                tMiddleNameTH.Text = ""
            Else
                tMiddleNameTH.Text = draroBex.Decode(dt.Rows(0).Item("MiddleName"))
            End If

            If IsDBNull(dt.Rows(0).Item("LastName")) Then
                tLastNameTH.Text = ""
            Else
                tLastNameTH.Text = draroBex.Decode(dt.Rows(0).Item("LastName"))
            End If

            If IsDBNull(dt.Rows(0).Item("FirstNameENG")) Then
                tFirstNameEN.Text = ""
            Else
                tFirstNameEN.Text = draroBex.Decode(dt.Rows(0).Item("FirstNameENG"))
            End If
            If IsDBNull(dt.Rows(0).Item("MiddleNameENG")) Then
                tMiddleNameEN.Text = ""
            Else
                tMiddleNameEN.Text = draroBex.Decode(dt.Rows(0).Item("MiddleNameENG"))
            End If
            If IsDBNull(dt.Rows(0).Item("LastNameENG")) Then
                tLastNameEN.Text = ""
            Else
                tLastNameEN.Text = draroBex.Decode(dt.Rows(0).Item("LastNameENG"))
            End If
            If IsDBNull(dt.Rows(0).Item("Remark")) Then
                tRemark.Text = ""
            Else
                tRemark.Text = draroBex.Decode(dt.Rows(0).Item("Remark"))
            End If
        End If

        ' The photo viewer is configured and barred from changes before viewPic displays it.
        myPic1.AddLogApp = Me.Name
        myPic1.AllowChange = False
        myPic1.picTable = "imageEmp"
        ' The photo key is targetID with "_1" appended, so an ID of E01 looks up E01_1 in
        ' imageEmp, while AddLogPicID keeps the bare ID.
        myPic1.picID = targetID & "_1"
        myPic1.AddLogPicID = targetID
        myPic1.viewPic()

        ' All properties must be set before listAttchFile, which lists the attachEmp records for
        ' attachID; AddLogApp here takes c_main's name, unlike the picture control, which takes
        ' this form's name.
        myAttachFile.AddLogApp = c_main.Name
        myAttachFile.attachID = targetID
        myAttachFile.attachTable = "attachEmp"
        myAttachFile.listAttchFile()
    End Sub


End Class
