' Shows holiday rows from the c_holiday table in a grid, either for one year with an optional
' special-only filter or from a query supplied by the calling form. The toolbar adds or edits
' single dates through holiday_detail, bulk-creates weekend rows for a year picked in
' holiday_detail_ask, deletes today's or future dates, and exports the whole table to CSV. Every
' action that can change data ends by calling refreshList, so the grid is reloaded from the
' database. Grid formatting depends on the column order set by the SELECT in refreshList.
Imports fn.drarobex

Public Class holiday
    ''' <summary>
    ''' Set before the form loads. When it is non-empty, refreshList runs it instead of the year
    ''' query, so its result needs a "types" column and the same column order for CellFormatting to
    ''' work.
    ''' </summary>
    Public callerQuery As String = ""

    ''' <summary>
    ''' Passed as the module name to both the log viewer and addLog, so logs written here are the
    ''' ones the viewer shows.
    ''' </summary>
    Private sysName As String = "HOLIDAY"
    Private applicationName As String = "Holiday Calendar"

    ''' <summary>
    ''' Positions match the SELECT order ondate, types, remark.
    ''' </summary>
    Private colDate As Integer = 0
    Private colType As Integer = 1
    Private colRemark As Integer = 2

    Private Sub MyBase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Resources are reapplied only for the Thai setting, and only to the form's direct child
        ' controls.
        If currentLanguage = "th" Then
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(Me.GetType())
            For Each ctl As Control In Me.Controls
                resources.ApplyResources(ctl, ctl.Name, New System.Globalization.CultureInfo(currentLanguage))
            Next
        End If

        ' The year is filled in before the first refreshList, so the first load shows the current
        ' year.
        txtFiltYear.Text = Now.Year.ToString()
        refreshList()
        ' Lets MyBase_KeyDown see Escape even when a child control has focus.
        KeyPreview = True
    End Sub


    Public Sub refreshList()
        ' An empty callerQuery means the form runs on its own; otherwise the string is run as
        ' the whole SELECT, and the toolbar and checkbox are hidden.
        If callerQuery = "" Then
            'ถีาไม่ได้มาจากฟอร์มอื่น ก็ให้แสดงฟอร์มเองได้เลย
            If txtFiltYear.Text = "" Then
                txtFiltYear.Text = Now.Year.ToString()
            End If

            Dim emp_filter As String = ""
            ' Special holidays are types=1; the weekend generators below insert types=0.
            If cbSpecialOnly.Checked Then
                emp_filter = " AND types=1"
            End If
            Dim filtYear As Integer = 0
            ' If parsing fails, filtYear stays 0. For example, "abc" produces yr=0, which usually
            ' matches no rows.
            Integer.TryParse(txtFiltYear.Text, filtYear)
            Dim tb As DataTable = dbSELECT("SELECT ondate, types, remark FROM c_holiday WHERE yr=" & filtYear & emp_filter & " ORDER BY yr, ondate")

            ' An empty result unbinds the grid instead of showing an empty table.
            If tb.Rows.Count <> 0 Then
                DataGridView1.DataSource = tb
            Else
                DataGridView1.DataSource = Nothing
            End If
        Else
            'ถีาได้มาจากFormอื่น ก็ให้แสดงตามโค้ดFormนั้นได้เลย
            ToolStrip1.Visible = False
            cbSpecialOnly.Visible = False
            Dim tb As DataTable = dbSELECT(callerQuery)
            If tb.Rows.Count <> 0 Then
                DataGridView1.DataSource = tb
            Else
                DataGridView1.DataSource = Nothing
            End If
        End If
    End Sub

    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        ' Runs on every formatting event and colours each row whose types value is 1. A null types
        ' value would make CInt throw.
        For Each dr As DataGridViewRow In DataGridView1.Rows
            If 1 = CInt(dr.Cells("types").Value) Then
                dr.DefaultCellStyle.BackColor = Color.Yellow
            End If
        Next

        DataGridView1.ColumnHeadersVisible = True 'ถ้าไม่กำหนดให้เป็น True ตรงนี้ columnheadertext จะไม่เปลี่ยนตาม

        DataGridView1.Columns(colDate).HeaderText = lg("Date", "วันที่")
        DataGridView1.Columns(colDate).Width = 150
        DataGridView1.Columns(colDate).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ' For example, 1 Jan 2024 shows as "01 Jan 2024    : Monday", with month and day names
        ' taken from the current culture.
        DataGridView1.Columns(colDate).DefaultCellStyle.Format = "dd MMM yyyy    : dddd"

        ' The types column stays hidden; it only drives the yellow highlight.
        DataGridView1.Columns(colType).Visible = False

        DataGridView1.Columns(colRemark).HeaderText = lg("Remark", "หมายเหตุ")
        DataGridView1.Columns(colRemark).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

    End Sub

    Private Sub tbLOG_Click(sender As Object, e As EventArgs) Handles tbLOG.Click
        Dim frm As New tool.log
        frm.targetName = applicationName
        frm.targetID = ""
        frm.targetModule = sysName
        frm.StartPosition = FormStartPosition.CenterScreen
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub tsbExcel_Click(sender As Object, e As EventArgs) Handles tsbExcel.Click
        Dim tb2 As DataTable
        ' Exports every column of every year, ignoring the year filter and the special-only
        ' checkbox.
        tb2 = dbSELECT("SELECT * FROM c_holiday ORDER BY ondate")
        Dim dg2 As New DataGridView
        ' The grid stays hidden while it serves as the export source; disposing it afterwards also
        ' removes it from the form.
        Me.Controls.Add(dg2)
        dg2.Visible = False
        dg2.DataSource = tb2
        ExportToCSV(dg2, "myData.csv")
        dg2.Dispose()
    End Sub

    ''' <summary>
    ''' Both the View button and a double-click on the grid open the selected date for editing.
    ''' </summary>
    Private Sub tsbView_Click(sender As Object, e As EventArgs) Handles tsbView.Click, DataGridView1.MouseDoubleClick
        If DataGridView1.RowCount = 0 Then Return
        DataGridView1.Focus()

        ' Rows are identified by their date, so that date is the key passed to the detail form.
        Dim _ondate As Date = CDate(DataGridView1.Item(colDate, DataGridView1.CurrentCell.RowIndex).Value)
        Dim frm As New holiday_detail
        frm.actionMode = "EDIT"
        frm.ondate = _ondate
        frm.ShowDialog()

        ' Reloads whatever the dialog result was, since the dialog may have saved changes.
        refreshList()
    End Sub

    Private Sub tsbAdd_normal_Click(sender As Object, e As EventArgs) Handles tsbAdd_normal.Click
        Dim frm As New holiday_detail
        frm.actionMode = "ADD"
        frm.ShowDialog()
        refreshList()
    End Sub

    Private Sub tsbAdd_SatSun_Click(sender As Object, e As EventArgs) Handles tsbAdd_SatSun.Click
        Dim frm As New holiday_detail_ask
        If frm.ShowDialog() = DialogResult.OK Then
            Dim yr As Integer = frm.dtpYr.Value.Year
            ' Merge appends the Sunday rows to the Saturday rows; sorting the view by ondate then
            ' gives chronological order.
            Dim weekends As DataTable = yearSaturday(yr) : Dim sundays As DataTable = yearSunday(yr)
            weekends.Merge(sundays)
            weekends.DefaultView.Sort = "ondate"
            weekends = weekends.DefaultView.ToTable

            ' Removes only this year's types=0 rows, so running it again replaces earlier
            ' generated weekends and leaves special holidays in place.
            dbSAVE("DELETE FROM c_holiday WHERE types=0 AND yr=" & yr)
            For Each dr As DataRow In weekends.Rows
                mSql = "INSERT INTO c_holiday(yr, ondate, types, remark)"
                mSql += " VALUES(" & yr & ","
                mSql += "'" + Format(CDate(dr("ondate")), mySqlDate) + "',"
                mSql += "0,"
                mSql += "'')"
                dbSAVE(mSql)
            Next

            addLog(sysName, "", "เพิ่มวันหยุดรูปแบบเสาร์-อาทิตย์")

            refreshList()
            MsgBox(lg("Done", "เรียบร้อย"), MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub tsbAdd_SatSunSat_Click(sender As Object, e As EventArgs) Handles tsbAdd_SatSunSat.Click
        Dim frm As New holiday_detail_ask
        If frm.ShowDialog() = DialogResult.OK Then
            Dim yr As Integer = frm.dtpYr.Value.Year
            ' Same flow as tsbAdd_SatSun_Click, but Saturdays come from yearSaturday14 instead of
            ' yearSaturday.
            Dim weekends As DataTable = yearSaturday14(yr) : Dim sundays As DataTable = yearSunday(yr)
            weekends.Merge(sundays)
            weekends.DefaultView.Sort = "ondate"
            weekends = weekends.DefaultView.ToTable

            dbSAVE("DELETE FROM c_holiday WHERE types=0 AND yr=" & yr)
            For Each dr As DataRow In weekends.Rows
                mSql = "INSERT INTO c_holiday(yr, ondate, types, remark)"
                mSql += " VALUES(" & yr & ","
                mSql += "'" + Format(CDate(dr("ondate")), mySqlDate) + "',"
                mSql += "0,"
                mSql += "'')"
                dbSAVE(mSql)
            Next

            addLog(sysName, "", "เพิ่มวันหยุดรูปแบบอาทิตย์ และเสาร์เว้นเสาร์")

            refreshList()
            MsgBox(lg("Done", "เรียบร้อย"), MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub tsbDelete_Click(sender As Object, e As EventArgs) Handles tsbDelete.Click
        If DataGridView1.RowCount = 0 Then Return
        DataGridView1.Focus()

        Dim dat As Date = CDate(DataGridView1.Item(colDate, DataGridView1.CurrentCell.RowIndex).Value)
        ' Converting Now through its short date string drops the time, so today's date can still
        ' be deleted while yesterday's cannot.
        If dat < CDate(Now().ToShortDateString) Then
            MsgBox("ลบไม่ได้! เพราะเป็นวันที่ย้อนหลังไปแล้ว", MsgBoxStyle.Information)
        Else
            If MsgBox("ลบวันหยุดบริษัท [ " & Format(dat, myDateFormat) & " ] ? ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                ' Deletes every row on that date, whatever its types value.
                dbSAVE("DELETE FROM c_holiday WHERE ondate='" & Format(dat, mySqlDate) & "'")
                addLog(sysName, "", "ลบวันหยุดบริษัท [ " & Format(dat, myDateFormat) & " ] (delete)")
                MsgBox(lg("Done", "เรียบร้อย"), MsgBoxStyle.Information)

                refreshList()
            End If
        End If
    End Sub

    Private Sub MyBase_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Escape Then
            ' Setting DialogResult closes the form when it is shown as a modal dialog.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Private Sub tsbFilter_Click(sender As Object, e As EventArgs) Handles tsbFilter.Click
        refreshList()
    End Sub

    Private Sub cbSpecialOnly_CheckedChanged(sender As Object, e As EventArgs) Handles cbSpecialOnly.CheckedChanged
        ' Skips changes made before the form's handle exists, such as during initialization, so
        ' the first query runs from Load.
        If Me.IsHandleCreated Then
            refreshList()
        End If
    End Sub
End Class
