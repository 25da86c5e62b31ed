' Lists health records from the c_health table, either for one employee (targetID) or, when the
' show-all box is ticked, for every employee whose name contains the filter text. refreshList
' builds the SQL, runs it through drarobex.dbSELECT and binds the result to the grid. Loading, the
' checkbox, the filter button and the add, edit and delete actions each end by calling it again.
' Add and edit open health_detail modally with the selected row's record id, employee id and name.
' Delete removes a row by its id and writes a history log entry under the row's employee.
Imports System.ComponentModel
Imports fn

Public Class health
    '---system variable
    Public targetID As String = ""
    Public targetName As String = ""
    Dim sysName As String = "PERSONEL"
    Dim applicationName As String = "Personel"
    '---module variable
    Dim colName As Int32 = 0
    Dim colFrom As Int32 = 1
    Dim colTo As Int32 = 2
    Dim colSubject As Int32 = 3
    Dim colLocation As Int32 = 4
    Dim colRemark As Int32 = 5
    Dim colIdEmp As Int32 = 6
    Dim colIdRecord As Int32 = 7

    Private Sub MyBase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' language setting
        If drarobex.currentLanguage = "th" Then
            Dim resources As ComponentResourceManager = New ComponentResourceManager(Me.GetType())
            For Each ctl As Control In Controls
                resources.ApplyResources(ctl, ctl.Name, New Globalization.CultureInfo(drarobex.currentLanguage))
            Next
            For Each tsl As ToolStripLabel In ToolStrip1.Items.OfType(Of ToolStripLabel)
                resources.ApplyResources(tsl, tsl.Name, New Globalization.CultureInfo(drarobex.currentLanguage))
            Next
        End If
        tFilter.Text = targetName
        refreshList()
        Me.KeyPreview = True
    End Sub
    Private Sub cbShowAll_CheckedChanged(sender As Object, e As EventArgs) Handles cbShowAll.CheckedChanged
        ' Skips the handler while the form has no window handle, such as when Checked is set
        ' during initialization, so the first query comes from Load.
        If Not Me.IsHandleCreated Then Return
        lFilter.Visible = cbShowAll.Checked
        tFilter.Visible = cbShowAll.Checked
        tsbFilter.Visible = cbShowAll.Checked
        ' Ticking clears the filter so every record is listed; unticking puts targetName back in
        ' the box, though the query then filters by targetID instead.
        If cbShowAll.Checked Then
            tFilter.Text = ""
        Else
            tFilter.Text = targetName
        End If
        refreshList()
    End Sub
    Sub refreshList()
        drarobex.mSql = "SELECT name, datefrom, dateto, subject, location, remark, id_emp, id"
        drarobex.mSql += " FROM c_health "
        ' Single quotes are doubled in both branches so the value stays inside the SQL literal; a
        ' filter of O'Neil becomes LIKE '%O''Neil%'. An empty filter gives LIKE '%%', which
        ' matches every non-null name.
        Select Case cbShowAll.Checked
            Case False
                drarobex.mSql += " WHERE id_emp='" & Replace(targetID, "'", "''") & "'"
            Case True
                drarobex.mSql += " WHERE name LIKE '%" & Replace(tFilter.Text, "'", "''") & "%'"
        End Select
        drarobex.mSql += " ORDER BY name, datefrom"

        Dim myT As DataTable = drarobex.dbSELECT(drarobex.mSql)
        ' An empty result unbinds the grid instead of showing an empty table.
        If myT.Rows.Count <> 0 Then
            DataGridView1.DataSource = myT
        Else
            DataGridView1.DataSource = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Runs for every cell that is formatted, and each run recolours all rows and re-applies every
    ''' header, width and date format. Header text comes from drarobex.lg with an English and a Thai
    ''' string.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        For Each dgvRow As DataGridViewRow In DataGridView1.Rows
            If targetID = CStr(dgvRow.Cells("id_emp").Value) Then
                dgvRow.DefaultCellStyle.ForeColor = Color.Green
            Else
                dgvRow.DefaultCellStyle.ForeColor = Color.Black
            End If
        Next
        DataGridView1.ColumnHeadersVisible = True
        DataGridView1.Columns(colName).HeaderText = drarobex.lg("Name", "พนักงาน")
        DataGridView1.Columns(colName).Width = 150
        DataGridView1.Columns(colFrom).HeaderText = drarobex.lg("From", "จาก")
        DataGridView1.Columns(colFrom).Width = 90
        DataGridView1.Columns(colFrom).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colFrom).DefaultCellStyle.Format = "dd MMM yyyy"

        DataGridView1.Columns(colTo).HeaderText = drarobex.lg("To", "ถึง")
        DataGridView1.Columns(colTo).Width = 90
        DataGridView1.Columns(colTo).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colTo).DefaultCellStyle.Format = "dd MMM yyyy"

        DataGridView1.Columns(colSubject).HeaderText = drarobex.lg("Subject", "อาการ")
        DataGridView1.Columns(colSubject).Width = 150

        DataGridView1.Columns(colLocation).HeaderText = drarobex.lg("Location", "สถานพยาบาล")
        DataGridView1.Columns(colLocation).Width = 150

        DataGridView1.Columns(colRemark).HeaderText = drarobex.lg("Remark", "บุุหมายเหตุ")
        DataGridView1.Columns(colRemark).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        DataGridView1.Columns(colIdEmp).Visible = False
        DataGridView1.Columns(colIdRecord).Visible = False
    End Sub

    Private Sub DataGridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyDown
        ' Marking Enter as handled stops the grid from moving to the next row before the selected
        ' record opens for editing.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tsbEdit_Click(sender, e)
        End If
    End Sub

    Private Sub tsbExcel_Click(sender As Object, e As EventArgs) Handles tsbExcel.Click
        drarobex.ExportToCSV(DataGridView1, "myData.csv")
    End Sub

    Private Sub tsbAdd_Click(sender As Object, e As EventArgs) Handles tsbAdd.Click
        ' With an empty grid the three values stay empty, so the dialog opens without a
        ' preselected employee. Otherwise the selected row's ids and name are passed on. The local
        ' targetName hides the form field of the same name.
        Dim curRecordID As String = ""
        Dim targetIdEmp As String = ""
        Dim targetName As String = ""
        If DataGridView1.RowCount <> 0 Then
            DataGridView1.Focus()
            curRecordID = DataGridView1.Item(colIdRecord, DataGridView1.CurrentCell.RowIndex).Value.ToString
            targetIdEmp = DataGridView1.Item(colIdEmp, DataGridView1.CurrentCell.RowIndex).Value.ToString
            targetName = DataGridView1.Item(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString
        End If

        Dim dlg As New health_detail
        dlg.actionMode = "ADD"
        dlg.targetID = curRecordID
        dlg.targetIdEmp = targetIdEmp
        dlg.targetName = targetName

        dlg.StartPosition = FormStartPosition.CenterScreen
        dlg.ShowDialog()

        ' ShowDialog blocks, so the list reloads only after the dialog closes and picks up
        ' anything it saved.
        refreshList()
    End Sub

    Private Sub tsbEdit_Click(sender As Object, e As EventArgs) Handles tsbEdit.Click, DataGridView1.MouseDoubleClick
        If DataGridView1.RowCount = 0 Then
            Exit Sub
        End If
        DataGridView1.Focus()
        Dim curRecordID As String = DataGridView1.Item(colIdRecord, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim targetIdEmp As String = DataGridView1.Item(colIdEmp, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim targetName As String = DataGridView1.Item(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString

        Dim dlg As New health_detail
        dlg.actionMode = "EDIT"
        dlg.targetID = curRecordID
        dlg.targetIdEmp = targetIdEmp
        dlg.targetName = targetName
        dlg.StartPosition = FormStartPosition.CenterScreen
        dlg.ShowDialog()

        refreshList()
    End Sub

    Private Sub tsbLog_Click(sender As Object, e As EventArgs) Handles tsbLog.Click
        If DataGridView1.RowCount = 0 Then
            Exit Sub
        End If
        DataGridView1.Focus()
        ' History is shown for the employee who owns the selected row, not for the individual
        ' health record.
        Dim targetIdEmp As String = DataGridView1.Item(colIdEmp, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim targetName As String = DataGridView1.Item(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString

        Dim dlg As New Gen_History
        dlg.fromHistLogTable = "HistLog"
        dlg.targetName = targetName
        dlg.targetID = targetIdEmp
        dlg.targetModule = c_main.Name

        dlg.StartPosition = FormStartPosition.CenterScreen
        dlg.ShowDialog()
    End Sub

    Private Sub tsbFilter_Click(sender As Object, e As EventArgs) Handles tsbFilter.Click
        refreshList()
    End Sub

    Private Sub tsbDelete_Click(sender As Object, e As EventArgs) Handles tsbDelete.Click
        If DataGridView1.RowCount = 0 Then
            Exit Sub
        End If
        DataGridView1.Focus()
        ' This local targetID holds the record id and hides the form field, which holds an
        ' employee id. The subject is used only to name the record in the prompt and the log text.
        Dim targetID As String = DataGridView1.Item(colIdRecord, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim msg As String = DataGridView1.Item(colSubject, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim targetIdEmp As String = DataGridView1.Item(colIdEmp, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim targetName As String = DataGridView1.Item(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString

        If MsgBox("ยกเลิกรายการ [ " & msg & " ]?", MsgBoxStyle.YesNo, "") = MsgBoxResult.Yes Then
            drarobex.dbSAVE("DELETE FROM c_health WHERE id='" & Replace(targetID, "'", "''") & "'")
            ' The log entry is filed under the employee who owns the deleted record.
            drarobex.addLog(c_main.Name, targetIdEmp, "ลบข้อมูลประวัติสุขภาพ [ " & msg & " ] ของพนักงาน [ " & targetName & " ] ( DELETE )")
            MsgBox(drarobex.lg("Done", "เรียบร้อย"), MsgBoxStyle.Information, "")
        End If
        ' The list reloads whether or not the deletion was confirmed.
        refreshList()
    End Sub
End Class
