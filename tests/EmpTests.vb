Imports System.Reflection
Imports emp

''' <summary>The employee jobs, each run from c_main as emp's start opens it, then the rules they rest on.</summary>
Public Class EmpTests

    ''' <summary>
    ''' This is the main form the current test drives. start sets it, and menu, addEmp and shownIds
    ''' all read it.
    ''' </summary>
    Private hub As c_main
    ''' <summary>The texts of the message boxes that the windows worked by use() showed.</summary>
    Private msgs As New List(Of String)

    ''' <summary>A fresh database, emp's own start and sign-in, and the employee main form.</summary>
    Private Sub start()
        FreshStart()
        ' The start form is shown so its start-up runs, then disposed by the Using before the
        ' sign-in.
        Using init As New _0_Init
            init.Show()
        End Using
        ' The sign-in must succeed with the admin account; if not, the test stops here before any
        ' form opens.
        Assert.True(signIn("admin", "admin"))
        hub = New c_main
        hub.Show()
    End Sub

    ''' <summary>Clicks the main form's menu entry; answers work the windows it opens, in order.</summary>
    Private Sub menu(text As String, ParamArray answers() As Object)
        ' The answers are handed to Dialogs, which works the windows the menu click opens, in the
        ' order they open.
        Using d As New Dialogs(answers)
            ' Only the direct items of ToolStrip1's drop-down buttons are searched, by exact text.
            ' First throws if no item matches, so a renamed entry fails the test at this call.
            hub.ToolStrip1.Items.OfType(Of ToolStripDropDownButton)().SelectMany(Function(b) b.DropDownItems.Cast(Of ToolStripItem)()).First(Function(i) i.Text = text).PerformClick()
            ' Message boxes raised outside any use answer land here. Those inside a use are
            ' gathered by that answer's own Dialogs.
            msgs.AddRange(d.Messages)
        End Using
    End Sub

    ''' <summary>
    ''' An answer that works the window as a T: body runs while a Dialogs of its own answers the
    ''' windows body opens, then the window is closed.
    ''' </summary>
    Private Function use(Of T As Form)(body As Action(Of T), ParamArray answers() As Object) As Action(Of Form)
        Return Sub(w)
                   ' This nested Dialogs answers the windows opened by body, so each level of the
                   ' form tree has its own answer list.
                   Using d As New Dialogs(answers)
                       body(CType(w, T))
                       msgs.AddRange(d.Messages)
                   End Using
                   ' Closing after body returns control to the window that opened this one.
                   w.Close()
               End Sub
    End Function

    ''' <summary>An employee made through New employee, with the code personal would give; the main form selects it.</summary>
    Private Function addEmp(th As String, en As String, code As String) As String
        ' Each name is split on a space and only the first two parts are used. A name without a
        ' space throws, and a third part is dropped.
        menu("New employee", use(Of Ask_NewEmp)(Sub(a)
                                                    a.tFirstNameTH.Text = th.Split(" "c)(0)
                                                    a.tLastNameTH.Text = th.Split(" "c)(1)
                                                    a.tFirstNameEN.Text = en.Split(" "c)(0)
                                                    a.tLastNameEN.Text = en.Split(" "c)(1)
                                                    a.bSubmit.PerformClick()
                                                End Sub))
        ' The code is overwritten, encoded, on the employee the main form selected after the
        ' submit. hub.id must still point at the new row here.
        dbSAVE("UPDATE HrEmp SET EmpID=@p0 WHERE ID=@p1", Encode(code), hub.id)
        ' Refreshing makes the grid and hub.emp show the new code, which later tests read.
        hub.refreshList()
        Return hub.id
    End Function

    Private Function shownIds() As String()
        ' Each grid row's ID cell is read. An empty grid gives an empty array, which the
        ' required-name test asserts.
        Return hub.gEmp.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("ID").Value.ToString).ToArray()
    End Function

    Private Function one(sql As String, ParamArray values() As Object) As DataRow
        ' Single throws unless exactly one row comes back, so every use of one also checks that
        ' the query found a single row.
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
        ' An 8 by 8 bitmap is written to the temp folder, so the file dialogs receive a real
        ' image. An earlier file of the same name is replaced.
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
        ' Two answers are queued: OK closes the wrong-password box, then the main form that opens
        ' after the good sign-in is worked. Its empty loan add raises the requirement message,
        ' which ends up in msgs.
        Using d As New Dialogs(DialogResult.OK, use(Of c_main)(Sub(f) f.bLoanAdd.PerformClick()))
            init.tUsr.Text = "admin"
            init.tPwd.Text = "wrong"
            init.bLogin.PerformClick()
            init.tPwd.Text = "admin"
            init.bLogin.PerformClick()
            ' Only the wrong-password box went to this outer Dialogs. The loan message was caught
            ' by use's inner one.
            Assert.Equal("ชื่อหรือรหัสผ่านไม่ถูกต้อง !", d.Messages.Single())
        End Using
        Assert.Equal("Require [Employee], [Loan scheme] and [Amount] !", msgs.Single())
        ' Signing in as admin sets the full user name that the rest of emp reads.
        Assert.Equal("Administrator", userNameFULL)
    End Sub

    <Fact>
    Public Sub ANewEmployeeEntersAPayrollPeriod()
        start()
        addEmp("สมชาย ใจดี", "Somchai Jaidee", "E001")
        ' A shift row is written before the payroll period is added, in the form payroll expects
        ' to find one.
        dbSAVE("INSERT INTO c_shift(id, name, isDaily, hrs_day) VALUES('S1', 'Day', 0, 8)")
        addPayroll("P1", "E001")
        ' The payroll row holds the employee code that addEmp wrote, in its encoded form.
        Assert.Equal(Encode("E001"), one("SELECT id_empcorp FROM c_payroll WHERE id_period='P1'")(0))
    End Sub

    <Fact>
    Public Sub NewEmployeesNeedTheirFourNamesAndAreStoredEncoded()
        start()
        ' The Thai last name is left out, so the submit is refused and no employee is created.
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
        ' After two adds, the main form's selection is the last one added.
        Assert.Equal(a2, hub.id)
        Dim r As DataRow = one("SELECT * FROM HrEmp WHERE ID=@p0", a2)
        Assert.Equal(Encode("สมศรี รักดี"), r("name"))
        ' All four names are stored encoded, and the new employee is active ("1").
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
                                                  ' Upper-case "SOMCHAI" matches the stored English
                                                  ' first name "Somchai", so the name filter ignores
                                                  ' case and reads the decoded names.
                                                  f.tName.Text = "SOMCHAI"
                                                  f.bFilter.PerformClick()
                                              End Sub))
        Assert.Equal({a1}, shownIds())
        menu("Filter", use(Of Ask_Filter_Emp)(Sub(f)
                                                  f.tDeptName.Text = "sal"
                                                  ' "sal" matches the department "Sales". Together
                                                  ' with the lower level bound this leaves only a2.
                                                  f.cbbEmpLevel_From.SelectedIndex = 2
                                                  f.bFilter.PerformClick()
                                              End Sub))
        Assert.Equal({a2}, shownIds())
        menu("Filter", use(Of Ask_Filter_Emp)(Sub(f)
                                                  ' Only the upper level bound is set in this run. a1,
                                                  ' with no level, passes and a2, at Level 5, does
                                                  ' not.
                                                  f.cbbEmpLevel_To.SelectedIndex = 3
                                                  f.bFilter.PerformClick()
                                              End Sub))
        Assert.Equal({a1}, shownIds())
    End Sub

    <Fact>
    Public Sub PersonalDataIsSavedEncodedWithItsPictures()
        start()
        Dim id As String = addEmp("สมชาย ใจดี", "Somchai Jaidee", "E001")
        ' The picture file is created before the form opens; the file dialog answer returns its
        ' path.
        Dim pic As String = tempFile("emp.png")
        menu("Personal data", use(Of personal)(Sub(p)
                                                   p.tEmpID.Text = "A-17"
                                                   p.tNickName.Text = "Chai"
                                                   p.dtpDrivingExpire.Value = New Date(2030, 12, 31) : p.dtpBirthday.Value = New Date(1990, 5, 17)
                                                   ' Combo index 2 is asserted below as stored Religion
                                                   ' 3.
                                                   p.cbbReligion.SelectedIndex = 2 : p.tBloodGroup.Text = "O"
                                                   ' A double-click on a picture asks for the file.
                                                   GetType(Control).GetMethod("OnMouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(p.myPic2.PictureBox1, {New MouseEventArgs(MouseButtons.Left, 2, 1, 1, 0)})
                                                   p.tsbSAVE.PerformClick()
                                               End Sub, New Action(Of Form)(Sub(d) FillFileDialog(d, pic))))
        ' Reopened and saved again, the form keeps what it loads back.
        menu("Personal data", use(Of personal)(Sub(p) p.tsbSAVE.PerformClick()))
        Dim r As DataRow = one("SELECT * FROM HrEmp WHERE ID=@p0", id)
        Assert.Equal({"A-17", "Chai", "2030-12-31", "1990-05-17", "3", "O"}, {Decode(r("EmpID")), Decode(r("NickName")), Format(r("DrivingExpire"), mySqlDate), Format(r("BirthDate"), mySqlDate), r("Religion").ToString, r("bloodGroup").ToString})
        ' The picture from myPic2 is stored under the employee's ID with the suffix "_2", under
        ' the picked file's name.
        Assert.Equal("emp.png", one("SELECT Name FROM imageEmp WHERE ID=@p0", id & "_2")(0))
        ' The main form now shows the new code, so it was refreshed after the save.
        Assert.Equal("A-17", hub.emp("Code"))
        ' The first message is left out. The three after it are checked in order: the first save
        ' completing, then the second save asking and completing.
        Assert.Equal({"Save completed", "Save ?", "Save completed"}, msgs.Skip(1))
    End Sub

    <Fact>
    Public Sub PersonalDataSavedUnderTheThaiCultureKeepsGregorianDates()
        start()
        Dim id As String = addEmp("สมชาย ใจดี", "Somchai Jaidee", "E001")
        ' The thread's culture is saved first so the Finally can restore it.
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' th-TH formats dates with the Thai Buddhist calendar by default, so a date written
        ' through culture-dependent text would carry a different year number.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("th-TH")
        Try
            menu("Personal data", use(Of personal)(Sub(p)
                                                       p.dtpBirthday.Value = New Date(1990, 5, 17)
                                                       p.tsbSAVE.PerformClick()
                                                   End Sub))
        Finally
            ' Restoring in Finally keeps the Thai culture from leaking into later tests on this
            ' thread, even if the save throws.
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
        Assert.Equal("1990-05-17", Format(one("SELECT BirthDate FROM HrEmp WHERE ID=@p0", id)(0), mySqlDate))
    End Sub

    <Fact>
    Public Sub EmergencyContactsNeedARelationWhichThenCannotBeDeleted()
        start()
        Dim id As String = addEmp("สมชาย ใจดี", "Somchai Jaidee", "E001")
        ' The answers after the body are consumed in order: OK closes the missing-relation box
        ' from the first add, then the relation editor opened by bMoreRelationEmergency adds
        ' Mother.
        menu("Emergency contacts", use(Of contact_emerg)(Sub(c)
                                                             c.tEmergencyName.Text = "Malee"
                                                             c.bAddEContact.PerformClick()
                                                             c.bMoreRelationEmergency.PerformClick()
                                                             c.tEmergencyName.Text = "Malee"
                                                             c.tEmergencyMobile.Text = "0812345678"
                                                             ' This second add runs after the editor has closed;
                                                             ' the relation it uses is the one the editor added.
                                                             c.bAddEContact.PerformClick()
                                                         End Sub, DialogResult.OK, use(Of Ref_PIM_Relation)(Sub(r)
                                                                                                                 r.tRelation.Text = "Mother"
                                                                                                                 r.bAdd.PerformClick()
                                                                                                             End Sub)))
        Assert.Contains("Require [Relation] !", msgs)
        Dim row As DataRow = one("SELECT * FROM EmergencyContactPerEmp WHERE EmpID=@p0", id)
        ' The name and mobile number are stored encoded.
        Assert.Equal({"Malee", "0812345678"}, {Decode(row("EContactName")), Decode(row("Mobile"))})
        ' Remove acts on Mother, the only relation, which the new contact refers to.
        menu("Relations", use(Of Ref_PIM_Relation)(Sub(r) r.bRemove.PerformClick()))
        ' The refusal names the employee by code and Thai name and says the reference is an
        ' emergency contact.
        Assert.Equal("Can't delete ! Employee [E001 : สมชาย ใจดี- Emergency Contact] refer to it.", msgs.Last())
        Assert.Equal(1, dbSELECT("SELECT * FROM Relation").Rows.Count)
    End Sub

    <Fact>
    Public Sub RemovingAnEmergencyContactKeepsItsNamesakeOfAnotherRelation()
        start()
        Dim id As String = addEmp("สมชาย ใจดี", "Somchai Jaidee", "E001")
        ' There are two relations, so two contacts can share a name and differ only by relation.
        dbSAVE("INSERT INTO Relation(ID, Name) VALUES(1, 'Mother'), (2, 'Sister')")
        menu("Emergency contacts", use(Of contact_emerg)(Sub(c)
                                                             For Each i As Integer In {0, 1}
                                                                 ' Combo indexes 0 and 1 give the two contacts
                                                                 ' different relations.
                                                                 c.cbbRelationEmergency.SelectedIndex = i
                                                                 c.tEmergencyName.Text = "Malee"
                                                                 c.bAddEContact.PerformClick()
                                                             Next
                                                             c.gridEmergencyContact.CurrentCell = c.gridEmergencyContact.Rows(0).Cells(0)
                                                             ' Grid row 0 is removed. The survivor's RelationID
                                                             ' of 2 shows the removal matched the relation as
                                                             ' well as the name.
                                                             c.bRemoveEContact.PerformClick()
                                                         End Sub))
        Assert.Equal("2", one("SELECT RelationID FROM EmergencyContactPerEmp WHERE EmpID=@p0", id)(0).ToString)
    End Sub

    <Fact>
    Public Sub EducationNeedsInstituteAndLevelAndIsStoredEncoded()
        start()
        Dim id As String = addEmp("สมชาย ใจดี", "Somchai Jaidee", "E001")
        menu("Education", use(Of edu)(Sub(e)
                                          e.tEduInstitute.Text = "Chulalongkorn"
                                          ' The first add has no level, so it is refused with the
                                          ' message asserted as the first one.
                                          e.bAddEdu.PerformClick()
                                          e.tEduLevel.Text = "Bachelor"
                                          e.tEduGPA.Text = "3.25"
                                          e.bAddEdu.PerformClick()
                                          ' Another course at the same institute and level, added and removed, leaves the first.
                                          e.tEduInstitute.Text = "Chulalongkorn" : e.tEduLevel.Text = "Bachelor" : e.tEduPrimary.Text = "Law"
                                          e.bAddEdu.PerformClick()
                                          ' Row 1 is the "Law" course. Removing it leaves the
                                          ' first row, which one() confirms is the only row left.
                                          e.gridEducation.CurrentCell = e.gridEducation.Rows(1).Cells(0)
                                          e.bRemoveEdu.PerformClick()
                                      End Sub))
        Assert.Equal("Require [Level] !", msgs(0))
        Dim r As DataRow = one("SELECT * FROM EduPerEmp WHERE EmpID=@p0", id)
        ' Institute, level and GPA are all stored encoded; the GPA keeps its text "3.25".
        Assert.Equal({"Chulalongkorn", "Bachelor", "3.25"}, {Decode(r("Institute")), Decode(r("Level")), Decode(r("GPA"))})
    End Sub

    <Fact>
    Public Sub WorkExperienceNeedsCompanyAndPosition()
        start()
        Dim id As String = addEmp("สมชาย ใจดี", "Somchai Jaidee", "E001")
        menu("Work experience", use(Of work_exp)(Sub(w)
                                                     w.tWorkExpCompany.Text = "Siam Steel"
                                                     ' The company alone is refused for lacking a
                                                     ' position, which is the first message asserted.
                                                     w.bAddWorkExp.PerformClick()
                                                     w.tWorkExpPosition.Text = "Welder"
                                                     w.tWorkExpSalary.Text = "15000"
                                                     w.bAddWorkExp.PerformClick()
                                                     ' An earlier spell at the same company and position, added and removed, leaves the first.
                                                     w.tWorkExpCompany.Text = "Siam Steel" : w.tWorkExpPosition.Text = "Welder"
                                                     w.dtpWorkExpStart.Value = New Date(2010, 1, 4) : w.dtpWorkExpEnd.Value = New Date(2012, 6, 29)
                                                     w.bAddWorkExp.PerformClick()
                                                     ' Row 1 is the earlier spell that was just added.
                                                     ' Removing it must leave only the first record,
                                                     ' which differs from it only by its dates.
                                                     w.gridWorkExp.CurrentCell = w.gridWorkExp.Rows(1).Cells(0)
                                                     w.bRemoveWorkExp.PerformClick()
                                                 End Sub))
        Assert.Equal("Require [Position] !", msgs(0))
        Dim r As DataRow = one("SELECT * FROM WorkExpPerEmp WHERE EmpID=@p0", id)
        ' The salary is stored encoded as the text typed.
        Assert.Equal({"Siam Steel", "Welder", "15000"}, {Decode(r("Company")), Decode(r("Position")), Decode(r("Salary"))})
    End Sub

    <Fact>
    Public Sub LicencesNeedANumberAndAreRemovedByIt()
        start()
        Dim id As String = addEmp("สมชาย ใจดี", "Somchai Jaidee", "E001")
        menu("Licences", use(Of license)(Sub(l)
                                             l.tLicenseName.Text = "Forklift"
                                             ' Without a number the licence is refused; that is
                                             ' the first message.
                                             l.bAddLicense.PerformClick()
                                             l.tLicenseID.Text = "FL-001"
                                             l.bAddLicense.PerformClick()
                                         End Sub))
        Assert.Equal("Require [License Number] !", msgs(0))
        ' The licence number is the stored ID column, encoded.
        Assert.Equal("FL-001", Decode(one("SELECT ID FROM LicensePerEmp WHERE EmpID=@p0", id)(0)))
    End Sub

    <Fact>
    Public Sub AttachmentsAreStoredEncryptedUnderTheEmployee()
        start()
        Dim id As String = addEmp("สมชาย ใจดี", "Somchai Jaidee", "E001")
        Dim doc As String = tempFile("cv.png")
        ' bAdd on the attach control opens a file dialog, answered with the temporary image's
        ' path.
        menu("Attachments", use(Of file_attach)(Sub(f) f.myAttachFile.bAdd.PerformClick(), New Action(Of Form)(Sub(d) FillFileDialog(d, doc))))
        Dim r As DataRow = one("SELECT * FROM attachEmp WHERE ID=@p0", id)
        Assert.Equal("cv.png", r("Name"))
        ' The stored bytes must differ from the file's bytes, and the name keeps the picked file's
        ' name.
        Assert.NotEqual(File.ReadAllBytes(doc), CType(r("fData"), Byte()))
    End Sub

    <Fact>
    Public Sub ReportingLinesLinkOtherEmployeesOnly()
        start()
        ' The boss is added first, so the employee added second is the main form's selection when
        ' the reporting lines open.
        Dim boss As String = addEmp("สมศรี รักดี", "Somsri Rakdee", "E002")
        Dim id As String = addEmp("สมชาย ใจดี", "Somchai Jaidee", "E001")
        menu("Reporting lines", use(Of report_to)(Sub(r)
                                                      ' Choosing the employee himself as chairman is
                                                      ' refused with the first message asserted.
                                                      r.cbbChairman.SelectedValue = id
                                                      r.bAddChairman.PerformClick()
                                                      r.cbbChairman.SelectedValue = boss
                                                      r.bAddChairman.PerformClick()
                                                      ' The same chairman by another method, added and removed, leaves the first link.
                                                      r.cbbChairman.SelectedValue = boss : r.cbbReportMethod.SelectedIndex = 1
                                                      r.bAddChairman.PerformClick()
                                                      ' Row 1 is the second link to the boss, made with
                                                      ' another method; removing it leaves the first link.
                                                      r.gridChairman.CurrentCell = r.gridChairman.Rows(1).Cells(0)
                                                      r.bRemoveChairman.PerformClick()
                                                  End Sub))
        Assert.Equal("Not allow to add yourselve !", msgs(0))
        Assert.Equal(boss, one("SELECT ChairmanID FROM ChairManPerEmp WHERE EmpID=@p0", id)(0))
    End Sub

    <Fact>
    Public Sub HealthRecordsAreListedForTheEmployee()
        start()
        Dim id As String = addEmp("สมชาย ใจดี", "Somchai Jaidee", "E001")
        Dim rows As Integer = 0
        ' The health list's Add opens health_detail. Its employee button opens a picker answered
        ' by pick.
        menu("Health", use(Of health)(Sub(h)
                                          h.tsbAdd.PerformClick()
                                          ' The row count is read after the detail form has
                                          ' closed, so it shows the list refreshed with the saved
                                          ' record.
                                          rows = h.DataGridView1.RowCount
                                      End Sub, use(Of health_detail)(Sub(d)
                                                                         d.bMoreEmp.PerformClick()
                                                                         d.tSubject.Text = "Flu"
                                                                         d.tsbSAVE.PerformClick()
                                                                     End Sub, pick("สมชาย"))))
        Assert.Equal(1, rows)
        ' The record holds the picked employee's HrEmp.ID and the subject.
        Assert.Equal({id, "Flu"}, one("SELECT id_emp, subject FROM c_health").ItemArray)
    End Sub

    <Fact>
    Public Sub RewardsAreListedForTheEmployee()
        start()
        Dim id As String = addEmp("สมชาย ใจดี", "Somchai Jaidee", "E001")
        Dim rows As Integer = 0
        ' No employee is picked here; the reward takes the employee selected in the main form.
        menu("Rewards", use(Of reward)(Sub(h)
                                           h.tsbAdd.PerformClick()
                                           rows = h.DataGridView1.RowCount
                                       End Sub, use(Of reward_detail)(Sub(d)
                                                                          d.tSubject.Text = "Best worker"
                                                                          d.tsbSAVE.PerformClick()
                                                                      End Sub)))
        Assert.Equal(1, rows)
        ' The stored employee name is the Thai full name.
        Assert.Equal({id, "สมชาย ใจดี", "Best worker"}, one("SELECT id_emp, name_emp, subject FROM c_reward").ItemArray)
    End Sub

    ''' <summary>The salary row no form writes: income 1 is the salary (เงินเดือน) that the penalty and the certificate read.</summary>
    Private Sub addSalary(id As String, amt As Double)
        ' Income 1 is written plainly; only the amount is stored encoded.
        dbSAVE("INSERT INTO Income(ID, Name) VALUES(1, 'เงินเดือน')")
        dbSAVE("INSERT INTO IncomePerEmp(EmpID, IncomeID, Amount) VALUES(@p0, 1, @p1)", id, Encode(amt))
    End Sub

    <Fact>
    Public Sub PenaltyWithDemotionLowersTheSalaryAndThePosition()
        start()
        Dim id As String = addEmp("สมชาย ใจดี", "Somchai Jaidee", "E001")
        addSalary(id, 30000)
        ' The current position is made Supervisor, stored as id 2 with its name, both encoded, so
        ' the demotion has an old position to record.
        dbSAVE("UPDATE HrEmp SET Position=@p0, positionName=@p1 WHERE ID=@p2", Encode(2), Encode("Supervisor"), id)
        dbSAVE("INSERT INTO Position(ID, Name) VALUES(3, @p0)", Encode("Clerk"))
        ' The detail form's answers are used in order: OK closes the empty-save message;
        ' pick("Clerk") answers the position picker; OK, Yes and Yes close the boxes of the second
        ' save.
        menu("Penalties", use(Of punish)(Sub(p) p.tsbAdd.PerformClick(),
                                         use(Of punish_detail)(Sub(d)
                                                                   ' A save before a subject is typed is refused; that
                                                                   ' message is the first one asserted.
                                                                   d.tsbSAVE.PerformClick()
                                                                   d.tSubject.Text = "Late ten times"
                                                                   d.cbPunish_DePosition.Checked = True
                                                                   d.bMorePosition.PerformClick()
                                                                   d.tIncomeNew.Text = "25000"
                                                                   d.tsbSAVE.PerformClick()
                                                               End Sub, DialogResult.OK, pick("Clerk"), DialogResult.OK, DialogResult.Yes, DialogResult.Yes)))
        Assert.Equal("ต้องใส่ [ ความผิด ]!", msgs(0))
        ' The demotion's new income, 25000, replaced the salary of 30000.
        Assert.Equal("25000", Decode(one("SELECT Amount FROM IncomePerEmp WHERE EmpID=@p0", id)(0)))
        Dim e As DataRow = one("SELECT Position, positionName FROM HrEmp WHERE ID=@p0", id)
        Assert.Equal({"3", "Clerk"}, {Decode(e(0)), Decode(e(1))})
        Dim r As DataRow = one("SELECT status, p_deposition_oldincome, p_deposition_oldpositionname FROM c_punish WHERE id_emp=@p0", id)
        ' The record keeps the old income, 30000, and the old position name, Supervisor.
        Assert.Equal({"มีผล", "30000", "Supervisor"}, {r(0).ToString, r(1).ToString, r(2).ToString})
        ' Opened again and saved with a new remark, the record leaves the salary as it now stands.
        dbSAVE("UPDATE IncomePerEmp SET Amount=@p0 WHERE EmpID=@p1", Encode(28000), id)
        menu("Penalties", use(Of punish)(Sub(p) p.tsbEdit.PerformClick(),
                                         use(Of punish_detail)(Sub(d)
                                                                   d.tRemark.Text = "Second notice"
                                                                   d.tsbSAVE.PerformClick()
                                                               End Sub)))
        ' After the edit the salary is still 28000, so saving an existing penalty again does not
        ' rewrite the salary.
        Assert.Equal("28000", Decode(one("SELECT Amount FROM IncomePerEmp WHERE EmpID=@p0", id)(0)))
        Assert.Equal("Second notice", one("SELECT remark FROM c_punish WHERE id_emp=@p0", id)(0))
        ' A demotion of the position alone, the new income left blank, keeps the salary.
        dbSAVE("INSERT INTO Position(ID, Name) VALUES(4, @p0)", Encode("Trainee"))
        menu("Penalties", use(Of punish)(Sub(p) p.tsbAdd.PerformClick(),
                                         use(Of punish_detail)(Sub(d)
                                                                   d.tSubject.Text = "Absent"
                                                                   d.cbPunish_DePosition.Checked = True
                                                                   d.bMorePosition.PerformClick()
                                                                   ' With the new income blank, only the picked
                                                                   ' position changes.
                                                                   d.tsbSAVE.PerformClick()
                                                               End Sub, pick("Trainee"), DialogResult.OK, DialogResult.Yes)))
        Assert.Equal("28000", Decode(one("SELECT Amount FROM IncomePerEmp WHERE EmpID=@p0", id)(0)))
        Assert.Equal("Trainee", Decode(one("SELECT positionName FROM HrEmp WHERE ID=@p0", id)(0)))
        ' The blank new income is recorded as the salary at save time, 28000.
        Assert.Equal("28000", one("SELECT p_deposition_newincome FROM c_punish WHERE subject='Absent'")(0).ToString)
    End Sub

    <Fact>
    Public Sub PromotionSavedTwiceKeepsOneRecord()
        start()
        Dim id As String = addEmp("สมชาย ใจดี", "Somchai Jaidee", "E001")
        menu("Promotions", use(Of promote)(Sub(p) p.tsbAdd.PerformClick(),
                                           use(Of promote_detail)(Sub(d)
                                                                      d.tReason.Text = "Good work"
                                                                      d.tRemark.Text = "Yearly review"
                                                                      d.tPositionNew.Text = "Lead"
                                                                      d.tDeptNew.Text = "Sales"
                                                                      d.tSectionNew.Text = "Team A"
                                                                      d.tIncomeNew.Text = "32000"
                                                                      d.tsbSAVE.PerformClick()
                                                                      d.tReason.Text = "Very good work"
                                                                      ' A second save with a new reason must update the
                                                                      ' record, not add one; one() below would throw on
                                                                      ' two rows.
                                                                      d.tsbSAVE.PerformClick()
                                                                  End Sub)))
        ' The stored reason is the second one and the new position is "Lead".
        Assert.Equal({id, "Very good work", "Lead"}, one("SELECT id_emp, reason, position_new FROM c_promote").ItemArray.Select(Function(v) v.ToString))
    End Sub

    <Fact>
    Public Sub ProbationIsRecordedThenApprovedAndLocked()
        start()
        Dim boss As String = addEmp("สมศรี รักดี", "Somsri Rakdee", "E002")
        Dim id As String = addEmp("สมชาย ใจดี", "Somchai Jaidee", "E001")
        menu("Probation", use(Of probation)(Sub(p)
                                                p.tRemark.Text = "Three months"
                                                ' The first open saves only the remark, with no
                                                ' approval yet.
                                                p.tsbSAVE.PerformClick()
                                            End Sub))
        menu("Probation", use(Of probation)(Sub(p)
                                                ' Approving before an approver is chosen is refused.
                                                ' OK closes that box, and the picker answer then
                                                ' chooses the boss.
                                                p.bApprove.PerformClick()
                                                p.bMore_Approver.PerformClick()
                                                p.rdPass.Checked = True
                                                p.bApprove.PerformClick()
                                            End Sub, DialogResult.OK, pick("สมศรี")))
        Assert.Contains("ต้องใส่ [ ผู้ประเมินผล ]!", msgs)
        Dim r As DataRow = one("SELECT name_emp, remark, id_approver, is_approve FROM c_probation WHERE id_emp=@p0", id)
        ' The record keeps the employee's Thai name, the remark from the first open, the boss as
        ' approver, and approval set to "1".
        Assert.Equal({"สมชาย ใจดี", "Three months", boss, "1"}, r.ItemArray.Select(Function(v) v.ToString))
        Dim locked As Boolean = False
        ' On a third open the save button is disabled once the probation is approved.
        menu("Probation", use(Of probation)(Sub(p) locked = Not p.tsbSAVE.Enabled))
        Assert.True(locked)
    End Sub

    <Fact>
    Public Sub GuaranteeNeedsTwoGuarantors()
        start()
        Dim id As String = addEmp("สมชาย ใจดี", "Somchai Jaidee", "E001")
        menu("Guarantee", use(Of guarantee_detail)(Sub(g)
                                                       g.tInLocation.Text = "Bangkok"
                                                       g.tAmt.Text = "50000"
                                                       g.tPerson1.Text = "Malee"
                                                       ' With only one guarantor the save is refused; that
                                                       ' is the first message.
                                                       g.tsbSAVE.PerformClick()
                                                       g.tPerson2.Text = "Mana"
                                                       g.cbDateEnd.Checked = True
                                                       g.tsbSAVE.PerformClick()
                                                       ' Escape closes it so that the main form behind takes input again.
                                                       GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {New KeyEventArgs(Keys.Escape)})
                                                   End Sub))
        ' The main form behind takes input again after the guarantee closes.
        Assert.True(hub.Enabled)
        Assert.Equal("ต้องใส่ [ ผู้ค้ำประกันลำดับ 2 ]!", msgs(0))
        ' The first guarantee gets the document id HR000001, with both guarantors and the amount.
        Assert.Equal({"HR000001", "Malee", "Mana", "50000"}, one("SELECT id, person1, person2, amt FROM c_guarantee WHERE id_emp=@p0", id).ItemArray.Select(Function(v) v.ToString))
        ' Reopened, its end date unticked and saved: the guarantee has no end date.
        menu("Guarantee", use(Of guarantee_detail)(Sub(g)
                                                       g.cbDateEnd.Checked = False
                                                       g.tsbSAVE.PerformClick()
                                                   End Sub))
        ' Unticking the end date on the reopened record stores NULL in dateto.
        Assert.True(IsDBNull(one("SELECT dateto FROM c_guarantee WHERE id_emp=@p0", id)(0)))
    End Sub

    <Fact>
    Public Sub EmploymentContractIsAddedOnceThenOpensForEditing()
        start()
        Dim id As String = addEmp("สมชาย ใจดี", "Somchai Jaidee", "E001")
        menu("Employment contract", use(Of jobcontract_detail)(Sub(c)
                                                                   c.tInLocation.Text = "Bangkok"
                                                                   c.cbDateEnd.Checked = True
                                                                   ' A save before the employment type is filled is
                                                                   ' refused; that message is the first one asserted.
                                                                   c.tsbSAVE.PerformClick()
                                                                   c.tEmploy.Tag = "1" : c.tEmploy.Text = "Permanent"
                                                                   c.tPosition.Tag = "3" : c.tPosition.Text = "Clerk"
                                                                   c.tDept.Tag = "D1" : c.tDept.Text = "Sales"
                                                                   ' The Tags and Texts are set directly instead of
                                                                   ' through the pickers. An empty section Tag stands
                                                                   ' for no section.
                                                                   c.tSection.Tag = "" : c.tIncome.Text = "20000"
                                                                   c.tsbSAVE.PerformClick()
                                                                   c.tRemark.Text = "Signed"
                                                                   ' The third save, with a remark, must update the
                                                                   ' same contract; one() below finds a single row.
                                                                   c.tsbSAVE.PerformClick()
                                                               End Sub))
        Assert.Equal("ต้องใส่ [ รูปแบบการจ้างงาน ]!", msgs(0))
        Assert.Equal({"HR000001", id, "Signed"}, one("SELECT id, id_emp, remark FROM c_contract").ItemArray.Select(Function(v) v.ToString))
        Dim shown As String = ""
        ' Reopened, its end date unticked and saved: the contract has no end date.
        menu("Employment contract", use(Of jobcontract_detail)(Sub(c)
                                                                   ' The reopened form loads the saved contract's id
                                                                   ' and remark.
                                                                   shown = c.tId.Text & " " & c.tRemark.Text
                                                                   c.cbDateEnd.Checked = False
                                                                   c.tsbSAVE.PerformClick()
                                                               End Sub))
        Assert.Equal("HR000001 Signed", shown)
        ' Unticking the end date stores NULL in dateto.
        Assert.True(IsDBNull(one("SELECT dateto FROM c_contract")(0)))
    End Sub

    <Fact>
    Public Sub EmploymentContractWithoutAWageStoresNoWage()
        start()
        addEmp("สมชาย ใจดี", "Somchai Jaidee", "E001")
        menu("Employment contract", use(Of jobcontract_detail)(Sub(c)
                                                                   c.tInLocation.Text = "Bangkok"
                                                                   c.tEmploy.Tag = "1" : c.tEmploy.Text = "Permanent"
                                                                   c.tPosition.Tag = "3" : c.tPosition.Text = "Clerk"
                                                                   c.tDept.Tag = "D1" : c.tDept.Text = "Sales"
                                                                   c.tSection.Tag = ""
                                                                   ' tIncome is never set, so the save runs with an
                                                                   ' empty wage.
                                                                   c.tsbSAVE.PerformClick()
                                                               End Sub))
        ' Exactly two boxes appear, a confirmation and a completion, so the empty wage raises no
        ' requirement.
        Assert.Equal({"บันทึก?", "เรียบร้อย"}, msgs)
        ' The empty wage is stored as 0.
        Assert.Equal("0", one("SELECT income FROM c_contract")(0).ToString)
    End Sub

    ''' <summary>The rows of a grid the report stand-in shows: "Parameters" or a data set.</summary>
    Private Function reportRows(viewer As Control, grid As String) As DataGridViewRow()
        ' Every control under the viewer is searched. Single throws unless exactly one grid has
        ' that name.
        Return Descendants(viewer).OfType(Of DataGridView)().Single(Function(g) g.Name = grid).Rows.Cast(Of DataGridViewRow)().ToArray()
    End Function

    <Fact>
    Public Sub ProvidentFundMembershipsGoToTheListedEmployee()
        start()
        Dim id As String = addEmp("สมชาย ใจดี", "Somchai Jaidee", "E001")
        ' The pfdef list's Add opens the fund form, which is saved twice with a changed employee
        ' deduction.
        menu("Provident funds", use(Of pfdef)(Sub(p) p.tsbAdd.PerformClick(),
                                              use(Of pfdef_detail)(Sub(d)
                                                                       d.tName.Text = "กองทุน ก"
                                                                       d.tNameEN.Text = "Fund A"
                                                                       d.tNameBrief.Text = "FA"
                                                                       d.tCode.Text = "001"
                                                                       d.tDeduct_corp.Text = "3"
                                                                       d.tDeduct_emp.Text = "4"
                                                                       d.tsbSAVE.PerformClick()
                                                                       d.tDeduct_emp.Text = "5"
                                                                       d.tsbSAVE.PerformClick()
                                                                   End Sub)))
        ' The first membership is added to an empty list: the employee is picked. The second one
        ' takes the employee of the listed membership.
        menu("Provident fund", use(Of pf)(Sub(p)
                                              p.tsbAdd.PerformClick()
                                              ' Two adds open two pf_detail windows in turn. Each
                                              ' is answered by the matching use queued after the
                                              ' body.
                                              p.tsbAdd.PerformClick()
                                          End Sub, use(Of pf_detail)(Sub(d)
                                                                         d.bMoreEmp.PerformClick()
                                                                         ' An empty filter takes the first fund, the only one
                                                                         ' saved.
                                                                         d.bMorePF.PerformClick()
                                                                         d.tsbSAVE.PerformClick()
                                                                     End Sub, pick("สมชาย"), pick("")),
                                                   use(Of pf_detail)(Sub(d)
                                                                         d.bMorePF.PerformClick()
                                                                         ' The second membership picks only the fund; its
                                                                         ' employee comes from the listed membership.
                                                                         d.tsbSAVE.PerformClick()
                                                                     End Sub, pick(""))))
        Dim rows As DataTable = dbSELECT("SELECT id_emp, name_pf, deduct_emp FROM c_pf")
        Assert.Equal({id, id}, rows.Rows.Cast(Of DataRow)().Select(Function(r) r("id_emp").ToString))
        ' The fund, saved twice, keeps the second deduction.
        Assert.Equal({"กองทุน ก", "5"}, {rows.Rows(1)("name_pf").ToString, rows.Rows(1)("deduct_emp").ToString})
    End Sub

    <Fact>
    Public Sub LeaveEntitlementsAreTheShiftHoursOfTheTickedDays()
        start()
        Dim id As String = addEmp("สมชาย ใจดี", "Somchai Jaidee", "E001")
        ' The work shift and the leave types come from app_main's forms.
        dbSAVE("INSERT INTO c_shift(id, name, hrs_day) VALUES('S1', 'Day', 8)")
        dbSAVE("UPDATE HrEmp SET WorkShift='S1' WHERE ID=@p0", id)
        ' Sick has 30 days and Personal has 3, so a record for Personal would be a second row.
        dbSAVE("INSERT INTO c_leavetype(id, name, days, is_money) VALUES('L1', 'Sick', 30, 1), ('L2', 'Personal', 3, 0)")
        menu("Leave entitlements", use(Of c_leave_emp)(Sub(l)
                                                           ' Only Sick is ticked. The Yes answer confirms the
                                                           ' save prompt.
                                                           l.DataGridView1.Rows.Cast(Of DataGridViewRow)().Single(Function(r) r.Cells("name").Value = "Sick").Cells("isActive").Value = True
                                                           l.tsbSave.PerformClick()
                                                       End Sub, DialogResult.Yes))
        ' The hours are the days times the shift's hours: 30 × 8 = 240. one() shows that only the
        ' ticked type was saved.
        Assert.Equal({id, "L1", "240"}, one("SELECT id_emp, id_lv, hrs FROM c_leave_emp").ItemArray.Select(Function(v) v.ToString))
    End Sub

    <Fact>
    Public Sub LoanIsPaidOutAndRepaidWithinItsTotals()
        start()
        Dim id As String = addEmp("สมชาย ใจดี", "Somchai Jaidee", "E001")
        menu("Loan schemes", use(Of loandef)(Sub(l) l.tsbAdd.PerformClick(),
                                             use(Of loandef_detail)(Sub(d)
                                                                        d.tName.Text = "Emergency loan"
                                                                        d.tAmtMax.Text = "50000"
                                                                        d.tInterest.Text = "0"
                                                                        d.tsbSAVE.PerformClick()
                                                                    End Sub)))
        ' The amount is typed straight into the main form and the loan is added without any
        ' window.
        hub.tLoanAmt.Text = "10000"
        hub.bLoanAdd.PerformClick()
        ' A payout of nothing is refused.
        menu("Payout", use(Of loan_issue)(Sub(i)
                                              ' A payout of zero is refused, and no detail row is
                                              ' written.
                                              i.tPaidAmt.Text = "0.00"
                                              i.tsbSAVE.PerformClick()
                                          End Sub))
        Assert.Equal("ต้องใส่ [จำนวนเงินที่จ่าย]!", msgs.Last())
        Assert.Equal(0, dbSELECT("SELECT * FROM c_loan_detail").Rows.Count)
        Dim receipt As DataGridViewRow() = Nothing
        menu("Payout", use(Of loan_issue)(Sub(i)
                                              i.tPaidAmt.Text = "12000"
                                              i.tsbSAVE.PerformClick()
                                              i.tPaidAmt.Text = "10000"
                                              ' 12000 exceeds the 10000 owed and is refused; 10000
                                              ' is then accepted. The three OKs close the message
                                              ' boxes, in order, before the print window.
                                              i.tsbSAVE.PerformClick()
                                              i.tsbPrint.PerformClick()
                                          End Sub, DialogResult.OK, DialogResult.OK, DialogResult.OK, use(Of printdoc)(Sub(p) receipt = reportRows(p, "DataSet1"))))
        Assert.Contains("จำนวนเงินที่จ่าย เกินจำนวนค้างจ่าย!", msgs)
        ' The receipt's single data row carries the accepted payout of 10000.
        Assert.Equal("10000", receipt.Single().Cells("amt").Value.ToString)
        menu("Repayment", use(Of loan_receive)(Sub(r)
                                                   r.tReceiveAmt.Text = "12000"
                                                   r.tsbSAVE.PerformClick()
                                                   r.tReceiveAmt.Text = "4000"
                                                   ' 12000 exceeds the 10000 outstanding and is
                                                   ' refused; the 4000 repayment is accepted.
                                                   r.tsbSAVE.PerformClick()
                                               End Sub))
        Assert.Contains("จำนวนเงินที่รับ เกินจำนวนเงินที่ค้างชำระคืน!", msgs)
        ' The totals: loan 10000, paid out 10000, returned 4000. The refused amounts left no
        ' trace.
        Assert.Equal({id, "Emergency loan", "10000", "10000", "4000"}, one("SELECT id_emp, name_loan, total_loan, total_paid, total_return FROM c_loan").ItemArray.Select(Function(v) v.ToString))
        Dim hist As Integer = 0
        menu("History", use(Of loan_hist)(Sub(h) hist = h.DataGridView1.RowCount))
        ' The history has two rows, the payout and the repayment.
        Assert.Equal(2, hist)
    End Sub

    <Fact>
    Public Sub EmployeeCardSettingsAreSavedAndRestored()
        start()
        menu("Employee card settings", use(Of Ask_EmpCardParam)(Sub(c)
                                                                    c.numCardWidth.Value = 300
                                                                    c.tsbSAVE.PerformClick()
                                                                End Sub))
        ' The changed width is saved in the row with isDefault 0.
        Assert.Equal("300", one("SELECT cWidth FROM HrEmpCard WHERE isDefault=0")(0).ToString)
        menu("Employee card settings", use(Of Ask_EmpCardParam)(Sub(c) c.tsbRESTORE.PerformClick()))
        ' Restore brings the width in that same row to 340.
        Assert.Equal("340", one("SELECT cWidth FROM HrEmpCard WHERE isDefault=0")(0).ToString)
    End Sub

    <Fact>
    Public Sub EveryReferenceEditorOpensAndAPositionInUseIsKept()
        start()
        Dim id As String = addEmp("สมชาย ใจดี", "Somchai Jaidee", "E001")
        For Each entry As ToolStripItem In hub.tsRef.DropDownItems
            ' Each reference editor is opened with an empty body, so any message box raised while
            ' opening one would show up in msgs.
            menu(entry.Text, use(Of Form)(Sub(f)
                                          End Sub))
        Next
        Assert.Equal(New String() {}, msgs.ToArray())
        menu("Positions", use(Of Ref_PIM_Position)(Sub(p)
                                                       p.tPosition.Text = "Clerk"
                                                       p.bAdd.PerformClick()
                                                   End Sub))
        ' As a demotion leaves it: the position id encoded.
        dbSAVE("UPDATE HrEmp SET Position=@p0 WHERE ID=@p1", Encode(1), id)
        menu("Positions", use(Of Ref_PIM_Position)(Sub(p) p.bRemove.PerformClick()))
        Assert.Equal("Can't delete ! Employee [E001 : สมชาย ใจดี] refer to it.", msgs.Last())
        dbSAVE("INSERT INTO Income(ID, Name) VALUES(2, 'Overtime')")
        dbSAVE("INSERT INTO IncomePerEmp(EmpID, IncomeID, Amount) VALUES(@p0, 2, @p1)", id, Encode(500))
        ' Income 2 is in use through the employee's income row, so its remove is refused as well.
        menu("Incomes", use(Of Ref_PIM_Income)(Sub(p) p.bRemove.PerformClick()))
        Assert.Equal("Can't delete ! Employee [E001 : สมชาย ใจดี] refer to it.", msgs.Last())
        ' The count of 2 is Clerk plus Overtime, so neither remove deleted anything.
        Assert.Equal(2, dbSELECT("SELECT * FROM Position UNION ALL SELECT ID, Name FROM Income").Rows.Count)
    End Sub

    <Fact>
    Public Sub ADepartmentIdInUseIsRefusedOnEverySave()
        start()
        menu("Departments and sections", use(Of c_ref_dept)(Sub(d)
                                                                d.tbADD.PerformClick()
                                                                ' D01 already exists in the shipped schema, so each
                                                                ' save is refused as a duplicate.
                                                                d.tID.Text = "D01"
                                                                d.tbSAVE.PerformClick()
                                                                d.tName.Text = "Warehouse"
                                                                d.tbSAVE.PerformClick()
                                                            End Sub))
        ' Each save asks first and is then refused. The second save, with a name, is refused like
        ' the first.
        Assert.Equal({"Save ?", "Duplicate ID !", "Save ?", "Duplicate ID !"}, msgs)
        ' The stored department keeps its original name.
        Assert.Equal("สำนักงาน", one("SELECT deptName FROM HrDept WHERE deptID='D01'")(0))
    End Sub

    <Fact>
    Public Sub SalaryAndWorkCertificatesShowTheEmployee()
        start()
        Dim id As String = addEmp("สมชาย ใจดี", "Somchai Jaidee", "E001")
        addSalary(id, 30000)
        dbSAVE("UPDATE HrEmp SET positionName=@p0 WHERE ID=@p1", Encode("Clerk"), id)
        Dim salary As DataGridViewRow() = Nothing, work As DataGridViewRow() = Nothing
        menu("Salary certificate", use(Of repSalaryConfirm)(Sub(r) salary = reportRows(r, "Parameters")))
        menu("Work certificate", use(Of repWorkConfirm)(Sub(r) work = reportRows(r, "DataSet1")))
        ' From the parameter rows, only docID and salary are checked: the first document id and
        ' the salary of 30000.
        Assert.Equal({"HR000001", "30000"}, salary.Where(Function(r) {"docID", "salary"}.Contains(r.Cells(0).Value)).Select(Function(r) r.Cells(1).Value))
        ' The work certificate's single data row gives the code, the Thai first name and the
        ' position.
        Assert.Equal({"E001", "สมชาย", "Clerk"}, {"empID", "firstName", "PositionName"}.Select(Function(c) work.Single().Cells(c).Value.ToString))
    End Sub

    <Fact>
    Public Sub IncomeAdjustmentAndTimeAttendanceReportsPrint()
        start()
        Dim id As String = addEmp("สมชาย ใจดี", "Somchai Jaidee", "E001")
        ' A demotion without any promotion, as its form writes it; a period's attendance as payroll writes it.
        dbSAVE("INSERT INTO c_punish(id, status, id_emp, name_emp, subject, punish_date, p_deposition, p_deposition_oldincome, p_deposition_newincome) VALUES('HR000001', 'มีผล', @p0, 'สมชาย ใจดี', 'Late', @p1, 1, 30000, 25000)", id, Now.AddDays(-5))
        dbSAVE("INSERT INTO c_payroll_period(id, name, dayFrom, dayTo) VALUES('P1', 'Period 1', @p0, @p1)", Now.AddDays(-30).Date, Now.AddDays(-1).Date)
        dbSAVE("INSERT INTO c_ta(id_period, id_emp, name_emp, cnt_late, cnt_absent) VALUES('P1', @p0, 'สมชาย ใจดี', 2, 1)", id)
        Dim shown As New List(Of Integer)
        Dim printed As New List(Of Integer)
        ' One print answer serves both reports; each records how many data rows its print window
        ' shows.
        Dim print As Action(Of Form) = use(Of printdoc)(Sub(p) printed.Add(reportRows(p, "DataSet1").Length))
        menu("Income adjustments", use(Of repIncomeAdjust)(Sub(r)
                                                               shown.Add(r.DataGridView1.RowCount)
                                                               r.tsbPrint.PerformClick()
                                                           End Sub, print))
        menu("Time attendance", use(Of repTA)(Sub(r)
                                                  shown.Add(r.DataGridView1.RowCount)
                                                  r.tsbPrint.PerformClick()
                                              End Sub, print))
        ' Each report lists one row on screen and prints one row.
        Assert.Equal({1, 1}, shown)
        Assert.Equal({1, 1}, printed)
    End Sub

    <Fact>
    Public Sub MainMenuAndTheLeaveFormOpenTheEmployeeMainForm()
        start()
        addEmp("สมชาย ใจดี", "Somchai Jaidee", "E001")
        Dim id As String = addEmp("สมศรี รักดี", "Somsri Rakdee", "E002")
        ' The main form from start is closed so that the only c_main checked below is the one
        ' app_main opens.
        hub.Close()
        ' No is the only answer queued for all the windows that open during this sign-in and menu
        ' click.
        Using d As New Dialogs(DialogResult.No)
            Dim f As app_main.login = app_main.My.MyProject.Forms.login
            f.Show()
            f.tUsr.Text = "admin"
            f.tPwd.Text = "admin"
            f.bLogin.PerformClick()
            Dim m As app_main.main = Application.OpenForms.OfType(Of app_main.main)().Single()
            ' The employee menu opens c_main as an MDI child of the main window, listing both
            ' employees.
            m.M_Ref_Employee.PerformClick()
            Assert.Equal(2, m.MdiChildren.OfType(Of c_main)().Single().gEmp.RowCount)
            m.Close()
        End Using
        ' The leave form shows its employee's record by HrEmp.ID.
        Dim l As New app_main.leave_detail With {.actionMode = "ADD"}
        l.Show()
        ' The Tag is set after Show, and the button reads it only when pressed.
        l.tId.Tag = id
        Dim shown As String = ""
        Using d As New Dialogs(use(Of c_main)(Sub(c) shown = c.emp("ID")))
            l.Button1.PerformClick()
        End Using
        ' The c_main the button opens is on the employee whose HrEmp.ID was in the Tag.
        Assert.Equal(id, shown)
    End Sub
End Class
