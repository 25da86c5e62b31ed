' Shows payroll reports in a ReportViewer: one payslip, all payslips of a pay period, or a yearly
' withholding-tax form for one employee, chosen on load by reportFileName. Callers set the public
' fields before the form loads. Each loader reads company rows from vCompany with dbSELECT, passes
' stored text through Decode, formats amounts with myNumericFormat, saves the company logo to a
' file, and hands data tables and named parameters to the local report. The all-slips loader runs
' on a worker thread and sends control updates through invokeMe. It flattens each employee's
' header, income lines and deduction lines into one table.
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Imports fn.drarobex

Public Class payroll_rep
    ''' <summary>
    ''' Payroll record id. loadSlip uses it to filter vc_payroll, c_payroll_income and
    ''' c_payroll_deduct.
    ''' </summary>
    Public id As String = ""
    Public reportFileName As String = ""
    ''' <summary>
    ''' Sent as the repHead parameter. loadWht treats the default single space as a sign that no
    ''' heading was set and switches to payroll_wht_form.rdl.
    ''' </summary>
    Public whtHead As String = " "
    ''' <summary>
    ''' Pay period id. loadSlip_all uses it to select every payslip of that period.
    ''' </summary>
    Public id_period As String = ""
    ''' <summary>
    ''' Employee id for loadWht, used both for the HrEmp lookup and for the yearly totals.
    ''' </summary>
    Public id_emp As String = " "
    Public yr As Integer = Now.Year
    ''' <summary>
    ''' Passed unchanged as the docID parameter of the withholding report.
    ''' </summary>
    Public id_doc As String = " "


    ''' <summary>
    ''' Picks the loader from reportFileName. Any other file name leaves the viewer empty.
    ''' </summary>
    Private Sub payroll_rep_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Lets the form see key presses before the focused control does, so Escape is caught even
        ' while the viewer has focus.
        Me.KeyPreview = True

        ' employee payroll slip
        Select Case reportFileName
            Case "payroll_slip.rdl"
                Call loadSlip()
            Case "payroll_slip_all.rdl"
                ' The all-slips load can be long, so it runs off the window's thread. Inside it,
                ' control changes go through invokeMe.
                Dim t As Threading.Thread = New Threading.Thread(AddressOf loadSlip_all)
                t.Start()
            Case "payroll_wht.rdl"
                Call loadWht()
        End Select
    End Sub

    Private Sub payroll_rep_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Setting DialogResult closes the form when it was shown with ShowDialog.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Sub loadSlip()
        'report life cycle
        '1.กำหนด ReportViewer1.LocalReport.EnableExternalImages = True
        '2.กำหนด PrintToPrinter()
        '3.แล้ว.. ve = New Microsoft.Reporting.WinForms.... preview
        ReportViewer1.LocalReport.EnableExternalImages = True
        ' The .rdl file must declare datasets DataSet1 to DataSet3 and the parameters set below
        ' under the same names. Otherwise SetParameters or rendering fails.
        ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory + ".\DB\TEM4\8\3\Report\" + reportFileName
        ReportViewer1.LocalReport.EnableExternalImages = True
        ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)
        ReportViewer1.ZoomMode = ZoomMode.FullPage

        'A4, 8.27" x 11.69" in. or 210 x 297 mm.
        'A5, 5.83"× 8.27" in. or 148 x 210 mm.
        'A6, 4.13"x5.83 inch or 105 x 148 mm.

        Dim pageSettings1 As New PageSettings
        pageSettings1.Margins = New Margins(0, 0, 0, 0)
        ' PaperSize is in hundredths of an inch, so 900 x 550 gives a 9.0 x 5.5 inch slip page
        ' with no margins.
        pageSettings1.PaperSize = New PaperSize("Slip", 900, 550) '(8.7in=820) ~ (21.31cm)
        ReportViewer1.SetPageSettings(pageSettings1)

        '-----------------------
        Dim dtHead As New DataTable
        Dim dtIncome As New DataTable
        Dim dtDeduct As New DataTable

        ' Every company parameter below reads Rows(0), so vCompany must return at least one row or
        ' the build throws.
        Dim dtCom As DataTable = dbSELECT("SELECT * FROM vCompany")

        dtHead = dbSELECT("SELECT * FROM vc_payroll WHERE id='" + Replace(id, "'", "''") + "'")
        dtIncome = dbSELECT("SELECT * FROM c_payroll_income WHERE id='" + Replace(id, "'", "''") + "'")
        dtDeduct = dbSELECT("SELECT * FROM c_payroll_deduct WHERE id='" + Replace(id, "'", "''") + "'")

        For Each row As DataRow In dtHead.Rows
            'update
            row("dept") = Decode(row("dept"))
            row("section") = Decode(row("section"))
            row("position") = Decode(row("position"))
            row("id_empcorp") = Decode(row("id_empcorp"))
            ' The prefix is stored as-is and only the name part is decoded, giving, for example,
            ' prefix + space + decoded name.
            row("name_emp") = row("prefix") & " " & Decode(row("name_emp"))
            ' The totals become display strings here. CDbl throws if the decoded value is not
            ' numeric, and the report then gets the already formatted text.
            row("total_income") = Format(CDbl(Decode(row("total_income"))), myNumericFormat)
            row("total_deduct") = Format(CDbl(Decode(row("total_deduct"))), myNumericFormat)
        Next

        For Each row As DataRow In dtIncome.Rows
            'update
            row("name") = Decode(row("name"))
            row("amt") = Format(CDbl(Decode(row("amt"))), myNumericFormat)
        Next

        For Each row As DataRow In dtDeduct.Rows
            'update
            row("name") = Decode(row("name"))
            row("amt") = Format(CDbl(Decode(row("amt"))), myNumericFormat)
        Next

        '---- source report
        Dim rd1 As New ReportDataSource
        Dim rd2 As New ReportDataSource
        Dim rd3 As New ReportDataSource

        rd1.Name = "DataSet1"
        rd1.Value = dtHead

        rd2.Name = "DataSet2"
        rd2.Value = dtIncome

        rd3.Name = "DataSet3"
        rd3.Value = dtDeduct

        '
        ' parameter logo, signature
        Dim yourLogo As String = Environment.CurrentDirectory + "/DB/YourLogo.png"
        ' The logo is written to DB/YourLogo.png under the current directory and passed as a file
        ' URI. External images are enabled above so the report may load it.
        Dim abc As Image = viewFileSqlite("logo", "imagecompany")
        abc.Save(yourLogo)
        abc.Dispose()

        '1.โลโก้
        Dim rp1 As New Microsoft.Reporting.WinForms.ReportParameter("YourLogo", "file:\\\" + yourLogo)

        '2.ชื่อบริษัท
        Dim rp2 As New Microsoft.Reporting.WinForms.ReportParameter("Company", dtCom.Rows(0).Item("Name").ToString)

        '2.1.ชื่อบริษัท
        Dim rp2a As New Microsoft.Reporting.WinForms.ReportParameter("CompanyENG", dtCom.Rows(0).Item("NameEng").ToString)

        '3.สาขา
        Dim rp3 As New Microsoft.Reporting.WinForms.ReportParameter("BranchName", "(" + dtCom.Rows(0).Item("branchName").ToString + ")")

        '4.ที่อยู่
        Dim rp4 As New Microsoft.Reporting.WinForms.ReportParameter("Addr", dtCom.Rows(0).Item("Address").ToString)
        Dim rp4a As New Microsoft.Reporting.WinForms.ReportParameter("AddrENG", dtCom.Rows(0).Item("AddressENG").ToString + ", " + dtCom.Rows(0).Item("Province").ToString + ", " + dtCom.Rows(0).Item("Country").ToString + ", " + dtCom.Rows(0).Item("ZipCode").ToString)

        '5.เบอร์โทร, แฟกซ์
        Dim rp5 As New Microsoft.Reporting.WinForms.ReportParameter("Tel_Other", "โทรศัพท์: " + dtCom.Rows(0).Item("Phone").ToString + "   แฟกซ์: " + dtCom.Rows(0).Item("Fax").ToString + "   เมล์: " + dtCom.Rows(0).Item("MailPrimary").ToString + "   เว็บ: " + dtCom.Rows(0).Item("WebSite").ToString)
        Dim rp5a As New Microsoft.Reporting.WinForms.ReportParameter("Tel_OtherENG", "Phone: " + dtCom.Rows(0).Item("Phone").ToString + "   Fax: " + dtCom.Rows(0).Item("Fax").ToString + "   Mail: " + dtCom.Rows(0).Item("MailPrimary").ToString + "   Web: " + dtCom.Rows(0).Item("WebSite").ToString)

        '6.เลขที่ผู้เสียภาษี
        Dim rp6 As New Microsoft.Reporting.WinForms.ReportParameter("Register", dtCom.Rows(0).Item("RegisterID").ToString)

        '8.เอกสารเรื่อง
        Dim rp8 As New Microsoft.Reporting.WinForms.ReportParameter("repHead", whtHead)

        ' report parameter
        Dim reportParameters() As Microsoft.Reporting.WinForms.ReportParameter = {rp1, rp2, rp2a, rp3, rp4, rp4a, rp5, rp5a, rp6, rp8}

        ' Parameters are set before the data sources are swapped and the report refreshed, so the
        ' render sees both.
        ReportViewer1.LocalReport.SetParameters(reportParameters)
        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.LocalReport.DataSources.Add(rd1)
        ReportViewer1.LocalReport.DataSources.Add(rd2)
        ReportViewer1.LocalReport.DataSources.Add(rd3)

        ReportViewer1.RefreshReport()
    End Sub

    Sub loadWht()
        ' Yearly paid salary and withheld tax for id_emp in year yr. The same withheld figure is
        ' both formatted and passed to BahtText below.
        Dim yrPaid As Double = annualPaid(id_emp, yr)
        Dim yrWht As Double = annualWht(id_emp, yr)

        ' Only the exact default single space triggers the switch. Any other heading, even an
        ' empty string, keeps the caller's report file.
        If whtHead = " " Then
            reportFileName = "payroll_wht_form.rdl"
        End If

        ReportViewer1.LocalReport.EnableExternalImages = True
        ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory + ".\DB\TEM4\8\3\Report\" + reportFileName
        ReportViewer1.LocalReport.EnableExternalImages = True
        ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)
        ReportViewer1.ZoomMode = ZoomMode.FullPage

        '(8.27in=210mm) x (11.69in=297mm) ≈ (A4)
        Dim pageSettings1 As New Printing.PageSettings
        pageSettings1.Margins = New Printing.Margins(0, 0, 0, 0)
        ' 827 x 1169 hundredths of an inch is 8.27 x 11.69 inches, the A4 sheet.
        pageSettings1.PaperSize = New Printing.PaperSize("A4", 827, 1169) '(8.27in=210mm) x (11.69in=297mm) ≈ (A4)
        ReportViewer1.SetPageSettings(pageSettings1)

        '-----------------------------
        Dim dtCom As DataTable = dbSELECT("SELECT * FROM vCompany")
        '
        Dim empName As String = " "
        Dim empAddr As String = " "
        Dim empTax As String = " "

        Dim dtEmp As DataTable = dbSELECT("SELECT name, ContactAdress, SSN FROM HrEmp WHERE id='" + Replace(id_emp, "'", "''") + "'")
        ' If HrEmp returns several rows, the last non-null value of each field wins. If it returns
        ' none, the fields stay a single space.
        For Each row As DataRow In dtEmp.Rows
            If Not IsDBNull(row("name")) Then empName = Decode(row("name"))
            If Not IsDBNull(row("ContactAdress")) Then empAddr = Decode(row("ContactAdress"))
            If Not IsDBNull(row("SSN")) Then empTax = Decode(row("SSN"))
        Next

        ' Decode may yield an empty string, so blanks are turned back into a single space and no
        ' employee parameter is sent empty.
        If empName = "" Then empName = " "
        If empAddr = "" Then empAddr = " "
        If empTax = "" Then empTax = " "

        '<Parameter Name="empName"><Value>[empName]</Value></Parameter>
        '<Parameter Name="empAddr"><Value>[empAddr]</Value></Parameter>
        '<Parameter Name="empTax"><Value>[empTax]</Value></Parameter>
        '<Parameter Name="paid_yr"><Value>[paid_yr]</Value></Parameter>
        '<Parameter Name="tax_yr"><Value>[tax_yr]</Value></Parameter>
        '<Parameter Name="wht_yr"><Value>[wht_yr]</Value></Parameter>
        '<Parameter Name="wht_word"><Value>[wht_word]</Value></Parameter>

        '---- source report
        Dim rd1 As New ReportDataSource
        rd1.Name = "DataSet1"
        ' The withholding report gets only the company table as data. Every employee and tax
        ' figure comes through parameters.
        rd1.Value = dtCom

        ' parameter logo, signature
        Dim yourLogo As String = Environment.CurrentDirectory + "/DB/YourLogo.png"
        Dim abc As Image = viewFileSqlite("logo", "imagecompany")
        abc.Save(yourLogo)
        abc.Dispose()

        '1.โลโก้
        Dim rp1 As New Microsoft.Reporting.WinForms.ReportParameter("YourLogo", "file:\\\" + yourLogo)

        '2.ชื่อบริษัท
        Dim rp2 As New Microsoft.Reporting.WinForms.ReportParameter("Company", dtCom.Rows(0).Item("Name").ToString)

        '2.1.ชื่อบริษัท
        Dim rp2a As New Microsoft.Reporting.WinForms.ReportParameter("CompanyENG", dtCom.Rows(0).Item("NameEng").ToString)

        '3.สาขา
        Dim rp3 As New Microsoft.Reporting.WinForms.ReportParameter("BranchName", "(" + dtCom.Rows(0).Item("branchName").ToString + ")")

        '4.ที่อยู่
        Dim rp4 As New Microsoft.Reporting.WinForms.ReportParameter("Addr", dtCom.Rows(0).Item("Address").ToString)
        Dim rp4a As New Microsoft.Reporting.WinForms.ReportParameter("AddrENG", dtCom.Rows(0).Item("AddressENG").ToString + ", " + dtCom.Rows(0).Item("Province").ToString + ", " + dtCom.Rows(0).Item("Country").ToString + ", " + dtCom.Rows(0).Item("ZipCode").ToString)

        '5.เบอร์โทร, แฟกซ์
        Dim rp5 As New Microsoft.Reporting.WinForms.ReportParameter("Tel_Other", "โทรศัพท์: " + dtCom.Rows(0).Item("Phone").ToString + "   แฟกซ์: " + dtCom.Rows(0).Item("Fax").ToString + "   เมล์: " + dtCom.Rows(0).Item("MailPrimary").ToString + "   เว็บ: " + dtCom.Rows(0).Item("WebSite").ToString)
        Dim rp5a As New Microsoft.Reporting.WinForms.ReportParameter("Tel_OtherENG", "Phone: " + dtCom.Rows(0).Item("Phone").ToString + "   Fax: " + dtCom.Rows(0).Item("Fax").ToString + "   Mail: " + dtCom.Rows(0).Item("MailPrimary").ToString + "   Web: " + dtCom.Rows(0).Item("WebSite").ToString)

        '6.เลขที่ผู้เสียภาษี
        Dim rp6 As New Microsoft.Reporting.WinForms.ReportParameter("Register", dtCom.Rows(0).Item("RegisterID").ToString)

        '8.เอกสารเรื่อง
        Dim rp8 As New Microsoft.Reporting.WinForms.ReportParameter("repHead", whtHead)

        ' yr is an Integer and is converted to the parameter's string value.
        Dim rp8a As New Microsoft.Reporting.WinForms.ReportParameter("yrs", yr)
        ' salary paid on year
        Dim rp8b As New Microsoft.Reporting.WinForms.ReportParameter("yrsPaid", Format(yrPaid, myNumericFormat))
        ' wht, ภาษีหัก ณ ที่จ่าย
        Dim rp8c As New Microsoft.Reporting.WinForms.ReportParameter("yrsWht", Format(yrWht, myNumericFormat))
        '
        Dim rp8d As New Microsoft.Reporting.WinForms.ReportParameter("wordTxt", BahtText(yrWht))

        ' employee
        '8.ชื่อพนักงาน
        Dim rp8e As New Microsoft.Reporting.WinForms.ReportParameter("empName", empName)
        '8.ที่อยู่พนักงาน
        Dim rp8f As New Microsoft.Reporting.WinForms.ReportParameter("empAddr", empAddr)
        '8.เลขผู้เสียภาษีพนักงาน
        Dim rp8g As New Microsoft.Reporting.WinForms.ReportParameter("empTax", empTax)
        '8.เลขที่เอกสาร
        Dim rp8h As New Microsoft.Reporting.WinForms.ReportParameter("docID", id_doc)

        ' report parameter
        Dim reportParameters() As Microsoft.Reporting.WinForms.ReportParameter = {rp1, rp2, rp2a,
                                                                                  rp3, rp4, rp4a,
                                                                                  rp5, rp5a, rp6,
                                                                                  rp8, rp8a, rp8b, rp8c, rp8d,
                                                                                  rp8e, rp8f, rp8g, rp8h}

        ' The parameter array here holds all eighteen values, so the rdl named by reportFileName
        ' must declare each of those names.
        ReportViewer1.LocalReport.SetParameters(reportParameters)
        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.LocalReport.DataSources.Add(rd1)

        ReportViewer1.RefreshReport()
    End Sub

    ''' <summary>
    ''' Runs on the worker thread started in Load. Progress is reported as 10, 20 and 40, then
    ''' spread over the row loop, and finally set to 100.
    ''' </summary>
    Sub loadSlip_all()

        ' invokeMe only marshals when called from another thread, which holds here because this
        ' method runs on the worker.
        invokeMe(Sub() ProgressBar1.BringToFront())
        invokeMe(Sub() ProgressBar1.Visible = True)
        invokeMe(Sub() ProgressBar1.Value = 10)

        'report life cycle
        '1.กำหนด ReportViewer1.LocalReport.EnableExternalImages = True
        '2.กำหนด PrintToPrinter()
        '3.แล้ว.. ve = New Microsoft.Reporting.WinForms.... preview
        ReportViewer1.LocalReport.EnableExternalImages = True
        ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory + ".\DB\TEM4\8\3\Report\" + reportFileName
        invokeMe(Sub() ReportViewer1.ZoomMode = ZoomMode.FullPage)

        'A5, 5.83"× 8.27" in. or 148 x 210 mm.
        'A6, 4.13"x5.83 inch or 105 x 148 mm.

        Dim pageSettings1 As New Printing.PageSettings
        pageSettings1.Margins = New Printing.Margins(0, 0, 0, 0)
        pageSettings1.PaperSize = New Printing.PaperSize("Slip", 900, 550) '(8.7in=820) ~ (21.31cm)
        invokeMe(Sub() ReportViewer1.SetPageSettings(pageSettings1))

        '-----------------------
        Dim dtHead As New DataTable
        Dim dtIncome As New DataTable
        Dim dtDeduct As New DataTable

        Dim dtCom As DataTable = dbSELECT("SELECT * FROM vCompany")

        ' The extra columns income, income_amt, deduct and deduct_amt exist only to give the table
        ' slots for one income and one deduction line per row. They are copied from name_emp and a
        ' zero literal so they get usable column types.
        dtHead = dbSELECT("SELECT *, name_emp AS income, 0.0 AS income_amt, name_emp AS deduct, 0.0 AS deduct_amt FROM vc_payroll WHERE id_period='" & Replace(id_period, "'", "''") & "'")
        dtIncome = dbSELECT("SELECT * FROM c_payroll_income WHERE id_period='" & Replace(id_period, "'", "''") & "'")
        dtDeduct = dbSELECT("SELECT * FROM c_payroll_deduct WHERE id_period='" & Replace(id_period, "'", "''") & "'")

        invokeMe(Sub() ProgressBar1.Value = 20)

        For Each row As DataRow In dtHead.Rows
            'update
            row("dept") = Decode(row("dept"))
            row("section") = Decode(row("section"))
            row("position") = Decode(row("position"))
            row("id_empcorp") = Decode(row("id_empcorp"))
            row("name_emp") = row("prefix") & " " & Decode(row("name_emp"))
            row("total_income") = Format(CDbl(Decode(row("total_income"))), myNumericFormat)
            row("total_deduct") = Format(CDbl(Decode(row("total_deduct"))), myNumericFormat)
        Next

        For Each row As DataRow In dtIncome.Rows
            'update
            row("name") = Decode(row("name"))
            row("amt") = Format(CDbl(Decode(row("amt"))), myNumericFormat)
        Next

        For Each row As DataRow In dtDeduct.Rows
            'update
            row("name") = Decode(row("name"))
            row("amt") = Format(CDbl(Decode(row("amt"))), myNumericFormat)
        Next

        'MERGE slip
        'TABLE 1
        dtHead.DefaultView.Sort = "name_emp"
        ' Sorting by employee name orders the output slips. Sorting income and deduction lines by
        ' item name orders the lines inside each slip, because the DataViews below have no Sort
        ' and keep table order.
        dtHead = dtHead.DefaultView.ToTable
        'TABLE 2
        dtIncome.DefaultView.Sort = "name"
        dtIncome = dtIncome.DefaultView.ToTable
        'TABLE 3
        dtDeduct.DefaultView.Sort = "name"
        dtDeduct = dtDeduct.DefaultView.ToTable

        ' dtHead2 has the same columns but starts empty. It receives one copy of an employee's
        ' header for each of that employee's detail lines.
        Dim dtHead2 As DataTable = dtHead.Clone
        Dim intMaxRowA As Integer = 0
        Dim intMaxRowD As Integer = 0
        For Each tmprow As DataRow In dtHead.Rows
            intMaxRowA = maxRow(tmprow("id"), dtIncome)
            intMaxRowD = maxRow(tmprow("id"), dtDeduct)
            ' The larger of the two line counts decides the copies. For example, 3 income and 2
            ' deduction lines give 3 rows, and the third row's deduction columns stay unset. An
            ' employee with no lines gets no rows and drops out of the report.
            If intMaxRowA >= intMaxRowD Then
                For I As Integer = 0 To intMaxRowA - 1
                    'create new row
                    Dim r As DataRow = dtHead2.NewRow()
                    r("id") = tmprow("id")
                    r("name_emp") = tmprow("name_emp")
                    r("total_income") = tmprow("total_income")
                    r("total_deduct") = tmprow("total_deduct")
                    r("id_empcorp") = tmprow("id_empcorp")
                    r("dept") = tmprow("dept")
                    r("section") = tmprow("section")
                    r("name_period") = tmprow("name_period")
                    r("position") = tmprow("position")
                    r("pay_date") = tmprow("pay_date")
                    dtHead2.Rows.Add(r) 'add empty row
                Next
            Else
                For I As Integer = 0 To intMaxRowD - 1
                    'create new row
                    Dim r As DataRow = dtHead2.NewRow()
                    r("id") = tmprow("id")
                    r("name_emp") = tmprow("name_emp")
                    r("total_income") = tmprow("total_income")
                    r("total_deduct") = tmprow("total_deduct")
                    r("id_empcorp") = tmprow("id_empcorp")
                    r("dept") = tmprow("dept")
                    r("section") = tmprow("section")
                    r("name_period") = tmprow("name_period")
                    r("position") = tmprow("position")
                    r("pay_date") = tmprow("pay_date")
                    dtHead2.Rows.Add(r) 'add empty row
                Next
            End If

        Next

        '
        invokeMe(Sub() ProgressBar1.Value = 40)
        Dim currentVal As Integer = 40

        Dim proVal As Integer = 0
        ' The last 60 points of progress are shared evenly and rounded down. With 7 rows each step
        ' is 8, reaching 96 before the final 100. With more than 60 rows the step is 0 and the bar
        ' holds at 40.
        If dtHead2.Rows.Count > 0 Then proVal = Math.Floor(60 / dtHead2.Rows.Count)

        For i = 0 To dtHead2.Rows.Count - 1

            currentVal = currentVal + proVal
            ' Invoke waits for the lambda to finish, so the bar shows currentVal as it is at this
            ' step.
            invokeMe(Sub() ProgressBar1.Value = currentVal)

            Dim dv1 As DataView = New DataView(dtHead2)
            ' dv1 holds every copy of this employee's header in dtHead2. Position x in dv1 is
            ' paired with the x-th income or deduction line of that employee.
            dv1.RowFilter = "id = '" & dtHead2.Rows(i)("id") & "'"

            Dim dv2 As DataView = New DataView(dtIncome)
            dv2.RowFilter = "id = '" & dtHead2.Rows(i)("id") & "'"
            ' Income lines fill the copies from the top. Since dv1 has max(income, deduction)
            ' rows, every x here has a matching copy.
            For x = 0 To dv2.Count - 1
                dv1(x)("income") = dv2(x)("name")
                dv1(x)("income_amt") = dv2(x)("amt")
            Next

            Dim dv3 As DataView = New DataView(dtDeduct)
            dv3.RowFilter = "id = '" & dtHead2.Rows(i)("id") & "'"
            For x = 0 To dv3.Count - 1
                dv1(x)("deduct") = dv3(x)("name")
                dv1(x)("deduct_amt") = dv3(x)("amt")
            Next
        Next

        '---- source report
        Dim rd1 As New ReportDataSource
        rd1.Name = "DataSet1"
        ' The all-slips report takes its data only from DataSet1, so its rdl must read the
        ' flattened columns from that single table.
        rd1.Value = dtHead2

        '
        ' parameter logo, signature
        Dim yourLogo As String = Environment.CurrentDirectory + "/DB/YourLogo.png"
        ' The picture is read and written on the window's thread, as the control changes here are:
        ' Mono's image library is not safe beside the window's own painting.
        invokeMe(Sub()
                     Dim abc As Image = viewFileSqlite("logo", "imagecompany")
                     abc.Save(yourLogo)
                     abc.Dispose()
                 End Sub)

        '1.โลโก้
        Dim rp1 As New Microsoft.Reporting.WinForms.ReportParameter("YourLogo", "file:\\\" + yourLogo)

        '2.ชื่อบริษัท
        Dim rp2 As New Microsoft.Reporting.WinForms.ReportParameter("Company", dtCom.Rows(0).Item("Name").ToString)

        ' report parameter
        Dim reportParameters() As ReportParameter = {rp1, rp2}
        ' Only the logo and company name are sent, so the all-slips rdl must not require the other
        ' company parameters.
        ReportViewer1.LocalReport.SetParameters(reportParameters)

        invokeMe(Sub() ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout))
        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.LocalReport.DataSources.Add(rd1)
        invokeMe(Sub() ReportViewer1.RefreshReport())

        invokeMe(Sub() ProgressBar1.Value = 100)
        invokeMe(Sub() ProgressBar1.Visible = False)
    End Sub

    ''' <summary>
    ''' Counts the rows of dt whose id equals the given value, returning 0 when none match. The
    ''' parameter shadows the form's id_emp field and here receives a payroll record id.
    ''' </summary>
    Function maxRow(id_emp As String, dt As DataTable) As Integer
        Dim I As Integer = 0
        For Each row As DataRow In dt.Rows
            If row("id") = id_emp Then
                I = I + 1
            End If
        Next
        Return I
    End Function

    ''' <summary>
    ''' Runs the action on the form's thread through Invoke when the caller is on another thread.
    ''' When InvokeRequired is false, the action is not run.
    ''' </summary>
    Public Sub invokeMe(iaction As Action)
        If Me.InvokeRequired Then
            Me.Invoke(iaction)
        End If
    End Sub


End Class
