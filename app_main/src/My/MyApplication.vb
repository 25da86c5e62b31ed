Namespace My
    Partial Friend Class MyApplication
        ' Runs before login is created: login's Load already reads the DB table.
        Private Sub AppStart(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            fn.drarobex.startUp()
        End Sub
    End Class
End Namespace
