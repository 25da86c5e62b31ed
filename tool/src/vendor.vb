''' <summary>The category list over the vendors that product_alter_ask offers for alternate parts.</summary>
Public Class vendor
    Inherits category

    Public Sub New()
        refTableName = "MntRefVendor"
        isTextID = True
        Name = "vendor"
        Text = "Vendor"
    End Sub
End Class
