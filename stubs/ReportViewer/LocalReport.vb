' Stand-in for the report renderer (Microsoft's ReportViewer for WinForms, which no package registry serves).
' LocalReport keeps what a form hands to its report (the .rdl file, the parameters, the data sources) and
' checks the names against the .rdl, as the renderer does; ReportViewer.vb shows what was accepted.
Imports System.Collections.ObjectModel
Imports System.IO

Public Class LocalReport
    Private mReportPath As String = ""
    Private mDefinition As XElement
    ''' <summary>The parameters accepted so far; a name set again moves to the end with its new value.</summary>
    Friend ReadOnly Parameters As New List(Of ReportParameter)

    ''' <summary>Kept only: the stand-in reads its definitions from ReportPath.</summary>
    Public Property ReportEmbeddedResource As String
    ''' <summary>Kept only: the stand-in shows an image parameter as its text.</summary>
    Public Property EnableExternalImages As Boolean
    Public ReadOnly Property DataSources As New Collection(Of ReportDataSource)

    ''' <summary>
    ''' The .rdl file. A new path starts a new report: the parameters set for the old one are dropped.
    ''' </summary>
    Public Property ReportPath As String
        Get
            Return mReportPath
        End Get
        Set(value As String)
            mReportPath = value
            mDefinition = Nothing
            Parameters.Clear()
        End Set
    End Property

    ''' <summary>
    ''' Sets each parameter's value. A name the report does not declare is refused, and nothing of
    ''' this call is kept then.
    ''' </summary>
    Public Sub SetParameters(parameters As IEnumerable(Of ReportParameter))
        Dim declared = DeclaredNames("ReportParameter")
        For Each p In parameters
            If Not declared.Contains(p.Name) Then
                Throw New ArgumentException("The report parameter '" & p.Name & "' is not declared in the report '" & Path.GetFileName(FilePath) & "'.")
            End If
        Next
        For Each p In parameters
            Me.Parameters.RemoveAll(Function(old) old.Name = p.Name)
            Me.Parameters.Add(p)
        Next
    End Sub

    ''' <summary>
    ''' ReportPath as Windows reads it: a dot that ends a path segment is dropped (the forms write
    ''' CurrentDirectory &amp; ".\DB\..."), and "\" separates folders on any system.
    ''' </summary>
    Friend ReadOnly Property FilePath As String
        Get
            Dim parts = mReportPath.Replace("\"c, "/"c).Split("/"c)
            For i = 0 To parts.Length - 1
                If parts(i) <> "." AndAlso parts(i) <> ".." Then parts(i) = parts(i).TrimEnd("."c)
            Next
            Return String.Join(Path.DirectorySeparatorChar, parts)
        End Get
    End Property

    ''' <summary>The .rdl, read once per ReportPath.</summary>
    Friend Function Definition() As XElement
        If mDefinition Is Nothing Then
            If mReportPath = "" OrElse Not File.Exists(FilePath) Then
                Throw New FileNotFoundException("The report definition '" & mReportPath & "' was not found.", FilePath)
            End If
            mDefinition = XElement.Load(FilePath)
        End If
        Return mDefinition
    End Function

    ''' <summary>The Name attributes of the definition's elements of one kind (ReportParameter, DataSet).</summary>
    Friend Function DeclaredNames(kind As String) As List(Of String)
        Return Definition().Descendants().Where(Function(e) e.Name.LocalName = kind).Select(Function(e) CStr(e.Attribute("Name"))).ToList()
    End Function
End Class

Public Class ReportParameter
    Friend ReadOnly Name As String
    Friend ReadOnly Value As String

    Public Sub New(name As String, value As String)
        Me.Name = name
        Me.Value = value
    End Sub
End Class

Public Class ReportDataSource
    ''' <summary>Must be the name of a data set in the .rdl.</summary>
    Public Property Name As String
    ''' <summary>The rows: a DataTable.</summary>
    Public Property Value As Object
End Class
