''' <summary>
''' The About box of the Help menu: the product, its version and the maker's contact, as the
''' splash screen shows them.
''' </summary>
Public Class about
    Private Sub about_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lVersion.Text = "Version " & Application.ProductVersion
    End Sub
End Class
