' Stand-in for the report renderer (Microsoft's ReportViewer for WinForms, which no package registry serves).
' It lays out no report: RefreshReport checks what LocalReport was given against the .rdl and shows it
' plainly, a title line (the .rdl file name), a "Parameters" grid (Name, Value) and one grid
' per data set, named as the data set, with the fields the .rdl declares; a field the rows lack shows #Error.

Public Enum DisplayMode
    Normal
    PrintLayout
End Enum

Public Enum ZoomMode
    FullPage
    PageWidth
End Enum

Public Class ReportViewer
    Inherits UserControl

    Private ReadOnly page As New FlowLayoutPanel With {.Name = "Page", .Dock = DockStyle.Fill, .AutoScroll = True,
                                                        .FlowDirection = FlowDirection.TopDown, .WrapContents = False}

    Public ReadOnly Property LocalReport As New LocalReport
    Public Property ZoomMode As ZoomMode = ZoomMode.PageWidth
    ' The real viewer's toolbar buttons; the stand-in has no toolbar.
    Public Property ShowBackButton As Boolean = True
    Public Property ShowFindControls As Boolean = True
    Public Property ShowRefreshButton As Boolean = True
    Public Property ShowStopButton As Boolean = True
    Public Property ShowPageNavigationControls As Boolean = True

    Public Sub New()
        Controls.Add(page)
    End Sub

    ''' <summary>The stand-in has one plain layout whatever the mode.</summary>
    Public Sub SetDisplayMode(mode As DisplayMode)
    End Sub

    ''' <summary>The stand-in does not paginate. (Mono's PageSettings refuses to be read on a machine without printers.)</summary>
    Public Sub SetPageSettings(pageSettings As PageSettings)
    End Sub

    ''' <summary>
    ''' Shows the report. Refused: a data source the report does not declare, a declared data set
    ''' without a data source, a declared parameter without a value.
    ''' </summary>
    Public Sub RefreshReport()
        Dim report = LocalReport.Definition()
        Dim name = IO.Path.GetFileName(LocalReport.FilePath)
        Dim dataSets = report.Descendants().Where(Function(e) e.Name.LocalName = "DataSet").ToList()
        Dim declaredSets = LocalReport.DeclaredNames("DataSet")
        For Each source In LocalReport.DataSources
            If Not declaredSets.Contains(source.Name) Then
                Throw New ArgumentException("The data source '" & source.Name & "' is not a data set of the report '" & name & "'.")
            End If
        Next
        For Each setName In declaredSets
            If Not LocalReport.DataSources.Any(Function(s) s.Name = setName) Then
                Throw New InvalidOperationException("No data source was supplied for the data set '" & setName & "' of the report '" & name & "'.")
            End If
        Next
        For Each parameterName In LocalReport.DeclaredNames("ReportParameter")
            If Not LocalReport.Parameters.Any(Function(p) p.Name = parameterName) Then
                Throw New InvalidOperationException("The parameter '" & parameterName & "' of the report '" & name & "' has no value.")
            End If
        Next

        For Each old In page.Controls.Cast(Of Control).ToList()
            old.Dispose()
        Next
        page.Controls.Add(New Label With {.Name = "Title", .Text = name, .AutoSize = True})

        Dim grid = NewGrid("Parameters", {"Name", "Value"})
        For Each p In LocalReport.Parameters
            grid.Rows.Add(p.Name, p.Value)
        Next
        FitHeight(grid)

        For Each dataSet In dataSets
            Dim setName = CStr(dataSet.Attribute("Name"))
            Dim fields = dataSet.Descendants().Where(Function(e) e.Name.LocalName = "Field").ToList()
            Dim rows = DirectCast(LocalReport.DataSources.First(Function(s) s.Name = setName).Value, DataTable)
            page.Controls.Add(New Label With {.Text = setName, .AutoSize = True})
            grid = NewGrid(setName, fields.Select(Function(f) CStr(f.Attribute("Name"))).ToArray())
            For Each row As DataRow In rows.Rows
                grid.Rows.Add(fields.Select(Function(f) FieldValue(row, f)).ToArray())
            Next
            FitHeight(grid)
        Next
    End Sub

    ''' <summary>The row's value for an .rdl Field, read from the column its DataField names.</summary>
    Private Shared Function FieldValue(row As DataRow, field As XElement) As Object
        Dim column = field.Elements().Where(Function(e) e.Name.LocalName = "DataField").Select(Function(e) e.Value).FirstOrDefault()
        If column Is Nothing OrElse Not row.Table.Columns.Contains(column) Then Return "#Error"
        Return row(column)
    End Function

    Private Function NewGrid(name As String, columns As String()) As DataGridView
        Dim grid As New DataGridView With {.Name = name, .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False,
                                           .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells, .Width = 840}
        For Each column In columns
            grid.Columns.Add(column, column)
        Next
        page.Controls.Add(grid)
        Return grid
    End Function

    Private Shared Sub FitHeight(grid As DataGridView)
        grid.Height = grid.ColumnHeadersHeight + grid.RowTemplate.Height * grid.Rows.Count + SystemInformation.HorizontalScrollBarHeight + 4
    End Sub
End Class
