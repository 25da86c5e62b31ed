' Lists the manual punch records saved in c_punch_manual for one period, optionally narrowed to a
' single employee. Callers set id_period, and optionally id_emp, before the form loads. The Load
' handler applies localized resources when the language is not "en", then calls refreshList to
' query and bind the grid. CellFormatting labels and sizes the columns by position, and Escape
' cancels the dialog.
Imports fn

Public Class ta_forgot
    Public id_period As String = ""
    Public id_emp As String = ""

    ''' <summary>
    ''' Only assigned when id_emp is non-empty; otherwise it keeps whatever value it already had
    ''' across refreshList calls.
    ''' </summary>
    Dim filt As String = ""
    ''' <summary>
    ''' These positions follow the column order of the SELECT in refreshList, so changing one
    ''' requires changing the other.
    ''' </summary>
    Private colId As Integer = 0
    Private colName As Integer = 1
    Private colPunch As Integer = 2
    Private colBy As Integer = 3
    Private colOnDate As Integer = 4
    Private colRemark As Integer = 5
    Private Sub ta_forgot_Load(sender As Object, e As EventArgs) Handles Me.Load
        If drarobex.currentLanguage <> "en" Then
            Dim resources As New System.ComponentModel.ComponentResourceManager(Me.[GetType]())
            For Each ctl As Control In Me.Controls
                resources.ApplyResources(ctl, ctl.Name, New Globalization.CultureInfo(drarobex.currentLanguage))
            Next
        End If

        refreshList()

        ' Lets the form see key presses before the focused control does, which the Escape handler
        ' depends on.
        Me.KeyPreview = True
    End Sub
    Public Sub refreshList()

        Dim dateFrom = drarobex.periodFrom(id_period)
        Dim dateTo = drarobex.periodTo(id_period)
        If id_emp <> "" Then
            ' Doubles backslashes and single quotes before quoting the value, so an id such as O'K
            ' becomes 'O''K'.
            filt = " AND id_emp='" & id_emp.Replace("\", "\\").Replace("'", "''") & "' "
        End If
        ' Both period bounds are inclusive, and rows come back oldest punch first.
        Dim tb = drarobex.dbSELECT("SELECT id_emp, name_emp, punch, by_name, ondate, remark FROM c_punch_manual WHERE punch >= '" & Format(dateFrom, drarobex.mySqlTime) & "' AND punch <='" & Format(dateTo, drarobex.mySqlTime) & "'" & filt & " ORDER BY punch")
        If tb.Rows.Count <> 0 Then
            DataGridView1.DataSource = tb
        Else
            DataGridView1.DataSource = Nothing
        End If
    End Sub


    ''' <summary>
    ''' Runs for every cell painted, so the header setup is repeated each time, and it assumes at
    ''' least six bound columns.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        DataGridView1.ColumnHeadersVisible = True
        DataGridView1.Columns(colId).HeaderText = drarobex.lg("ID", "รหัสพนักงาน")
        DataGridView1.Columns(colId).Width = 100
        DataGridView1.Columns(colId).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns(colName).HeaderText = drarobex.lg("Name", "ชื่อ")
        DataGridView1.Columns(colName).Width = 150

        DataGridView1.Columns(colPunch).HeaderText = drarobex.lg("Punch", "สแกนนิ้ว")
        DataGridView1.Columns(colPunch).Width = 130
        DataGridView1.Columns(colPunch).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colPunch).DefaultCellStyle.Format = "yyyy-MM-dd, HH:mm:ss"

        DataGridView1.Columns(colBy).HeaderText = drarobex.lg("By", "คีย์โดย")
        DataGridView1.Columns(colBy).Width = 120

        DataGridView1.Columns(colOnDate).HeaderText = drarobex.lg("Modify", "เวลาคีย์")
        DataGridView1.Columns(colOnDate).Width = 130
        DataGridView1.Columns(colOnDate).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colOnDate).DefaultCellStyle.Format = "yyyy-MM-dd, HH:mm:ss"


        DataGridView1.Columns(colRemark).HeaderText = drarobex.lg("Remark", "หมายเหตุ")
        DataGridView1.Columns(colRemark).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
    End Sub

    Private Sub MyBase_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Setting DialogResult closes the form when it was opened with ShowDialog.
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If
    End Sub


End Class
