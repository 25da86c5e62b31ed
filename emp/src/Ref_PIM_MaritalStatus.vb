''' <summary>Edits the MaritalStatus table that personal's combo lists; a row in use by HrEmp stays.</summary>
Public Class Ref_PIM_MaritalStatus
    Inherits Ref_PIM_IdName

    Public Sub New()
        Name = "Ref_PIM_MaritalStatus"
        Text = "สถานภาพสมรส"
        tableName = "MaritalStatus"
        caption = "Marital status"
        usedBy = "SELECT empID, FirstName, LastName FROM HrEmp WHERE MaritalStatus=@p0"
    End Sub

End Class
