Imports System.Reflection
Imports app_main

''' <summary>
''' The dorm, as a user reaches it: signed in, main window, Applications, Dorm (rec), then its tool
''' strip. Modal forms are worked through Dialogs; Work runs an action inside the form's own loop.
''' </summary>
Public Class DormTests
    Implements IDisposable

    ''' <summary>
    ''' Two rooms whose columns follow the insert list: R1 (A101) rents at 3500 with last meters
    ''' 1200 electric and 300 water. R2 (A102) rents at 4000 with is_fix_water set to a fixed 100 a
    ''' month and last meters 500 and 0. The bill and period tests rely on these meter readings.
    ''' </summary>
    Private Const Rooms As String = "INSERT INTO c_room(id, name, amt, cnt, warrantee, isAvai, is_fix_elect, fix_month_elect, is_fix_water, fix_month_water, lastmeter_elect, lastmeter_water) VALUES ('R1', 'A101', 3500, 2, 5000, 1, 0, 0, 0, 0, 1200, 300), ('R2', 'A102', 4000, 2, 5000, 1, 0, 0, 1, 100, 500, 0)"
    ''' <summary>
    ''' Unit prices for the bill tests: 7 per electric unit, 18 per water unit, and flat charges of
    ''' 300 central and 50 other.
    ''' </summary>
    Private Const Prices As String = "UPDATE c_room_unitprice SET elect=7, water=18, central=300, other=50"

    ''' <summary>A fresh database (the server's, or the desktop file) with the given input, admin signed in, the dorm opened from the menu.</summary>
    Private Shared Function OpenDorm(server As Boolean, ParamArray input() As String) As rec
        ' The server run points connString_mySql at ServerDb before any SQL runs, so the seed rows
        ' and the forms both use the server database.
        If server Then
            FreshServer()
            connString_mySql = ServerDb
        Else
            FreshStart()
        End If
        ' Seed rows are written before login, so the forms opened below load them on first show.
        For Each sql As String In input
            dbSAVE(sql)
        Next
        ' The login runs inside its own Dialogs scope, so any window it raises is handled before
        ' the scope ends.
        Using New Dialogs()
            Dim lg As New login
            lg.Show()
            lg.tUsr.Text = "admin" : lg.tPwd.Text = "admin"
            lg.bLogin.PerformClick()
        End Using
        ' Last() takes the most recently opened main window, which is the one this login produced
        ' when earlier ones are still open.
        Dim m As main = Application.OpenForms.OfType(Of main)().Last()
        m.m_dorm.PerformClick()
        ' Single() fails the test if the menu opened no dorm window or more than one.
        Return m.MdiChildren.OfType(Of rec)().Single()
    End Function

    Private Shared Function Child(Of T As Form)(r As rec) As T
        ' Last() picks the most recently opened child of that type, which is the one the preceding
        ' tool-strip click just opened.
        Return r.MdiParent.MdiChildren.OfType(Of T)().Last()
    End Function

    Private Shared Function Work(a As Action(Of Form)) As Action(Of Form)
        ' BeginInvoke posts the action to the form's queue instead of running it at once. The
        ' handler returns first, and the action runs from the form's running loop once the form is
        ' up.
        Return Sub(f) f.BeginInvoke(Sub() a(f))
    End Function

    ''' <summary>Runs work once cond holds, from the running message loop.</summary>
    Private Shared Sub WhenTrue(cond As Func(Of Boolean), work As Action)
        ' This WinForms timer ticks on the UI thread every 50 ms, so cond is polled between
        ' messages rather than on another thread.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               If Not cond() Then Return
                               ' The timer is disposed before work runs, because work may open a
                               ' modal form whose loop would keep dispatching ticks and run work a
                               ' second time.
                               t.Dispose()
                               work()
                           End Sub
        t.Start()
    End Sub

    ''' <summary>Answers a message box, then goes on once it is gone.</summary>
    Private Shared Function Answer(result As DialogResult, work As Action) As Action(Of Form)
        Return Sub(f)
                   ' The message box is handed to Dialogs.Close with the chosen result. Waiting
                   ' until it is no longer visible keeps the follow-up clicks from landing while
                   ' the box still holds input.
                   Dialogs.Close(f, result)
                   WhenTrue(Function() Not f.Visible, work)
               End Sub
    End Function

    ''' <summary>The rows a grid of the open form shows, each as its cells joined by "|".</summary>
    Private Shared Function Rows(f As Form, grid As String) As String()
        ' First() throws if the open form has no grid with that name, which makes a missing grid
        ' fail the test.
        Dim g As DataGridView = Descendants(f).OfType(Of DataGridView)().First(Function(x) x.Name = grid)
        ' FormattedValue gives the cell as displayed. For the report viewer's Parameters grid, a
        ' row such as VAT with value 7 becomes "VAT|7".
        Return g.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) CStr(c.FormattedValue)))).ToArray()
    End Function

    ''' <summary>What the window that open leads to (after the windows before are answered) shows in a grid.</summary>
    Private Shared Function Shown(open As Action, grid As String, ParamArray before() As Object) As String()
        Dim result() As String = Nothing
        ' The capture handler is appended after the before handlers, so it acts on the window
        ' reached once those are answered. Setting Cancel then closes it.
        Using New Dialogs(before.Concat({New Action(Of Form)(Sub(f)
                                                                 result = Rows(f, grid)
                                                                 f.DialogResult = DialogResult.Cancel
                                                             End Sub)}).ToArray())
            open()
        End Using
        ' result stays Nothing if the capture handler never ran.
        Return result
    End Function

    Private Shared Function Values(sql As String) As String
        ' Each row becomes its fields joined by "|", and rows are joined by ";". With no rows the
        ' result is "", which the delete assertions compare against.
        Return String.Join(";", dbSELECT(sql).Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray)))
    End Function

    <Fact>
    Public Sub StandardUnitPricesAreSaved()
        Dim r As rec = OpenDorm(False)
        r.tsbStdPrice.PerformClick()
        Dim p As rec_price = Child(Of rec_price)(r)
        ' Other is left empty so the first save is refused with a single message and nothing is
        ' written.
        p.tElect.Text = "7" : p.tWater.Text = "18" : p.tCentral.Text = "300" : p.tOther.Text = ""
        Using d As New Dialogs()
            p.bSave.PerformClick()
            Assert.Equal({"ต้องใส่ข้อมูลให้ครบ!"}, d.Messages)
        End Using
        p.tOther.Text = "50"
        ' Yes answers the save confirmation, after which the four prices are stored as entered.
        Using New Dialogs(DialogResult.Yes)
            p.bSave.PerformClick()
        End Using
        Assert.Equal("7|18|300|50", Values("SELECT elect, water, central, other FROM c_room_unitprice"))
    End Sub

    <Fact>
    Public Sub RoomIsAddedWithPictureAndAttachmentThenEditedAndDeleted()
        Dim r As rec = OpenDorm(False)
        r.tsbRoom.PerformClick()
        Dim rm As room = Child(Of room)(r)
        ' A real 40×30 PNG and a small text file are written to the temp folder so the file
        ' dialogs below have existing files to return.
        Dim pic As String = Path.Combine(Path.GetTempPath(), "room.png")
        Using b As New Bitmap(40, 30)
            b.Save(pic, Imaging.ImageFormat.Png)
        End Using
        Dim doc As String = Path.Combine(Path.GetTempPath(), "lease.txt")
        File.WriteAllText(doc, "lease")
        ' The answers are consumed in order: the room_detail work, the file dialog for the
        ' picture, the file dialog for the attachment, Yes for the save question, then OK for the
        ' message that follows.
        Dim fill = Sub(name As String, withFiles As Boolean)
                       Using New Dialogs(Work(Sub(f)
                                                  Dim rd As room_detail = CType(f, room_detail)
                                                  rd.tName.Text = name : rd.tAmt.Text = "3500" : rd.tCnt.Text = "2" : rd.tWarrantee.Text = "5000"
                                                  If withFiles Then
                                                      ' OnMouseDoubleClick is protected, so reflection
                                                      ' raises the double-click on the picture box that
                                                      ' opens its file dialog, which is answered with pic.
                                                      GetType(Control).GetMethod("OnMouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(rd.myPic1.PictureBox1, {New MouseEventArgs(MouseButtons.Left, 2, 1, 1, 0)})
                                                      rd.CtrlAttachFile1.bAdd.PerformClick()
                                                  End If
                                                  rd.bSave.PerformClick()
                                              End Sub),
                                         New Action(Of Form)(Sub(f) FillFileDialog(f, pic)), New Action(Of Form)(Sub(f) FillFileDialog(f, doc)),
                                         DialogResult.Yes, DialogResult.OK)
                           rm.tsbADD.PerformClick()
                       End Using
                   End Sub
        fill("A101", True)
        ' The saved dialog closed so that the list and the main window take input again.
        Assert.True(rm.Enabled AndAlso rm.MdiParent.Enabled)
        Dim id As String = Values("SELECT id FROM c_room")
        ' The picture and the attachment are stored under the new room's id and their file names.
        Assert.Equal(id & "|room.png", Values("SELECT ID, Name FROM imageRoom"))
        Assert.Equal(id & "|lease.txt", Values("SELECT ID, Name FROM attachRoom"))

        ' The same room number again is refused.
        Using d As New Dialogs(Work(Sub(f)
                                        Dim rd As room_detail = CType(f, room_detail)
                                        rd.tName.Text = "A101" : rd.tAmt.Text = "4000" : rd.tCnt.Text = "1" : rd.tWarrantee.Text = "0"
                                        rd.bSave.PerformClick()
                                        ' Cancel closes the detail form after the refused save, so
                                        ' the Using block can end with the form gone.
                                        f.DialogResult = DialogResult.Cancel
                                    End Sub), DialogResult.Yes, DialogResult.OK)
            rm.tsbADD.PerformClick()
            Assert.Equal("ตรวจพบ [ เลขห้องพัก ] ซ้ำกับที่มีอยู่แล้ว!", d.Messages.Last())
        End Using

        Using New Dialogs(Work(Sub(f)
                                   Dim rd As room_detail = CType(f, room_detail)
                                   ' Ticking the fixed-water box with 100 is what sets
                                   ' is_fix_water to 1 and fix_month_water to 100 in the row
                                   ' checked below.
                                   rd.tAmt.Text = "3600" : rd.cbFixMonthWater.Checked = True : rd.tFixMonthWater.Text = "100"
                                   rd.bSave.PerformClick()
                               End Sub), DialogResult.Yes, DialogResult.OK)
            rm.tsbView.PerformClick()
        End Using
        Assert.Equal("A101|3600|1|100", Values("SELECT name, amt, is_fix_water, fix_month_water FROM c_room"))

        ' The two OK answers cover the delete's two boxes. The room leaves both the table and the
        ' list's grid.
        Using New Dialogs(DialogResult.OK, DialogResult.OK)
            rm.tsbDelete.PerformClick()
        End Using
        Assert.Equal("", Values("SELECT id FROM c_room"))
        Assert.Equal(0, rm.DataGridView1.RowCount)
    End Sub

    <Fact>
    Public Sub ContractGoesThroughItsFourStagesAndPrints()
        Dim r As rec = OpenDorm(False, Rooms)
        r.tsbContract.PerformClick()
        Dim ct As contract = Child(Of contract)(r)
        Dim cd As contract_detail = Nothing
        Using d As New Dialogs(
            Work(Sub(f)
                     cd = CType(f, contract_detail)
                     cd.bMore_Room.PerformClick()
                 End Sub),
            Work(Sub(f)
                     Dim sr As select_room = CType(f, select_room)
                     ' Row 1 of the room picker is A102 (R2), which is why the contract is
                     ' asserted with id_room R2 and price 4000.
                     sr.DataGridView1.CurrentCell = sr.DataGridView1(0, 1)
                     ' The contract fields are filled only once tRoom shows the picked room,
                     ' meaning the picker has closed and written back. Receiving money at that
                     ' point, with no receiver named, produces message 0.
                     WhenTrue(Function() cd.tRoom.Text <> "", Sub()
                                                                 cd.tContract_Name.Text = "Somchai" : cd.tContract_SSN.Text = "1101700000001"
                                                                 cd.cbIsSameContractGuest.Checked = True
                                                                 cd.tDeposit.Text = "3000"
                                                                 cd.tsbReceiveMoney.PerformClick()
                                                             End Sub)
                     sr.bSelect.PerformClick()
                 End Sub),
            Answer(DialogResult.OK, Sub()
                                        cd.tReceiveBy.Text = "Admin"
                                        cd.tsbReceiveMoney.PerformClick()
                                    End Sub),
            DialogResult.Yes,
            Answer(DialogResult.OK, Sub() cd.tsbReceiveMoney.PerformClick()),
            Answer(DialogResult.OK, Sub() cd.bPartner_Add.PerformClick()),
            Work(Sub(f)
                     Dim cp As contract_partner = CType(f, contract_partner)
                     cp.tName.Text = "Somsri" : cp.tRelation.Text = "wife"
                     ' The contract is marked done and saved only after the partner row appears in
                     ' the detail grid, so the partner is saved with it.
                     WhenTrue(Function() cd.DataGridView1.RowCount > 0, Sub()
                                                                           cd.cbIsdoneContract.Checked = True
                                                                           cd.tsbSave.PerformClick()
                                                                       End Sub)
                     cp.bSubmit.PerformClick()
                 End Sub),
            DialogResult.Yes, DialogResult.OK)
            ct.tsbADD.PerformClick()
            Assert.Equal("ต้องระบุชื่อผู้รับเงิน!", d.Messages(0))
            Assert.Equal("ออกใบเสร็จรับเงินไปแล้ว จะออกซ้ำไม่ได้!", d.Messages(3))
        End Using
        ' guest_name is Somchai because the same-guest box copies the contract name, and the
        ' receipt takes the first number, RC000001.
        Assert.Equal("CT000001|R2|4000|5000|3000|RC000001|Admin|Somchai|1", Values("SELECT id, id_room, price, warrantee, deposit, id_receipt, receivemoney_by, guest_name, isdone_contract FROM c_room_contract"))
        Assert.Equal("CT000001|Somsri|wife", Values("SELECT id_contract, name, relation FROM c_room_partner"))

        Dim printed As String() = Shown(Sub() ct.tsbView.PerformClick(), "Parameters",
                                        Work(Sub(f)
                                                 ' The VAT receipt is chosen before printing. The
                                                 ' report viewer window that follows is the one Shown
                                                 ' reads.
                                                 CType(f, contract_detail).tsbDoc.Text = "ใบเสร็จรับเงิน (คิด VAT)"
                                                 CType(f, contract_detail).tsbPrint.PerformClick()
                                                 f.DialogResult = DialogResult.Cancel
                                             End Sub))
        ' The amount spelled out in the Parameters grid is 8,560 baht.
        Assert.Contains("txtAmt|แปดพันห้าร้อยหกสิบบาทถ้วน", printed)
        Assert.Contains("VAT|7", printed)

        ' Each stage reopens the current contract, performs one step, and answers Yes and OK to
        ' its save.
        Dim stage = Sub(act As Action(Of contract_detail))
                        Using New Dialogs(Work(Sub(f) act(CType(f, contract_detail))), DialogResult.Yes, DialogResult.OK)
                            ct.tsbView.PerformClick()
                        End Using
                    End Sub
        stage(Sub(c)
                  c.cbIsdoneIn.Checked = True
                  c.tsbSave_In.PerformClick()
              End Sub)
        stage(Sub(c)
                  c.cbMoveOutNotify.Checked = True : c.dtpOut_Plan.Value = New Date(2027, 2, 28)
                  c.tsbSave_OutNotify.PerformClick()
              End Sub)
        stage(Sub(c)
                  c.tWarranteeReturn.Text = "4200" : c.cbIsdoneOut.Checked = True
                  c.tsbSave_Out.PerformClick()
              End Sub)
        Assert.Equal("1|2027-02-28|1|4200", Values("SELECT isdone_in, substr(date_out_plan, 1, 10), isdone_out, warrantee_return FROM c_room_contract"))
        ' After the move-out stage the contract is no longer listed, so the grid is empty.
        Assert.Equal(0, ct.DataGridView1.RowCount)
    End Sub

    <Fact>
    Public Sub ContractEditKeepsItsOwnPriceAndTheDepositsCents()
        ' The contract carries price 3000 while its room R1 rents at 3500, so the save must keep
        ' the contract's own figure.
        Dim r As rec = OpenDorm(False, Rooms, "INSERT INTO c_room_contract(id, id_room, price, contract_name, contract_ssn, guest_name, isdone_contract) VALUES ('CT1', 'R1', 3000, 'Somchai', '1101700000001', 'Somchai', 0)")
        r.tsbContract.PerformClick()
        Using New Dialogs(Work(Sub(f)
                                   CType(f, contract_detail).tDeposit.Text = "1500.5"
                                   CType(f, contract_detail).tsbSave.PerformClick()
                               End Sub), DialogResult.Yes, DialogResult.OK)
            Child(Of contract)(r).tsbView.PerformClick()
        End Using
        ' The deposit entered as 1500.5 is stored with its fraction.
        Assert.Equal("3000|1500.5", Values("SELECT price, deposit FROM c_room_contract"))
    End Sub

    ''' <summary>
    ''' Shared because the count is taken inside the closing message's continuation, while AddPeriod
    ''' returns only the messages.
    ''' </summary>
    Private Shared periodsShown As Integer

    ''' <summary>rec_period creates the period on a worker thread; the wait ends at its closing message (periodsShown: the rows then listed).</summary>
    Private Shared Function AddPeriod(r As rec, month As Date) As List(Of String)
        Dim rp As rec_period = Nothing
        Using d As New Dialogs(Work(Sub(f)
                                        rp = CType(f, rec_period)
                                        ' The rec_period window reached from tsbPeriodEdit adds a
                                        ' period, which opens the month picker answered next.
                                        rp.tsbADD.PerformClick()
                                    End Sub),
                               New Action(Of Form)(Sub(f)
                                                       CType(f, payroll_period_ask).dtpPeriod.Value = month
                                                       CType(f, payroll_period_ask).bSave.PerformClick()
                                                   End Sub),
                               Answer(DialogResult.OK, Sub()
                                                           ' This runs once the closing message is gone. It
                                                           ' records the rows then listed and closes
                                                           ' rec_period, which ends the Using block.
                                                           periodsShown = rp.DataGridView1.RowCount
                                                           rp.DialogResult = DialogResult.Cancel
                                                       End Sub))
            r.tsbPeriodEdit.PerformClick()
            ' Messages are read inside the Using block, while the Dialogs instance is still live.
            Return d.Messages
        End Using
    End Function

    ''' <summary>On the server edition, whose keys are VARCHAR(255): 118 active contracts, one unsigned, one moved out.</summary>
    <Fact>
    Public Sub PeriodGivesOneBillPerActiveContract()
        ' Range(3, 116) gives CT003 to CT118. Together with CT001 and CT002 that makes 118 active
        ' contracts, while CT900 (unsigned) and CT901 (moved out) should get no bill.
        Dim others As String = String.Join(", ", Enumerable.Range(3, 116).Select(Function(i) "('CT" & i.ToString("000") & "', 'R1', 3500, 5, 'Guest', 1, NULL)"))
        Dim r As rec = OpenDorm(True, Prices, Rooms,
            "INSERT INTO c_room_contract(id, id_room, price, pay_every, guest_name, isdone_contract, isdone_out) VALUES ('CT001', 'R1', 3500, 5, 'Active', 1, NULL), ('CT002', 'R2', 4000, 10, 'Fixed water', 1, NULL), ('CT900', 'R1', 3500, 5, 'Unsigned', 0, NULL), ('CT901', 'R2', 4000, 5, 'Moved out', 1, 1), " & others)
        ' A date of 5 December gives the period 2026-12, running from the 1st to the 31st with
        ' status รอ.
        Assert.StartsWith("เรียบร้อย 2026-12 - ", AddPeriod(r, New Date(2026, 12, 5)).Single())
        Assert.Equal("2026-12|2026-12-01|2026-12-31|รอ", Values("SELECT name, substr(dayFrom, 1, 10), substr(dayTo, 1, 10), status FROM c_room_period"))
        Assert.Equal("118|118|CT001|CT118", Values("SELECT COUNT(*), COUNT(DISTINCT id_contract), MIN(id_contract), MAX(id_contract) FROM c_room_pay"))
        ' CT001 takes R1's last meters, 1200 to 1200 and 300 to 300, with 7 and 18 per unit. CT002
        ' on R2 gets amt_water 100 from the fixed monthly water, with meters 500 and 0.
        Assert.Equal("CT001|R1|Active|5|3500|0|0|300|50|1200|1200|7|300|300|18|7;CT002|R2|Fixed water|10|4000|0|100|300|50|500|500|7|0|0|18|7",
                     Values("SELECT id_contract, id_room, guest_name, pay_every, amt_room, amt_elect, amt_water, amt_central, amt_other, meterelect_from, meterelect_to, meterelect_unitprice, meterwater_from, meterwater_to, meterwater_unitprice, vat FROM c_room_pay WHERE id_contract IN ('CT001', 'CT002') ORDER BY id_contract"))
        Assert.Equal(118, r.DataGridView1.RowCount)
        Assert.Equal("ค้างค่าเช่า 118 ห้อง", r.tslUnpaid.Text)

        ' A second date in the same month is refused with one message, and no bills are added, so
        ' the count stays at 118.
        Assert.Equal({"งวดการจ่าย มีอยู่แล้ว !"}, AddPeriod(r, New Date(2026, 12, 20)))
        Assert.Equal("118", Values("SELECT COUNT(*) FROM c_room_pay"))

        ' A second month beside the one listed: the list, refreshed by the worker, shows both.
        Assert.StartsWith("เรียบร้อย 2027-01 - ", AddPeriod(r, New Date(2027, 1, 5)).Single())
        ' Two periods are listed: December and January.
        Assert.Equal(2, periodsShown)
    End Sub

    <Fact>
    Public Sub BillIsChargedFromMetersThenInvoicedReceiptedPrintedAndClosed()
        Dim r As rec = OpenDorm(False, Prices, Rooms,
            "INSERT INTO c_room_period(id, name, dayFrom, dayTo, status) VALUES ('P1', '2026-11', '2026-11-01', '2026-11-30', 'รอ')",
            "INSERT INTO c_room_pay(id, id_period, id_contract, id_room, guest_name, pay_every, datefrom, dateto, amt_room, amt_central, amt_other, amt_elect, amt_water, meterelect_from, meterelect_to, meterelect_unitprice, meterwater_from, meterwater_to, meterwater_unitprice, vat) VALUES " &
            "('B1', 'P1', 'CT1', 'R1', 'Somchai', 5, '2026-11-01', '2026-11-30', 3500, 300, 50, 0, 0, 1200, 1200, 7, 300, 300, 18, 0), ('B2', 'P1', 'CT2', 'R2', 'Somsri', 5, '2026-11-01', '2026-11-30', 4000, 300, 50, 0, 100, 500, 500, 7, 0, 0, 18, 0)")
        Dim total As String = ""
        Using d As New Dialogs(Work(Sub(f)
                                        Dim rd As rec_detail = CType(f, rec_detail)
                                        ' An electric reading of 1100 is below the stored 1200,
                                        ' which produces message 0 and its OK answer.
                                        rd.tMeterElectTo.Text = "1100"
                                        rd.bCalPrice.PerformClick()
                                        rd.tMeterElectTo.Text = "1350" : rd.tMeterWaterTo.Text = "310"
                                        rd.cbVAT.Checked = True
                                        ' At 1350 and 310, electric is (1350−1200)×7 = 1050 and
                                        ' water is (310−300)×18 = 180. The total is
                                        ' 3500+300+50+1050+180 = 5080, and VAT shows 7.
                                        rd.bCalPrice.PerformClick()
                                        total = rd.tAmtTotal.Text & "+" & rd.tVAT.Text
                                        rd.tsbSave.PerformClick()
                                    End Sub), DialogResult.OK, DialogResult.Yes, DialogResult.OK)
            r.tsbView.PerformClick()
            Assert.Equal("มิเตอร์ค่าไฟฟ้าไม่ถูกต้อง!", d.Messages(0))
        End Using
        Assert.Equal("5,080+7", total)
        Assert.Equal("1050|180|1350|310|7", Values("SELECT amt_elect, amt_water, meterelect_to, meterwater_to, vat FROM c_room_pay WHERE id='B1'"))
        ' Saving the bill also moves room R1's last meters to the new readings.
        Assert.Equal("1350|310", Values("SELECT lastmeter_elect, lastmeter_water FROM c_room WHERE id='R1'"))

        Using New Dialogs(Work(Sub(f)
                                   CType(f, rec_detail).tsbInvoice.PerformClick()
                                   CType(f, rec_detail).tsbReceipt.PerformClick()
                                   f.DialogResult = DialogResult.Cancel
                               End Sub), DialogResult.Yes, DialogResult.OK, DialogResult.Yes, DialogResult.OK)
            r.tsbView.PerformClick()
        End Using
        Assert.Equal("IV000001|RC000001", Values("SELECT invoice_id, receipt_id FROM c_room_pay WHERE id='B1'"))
        ' Only B2 remains unpaid once B1 is receipted.
        Assert.Equal("ค้างค่าเช่า 1 ห้อง", r.tslUnpaid.Text)

        r.tsbDoc.Text = "ใบเรียกเก็บเงินรายเดือน"
        Using d As New Dialogs()
            r.tsbPrint.PerformClick()
            ' A document type without VAT is refused before any report opens.
            Assert.Equal({"ให้เลือกเอกสารที่คิด VAT!"}, d.Messages)
        End Using
        r.tsbDoc.Text = "ใบเสร็จรับเงิน (คิด VAT)"
        Dim printed As String() = Shown(Sub() r.tsbPrint.PerformClick(), "Parameters")
        ' 5080 plus 7% is 5435.60, which is the amount the asserted wording spells out.
        Assert.Contains("txtAmt|ห้าพันสี่ร้อยสามสิบห้าบาทหกสิบสตางค์", printed)
        Assert.Contains("VAT|7", printed)

        Using New Dialogs(DialogResult.Yes, DialogResult.OK)
            r.tsbCompletePeriod.PerformClick()
        End Using
        Assert.Equal("ปิดงวดแล้ว", Values("SELECT status FROM c_room_period"))
        ' Row 1 is B2, which was never receipted. After the period is closed, its detail still
        ' opens with save and receipt disabled.
        r.DataGridView1.CurrentCell = r.DataGridView1(0, 1)
        Dim locked As Boolean = False
        Using New Dialogs(New Action(Of Form)(Sub(f)
                                                  locked = Not CType(f, rec_detail).tsbSave.Enabled AndAlso Not CType(f, rec_detail).tsbReceipt.Enabled
                                                  f.DialogResult = DialogResult.Cancel
                                              End Sub))
            r.tsbView.PerformClick()
        End Using
        Assert.True(locked)
    End Sub

    <Fact>
    Public Sub BillStoredWithItsOwnVatKeepsItOnSave()
        Dim r As rec = OpenDorm(False, Prices, Rooms,
            "INSERT INTO c_room_period(id, name, dayFrom, dayTo, status) VALUES ('P1', '2026-11', '2026-11-01', '2026-11-30', 'รอ')",
            "INSERT INTO c_room_pay(id, id_period, id_contract, id_room, guest_name, pay_every, datefrom, dateto, amt_room, amt_central, amt_other, amt_elect, amt_water, meterelect_from, meterelect_to, meterelect_unitprice, meterwater_from, meterwater_to, meterwater_unitprice, vat) VALUES " &
            "('B1', 'P1', 'CT1', 'R1', 'Somchai', 5, '2026-11-01', '2026-11-30', 3500, 300, 50, 0, 0, 1200, 1200, 7, 300, 300, 18, 5)")
        ' A save with nothing changed must leave the stored VAT at 5 rather than reset it.
        Using New Dialogs(Work(Sub(f) CType(f, rec_detail).tsbSave.PerformClick()), DialogResult.Yes, DialogResult.OK)
            r.tsbView.PerformClick()
        End Using
        Assert.Equal("5", Values("SELECT vat FROM c_room_pay WHERE id='B1'"))
    End Sub

    <Fact>
    Public Sub DeleteIsRefusedWhileTheRoomHasBillsOrTheGuestHasMovedIn()
        Dim r As rec = OpenDorm(False, Rooms,
            "INSERT INTO c_room_pay(id, id_room) VALUES ('B1', 'R1')",
            "INSERT INTO c_room_contract(id, id_room, guest_name, contract_name, isdone_in) VALUES ('CT1', 'R1', 'In', 'In', 1), ('CT2', 'R2', 'Not yet', 'Not yet', 0)")
        r.tsbRoom.PerformClick()
        Using d As New Dialogs()
            ' The room in the current row is R1, and the seeded bill B1 refers to it, so the
            ' delete is refused.
            Child(Of room)(r).tsbDelete.PerformClick()
            Assert.Equal({"ลบไม่ได้! เพราะได้มีประวัติชำระเงินในการเข้าพักไปแล้ว ทั้งนี้เพื่อป้องกันข้อมูลขาดการเชื่อมโยง"}, d.Messages)
        End Using
        r.tsbContract.PerformClick()
        Dim ct As contract = Child(Of contract)(r)
        Using d As New Dialogs(DialogResult.OK, DialogResult.OK)
            ' The first delete hits CT1, which has moved in, and is refused. Row 1 is CT2, which
            ' has not moved in, so only CT1 is left afterwards.
            ct.tsbDelete.PerformClick()
            ct.DataGridView1.CurrentCell = ct.DataGridView1(0, 1)
            ct.tsbDelete.PerformClick()
            Assert.Equal("ลบไม่ได้! เพราะได้มีการย้ายเข้าพักไปแล้ว", d.Messages(0))
        End Using
        Assert.Equal("R1|R2", String.Join("|", Values("SELECT id FROM c_room ORDER BY id").Split(";"c)))
        Assert.Equal("CT1", Values("SELECT id FROM c_room_contract"))
    End Sub

    <Fact>
    Public Sub HistoryOfARoomAContractAndABillShowsThatRecordOnly()
        Dim doc As String = Path.Combine(Path.GetTempPath(), "meter.txt")
        File.WriteAllText(doc, "meter")
        Dim r As rec = OpenDorm(False, Rooms,
            "INSERT INTO c_room_contract(id, id_room, guest_name, contract_name, isdone_contract) VALUES ('CT1', 'R1', 'Somchai', 'Somchai', 1), ('CT2', 'R2', 'Somsri', 'Somsri', 1)",
            "INSERT INTO c_room_period(id, name, status) VALUES ('P1', '2026-11', 'รอ')",
            "INSERT INTO c_room_pay(id, id_period, id_contract, id_room, guest_name, datefrom, dateto, amt_room, amt_central, amt_other, amt_elect, amt_water, meterelect_from, meterelect_to, meterelect_unitprice, meterwater_from, meterwater_to, meterwater_unitprice, vat) VALUES ('B1', 'P1', 'CT1', 'R1', 'Somchai', '2026-11-01', '2026-11-30', 3500, 0, 0, 0, 0, 0, 0, 7, 0, 0, 18, 0), ('B2', 'P1', 'CT2', 'R2', 'Somsri', '2026-11-01', '2026-11-30', 4000, 0, 0, 0, 0, 0, 0, 7, 0, 0, 18, 0)")
        Dim save = Sub(grid As DataGridView, view As ToolStripButton, act As Action(Of Form), answers As Object())
                       ' Row 1 is edited before row 0, so both records of each kind receive log
                       ' entries. The logs below must still show only the current record's
                       ' entries.
                       For Each row As Integer In {1, 0}
                           grid.CurrentCell = grid(0, row)
                           Using New Dialogs(New Object() {Work(act)}.Concat(answers).ToArray())
                               view.PerformClick()
                           End Using
                       Next
                   End Sub
        r.tsbRoom.PerformClick()
        Dim rm As room = Child(Of room)(r)
        save(rm.DataGridView1, rm.tsbView, Sub(f)
                                               CType(f, room_detail).CtrlAttachFile1.bAdd.PerformClick()
                                               CType(f, room_detail).bSave.PerformClick()
                                           End Sub, {New Action(Of Form)(Sub(f) FillFileDialog(f, doc)), DialogResult.Yes, DialogResult.OK})
        r.tsbContract.PerformClick()
        Dim ct As contract = Child(Of contract)(r)
        save(ct.DataGridView1, ct.tsbView, Sub(f) CType(f, contract_detail).tsbSave_In.PerformClick(), {DialogResult.Yes, DialogResult.OK})
        save(r.DataGridView1, r.tsbView, Sub(f) CType(f, rec_detail).tsbSave.PerformClick(), {DialogResult.Yes, DialogResult.OK})

        ' Field 1 of each log row is the action text. Sorting makes the comparison independent of
        ' grid order.
        Dim history = Function(open As Action) Shown(open, "DataGridView1").Select(Function(x) x.Split("|"c)(1)).OrderBy(Function(x) x).ToArray()
        Assert.Equal({"Add attach file meter.txt", "แก้ไขข้อมูลห้องพัก [ A101 ]"}, history(Sub() rm.tbLOG.PerformClick()))
        Assert.StartsWith("ย้ายเข้าห้องพักจริง [ A101 ]", history(Sub() ct.tbLOG.PerformClick()).Single())
        Assert.Equal({"แก้ไขข้อมูล เช่น มิเตอร์น้ำปะปา-ไฟฟ้า และอื่นๆ"}, history(Sub() r.tsbLog.PerformClick()))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The open forms are copied to a list first, because closing a form changes
        ' Application.OpenForms while it is being walked.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Close()
        Next
    End Sub
End Class
