Imports app_main

''' <summary>
''' The report jobs the other files do not print, each from the window that prints it, read from
''' what the report stand-in received; and the refusal of a parameter the report does not declare.
''' </summary>
Public Class ReportTests
    Implements IDisposable

    Private ReadOnly home As New main
    ''' <summary>The viewer of each report window the answer shown closed, in order; Nothing where no report was shown.</summary>
    Private ReadOnly viewers As New List(Of Control)

    Public Sub New()
        FreshStart()
        drarobex.userNameFULL = "Tester"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        home.Dispose()
    End Sub

    ''' <summary>Opens a window from the main window's menu (no sign-in), as the menu does.</summary>
    Private Function open(Of T As Form)(item As Func(Of main, ToolStripMenuItem)) As T
        Using New Dialogs(DialogResult.No)
            home.Show()
        End Using
        item(home).PerformClick()
        Return home.MdiChildren.OfType(Of T)().Last()
    End Function

    ''' <summary>
    ''' The answer for a report window: once its stand-in shows the report and no progress bar is
    ''' left (a worker thread's report), its viewer joins viewers and the window is closed.
    ''' </summary>
    Private ReadOnly shown As Action(Of Form) =
        Sub(f)
            Dim v As Control = f.Controls.Find("ReportViewer1", True).FirstOrDefault()
            Dim until As Date = Now.AddSeconds(30)
            Dim t As New Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   Dim done As Boolean = v IsNot Nothing AndAlso v.Controls.Find("Title", True).Length > 0 AndAlso Not Descendants(f).OfType(Of ProgressBar)().Any(Function(p) p.Visible)
                                   If Not done AndAlso v IsNot Nothing AndAlso Now < until Then Return
                                   t.Dispose()
                                   viewers.Add(If(done, v, Nothing))
                                   f.DialogResult = DialogResult.Cancel
                               End Sub
            t.Start()
        End Sub

    ''' <summary>Works a modal window with body, the windows it opens answered in order, then closes it.</summary>
    Private Function use(Of T As Form)(body As Action(Of T), ParamArray answers() As Object) As Action(Of Form)
        Return Sub(w)
                   Using New Dialogs(answers)
                       body(CType(w, T))
                   End Using
                   w.Close()
               End Sub
    End Function

    ''' <summary>Prints through click; gives back the report's file name.</summary>
    Private Function print(click As Action) As String
        Using New Dialogs(shown)
            click()
        End Using
        Return title(viewers.Last())
    End Function

    Private Function title(viewer As Control) As String
        Return viewer.Controls.Find("Title", True)(0).Text
    End Function

    ''' <summary>The rows of a report's grid ("Parameters" or a data set), the given columns (else all) joined by "|".</summary>
    Private Function rows(viewer As Control, grid As String, ParamArray cols() As String) As String()
        Dim g As DataGridView = CType(viewer.Controls.Find(grid, True)(0), DataGridView)
        If cols.Length = 0 Then cols = g.Columns.Cast(Of DataGridViewColumn)().Select(Function(c) c.Name).ToArray()
        Return g.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join("|", cols.Select(Function(c) Convert.ToString(r.Cells(c).Value)))).ToArray()
    End Function

    ''' <summary>The rows of the last report's grid.</summary>
    Private Function rows(grid As String, ParamArray cols() As String) As String()
        Return rows(viewers.Last(), grid, cols)
    End Function

    '================================================ payroll ================================================

    ''' <summary>
    ''' Two employees on salaries of 50,000 and 30,000, paid by addPayroll in 2029-12, 2030-01 and
    ''' 2030-02 (the second employee in 2030-02 only); the payroll list opened on 2030-02.
    ''' </summary>
    Private Function payroll() As payroll
        dbSAVE("INSERT INTO Income(ID, Name) VALUES(1, 'เงินเดือน')")
        For Each e As String() In {({"E1", "HR000001", "Somchai", "50000"}), ({"E2", "HR000002", "Somsri", "30000"})}
            dbSAVE("INSERT INTO HrEmp(ID, EmpID, isActive, NamePrefixName, name, branch, employmentStatus, WorkShift, SSN, ContactAdress) VALUES(@p0, @p1, 1, 'Mr.', @p2, '00000', '', '', @p3, @p4)",
                   e(0), Encode(e(1)), Encode(e(2) & " Jaidee"), Encode("1234567890123"), Encode("1 Main Road"))
            dbSAVE("INSERT INTO IncomePerEmp(EmpID, IncomeID, Amount) VALUES(@p0, 1, @p1)", e(0), Encode(e(3)))
        Next
        For Each p As String In {"2029-12", "2030-01", "2030-02"}
            Dim from As Date = CDate(p & "-01")
            dbSAVE("INSERT INTO c_payroll_period(id, name, dayFrom, dayTo, status) VALUES(@p0, @p0, @p1, @p2, 'รอ')", p, Format(from, mySqlDate), Format(from.AddMonths(1).AddDays(-1), mySqlDate))
            addPayroll(p, "HR000001", "R" & p)
        Next
        addPayroll("2030-02", "HR000002", "S2030-02")
        Dim list As payroll = open(Of payroll)(Function(m) m.m_payroll)
        list.tsbRefresh.PerformClick()
        Return list
    End Function

    ''' <summary>Prints the payroll document of index doc (tsbDoc's items) for the list's current row.</summary>
    Private Function print(list As payroll, doc As Integer) As String
        list.tsbDoc.SelectedIndex = doc
        Return print(Sub() list.tsbPrint.PerformClick())
    End Function

    <Fact>
    Public Sub PayslipShowsTheEmployeesIncomeDeductionsAndTotals()
        Assert.Equal("payroll_slip.rdl", print(payroll(), 0))
        Assert.Equal({"R2030-02|HR000001|Mr. Somchai Jaidee|2030-02|50,000|2,542"}, rows("DataSet1", "id", "id_empcorp", "name_emp", "name_period", "total_income", "total_deduct"))
        Assert.Equal({"เงินเดือน|50,000"}, rows("DataSet2"))
        ' (600,000 - 100,000 - 60,000) a year is taxed 21,500: 1,792 a month; social security at its 750 ceiling.
        Assert.Equal({"ภาษีหัก ณ ที่จ่าย|1,792", "หักประกันสังคม|750"}, rows("DataSet3").OrderBy(Function(s) s, StringComparer.Ordinal))
    End Sub

    <Fact>
    Public Sub AllPayslipsOfThePeriodPairEachEmployeesIncomeAndDeductionLines()
        Assert.Equal("payroll_slip_all.rdl", print(payroll(), 1))
        ' One row per line of the longer side, each employee's lines sorted by name; the line amounts
        ' go back into the numeric columns the query made for them.
        Assert.Equal({"Mr. Somchai Jaidee|เงินเดือน|50000|ภาษีหัก ณ ที่จ่าย|1792|50,000|2,542",
                      "Mr. Somchai Jaidee|||หักประกันสังคม|750|50,000|2,542",
                      "Mr. Somsri Jaidee|เงินเดือน|30000|ภาษีหัก ณ ที่จ่าย|209|30,000|959",
                      "Mr. Somsri Jaidee|||หักประกันสังคม|750|30,000|959"},
                     rows("DataSet1", "name_emp", "income", "income_amt", "deduct", "deduct_amt", "total_income", "total_deduct"))
        Assert.Equal("Company|Company", rows("Parameters").Last())
    End Sub

    <Fact>
    Public Sub TaxCertificatesTotalTheEmployeesYearOnTheCopyOrOnTheForm()
        Dim list As payroll = payroll()
        Dim certificate = Function(doc As Integer, file As String)
                              Assert.Equal(file, print(list, doc))
                              Return rows("Parameters").Where(Function(p) p.StartsWith("repHead|") OrElse p.StartsWith("yrs") OrElse p.StartsWith("wordTxt|") OrElse p.StartsWith("emp")).ToArray()
                          End Function
        ' 2030-01 and 2030-02 count; 2029-12 belongs to the year before.
        Dim year As String() = {"yrs|2030", "yrsPaid|100,000", "yrsWht|3,584", "wordTxt|สามพันห้าร้อยแปดสิบสี่บาทถ้วน", "empName|Somchai Jaidee", "empAddr|1 Main Road", "empTax|1234567890123"}
        Assert.Equal({"repHead|ฉบับที่ 1   ( สำหรับผู้ถูกหักภาษี ณ ที่จ่าย ใช้แนบพร้อมกับแบบแสดงรายการภาษี )"}.Concat(year), certificate(2, "payroll_wht.rdl"))
        Assert.Equal({"repHead| "}.Concat(year), certificate(6, "payroll_wht_form.rdl"))
        Assert.Equal({"Company"}, rows("DataSet1", "Name"))
    End Sub

    '================================================ dorm ================================================

    ''' <summary>Room A101 let on contract CT1 (rent 3,500, guarantee 5,000, deposit 3,000, receipt RC000001); its bill B1 and a bill with VAT, B2.</summary>
    Private Function dorm() As rec
        dbSAVE("INSERT INTO c_room(id, name, amt) VALUES('R1', 'A101', 3500)")
        dbSAVE("UPDATE c_room_unitprice SET elect=7, water=18, central=300, other=50")
        dbSAVE("INSERT INTO c_room_contract(id, id_room, price, warrantee, deposit, id_receipt, receivemoney_by, contract_name, guest_name, isdone_contract) VALUES('CT1', 'R1', 3500, 5000, 3000, 'RC000001', 'Admin', 'Somchai', 'Somchai', 1)")
        dbSAVE("INSERT INTO c_room_period(id, name, dayFrom, dayTo, status) VALUES('P1', '2030-01', '2030-01-01', '2030-01-31', 'รอ')")
        dbSAVE("INSERT INTO c_room_pay(id, id_period, id_contract, id_room, guest_name, amt_room, amt_elect, amt_water, amt_central, amt_other, vat, invoice_id, receipt_id) VALUES " &
               "('B1', 'P1', 'CT1', 'R1', 'Somchai', 3500, 1050, 180, 300, 50, 0, 'IV000001', 'RC000002'), ('B2', 'P1', 'CT1', 'R1', 'Somchai', 1000, 0, 0, 0, 0, 7, 'IV000002', NULL)")
        Return open(Of rec)(Function(m) m.m_dorm)
    End Function

    <Fact>
    Public Sub BillsPrintTheirInvoiceAndReceiptWithTheAmountInWords()
        Dim r As rec = dorm()
        Dim doc = Function(row As Integer, text As String)
                      r.DataGridView1.CurrentCell = r.DataGridView1(0, row)
                      r.tsbDoc.Text = text
                      Return print(Sub() r.tsbPrint.PerformClick()) & " " & rows("Parameters").Single(Function(p) p.StartsWith("txtAmt|")) & " " & rows("DataSet1", "id").Single()
                  End Function
        ' 3,500 + 1,050 + 180 + 300 + 50; 1,000 and 7% VAT.
        Assert.Equal("pay_invoice.rdl txtAmt|ห้าพันแปดสิบบาทถ้วน B1", doc(0, "ใบเรียกเก็บเงินรายเดือน"))
        Assert.Equal("pay_receipt.rdl txtAmt|ห้าพันแปดสิบบาทถ้วน B1", doc(0, "ใบเสร็จรับเงิน"))
        Assert.Equal("pay_invoice_vat.rdl txtAmt|หนึ่งพันเจ็ดสิบบาทถ้วน B2", doc(1, "ใบเรียกเก็บเงินรายเดือน (คิด VAT)"))
        Assert.Contains("VAT|7", rows("Parameters"))
    End Sub

    <Fact>
    Public Sub ContractPrintsItsReceiptTheContractAndTheBlankForm()
        Dim r As rec = dorm()
        r.tsbContract.PerformClick()
        Using New Dialogs(use(Of contract_detail)(Sub(c)
                                                      For Each text As String In {"ใบเสร็จรับเงิน", "ใบสัญญาเช่าห้องพัก", "ใบสัญญาเช่าห้องพัก (ฟอร์มเปล่า)"}
                                                          c.tsbDoc.Text = text
                                                          c.tsbPrint.PerformClick()
                                                      Next
                                                  End Sub, shown, shown, shown))
            home.MdiChildren.OfType(Of contract)().Single().tsbView.PerformClick()
        End Using
        ' Each report's name, its amounts in words, and the first column of each data set.
        Dim printed As String() = viewers.SelectMany(Function(v) {title(v)}.Concat(rows(v, "Parameters").Where(Function(p) p.StartsWith("txt"))) _
            .Concat(From g In Descendants(v).OfType(Of DataGridView)() Where g.Name <> "Parameters" Select g.Name & ":" & String.Join(";", rows(v, g.Name, g.Columns(0).Name)))).ToArray()
        ' The receipt is for the guarantee and the deposit, 8,000; the contract spells out rent and guarantee and lists the unit prices.
        Assert.Equal({"contract_receipt.rdl", "txtAmt|แปดพันบาทถ้วน", "DataSet1:CT1",
                      "contract.rdl", "txtPrice|สามพันห้าร้อยบาทถ้วน", "txtWarrantee|ห้าพันบาทถ้วน", "DataSet1:CT1", "DataSet2:7",
                      "contract_blank.rdl"}, printed)
    End Sub

    '================================================ loans ================================================

    <Fact>
    Public Sub RepaymentSlipAndTheLoanHistoryPrintTheirEntry()
        dbSAVE("INSERT INTO HrEmp(ID, EmpID, isActive, name) VALUES('E1', @p0, 1, @p1)", Encode("HR000001"), Encode("Somchai Jaidee"))
        dbSAVE("INSERT INTO c_loan(id, id_loan, name_loan, id_emp, name_emp, amt_loan, amt_deduct, total_loan, total_paid, total_return, isAutoPaid, isAutoDeduct) VALUES('L1', '1', 'Emergency loan', 'E1', 'Somchai Jaidee', 10000, 0, 10000, 10000, 0, 0, 0)")
        dbSAVE("INSERT INTO c_loan_detail(id, ondate, action, action_by, id_emp, name_emp, id_loan, name_loan, amt) VALUES('L1', @p0, 'จ่ายเงินกู้ให้โดยตรง', 'Tester', 'E1', 'Somchai Jaidee', '1', 'Emergency loan', 10000)", Format(Now.AddDays(-1), mySqlTime))
        Dim hub As New emp.c_main
        hub.Show()
        Dim menu = Sub(en As String, th As String, answer As Action(Of Form))
                       Using New Dialogs(answer)
                           hub.ToolStrip1.Items.OfType(Of ToolStripDropDownButton)().SelectMany(Function(b) b.DropDownItems.Cast(Of ToolStripItem)()).First(Function(i) i.Text = lg(en, th)).PerformClick()
                       End Using
                   End Sub
        menu("Repayment", "รับชำระคืนเงินกู้", use(Of emp.loan_receive)(Sub(l)
                                                                          l.tReceiveAmt.Text = "4000"
                                                                          l.tsbSAVE.PerformClick()
                                                                          l.tsbPrint.PerformClick()
                                                                      End Sub, DialogResult.OK, DialogResult.OK, shown))
        menu("History", "ประวัติเงินกู้", use(Of emp.loan_hist)(Sub(h)
                                                                  For Each row As DataGridViewRow In h.DataGridView1.Rows
                                                                      h.DataGridView1.CurrentCell = row.Cells(0)
                                                                      h.tsbPrint.PerformClick()
                                                                  Next
                                                              End Sub, shown, shown))
        hub.Dispose()
        Assert.Equal({"loan_return.rdl ชำระคืนเงินกู้โดยตรง|4000|Somchai Jaidee",
                      "loan_paid.rdl จ่ายเงินกู้ให้โดยตรง|10000|Somchai Jaidee",
                      "loan_return.rdl ชำระคืนเงินกู้โดยตรง|4000|Somchai Jaidee"},
                     viewers.Select(Function(v) title(v) & " " & rows(v, "DataSet1", "action", "amt", "name_emp").Single()))
    End Sub

    '================================================ refusal ================================================

    <Fact>
    Public Sub AParameterTheReportDoesNotDeclareIsRefused()
        Dim thrown As New List(Of Exception)
        Dim catcher As Threading.ThreadExceptionEventHandler = Sub(s, e) thrown.Add(e.Exception)
        AddHandler Application.ThreadException, catcher
        Try
            ' printdoc always sets MoreTitle, which the blank contract does not declare.
            Using f As New emp.printdoc With {.reportFileName = "contract_blank", .dtCnt = 0}
                f.Show()
                Assert.Empty(f.Controls.Find("Title", True))
            End Using
        Finally
            RemoveHandler Application.ThreadException, catcher
        End Try
        Assert.Equal("The report parameter 'MoreTitle' is not declared in the report 'contract_blank.rdl'.", Assert.Single(thrown).Message)
    End Sub
End Class
