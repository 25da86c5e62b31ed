' Lists the double punches stored in c_punch_double that fall inside one payroll period, either
' for one employee or for all of them. The caller sets id_period and, if wanted, id_emp. The load
' handler calls refreshList, which runs the query and binds the result to the grid. CellFormatting
' then labels, sizes and formats the three bound columns, and Escape closes the form with Cancel.
Imports System.ComponentModel
Imports System.Globalization
Imports fn

Public Class ta_double
    Public id_period As String = ""
    Public id_emp As String = ""
    ''' <summary>
    ''' Extra WHERE condition added to the query; it stays empty, covering all employees, when
    ''' id_emp is empty.
    ''' </summary>
    Dim filt As String = ""
    ''' <summary>
    ''' These indexes follow the SELECT column order id_emp, name_emp, punch, so changing that order
    ''' changes which column each setting hits.
    ''' </summary>
    Dim colId As Integer = 0
    Dim colName As Integer = 1
    Dim colPunch As Integer = 2

    Private Sub ta_double_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        'change language
        If Not drarobex.currentLanguage = "en" Then
            Dim res As ComponentResourceManager = New ComponentResourceManager(Me.GetType())
            For Each x As Control In Me.Controls
                res.ApplyResources(x, x.Name, New CultureInfo(drarobex.currentLanguage))
            Next
        End If

        Me.refreshList()

        Me.KeyPreview = True
    End Sub

    Sub refreshList()
        ' Period bounds come from id_period, and both ends are included by the >= and <= tests.
        Dim From As Date = drarobex.periodFrom(id_period)
        Dim [To] As Date = drarobex.periodTo(id_period)

        If Not id_emp = "" Then filt = " AND id_emp='" & Replace(id_emp, "'", "''") & "' "
        Dim d As DataTable = drarobex.dbSELECT("SELECT id_emp, name_emp, punch FROM c_punch_double WHERE punch >= '" & Format(From, drarobex.mySqlTime) & "' AND punch <='" & Format([To], drarobex.mySqlTime) & "'" & filt & " ORDER BY punch")
        ' An empty result unbinds the grid so that no rows from an earlier load stay on screen.
        If Not d.Rows.Count = 0 Then
            DataGridView1.DataSource = d
        Else
            DataGridView1.DataSource = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Raised for each cell as it is formatted, so headers, widths and alignment are reapplied each
    ''' time, with lg choosing the English or Thai header.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        DataGridView1.ColumnHeadersVisible = True
        DataGridView1.Columns(colId).HeaderText = drarobex.lg("ID", "รหัสพนักงาน")
        DataGridView1.Columns(colId).Width = 100
        DataGridView1.Columns(colId).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colName).HeaderText = drarobex.lg("Name", "ชื่อ")
        DataGridView1.Columns(colName).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        DataGridView1.Columns(colPunch).HeaderText = drarobex.lg("Punch", "สแกนนิ้วเบิ้ล")
        DataGridView1.Columns(colPunch).Width = 130
        DataGridView1.Columns(colPunch).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' Punch times show the date and a 24-hour time down to seconds.
        DataGridView1.Columns(colPunch).DefaultCellStyle.Format = "yyyy-MM-dd, HH:mm:ss"
    End Sub

    Private Sub MyBase_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub
End Class
