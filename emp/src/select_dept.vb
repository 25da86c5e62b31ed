Imports fn

''' <summary>
''' Picks a department and one of its sections in one go, a row per section (a department without
''' sections has one row with no section): selectID/selectName are HrDept's deptID/deptName. HrSection
''' knows a section by its name within the department, so selectID_section and selectName_section
''' both hold sectionName.
''' </summary>
Public Class select_dept
    Inherits select_list

    Public selectID As String = ""
    Public selectName As String = ""
    Public selectID_section As String = ""
    Public selectName_section As String = ""

    Public Sub New()
        Name = "select_dept"
        Text = drarobex.lg("Select department and section", "เลือกแผนกและหน่วยงาน")
    End Sub

    Protected Overrides Function loadRows() As DataTable
        Dim dt As DataTable = drarobex.dbSELECT("SELECT d.deptID AS id, d.deptName AS name, s.sectionName AS section" &
                                                " FROM HrDept d LEFT JOIN HrSection s ON s.deptID = d.deptID ORDER BY d.deptName, s.sectionName")
        dt.Columns("name").Caption = drarobex.lg("Department", "แผนก")
        dt.Columns("section").Caption = drarobex.lg("Section", "หน่วยงาน")
        Return dt
    End Function

    Protected Overrides Sub pickRow(r As DataRow)
        selectID = r("id").ToString
        selectName = r("name").ToString
        selectID_section = r("section").ToString
        selectName_section = r("section").ToString
    End Sub

End Class
