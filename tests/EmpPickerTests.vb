Imports emp

''' <summary>emp's pickers, detail forms, reference editors and Ask_Plant, each through the form that opens it.</summary>
Public Class EmpPickerTests

    ''' <summary>An employee as personal.vb stores one: code and names encoded.</summary>
    Private Sub addEmp(id As String, code As String, first As String, last As String, position As String)
        ' Every row gets Religion 1, the id the religion test seeds, so each employee added here
        ' refers to that religion. The combined name column holds first and last joined by one
        ' space, and that is the text the promote test reads back from tName.
        dbSAVE("INSERT INTO HrEmp(ID, EmpID, FirstName, LastName, name, positionName, Religion) VALUES(@p0, @p1, @p2, @p3, @p4, @p5, 1)",
               id, Encode(code), Encode(first), Encode(last), Encode(first & " " & last), Encode(position))
    End Sub

    ''' <summary>Types into a picker's filter and takes the first row left.</summary>
    Private Function pick(filter As String) As Action(Of Form)
        ' A closure is returned so it can be queued as an answer before the picker exists. With an
        ' empty filter, as EmpTests passes, OK takes the first row of the whole list. Otherwise
        ' the filter must leave the wanted row first.
        Return Sub(w)
                   ' If the window opened is not a select_list, CType throws. Answers queued in
                   ' the wrong order then fail here instead of working some other form.
                   Dim p As select_list = CType(w, select_list)
                   p.tFilter.Text = filter
                   p.OK_Button.PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' Works a modal form, closing the message boxes it opens with its own Dialogs (the outer one
    ''' waits meanwhile), keeps their texts in messages, then closes it.
    ''' </summary>
    Private Function work(Of T As Form)(body As Action(Of T)) As Action(Of Form)
        Return Sub(w)
                   ' This Dialogs is created inside the answer, so the message boxes that body
                   ' raises are closed by it and not by the outer instance that opened this
                   ' window.
                   Using d As New Dialogs()
                       body(CType(w, T))
                       ' The texts are copied before the Using block disposes d.
                       messages.AddRange(d.Messages)
                   End Using
                   ' Closing after the body lets the opener's modal call return so its code can go
                   ' on. It comes after the Using so the messages are already recorded when the
                   ' opener resumes.
                   w.Close()
               End Sub
    End Function

    ''' <summary>
    ''' This list is shared by every work answer in one test. xUnit builds a new instance for each
    ''' Fact, so it starts empty in each test.
    ''' </summary>
    Private messages As New List(Of String)

    ''' <summary>The rows the list's history button shows.</summary>
    Private Function historyRows(logButton As ToolStripButton) As Integer
        ' If the history window never opens, -1 stays, so an assertion on the count fails instead
        ' of passing on a default of zero.
        Dim n As Integer = -1
        Using d As New Dialogs(New Action(Of Form)(Sub(w)
                                                       n = CType(w, Gen_History).DataGridView1.RowCount
                                                       w.Close()
                                                   End Sub))
            ' The click opens Gen_History modally; the queued answer reads its row count and
            ' closes it before the click returns.
            logButton.PerformClick()
        End Using
        Return n
    End Function

    <Fact>
    Public Sub PromoteDetailPicksAnEmployeeByDecodedNameAndShowsHisStatus()
        FreshStart()
        ' One employee has Thai names and one has English names, so the filter below must tell
        ' them apart by their stored names.
        addEmp("E1", "A001", "สมชาย", "ใจดี", "Clerk")
        addEmp("E2", "A002", "Somsri", "Rakdee", "Manager")
        Dim f As New promote_detail With {.actionMode = "ADD"}
        f.Show()
        Dim rowsShown As Integer = -1
        ' The picker is worked inline here, not through pick, so its row count can be read between
        ' typing the filter and pressing OK.
        Using d As New Dialogs(New Action(Of Form)(Sub(w)
                                                       CType(w, select_list).tFilter.Text = "rakd"
                                                       rowsShown = CType(w, select_list).DataGridView1.RowCount
                                                       CType(w, select_list).OK_Button.PerformClick()
                                                   End Sub))
            f.bMoreEmp.PerformClick()
        End Using
        ' Only E2's name holds "rakd" once case is ignored ("Rakdee"), so a count of 1 shows the
        ' filter compared the stored names without regard to case.
        Assert.Equal(1, rowsShown)
        ' tName carries the HrEmp.ID in its Tag and the readable full name in its Text.
        Assert.Equal("E2", f.tName.Tag)
        Assert.Equal("Somsri Rakdee", f.tName.Text)
        Assert.Equal("Manager", f.tPositionOld.Text)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub PfDetailPicksTheFundWithItsDeductions()
        FreshStart()
        ' The fund row is written plainly, with one whole and one fractional deduction, so both
        ' are checked after the pick.
        dbSAVE("INSERT INTO c_pfdef(id, name, deduct_corp, deduct_emp) VALUES('F1', 'Fund A', 3, 5.5)")
        Dim f As New pf_detail With {.actionMode = "ADD"}
        f.Show()
        Using d As New Dialogs(pick("Fund"))
            f.bMorePF.PerformClick()
        End Using
        Assert.Equal("F1", f.tPf.Tag)
        Assert.Equal("Fund A", f.tPf.Text)
        ' Both sides are compared as numbers so the test does not depend on how the form formats
        ' the deduction text.
        Assert.Equal(CDbl(3), CDbl(f.tDeduct_corp.Text))
        Assert.Equal(5.5, CDbl(f.tDeduct_emp.Text))
        f.Dispose()
    End Sub

    <Fact>
    Public Sub JobContractPicksEmploymentPositionAndDepartmentWithSection()
        ' Employment statuses, departments and sections come with the shipped schema: no form adds them.
        FreshStart()
        ' Position 7 is stored with its name encoded, as the position editor writes it; the picker
        ' below must still match "Eng".
        dbSAVE("INSERT INTO Position(ID, Name) VALUES(7, @p0)", Encode("Engineer"))
        Dim f As New jobcontract_detail With {.actionMode = "ADD"}
        f.Show()
        ' The three answers are consumed in the order the buttons are clicked: employment,
        ' position, then department.
        Using d As New Dialogs(pick("ประจำ"), pick("Eng"), pick("สำนัก"))
            f.bMore_Employ.PerformClick()
            f.bMore_Position.PerformClick()
            f.bMore_Dept.PerformClick()
        End Using
        Assert.Equal({"1", "ทำงานประจำ"}, {f.tEmploy.Tag, f.tEmploy.Text})
        Assert.Equal({"7", "Engineer"}, {f.tPosition.Tag, f.tPosition.Text})
        ' Picking a department also fills the section: Tag and Text of both boxes come from that
        ' one pick.
        Assert.Equal({"D01", "สำนักงาน", "บัญชี", "บัญชี"}, {f.tDept.Tag, f.tDept.Text, f.tSection.Tag, f.tSection.Text})
        f.Dispose()
    End Sub

    <Fact>
    Public Sub HealthDetailSavedTwiceUpdatesTheRowItAdded()
        FreshStart()
        ' H0 gives the list a current row before Add is pressed; the comment below relies on that.
        dbSAVE("INSERT INTO c_health(id, id_emp, name, subject) VALUES('H0', 'E1', 'Somsri Rakdee', 'Old')")
        Dim list As New health With {.targetID = "E1", .targetName = "Somsri Rakdee"}
        list.Show()
        ' The list hands the current row's id to the new record's form as well.
        Using d As New Dialogs(work(Of health_detail)(Sub(h)
                                                          h.tSubject.Text = "Flu"
                                                          ' The first save inserts and the second must update
                                                          ' the same row. The count of 2 below (H0 plus one)
                                                          ' would be 3 if the second save inserted again.
                                                          h.tsbSAVE.PerformClick()
                                                          h.tSubject.Text = "Fever"
                                                          h.tsbSAVE.PerformClick()
                                                      End Sub))
            list.tsbAdd.PerformClick()
        End Using
        ' Ordered by subject, "Fever" sorts before "Old", so row 0 is the new record and row 1 is
        ' the seed.
        Dim rows As DataTable = dbSELECT("SELECT id, id_emp, subject FROM c_health ORDER BY subject")
        Assert.Equal(2, rows.Rows.Count)
        Assert.Equal({"E1", "Fever"}, {rows.Rows(0)("id_emp"), rows.Rows(0)("subject")})
        Assert.Equal({"H0", "Old"}, {rows.Rows(1)("id"), rows.Rows(1)("subject")})
        Assert.Equal(2, list.DataGridView1.RowCount)
        ' Both records appear in the list's history.
        Assert.Equal(2, historyRows(list.tsbLog))
        list.Dispose()
    End Sub

    <Fact>
    Public Sub RewardDetailEditsTheAwardTheListShows()
        FreshStart()
        dbSAVE("INSERT INTO c_reward(id, id_emp, name_emp, reward_date, types, subject) VALUES('R1', 'E1', 'Somsri Rakdee', '2024-01-05', 'Cash', 'Best sales')")
        Dim list As New reward With {.targetID = "E1", .targetName = "Somsri Rakdee"}
        list.Show()
        Using d As New Dialogs(work(Of reward_detail)(Sub(r)
                                                          r.tSubject.Text = "Best service"
                                                          r.tsbSAVE.PerformClick()
                                                      End Sub))
            ' Edit opens the list's current row, the only one, R1.
            list.tsbEdit.PerformClick()
        End Using
        Assert.Equal("Best service", dbSELECT("SELECT subject FROM c_reward WHERE id='R1'").Rows(0)(0))
        ' Grid column 3 shows the subject, so the list itself was refreshed after the detail form
        ' closed.
        Assert.Equal("Best service", list.DataGridView1(3, 0).Value)
        list.Dispose()
    End Sub

    <Fact>
    Public Sub LoandefDetailAddsASchemeWithoutEndDate()
        FreshStart()
        Dim list As New loandef
        list.Show()
        Using d As New Dialogs(work(Of loandef_detail)(Sub(l)
                                                           l.tName.Text = "Emergency loan"
                                                           ' The amount is typed with a thousands separator;
                                                           ' the assertion below expects 20000 stored.
                                                           l.tAmtMax.Text = "20,000"
                                                           ' A non-numeric interest must make the first save
                                                           ' fail, so the table holds one row after the
                                                           ' corrected second save.
                                                           l.tInterest.Text = "oops"
                                                           l.tsbSAVE.PerformClick()
                                                           l.tInterest.Text = "1.5"
                                                           l.tsbSAVE.PerformClick()
                                                       End Sub))
            list.tsbAdd.PerformClick()
        End Using
        Dim rows As DataTable = dbSELECT("SELECT name, amt_max, interest, dateto FROM c_loandef")
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal(20000, CDbl(rows.Rows(0)("amt_max")))
        Assert.Equal(1.5, CDbl(rows.Rows(0)("interest")))
        ' No end date was set, so dateto stays NULL.
        Assert.True(IsDBNull(rows.Rows(0)("dateto")))
        Assert.Equal("Emergency loan", list.DataGridView1(0, 0).Value)
        ' The history holds one entry, so the refused save left no trace.
        Assert.Equal(1, historyRows(list.tsbLog))
        list.Dispose()
    End Sub

    <Fact>
    Public Sub ReligionEditorRefusesToDeleteAReligionInUseAndPersonalListsTheNewOne()
        FreshStart()
        ' The editors below are used while signed in as "admin".
        drarobex.userName = "admin"
        ' personal selects the first row of each of its lists.
        For Each t As String In {"NamePrefix", "Nationality", "Race", "MaritalStatus", "MilitaryStatus", "Religion"}
            dbSAVE("DELETE FROM " & t)
            ' Each table gets a single row with ID 1, named after the table, so personal's lists
            ' all have a first row to select.
            dbSAVE("INSERT INTO " & t & "(ID, Name) VALUES(1, @p0)", t & " 1")
        Next
        addEmp("E1", "A001", "Somsri", "Rakdee", "Clerk")
        Dim f As New personal With {.targetID = "E1"}
        f.Show()
        Using d As New Dialogs(work(Of Ref_PIM_Religion)(Sub(r)
                                                             r.tName.Text = "Islam"
                                                             ' Islam is added as a second religion beside the
                                                             ' seeded one, which the employee uses.
                                                             r.bAdd.PerformClick()
                                                             ' The remove acts on the editor's current row. The
                                                             ' message asserted below shows it hit the religion
                                                             ' in use, and the count of 2 shows nothing was
                                                             ' deleted.
                                                             r.bRemove.PerformClick()
                                                         End Sub))
            f.bMoreReligion.PerformClick()
        End Using
        Assert.Contains(messages, Function(m) m.StartsWith("Can't delete ! Employee [A001 : Somsri Rakdee]"))
        Assert.Equal(2, dbSELECT("SELECT ID FROM Religion").Rows.Count)
        ' After the editor closes, personal's religion combo lists the newly added name.
        Assert.Contains("Islam", f.cbbReligion.Items.Cast(Of DataRowView)().Select(Function(r) r("Name").ToString))
        f.Dispose()
    End Sub

    <Fact>
    Public Sub ReportMethodEditorKeepsAMethodALinkUsesAndDeletesAnUnusedOne()
        FreshStart()
        drarobex.userName = "admin"
        addEmp("E1", "A001", "Somsri", "Rakdee", "Clerk")
        ' The schema's seeds: 1 Direct, 2 Indirect.
        dbSAVE("INSERT INTO SubordinatePerEmp(EmpID, SubordinateID, ReportMethodID) VALUES('E1', 'E9', 1)")
        drarobex.mySpace = "' '"
        Dim f As New report_to With {.targetID = "E1"}
        f.Show()
        Using d As New Dialogs(work(Of Ref_PIM_ReportMethod)(Sub(r)
                                                                 ' The first remove acts on the current row, Direct,
                                                                 ' which is in use; the assertion that Direct
                                                                 ' survives shows it was refused.
                                                                 r.bRemove.PerformClick()
                                                                 ' Column 1 of row 1 selects Indirect, which nothing
                                                                 ' links to, so this remove goes through.
                                                                 r.DataGridView1.CurrentCell = r.DataGridView1(1, 1)
                                                                 r.bRemove.PerformClick()
                                                                 r.tName.Text = "Weekly mail"
                                                                 r.bAdd.PerformClick()
                                                             End Sub))
            f.bMoreReportMethod.PerformClick()
        End Using
        Dim names As IEnumerable(Of String) = f.cbbReportMethod.Items.Cast(Of DataRowView)().Select(Function(r) r("Name").ToString)
        Assert.Equal({"Direct", "Weekly mail"}, names.OrderBy(Function(n) n))
        ' The asserted ID 2 is the one Indirect held before it was deleted.
        Assert.Equal(2, CInt(dbSELECT("SELECT ID FROM ReportMethod WHERE Name='Weekly mail'").Rows(0)(0)))
        f.Dispose()
    End Sub

    <Fact>
    Public Sub AssignJobToListsTheWorkersOfThePlantChosen()
        FreshStart()
        ' There are two plants; the workers below are split across them through their work orders.
        dbSAVE("INSERT INTO CompanyBranch(branchId, branchName) VALUES('B1', 'Bangkok'), ('B2', 'Rayong')")
        dbSAVE("INSERT INTO Ref_Employee(ID, Name) VALUES('W1', 'Anan'), ('W2', 'Boon')")
        ' W2 has two orders at B2, in statuses 1 and 3. The asserted Jobs count of 2 shows both
        ' statuses are counted, and W1 at B1 must not appear.
        dbSAVE("INSERT INTO MntWO(JobID, WoStatus, WrkID, PlantID) VALUES('J1', 1, 'W1', 'B1'), ('J2', 1, 'W2', 'B2'), ('J3', 3, 'W2', 'B2')")
        Dim c As New ctrlAssignJobTo
        ' This value is shared state on drarobex, so the Finally restores it whatever the test
        ' does, and later tests read the usual value.
        drarobex.isDesktopVerison = False
        Try
            Using d As New Dialogs(New Action(Of Form)(Sub(w)
                                                           Dim a As Ask_Plant = CType(w, Ask_Plant)
                                                           ' "All plants" is unticked first so the chosen
                                                           ' plant, B2, is the one applied.
                                                           a.cbAllPlant.Checked = False
                                                           a.comboPlant.SelectedValue = "B2"
                                                           a.OK_Button.PerformClick()
                                                       End Sub))
                c.bFilterPlant.PerformClick()
            End Using
        Finally
            drarobex.isDesktopVerison = True
        End Try
        Assert.Equal("B2", c.plantID)
        Dim workers As DataTable = CType(c.comboAssignTo.DataSource, DataTable)
        Assert.Equal({"Boon"}, workers.Rows.Cast(Of DataRow)().Select(Function(r) r("Name")))
        Assert.Equal(2, CInt(workers.Rows(0)("Jobs")))
    End Sub
End Class
