''' <summary>
''' Edits the ReportMethod table that report_to's combos list; a method that a chairman or
''' subordinate link (ChairManPerEmp / SubordinatePerEmp) uses stays.
''' </summary>
Public Class Ref_PIM_ReportMethod
    Inherits Ref_PIM_IdName

    Public Sub New()
        Name = "Ref_PIM_ReportMethod"
        Text = "วิธีการรายงาน"
        tableName = "ReportMethod"
        caption = "Report method"
        usedBy = "SELECT empID, FirstName, LastName FROM HrEmp WHERE ID IN (SELECT EmpID FROM ChairManPerEmp WHERE ReportMethodID=@p0" &
                 " UNION SELECT EmpID FROM SubordinatePerEmp WHERE ReportMethodID=@p0)"
    End Sub

End Class
