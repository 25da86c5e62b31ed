' Lists promotion records from the c_promote table in a grid and opens add, edit, history and
' delete actions on the selected row. refreshList builds the query from the show-all checkbox.
' When it is unchecked, the grid shows only the employee in targetID. When it is checked, it shows
' rows whose name contains the filter text. The add and edit handlers copy the selected row's
' employee id and name into the targetID and targetName fields before opening promote_detail, then
' refresh, so the list follows the last employee touched. Grid columns are addressed by index
' fields that rely on the query's column order.
Imports fn.drarobex

Public Class promote

    ''' <summary>
    ''' targetID and targetName are set before the form loads and are overwritten by the add and
    ''' edit handlers; targetID also decides which rows are painted green.
    ''' </summary>
    Public targetID As String = ""
    Public targetName As String = ""
    Dim sysName As String = "PROMOTE"
    Private applicationName As String = "Promote"
    ''' <summary>
    ''' These indexes match the column order of the SELECT in refreshList, from name_emp at 0 to
    ''' id_emp at 7, so reordering the query means updating them.
    ''' </summary>
    Dim colName As Integer = 0
    Dim colPosOld As Integer = 1
    Dim colPosNew As Integer = 2
    Dim colEffect As Integer = 3
    Dim colReason As Integer = 4
    Dim colRemark As Integer = 5
    Dim colId As Integer = 6
    Dim colIdEmp As Integer = 7

    Private Sub MyBase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Thai resources are re-applied only to the form's direct child controls and the toolbar's
        ' labels.
        If currentLanguage = "th" Then
            Dim resources As New System.ComponentModel.ComponentResourceManager(Me.GetType())
            For Each ctrl As Control In Me.Controls
                resources.ApplyResources(ctrl, ctrl.Name, New Globalization.CultureInfo(currentLanguage))
            Next
            For Each label As ToolStripLabel In ToolStrip1.Items.OfType(Of ToolStripLabel)()
                resources.ApplyResources(label, label.Name, New Globalization.CultureInfo(currentLanguage))
            Next
        End If
        tFilter.Text = targetName
        refreshList()
        Me.KeyPreview = True
    End Sub
    Private Sub cbShowAll_CheckedChanged(sender As Object, e As EventArgs) Handles cbShowAll.CheckedChanged
        ' Skips the handler when the checkbox changes before the form's window exists, so no query
        ' runs during initialization.
        If Not Me.IsHandleCreated Then
            Exit Sub
        End If
        lFilter.Visible = cbShowAll.Checked
        tFilter.Visible = cbShowAll.Checked
        tsbFilter.Visible = cbShowAll.Checked
        ' Clearing the text turns the filter into LIKE '%%', which matches every non-null name;
        ' unchecking puts the employee name back and returns to the id filter.
        If cbShowAll.Checked Then
            tFilter.Text = ""
        Else
            tFilter.Text = targetName
        End If
        refreshList()
    End Sub
    Public Sub refreshList()
        Dim showAll As Boolean = True
        Dim dt As DataTable

        mSql = "SELECT name_emp, position_old, position_new, date_effect, reason, remark, id, id_emp"
        mSql &= " FROM c_promote"

        ' Each Case is compared with the checkbox value: Not showAll is False, so unchecked
        ' filters by exact employee id and checked filters by name substring. Single quotes are
        ' doubled before embedding, so O'Neil becomes LIKE '%O''Neil%'.
        Select Case cbShowAll.Checked
            Case Not showAll
                mSql &= " WHERE id_emp='" & Replace(targetID, "'", "''") & "'"
            Case showAll
                mSql &= " WHERE name_emp LIKE '%" & Replace(tFilter.Text, "'", "''") & "%'"
        End Select

        mSql &= " ORDER BY name_emp, date_effect"
        dt = dbSELECT(mSql)
        ' With no rows the grid is unbound, so the toolbar handlers see RowCount 0 and exit early.
        If dt.Rows.Count <> 0 Then
            DataGridView1.DataSource = dt
        Else
            DataGridView1.DataSource = Nothing
        End If
    End Sub

    Private Sub DataGridView1_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        ' Runs for each formatted cell and recolors every row, painting the targetID employee's
        ' rows green and all others black; headers and widths are then reapplied by column index.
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

        DataGridView1.Columns(colPosOld).HeaderText = lg("Position Old", "ตำแหน่งเดิม")
        DataGridView1.Columns(colPosOld).Width = 120

        DataGridView1.Columns(colPosNew).HeaderText = lg("Position New", "ตำแหน่งใหม่")
        DataGridView1.Columns(colPosNew).Width = 120

        DataGridView1.Columns(colEffect).HeaderText = lg("Effect Date", "มีผลงวดที่")
        DataGridView1.Columns(colEffect).Width = 80
        DataGridView1.Columns(colEffect).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' Effect date cells show only year and month.
        DataGridView1.Columns(colEffect).DefaultCellStyle.Format = "yyyy-MM"

        DataGridView1.Columns(colReason).HeaderText = lg("Reason", "เหตุผล")
        DataGridView1.Columns(colReason).Width = 150

        DataGridView1.Columns(colRemark).HeaderText = lg("Remark", "หมายเหตุ")
        DataGridView1.Columns(colRemark).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        ' The record id and employee id stay hidden but are read by the toolbar handlers.
        DataGridView1.Columns(colId).Visible = False
        DataGridView1.Columns(colIdEmp).Visible = False
    End Sub

    Private Sub DataGridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyDown
        ' Enter opens the edit form for the current row; marking the key handled keeps the grid
        ' from also acting on it.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tsbEdit_Click(sender, e)
        End If
    End Sub

    Private Sub tsbExcel_Click(sender As Object, e As EventArgs) Handles tsbExcel.Click
        ExportToCSV(DataGridView1, "myData.csv")
    End Sub

    Private Sub tsbAdd_Click(sender As Object, e As EventArgs) Handles tsbAdd.Click
        ' The local targetID holds the promotion record id, while Me.targetID is the employee
        ' field. With rows present, both are filled from the selected row. With none, an empty
        ' record id and the previous employee fields are passed.
        Dim targetID As String = ""

        If DataGridView1.RowCount <> 0 Then
            DataGridView1.Focus()
            targetID = DataGridView1.Item(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString
            Me.targetID = DataGridView1.Item(colIdEmp, DataGridView1.CurrentCell.RowIndex).Value.ToString
            targetName = DataGridView1.Item(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString
        End If

        Dim f = New promote_detail
        f.actionMode = "ADD"
        f.targetID = targetID
        f.targetIdEmp = Me.targetID
        f.targetName = targetName
        f.StartPosition = FormStartPosition.CenterScreen
        f.ShowDialog()
        ' After the dialog closes the list reloads; when unchecked, it shows the employee just
        ' copied into Me.targetID.
        refreshList()
    End Sub

    ''' <summary>
    ''' Also handles double-clicks anywhere on the grid, and the Enter key routes here too.
    ''' </summary>
    Private Sub tsbEdit_Click(sender As Object, e As EventArgs) Handles tsbEdit.Click, DataGridView1.MouseDoubleClick
        If DataGridView1.RowCount = 0 Then
            Exit Sub
        End If
        DataGridView1.Focus()

        Dim targetID As String = DataGridView1.Item(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Me.targetID = DataGridView1.Item(colIdEmp, DataGridView1.CurrentCell.RowIndex).Value.ToString
        targetName = DataGridView1.Item(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString

        Dim f = New promote_detail
        f.actionMode = "EDIT"
        f.targetID = targetID
        f.targetIdEmp = Me.targetID
        f.targetName = targetName
        f.StartPosition = FormStartPosition.CenterScreen
        f.ShowDialog()
        refreshList()
    End Sub

    Private Sub tsbLog_Click(sender As Object, e As EventArgs) Handles tsbLog.Click
        If DataGridView1.RowCount = 0 Then
            Exit Sub
        End If
        DataGridView1.Focus()

        ' Locals shadow the fields here, so opening the history leaves targetID and targetName
        ' unchanged; the history is looked up by employee id.
        Dim targetID As String = DataGridView1.Item(colIdEmp, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim targetName As String = DataGridView1.Item(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString

        Dim f = New Gen_History
        f.fromHistLogTable = "HistLog"
        f.targetName = targetName
        f.targetID = targetID
        f.targetModule = c_main.Name
        f.StartPosition = FormStartPosition.CenterScreen
        f.ShowDialog()
    End Sub

    Private Sub tsbFilter_Click(sender As Object, e As EventArgs) Handles tsbFilter.Click
        refreshList()
    End Sub

    Private Sub tsbDelete_Click(sender As Object, e As EventArgs) Handles tsbDelete.Click
        Dim targetID As String
        Dim targetName As String
        Dim targetReason As String

        If DataGridView1.RowCount = 0 Then
            Exit Sub
        End If
        DataGridView1.Focus()

        targetID = DataGridView1.Item(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString
        targetReason = DataGridView1.Item(colReason, DataGridView1.CurrentCell.RowIndex).Value.ToString
        targetName = DataGridView1.Item(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString

        If MsgBox("ยกเลิกรายการ [ " & targetReason & " ]?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' The log line below reads the grid's current row after the delete but before
            ' refreshList, so that row is still bound and readable.
            dbSAVE("DELETE FROM c_promote WHERE id='" & Replace(targetID, "'", "''") & "'")
            ' The delete uses the record id, but the log entry is keyed by the row's
            ' employee id.
            addLog(c_main.Name, DataGridView1.Item(colIdEmp, DataGridView1.CurrentCell.RowIndex).Value.ToString, "ลบข้อมูลการปรับตำแหน่งและเงินเดือน [ " & targetReason & " ] ของพนักงาน [ " & targetName & " ] ( DELETE )")
            MsgBox(lg("Done", "เรียบร้อย"), MsgBoxStyle.Information)
        End If
        ' The list reloads whether or not the delete was confirmed.
        refreshList()

    End Sub

End Class
