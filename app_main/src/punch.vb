' Shows fingerprint device punches in a grid, either for the payroll period named by name_period
' or, with show-all, the newest punches up to an optional limit. refreshList builds the query,
' fills each row's name and rg from c_device_emp by matching id_emp, and filters the rows by name
' through a DataView. name_period must be set before the form loads, because Load copies it into
' tslPeriod and then builds the first list.
Imports System.Globalization
Imports fn
Public Class punch
    Dim sysName As String = "DEVICE"
    Dim applicationName As String = "Finger Scan Device"
    Public name_period As String = ""
    ''' <summary>
    ''' These indexes follow the SELECT order id_emp, name, rg, punch. Column formatting and the
    ''' pair-add prefill read cells by these positions.
    ''' </summary>
    Dim colId As Integer = 0
    Dim colName As Integer = 1
    Dim colRg As Integer = 2
    Dim colPunch As Integer = 3

    Private Sub punch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If currentLanguage <> "en" Then
            Dim resources = New ComponentModel.ComponentResourceManager(Me.[GetType]())
            For Each ctl As Control In Controls
                resources.ApplyResources(ctl, ctl.Name, New CultureInfo(currentLanguage))
            Next

            ' ToolStrip items are not in the form's Controls collection, so their labels need a
            ' separate pass.
            For Each fOption As ToolStripLabel In ToolStrip1.Items.OfType(Of ToolStripLabel)()
                resources.ApplyResources(fOption, fOption.Name, New CultureInfo(currentLanguage))
            Next
        End If

        tslPeriod.Text = name_period
        refreshList()
    End Sub

    Sub refreshList()
        ' tstMax is parsed even in period mode; an empty box leaves the query without a limit.
        ' The name and rg columns are filler that is overwritten below.
        mSql = "SELECT id_emp, " + mySpace + " AS name, 0 AS rg, punch FROM c_device_punch ORDER BY punch DESC" & If(tstMax.Text.Trim() = "", "", " LIMIT " & CInt(tstMax.Text))
        ' If no period matches the label, the show-all query built above is kept, including any
        ' limit.
        If Not cbShowAll.Checked Then
            Dim tb As DataTable = dbSELECT("SELECT * FROM c_payroll_period WHERE name='" & tslPeriod.Text.Replace("'", "''") & "'")
            If tb.Rows.Count <> 0 Then
                ' The upper bound is the day after dayTo with a strict less-than, so the range
                ' ends before that next day.
                mSql = "SELECT id_emp, " + mySpace + " AS name, 0 AS rg, punch FROM c_device_punch WHERE punch >='" & Format(CDate(tb.Rows(0)("dayFrom")), mySqlDate) & "' AND punch <'" & Format(CDate(tb.Rows(0)("dayTo")).AddDays(1), mySqlDate) & "' ORDER BY punch DESC"
            End If
        End If

        Dim t1 As DataTable = dbSELECT(mSql)
        ' Each punch row is checked against every employee row. A punch with no matching employee
        ' keeps the filler name and rg 0, and if an id_emp repeats in c_device_emp, the last match
        ' wins.
        If t1.Rows.Count <> 0 Then
            Dim tEmp As DataTable = dbSELECT("SELECT id_emp, name, rg FROM c_device_emp")
            For Each r1 As DataRow In t1.Rows
                For Each r0 As DataRow In tEmp.Rows
                    If r0("id_emp") = r1("id_emp") Then
                        r1("name") = r0("name")
                        r1("rg") = r0("rg")
                    End If
                Next
            Next

            Dim view As New DataView(t1)
            ' Quotes are doubled and [, ], * and % are wrapped in brackets, so typed text matches
            ' literally. For example, "50%" becomes "50[%]". An empty box gives '%%', which
            ' matches every row.
            view.RowFilter = "name LIKE '%" & System.Text.RegularExpressions.Regex.Replace(txtFiltName.Text.Replace("'", "''"), "[\[\]*%]", "[$0]") & "%'"
            DataGridView1.DataSource = view
        Else
            DataGridView1.DataSource = Nothing
        End If
    End Sub

    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        ' This runs for each cell being formatted and walks every row each time. Rows with rg 0
        ' are black and all others green.
        For Each r As DataGridViewRow In DataGridView1.Rows
            If 0 = CInt(r.Cells("rg").Value) Then
                r.DefaultCellStyle.ForeColor = Color.Black
            Else
                r.DefaultCellStyle.ForeColor = Color.Green
            End If
        Next

        DataGridView1.ColumnHeadersVisible = True
        DataGridView1.Columns(colId).HeaderText = lg("ID", "รหัสพนักงาน")
        DataGridView1.Columns(colId).Width = 100
        DataGridView1.Columns(colId).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns(colName).HeaderText = lg("Name", "ชื่อ")
        DataGridView1.Columns(colName).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        DataGridView1.Columns(colRg).Visible = False

        DataGridView1.Columns(colPunch).HeaderText = lg("Punch", "สแกนนิ้ว")
        DataGridView1.Columns(colPunch).Width = 130
        DataGridView1.Columns(colPunch).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colPunch).DefaultCellStyle.Format = "yyyy-MM-dd, HH:mm:ss"
    End Sub

    Private Sub tsbFilter_Click(sender As Object, e As EventArgs) Handles tsbFilter.Click
        refreshList()
    End Sub

    Private Sub tstMax_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tstMax.KeyPress
        inputNumericOnly(sender, e)
    End Sub

    Private Sub tsbExcel_Click(sender As Object, e As EventArgs) Handles tsbExcel.Click
        ExportToCSV(DataGridView1, "myData.csv")
    End Sub

    Private Sub cbShowAll_CheckedChanged(sender As Object, e As EventArgs) Handles cbShowAll.CheckedChanged
        ' Skips changes raised before the handle exists, such as the designer setting the
        ' checkbox, so no query runs before Load.
        If Me.IsHandleCreated Then
            tstMax.Visible = cbShowAll.Checked
            tslMax.Visible = cbShowAll.Checked

            tslPeriod.Visible = Not cbShowAll.Checked

            refreshList()
        End If
    End Sub

    ''' <summary>
    ''' A forgotten pair is keyed in as two manual punches, in and out, on the chosen day. The
    ''' selected punch fills the employee and the day.
    ''' </summary>
    Private Sub tsbPairAdd_Click(sender As Object, e As EventArgs) Handles tsbPairAdd.Click
        Dim f As New punch_pair_add
        ' With rows present, the current row prefills the id, name and day. This assumes
        ' CurrentCell is set.
        If DataGridView1.RowCount <> 0 Then
            f.tId.Text = DataGridView1(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString
            f.tName.Text = Trim(DataGridView1(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString)
            f.dtpTime.Value = CDate(DataGridView1(colPunch, DataGridView1.CurrentCell.RowIndex).Value)
        End If
        If f.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' Each punch takes its date from dtpTime and its time of day from dtpFrom, then dtpTo. For
        ' example, day D with 08:00 and 17:00 gives D 08:00 and D 17:00.
        For Each t As Date In {f.dtpFrom.Value, f.dtpTo.Value}
            dbSAVE("INSERT INTO c_punch_manual(id_emp, name_emp, punch, by_name, ondate, remark) VALUES(@p0, @p1, @p2, @p3, @p4, @p5)",
                   f.tId.Text, f.tName.Text, Format(f.dtpTime.Value.Date + t.TimeOfDay, mySqlTime), userNameFULL, Format(Now, mySqlTime), f.tRemark.Text)
        Next
        ' One log entry covers both inserted rows.
        addLog(sysName, f.tId.Text, "เพิ่มสแกนนิ้ว [ " & f.tName.Text & " ] วันที่ [ " & Format(f.dtpTime.Value, myDateFormat) & " ]")
        MsgBox(lg("Done", "เรียบร้อย"), MsgBoxStyle.Information)
    End Sub

    Private Sub tsbManualList_Click(sender As Object, e As EventArgs) Handles tsbManualList.Click
        Dim f As New punch_pair_manuallist
        f.ShowDialog()
    End Sub

    ''' <summary>The time clock keeps each period's punches in its own table, c_punch_yyyy_MM.</summary>
    Private Sub tsbArchive_Click(sender As Object, e As EventArgs) Handles tsbArchive.Click
        ' The label text stays set in show-all mode even while it is hidden.
        If tslPeriod.Text = "" Then Exit Sub
        Dim f As New punch_pair_archive
        ' Dashes in the period name become underscores to form the table name.
        f.id = "c_punch_" & tslPeriod.Text.Replace("-", "_")
        f.ShowDialog()
    End Sub
End Class
