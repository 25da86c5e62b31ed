Imports System.Reflection
Imports emp

''' <summary>The employee jobs, each run from c_main as emp's start opens it, then the rules they rest on.</summary>
Public Class EmpTests

    Private hub As c_main
    ''' <summary>The texts of the message boxes that the windows worked by use() showed.</summary>
    Private msgs As New List(Of String)

    ''' <summary>A fresh database, emp's own start and sign-in, and the employee main form.</summary>
    Private Sub start()
        FreshStart()
        Using init As New _0_Init
            init.Show()
        End Using
        Assert.True(signIn("admin", "admin"))
        hub = New c_main
        hub.Show()
    End Sub

    ''' <summary>Clicks the main form's menu entry; answers work the windows it opens, in order.</summary>
    Private Sub menu(text As String, ParamArray answers() As Object)
        Using d As New Dialogs(answers)
            hub.ToolStrip1.Items.OfType(Of ToolStripDropDownButton)().SelectMany(Function(b) b.DropDownItems.Cast(Of ToolStripItem)()).First(Function(i) i.Text = text).PerformClick()
            msgs.AddRange(d.Messages)
        End Using
    End Sub

    ''' <summary>
    ''' An answer that works the window as a T: body runs while a Dialogs of its own answers the
    ''' windows body opens (the windows open already, this one too, are left open: None), then
    ''' the window is closed.
    ''' </summary>
    Private Function use(Of T As Form)(body As Action(Of T), ParamArray answers() As Object) As Action(Of Form)
        Return Sub(w)
                   Dim open As Integer = Application.OpenForms.Cast(Of Form)().Count(Function(f) f.Modal AndAlso f.Visible)
                   Using d As New Dialogs(Enumerable.Repeat(CObj(DialogResult.None), open).Concat(answers).ToArray())
                       body(CType(w, T))
                       msgs.AddRange(d.Messages)
                   End Using
                   w.Close()
               End Sub
    End Function

    ''' <summary>An employee made through New employee, with the code personal would give; the main form selects it.</summary>
    Private Function addEmp(th As String, en As String, code As String) As String
        menu("New employee", use(Of Ask_NewEmp)(Sub(a)
                                                    a.tFirstNameTH.Text = th.Split(" "c)(0)
                                                    a.tLastNameTH.Text = th.Split(" "c)(1)
                                                    a.tFirstNameEN.Text = en.Split(" "c)(0)
                                                    a.tLastNameEN.Text = en.Split(" "c)(1)
                                                    a.bSubmit.PerformClick()
                                                End Sub))
        dbSAVE("UPDATE HrEmp SET EmpID=@p0 WHERE ID=@p1", Encode(code), hub.id)
        Return hub.id
    End Function

    Private Function shownIds() As String()
        Return hub.gEmp.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("ID").Value.ToString).ToArray()
    End Function

    Private Function one(sql As String, ParamArray values() As Object) As DataRow
        Return dbSELECT(sql, values).Rows.Cast(Of DataRow)().Single()
    End Function

    ''' <summary>Answers a picker by taking the row whose name holds text.</summary>
    Private Function pick(text As String) As Action(Of Form)
        Return Sub(w)
                   Dim p As select_list = CType(w, select_list)
                   p.tFilter.Text = text
                   p.OK_Button.PerformClick()
               End Sub
    End Function

    Private Function tempFile(name As String) As String
        Dim f As String = Path.Combine(Path.GetTempPath(), name)
        Using b As New Bitmap(8, 8)
            b.Save(f)
        End Using
        Return f
    End Function

    <Fact>
    Public Sub EmpStartSignsInThenOpensTheEmployeeMainForm()
        FreshStart()
        Dim init As New _0_Init
        init.Show()
        Using d As New Dialogs(DialogResult.OK, use(Of c_main)(Sub(f) f.bLoanAdd.PerformClick()))
            init.tUsr.Text = "admin"
            init.tPwd.Text = "wrong"
            init.bLogin.PerformClick()
            init.tPwd.Text = "admin"
            init.bLogin.PerformClick()
            Assert.Equal("ชื่อหรือรหัสผ่านไม่ถูกต้อง !", d.Messages.Single())
        End Using
        Assert.Equal("Require [Employee], [Loan scheme] and [Amount] !", msgs.Single())
        Assert.Equal("Administrator", userNameFULL)
    End Sub

    <Fact>
    Public Sub NewEmployeesNeedTheirFourNamesAndAreStoredEncoded()
        start()
        menu("New employee", use(Of Ask_NewEmp)(Sub(a)
                                                    a.tFirstNameEN.Text = "Somchai"
                                                    a.tLastNameEN.Text = "Jaidee"
                                                    a.tFirstNameTH.Text = "สมชาย"
                                                    a.bSubmit.PerformClick()
                                                End Sub))
        Assert.Equal("Require [Last Name - Thai] !", msgs.Single())
        Assert.Empty(shownIds())
        Dim a1 As String = addEmp("สมชาย ใจดี", "Somchai Jaidee", "E001")
        Dim a2 As String = addEmp("สมศรี รักดี", "Somsri Rakdee", "E002")
        Assert.Equal(2, shownIds().Length)
        Assert.Equal(a2, hub.id)
        Dim r As DataRow = one("SELECT * FROM HrEmp WHERE ID=@p0", a2)
        Assert.Equal(Encode("สมศรี รักดี"), r("name"))
        Assert.Equal({"สมศรี", "รักดี", "Somsri", "Rakdee", "1"}, {Decode(r("FirstName")), Decode(r("LastName")), Decode(r("FirstNameENG")), Decode(r("LastNameENG")), r("isActive").ToString})
    End Sub

    <Fact>
    Public Sub FilterMatchesTheDecodedNamesDepartmentAndLevel()
        start()
        Dim a1 As String = addEmp("สมชาย ใจดี", "Somchai Jaidee", "E001")
        Dim a2 As String = addEmp("สมศรี รักดี", "Somsri Rakdee", "E002")
        ' As the forms store them: encoded (a1 has no level: the first one).
        dbSAVE("UPDATE HrEmp SET departmentName=@p0, EmpLevel=@p1 WHERE ID=@p2", Encode("Sales"), Encode("Level 5"), a2)
        menu("Filter", use(Of Ask_Filter_Emp)(Sub(f)
                                                  f.tName.Text = "SOMCHAI"
                                                  f.bFilter.PerformClick()
                                              End Sub))
        Assert.Equal({a1}, shownIds())
        menu("Filter", use(Of Ask_Filter_Emp)(Sub(f)
                                                  f.tDeptName.Text = "sal"
                                                  f.cbbEmpLevel_From.SelectedIndex = 2
                                                  f.bFilter.PerformClick()
                                              End Sub))
        Assert.Equal({a2}, shownIds())
        menu("Filter", use(Of Ask_Filter_Emp)(Sub(f)
                                                  f.cbbEmpLevel_To.SelectedIndex = 3
                                                  f.bFilter.PerformClick()
                                              End Sub))
        Assert.Equal({a1}, shownIds())
    End Sub

    <Fact>
    Public Sub PersonalDataIsSavedEncodedWithItsPictures()
        start()
        Dim id As String = addEmp("สมชาย ใจดี", "Somchai Jaidee", "E001")
        Dim pic As String = tempFile("emp.png")
        menu("Personal data", use(Of personal)(Sub(p)
                                                   p.tEmpID.Text = "A-17"
                                                   p.tNickName.Text = "Chai"
                                                   ' A double-click on a picture asks for the file.
                                                   GetType(Control).GetMethod("OnMouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(p.myPic2.PictureBox1, {New MouseEventArgs(MouseButtons.Left, 2, 1, 1, 0)})
                                                   p.tsbSAVE.PerformClick()
                                               End Sub, New Action(Of Form)(Sub(d) FillFileDialog(d, pic))))
        Dim r As DataRow = one("SELECT * FROM HrEmp WHERE ID=@p0", id)
        Assert.Equal({"A-17", "Chai"}, {Decode(r("EmpID")), Decode(r("NickName"))})
        Assert.Equal("emp.png", one("SELECT Name FROM imageEmp WHERE ID=@p0", id & "_2")(0))
        Assert.Equal("A-17", hub.emp("Code"))
        Assert.Equal({"Save completed"}, msgs.Skip(1))
    End Sub

    <Fact>
    Public Sub EmergencyContactsNeedARelationWhichThenCannotBeDeleted()
        start()
        Dim id As String = addEmp("สมชาย ใจดี", "Somchai Jaidee", "E001")
        menu("Emergency contacts", use(Of contact_emerg)(Sub(c)
                                                             c.tEmergencyName.Text = "Malee"
                                                             c.bAddEContact.PerformClick()
                                                             c.bMoreRelationEmergency.PerformClick()
                                                             c.tEmergencyName.Text = "Malee"
                                                             c.tEmergencyMobile.Text = "0812345678"
                                                             c.bAddEContact.PerformClick()
                                                         End Sub, DialogResult.OK, use(Of Ref_PIM_Relation)(Sub(r)
                                                                                                                 r.tRelation.Text = "Mother"
                                                                                                                 r.bAdd.PerformClick()
                                                                                                             End Sub)))
        Assert.Contains("Require [Relation] !", msgs)
        Dim row As DataRow = one("SELECT * FROM EmergencyContactPerEmp WHERE EmpID=@p0", id)
        Assert.Equal({"Malee", "0812345678"}, {Decode(row("EContactName")), Decode(row("Mobile"))})
        menu("Relations", use(Of Ref_PIM_Relation)(Sub(r) r.bRemove.PerformClick()))
        Assert.Equal("Can't delete ! Employee [E001 : สมชาย ใจดี- Emergency Contact] refer to it.", msgs.Last())
        Assert.Equal(1, dbSELECT("SELECT * FROM Relation").Rows.Count)
    End Sub

    <Fact>
    Public Sub EducationNeedsInstituteAndLevelAndIsStoredEncoded()
        start()
        Dim id As String = addEmp("สมชาย ใจดี", "Somchai Jaidee", "E001")
        menu("Education", use(Of edu)(Sub(e)
                                          e.tEduInstitute.Text = "Chulalongkorn"
                                          e.bAddEdu.PerformClick()
                                          e.tEduLevel.Text = "Bachelor"
                                          e.tEduGPA.Text = "3.25"
                                          e.bAddEdu.PerformClick()
                                      End Sub))
        Assert.Equal("Require [Level] !", msgs(0))
        Dim r As DataRow = one("SELECT * FROM EduPerEmp WHERE EmpID=@p0", id)
        Assert.Equal({"Chulalongkorn", "Bachelor", "3.25"}, {Decode(r("Institute")), Decode(r("Level")), Decode(r("GPA"))})
    End Sub

    <Fact>
    Public Sub WorkExperienceNeedsCompanyAndPosition()
        start()
        Dim id As String = addEmp("สมชาย ใจดี", "Somchai Jaidee", "E001")
        menu("Work experience", use(Of work_exp)(Sub(w)
                                                     w.tWorkExpCompany.Text = "Siam Steel"
                                                     w.bAddWorkExp.PerformClick()
                                                     w.tWorkExpPosition.Text = "Welder"
                                                     w.tWorkExpSalary.Text = "15000"
                                                     w.bAddWorkExp.PerformClick()
                                                 End Sub))
        Assert.Equal("Require [Position] !", msgs(0))
        Dim r As DataRow = one("SELECT * FROM WorkExpPerEmp WHERE EmpID=@p0", id)
        Assert.Equal({"Siam Steel", "Welder", "15000"}, {Decode(r("Company")), Decode(r("Position")), Decode(r("Salary"))})
    End Sub

    <Fact>
    Public Sub LicencesNeedANumberAndAreRemovedByIt()
        start()
        Dim id As String = addEmp("สมชาย ใจดี", "Somchai Jaidee", "E001")
        menu("Licences", use(Of license)(Sub(l)
                                             l.tLicenseName.Text = "Forklift"
                                             l.bAddLicense.PerformClick()
                                             l.tLicenseID.Text = "FL-001"
                                             l.bAddLicense.PerformClick()
                                         End Sub))
        Assert.Equal("Require [License Number] !", msgs(0))
        Assert.Equal("FL-001", Decode(one("SELECT ID FROM LicensePerEmp WHERE EmpID=@p0", id)(0)))
    End Sub

    <Fact>
    Public Sub AttachmentsAreStoredEncryptedUnderTheEmployee()
        start()
        Dim id As String = addEmp("สมชาย ใจดี", "Somchai Jaidee", "E001")
        Dim doc As String = tempFile("cv.png")
        menu("Attachments", use(Of file_attach)(Sub(f) f.myAttachFile.bAdd.PerformClick(), New Action(Of Form)(Sub(d) FillFileDialog(d, doc))))
        Dim r As DataRow = one("SELECT * FROM attachEmp WHERE ID=@p0", id)
        Assert.Equal("cv.png", r("Name"))
        Assert.NotEqual(File.ReadAllBytes(doc), CType(r("fData"), Byte()))
    End Sub

    <Fact>
    Public Sub ReportingLinesLinkOtherEmployeesOnly()
        start()
        Dim boss As String = addEmp("สมศรี รักดี", "Somsri Rakdee", "E002")
        Dim id As String = addEmp("สมชาย ใจดี", "Somchai Jaidee", "E001")
        menu("Reporting lines", use(Of report_to)(Sub(r)
                                                      r.cbbChairman.SelectedValue = id
                                                      r.bAddChairman.PerformClick()
                                                      r.cbbChairman.SelectedValue = boss
                                                      r.bAddChairman.PerformClick()
                                                  End Sub))
        Assert.Equal("Not allow to add yourselve !", msgs(0))
        Assert.Equal(boss, one("SELECT ChairmanID FROM ChairManPerEmp WHERE EmpID=@p0", id)(0))
    End Sub

    <Fact>
    Public Sub HealthRecordsAreListedForTheEmployee()
        start()
        Dim id As String = addEmp("สมชาย ใจดี", "Somchai Jaidee", "E001")
        Dim rows As Integer = 0
        menu("Health", use(Of health)(Sub(h)
                                          h.tsbAdd.PerformClick()
                                          rows = h.DataGridView1.RowCount
                                      End Sub, use(Of health_detail)(Sub(d)
                                                                         d.bMoreEmp.PerformClick()
                                                                         d.tSubject.Text = "Flu"
                                                                         d.tsbSAVE.PerformClick()
                                                                     End Sub, pick("สมชาย"))))
        Assert.Equal(1, rows)
        Assert.Equal({id, "Flu"}, one("SELECT id_emp, subject FROM c_health").ItemArray)
    End Sub

    <Fact>
    Public Sub RewardsAreListedForTheEmployee()
        start()
        Dim id As String = addEmp("สมชาย ใจดี", "Somchai Jaidee", "E001")
        Dim rows As Integer = 0
        menu("Rewards", use(Of reward)(Sub(h)
                                           h.tsbAdd.PerformClick()
                                           rows = h.DataGridView1.RowCount
                                       End Sub, use(Of reward_detail)(Sub(d)
                                                                          d.tSubject.Text = "Best worker"
                                                                          d.tsbSAVE.PerformClick()
                                                                      End Sub)))
        Assert.Equal(1, rows)
        Assert.Equal({id, "สมชาย ใจดี", "Best worker"}, one("SELECT id_emp, name_emp, subject FROM c_reward").ItemArray)
    End Sub
End Class
