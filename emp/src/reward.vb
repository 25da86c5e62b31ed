' Lists reward records from the c_reward table in a grid, either for one employee (the id in
' targetID) or for all employees whose name contains the filter text. Load applies Thai resources
' when needed, puts targetName in the filter box and runs refreshList. Toolbar buttons, Enter and
' double-click open a reward_detail dialog in ADD or EDIT mode, open a Gen_History dialog, delete
' a row after confirmation, or export the grid, and the list is queried again after each dialog
' closes. Add and Edit overwrite targetID and targetName with the selected row's employee, so
' later single-employee queries and the green highlighting follow that employee.
Imports System.Globalization
Imports fn
Public Class reward
    ''' <summary>
    ''' Employee id compared with id_emp, both to filter the query when show-all is off and to
    ''' colour matching rows green.
    ''' </summary>
    Public targetID As String = ""
    Public targetName As String = ""
    Dim sysName As String = "REWARD"
    Dim applicationName As String = "Reward"
    ''' <summary>
    ''' These indexes follow the order of the SELECT list in refreshList (name_emp is 0, id_emp is
    ''' 5), so reordering that list means updating them.
    ''' </summary>
    Dim colName As Integer = 0
    Dim colDate As Integer = 1
    Dim colType As Integer = 2
    Dim colSubject As Integer = 3
    Dim colId As Integer = 4
    Dim colIdEmp As Integer = 5
    Private Sub MyBase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Resources are reapplied only for "th"; otherwise the designer texts stay. Only top-level
        ' controls and ToolStrip labels are covered.
        If currentLanguage = "th" Then
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(Me.[GetType]())
            Dim ctrl As Control
            For Each ctrl In Me.Controls
                resources.ApplyResources(ctrl, ctrl.Name, New CultureInfo(currentLanguage))
            Next
            For Each x As ToolStripLabel In ToolStrip1.Items.OfType(Of ToolStripLabel)()
                resources.ApplyResources(x, x.Name, New CultureInfo(currentLanguage))
            Next
        End If
        tFilter.Text = targetName
        Call refreshList()
        Me.KeyPreview = True

    End Sub

    Private Sub cbShowAll_CheckedChanged(sender As Object, e As EventArgs) Handles cbShowAll.CheckedChanged
        ' Skips the handler until the form's window handle exists, so a change to the checkbox
        ' before the form is shown runs no query.
        If Not Me.IsHandleCreated Then
            Exit Sub
        End If
        lFilter.Visible = cbShowAll.Checked
        tFilter.Visible = cbShowAll.Checked
        tsbFilter.Visible = cbShowAll.Checked

        ' Checking show-all clears the filter so every employee is listed; unchecking puts
        ' targetName back, though the query then filters on targetID.
        If cbShowAll.Checked Then
            tFilter.Text = ""
        Else
            tFilter.Text = targetName
        End If

        Call refreshList()
    End Sub

    Public Sub refreshList()
        mSql = "SELECT name_emp, reward_date, types, subject, id, id_emp"
        mSql = mSql & " FROM " & "c_reward"
        ' Single quotes are doubled before concatenation, so O'Neil becomes 'O''Neil'. With
        ' show-all on, a filter of "som" gives LIKE '%som%', and an empty filter gives '%%', which
        ' matches every non-null name.
        If cbShowAll.Checked = False Then
            mSql = mSql & " WHERE id_emp='" & Replace(targetID, "'", "''") & "'"
        Else
            If cbShowAll.Checked Then
                mSql = mSql & " WHERE name_emp LIKE '%" & Replace(tFilter.Text, "'", "''") & "%'"
            End If
        End If

        mSql = mSql & " ORDER BY name_emp, reward_date"

        Dim tmpDT As DataTable = dbSELECT(mSql)
        ' With no rows the DataSource is cleared, so the grid has no columns and no cells to
        ' format.
        If tmpDT.Rows.Count <> 0 Then
            DataGridView1.DataSource = tmpDT
        Else
            DataGridView1.DataSource = Nothing
        End If

    End Sub

    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        ' Each formatting event recolours every row and reapplies the headers, widths and date
        ' format by column position.
        For Each eachRow As DataGridViewRow In DataGridView1.Rows
            If targetID = CStr(eachRow.Cells("id_emp").Value) Then
                eachRow.DefaultCellStyle.ForeColor = Color.Green
            Else
                eachRow.DefaultCellStyle.ForeColor = Color.Black
            End If
        Next

        DataGridView1.ColumnHeadersVisible = True

        DataGridView1.Columns(colName).HeaderText = lg("Name", "พนักงาน")
        DataGridView1.Columns(colName).Width = 150

        DataGridView1.Columns(colDate).HeaderText = lg("Date", "ได้รับเมื่อ")
        DataGridView1.Columns(colDate).Width = 90
        DataGridView1.Columns(colDate).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colDate).DefaultCellStyle.Format = "dd MMM yyyy"

        DataGridView1.Columns(colType).HeaderText = lg("Type", "ประเภท")
        DataGridView1.Columns(colType).Width = 150

        DataGridView1.Columns(colSubject).HeaderText = lg("Reward", "รางวัล")
        DataGridView1.Columns(colSubject).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        ' The id columns are hidden but still read by the toolbar handlers to get the reward id
        ' and the employee id.
        DataGridView1.Columns(colId).Visible = False
        DataGridView1.Columns(colIdEmp).Visible = False


    End Sub

    Private Sub DataGridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marking the key handled stops the grid's own Enter behaviour, so the current row
            ' stays selected for the edit dialog.
            e.Handled = True
            tsbEdit_Click(sender, e)
        End If
    End Sub

    Private Sub tsbExcel_Click(sender As Object, e As EventArgs) Handles tsbExcel.Click
        Call ExportToCSV(DataGridView1, "myData.csv")
    End Sub

    Private Sub tsbAdd_Click(sender As Object, e As EventArgs) Handles tsbAdd.Click
        ' This local shadows the field: it holds the reward id (colId), while Me.targetID receives
        ' the employee id. With an empty grid, ADD gets a blank reward id and the existing field
        ' values.
        Dim targetID As String = ""
        If DataGridView1.RowCount <> 0 Then
            DataGridView1.Focus()
            targetID = DataGridView1(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString
            Me.targetID = DataGridView1(colIdEmp, DataGridView1.CurrentCell.RowIndex).Value.ToString
            Me.targetName = DataGridView1(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString
        End If

        Dim FormToOpen As New reward_detail
        FormToOpen.actionMode = "ADD"
        FormToOpen.targetID = targetID
        FormToOpen.targetIdEmp = Me.targetID
        FormToOpen.targetName = Me.targetName
        FormToOpen.StartPosition = FormStartPosition.CenterScreen
        FormToOpen.ShowDialog()
        ' ShowDialog blocks until the dialog closes, so the refresh shows whatever it saved.
        Call refreshList()
    End Sub

    ''' <summary>
    ''' Also bound to double-click on the grid, and it acts on the current cell's row.
    ''' </summary>
    Private Sub tsbEdit_Click(sender As Object, e As EventArgs) Handles tsbEdit.Click, DataGridView1.MouseDoubleClick
        If DataGridView1.RowCount = 0 Then
            Exit Sub
        End If
        DataGridView1.Focus()
        Dim targetID As String = ""
        targetID = DataGridView1(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Me.targetID = DataGridView1(colIdEmp, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Me.targetName = DataGridView1(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString


        Dim FormToOpen As New reward_detail
        FormToOpen.actionMode = "EDIT"
        FormToOpen.targetID = targetID
        FormToOpen.targetIdEmp = Me.targetID
        FormToOpen.targetName = Me.targetName
        FormToOpen.StartPosition = FormStartPosition.CenterScreen
        FormToOpen.ShowDialog()
        Call refreshList()

    End Sub

    Private Sub tsbLog_Click(sender As Object, e As EventArgs) Handles tsbLog.Click
        If DataGridView1.RowCount = 0 Then
            Exit Sub
        End If
        DataGridView1.Focus()
        ' The history dialog gets the employee id, not the reward id. The fields are left
        ' unchanged and no refresh follows.
        Dim targetID As String = DataGridView1(colIdEmp, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim targetName As String = DataGridView1(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString

        Dim FormToOpen As New Gen_History
        FormToOpen.fromHistLogTable = "HistLog"

        FormToOpen.targetName = targetName
        FormToOpen.targetID = targetID
        FormToOpen.targetModule = My.Forms.c_main.Name
        FormToOpen.StartPosition = FormStartPosition.CenterScreen
        FormToOpen.ShowDialog()
    End Sub
    Private Sub tsbFilter_Click(sender As Object, e As EventArgs) Handles tsbFilter.Click
        Call refreshList()
    End Sub
    Private Sub tsbDelete_Click(sender As Object, e As EventArgs) Handles tsbDelete.Click
        If DataGridView1.RowCount = 0 Then
            Exit Sub
        End If
        DataGridView1.Focus()
        Dim targetID As String = DataGridView1(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim subject As String = DataGridView1(colSubject, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim name As String = DataGridView1(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim empID As String = DataGridView1(colIdEmp, DataGridView1.CurrentCell.RowIndex).Value.ToString
        ' The row is deleted by reward id, and the log entry is keyed by the employee id with the
        ' subject and name. The list is refreshed whichever answer is given.
        If MsgBox("ยกเลิกรายการ [ " & subject & " ]?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            dbSAVE("DELETE FROM c_reward WHERE id='" & Replace(targetID, "'", "''") & "'")
            addLog(My.Forms.c_main.Name, empID, "ลบข้อมูลผลงานดีเด่น [ " & subject & " ] ของพนักงาน [ " & name & " ] ( DELETE )")
            MsgBox(lg("Done", "เรียบร้อย"), MsgBoxStyle.Information)
        End If
        Call refreshList()
    End Sub

End Class
