''' <summary>Edits the Religion table that personal's combo lists; a row in use by HrEmp stays.</summary>
Public Class Ref_PIM_Religion
    Inherits Ref_PIM_IdName

    Public Sub New()
        Name = "Ref_PIM_Religion"
        Text = "ศาสนา"
        tableName = "Religion"
        caption = "Religion"
        usedBy = "SELECT empID, FirstName, LastName FROM HrEmp WHERE Religion=@p0"
    End Sub

End Class
