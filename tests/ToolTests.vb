Imports System.Reflection
Imports tool

''' <summary>The tool part's jobs, from tool's own start or as main.vb opens each form.</summary>
Public Class ToolTests

    ''' <summary>tool's own start on a fresh database, signed in.</summary>
    Private Function signIn(Optional usr As String = "admin", Optional pwd As String = "admin", Optional fresh As Boolean = True) As _0_Init
        ' Passing fresh as False keeps the current database, so a test can seed Login rows after
        ' its own FreshStart and still sign in with them.
        If fresh Then FreshStart()
        Dim f As New _0_Init
        f.Show()
        f.tUsr.Text = usr
        f.tPwd.Text = pwd
        ' The login click runs inside a Dialogs, so a refused login's message box is closed with
        ' OK and the test carries on with the form still shown.
        click(f.bLogin)
        Return f
    End Function

    ''' <summary>
    ''' Returns the first column of the first row, or Nothing when the query finds no rows; tests
    ''' use the Nothing case to prove a row was deleted.
    ''' </summary>
    Private Function cell(sql As String, ParamArray values() As Object) As Object
        Dim dt As DataTable = dbSELECT(sql, values)
        Return If(dt.Rows.Count = 0, Nothing, dt.Rows(0)(0))
    End Function

    ''' <summary>Clicks a button and answers the windows it opens.</summary>
    Private Function click(b As Object, ParamArray answers() As Object) As List(Of String)
        ' The Dialogs is created before the click, so it skips windows already open and answers
        ' only those the click opens, in the order they appear.
        Using d As New Dialogs(answers)
            ' b is an Object, so the call is late-bound and both Button and ToolStripButton
            ' controls can be passed.
            b.PerformClick()
            ' The returned list is still readable after the Using block, because Dispose only
            ' stops and disposes the timer.
            Return d.Messages
        End Using
    End Function

    ''' <summary>Works a window once its timer tick is over, so the windows it opens are answered too.</summary>
    Private Function act(Of T As Form)(a As Action(Of T)) As Action(Of Form)
        ' BeginInvoke posts the work to the window's own message queue. The timer tick therefore
        ' returns at once and keeps firing while the action runs, so windows the action opens get
        ' the next answers in the queue. The form's thread is also used, which matters for a box
        ' opened by a worker thread.
        Return Sub(f) f.BeginInvoke(Sub() a(CType(f, T)))
    End Function

    Private Sub doubleClick(c As Control)
        ' OnMouseDoubleClick is protected, so it is invoked through reflection. The event carries
        ' a left button, two clicks, position (1,1) and no wheel delta, so MouseDoubleClick
        ' handlers run without real mouse input.
        GetType(Control).GetMethod("OnMouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New MouseEventArgs(MouseButtons.Left, 2, 1, 1, 0)})
    End Sub

    Private Function aPicture() As String
        ' The same temp path is used on every call, so each call overwrites the previous picture.
        Dim png As String = Path.Combine(Path.GetTempPath(), "tooltest.png")
        ' A blank 40 by 30 bitmap; the company test checks that the stored logo is still 40 pixels
        ' wide.
        Using b As New Bitmap(40, 30)
            b.Save(png, Imaging.ImageFormat.Png)
        End Using
        Return png
    End Function

    ''' <summary>
    ''' Passed as an answer, it closes the next window with OK. Message boxes with no answer left
    ''' close with OK anyway, so repeated OKs mainly record how many boxes the test expects.
    ''' </summary>
    Private Const OK As DialogResult = DialogResult.OK

    <Fact>
    Public Sub ToolStartSignsInAgainstLogin()
        ' A wrong password leaves the form locked: Panel1 stays disabled and userName stays empty,
        ' as FreshStart left it.
        Using init As _0_Init = signIn("admin", "wrong")
            Assert.False(init.Panel1.Enabled)
            Assert.Equal("", userName)
            init.tPwd.Text = "admin"
            ' Assert.Empty shows that a correct login raises no message box at all.
            Assert.Empty(click(init.bLogin))
            Assert.True(init.Panel1.Enabled)
            Assert.Equal("Administrator", userNameFULL)
            ' The test expects the admin of a fresh database to have level 9.
            Assert.Equal(9, AllowMaxLevel)
        End Using
    End Sub

    <Fact>
    Public Sub ToolStartOpensTheServerSettingsWithLoginsKey()
        ' The value is written inside the dialog action and checked only after both forms are
        ' disposed.
        Dim shown As String = ""
        Using init As _0_Init = signIn()
            ' act defers the read until the dbconfig window is shown and its tick has ended; Close
            ' then lets the click return.
            click(init.bDbConfig, act(Of dbconfig)(Sub(f)
                                                       shown = f.tServer.Text & " " & f.tDatabase.Text & " " & f.tUser.Text
                                                       f.Close()
                                                   End Sub))
        End Using
        ' These three values are the server, database and user from TestKit.ServerDb.
        Assert.Equal("127.0.0.1 enterprise enterprise", shown)
    End Sub

    <Fact>
    Public Sub ToolAdminRunsTypedSqlAndEncodes()
        ' Both values are captured inside the tool_admin window, because the window is gone by the
        ' time the asserts run.
        Dim rows As Integer, text As String = ""
        Using init As _0_Init = signIn()
            click(init.bToolAdmin, act(Of tool_admin)(Sub(f)
                                                          f.tCmt.Text = "SELECT Username FROM Login"
                                                          ' Submitting runs the typed SQL and fills
                                                          ' DataGridView1 with the result.
                                                          f.tsbSubmit.PerformClick()
                                                          rows = f.DataGridView1.RowCount
                                                          f.tCmt.Text = "abc"
                                                          ' This label turns the text into the text followed
                                                          ' by its Encode result in brackets, as the second
                                                          ' assert expects.
                                                          f.ToolStripLabel2.PerformClick()
                                                          text = f.tCmt.Text
                                                          ' Setting DialogResult ends the modal loop, which
                                                          ' returns control to click.
                                                          f.DialogResult = DialogResult.Cancel
                                                      End Sub))
        End Using
        ' A fresh database holds only the admin login, so the grid shows one row.
        Assert.Equal(1, rows)
        Assert.Equal("abc [" & Encode("abc") & "]", text)
    End Sub

    ''' <summary>
    ''' Written as the status of the seeded invoice and bill rows below, so the pickers list them.
    ''' </summary>
    Private Const Done As String = "เสร็จเรียบร้อย"

    <Fact>
    Public Sub PickersShowWhatWasPicked()
        Using init As _0_Init = signIn()
            dbSAVE("INSERT INTO Ref_Customer(custID, custName, Mail, Phone, Fax, Addr, AddrShipTo, Grade, WebSite, contactName, contactInfo, Remark, contactPosition, taxID, Province, ZipCode) VALUES('C1', 'Acme', '', '02', '', 'Road 1', '', 'A', '', 'Jim', '', '', '', '', 'Bangkok', '10100')")
            dbSAVE("INSERT INTO Ref_Employee(ID, Name, position, Phone, Mail) VALUES('E1', 'Somchai', 'Clerk', '', '')")
            ' The status is passed as @p0 rather than typed into the SQL text.
            dbSAVE("INSERT INTO c_iv(id, doc_date, due_date, id_cust, amt, vat, wht, netamt, deposit, by_emp, status, remark) VALUES('IV1', '2024-01-05', '2024-02-05', 'C1', 100, 7, 3, 104, 0, 'Somchai', @p0, '')", Done)
            dbSAVE("INSERT INTO c_bl(id, doc_date, due_date, id_cust, amt, vat, wht, netamt, deposit, status) VALUES('BL1', '2024-01-06', '2024-02-06', 'C1', 200, 14, 6, 208, 0, @p0)", Done)
            dbSAVE("INSERT INTO c_qt(id, rev, doc_date, id_cust, netamt, by_emp, status, remark) VALUES('QT1', 2, '2024-01-01', 'C1', 50, 'Somchai', '', '')")
            ' Presses whichever confirm button the picker has. If it has neither OK_Button nor
            ' bSubmit, First throws and the test fails.
            Dim ok As Action(Of Form) = Sub(f) Descendants(f).OfType(Of Button)().First(Function(b) b.Name = "OK_Button" OrElse b.Name = "bSubmit").PerformClick()

            ' Each picker opens modally and confirms its first row; the pick then shows in tResult
            ' on the init form.
            click(init.bSelectCustomer, ok)
            Assert.StartsWith("C1 : Acme", init.tResult.Text)
            click(init.bSelectEmp, ok)
            Assert.Equal("E1 : Somchai", init.tResult.Text)
            click(init.bSelectForbill, ok)
            ' The doc_date 2024-01-05 is shown day first as 05/01/2024, and the net amount comes
            ' from netamt 104.
            Assert.StartsWith("IV1 : invoice 05/01/2024", init.tResult.Text)
            Assert.Contains("net 104", init.tResult.Text)
            click(init.bSelectReceipt, ok)
            Assert.StartsWith("BL1 : 06/01/2024", init.tResult.Text)
            ' With cbInvoice checked, the receipt picker lists invoices, so IV1 is picked instead
            ' of BL1.
            init.cbInvoice.Checked = True
            click(init.bSelectReceipt, ok)
            Assert.StartsWith("IV1", init.tResult.Text)
            click(init.bSelectIv, ok)
            Assert.Equal("IV1", init.tResult.Text)
            click(init.bSelectQt, ok)
            ' The revision number 2 from c_qt is appended after "rev".
            Assert.Equal("QT1 rev 2", init.tResult.Text)
        End Using
    End Sub

    <Fact>
    Public Sub BranchAddEditDeleteButNotTheMainBranch()
        ' The branch form is opened only after sign-in, and both are disposed together at the end.
        Using init As _0_Init = signIn(), f As New branch
            f.Show()
            f.tbADD.PerformClick()
            f.tID.Text = "B02" : f.tName.Text = "Chiang Mai" : f.tTax.Text = "0002" : f.tSso.Text = "000002"
            ' The first save inserts B02; up to two message boxes are expected.
            click(f.tbSAVE, OK, OK)
            ' Selecting B02 loads it into the fields, so the next save updates the row instead of
            ' inserting one.
            f.lbBranch.SelectedValue = "B02"
            f.tPhone.Text = "053"
            click(f.tbSAVE, OK, OK)
            Assert.Equal("053", cell("SELECT Phone FROM CompanyBranch WHERE branchID='B02'"))
            ' After the delete, cell returns Nothing for B02.
            click(f.tbDELETE, OK, OK)
            Assert.Null(cell("SELECT branchID FROM CompanyBranch WHERE branchID='B02'"))

            ' A refused duplicate ID leaves the form adding: the corrected ID is added, the main branch untouched.
            f.tbADD.PerformClick()
            ' 00000 is the ID of the existing main branch, so this save is refused as a duplicate.
            f.tID.Text = "00000" : f.tName.Text = "Lampang" : f.tTax.Text = "0003" : f.tSso.Text = "000003"
            ' Last() takes the final message box text of the refused save.
            Assert.Equal("รหัสสาขาซ้ำ!", click(f.tbSAVE, OK, OK).Last())
            ' The branch name is still Head Office, so the refused insert did not overwrite the
            ' existing row.
            Assert.Equal("Head Office", cell("SELECT branchName FROM CompanyBranch WHERE branchID='00000'"))
            ' Only the ID changes; the form is still in adding mode, so this save inserts B03 with
            ' the other fields kept.
            f.tID.Text = "B03"
            click(f.tbSAVE, OK, OK)
            Assert.Equal("Lampang", cell("SELECT branchName FROM CompanyBranch WHERE branchID='B03'"))

            f.lbBranch.SelectedValue = "00000"
            ' No answers are passed, so the message box closes with OK by default; (0) is its
            ' text.
            Assert.Contains("ลบไม่ได้! เพราะถูกเลือกเป็นสาขาหลัก", click(f.tbDELETE)(0))
            Assert.NotNull(cell("SELECT branchID FROM CompanyBranch WHERE branchID='00000'"))
        End Using
    End Sub

    <Fact>
    Public Sub CompanyEditsTheCompanyRowItsMainBranchAddressAndLogo()
        Using init As _0_Init = signIn(), f As New company
            f.Show()
            ' The test expects a fresh company to show VAT 7.
            Assert.Equal("7", f.tVAT.Text)
            f.tName.Text = "บริษัท เอ"
            f.tRegisterID.Text = "1-2345-67890-12-3"
            f.tVAT.Text = "10"
            f.tAddress.Text = "1 Silom"
            ' The typed fields are saved before the logo is set.
            click(f.tbSAVE, OK, OK)
            Dim png As String = aPicture()
            ' A double-click is not a button click, so a Dialogs is used directly; it fills the
            ' file dialog that the picture control opens.
            Using New Dialogs(act(Of Form)(Sub(d) FillFileDialog(d, png)))
                doubleClick(f.myPicLogo.PictureBox1)
            End Using
        End Using
        ' The row is read through the vCompany view after both forms are disposed.
        Dim row As DataRow = dbSELECT("SELECT * FROM vCompany").Rows(0)
        Assert.Equal("บริษัท เอ", row("Name"))
        ' The VAT typed as 10 is expected back as the fraction 0.1, compared to six decimal
        ' places.
        Assert.Equal(0.1, CDbl(row("VAT")), 6)
        Assert.Equal("1 Silom", row("Address"))
        ' The stored logo keeps the 40-pixel width given by aPicture.
        Assert.Equal(40, viewFileSqlite("logo", "imagecompany").Width)
    End Sub

    <Fact>
    Public Sub CategoryUnitAndVendorListsAddAndDelete()
        Using init As _0_Init = signIn()
            ' unit and vendor are held in a category variable, so they must derive from category
            ' and share its tName, bAdd, bRemove and grid.
            For Each f As category In {New category, New unit, New vendor}
                Using f
                    f.Show()
                    f.tName.Text = "Box"
                    ' One OK answers the message box from the add; the grid then holds the single
                    ' new row.
                    click(f.bAdd, OK)
                    Assert.Equal(1, f.DataGridView1.RowCount)
                    click(f.bRemove, OK)
                    Assert.Equal(0, f.DataGridView1.RowCount)
                End Using
            Next
        End Using
        ' Three forms times one add and one remove each gives the six HistLog rows expected.
        Assert.Equal(6, dbSELECT("SELECT ID FROM HistLog WHERE Module IN ('category', 'unit', 'vendor')").Rows.Count)
    End Sub

    Private Function aFile() As String
        Dim txt As String = Path.Combine(Path.GetTempPath(), "tooltest.txt")
        ' The text is fixed, and the attachment tables record only the file name tooltest.txt.
        File.WriteAllText(txt, "quotation terms")
        Return txt
    End Function

    Private Sub seedProductLists()
        ' A product needs one category, unit and vendor to exist; they are the only rows, so the
        ' asserts can expect Spare, U1 and V1.
        dbSAVE("INSERT INTO MntRefCategory(ID, Name) VALUES(1, 'Spare')")
        dbSAVE("INSERT INTO MntRefUnit(ID, Name) VALUES('U1', 'Piece')")
        dbSAVE("INSERT INTO MntRefVendor(ID, Name) VALUES('V1', 'Siam Parts')")
    End Sub

    <Fact>
    Public Sub ProductAddWithAlternatePartPictureAttachmentAndFilter()
        Using init As _0_Init = signIn(), f As New product
            seedProductLists()
            f.Show()
            ' A new product raises no message box; its generated ID is kept in tPartName.Tag.
            Assert.Empty(click(f.tsbAdd))
            Dim id As String = f.tPartName.Tag
            f.tPartName.Text = "Bolt"
            f.tQty.Text = "5"
            click(f.tsbSAVE, OK, OK)
            ' Answers are used in opening order: product_alter first, then product_alter_ask
            ' opened by its bAdd, then two OKs. act lets the product_alter action run outside the
            ' tick, so the nested window is answered too.
            click(f.bMoreAlternatePart, act(Of product_alter)(Sub(a)
                                                                  a.bAdd.PerformClick()
                                                                  a.Close()
                                                              End Sub),
                  act(Of product_alter_ask)(Sub(k)
                                                k.tName.Text = "Bolt B"
                                                k.tID.Text = "SP-1"
                                                k.tPrice.Text = "12"
                                                k.bSave.PerformClick()
                                            End Sub), OK, OK)
            Dim png As String = aPicture(), txt As String = aFile()
            ' A plain Action runs inside the tick itself, which is enough to fill and confirm the
            ' file dialog.
            Using New Dialogs(New Action(Of Form)(Sub(d) FillFileDialog(d, png)))
                doubleClick(f.myPic1.PictureBox1)
            End Using
            click(f.myAttachFile.bAdd, New Action(Of Form)(Sub(d) FillFileDialog(d, txt)))

            ' One query checks the name together with the seeded category, unit and the quantity
            ' 5.
            Assert.Equal("Bolt", cell("SELECT PartName FROM Ref_Product WHERE PartID=@p0 AND CategoryName='Spare' AND UnitID='U1' AND Qty=5", id))
            ' The alternate part gets vendor V1, the only vendor seeded.
            Assert.Equal("V1", cell("SELECT vendorID FROM MntAssetPartAlter WHERE MainPartID=@p0 AND Name='Bolt B' AND Price=12", id))
            Assert.Equal(1, f.gridAlterPart.RowCount)
            ' The picture from myPic1 is stored under the part ID with the suffix _1.
            Assert.NotNull(cell("SELECT ID FROM c_img_prod WHERE ID=@p0", id & "_1"))
            Assert.Equal("tooltest.txt", cell("SELECT Name FROM attachMntPart WHERE ID=@p0", id))

            click(f.tsbFilter, act(Of product_filter)(Sub(p)
                                                          p.tName.Text = "Nut"
                                                          p.OK_Button.PerformClick()
                                                      End Sub))
            ' No part matches the Nut filter, so the list is empty.
            Assert.Equal(0, f.lbPart.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ProductInUseIsNotDeleted()
        Using init As _0_Init = signIn(), f As New product
            seedProductLists()
            f.Show()
            click(f.tsbAdd)
            Dim id As String = f.tPartName.Tag
            ' A MntStock row that refers to the part is enough to block its deletion.
            dbSAVE("INSERT INTO MntStock(partID) VALUES(@p0)", id)
            Assert.Contains("Part still in machine stock. Can't delete !", click(f.tsbRemove, OK, OK))
            Assert.NotNull(cell("SELECT PartID FROM Ref_Product WHERE PartID=@p0", id))
            ' Once the stock row is gone, the same remove succeeds.
            dbSAVE("DELETE FROM MntStock")
            click(f.tsbRemove, OK, OK)
            Assert.Null(cell("SELECT PartID FROM Ref_Product WHERE PartID=@p0", id))
        End Using
    End Sub

    <Fact>
    Public Sub CustomerAddEditPicturesAttachmentAndFilter()
        Using init As _0_Init = signIn(), f As New cust
            f.Show()
            ' The customer ID is not typed, so it is looked up afterwards by name and the edited
            ' phone.
            f.tbADD.PerformClick()
            f.tCustName.Text = "Acme"
            f.tCustProvince.Text = "Bangkok"
            click(f.tbSAVE, OK, OK)
            f.tCustPhone.Text = "02-111"
            ' The second save must update the same row, because the lookup below also matches on
            ' the new phone.
            click(f.tbSAVE, OK, OK)
            Dim id As String = cell("SELECT custID FROM Ref_Customer WHERE custName='Acme' AND Phone='02-111'")
            Dim png As String = aPicture(), txt As String = aFile()
            Using New Dialogs(New Action(Of Form)(Sub(d) FillFileDialog(d, png)))
                doubleClick(f.myPicSupplierContact.PictureBox1)
            End Using
            click(f.myAttachFile.bAdd, New Action(Of Form)(Sub(d) FillFileDialog(d, txt)))
            ' The contact picture is stored under the customer ID with the suffix _Person.
            Assert.NotNull(cell("SELECT ID FROM imageMntCustomer WHERE ID=@p0", id & "_Person"))
            Assert.Equal("tooltest.txt", cell("SELECT Name FROM attachCust WHERE ID=@p0", id))

            click(f.tsbFilter, act(Of cust_filter)(Sub(c)
                                                       c.tFilterProvince.Text = "Chiang Mai"
                                                       c.bFilter.PerformClick()
                                                   End Sub))
            ' No customer is in Chiang Mai, so the filtered list is empty.
            Assert.Equal(0, f.lbCustomer.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub CustomerExportThenImportGivesTheSameRows()
        ' show joins the fields with "," and the rows with "|", so comparing two strings compares
        ' every listed column of every row in custID order.
        Const rows As String = "SELECT custID, custName, taxID, contactName, contactPosition, ContactInfo, Addr, Province, Country, ZipCode, Phone, Fax, Mail, WebSite, Remark FROM Ref_Customer ORDER BY custID"
        Dim show As Func(Of String) = Function() String.Join("|", dbSELECT(rows).Rows.Cast(Of DataRow)().Select(Function(r) String.Join(",", r.ItemArray)))
        Dim xlsx As String = Path.Combine(Path.GetTempPath(), "customer_test.xlsx")
        ' Deleting first means no file from an earlier run exists at the path before the export.
        File.Delete(xlsx)
        Using init As _0_Init = signIn(), f As New cust
            For Each c As String In {"C1", "C2"}
                ' || is string concatenation, giving the names "Name C1" and "Name C2".
                dbSAVE("INSERT INTO Ref_Customer(custID, custName, taxID, contactName, contactPosition, ContactInfo, Addr, Province, Country, ZipCode, Phone, Fax, Mail, WebSite, Remark) VALUES(@p0, 'Name ' || @p0, '0105', 'Jim', 'Buyer', 'ext 2', '1 Road', 'Bangkok', 'Thailand', '10100', '02-1', '02-2', 'a@b.th', 'b.th', 'ok')", c)
            Next
            Dim before As String = show()
            f.Show()
            ' The export's save dialog gets the xlsx path.
            click(f.tsbExport, New Action(Of Form)(Sub(d) FillFileDialog(d, xlsx)))
            ' The import's last message box belongs to its worker thread: it is answered on that thread.
            Using d As New Dialogs(New Action(Of Form)(Sub(x) FillFileDialog(x, xlsx)), act(Of Form)(Sub(m) m.DialogResult = OK))
                f.tsbImport.PerformClick()
                ' The loop pumps messages for up to 30 seconds, so the timer keeps ticking while
                ' the import runs. It stops as soon as the expected message text has been
                ' recorded.
                Dim until As Date = Now.AddSeconds(30)
                While Not d.Messages.Contains("เรียบร้อย") AndAlso Now < until
                    Application.DoEvents()
                End While
            End Using
            ' After the round trip, the rows must be identical field by field.
            Assert.Equal(before, show())
            Assert.Equal(2, f.lbCustomer.Items.Count)
        End Using
    End Sub

    Private Sub selectRow(grid As DataGridView, value As String)
        ' First throws when no row's first cell matches, which fails the test at the selection.
        grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) r.Cells(0).Value.ToString() = value).Cells(0)
    End Sub

    Private Function addAccount(f As select_acc, type As String, name As String) As List(Of String)
        ' The first window that opens gets OK, and the second is worked as the select_acc_edit
        ' window.
        Return click(f.bAdd, OK, act(Of select_acc_edit)(Sub(e)
                                                             ' The type is set by SelectedValue; the test uses
                                                             ' "1" and "4".
                                                             e.cbbType.SelectedValue = type
                                                             e.tName.Text = name
                                                             e.tsbSAVE.PerformClick()
                                                             e.Close()
                                                         End Sub))
    End Function

    <Fact>
    Public Sub AccountsAreNumberedPerTypeAndEdited()
        Using init As _0_Init = signIn(), f As New select_acc
            f.Show()
            addAccount(f, "1", "Cash")
            addAccount(f, "1", "Bank")
            addAccount(f, "4", "Rent")
            ' Each ID is the type digit followed by a six-digit running number per type: two
            ' accounts of type 1 give 1000001 and 1000002, and the first of type 4 gives 4000001.
            Assert.Equal({"1000001", "1000002", "4000001"}, dbSELECT("SELECT id FROM c_acc ORDER BY id").Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString()))
            selectRow(f.DataGridView1, "1000002")
            click(f.bEdit, act(Of select_acc_edit)(Sub(e)
                                                       e.tName.Text = "Bank BKK"
                                                       e.tsbSAVE.PerformClick()
                                                       e.Close()
                                                   End Sub))
            ' The vc_acc view is expected to name type 1 as Assets.
            Assert.Equal("Bank BKK", cell("SELECT name FROM vc_acc WHERE id='1000002' AND types_name='Assets'"))
        End Using
    End Sub

    <Fact>
    Public Sub AccountInUseIsNotDeleted()
        Using init As _0_Init = signIn(), f As New select_acc
            f.Show()
            addAccount(f, "1", "Cash")
            addAccount(f, "4", "Rent")
            ' A c_receivable row that uses account 1000001 makes the account count as in use.
            dbSAVE("INSERT INTO c_receivable(id, id_acc) VALUES('R1', '1000001')")
            selectRow(f.DataGridView1, "1000001")
            ' The refusal names the transaction ID R1 that uses the account.
            Assert.Equal("Can't delete! It still used by transaction [ R1 ]", click(f.bRemove)(0))
            selectRow(f.DataGridView1, "4000001")
            click(f.bRemove, OK)
            ' Only the Cash account remains after Rent is removed.
            Assert.Equal(1, f.DataGridView1.RowCount)
        End Using
    End Sub

    <Fact>
    Public Sub UserAddResetPasswordAndDelete()
        Using init As _0_Init = signIn(), f As New user
            f.Show()
            f.ToolStripButtonNEW.PerformClick()
            f.tUsername.Text = "somchai"
            f.tOwner.Text = "Somchai K."
            click(f.tsbSAVE, OK, OK)
            ' The test expects the new user's stored password to equal AES_Encrypt("somchai",
            ' "123456").
            Assert.Equal(AES_Encrypt("somchai", "123456"), cell("SELECT Password FROM Login WHERE Username='somchai'"))
            ' 0L because the value comes back as a Long, and Assert.Equal compares the type as
            ' well.
            Assert.Equal(0L, cell("SELECT ref_part FROM RightRef WHERE Username='somchai'"))
            selectRow(f.DataGridView1, "somchai")
            ' On the password tab, the same save button stores the new password.
            f.tcMain.SelectedTab = f.TabPagePWD
            f.tPassword.Text = "newpass"
            f.tConfirmPassword.Text = "newpass"
            click(f.tsbSAVE, OK, OK)
            Assert.Equal(AES_Encrypt("newpass", "123456"), cell("SELECT Password FROM Login WHERE Username='somchai'"))
            selectRow(f.DataGridView1, "somchai")
            click(f.tsbDELETE, OK, OK)
            Assert.Null(cell("SELECT Username FROM Login WHERE Username='somchai'"))
        End Using
    End Sub

    <Fact>
    Public Sub UserCannotDeleteItselfOrAdmin()
        ' Fresh start here, then sign-in with fresh False, so the boss rows inserted below
        ' survive.
        FreshStart()
        dbSAVE("INSERT INTO Login(Username, Password, Owner, EmpID, AllowMaxLevel) VALUES('boss', @p0, 'Boss', '', 9)", AES_Encrypt("boss1", "123456"))
        dbSAVE("INSERT INTO RightAPP(Username, user) VALUES('boss', 2)")
        Using init As _0_Init = signIn("boss", "boss1", False), f As New user
            f.Show()
            selectRow(f.DataGridView1, "admin")
            ' Deletion is disabled while the admin row is selected.
            Assert.False(f.tsbDELETE.Enabled)
            selectRow(f.DataGridView1, "boss")
            Assert.Equal("Can't delete while currently using !", click(f.tsbDELETE)(0))
        End Using
        ' Neither refusal removed a row, so admin and boss are both still there.
        Assert.Equal(2, dbSELECT("SELECT Username FROM Login").Rows.Count)
    End Sub

    <Fact>
    Public Sub ChangePasswordThenSignInWithIt()
        Using init As _0_Init = signIn(), f As New change_pwd
            f.Show()
            f.tCurrentPwd.Text = "admin"
            f.tPwd.Text = "secret"
            f.tConfirmPwd.Text = "secret"
            click(f.tsbSave, OK, OK)
        End Using
        ' The second sign-in reuses the database, so it checks the changed password.
        Using init As _0_Init = signIn("admin", "secret", False)
            Assert.True(init.Panel1.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ChangePasswordRefusesAWrongCurrentOrShortPassword()
        Using init As _0_Init = signIn(), f As New change_pwd
            f.Show()
            f.tCurrentPwd.Text = "wrong"
            f.tPwd.Text = "secret"
            f.tConfirmPwd.Text = "secret"
            ' A wrong current password is refused before the new one is checked.
            Assert.Equal("รหัสผ่านไม่ถูกต้อง [รหัสผ่านปัจจุบัน] !", click(f.tsbSave)(0))
            f.tCurrentPwd.Text = "admin"
            f.tPwd.Text = "abc"
            f.tConfirmPwd.Text = "abc"
            Assert.Equal("รหัสผ่านสั้นเกินไป !", click(f.tsbSave)(0))
        End Using
        ' Both refusals left admin's stored password as it was.
        Assert.Equal(AES_Encrypt("admin", "123456"), cell("SELECT Password FROM Login WHERE Username='admin'"))
    End Sub

    <Fact>
    Public Sub LicenceWithAWrongSerialShowsRedAndSavesNone()
        Using init As _0_Init = signIn(), f As New sn With {.prodName = "mini Dorm"}
            f.Show()
            f.tCust.Text = "Acme Co."
            f.tSN.Text = "abcd-1234"
            ' The red colour is checked before OK is pressed.
            Assert.Equal(Color.Red, f.lSN.ForeColor)
            click(f.OK_Button, OK, OK)
        End Using
        ' After the wrong serial, the test expects the SN row to store the serial upper-cased and
        ' LicenseTo decoding to "None".
        Assert.False(isRegisteredLicense)
        Assert.Equal("None", Decode(cell("SELECT LicenseTo FROM SN")))
        Assert.Equal("ABCD-1234", cell("SELECT Serial FROM SN"))
    End Sub

    <Fact>
    Public Sub LicenceRefusesEmptyFields()
        Using init As _0_Init = signIn(), f As New sn With {.prodName = "mini Dorm"}
            f.Show()
            f.tCust.Text = ""
            f.tSN.Text = "X1"
            Assert.Equal("Require [License To] !", click(f.OK_Button)(0))
            f.tCust.Text = "Acme Co."
            f.tSN.Text = ""
            Assert.Equal("Require [Serial Number] !", click(f.OK_Button)(0))
        End Using
        ' Both refusals saved nothing, so the serial is still the empty value of a fresh database.
        Assert.Equal("", cell("SELECT Serial FROM SN"))
    End Sub

    <Fact>
    Public Sub ClearExamDbEmptiesBusinessDataAndKeepsSettings()
        Using init As _0_Init = signIn(), f As New clear_exam_db
            ' The rows are seeded after sign-in, so they are in the database the clear works on.
            dbSAVE("INSERT INTO Ref_Customer(custID, custName) VALUES('C1', 'Acme')")
            dbSAVE("INSERT INTO Ref_Employee(ID, Name) VALUES('E1', 'Somchai')")
            dbSAVE("INSERT INTO MntRefCategory(ID, Name) VALUES(1, 'Spare')")
            f.Show()
            click(f.bClear, OK, OK)
        End Using
        For Each t As String In {"Ref_Customer", "Ref_Employee"}
            Assert.Empty(dbSELECT("SELECT * FROM " & t).Rows)
        Next
        ' MntRefCategory keeps its seeded row, and HistLog is expected not to be empty.
        For Each t As String In {"Login", "RightRef", "Company", "CompanyBranch", "SN", "DB", "MntRefCategory", "HistLog"}
            Assert.NotEmpty(dbSELECT("SELECT * FROM " & t).Rows)
        Next
    End Sub

    <Fact>
    Public Sub LogShowsARecordsHistoryItsDeletionsAndExportsCsv()
        Dim csv As String = Path.Combine(Path.GetTempPath(), "tooltest.csv")
        File.Delete(csv)
        Dim history, deletions As Integer
        Using init As _0_Init = signIn(), f As New branch
            dbSAVE("INSERT INTO CompanyBranch(branchID, branchName, Address, AddressENG, Province, Country, ZipCode, Phone, Fax, SsoSiteCode, TaxSiteCode) VALUES('B02', 'Chiang Mai', '', '', '', '', '', '', '', '000002', '0002')")
            ' Three entries concern branch records; the cust entry, though its key is B02, belongs
            ' to another module.
            addLog("branch", "B02", "Add new branch B02 : Chiang Mai")
            addLog("branch", "B02", "Modify company branch info B02 : Chiang Mai")
            addLog("branch", "B03 : Phuket", "Delete branch record B03 : Phuket")
            addLog("cust", "B02", "Add new customer B02 : other")
            f.Show()
            f.lbBranch.SelectedValue = "B02"
            ' The log window is worked first, then the save dialog its export opens gets the csv
            ' path.
            click(f.tbLOG, act(Of log)(Sub(l)
                                           history = l.DataGridView1.RowCount
                                           l.rdShowDeleted.Checked = True
                                           ' With rdShowDeleted checked, the grid shows deletions
                                           ' instead of B02's history.
                                           deletions = l.DataGridView1.RowCount
                                           l.bExportExcel.PerformClick()
                                           l.Close()
                                       End Sub), New Action(Of Form)(Sub(d) FillFileDialog(d, csv)))
        End Using
        ' B02's history has its add and modify entries; the cust entry for B02 is not counted.
        Assert.Equal(2, history)
        Assert.Equal(1, deletions)
        ' The exported csv holds the deletion text, so the export wrote the grid as last shown.
        Assert.Contains("Delete branch record B03 : Phuket", File.ReadAllText(csv))
    End Sub
End Class
