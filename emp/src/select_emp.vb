Imports fn

''' <summary>
''' Picks an employee from HrEmp. After OK: selectEmpIdRecord = HrEmp.ID, selectEmpID = the
''' employee code in plain text, selectEmpName = the full name (HrEmp.name), all decoded.
''' </summary>
Public Class select_emp
    Inherits select_list

    Public selectEmpIdRecord As String = ""
    Public selectEmpID As String = ""
    Public selectEmpName As String = ""

    Public Sub New()
        Name = "select_emp"
        Text = drarobex.lg("Select employee", "เลือกพนักงาน")
    End Sub

    Protected Overrides Function loadRows() As DataTable
        Dim dt As DataTable = drarobex.dbSELECT("SELECT EmpID AS code, name, positionName AS position, ID AS id FROM HrEmp")
        For Each r As DataRow In dt.Rows
            r("code") = drarobex.Decode(r("code"))
            r("name") = drarobex.Decode(r("name"))
            r("position") = drarobex.Decode(r("position"))
        Next
        dt.Columns("code").Caption = drarobex.lg("Code", "รหัส")
        dt.Columns("name").Caption = drarobex.lg("Name", "ชื่อ-สกุล")
        dt.Columns("position").Caption = drarobex.lg("Position", "ตำแหน่ง")
        ' Sorted after decoding: the stored codes are ciphertext.
        dt.DefaultView.Sort = "code"
        Return dt.DefaultView.ToTable()
    End Function

    Protected Overrides Sub pickRow(r As DataRow)
        selectEmpIdRecord = r("id").ToString
        selectEmpID = r("code").ToString
        selectEmpName = r("name").ToString
    End Sub

End Class
