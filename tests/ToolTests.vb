Imports System.Reflection
Imports tool

''' <summary>The tool part's jobs, from tool's own start or as main.vb opens each form.</summary>
Public Class ToolTests

    ''' <summary>tool's own start on a fresh database, signed in.</summary>
    Private Function signIn(Optional usr As String = "admin", Optional pwd As String = "admin", Optional fresh As Boolean = True) As _0_Init
        If fresh Then FreshStart()
        Dim f As New _0_Init
        f.Show()
        f.tUsr.Text = usr
        f.tPwd.Text = pwd
        click(f.bLogin)
        Return f
    End Function

    Private Function cell(sql As String, ParamArray values() As Object) As Object
        Dim dt As DataTable = dbSELECT(sql, values)
        Return If(dt.Rows.Count = 0, Nothing, dt.Rows(0)(0))
    End Function

    ''' <summary>Clicks a button and answers the windows it opens.</summary>
    Private Function click(b As Object, ParamArray answers() As Object) As List(Of String)
        Using d As New Dialogs(answers)
            b.PerformClick()
            Return d.Messages
        End Using
    End Function

    ''' <summary>Works a window once its timer tick is over, so the windows it opens are answered too.</summary>
    Private Function act(Of T As Form)(a As Action(Of T)) As Action(Of Form)
        Return Sub(f) f.BeginInvoke(Sub() a(CType(f, T)))
    End Function

    Private Sub doubleClick(c As Control)
        GetType(Control).GetMethod("OnMouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New MouseEventArgs(MouseButtons.Left, 2, 1, 1, 0)})
    End Sub

    Private Function aPicture() As String
        Dim png As String = Path.Combine(Path.GetTempPath(), "tooltest.png")
        Using b As New Bitmap(40, 30)
            b.Save(png, Imaging.ImageFormat.Png)
        End Using
        Return png
    End Function

    Private Const OK As DialogResult = DialogResult.OK

    <Fact>
    Public Sub ToolStartSignsInAgainstLogin()
        Using init As _0_Init = signIn("admin", "wrong")
            Assert.False(init.Panel1.Enabled)
            Assert.Equal("", userName)
            init.tPwd.Text = "admin"
            Assert.Empty(click(init.bLogin))
            Assert.True(init.Panel1.Enabled)
            Assert.Equal("Administrator", userNameFULL)
            Assert.Equal(9, AllowMaxLevel)
        End Using
    End Sub

    <Fact>
    Public Sub DbConfigReadsAndSavesTheServerRowWithLoginsKey()
        Dim shown As String = ""
        Using init As _0_Init = signIn()
            click(init.bDbConfig, act(Of dbconfig)(Sub(f)
                                                       shown = f.tServer.Text & " " & f.tDatabase.Text
                                                       f.tDatabase.Text = "other"
                                                       f.bSave.PerformClick()
                                                   End Sub), OK, OK)
        End Using
        Assert.Equal("127.0.0.1 enterprise", shown)
        Assert.Equal("other", AES_Decrypt(cell("SELECT Database FROM DB"), "123456"))
        Assert.Contains("Database=other;", connString_mySql)
    End Sub

    <Fact>
    Public Sub ToolAdminRunsTypedSqlAndEncodes()
        Dim rows As Integer, text As String = ""
        Using init As _0_Init = signIn()
            click(init.bToolAdmin, act(Of tool_admin)(Sub(f)
                                                          f.tCmt.Text = "SELECT Username FROM Login"
                                                          f.tsbSubmit.PerformClick()
                                                          rows = f.DataGridView1.RowCount
                                                          f.tCmt.Text = "abc"
                                                          f.ToolStripLabel2.PerformClick()
                                                          text = f.tCmt.Text
                                                          f.DialogResult = DialogResult.Cancel
                                                      End Sub))
        End Using
        Assert.Equal(1, rows)
        Assert.Equal("abc [" & Encode("abc") & "]", text)
    End Sub

    Private Const Done As String = "เสร็จเรียบร้อย"

    <Fact>
    Public Sub PickersShowWhatWasPicked()
        Using init As _0_Init = signIn()
            dbSAVE("INSERT INTO Ref_Customer(custID, custName, Mail, Phone, Fax, Addr, AddrShipTo, Grade, WebSite, contactName, contactInfo, Remark, contactPosition, taxID, Province, ZipCode) VALUES('C1', 'Acme', '', '02', '', 'Road 1', '', 'A', '', 'Jim', '', '', '', '', 'Bangkok', '10100')")
            dbSAVE("INSERT INTO Ref_Employee(ID, Name, position, Phone, Mail) VALUES('E1', 'Somchai', 'Clerk', '', '')")
            dbSAVE("INSERT INTO c_iv(id, doc_date, due_date, id_cust, amt, vat, wht, netamt, deposit, by_emp, status, remark) VALUES('IV1', '2024-01-05', '2024-02-05', 'C1', 100, 7, 3, 104, 0, 'Somchai', @p0, '')", Done)
            dbSAVE("INSERT INTO c_cn(id, doc_date, due_date, id_cust, amt, vat, netamt, status) VALUES('CN1', '2024-01-02', '2024-01-02', 'C1', 10, 0.7, 10.7, @p0)", Done)
            dbSAVE("INSERT INTO c_dn(id, doc_date, due_date, id_cust, amt, vat, netamt, status) VALUES('DN1', '2024-01-03', '2024-01-03', 'C1', 20, 1.4, 21.4, @p0)", Done)
            dbSAVE("INSERT INTO c_bl(id, doc_date, due_date, id_cust, amt, vat, wht, netamt, deposit, status) VALUES('BL1', '2024-01-06', '2024-02-06', 'C1', 200, 14, 6, 208, 0, @p0)", Done)
            dbSAVE("INSERT INTO c_qt(id, rev, doc_date, id_cust, netamt, by_emp, status, remark) VALUES('QT1', 2, '2024-01-01', 'C1', 50, 'Somchai', '', '')")
            Dim ok As Action(Of Form) = Sub(f) Descendants(f).OfType(Of Button)().First(Function(b) b.Name = "OK_Button" OrElse b.Name = "bSubmit").PerformClick()

            click(init.bSelectCustomer, ok)
            Assert.StartsWith("C1 : Acme", init.tResult.Text)
            click(init.bSelectEmp, ok)
            Assert.Equal("E1 : Somchai", init.tResult.Text)
            click(init.bSelectForbill, ok)
            Assert.StartsWith("IV1 : invoice 05/01/2024", init.tResult.Text)
            Assert.Contains("net 104", init.tResult.Text)
            click(init.bSelectReceipt, ok)
            Assert.StartsWith("BL1 : 06/01/2024", init.tResult.Text)
            init.cbInvoice.Checked = True
            click(init.bSelectReceipt, ok)
            Assert.StartsWith("IV1", init.tResult.Text)
            click(init.bSelectIv, ok)
            Assert.Equal("IV1", init.tResult.Text)
            click(init.bSelectQt, ok)
            Assert.Equal("QT1 rev 2", init.tResult.Text)
        End Using
    End Sub

    <Fact>
    Public Sub BranchAddEditDeleteButNotTheMainBranch()
        Using init As _0_Init = signIn(), f As New branch
            f.Show()
            f.tbADD.PerformClick()
            f.tID.Text = "B02" : f.tName.Text = "Chiang Mai" : f.tTax.Text = "0002" : f.tSso.Text = "000002"
            click(f.tbSAVE, OK, OK)
            f.lbBranch.SelectedValue = "B02"
            f.tPhone.Text = "053"
            click(f.tbSAVE, OK, OK)
            Assert.Equal("053", cell("SELECT Phone FROM CompanyBranch WHERE branchID='B02'"))
            click(f.tbDELETE, OK, OK)
            Assert.Null(cell("SELECT branchID FROM CompanyBranch WHERE branchID='B02'"))

            f.lbBranch.SelectedValue = "00000"
            Assert.Contains("ลบไม่ได้! เพราะถูกเลือกเป็นสาขาหลัก", click(f.tbDELETE)(0))
            Assert.NotNull(cell("SELECT branchID FROM CompanyBranch WHERE branchID='00000'"))
        End Using
    End Sub

    <Fact>
    Public Sub CompanyEditsTheCompanyRowItsMainBranchAddressAndLogo()
        Using init As _0_Init = signIn(), f As New company
            f.Show()
            Assert.Equal("7", f.tVAT.Text)
            f.tName.Text = "บริษัท เอ"
            f.tRegisterID.Text = "1-2345-67890-12-3"
            f.tVAT.Text = "10"
            f.tAddress.Text = "1 Silom"
            click(f.tbSAVE, OK, OK)
            Dim png As String = aPicture()
            Using New Dialogs(act(Of Form)(Sub(d) FillFileDialog(d, png)))
                doubleClick(f.myPicLogo.PictureBox1)
            End Using
        End Using
        Dim row As DataRow = dbSELECT("SELECT * FROM vCompany").Rows(0)
        Assert.Equal("บริษัท เอ", row("Name"))
        Assert.Equal(0.1, CDbl(row("VAT")), 6)
        Assert.Equal("1 Silom", row("Address"))
        Assert.Equal(40, viewFileSqlite("logo", "imagecompany").Width)
    End Sub

    <Fact>
    Public Sub CategoryUnitAndVendorListsAddAndDelete()
        Using init As _0_Init = signIn()
            For Each f As category In {New category, New unit, New vendor}
                Using f
                    f.Show()
                    f.tName.Text = "Box"
                    click(f.bAdd, OK)
                    Assert.Equal(1, f.DataGridView1.RowCount)
                    click(f.bRemove, OK)
                    Assert.Equal(0, f.DataGridView1.RowCount)
                End Using
            Next
        End Using
        Assert.Equal(6, dbSELECT("SELECT ID FROM HistLog WHERE Module IN ('category', 'unit', 'vendor')").Rows.Count)
    End Sub

    Private Function aFile() As String
        Dim txt As String = Path.Combine(Path.GetTempPath(), "tooltest.txt")
        File.WriteAllText(txt, "quotation terms")
        Return txt
    End Function

    Private Sub seedProductLists()
        dbSAVE("INSERT INTO MntRefCategory(ID, Name) VALUES(1, 'Spare')")
        dbSAVE("INSERT INTO MntRefUnit(ID, Name) VALUES('U1', 'Piece')")
        dbSAVE("INSERT INTO MntRefVendor(ID, Name) VALUES('V1', 'Siam Parts')")
    End Sub

    <Fact>
    Public Sub ProductAddWithAlternatePartPictureAttachmentAndFilter()
        Using init As _0_Init = signIn(), f As New product
            seedProductLists()
            f.Show()
            Assert.Empty(click(f.tsbAdd))
            Dim id As String = f.tPartName.Tag
            f.tPartName.Text = "Bolt"
            f.tQty.Text = "5"
            click(f.tsbSAVE, OK, OK)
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
            Using New Dialogs(New Action(Of Form)(Sub(d) FillFileDialog(d, png)))
                doubleClick(f.myPic1.PictureBox1)
            End Using
            click(f.myAttachFile.bAdd, New Action(Of Form)(Sub(d) FillFileDialog(d, txt)))

            Assert.Equal("Bolt", cell("SELECT PartName FROM Ref_Product WHERE PartID=@p0 AND CategoryName='Spare' AND UnitID='U1' AND Qty=5", id))
            Assert.Equal("V1", cell("SELECT vendorID FROM MntAssetPartAlter WHERE MainPartID=@p0 AND Name='Bolt B' AND Price=12", id))
            Assert.Equal(1, f.gridAlterPart.RowCount)
            Assert.NotNull(cell("SELECT ID FROM c_img_prod WHERE ID=@p0", id & "_1"))
            Assert.Equal("tooltest.txt", cell("SELECT Name FROM attachMntPart WHERE ID=@p0", id))

            click(f.tsbFilter, act(Of product_filter)(Sub(p)
                                                          p.tName.Text = "Nut"
                                                          p.OK_Button.PerformClick()
                                                      End Sub))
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
            dbSAVE("INSERT INTO MntStock(partID) VALUES(@p0)", id)
            Assert.Contains("Part still in machine stock. Can't delete !", click(f.tsbRemove, OK, OK))
            Assert.NotNull(cell("SELECT PartID FROM Ref_Product WHERE PartID=@p0", id))
            dbSAVE("DELETE FROM MntStock")
            click(f.tsbRemove, OK, OK)
            Assert.Null(cell("SELECT PartID FROM Ref_Product WHERE PartID=@p0", id))
        End Using
    End Sub

    <Fact>
    Public Sub CustomerAddEditPicturesAttachmentAndFilter()
        Using init As _0_Init = signIn(), f As New cust
            f.Show()
            f.tbADD.PerformClick()
            f.tCustName.Text = "Acme"
            f.tCustProvince.Text = "Bangkok"
            click(f.tbSAVE, OK, OK)
            f.tCustPhone.Text = "02-111"
            click(f.tbSAVE, OK, OK)
            Dim id As String = cell("SELECT custID FROM Ref_Customer WHERE custName='Acme' AND Phone='02-111'")
            Dim png As String = aPicture(), txt As String = aFile()
            Using New Dialogs(New Action(Of Form)(Sub(d) FillFileDialog(d, png)))
                doubleClick(f.myPicSupplierContact.PictureBox1)
            End Using
            click(f.myAttachFile.bAdd, New Action(Of Form)(Sub(d) FillFileDialog(d, txt)))
            Assert.NotNull(cell("SELECT ID FROM imageMntCustomer WHERE ID=@p0", id & "_Person"))
            Assert.Equal("tooltest.txt", cell("SELECT Name FROM attachCust WHERE ID=@p0", id))

            click(f.tsbFilter, act(Of cust_filter)(Sub(c)
                                                       c.tFilterProvince.Text = "Chiang Mai"
                                                       c.bFilter.PerformClick()
                                                   End Sub))
            Assert.Equal(0, f.lbCustomer.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub CustomerExportThenImportGivesTheSameRows()
        Const rows As String = "SELECT custID, custName, taxID, contactName, contactPosition, ContactInfo, Addr, Province, Country, ZipCode, Phone, Fax, Mail, WebSite, Remark FROM Ref_Customer ORDER BY custID"
        Dim show As Func(Of String) = Function() String.Join("|", dbSELECT(rows).Rows.Cast(Of DataRow)().Select(Function(r) String.Join(",", r.ItemArray)))
        Dim xlsx As String = Path.Combine(Path.GetTempPath(), "customer_test.xlsx")
        File.Delete(xlsx)
        Using init As _0_Init = signIn(), f As New cust
            For Each c As String In {"C1", "C2"}
                dbSAVE("INSERT INTO Ref_Customer(custID, custName, taxID, contactName, contactPosition, ContactInfo, Addr, Province, Country, ZipCode, Phone, Fax, Mail, WebSite, Remark) VALUES(@p0, 'Name ' || @p0, '0105', 'Jim', 'Buyer', 'ext 2', '1 Road', 'Bangkok', 'Thailand', '10100', '02-1', '02-2', 'a@b.th', 'b.th', 'ok')", c)
            Next
            Dim before As String = show()
            f.Show()
            click(f.tsbExport, New Action(Of Form)(Sub(d) FillFileDialog(d, xlsx)))
            Using d As New Dialogs(New Action(Of Form)(Sub(x) FillFileDialog(x, xlsx)))
                f.tsbImport.PerformClick()
                Dim until As Date = Now.AddSeconds(30)
                While Not d.Messages.Contains("เรียบร้อย") AndAlso Now < until
                    Application.DoEvents()
                End While
            End Using
            Assert.Equal(before, show())
            Assert.Equal(2, f.lbCustomer.Items.Count)
        End Using
    End Sub
End Class
