' Shows one of eight printable contract or payment documents in this form's ReportViewer. The
' caller sets reportFileName and dt1, and optionally vatValue, before the form loads, and the Load
' handler then picks one loader by that name. Each loader points the viewer at the matching .rdl
' file and sets A4 page settings. It then reads the company row from vCompany, writes the company
' logo to disk so the report can load it by file URI, builds the report parameters, binds dt1 as
' DataSet1 and refreshes the viewer. The VAT variants also send the rate as a parameter and add
' that percentage to the amount passed to BahtText.
Imports Microsoft.Reporting.WinForms
Imports fn.drarobex


Public Class contract_rep
    ''' <summary>
    ''' Must be one of the eight names in contract_rep_Load. It also serves as the .rdl file name, so
    ''' renaming a case means renaming the report file too.
    ''' </summary>
    Public reportFileName As String = ""
    ''' <summary>
    ''' Row 0 of this table feeds every amount computed below, and the whole table is bound as
    ''' DataSet1. It must be assigned before the form loads for every report except contract_blank,
    ''' which never reads it. Each loader needs different columns: the contract receipts read
    ''' warrantee and deposit, the contract reads price and warrantee, and the payment reports read
    ''' amt_room, amt_elect, amt_water, amt_central and amt_other.
    ''' </summary>
    Public dt1 As DataTable
    ''' <summary>
    ''' This is a percentage, not a fraction: the VAT loaders divide it by 100, so the default 7
    ''' adds 7 percent. Only the three _vat loaders read it, and they also send it to the report as
    ''' text through CStr.
    ''' </summary>
    Public vatValue As Double = 7
    ''' <summary>
    ''' This runs once when the form loads, so reportFileName and dt1 have to be set before Show or
    ''' ShowDialog. Changing them afterwards does not reload the report.
    ''' </summary>
    Private Sub contract_rep_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' KeyPreview lets the form's KeyDown handler see Escape even while the ReportViewer has
        ' focus.
        Me.KeyPreview = True
        ' A name outside these eight cases matches nothing, so no report path, data or parameters
        ' are set and the viewer stays empty without raising an error.
        Select Case Me.reportFileName
            Case "contract_receipt" : loadReceipt()
            Case "contract_receipt_vat" : loadReceipt_VAT()
            Case "contract" : loadContract()
            Case "contract_blank" : loadContractBlank()
            Case "pay_receipt" : loadReceiptPay()
            Case "pay_receipt_vat" : loadReceiptPay_VAT()
            Case "pay_invoice" : loadInvoicePay()
            Case "pay_invoice_vat" : loadInvoicePay_VAT()
        End Select
    End Sub

    ''' <summary>
    ''' Only Escape is acted on, and other keys reach the viewer unchanged. On a form shown with
    ''' ShowDialog, setting DialogResult closes it and returns Cancel to the caller.
    ''' </summary>
    Private Sub MyBase_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    ''' <summary>
    ''' Contract receipt: the amount passed to BahtText is warrantee plus deposit from dt1 row 0.
    ''' For example, 5000 + 3000 gives BahtText(8000).
    ''' </summary>
    Sub loadReceipt()
        ' External images must be enabled for the YourLogo parameter to render, because it is a
        ' file URI rather than embedded image data.
        Me.ReportViewer1.LocalReport.EnableExternalImages = True

        ' The .rdl file is looked up under the current working directory by reportFileName, so the
        ' working directory at run time decides which report folder is used.
        Me.ReportViewer1.LocalReport.ReportPath = System.Environment.CurrentDirectory & ".\DB\TEM4\8\3\Report\" & reportFileName & ".rdl"

        Me.ReportViewer1.LocalReport.EnableExternalImages = True
        ' PrintLayout shows pages as they will print, and PageWidth zoom fits one page across the
        ' viewer.
        Me.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        Me.ReportViewer1.ZoomMode = ZoomMode.PageWidth

        Dim pg As New Printing.PageSettings
        '// a4 size 
        pg.Margins = New Printing.Margins(0, 0, 0, 0)
        ' PaperSize values are in hundredths of an inch, so 827 by 1169 is 8.27 by 11.69 inches,
        ' the A4 sheet. Landscape then turns the long side across.
        pg.PaperSize = New Printing.PaperSize("A4", 827, 1169)
        pg.Landscape = True
        Me.ReportViewer1.SetPageSettings(pg)

        ' Only row 0 of vCompany is read, so the view needs at least one row; otherwise Rows(0)
        ' throws before anything is shown.
        Dim dta As DataTable = dbSELECT("SELECT * FROM vCompany")
        Dim rds As New ReportDataSource
        ' This name has to match the dataset name declared in the .rdl, or the report cannot find
        ' its data.
        rds.Name = "DataSet1"
        rds.Value = dt1

        ' The logo is rewritten to this fixed file on every load, so each opening of the form
        ' overwrites the previous copy.
        Dim myImg As String = Environment.CurrentDirectory & "/DB/YourLogo.png"

        'write image from datset to local disk
        Dim retrievedImage As Image = viewFileSqlite("logo", "imagecompany")
        retrievedImage.Save(myImg)
        ' Dispose releases the in-memory image once it has been saved; the report reads the file
        ' on disk, not this object.
        retrievedImage.Dispose()

        ' The file:\\\ prefix turns the local path into a file URI that the report's external
        ' image can load.
        Dim rptparam0 As New ReportParameter("YourLogo", "file:\\\" & myImg)
        Dim rptparam1 As New ReportParameter("Company", dta.Rows(0).Item("Name").ToString)
        ' The branch name is wrapped in parentheses here, so the report prints it as "(name)"
        ' without adding brackets itself.
        Dim rptparam2 As New ReportParameter("BranchName", "(" & dta.Rows(0).Item("branchName").ToString & ")")
        Dim rptparam3 As New ReportParameter("Addr", dta.Rows(0).Item("Address").ToString)
        ' The four contact columns are joined into one line, each after a Thai label and separated
        ' by three spaces. An empty column still leaves its label in the text.
        Dim rptparam4 As New ReportParameter("Tel_Other", "โทรศัพท์: " & dta.Rows(0).Item("Phone").ToString _
                                                      & "   แฟกซ์: " & dta.Rows(0).Item("Fax").ToString _
                                                      & "   เมล์: " & dta.Rows(0).Item("MailPrimary").ToString _
                                                      & "   เว็บ: " & dta.Rows(0).Item("WebSite").ToString
                                                      )
        Dim rptparam5 As New ReportParameter("Register", dta.Rows(0).Item("RegisterID").ToString)
        ' CDbl throws on DBNull or on non-numeric text, so both columns must hold numbers in row
        ' 0.
        Dim rptparam6 As New ReportParameter("txtAmt", BahtText(CDbl(dt1.Rows(0).Item("warrantee")) + CDbl(dt1.Rows(0).Item("deposit"))))

        ' Each parameter name must be declared in the .rdl, because SetParameters rejects names
        ' the report does not define.
        Dim rpts() As ReportParameter = {rptparam0, rptparam1, rptparam2, rptparam3, rptparam4, rptparam5, rptparam6}
        Me.ReportViewer1.LocalReport.SetParameters(rpts)
        ' Clearing before Add leaves only this report's dataset bound, with no source carried over
        ' from an earlier load.
        Me.ReportViewer1.LocalReport.DataSources.Clear()
        Me.ReportViewer1.LocalReport.DataSources.Add(rds)

        ' Nothing renders until this refresh, so it must come after the report path, parameters
        ' and data sources are set.
        Me.ReportViewer1.RefreshReport()
    End Sub
    ''' <summary>
    ''' This works like loadReceipt with VAT added. With warrantee 5000, deposit 3000 and vatValue
    ''' 7, amtp is 8000 and the amount passed to BahtText is 8000 + 0.07 × 8000 = 8560.
    ''' </summary>
    Sub loadReceipt_VAT()
        Me.ReportViewer1.LocalReport.EnableExternalImages = True

        Me.ReportViewer1.LocalReport.ReportPath = System.Environment.CurrentDirectory & ".\DB\TEM4\8\3\Report\" & reportFileName & ".rdl"

        Me.ReportViewer1.LocalReport.EnableExternalImages = True
        Me.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        Me.ReportViewer1.ZoomMode = ZoomMode.PageWidth

        Dim pg As New Printing.PageSettings
        '// a4 size 
        pg.Margins = New Printing.Margins(0, 0, 0, 0)
        pg.PaperSize = New Printing.PaperSize("A4", 827, 1169)
        pg.Landscape = True
        Me.ReportViewer1.SetPageSettings(pg)

        Dim dta As DataTable = dbSELECT("SELECT * FROM vCompany")
        Dim rds As New ReportDataSource
        rds.Name = "DataSet1"
        rds.Value = dt1

        Dim myImg As String = Environment.CurrentDirectory & "/DB/YourLogo.png"

        'write image from datset to local disk
        Dim retrievedImage As Image = viewFileSqlite("logo", "imagecompany")
        retrievedImage.Save(myImg)
        retrievedImage.Dispose()

        Dim rptparam0 As New ReportParameter("YourLogo", "file:\\\" & myImg)
        Dim rptparam1 As New ReportParameter("Company", dta.Rows(0).Item("Name").ToString)
        Dim rptparam2 As New ReportParameter("BranchName", "(" & dta.Rows(0).Item("branchName").ToString & ")")
        Dim rptparam3 As New ReportParameter("Addr", dta.Rows(0).Item("Address").ToString)
        Dim rptparam4 As New ReportParameter("Tel_Other", "โทรศัพท์: " & dta.Rows(0).Item("Phone").ToString _
                                                      & "   แฟกซ์: " & dta.Rows(0).Item("Fax").ToString _
                                                      & "   เมล์: " & dta.Rows(0).Item("MailPrimary").ToString _
                                                      & "   เว็บ: " & dta.Rows(0).Item("WebSite").ToString
                                                      )
        Dim rptparam5 As New ReportParameter("Register", dta.Rows(0).Item("RegisterID").ToString)
        Dim amtp As Double = CDbl(dt1.Rows(0).Item("warrantee")) + CDbl(dt1.Rows(0).Item("deposit"))

        ' The tax is added on top of the net amount, giving amtp × (1 + vatValue / 100). Only this
        ' parameter includes VAT; dt1 is left unchanged, so DataSet1 still carries the raw
        ' columns.
        Dim rptparam6 As New ReportParameter("txtAmt", BahtText(amtp + (vatValue / 100 * amtp)))
        ' The rate goes to the report as text, so a vatValue of 7 becomes "7".
        Dim rptparam7 As New ReportParameter("VAT", CStr(vatValue))

        Dim rpts() As ReportParameter = {rptparam0, rptparam1, rptparam2, rptparam3, rptparam4, rptparam5, rptparam6, rptparam7}
        Me.ReportViewer1.LocalReport.SetParameters(rpts)
        Me.ReportViewer1.LocalReport.DataSources.Clear()
        Me.ReportViewer1.LocalReport.DataSources.Add(rds)

        Me.ReportViewer1.RefreshReport()
    End Sub
    ''' <summary>
    ''' Contract document: portrait A4, because Landscape is not set here, and bound to two
    ''' datasets.
    ''' </summary>
    Sub loadContract()
        Me.ReportViewer1.LocalReport.EnableExternalImages = True

        Me.ReportViewer1.LocalReport.ReportPath = System.Environment.CurrentDirectory & ".\DB\TEM4\8\3\Report\" & reportFileName & ".rdl"

        Me.ReportViewer1.LocalReport.EnableExternalImages = True
        Me.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        Me.ReportViewer1.ZoomMode = ZoomMode.PageWidth

        Dim pg As New Printing.PageSettings
        '// a4 size 
        pg.Margins = New Printing.Margins(0, 0, 0, 0)
        pg.PaperSize = New Printing.PaperSize("A4", 827, 1169)
        Me.ReportViewer1.SetPageSettings(pg)

        Dim dta As DataTable = dbSELECT("SELECT * FROM vCompany")
        ' The whole c_room_unitprice table is read with no filter, so every one of its rows
        ' reaches the report as DataSet2.
        Dim dt2 As DataTable = dbSELECT("SELECT * FROM c_room_unitprice")
        Dim rds As New ReportDataSource
        Dim rds2 As New ReportDataSource
        rds.Name = "DataSet1"
        rds.Value = dt1
        rds2.Name = "DataSet2"
        rds2.Value = dt2

        Dim myImg As String = Environment.CurrentDirectory & "/DB/YourLogo.png"

        'write image from datset to local disk
        Dim retrievedImage As Image = viewFileSqlite("logo", "imagecompany")
        retrievedImage.Save(myImg)
        retrievedImage.Dispose()

        Dim rptparam0 As New ReportParameter("YourLogo", "file:\\\" & myImg)
        Dim rptparam1 As New ReportParameter("Company", dta.Rows(0).Item("Name").ToString)
        Dim rptparam2 As New ReportParameter("BranchName", "(" & dta.Rows(0).Item("branchName").ToString & ")")
        Dim rptparam3 As New ReportParameter("Addr", dta.Rows(0).Item("Address").ToString)
        Dim rptparam4 As New ReportParameter("Tel_Other", "โทรศัพท์: " & dta.Rows(0).Item("Phone").ToString _
                                                      & "   แฟกซ์: " & dta.Rows(0).Item("Fax").ToString _
                                                      & "   เมล์: " & dta.Rows(0).Item("MailPrimary").ToString _
                                                      & "   เว็บ: " & dta.Rows(0).Item("WebSite").ToString
                                                      )
        Dim rptparam5 As New ReportParameter("Register", dta.Rows(0).Item("RegisterID").ToString)
        ' Price and warrantee are each passed to BahtText on their own, both from dt1 row 0,
        ' giving two text parameters rather than one total.
        Dim rptparam6 As New ReportParameter("txtPrice", BahtText(CDbl(dt1.Rows(0).Item("price"))))
        Dim rptparam7 As New ReportParameter("txtWarrantee", BahtText(CDbl(dt1.Rows(0).Item("warrantee"))))

        Dim rpts() As ReportParameter = {rptparam0, rptparam1, rptparam2, rptparam3, rptparam4, rptparam5, rptparam6, rptparam7}
        Me.ReportViewer1.LocalReport.SetParameters(rpts)
        Me.ReportViewer1.LocalReport.DataSources.Clear()
        ' Both sources are added after a single Clear, so the .rdl must declare datasets named
        ' DataSet1 and DataSet2.
        Me.ReportViewer1.LocalReport.DataSources.Add(rds)
        Me.ReportViewer1.LocalReport.DataSources.Add(rds2)

        Me.ReportViewer1.RefreshReport()
    End Sub
    ''' <summary>
    ''' Blank contract: only the company header and logo are filled in. dt1 is never touched here,
    ''' so it may be Nothing for this case.
    ''' </summary>
    Sub loadContractBlank()
        Me.ReportViewer1.LocalReport.EnableExternalImages = True

        Me.ReportViewer1.LocalReport.ReportPath = System.Environment.CurrentDirectory & ".\DB\TEM4\8\3\Report\" & reportFileName & ".rdl"

        Me.ReportViewer1.LocalReport.EnableExternalImages = True
        Me.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        Me.ReportViewer1.ZoomMode = ZoomMode.PageWidth

        Dim pg As New Printing.PageSettings
        '// a4 size 
        pg.Margins = New Printing.Margins(0, 0, 0, 0)
        pg.PaperSize = New Printing.PaperSize("A4", 827, 1169)
        Me.ReportViewer1.SetPageSettings(pg)

        Dim dta As DataTable = dbSELECT("SELECT * FROM vCompany")


        Dim myImg As String = Environment.CurrentDirectory & "/DB/YourLogo.png"

        'write image from datset to local disk
        Dim retrievedImage As Image = viewFileSqlite("logo", "imagecompany")
        retrievedImage.Save(myImg)
        retrievedImage.Dispose()


        Dim rptparam0 As New ReportParameter("YourLogo", "file:\\\" & myImg)
        Dim rptparam1 As New ReportParameter("Company", dta.Rows(0).Item("Name").ToString)
        Dim rptparam2 As New ReportParameter("BranchName", "(" & dta.Rows(0).Item("branchName").ToString & ")")
        Dim rptparam3 As New ReportParameter("Addr", dta.Rows(0).Item("Address").ToString)
        Dim rptparam4 As New ReportParameter("Tel_Other", "โทรศัพท์: " & dta.Rows(0).Item("Phone").ToString _
                                                      & "   แฟกซ์: " & dta.Rows(0).Item("Fax").ToString _
                                                      & "   เมล์: " & dta.Rows(0).Item("MailPrimary").ToString _
                                                      & "   เว็บ: " & dta.Rows(0).Item("WebSite").ToString
                                                      )
        Dim rptparam5 As New ReportParameter("Register", dta.Rows(0).Item("RegisterID").ToString)

        Dim rpts() As ReportParameter = {rptparam0, rptparam1, rptparam2, rptparam3, rptparam4, rptparam5}
        Me.ReportViewer1.LocalReport.SetParameters(rpts)
        ' Clearing without adding anything leaves the report with no data sources, so the .rdl for
        ' this case cannot rely on any dataset.
        Me.ReportViewer1.LocalReport.DataSources.Clear()

        Me.ReportViewer1.RefreshReport()
    End Sub
    ''' <summary>
    ''' Payment receipt: the amount is the sum of five charge columns from dt1 row 0. For example,
    ''' amt_room 3000, amt_elect 450, amt_water 120, amt_central 200 and amt_other 0 give
    ''' BahtText(3770).
    ''' </summary>
    Sub loadReceiptPay()
        Me.ReportViewer1.LocalReport.EnableExternalImages = True

        Me.ReportViewer1.LocalReport.ReportPath = System.Environment.CurrentDirectory & ".\DB\TEM4\8\3\Report\" & reportFileName & ".rdl"

        Me.ReportViewer1.LocalReport.EnableExternalImages = True
        Me.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        Me.ReportViewer1.ZoomMode = ZoomMode.PageWidth

        Dim pg As New Printing.PageSettings
        '// a4 size 
        pg.Margins = New Printing.Margins(0, 0, 0, 0)
        pg.PaperSize = New Printing.PaperSize("A4", 827, 1169)
        ' Payment receipts print landscape, like the contract receipts, while the payment invoices
        ' below stay portrait.
        pg.Landscape = True
        Me.ReportViewer1.SetPageSettings(pg)

        Dim dta As DataTable = dbSELECT("SELECT * FROM vCompany")
        Dim rds As New ReportDataSource
        rds.Name = "DataSet1"
        rds.Value = dt1

        Dim myImg As String = Environment.CurrentDirectory & "/DB/YourLogo.png"

        'write image from datset to local disk
        Dim retrievedImage As Image = viewFileSqlite("logo", "imagecompany")
        retrievedImage.Save(myImg)
        retrievedImage.Dispose()

        Dim rptparam0 As New ReportParameter("YourLogo", "file:\\\" & myImg)
        Dim rptparam1 As New ReportParameter("Company", dta.Rows(0).Item("Name").ToString)
        Dim rptparam2 As New ReportParameter("BranchName", "(" & dta.Rows(0).Item("branchName").ToString & ")")
        Dim rptparam3 As New ReportParameter("Addr", dta.Rows(0).Item("Address").ToString)
        Dim rptparam4 As New ReportParameter("Tel_Other", "โทรศัพท์: " & dta.Rows(0).Item("Phone").ToString _
                                                      & "   แฟกซ์: " & dta.Rows(0).Item("Fax").ToString _
                                                      & "   เมล์: " & dta.Rows(0).Item("MailPrimary").ToString _
                                                      & "   เว็บ: " & dta.Rows(0).Item("WebSite").ToString
                                                      )
        Dim rptparam5 As New ReportParameter("Register", dta.Rows(0).Item("RegisterID").ToString)
        ' Each of the five columns goes through CDbl, so a DBNull in any one of them throws, even
        ' when that charge is meant to be empty.
        Dim amtp As Double = CDbl(dt1.Rows(0).Item("amt_room")) + CDbl(dt1.Rows(0).Item("amt_elect")) + CDbl(dt1.Rows(0).Item("amt_water")) + CDbl(dt1.Rows(0).Item("amt_central")) + CDbl(dt1.Rows(0).Item("amt_other"))

        Dim rptparam6 As New ReportParameter("txtAmt", BahtText(amtp))

        Dim rpts() As ReportParameter = {rptparam0, rptparam1, rptparam2, rptparam3, rptparam4, rptparam5, rptparam6}
        Me.ReportViewer1.LocalReport.SetParameters(rpts)
        Me.ReportViewer1.LocalReport.DataSources.Clear()
        Me.ReportViewer1.LocalReport.DataSources.Add(rds)

        Me.ReportViewer1.RefreshReport()
    End Sub
    ''' <summary>
    ''' VAT payment receipt: if the five charges sum to 3770 and vatValue is 7, the amount passed to
    ''' BahtText is 3770 + 263.9 = 4033.9.
    ''' </summary>
    Sub loadReceiptPay_VAT()
        Me.ReportViewer1.LocalReport.EnableExternalImages = True

        Me.ReportViewer1.LocalReport.ReportPath = System.Environment.CurrentDirectory & ".\DB\TEM4\8\3\Report\" & reportFileName & ".rdl"

        Me.ReportViewer1.LocalReport.EnableExternalImages = True
        Me.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        Me.ReportViewer1.ZoomMode = ZoomMode.PageWidth

        Dim pg As New Printing.PageSettings
        '// a4 size 
        pg.Margins = New Printing.Margins(0, 0, 0, 0)
        pg.PaperSize = New Printing.PaperSize("A4", 827, 1169)
        pg.Landscape = True
        Me.ReportViewer1.SetPageSettings(pg)

        Dim dta As DataTable = dbSELECT("SELECT * FROM vCompany")
        Dim rds As New ReportDataSource
        rds.Name = "DataSet1"
        rds.Value = dt1

        Dim myImg As String = Environment.CurrentDirectory & "/DB/YourLogo.png"

        'write image from datset to local disk
        Dim retrievedImage As Image = viewFileSqlite("logo", "imagecompany")
        retrievedImage.Save(myImg)
        retrievedImage.Dispose()

        Dim rptparam0 As New ReportParameter("YourLogo", "file:\\\" & myImg)
        Dim rptparam1 As New ReportParameter("Company", dta.Rows(0).Item("Name").ToString)
        Dim rptparam2 As New ReportParameter("BranchName", "(" & dta.Rows(0).Item("branchName").ToString & ")")
        Dim rptparam3 As New ReportParameter("Addr", dta.Rows(0).Item("Address").ToString)
        Dim rptparam4 As New ReportParameter("Tel_Other", "โทรศัพท์: " & dta.Rows(0).Item("Phone").ToString _
                                                      & "   แฟกซ์: " & dta.Rows(0).Item("Fax").ToString _
                                                      & "   เมล์: " & dta.Rows(0).Item("MailPrimary").ToString _
                                                      & "   เว็บ: " & dta.Rows(0).Item("WebSite").ToString
                                                      )
        Dim rptparam5 As New ReportParameter("Register", dta.Rows(0).Item("RegisterID").ToString)
        Dim amtp As Double = CDbl(dt1.Rows(0).Item("amt_room")) + CDbl(dt1.Rows(0).Item("amt_elect")) + CDbl(dt1.Rows(0).Item("amt_water")) + CDbl(dt1.Rows(0).Item("amt_central")) + CDbl(dt1.Rows(0).Item("amt_other"))

        ' A vatValue of 0 leaves the amount unchanged, while the VAT parameter is still sent as
        ' "0".
        Dim rptparam6 As New ReportParameter("txtAmt", BahtText(amtp + (vatValue / 100 * amtp)))
        Dim rptparam7 As New ReportParameter("VAT", CStr(vatValue))


        Dim rpts() As ReportParameter = {rptparam0, rptparam1, rptparam2, rptparam3, rptparam4, rptparam5, rptparam6, rptparam7}
        Me.ReportViewer1.LocalReport.SetParameters(rpts)
        Me.ReportViewer1.LocalReport.DataSources.Clear()
        Me.ReportViewer1.LocalReport.DataSources.Add(rds)

        Me.ReportViewer1.RefreshReport()
    End Sub
    ''' <summary>
    ''' Payment invoice: the same five-column sum as loadReceiptPay, but on a portrait page.
    ''' </summary>
    Sub loadInvoicePay()
        Me.ReportViewer1.LocalReport.EnableExternalImages = True

        Me.ReportViewer1.LocalReport.ReportPath = System.Environment.CurrentDirectory & ".\DB\TEM4\8\3\Report\" & reportFileName & ".rdl"

        Me.ReportViewer1.LocalReport.EnableExternalImages = True
        Me.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        Me.ReportViewer1.ZoomMode = ZoomMode.PageWidth

        Dim pg As New Printing.PageSettings
        '// a4 size 
        pg.Margins = New Printing.Margins(0, 0, 0, 0)
        pg.PaperSize = New Printing.PaperSize("A4", 827, 1169)
        Me.ReportViewer1.SetPageSettings(pg)

        Dim dta As DataTable = dbSELECT("SELECT * FROM vCompany")
        Dim rds As New ReportDataSource
        rds.Name = "DataSet1"
        rds.Value = dt1

        Dim myImg As String = Environment.CurrentDirectory & "/DB/YourLogo.png"

        'write image from datset to local disk
        Dim retrievedImage As Image = viewFileSqlite("logo", "imagecompany")
        retrievedImage.Save(myImg)
        retrievedImage.Dispose()

        Dim rptparam0 As New ReportParameter("YourLogo", "file:\\\" & myImg)
        Dim rptparam1 As New ReportParameter("Company", dta.Rows(0).Item("Name").ToString)
        Dim rptparam2 As New ReportParameter("BranchName", "(" & dta.Rows(0).Item("branchName").ToString & ")")
        Dim rptparam3 As New ReportParameter("Addr", dta.Rows(0).Item("Address").ToString)
        Dim rptparam4 As New ReportParameter("Tel_Other", "โทรศัพท์: " & dta.Rows(0).Item("Phone").ToString _
                                                      & "   แฟกซ์: " & dta.Rows(0).Item("Fax").ToString _
                                                      & "   เมล์: " & dta.Rows(0).Item("MailPrimary").ToString _
                                                      & "   เว็บ: " & dta.Rows(0).Item("WebSite").ToString
                                                      )
        Dim rptparam5 As New ReportParameter("Register", dta.Rows(0).Item("RegisterID").ToString)

        ' The sum is written inline here instead of going through amtp, but it adds the same five
        ' columns.
        Dim rptparam6 As New ReportParameter("txtAmt", BahtText(CDbl(dt1.Rows(0).Item("amt_room")) + CDbl(dt1.Rows(0).Item("amt_elect")) + CDbl(dt1.Rows(0).Item("amt_water")) + CDbl(dt1.Rows(0).Item("amt_central")) + CDbl(dt1.Rows(0).Item("amt_other"))))

        Dim rpts() As ReportParameter = {rptparam0, rptparam1, rptparam2, rptparam3, rptparam4, rptparam5, rptparam6}
        Me.ReportViewer1.LocalReport.SetParameters(rpts)
        Me.ReportViewer1.LocalReport.DataSources.Clear()
        Me.ReportViewer1.LocalReport.DataSources.Add(rds)

        Me.ReportViewer1.RefreshReport()
    End Sub
    ''' <summary>
    ''' VAT payment invoice: a portrait page with the same VAT computation as loadReceiptPay_VAT.
    ''' </summary>
    Sub loadInvoicePay_VAT()
        Me.ReportViewer1.LocalReport.EnableExternalImages = True

        Me.ReportViewer1.LocalReport.ReportPath = System.Environment.CurrentDirectory & ".\DB\TEM4\8\3\Report\" & reportFileName & ".rdl"

        Me.ReportViewer1.LocalReport.EnableExternalImages = True
        Me.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        Me.ReportViewer1.ZoomMode = ZoomMode.PageWidth

        Dim pg As New Printing.PageSettings
        '// a4 size 
        pg.Margins = New Printing.Margins(0, 0, 0, 0)
        pg.PaperSize = New Printing.PaperSize("A4", 827, 1169)
        Me.ReportViewer1.SetPageSettings(pg)

        Dim dta As DataTable = dbSELECT("SELECT * FROM vCompany")
        Dim rds As New ReportDataSource
        rds.Name = "DataSet1"
        rds.Value = dt1

        Dim myImg As String = Environment.CurrentDirectory & "/DB/YourLogo.png"

        'write image from datset to local disk
        Dim retrievedImage As Image = viewFileSqlite("logo", "imagecompany")
        retrievedImage.Save(myImg)
        retrievedImage.Dispose()

        Dim rptparam0 As New ReportParameter("YourLogo", "file:\\\" & myImg)
        Dim rptparam1 As New ReportParameter("Company", dta.Rows(0).Item("Name").ToString)
        Dim rptparam2 As New ReportParameter("BranchName", "(" & dta.Rows(0).Item("branchName").ToString & ")")
        Dim rptparam3 As New ReportParameter("Addr", dta.Rows(0).Item("Address").ToString)
        Dim rptparam4 As New ReportParameter("Tel_Other", "โทรศัพท์: " & dta.Rows(0).Item("Phone").ToString _
                                                      & "   แฟกซ์: " & dta.Rows(0).Item("Fax").ToString _
                                                      & "   เมล์: " & dta.Rows(0).Item("MailPrimary").ToString _
                                                      & "   เว็บ: " & dta.Rows(0).Item("WebSite").ToString
                                                      )
        Dim rptparam5 As New ReportParameter("Register", dta.Rows(0).Item("RegisterID").ToString)
        ' vatValue is used exactly as given; the code applies no range check to the rate before
        ' adding it.
        Dim amtp As Double = CDbl(dt1.Rows(0).Item("amt_room")) + CDbl(dt1.Rows(0).Item("amt_elect")) + CDbl(dt1.Rows(0).Item("amt_water")) + CDbl(dt1.Rows(0).Item("amt_central")) + CDbl(dt1.Rows(0).Item("amt_other"))

        Dim rptparam6 As New ReportParameter("txtAmt", BahtText(amtp + (vatValue / 100 * amtp)))
        Dim rptparam7 As New ReportParameter("VAT", CStr(vatValue))


        Dim rpts() As ReportParameter = {rptparam0, rptparam1, rptparam2, rptparam3, rptparam4, rptparam5, rptparam6, rptparam7}
        Me.ReportViewer1.LocalReport.SetParameters(rpts)
        Me.ReportViewer1.LocalReport.DataSources.Clear()
        Me.ReportViewer1.LocalReport.DataSources.Add(rds)

        ' The refresh comes last so that the parameters and DataSet1 set above are the ones
        ' rendered.
        Me.ReportViewer1.RefreshReport()
    End Sub

End Class
