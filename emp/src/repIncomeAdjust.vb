' Lists employee promotions and disciplinary demotions in one grid, filtered by name. On load,
' Thai resource text may be applied, the filter is seeded with targetName, and refreshList is
' called. refreshList queries both tables with the same output column order, combines them with
' mergeDt into dtRes, sorts them, and binds the grid. CellFormatting then styles the grid using
' the fixed column indexes. Enter, double-click or Edit opens the matching detail dialog for the
' current row, and Print passes dtRes to printdoc.
Imports fn

Public Class repIncomeAdjust
    ''' <summary>
    ''' targetName seeds the filter on load. tsbEdit_Click later overwrites both fields with the
    ''' selected row's employee id and name.
    ''' </summary>
    Public targetID As String = ""
    Public targetName As String = ""
    Dim sysName As String = "REPORT"
    Dim applicationName As String = "Report"
    'column index for datagridview----
    Dim colName As Integer = 0
    ''' <summary>
    ''' These indexes must match the column order of both SELECT lists in refreshList, since both
    ''' queries alias their columns to the same names.
    ''' </summary>
    Dim colEffectDate As Integer = 1
    Dim colCat As Integer = 2
    Dim colSubject As Integer = 3
    Dim colPositionOld As Integer = 4
    Dim colPositionNew As Integer = 5
    Dim colIncomeOld As Integer = 6
    Dim colIncomeNew As Integer = 7
    Dim colRemark As Integer = 8
    ''' <summary>
    ''' colId holds the record id in c_promote or c_punish, and colIdEmp holds the employee id. Both
    ''' are hidden but are read by tsbEdit_Click.
    ''' </summary>
    Dim colId As Integer = 9
    Dim colIdEmp As Integer = 10
    '----------------------------------
    Dim dtRes As New DataTable
    '--language---
    Private Sub MyBase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '--language--
        If currentLanguage = "th" Then
            ' Resources are applied only for Thai. Otherwise the designer text stays, and only
            ' direct child controls and ToolStrip labels are visited.
            Dim resources As New System.ComponentModel.ComponentResourceManager(Me.GetType)
            For Each ctl As Control In Me.Controls
                resources.ApplyResources(ctl, ctl.Name, New System.Globalization.CultureInfo(currentLanguage))
            Next
            For Each tool As ToolStripLabel In ToolStrip1.Items.OfType(Of ToolStripLabel)()
                resources.ApplyResources(tool, tool.Name, New System.Globalization.CultureInfo(currentLanguage))
            Next
        End If
        tFilter.Text = targetName
        '-----
        refreshList()
        Me.KeyPreview = True
    End Sub
    Sub refreshList()
        'ข้อมูลปรับเลื่อน
        mSql = "SELECT name_emp, date_effect, 'ปรับเลื่อน' AS cat, reason AS subject, position_old, position_new, income_old, income_new, remark, id, id_emp"
        mSql += " FROM c_promote"
        ' Quotes are doubled so the filter stays inside the SQL literal. An empty filter gives
        ' '%%', which matches every non-null name.
        mSql += " WHERE name_emp LIKE '%" & tFilter.Text.Replace("'", "''") & "%'"
        Dim dtPromote As DataTable = dbSELECT(mSql)
        'ข้อมูลวินัย
        mSql = "SELECT name_emp, punish_date AS date_effect, 'ลงโทษ' AS cat, subject, p_deposition_oldpositionname AS position_old, p_deposition_newpositionname AS position_new, p_deposition_oldincome As income_old, p_deposition_newincome As income_new, remark, id, id_emp"
        ' The punish columns are aliased onto the promote names so both tables share one schema
        ' for mergeDt.
        mSql += " FROM c_punish"
        mSql += " WHERE name_emp LIKE '%" & tFilter.Text.Replace("'", "''") & "%'"
        ' Only punishment rows with p_deposition = 1 are listed.
        mSql += " AND p_deposition = 1"

        Dim dtPunish As DataTable = dbSELECT(mSql)

        dtRes = mergeDt(dtPromote, dtPunish)
        ' ToTable makes dtRes itself sorted, so printing gets the same order as the grid. Rows are
        ' ordered by name, and rows with the same name are ordered by date_effect ascending.
        dtRes.DefaultView.Sort = "name_emp ASC, date_effect"
        dtRes = dtRes.DefaultView.ToTable

        ' When nothing matches, the grid is unbound rather than showing an empty table.
        If dtRes.Rows.Count <> 0 Then
            DataGridView1.DataSource = dtRes
        Else
            DataGridView1.DataSource = Nothing
        End If
    End Sub
    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        ' Every row is recoloured on each formatting event. Rows whose cat is the punishment
        ' literal are shown in red.
        For Each rows As DataGridViewRow In DataGridView1.Rows
            If "ลงโทษ" = CStr(rows.Cells("cat").Value) Then
                rows.DefaultCellStyle.ForeColor = Color.Red
            Else
                rows.DefaultCellStyle.ForeColor = Color.Black
            End If
        Next
        DataGridView1.ColumnHeadersVisible = True
        'name
        DataGridView1.Columns(colName).HeaderText = lg("Name", "พนักงาน")
        DataGridView1.Columns(colName).Width = 150
        'date effect
        DataGridView1.Columns(colEffectDate).HeaderText = lg("Date", "ได้รับเมื่อ")
        DataGridView1.Columns(colEffectDate).Width = 90
        DataGridView1.Columns(colEffectDate).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colEffectDate).DefaultCellStyle.Format = "dd MMM yyyy"
        'category
        DataGridView1.Columns(colCat).HeaderText = lg("Category", "ประเภท")
        DataGridView1.Columns(colCat).Width = 80
        DataGridView1.Columns(colCat).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        'subject
        DataGridView1.Columns(colSubject).HeaderText = lg("Subject", "เรื่อง")
        DataGridView1.Columns(colSubject).Width = 150
        'positionOld
        DataGridView1.Columns(colPositionOld).HeaderText = lg("Position Old", "ตำแหน่งเดิม")
        DataGridView1.Columns(colPositionOld).Width = 100
        'positionNew
        DataGridView1.Columns(colPositionNew).HeaderText = lg("Position New", "ตำแหน่งใหม่")
        DataGridView1.Columns(colPositionNew).Width = 100
        'incomeOld
        DataGridView1.Columns(colIncomeOld).HeaderText = lg("Income Old", "รายได้เดิม")
        DataGridView1.Columns(colIncomeOld).Width = 90
        DataGridView1.Columns(colIncomeOld).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colIncomeOld).DefaultCellStyle.Format = myNumericFormat
        'incomeNew
        DataGridView1.Columns(colIncomeNew).HeaderText = lg("Income New", "รายได้ใหม่")
        DataGridView1.Columns(colIncomeNew).Width = 90
        DataGridView1.Columns(colIncomeNew).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colIncomeNew).DefaultCellStyle.Format = myNumericFormat
        'remark
        DataGridView1.Columns(colRemark).HeaderText = lg("Remark", "หมายเหตุ")
        DataGridView1.Columns(colRemark).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        'cols id
        DataGridView1.Columns(colId).Visible = False
        DataGridView1.Columns(colIdEmp).Visible = False
    End Sub
    Private Sub DataGridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Handled stops the default Enter move to the next row, so CurrentCell stays on the
            ' row the user chose.
            e.Handled = True
            tsbEdit_Click(sender, e)
        End If
    End Sub
    Private Sub tsbExcel_Click(sender As Object, e As EventArgs) Handles tsbExcel.Click
        drarobex.ExportToCSV(DataGridView1, "myData.csv")
    End Sub
    Private Sub tsbFilter_Click(sender As Object, e As EventArgs) Handles tsbFilter.Click
        refreshList()
    End Sub
    Private Sub tsbEdit_Click(sender As Object, e As EventArgs) Handles tsbEdit.Click, DataGridView1.MouseDoubleClick
        ' With no rows there is no CurrentCell to read.
        If DataGridView1.RowCount = 0 Then
            Exit Sub
        End If

        DataGridView1.Focus()
        ' This local variable shadows the field and holds the record id, while Me.targetID
        ' receives the employee id. For example, a row with id 15 and id_emp 3 opens the dialog
        ' with targetID "15" and targetIdEmp "3".
        Dim targetID As String = DataGridView1.Item(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Me.targetID = DataGridView1.Item(colIdEmp, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Me.targetName = DataGridView1.Item(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim cat = DataGridView1.Item(colCat, DataGridView1.CurrentCell.RowIndex).Value.ToString

        ' cat is one of the literals set in the SQL. Any other value opens no dialog.
        If cat = "ปรับเลื่อน" Then
            Dim dtl As New promote_detail
            dtl.actionMode = "EDIT"
            dtl.targetID = targetID
            dtl.targetIdEmp = Me.targetID
            dtl.targetName = Me.targetName
            dtl.StartPosition = FormStartPosition.CenterScreen
            dtl.ShowDialog()
        End If
        If cat = "ลงโทษ" Then
            Dim dtl As New punish_detail
            dtl.actionMode = "EDIT"
            dtl.targetID = targetID
            dtl.targetIdEmp = Me.targetID
            dtl.targetName = Me.targetName
            dtl.StartPosition = FormStartPosition.CenterScreen
            dtl.ShowDialog()
        End If

    End Sub
    Private Sub tsbPrint_Click(sender As Object, e As EventArgs) Handles tsbPrint.Click
        Dim X As New printdoc
        X.reportFileName = "adjustIncome"
        ' One table is passed, the sorted dtRes, rather than the grid's columns or formatting.
        X.dtCnt = 1
        X.dt1 = dtRes
        X.ShowDialog()
    End Sub
End Class
