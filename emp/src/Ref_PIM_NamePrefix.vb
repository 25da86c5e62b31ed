''' <summary>Edits the NamePrefix table that personal's combo lists; a row in use by HrEmp stays.</summary>
Public Class Ref_PIM_NamePrefix
    Inherits Ref_PIM_IdName

    Public Sub New()
        Name = "Ref_PIM_NamePrefix"
        Text = "คำนำหน้าชื่อ"
        tableName = "NamePrefix"
        caption = "Name prefix"
        usedBy = "SELECT empID, FirstName, LastName FROM HrEmp WHERE NamePrefix=@p0"
    End Sub

End Class
