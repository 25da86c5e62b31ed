' Lists punishment records from the c_punish table, either for one employee or, when "show all" is
' checked, for every employee whose name contains the filter text. refreshList builds the query
' from the checkbox and filter state and binds the result to the grid. The add, edit, delete and
' log actions read the current grid row through the fixed column indexes, then open a dialog or
' update the table, and refreshList runs again afterwards. The public targetID and targetName
' fields are read at load time and are overwritten when add or edit picks a row, so later
' single-employee views follow the last row acted on.
Imports System.ComponentModel
Imports System.Globalization
Imports fn

Public Class punish
    Public targetID As String = "", targetName As String = ""
    Dim sysName As String = "PUNISH"
    Dim applicationName As String = "Punish"
    ''' <summary>
    ''' These indexes match the column order of the SELECT list in refreshList, so reordering the
    ''' query means renumbering them.
    ''' </summary>
    Dim colName As Integer = 0, colDate As Integer = 1, colSubject As Integer = 2, colRemark As Integer = 3, colId As Integer = 4, colIdEmp As Integer = 5

    Private Sub MyBase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Resources are applied only for Thai; any other language keeps the designer defaults.
        If currentLanguage = "th" Then
            Dim resources As ComponentResourceManager = New ComponentResourceManager(Me.GetType())
            ' Loop over controls on form
            For Each ctl As Control In Controls
                resources.ApplyResources(ctl, ctl.Name, New System.Globalization.CultureInfo(currentLanguage))
            Next
            ' Loop over toolstrip items.
            For Each ctl As ToolStripLabel In ToolStrip1.Items.OfType(Of ToolStripLabel)()
                resources.ApplyResources(ctl, ctl.Name, New System.Globalization.CultureInfo(currentLanguage))
            Next
        End If

        ' Prefilling the filter with the target name means a "show all" query starts narrowed to
        ' that employee's name.
        tFilter.Text = targetName
        refreshList()
        KeyPreview = True
    End Sub

    Private Sub cbShowAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbShowAll.CheckedChanged
        ' The handle check skips changes raised before the form exists, so the query is not run
        ' during construction.
        If IsHandleCreated Then
            lFilter.Visible = cbShowAll.Checked
            tFilter.Visible = cbShowAll.Checked
            tsbFilter.Visible = cbShowAll.Checked
            If cbShowAll.Checked = True Then
                ' An empty filter makes the LIKE pattern '%%', which matches every name.
                tFilter.Text = ""
            Else
                tFilter.Text = targetName
            End If
            refreshList()
        End If
    End Sub

    Public Sub refreshList()
        ' Because cShowAll is always True, the second Case is simply the checked branch of this
        ' two-way Select.
        Dim cShowAll As Boolean = True
        mSql = "SELECT name_emp, punish_date, subject, remark, id, id_emp"
        mSql += " FROM c_punish"
        Select Case cbShowAll.Checked
            Case False
                ' Single-employee mode shows only rows with the 'มีผล' status, so cancelled
                ' records are hidden; show-all mode applies no status filter. Doubling quotes
                ' keeps input inside the SQL literal, e.g. O'Neil becomes O''Neil.
                mSql += " WHERE id_emp='" & Replace(targetID, "'", "''") & "' AND status='มีผล'"
            Case cShowAll
                mSql += " WHERE name_emp LIKE '%" & Replace(tFilter.Text, "'", "''") & "%'"
        End Select
        mSql += " ORDER BY name_emp, punish_date"
        Dim dt As DataTable = dbSELECT(mSql)
        ' With no rows, the grid is unbound instead of showing an empty table.
        If dt.Rows.Count <> 0 Then
            DataGridView1.DataSource = dt
        Else
            DataGridView1.DataSource = Nothing
        End If
    End Sub

    ''' <summary>
    ''' This runs for each formatted cell, and every call recolours all rows and reapplies the
    ''' headers. Rows belonging to the current targetID are shown in green.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        For Each row As DataGridViewRow In DataGridView1.Rows
            If targetID = CStr(row.Cells("id_emp").Value) Then
                row.DefaultCellStyle.ForeColor = Color.Green
            Else
                row.DefaultCellStyle.ForeColor = Color.Black
            End If
        Next
        DataGridView1.ColumnHeadersVisible = True
        DataGridView1.Columns(colName).HeaderText = lg("Name", "พนักงาน")
        DataGridView1.Columns(colName).Width = 150
        DataGridView1.Columns(colDate).HeaderText = lg("Date", "มีผลงวดที่")
        DataGridView1.Columns(colDate).Width = 80
        DataGridView1.Columns(colDate).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' Only year and month are shown, matching the period-style header.
        DataGridView1.Columns(colDate).DefaultCellStyle.Format = "yyyy-MM"
        DataGridView1.Columns(colSubject).HeaderText = lg("Subject", "ความผิด")
        DataGridView1.Columns(colSubject).Width = 150
        DataGridView1.Columns(colRemark).HeaderText = lg("Remark", "หมายเหตุ")
        DataGridView1.Columns(colRemark).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        DataGridView1.Columns(colId).Visible = False
        DataGridView1.Columns(colIdEmp).Visible = False
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marking the key handled stops the grid from moving down a row, so Enter opens the
            ' editor on the row the user was on, like a double-click.
            e.Handled = True
            tsbEdit_Click(sender, e)
        End If
    End Sub

    Private Sub tsbExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbExcel.Click
        ExportToCSV(DataGridView1, "myData.csv")
    End Sub

    Private Sub tsbAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAdd.Click
        Dim punishID As String = ""
        ' When rows exist, the new record is prefilled from the selected row's employee. With an
        ' empty grid, punishID stays empty and the current target fields are passed through.
        If DataGridView1.RowCount <> 0 Then
            DataGridView1.Focus()
            punishID = DataGridView1.Item(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString
            targetID = DataGridView1.Item(colIdEmp, DataGridView1.CurrentCell.RowIndex).Value.ToString
            targetName = DataGridView1.Item(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString
        End If
        With New punish_detail
            .actionMode = "ADD"
            .targetID = punishID
            .targetIdEmp = targetID
            .targetName = targetName
            .StartPosition = FormStartPosition.CenterScreen
            .ShowDialog()
        End With
        ' Refreshing after the modal dialog closes picks up whatever it saved.
        refreshList()
    End Sub

    Private Sub tsbEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridView1.MouseDoubleClick, tsbEdit.Click
        Dim punishID As String
        If DataGridView1.RowCount = 0 Then Exit Sub
        DataGridView1.Focus()
        punishID = DataGridView1.Item(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString
        targetID = DataGridView1.Item(colIdEmp, DataGridView1.CurrentCell.RowIndex).Value.ToString
        targetName = DataGridView1.Item(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString

        With New punish_detail
            .actionMode = "EDIT"
            .targetID = punishID
            .targetIdEmp = targetID
            .targetName = targetName
            .StartPosition = FormStartPosition.CenterScreen
            .ShowDialog()
        End With
        refreshList()
    End Sub

    Private Sub tsbLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbLog.Click
        ' Locals shadow the form fields, so viewing history leaves the form's target unchanged.
        Dim targetID As String, targetName As String
        If DataGridView1.RowCount = 0 Then Exit Sub
        DataGridView1.Focus()
        targetID = DataGridView1.Item(colIdEmp, DataGridView1.CurrentCell.RowIndex).Value.ToString
        targetName = DataGridView1.Item(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString
        With New Gen_History
            .fromHistLogTable = "HistLog"
            .targetName = targetName
            .targetID = targetID
            .targetModule = c_main.Name
            .StartPosition = FormStartPosition.CenterScreen
            .ShowDialog()
        End With
    End Sub

    Private Sub tsbFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFilter.Click
        refreshList()
    End Sub

    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click
        ' The local targetName shadows the field, so deleting does not change the form's target.
        Dim punishID As String, punishType As String, targetName As String

        If DataGridView1.RowCount = 0 Then
            Exit Sub
        End If
        DataGridView1.Focus()
        punishID = DataGridView1.Item(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString
        punishType = DataGridView1.Item(colSubject, DataGridView1.CurrentCell.RowIndex).Value.ToString
        targetName = DataGridView1.Item(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString
        If MsgBox("ยกเลิกรายการ [ " & punishType & " ]?", MsgBoxStyle.YesNo, "") = MsgBoxResult.Yes Then
            ' This is a soft delete: setting the status to 'ยกเลิก' drops the row from the
            ' single-employee view but keeps it in show-all.
            dbSAVE("UPDATE c_punish SET status='ยกเลิก' WHERE id='" & Replace(punishID, "'", "''") & "'")
            ' The employee id is read from the current row before refreshList rebinds the grid.
            addLog(c_main.Name, DataGridView1.Item(colIdEmp, DataGridView1.CurrentCell.RowIndex).Value.ToString, "ยกเลิกข้อมูลการลงโทษ [ " & punishType & " ] ของพนักงาน [ " & targetName & " ] ( DELETE )")
            MsgBox(lg("Done", "เรียบร้อย"), vbOKOnly + vbInformation, "")
        End If
        ' The list is refreshed even when the user answers No.
        refreshList()
    End Sub

End Class
