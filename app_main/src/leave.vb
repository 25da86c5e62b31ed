''' <summary>
''' Lists leave requests from the vc_leave view in a grid and lets the user add, view, cancel,
''' filter, export and audit them. Every path ends in refreshList, which builds the query from the
''' optional current-year filter plus the stored whereText. The grid's column indices are fixed by
''' that query's column order. Those rows feed the formatting and selection handlers and the dialogs
''' opened by the toolbar buttons. whereText is shared state: the filter dialog replaces it and
''' every later refresh reuses it.
''' </summary>
Public Class leave

    Dim sysName As String = "LEAVE"
    Dim applicationName As String = "Leave"
    Dim filterCurrentYear As String = ""
    ''' <summary>
    ''' The year is fixed when the form instance is created, so a form left open into a new year
    ''' keeps filtering on the old one.
    ''' </summary>
    Dim filterCurrentYear_Sqlite As String = " AND strftime('%Y', timeFrom) = '" & DateTime.Today.Year & "'"
    Dim filterCurrentYear_mySQL As String = " AND YEAR(timeFrom) = " & DateTime.Today.Year
    ''' <summary>
    ''' Appended directly after "WHERE 1=1" and the year filter, so any replacement text must begin
    ''' with " AND" conditions or " ORDER BY".
    ''' </summary>
    Dim whereText As String = " ORDER BY timeFrom DESC, req_by"
    ''' <summary>
    ''' These indices must match the column order of the SELECT in refreshList, since the grid
    ''' columns are bound from that DataTable.
    ''' </summary>
    Dim colFrom As Integer = 0
    Dim colTo As Integer = 1
    Dim colLvType As Integer = 2
    Dim colEmp As Integer = 3
    Dim colIsMoney As Integer = 4
    Dim colIsMoneyText As Integer = 5
    Dim colStatus As Integer = 6
    Dim colId As Integer = 7
    Dim colIdEmp As Integer = 8

    Private Sub MyBase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Resources are applied only to the form's direct child controls, not to controls nested
        ' inside containers.
        If fn.drarobex.currentLanguage = "th" Then
            '-- set language ----------
            Dim resouce As New System.ComponentModel.ComponentResourceManager(Me.GetType())
            Dim ctl As Control
            For Each ctl In Me.Controls
                resouce.ApplyResources(ctl, ctl.Name, New System.Globalization.CultureInfo(fn.drarobex.currentLanguage))
            Next
        End If

        refreshList(whereText)
    End Sub

    ''' <summary>
    ''' The parameter shadows the whereText field, so callers pass the field to keep the current
    ''' filter. For example, if the box is checked on the desktop build, the query reads "WHERE 1=1
    ''' AND strftime('%Y', timeFrom) = '&lt;year&gt;' ORDER BY timeFrom DESC, req_by".
    ''' </summary>
    Sub refreshList(ByVal whereText As String)

        If cbShowCurrentYear.Checked = False Then
            filterCurrentYear = ""
        Else
            If fn.drarobex.isDesktopVerison = False Then
                filterCurrentYear = filterCurrentYear_mySQL
            Else
                filterCurrentYear = filterCurrentYear_Sqlite
            End If
        End If



        Dim dt As DataTable
        ' is_moneytext comes back as a blank placeholder column so it can be filled in below and
        ' shown instead of the raw is_money flag.
        dt = fn.drarobex.dbSELECT("SELECT timeFrom, timeTo, name_leavetype, name_emp, is_money, '   ' AS is_moneytext, status, id, id_emp FROM vc_leave" _
                              & " WHERE 1=1 " + filterCurrentYear + whereText)

        If dt.Rows.Count <> 0 Then
            DataGridView1.DataSource = dt
            ' Rows are filled after binding; the grid shows the edits because it is bound to this
            ' same DataTable. An is_money of 1 becomes "yes" and any other value becomes "no".
            For i As Integer = 0 To dt.Rows.Count - 1
                If 1 = CInt(dt.Rows(i).Item("is_money")) Then
                    dt.Rows(i).Item("is_moneytext") = "yes"
                Else
                    dt.Rows(i).Item("is_moneytext") = "no"
                End If
            Next
        Else
            ' An empty result clears the grid, so no stale rows stay visible after filtering.
            DataGridView1.DataSource = Nothing
        End If



    End Sub


    ''' <summary>
    ''' Raised for each cell being formatted, yet every pass restyles all rows and re-applies all
    ''' column headers.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting

        For Each row As DataGridViewRow In DataGridView1.Rows
            ' Every row whose status is not the one that enables Delete gets a grey background.
            ' Two other status values get green or red text.
            If "รอ" <> row.Cells("status").Value.ToString Then
                row.DefaultCellStyle.BackColor = Color.Gainsboro
            End If

            If "อนุมัติ" = row.Cells("status").Value.ToString Then
                row.DefaultCellStyle.ForeColor = Color.Green
            End If

            If "ไม่อนุมัติ" = row.Cells("status").Value.ToString Then
                row.DefaultCellStyle.ForeColor = Color.Red
            End If

        Next


        DataGridView1.ColumnHeadersVisible = True
        DataGridView1.Columns(colFrom).HeaderText = fn.drarobex.lg("From", "ลาในวันที่")
        DataGridView1.Columns(colFrom).Width = 120
        DataGridView1.Columns(colFrom).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colFrom).DefaultCellStyle.Format = "dd MMM yy, HH:mm"

        DataGridView1.Columns(colTo).HeaderText = fn.drarobex.lg("To", "ถึงวันที่")
        DataGridView1.Columns(colTo).Width = 120
        DataGridView1.Columns(colTo).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colTo).DefaultCellStyle.Format = "dd MMM yy, HH:mm"

        DataGridView1.Columns(colLvType).HeaderText = fn.drarobex.lg("Type", "ประเภท")
        DataGridView1.Columns(colLvType).Width = 90
        DataGridView1.Columns(colEmp).HeaderText = fn.drarobex.lg("Employee", "พนักงานที่ลาหยุด")
        DataGridView1.Columns(colEmp).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        DataGridView1.Columns(colEmp).Width = 200

        DataGridView1.Columns(colIsMoneyText).HeaderText = fn.drarobex.lg("Money", "ได้รับเงิน")
        DataGridView1.Columns(colIsMoneyText).Width = 90
        DataGridView1.Columns(colIsMoneyText).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


        DataGridView1.Columns(colStatus).HeaderText = fn.drarobex.lg("Status", "สถานะ")
        DataGridView1.Columns(colStatus).Width = 90
        DataGridView1.Columns(colStatus).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' The id, raw is_money and employee id columns stay bound but hidden so handlers can still
        ' read them by index.
        DataGridView1.Columns(colId).Visible = False
        DataGridView1.Columns(colIsMoney).Visible = False
        DataGridView1.Columns(colIdEmp).Visible = False
    End Sub


    Private Sub DataGridView1_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView1.SelectionChanged
        '------------- set button status
        If DataGridView1.Rows.Count = 0 Then Exit Sub
        If DataGridView1.CurrentCell Is Nothing Then Exit Sub
        DataGridView1.Focus()

        Dim statusStr = DataGridView1.Item(colStatus, DataGridView1.CurrentCell.RowIndex).Value.ToString
        ' Only rows in the status that the grid leaves unshaded can be cancelled.
        If "รอ" <> statusStr Then
            tsbDelete.Enabled = False
        Else
            tsbDelete.Enabled = True
        End If

    End Sub


    Private Sub tbLOG_Click(sender As Object, e As EventArgs) Handles tbLOG.Click
        If DataGridView1.RowCount = 0 Then Exit Sub
        DataGridView1.Focus()

        ' The log viewer is keyed by the employee id, not the leave id, matching how
        ' tsbDelete_Click writes its log entry.
        Dim ID As String = DataGridView1.Item(colIdEmp, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim log As New tool.log
        log.targetName = applicationName
        log.targetID = ID
        log.targetModule = sysName
        log.StartPosition = FormStartPosition.CenterScreen
        log.ShowDialog()
        log.Dispose()
    End Sub

    Private Sub tsbExcel_Click(sender As Object, e As EventArgs) Handles tsbExcel.Click
        fn.drarobex.ExportToCSV(DataGridView1, "myData.csv")
    End Sub


    Private Sub tsbADD_Click(sender As Object, e As EventArgs) Handles tsbADD.Click
        Dim detail As New leave_detail
        detail.actionMode = "ADD"
        detail.ShowDialog()
        ' Reloads whether the dialog saved or was cancelled.
        refreshList(whereText)
    End Sub


    ''' <summary>
    ''' Double-clicking anywhere in the grid opens the current row, the same as the View button.
    ''' </summary>
    Private Sub tsbView_Click(sender As Object, e As EventArgs) Handles tsbView.Click, DataGridView1.MouseDoubleClick
        '------------- view and edit
        If DataGridView1.RowCount = 0 Then Exit Sub
        DataGridView1.Focus()
        Dim ID As String = DataGridView1.Item(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim detail As New leave_detail
        detail.actionMode = "EDIT"
        detail.id = ID
        detail.ShowDialog()
        refreshList(whereText)
    End Sub

    Private Sub tsbDelete_Click(sender As Object, e As EventArgs) Handles tsbDelete.Click
        If DataGridView1.RowCount = 0 Then Exit Sub
        DataGridView1.Focus()

        Dim ID As String = DataGridView1.Item(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim idEmp As String = DataGridView1.Item(colIdEmp, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim nameEmp As String = DataGridView1.Item(colEmp, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim detailStr As String
        Dim dateFrom As Date = DataGridView1.Item(colFrom, DataGridView1.CurrentCell.RowIndex).Value
        Dim dateTo As Date = DataGridView1.Item(colTo, DataGridView1.CurrentCell.RowIndex).Value
        detailStr = nameEmp & " " & Format(dateFrom, "dd MMM yy, HH:mm - ") & Format(dateTo, "dd MMM yy, HH:mm")

        If MsgBox("ยกเลิกการลาหยุด [ " & detailStr & " ] ? ", MsgBoxStyle.OkCancel, "") = MsgBoxResult.Ok Then
            ' Cancelling keeps the row and only changes its status. Quotes in the id are doubled
            ' before being placed in the SQL literal.
            fn.drarobex.dbSAVE("UPDATE c_leave SET status='ยกเลิก' WHERE id='" & ID.Replace("'", "''") & "'")
            fn.drarobex.addLog(sysName, idEmp, "ยกเลิกการลาหยุด [ " & detailStr & " ]")
            MsgBox(fn.drarobex.lg("Done", "เรียบร้อย"), MsgBoxStyle.Information, "")
            refreshList(whereText)
        End If
    End Sub

    Private Sub tsbFilter_Click(sender As Object, e As EventArgs) Handles tsbFilter.Click
        Dim filter As New leave_filter

        ' A cancelled dialog keeps the previous whereText. An accepted one persists for later
        ' refreshes, such as those from the checkbox or add/edit.
        If filter.ShowDialog = DialogResult.OK Then
            whereText = filter.whereText
            refreshList(whereText)
        End If
    End Sub

    Private Sub cbShowCurrentYear_CheckedChanged(sender As Object, e As EventArgs) Handles cbShowCurrentYear.CheckedChanged
        refreshList(whereText)
    End Sub
End Class
