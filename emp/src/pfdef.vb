' Shows the provident fund definitions from c_pfdef in a grid and lets the user add, edit, delete,
' export or view their history. Load may first apply Thai resources, then calls refreshList. The
' add, edit and delete handlers call refreshList again after their dialog or change, so the grid
' follows the table. The col* index fields must match the column order of refreshList's SELECT,
' because CellFormatting and every toolbar handler address cells by those positions. Add, edit and
' delete take the id and name from the current row and either pass them to pfdef_detail or use
' them in SQL.
Imports fn

Public Class pfdef

    Private sysName As String = "PF"
    Private applicationName As String = "Provident Fund"

    ''' <summary>
    ''' These positions follow the SELECT list in refreshList. Reordering that query without
    ''' updating them would mislabel headers and make colId read another column's value.
    ''' </summary>
    Private colName As Integer = 0
    Private colNameEn As Integer = 1
    Private colNameBr As Integer = 2
    Private colCode As Integer = 3
    Private colDeductCorp As Integer = 4
    Private colDeductEmp As Integer = 5
    Private colId As Integer = 6

    Private Sub MyBase_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Resources are reapplied only for Thai; any other language keeps the designer text. Each
        ' control gets the resources keyed by its own Name.
        If drarobex.currentLanguage = "th" Then
            Dim resourcesObj As New System.ComponentModel.ComponentResourceManager(Me.GetType)

            For Each ctl As Control In Me.Controls
                resourcesObj.ApplyResources(ctl, ctl.Name, New System.Globalization.CultureInfo(drarobex.currentLanguage))
            Next

            ' ToolStrip items are not in Me.Controls, so labels need this separate pass. Other
            ' item types such as buttons are left as they are.
            For Each item As ToolStripLabel In ToolStrip1.Items.OfType(Of ToolStripLabel)()
                resourcesObj.ApplyResources(item, item.Name, New System.Globalization.CultureInfo(drarobex.currentLanguage))
            Next

        End If

        refreshList()
        ' KeyPreview lets the form receive key events before the focused control does.
        KeyPreview = True

    End Sub

    Public Sub refreshList()

        drarobex.mSql = "SELECT name, name_en, name_brief, code, deduct_corp, deduct_emp, id"
        drarobex.mSql &= " FROM c_pfdef "
        drarobex.mSql &= " ORDER BY name"

        Dim dt = drarobex.dbSELECT(drarobex.mSql)
        ' An empty result clears the DataSource instead of binding an empty table, so the grid has
        ' no rows and the handlers' RowCount = 0 guards exit early.
        If dt.Rows.Count <> 0 Then
            DataGridView1.DataSource = dt
        Else
            DataGridView1.DataSource = Nothing
        End If

    End Sub

    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting

        ' Every row is recoloured on each formatting event. A row whose employee rate is exactly
        ' zero turns green: deduct_emp 0.00 gives green, 3.00 gives black.
        For Each xRow As DataGridViewRow In DataGridView1.Rows

            If 0.0 = CDbl(xRow.Cells("deduct_emp").Value) Then
                xRow.DefaultCellStyle.ForeColor = Color.Green
            Else
                xRow.DefaultCellStyle.ForeColor = Color.Black
            End If

        Next

        ' Headers, widths and formats are set again on every event, so they stay in place after
        ' refreshList binds a new table.
        DataGridView1.ColumnHeadersVisible = True

        DataGridView1.Columns(colName).HeaderText = drarobex.lg("Name", "ชื่อกองทุน")
        DataGridView1.Columns(colName).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        DataGridView1.Columns(colNameEn).HeaderText = drarobex.lg("Name En", "ชื่อกองทุน (อังกฤษ)")
        DataGridView1.Columns(colNameEn).Width = 150

        DataGridView1.Columns(colNameBr).HeaderText = drarobex.lg("Brief", "ชื่อย่อ")
        DataGridView1.Columns(colNameBr).Width = 70

        DataGridView1.Columns(colCode).HeaderText = drarobex.lg("Code", "โค้ด")
        DataGridView1.Columns(colCode).Width = 70

        DataGridView1.Columns(colDeductCorp).HeaderText = drarobex.lg("Deduct% Corp", "หัก% บริษัท")
        DataGridView1.Columns(colDeductCorp).Width = 90
        DataGridView1.Columns(colDeductCorp).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colDeductCorp).DefaultCellStyle.Format = drarobex.myNumericFormat_00

        DataGridView1.Columns(colDeductEmp).HeaderText = drarobex.lg("Deduct% Emp", "หัก% พนักงาน")
        DataGridView1.Columns(colDeductEmp).Width = 100
        DataGridView1.Columns(colDeductEmp).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colDeductEmp).DefaultCellStyle.Format = drarobex.myNumericFormat_00

        ' The id column stays in the grid but hidden, because the handlers read it through colId.
        DataGridView1.Columns(colId).Visible = False

    End Sub

    Private Sub DataGridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyDown
        ' Enter opens the edit dialog for the current row. Setting Handled stops the grid's
        ' default move to the next row.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tsbEdit_Click(sender, e)
        End If
    End Sub

    Private Sub tsbExcel_Click(sender As Object, e As EventArgs) Handles tsbExcel.Click
        drarobex.ExportToCSV(DataGridView1, "myData.csv")
    End Sub

    Private Sub tsbAdd_Click(sender As Object, e As EventArgs) Handles tsbAdd.Click

        Dim targetID As String = ""
        Dim targetName As String = ""

        ' Add also works on an empty grid. When rows exist it passes the current row's id and
        ' name; otherwise both stay empty strings.
        If DataGridView1.RowCount <> 0 Then
            DataGridView1.Focus()

            targetID = DataGridView1(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString()
            targetName = DataGridView1(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString()
        End If

        Dim f As New pfdef_detail
        f.actionMode = "ADD"
        f.targetID = targetID
        f.targetName = targetName

        f.StartPosition = FormStartPosition.CenterScreen
        ' ShowDialog blocks, so refreshList runs only after the detail form closes.
        f.ShowDialog()

        refreshList()

    End Sub

    ''' <summary>
    ''' This handler also runs on a double-click anywhere in the grid. An empty grid exits at once,
    ''' because there is no current row to read.
    ''' </summary>
    Private Sub tsbEdit_Click(sender As Object, e As EventArgs) Handles tsbEdit.Click, DataGridView1.MouseDoubleClick

        If DataGridView1.RowCount = 0 Then Exit Sub

        DataGridView1.Focus()
        Dim targetID As String = DataGridView1(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString()
        Dim targetName As String = DataGridView1(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString()

        Dim f As New pfdef_detail
        f.actionMode = "EDIT"
        f.targetID = targetID
        f.targetName = targetName

        f.StartPosition = FormStartPosition.CenterScreen
        f.ShowDialog()

        refreshList()

    End Sub

    Private Sub tsbLog_Click(sender As Object, e As EventArgs) Handles tsbLog.Click

        If DataGridView1.RowCount = 0 Then Exit Sub
        DataGridView1.Focus()

        Dim targetName As String = DataGridView1(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString()

        Dim f As New Gen_History
        f.fromHistLogTable = "HistLog"
        f.targetName = targetName
        ' History is looked up by the fixed "PF" key and the fund name rather than the row id. The
        ' list is not refreshed afterwards because nothing changes here.
        f.targetID = "PF"
        f.targetModule = My.Forms.c_main.Name

        f.StartPosition = FormStartPosition.CenterScreen
        f.ShowDialog()

    End Sub

    Private Sub tsbDelete_Click(sender As Object, e As EventArgs) Handles tsbDelete.Click

        If DataGridView1.RowCount = 0 Then Exit Sub
        DataGridView1.Focus()

        Dim targetID As String = DataGridView1(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString()
        Dim targetName As String = DataGridView1(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString()

        ' Answering No skips the delete, but the method still falls through to refreshList.
        If MsgBox("ยกเลิกรายการ [ " & targetName & " ]?", MsgBoxStyle.YesNo, "") = MsgBoxResult.Yes Then

            ' A fund that any c_pf row references through id_pf cannot be deleted, and the message
            ' names the first referencing employee. Single quotes in the id are doubled so it
            ' stays one SQL literal.
            Dim dtX As DataTable = drarobex.dbSELECT("SELECT name FROM c_pf WHERE id_pf='" & targetID.Replace("'", "''") & "'")
            If dtX.Rows.Count <> 0 Then
                MsgBox("ยกเลิกไม่ได้! มีพนักงาน [ " & dtX.Rows(0)("name").ToString & " ] ยังอ้างอิงรายการนี้อยู่", MsgBoxStyle.Exclamation, "")
                Exit Sub
            End If

            drarobex.dbSAVE("DELETE FROM c_pfdef WHERE id='" & targetID.Replace("'", "''") & "'")
            ' The log entry is stored under the same "PF" key that tsbLog uses to query history.
            drarobex.addLog(My.Forms.c_main.Name, "PF", "ลบข้อมูลกองทุนสำรอง [ " & targetName & " ] ( DELETE )")
            MsgBox(drarobex.lg("Done", "เรียบร้อย"), MsgBoxStyle.Information, "")

        End If

        refreshList()

    End Sub

End Class
