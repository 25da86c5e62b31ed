''' <summary>The category list over the units of measure (Ref_Product.UnitID).</summary>
Public Class unit
    Inherits category

    Public Sub New()
        refTableName = "MntRefUnit"
        isTextID = True
        Name = "unit"
        Text = "Product unit"
    End Sub
End Class
