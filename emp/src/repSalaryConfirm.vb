' Fills a ReportViewer with a salary confirmation report for a single employee. On load it reads
' the employee row whose ID matches, passes its name, position, department and section fields
' through Decode, and binds that row as the report's data source. The company row, a logo image
' and formatted dates and salary are then passed in as report parameters. The caller must set the
' public fields before the form loads.
Imports Microsoft.Reporting.WinForms
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Globalization
Imports System.IO
Imports fn.drarobex

Public Class repSalaryConfirm
    Public empID As String = ""
    Public yourCompany As String = ""
    Public empChairman As String = ""
    Public empBranch As String = ""
    Private mSql As String = ""
    ''' <summary>
    ''' ID selects the vHrEmp row, documentID and empSalary are printed as they are, and reportName
    ''' picks the report file.
    ''' </summary>
    Public ID As String = ""
    Public documentID As String = ""
    Public reportName As String = ""
    Public empSalary As Double = 0
    Private Sub repSalaryConfirm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim rds As New ReportDataSource
        Dim dta As DataTable

        ' Single quotes in ID are doubled so that the value stays inside the SQL string literal.
        mSql = "SELECT * FROM vHrEmp WHERE ID='" & Replace(ID, "'", "''") & "'"
        dta = dbSELECT(mSql)
        If dta.Rows.Count <> 0 Then
            dta.Rows(0)("empID") = Decode(dta.Rows(0)("empID"))
            dta.Rows(0)("firstName") = Decode(dta.Rows(0)("firstName"))
            dta.Rows(0)("MiddleName") = Decode(dta.Rows(0)("MiddleName"))
            dta.Rows(0)("lastName") = Decode(dta.Rows(0)("lastName"))
            dta.Rows(0)("firstNameENG") = Decode(dta.Rows(0)("firstNameENG"))
            dta.Rows(0)("MiddleNameENG") = Decode(dta.Rows(0)("MiddleNameENG"))
            dta.Rows(0)("lastNameENG") = Decode(dta.Rows(0)("lastNameENG"))
            dta.Rows(0)("PositionName") = Decode(dta.Rows(0)("PositionName"))
            ' DepartmentName and SectionName may be DBNull, so they become empty text instead of
            ' being passed to Decode.
            If IsDBNull(dta.Rows(0)("DepartmentName")) = False Then
                dta.Rows(0)("DepartmentName") = Decode(dta.Rows(0)("DepartmentName"))
            Else
                dta.Rows(0)("DepartmentName") = ""
            End If
            If IsDBNull(dta.Rows(0)("SectionName")) = False Then
                dta.Rows(0)("SectionName") = Decode(dta.Rows(0)("SectionName"))
            Else
                dta.Rows(0)("SectionName") = ""
            End If
        Else
            ' With no matching row the form keeps an empty viewer, and the later Rows(0) reads are
            ' never reached.
            Exit Sub
        End If

        rds.Name = "DataSet1"
        rds.Value = dta

        ' The th-TH format gives Thai month names and, through the Buddhist calendar, years 543
        ' higher than Gregorian.
        Dim myDTFI = New CultureInfo("th-TH").DateTimeFormat

        ' External images must be enabled because the logo parameter refers to a file on disk.
        Me.ReportViewer1.LocalReport.EnableExternalImages = True
        Me.ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory & ".\DB\TEM4\8\3\Report\" & reportName

        Me.ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)
        Me.ReportViewer1.ZoomMode = ZoomMode.PageWidth

        Dim pageSet = New PageSettings
        pageSet.Margins = New Margins(0, 0, 0, 0)
        ' PaperSize takes hundredths of an inch, so 827 by 1169 is 8.27 by 11.69 inches.
        pageSet.PaperSize = New PaperSize("A4", 827, 1169)
        Me.ReportViewer1.SetPageSettings(pageSet)

        ' The logo is written to the same path on every load, replacing the previous file.
        Dim newfilePath As String = Environment.CurrentDirectory & "/DB/YourLogo.png"
        Dim logoImage As Image
        logoImage = viewFileSqlite("logo", "imagecompany")
        logoImage.Save(newfilePath)
        logoImage.Dispose()
        Dim p01 As New ReportParameter("YourLogo", "file:\\\" + newfilePath)

        ' Only the first vCompany row supplies the company name, address and contact parameters.
        Dim dt02 As DataTable = dbSELECT("SELECT * FROM vCompany")
        Dim p02 As New ReportParameter("Company", dt02.Rows(0)("Name").ToString)
        Dim p022 As New ReportParameter("CompanyENG", dt02.Rows(0)("NameEng").ToString)
        Dim p03 As New ReportParameter("Addr", dt02.Rows(0)("Address").ToString)
        Dim p033 As New ReportParameter("AddrENG", dt02.Rows(0)("AddressENG").ToString)


        ' As repWorkConfirm does: a date not yet set shows today instead of failing the load.
        If IsDBNull(dta.Rows(0)("joinDate")) Then dta.Rows(0)("joinDate") = Now
        If IsDBNull(dta.Rows(0)("ResignDate")) Then dta.Rows(0)("ResignDate") = Now
        Dim p1 = New ReportParameter("joinDate", CDate(dta.Rows(0)("joinDate")).ToString("dd MMMM yyyy", myDTFI))
        Dim p2 = New ReportParameter("endDate", CDate(dta.Rows(0)("ResignDate")).ToString("dd MMMM yyyy", myDTFI))
        Dim p3 = New ReportParameter("createDate", Now.ToString("dd MMMM yyyy", myDTFI))
        Dim p4 = New ReportParameter("docID", documentID)

        ' CStr uses the current culture with no grouping, so 25000.5 prints as "25000.5".
        Dim p5 = New ReportParameter("salary", CStr(empSalary))

        Dim p6 = New ReportParameter("Tel_Other", "Tel: " & dt02.Rows(0)("Phone").ToString & "   Fax: " & dt02.Rows(0)("Fax").ToString _
                                 & "   Mail: " & dt02.Rows(0)("MailPrimary").ToString & "   Web: " & dt02.Rows(0)("WebSite").ToString)


        Dim parameters() As ReportParameter = {p01, p02, p022, p03, p033, p1, p2, p3, p4, p5, p6}

        Me.ReportViewer1.LocalReport.SetParameters(parameters)

        ' Clearing first leaves DataSet1 as the only source even when the form is loaded again.
        Me.ReportViewer1.LocalReport.DataSources.Clear()
        Me.ReportViewer1.LocalReport.DataSources.Add(rds)

        Me.ReportViewer1.RefreshReport()
    End Sub
End Class
