' When the runtime cannot locate the SQLite or ReportViewer assemblies, they are loaded from bytes
' embedded in the application's resources.
Namespace My
    Partial Friend Class MyApplication
        ''' <summary>
        ''' The handler is registered at startup, so it is in place before any code needs either
        ''' assembly.
        ''' </summary>
        Private Sub AppStart(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            AddHandler AppDomain.CurrentDomain.AssemblyResolve, AddressOf ResolveAssemblies

        End Sub

        Private Function ResolveAssemblies(ByVal sender As Object, ByVal e As ResolveEventArgs) As System.Reflection.Assembly
            Dim thisAsm As System.Reflection.Assembly = Nothing
            Dim thisAsmName As System.Reflection.AssemblyName
            ' Parsing the full name yields the simple name, so version, culture and key are
            ' ignored in the matching.
            thisAsmName = New System.Reflection.AssemblyName(e.Name)

            If thisAsmName.Name = "System.Data.SQLite" Then
                thisAsm = _
                    System.Reflection.Assembly.Load(My.Resources.System_Data_SQLite)
            End If


            If thisAsmName.Name = "Microsoft.ReportViewer.WinForms" Then
                thisAsm = _
                    System.Reflection.Assembly.Load(My.Resources.Microsoft_ReportViewer_WinForms)
            End If

            ' Any other name gets Nothing, which leaves the runtime's load failure unchanged.
            Return thisAsm

        End Function
    End Class
End Namespace
