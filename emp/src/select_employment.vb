Imports fn

''' <summary>Picks an employment status: selectID = EmploymentStatus.id, selectName = its name.</summary>
Public Class select_employment
    Inherits select_list

    ''' <summary>
    ''' pickRow fills these fields only on OK. On a cancelled dialog they stay "".
    ''' </summary>
    Public selectID As String = ""
    Public selectName As String = ""

    Public Sub New()
        Name = "select_employment"
        Text = drarobex.lg("Select employment status", "เลือกรูปแบบการจ้างงาน")
    End Sub

    Protected Overrides Function loadRows() As DataTable
        ' Names are used as stored and ordered in SQL, with no decoding step.
        Dim dt As DataTable = drarobex.dbSELECT("SELECT id, name FROM EmploymentStatus ORDER BY name")
        ' Only name gets a caption. The id column is hidden by select_list because its name starts
        ' with "id".
        dt.Columns("name").Caption = drarobex.lg("Employment status", "รูปแบบการจ้างงาน")
        Return dt
    End Function

    Protected Overrides Sub pickRow(r As DataRow)
        selectID = r("id").ToString
        selectName = r("name").ToString
    End Sub

End Class
