Imports fn

''' <summary>
''' Picks a provident fund from c_pfdef: selectIdRecord = its id, selectName = its name, and the
''' boxes tDeductCorp / tDeductEmp show the chosen fund's deduction percentages.
''' </summary>
Public Class select_pf
    Inherits select_list

    ''' <summary>
    ''' pickRow fills these fields only on OK. On a cancelled dialog they stay "".
    ''' </summary>
    Public selectIdRecord As String = ""
    Public selectName As String = ""
    ''' <summary>
    ''' These are read-only boxes placed below the grid. They are Friend so that code in the same
    ''' assembly can read the shown percentages after the dialog closes.
    ''' </summary>
    Friend tDeductCorp As New TextBox With {.ReadOnly = True, .Location = New Point(140, 382), .Size = New Size(60, 20)}
    Friend tDeductEmp As New TextBox With {.ReadOnly = True, .Location = New Point(290, 382), .Size = New Size(60, 20)}

    Public Sub New()
        Name = "select_pf"
        Text = drarobex.lg("Select provident fund", "เลือกกองทุนสำรองเลี้ยงชีพ")
        ' The labels and boxes are added in the constructor, before Load fills the grid.
        Controls.Add(New Label With {.Text = drarobex.lg("Corp. %", "นายจ้างหัก %"), .ForeColor = Color.Gray, .Location = New Point(12, 385), .AutoSize = True})
        Controls.Add(New Label With {.Text = drarobex.lg("Emp. %", "พนักงานหัก %"), .ForeColor = Color.Gray, .Location = New Point(210, 385), .AutoSize = True})
        Controls.Add(tDeductCorp)
        Controls.Add(tDeductEmp)
    End Sub

    Protected Overrides Function loadRows() As DataTable
        ' Both deduction columns stay visible in the grid. Only the id column is hidden, because
        ' its name starts with "id".
        Dim dt As DataTable = drarobex.dbSELECT("SELECT name, deduct_corp, deduct_emp, id FROM c_pfdef ORDER BY name")
        dt.Columns("name").Caption = drarobex.lg("Name", "ชื่อกองทุน")
        dt.Columns("deduct_corp").Caption = drarobex.lg("Deduct% Corp", "หัก% บริษัท")
        dt.Columns("deduct_emp").Caption = drarobex.lg("Deduct% Emp", "หัก% พนักงาน")
        Return dt
    End Function

    ''' <summary>
    ''' This runs as the current row moves, so the boxes follow the highlighted fund before OK. With
    ''' no current row, the boxes keep their previous values.
    ''' </summary>
    Private Sub DataGridView1_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView1.SelectionChanged
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim r As DataRow = CType(DataGridView1.CurrentRow.DataBoundItem, DataRowView).Row
        tDeductCorp.Text = Format(CDbl(r("deduct_corp")), drarobex.myNumericFormat_00)
        tDeductEmp.Text = Format(CDbl(r("deduct_emp")), drarobex.myNumericFormat_00)
    End Sub

    ''' <summary>
    ''' The percentages are not copied here. The caller reads them from tDeductCorp and tDeductEmp.
    ''' </summary>
    Protected Overrides Sub pickRow(r As DataRow)
        selectIdRecord = r("id").ToString
        selectName = r("name").ToString
    End Sub

End Class
