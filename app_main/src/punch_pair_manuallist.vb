' Lists manual punch records from c_punch_manual in a grid, newest first, filtered by a substring
' of the employee name. Loading applies localized resources when the language is not English, then
' fills the grid. The filter button reloads the list, and the Excel button exports the grid to
' CSV. The column index fields must follow the SELECT order, because the formatting handler finds
' columns by position.
Imports System.ComponentModel
Imports System.Globalization
Imports System.Windows.Forms
Imports fn.drarobex
Public Class punch_pair_manuallist
    ''' <summary>
    ''' These positions match the column order in the SELECT in refreshList, so changing one means
    ''' changing the other.
    ''' </summary>
    Dim colOndate As Integer = 0
    Dim colId As Integer = 1
    Dim colName As Integer = 2
    Dim colPunch As Integer = 3
    Dim colBy As Integer = 4
    Dim colRemark As Integer = 5

    Private Sub MyBase_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Only top-level controls and ToolStrip labels are localized here; English keeps the
        ' designer text.
        If currentLanguage <> "en" Then
            Dim resources As ComponentResourceManager = New ComponentResourceManager(Me.GetType)
            For Each ctrl As Control In Me.Controls
                resources.ApplyResources(ctrl, ctrl.Name, New CultureInfo(currentLanguage))
            Next
            For Each ctrl As ToolStripLabel In ToolStrip1.Items.OfType(Of ToolStripLabel)()
                resources.ApplyResources(ctrl, ctrl.Name, New CultureInfo(currentLanguage))
            Next
        End If
        refreshList()
        ' Lets the form see keys before its child controls do, so Escape works while the grid has
        ' focus.
        Me.KeyPreview = True
    End Sub


    Public Sub refreshList()
        Dim dt As DataTable = dbSELECT("SELECT ondate, id_emp, name_emp, punch, by_name, remark" &
                                           " FROM c_punch_manual WHERE name_emp LIKE '%" & txtFiltName.Text.Replace("\", "\\").Replace("'", "''") & "%'" &
                                           " ORDER BY ondate DESC")
        If dt.Rows.Count <> 0 Then
            DataGridView1.DataSource = dt
        Else
            DataGridView1.DataSource = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Runs for each cell formatted, so this setup repeats on every repaint. It assumes all six
    ''' columns are bound.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        DataGridView1.ColumnHeadersVisible = True
        DataGridView1.Columns(colOndate).HeaderText = lg("On date", "วันที่คีย์")
        DataGridView1.Columns(colOndate).Width = 130
        DataGridView1.Columns(colOndate).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colOndate).DefaultCellStyle.Format = mySqlTime

        DataGridView1.Columns(colId).HeaderText = lg("ID", "รหัสพนักงาน")
        DataGridView1.Columns(colId).Width = 100
        DataGridView1.Columns(colId).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns(colName).HeaderText = lg("Name", "ชื่อ")
        DataGridView1.Columns(colName).Width = 120

        DataGridView1.Columns(colPunch).HeaderText = lg("Punch", "ข้อมูลสแกนนิ้วที่คีย์")
        DataGridView1.Columns(colPunch).Width = 130
        DataGridView1.Columns(colPunch).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colPunch).DefaultCellStyle.Format = mySqlTime

        DataGridView1.Columns(colBy).HeaderText = lg("By", "คีย์โดย")
        DataGridView1.Columns(colBy).Width = 120

        DataGridView1.Columns(colRemark).HeaderText = lg("Remark", "หมายเหตุ")
        DataGridView1.Columns(colRemark).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
    End Sub

    Private Sub tsbExcel_Click(sender As Object, e As EventArgs) Handles tsbExcel.Click
        ExportToCSV(DataGridView1, "myData.csv")
    End Sub

    Private Sub tsbFilter_Click(sender As Object, e As EventArgs) Handles tsbFilter.Click
        refreshList()
    End Sub

    Private Sub MyBase_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' On a form shown modally, setting DialogResult closes it and reports Cancel.
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub
End Class
