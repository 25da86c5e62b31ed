Imports fn

''' <summary>Picks a position: selectID = Position.ID, selectName = its decoded name.</summary>
Public Class select_position
    Inherits select_list

    Public selectID As String = ""
    Public selectName As String = ""

    Public Sub New()
        Name = "select_position"
        Text = drarobex.lg("Select position", "เลือกตำแหน่ง")
    End Sub

    Protected Overrides Function loadRows() As DataTable
        ' Names are stored encoded, so they are decoded in memory before sorting. An ORDER BY in
        ' SQL would order them by their stored form.
        Dim dt As DataTable = drarobex.dbSELECT("SELECT ID AS id, Name AS name FROM Position")
        For Each r As DataRow In dt.Rows
            r("name") = drarobex.Decode(r("name"))
        Next
        dt.Columns("name").Caption = drarobex.lg("Position", "ตำแหน่ง")
        ' ToTable returns the rows in sorted order, and select_list's filter keeps that order as
        ' it copies rows.
        dt.DefaultView.Sort = "name"
        Return dt.DefaultView.ToTable()
    End Function

    Protected Overrides Sub pickRow(r As DataRow)
        ' pickRow fills these fields only on OK. On a cancelled dialog they stay "".
        selectID = r("id").ToString
        selectName = r("name").ToString
    End Sub

End Class
