' Shows archived punch records. The caller sets id to a table name before showing the form, and
' Load localizes the controls, adds part of that name to the caption and fills the grid.
' CellFormatting styles the grid, Escape cancels the dialog, and the toolbar button exports the
' rows to CSV.
Imports System.Globalization
Imports System.Resources
Imports fn.drarobex

Public Class punch_pair_archive
    Public id As String = ""
    ''' <summary>
    ''' These column indexes match the column order of the SELECT in refreshList, with punch first
    ''' and id_emp second.
    ''' </summary>
    Dim colPunch As Integer = 0, colId As Integer = 1

    Private Sub punch_pair_archive_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If (currentLanguage = "th") Then
            Dim nsResources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(Me.GetType())
            For Each ctl As Control In Me.Controls
                nsResources.ApplyResources(ctl, ctl.Name, New System.Globalization.CultureInfo(currentLanguage))
            Next
        End If

        Me.KeyPreview = True
        ' Takes seven characters starting at index 8 of id, so id needs at least 15 characters or
        ' Substring throws.
        Me.Text += ": " & id.ToString.Substring(8, 7)

        refreshList()
    End Sub
    Private Sub MyBase_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Public Sub refreshList()
        Dim dt As DataTable

        ' Reads the table named by id, sorted by punch time; an empty result unbinds the grid.
        dt = (dbSELECT("SELECT punch, id_emp FROM " & id & " ORDER BY punch"))
        If dt.Rows.Count <> 0 Then
            DataGridView1.DataSource = dt
        Else
            DataGridView1.DataSource = Nothing
        End If

    End Sub


    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        ' Runs for every cell that is formatted, so it reapplies the header text, widths and
        ' date-time format each time.
        DataGridView1.ColumnHeadersVisible = True
        DataGridView1.Columns(colPunch).HeaderText = lg("Punch", "สแกนนิ้ว")
        DataGridView1.Columns(colPunch).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        DataGridView1.Columns(colPunch).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colPunch).DefaultCellStyle.Format = "yyyy-MM-dd, HH:mm:ss"

        DataGridView1.Columns(colId).HeaderText = lg("ID", "รหัสพนักงาน")
        DataGridView1.Columns(colId).Width = 90
        DataGridView1.Columns(colId).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
    End Sub

    Private Sub tsbExcel_Click(sender As Object, e As EventArgs) Handles tsbExcel.Click
        If DataGridView1.Rows.Count <> 0 Then
            ExportToCSV(DataGridView1, "myData.csv")
        Else
            MsgBox("ยังไม่มีข้อมูล!", vbExclamation, "")
        End If

    End Sub
End Class
