' Renders a local RDL report in a ReportViewer, fed by up to three DataTables that the calling
' form assigns to the public fields. On load it locates the report file by name, sets print layout
' and A4 paging, writes the company logo to disk, and passes company details as report parameters.
' Everything is read once in Load, so callers must set the fields before showing the form.
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Imports fn

Public Class printdoc
    'รับค่าตัวแปลจากฟอร์มเรียกรายงาน
    Public dt1 As New DataTable
    Public dt2 As New DataTable
    Public dt3 As New DataTable
    ''' <summary>
    ''' Sets how many of dt1..dt3 get bound. For example, 2 binds DataSet1 and DataSet2, and 0 or
    ''' less binds none.
    ''' </summary>
    Public dtCnt As Integer = 1
    Public reportFileName As String = ""
    Public param As String = " "
    Public isPortrait As Boolean = False
    Private Sub printdoc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dataSource1 As New ReportDataSource()
        Dim dataSource2 As New ReportDataSource()
        Dim dataSource3 As New ReportDataSource()
        dataSource1.Name = "DataSet1"
        dataSource1.Value = dt1
        dataSource2.Name = "DataSet2"
        dataSource2.Value = dt2
        dataSource3.Name = "DataSet3"
        dataSource3.Value = dt3

        ReportViewer1.LocalReport.EnableExternalImages = True
        ' The path is built from the current directory plus the report name, so reportFileName "x"
        ' ends in Report\x.rdl.
        ReportViewer1.LocalReport.ReportPath = Environment.CurrentDirectory & ".\DB\TEM4\8\3\Report\" & reportFileName & ".rdl"

        ReportViewer1.LocalReport.EnableExternalImages = True

        ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)
        ReportViewer1.ZoomMode = ZoomMode.FullPage

        Dim pagesetup As New PageSettings
        Dim margin As New Margins(0, 0, 0, 0)
        pagesetup.Margins = margin
        ' Sizes are in hundredths of an inch, so 1169 by 827 is landscape A4; the portrait branch
        ' swaps them.
        pagesetup.PaperSize = New PaperSize("A4", 1169, 827)
        If isPortrait = True Then
            pagesetup.PaperSize = New PaperSize("A4", 827, 1169)
        End If
        ReportViewer1.SetPageSettings(pagesetup)

        'กำหนดพวกค่า
        Dim picname As String
        ' Only the first row of vCompany is read, so an empty result throws at Rows(0).
        Dim tbl As DataTable = drarobex.dbSELECT("SELECT * FROM vCompany")
        picname = Environment.CurrentDirectory & "/DB/YourLogo.png"
        ' The image is saved to a file so the report can load it by file URI, which needs
        ' EnableExternalImages.
        Using thefile As System.Drawing.Image = drarobex.viewFileSqlite("logo", "imagecompany")
            thefile.Save(picname)
        End Using

        Dim YourLogo As New ReportParameter("YourLogo", "file:\\\" & picname)

        Dim Company As New ReportParameter("Company", tbl.Rows(0)("Name").ToString)
        Dim Addr As New ReportParameter("Addr", tbl.Rows(0)("Address").ToString)
        Dim Tel As New ReportParameter("Tel_Other",
                                              "โทรศัพท์: " & tbl.Rows(0)("Phone").ToString &
                                              "   แฟกซ์: " & tbl.Rows(0)("Fax").ToString &
                                              "   เมล์: " & tbl.Rows(0)("MailPrimary").ToString &
                                              "   เว็บ: " & tbl.Rows(0)("WebSite").ToString)
        Dim Register As New ReportParameter("Register", tbl.Rows(0)("RegisterID").ToString)
        Dim param_ As New ReportParameter("MoreTitle", param)
        Dim parameters = New ReportParameter() {YourLogo, Company, Addr, Tel, Register, param_}

        ReportViewer1.LocalReport.SetParameters(parameters)
        ' Clearing first leaves only the datasets chosen by dtCnt bound to the report.
        ReportViewer1.LocalReport.DataSources.Clear()
        If dtCnt >= 1 Then
            ReportViewer1.LocalReport.DataSources.Add(dataSource1)
        End If
        If dtCnt >= 2 Then
            ReportViewer1.LocalReport.DataSources.Add(dataSource2)
        End If
        If dtCnt >= 3 Then
            ReportViewer1.LocalReport.DataSources.Add(dataSource3)
        End If
        ReportViewer1.RefreshReport()
    End Sub
End Class
