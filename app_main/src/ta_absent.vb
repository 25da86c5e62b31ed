''' <summary>
''' A form that shows, in a grid, the absence records of one period, optionally limited to one
''' employee. The caller sets id_period, and id_emp if wanted, before the form loads. On load,
''' controls take localized resources when the current language is not "en", and refreshList then
''' binds the query result. CellFormatting sets headers and widths by column position. Escape closes
''' the form with Cancel.
''' </summary>
Public Class ta_absent
    Public id_period As String = ""
    Public id_emp As String = ""

    Dim filt As String = ""

    Dim colId As Integer = 0
    Dim colName As Integer = 1
    Dim colOndate As Integer = 2
    Dim colRemark As Integer = 3


    Private Sub ta_absent_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Not fn.drarobex.currentLanguage = "en" Then
            Dim resources As New System.ComponentModel.ComponentResourceManager(Me.GetType())
            For Each ctrl As Control In Me.Controls
                resources.ApplyResources(ctrl, ctrl.Name, New System.Globalization.CultureInfo(fn.drarobex.currentLanguage))
            Next
        End If

        refreshList()
        Me.KeyPreview = True
    End Sub

    Public Sub refreshList()
        ' Single quotes are doubled so the value stays inside the SQL string literal.
        If Not id_emp = "" Then filt = " AND id_emp='" & Replace(id_emp, "'", "''") & "' "

        ' The SELECT column order must match colId through colRemark (0 to 3), since formatting
        ' addresses columns by index.
        Dim dt As DataTable = fn.drarobex.dbSELECT("SELECT id_emp, name, ondate, remark FROM c_ta_absent WHERE id_period='" & Replace(id_period, "'", "''") & "'" & filt & " ORDER BY ondate")

        ' With no rows the grid is unbound rather than showing an empty table.
        If Not dt.Rows.Count = 0 Then
            DataGridView1.DataSource = dt
        Else
            DataGridView1.DataSource = Nothing
        End If
    End Sub

    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        ' This handler runs for every cell drawn, so these header settings are reapplied each
        ' time.
        DataGridView1.ColumnHeadersVisible = True

        DataGridView1.Columns(colId).HeaderText = fn.drarobex.lg("ID", "รหัสพนักงาน")
        DataGridView1.Columns(colId).Width = 100
        DataGridView1.Columns(colId).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns(colName).HeaderText = fn.drarobex.lg("Name", "ชื่อ")
        DataGridView1.Columns(colName).Width = 150

        DataGridView1.Columns(colOndate).HeaderText = fn.drarobex.lg("Date", "วันที่ขาดงาน")
        DataGridView1.Columns(colOndate).Width = 110
        DataGridView1.Columns(colOndate).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colOndate).DefaultCellStyle.Format = "yyyy-MM-dd"

        DataGridView1.Columns(colRemark).HeaderText = fn.drarobex.lg("Remark", "หมายเหตุ")
        DataGridView1.Columns(colRemark).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
    End Sub

    Private Sub MyBase_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview, set at load, lets the form see Escape before the focused grid does.
        If e.KeyCode = Keys.Escape Then Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
End Class
