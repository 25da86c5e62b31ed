' Loads one employee row from vHrEmp by ID, runs its name and organisation text columns through
' Decode, and shows it in a local ReportViewer report bound as DataSet1. Company details from
' vCompany, a logo image written to disk and formatted dates are passed as report parameters. All
' work happens in the form's Load handler, so a caller must set ID, documentID and reportName
' before showing the form.
Imports Microsoft.Reporting.WinForms
Imports fn
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Globalization
Public Class repWorkConfirm
    Public empID As String = ""
    Public yourCompany As String = ""
    Public empChairman As String = ""
    Public empBranch As String = ""
    Dim mSql As String = ""
    ''' <summary>
    ''' ID picks the vHrEmp row, documentID becomes the docID parameter, and reportName is the
    ''' report definition file name; all three are read only when the form loads.
    ''' </summary>
    Public ID As String = ""
    Public documentID As String = ""
    Public reportName As String = ""

    Private Sub repWorkConfirm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim DataSource As New ReportDataSource()
        ' Single quotes in ID are doubled so the value fits inside the quoted SQL literal.
        mSql = "SELECT * FROM vHrEmp WHERE ID='" & Replace(ID, "'", "''") & "'"
        Dim dt As DataTable = dbSELECT(mSql)
        ' With no matching row the handler returns before any report path, data source or
        ' parameter is set, leaving the viewer empty.
        If dt.Rows.Count <> 0 Then
            ' Each text column is either replaced by its Decode result or set to an empty string
            ' when null, so the report never sees DBNull in these fields.
            If Not IsDBNull(dt.Rows(0)("empID")) Then
                dt.Rows(0)("empID") = Decode(dt.Rows(0)("empID"))
            Else
                dt.Rows(0)("empID") = ""
            End If
            If Not IsDBNull(dt.Rows(0)("firstName")) Then
                dt.Rows(0)("firstName") = Decode(dt.Rows(0)("firstName"))
            Else
                dt.Rows(0)("firstName") = ""
            End If
            If Not IsDBNull(dt.Rows(0)("MiddleName")) Then
                dt.Rows(0)("MiddleName") = Decode(dt.Rows(0)("MiddleName"))
            Else
                dt.Rows(0)("MiddleName") = ""
            End If
            If Not IsDBNull(dt.Rows(0)("lastName")) Then
                dt.Rows(0)("lastName") = Decode(dt.Rows(0)("lastName"))
            Else
                dt.Rows(0)("lastName") = ""
            End If

            If Not IsDBNull(dt.Rows(0)("firstNameENG")) Then
                dt.Rows(0)("firstNameENG") = Decode(dt.Rows(0)("firstNameENG"))
            Else
                dt.Rows(0)("firstNameENG") = ""
            End If
            If Not IsDBNull(dt.Rows(0)("MiddleNameENG")) Then
                dt.Rows(0)("MiddleNameENG") = Decode(dt.Rows(0)("MiddleNameENG"))
            Else
                dt.Rows(0)("MiddleNameENG") = ""
            End If
            If Not IsDBNull(dt.Rows(0)("lastNameENG")) Then
                dt.Rows(0)("lastNameENG") = Decode(dt.Rows(0)("lastNameENG"))
            Else
                dt.Rows(0)("lastNameENG") = ""
            End If
            If Not IsDBNull(dt.Rows(0)("PositionName")) Then
                dt.Rows(0)("PositionName") = Decode(dt.Rows(0)("PositionName"))
            Else
                dt.Rows(0)("PositionName") = ""
            End If
            If Not IsDBNull(dt.Rows(0)("DepartmentName")) Then
                dt.Rows(0)("DepartmentName") = Decode(dt.Rows(0)("DepartmentName"))
            Else
                dt.Rows(0)("DepartmentName") = ""
            End If
            If Not IsDBNull(dt.Rows(0)("SectionName")) Then
                dt.Rows(0)("SectionName") = Decode(dt.Rows(0)("SectionName"))
            Else
                dt.Rows(0)("SectionName") = ""
            End If

        Else
            Exit Sub
        End If
        DataSource.Name = "DataSet1"
        DataSource.Value = dt
        ' Despite its name this is Thai culture, whose default calendar is Buddhist era, so a year
        ' of 2020 prints as 2563 and month names are Thai.
        Dim DateTimeEN As DateTimeFormatInfo = New CultureInfo("th-TH").DateTimeFormat
        ' Needed so the report may load the logo from the file URI passed in parameter1.
        ReportViewer1.LocalReport.EnableExternalImages = True
        ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory & ".\DB\TEM4\8\3\Report\" & reportName
        ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)
        ReportViewer1.ZoomMode = ZoomMode.PageWidth
        Dim ps As New PageSettings
        ps.Margins = New Margins(0, 0, 0, 0)
        ' PaperSize units are hundredths of an inch, so 827 by 1169 gives 8.27 by 11.69 inches,
        ' the A4 size.
        ps.PaperSize = New PaperSize("A4", 827, 1169)
        Me.ReportViewer1.SetPageSettings(ps)


        Dim YourLogo As String = Environment.CurrentDirectory & "/DB/YourLogo.png"
        ' The logo image is saved to a fixed file under DB, overwriting any earlier copy, and the
        ' report then references that file.
        Dim bm As Image = viewFileSqlite("logo", "imagecompany")
        bm.Save(YourLogo)
        bm.Dispose()


        Dim parameter1 As New ReportParameter("YourLogo", "file:\\\" & YourLogo)
        Dim dtComp As DataTable = dbSELECT("SELECT * FROM vCompany")
        ' Null dates are set to the current time so the CDate calls below get a value.
        If IsDBNull(dt.Rows(0)("joinDate")) Then
            dt.Rows(0)("joinDate") = Now
        End If
        If IsDBNull(dt.Rows(0)("ResignDate")) Then
            dt.Rows(0)("ResignDate") = Now
        End If
        ' Company name, address and contact fields are all read from the first vCompany row.
        Dim ParameterCompany As New ReportParameter("Company", dtComp.Rows(0)("Name").ToString)
        Dim ParameterCompanyENG As New ReportParameter("CompanyENG", dtComp.Rows(0)("NameEng").ToString)
        Dim ParameterAddr As New ReportParameter("Addr", dtComp.Rows(0)("Address").ToString)
        Dim ParameterAddrENG As New ReportParameter("AddrENG", dtComp.Rows(0)("AddressENG").ToString)

        Dim parameterX As New ReportParameter("joinDate", CDate(dt.Rows(0)("joinDate")).ToString("dd MMMM yyyy", DateTimeEN))
        Dim parameterQ As New ReportParameter("endDate", CDate(dt.Rows(0)("ResignDate")).ToString("dd MMMM yyyy", DateTimeEN))
        Dim parameter2 As New ReportParameter("createDate", Now.ToString("dd MMMM yyyy", DateTimeEN))
        Dim p9 As New ReportParameter("docID", documentID)
        Dim rp7 As New ReportParameter("Tel_Other", "Tel: " + dtComp.Rows(0)("Phone").ToString + "   Fax: " + dtComp.Rows(0)("Fax").ToString + "   Mail: " + dtComp.Rows(0)("MailPrimary").ToString + "   Web: " + dtComp.Rows(0)("WebSite").ToString)

        ' An upper bound of 9 gives ten slots, one for each parameter listed.
        Dim parameters As ReportParameter() = New ReportParameter(9) {parameter1, ParameterCompany, ParameterCompanyENG, ParameterAddr, ParameterAddrENG, parameterX, parameterQ, parameter2, p9, rp7}
        ReportViewer1.LocalReport.SetParameters(parameters)
        ' Clearing first keeps exactly one DataSet1 source bound before the report is refreshed.
        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.LocalReport.DataSources.Add(DataSource)
        ReportViewer1.RefreshReport()

    End Sub
End Class
