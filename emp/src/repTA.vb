Imports System.ComponentModel
Imports fn

Public Class repTA
    Public targetID As String = ""
    Public targetName As String = ""
    Dim sysName As String = "REPORT"
    Dim applicationName As String = "Report"
    ''' <summary>
    ''' These indices follow the column order of the SELECT in refreshList (0 is name_emp, 12 is
    ''' employ_status), so any change to that SELECT list must be matched here.
    ''' </summary>
    Dim colName As Integer = 0
    Dim colPeriod As Integer = 1
    Dim colLate As Integer = 2
    Dim colOutE As Integer = 3
    Dim colAbsent As Integer = 4
    Dim colPunchF As Integer = 5
    Dim colPunchD As Integer = 6
    Dim colLeave As Integer = 7
    Dim colPlant As Integer = 8
    Dim colDept As Integer = 9
    Dim colSection As Integer = 10
    Dim colPosition As Integer = 11
    Dim colEmploy As Integer = 12
    ''' <summary>
    ''' Holds the table from the last query; refreshList replaces it and the print button reads it,
    ''' so printing uses the last fetched rows rather than anything re-read from the grid.
    ''' </summary>
    Dim dtRes As New DataTable

    Private Sub MyBase_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Resources are applied only for "th"; any other language keeps the texts set in the
        ' designer.
        If drarobex.currentLanguage = "th" Then
            'แปลภาษาใน menu, ปุ่ม
            Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(Me.GetType())
            For Each ctrl As Control In Me.Controls
                resources.ApplyResources(ctrl, ctrl.Name, New Globalization.CultureInfo(drarobex.currentLanguage))
            Next
            For Each lbl As ToolStripLabel In ToolStrip1.Items.OfType(Of ToolStripLabel)
                resources.ApplyResources(lbl, lbl.Name, New Globalization.CultureInfo(drarobex.currentLanguage))
            Next
        End If

        tFilter.Text = targetName
        ' The default range starts three calendar months back, e.g. opening on 15 May gives 15
        ' Feb; DateAdd keeps the day where it can and clamps to the month's last day otherwise.
        dtpFrom.Value = DateAdd(DateInterval.Month, -3, Now())
        dtpTo.Value = Now()
        Call refreshList()
        ' Lets the form receive key events before the focused control does.
        KeyPreview = True

    End Sub

    Sub refreshList()

        ' Backslashes and single quotes are doubled so the typed text can sit inside the quoted
        ' LIKE pattern below.
        Dim filterText As String = tFilter.Text.Replace("\", "\\").Replace("'", "''")
        drarobex.mSql = "SELECT name_emp, name_period, cnt_late, cnt_outearly, cnt_absent, cnt_punchforgot, cnt_punchdouble, cnt_leave, plant, dept, section, position, employ_status"
        drarobex.mSql += " FROM vc_ta"
        drarobex.mSql += " WHERE name_emp LIKE '%" & filterText & "%'"
        ' Both bounds compare dates only and require the whole period to lie inside the range, so
        ' a period starting before dtpFrom or ending after dtpTo is left out, e.g. a 25 Feb to 10
        ' Mar period is dropped for a 1 Mar start.
        drarobex.mSql += " AND DATE(dayfrom) >= '" & Format(dtpFrom.Value, drarobex.mySqlDate) & "'"
        drarobex.mSql += " AND DATE(dayto) <= '" & Format(dtpTo.Value, drarobex.mySqlDate) & "'"
        drarobex.mSql += " ORDER BY name_emp, name_period DESC"

        dtRes = drarobex.dbSELECT(drarobex.mSql)
        ' An empty result unbinds the grid, which leaves it with no columns, so the formatting
        ' handler has no cells to style.
        If dtRes.Rows.Count <> 0 Then
            DataGridView1.DataSource = dtRes
        Else
            DataGridView1.DataSource = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Runs for each cell as it is formatted and re-applies every header and width each time; it
    ''' indexes columns 0 to 12, which exist whenever the grid is bound to the refreshList result.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        With DataGridView1

            .ColumnHeadersVisible = True

            .Columns(colName).HeaderText = drarobex.lg("Name", "พนักงาน")
            .Columns(colName).Width = 150

            .Columns(colPeriod).HeaderText = drarobex.lg("Period", "งวดที่")
            .Columns(colPeriod).Width = 80
            .Columns(colPeriod).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            .Columns(colLate).HeaderText = drarobex.lg("Late", "มาสาย")
            .Columns(colLate).Width = 80
            .Columns(colLate).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            .Columns(colOutE).HeaderText = drarobex.lg("Out Early", "ออกก่อน")
            .Columns(colOutE).Width = 100
            .Columns(colOutE).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            .Columns(colAbsent).HeaderText = drarobex.lg("Absent", "ขาดงาน")
            .Columns(colAbsent).Width = 80
            .Columns(colAbsent).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            .Columns(colPunchF).HeaderText = drarobex.lg("Punch Forgot", "ลืมรูกบัตร")
            .Columns(colPunchF).Width = 100
            .Columns(colPunchF).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            .Columns(colPunchD).HeaderText = drarobex.lg("Punch Double", "รูดบัตรเบิ้ล")
            .Columns(colPunchD).Width = 100
            .Columns(colPunchD).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            .Columns(colLeave).HeaderText = drarobex.lg("Leave", "ลางาน-ครั้ง")
            .Columns(colLeave).Width = 100
            .Columns(colLeave).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            .Columns(colPlant).HeaderText = drarobex.lg("Plant", "อยู่สาขา")
            .Columns(colPlant).Width = 100

            .Columns(colDept).HeaderText = drarobex.lg("Department", "แผนก")
            .Columns(colDept).Width = 120

            .Columns(colSection).HeaderText = drarobex.lg("Section", "หน่วยงาน")
            .Columns(colSection).Width = 100

            .Columns(colPosition).HeaderText = drarobex.lg("Position", "ตำแหน่ง")
            .Columns(colPosition).Width = 120

            .Columns(colEmploy).HeaderText = drarobex.lg("Employ", "การจ้างงาน")
            .Columns(colEmploy).Width = 100

        End With


    End Sub

    Private Sub tsbExcel_Click(sender As Object, e As EventArgs) Handles tsbExcel.Click
        ' Exports what the grid currently holds.
        drarobex.ExportToCSV(DataGridView1, "myData.csv")
    End Sub

    Private Sub tsbFilter_Click(sender As Object, e As EventArgs) Handles tsbFilter.Click
        ' A start date later than the end date only shows a warning and leaves the previous
        ' results in place.
        If dtpFrom.Value > dtpTo.Value Then
            MsgBox("!", MsgBoxStyle.Exclamation, "")
        Else
            refreshList()
        End If
    End Sub

    Private Sub tsbPrint_Click(sender As Object, e As EventArgs) Handles tsbPrint.Click
        With New printdoc
            .reportFileName = "ta"
            .dtCnt = 1
            .dt1 = dtRes
            ' The date range in the report heading is built from the pickers as they are now, so
            ' it can differ from the range used for dtRes if Filter was not clicked after a
            ' change.
            .param = "(" & Format(dtpFrom.Value, drarobex.myDateFormat) & " ถึง " & Format(dtpTo.Value, drarobex.myDateFormat) & ")"
            .ShowDialog()
        End With
    End Sub
End Class
