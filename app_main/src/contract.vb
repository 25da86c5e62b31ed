' Lists room rental contracts from the vc_room_contract view in a grid, filtered by guest and
' contract-name text and optionally limited to contracts not yet moved out, and lets the user add,
' open, delete, export or view the log of the selected contract. The add, edit, delete, filter and
' checkbox paths each end by calling refreshList with the fixed ordering suffix, which rebuilds
' the query in drarobex.mSql and rebinds the grid. The column index fields must follow the SELECT
' column order in refreshList, because the formatting and toolbar handlers address columns by
' those indexes. Deletion is refused when the contract row in c_room_contract has isdone_in = 1.
Imports fn

Public Class contract
    Public id_room As String = ""
    Dim sysName As String = "CONTRACT"
    Dim applicationName As String = "Contract"
    ''' <summary>
    ''' Holds only the ordering, so every refresh groups rows by room name and then by contract id.
    ''' </summary>
    Dim whereText As String = " ORDER BY name_room, id"
    ''' <summary>
    ''' Each index is the column's position in refreshList's SELECT, e.g. colId = 1 is id, the
    ''' second column; reordering the SELECT means updating these.
    ''' </summary>
    Dim colName As Integer = 0
    Dim colId As Integer = 1
    Dim colPrice As Integer = 2
    Dim colIn As Integer = 3
    Dim colWarrantee As Integer = 4
    Dim colDeposit As Integer = 5
    Dim colContract As Integer = 6
    Dim colGuest As Integer = 7
    Dim colOutPlan As Integer = 8
    Dim colIsDoneOut As Integer = 9
    Dim colIdRoom As Integer = 10

    Private Sub contract_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Resources are applied only when the current language is "th", and only to the form's
        ' direct child controls that Me.Controls holds.
        If drarobex.currentLanguage = "th" Then
            Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(Me.[GetType]())
            For Each c As Control In Me.Controls
                resources.ApplyResources(c, c.Name, New System.Globalization.CultureInfo(drarobex.currentLanguage))
            Next
        End If

        Call refreshList(whereText)

        ' Lets the form see key presses before the focused control, so MyBase_KeyDown gets Escape.
        Me.KeyPreview = True
    End Sub

    Sub refreshList(whereText As String)
        drarobex.mSql = "SELECT name_room, id, price, date_in_plan, warrantee, deposit, contract_name, guest_name, date_out_plan, isdone_out, id_room"
        drarobex.mSql = drarobex.mSql & " FROM vc_room_contract"
        ' Single quotes are doubled so text such as O'Neil becomes O''Neil inside the literal;
        ' empty filter text gives LIKE '%%', which matches every non-null value.
        drarobex.mSql = drarobex.mSql & " WHERE guest_name LIKE '%" & Replace(txtFiltGuest.Text, "'", "''") & "%'"
        drarobex.mSql = drarobex.mSql & " AND contract_name LIKE '%" & Replace(txtFiltContract.Text, "'", "''") & "%'"

        ' Active means isdone_out is still NULL, that is, no move-out recorded.
        If cbActive.Checked Then
            drarobex.mSql = drarobex.mSql & " AND isdone_out IS NULL"
        End If
        ' Appended after all AND clauses so the ORDER BY stays last in the statement.
        drarobex.mSql = drarobex.mSql & whereText
        Dim dt As DataTable = drarobex.dbSELECT(drarobex.mSql)
        ' An empty result unbinds the grid, so RowCount becomes 0 and the view, log and delete
        ' handlers exit early.
        If dt.Rows.Count <> 0 Then
            Me.DataGridView1.DataSource = dt
        Else
            Me.DataGridView1.DataSource = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Runs for each cell being formatted, and each call recolours every row (moved out black,
    ''' otherwise green) and resets all headers, widths and formats, passing an English and a Thai
    ''' label to drarobex.lg.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        For Each row As DataGridViewRow In DataGridView1.Rows
            ' Looks the column up by its name rather than by colIsDoneOut.
            If Not IsDBNull(row.Cells("isdone_out").Value) Then
                row.DefaultCellStyle.ForeColor = Color.Black
            Else
                row.DefaultCellStyle.ForeColor = Color.Green
            End If

        Next

        DataGridView1.ColumnHeadersVisible = True

        DataGridView1.Columns(colName).HeaderText = drarobex.lg("Name", "ชื่อห้อง")
        DataGridView1.Columns(colName).Width = 80
        DataGridView1.Columns(colName).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns(colId).HeaderText = drarobex.lg("ID", "เลขที่สัญญา")
        DataGridView1.Columns(colId).Width = 100
        DataGridView1.Columns(colId).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns(colPrice).HeaderText = drarobex.lg("Price", "ค่าเช่า")
        DataGridView1.Columns(colPrice).Width = 80
        DataGridView1.Columns(colPrice).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(colPrice).DefaultCellStyle.Format = drarobex.myNumericFormat

        DataGridView1.Columns(colIn).HeaderText = drarobex.lg("In", "จะเข้าพัก")
        DataGridView1.Columns(colIn).Width = 80
        DataGridView1.Columns(colIn).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colIn).DefaultCellStyle.Format = drarobex.myDateFormat


        DataGridView1.Columns(colWarrantee).HeaderText = drarobex.lg("Warrantee", "ค่าประกัน")
        DataGridView1.Columns(colWarrantee).Width = 80
        DataGridView1.Columns(colWarrantee).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colWarrantee).DefaultCellStyle.Format = drarobex.myNumericFormat


        DataGridView1.Columns(colDeposit).HeaderText = drarobex.lg("Deposit", "ค่ามัดจำ")
        DataGridView1.Columns(colDeposit).Width = 80
        DataGridView1.Columns(colDeposit).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colDeposit).DefaultCellStyle.Format = drarobex.myNumericFormat

        DataGridView1.Columns(colContract).HeaderText = drarobex.lg("Contract By", "ผู้ทำสัญญา")
        DataGridView1.Columns(colContract).Width = 120

        DataGridView1.Columns(colGuest).HeaderText = drarobex.lg("Guest", "ผู้จะเข้าพัก")
        DataGridView1.Columns(colGuest).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        DataGridView1.Columns(colOutPlan).HeaderText = drarobex.lg("Move out", "จะย้ายออก")
        DataGridView1.Columns(colOutPlan).Width = 80
        DataGridView1.Columns(colOutPlan).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colOutPlan).DefaultCellStyle.Format = drarobex.myDateFormat

        DataGridView1.Columns(colIsDoneOut).HeaderText = drarobex.lg("Done", "ย้ายออกแล้ว")
        DataGridView1.Columns(colIsDoneOut).Width = 100
        DataGridView1.Columns(colIsDoneOut).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' id_room is fetched but kept out of view.
        DataGridView1.Columns(colIdRoom).Visible = False


    End Sub

    Private Sub tbLOG_Click(sender As Object, e As EventArgs) Handles tbLOG.Click
        If DataGridView1.RowCount = 0 Then Exit Sub
        DataGridView1.Focus()
        ' The id is read from column colId of the current cell's row.
        Dim targetID As String = DataGridView1.Item(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim frm As New tool.log
        frm.targetName = applicationName
        frm.targetID = targetID
        frm.targetModule = sysName
        frm.StartPosition = FormStartPosition.CenterScreen
        ' ShowDialog blocks until the log window closes, after which Dispose releases it.
        frm.ShowDialog()
        frm.Dispose()
    End Sub
    Private Sub tsbExcel_Click(sender As Object, e As EventArgs) Handles tsbExcel.Click
        ' Passes the grid and a fixed file name to drarobex.ExportToCSV.
        Call drarobex.ExportToCSV(DataGridView1, "myData.csv")
    End Sub

    Private Sub tsbADD_Click(sender As Object, e As EventArgs) Handles tsbADD.Click
        Dim frm As New contract_detail
        frm.StartPosition = FormStartPosition.CenterScreen
        frm.actionMode = "ADD"
        frm.ShowDialog()
        ' Refreshes whatever the dialog result, so a newly saved contract appears.
        Call refreshList(whereText)
    End Sub
    ''' <summary>
    ''' Also bound to double-click on the grid; opens the selected contract in EDIT mode by its id.
    ''' </summary>
    Private Sub tsbView_Click(sender As Object, e As EventArgs) Handles tsbView.Click, DataGridView1.MouseDoubleClick
        If DataGridView1.RowCount = 0 Then Exit Sub
        DataGridView1.Focus()
        Dim targetID As String = DataGridView1.Item(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim frm As New contract_detail
        frm.actionMode = "EDIT"
        frm.id = targetID
        frm.StartPosition = FormStartPosition.CenterScreen
        frm.ShowDialog()
        Call refreshList(whereText)
    End Sub

    Private Sub tsbDelete_Click(sender As Object, e As EventArgs) Handles tsbDelete.Click
        If DataGridView1.RowCount = 0 Then Exit Sub
        DataGridView1.Focus()
        Dim targetID As String = DataGridView1.Item(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString
        ' check if status is in constrain.
        Dim dt As DataTable = drarobex.dbSELECT("SELECT isdone_in FROM c_room_contract WHERE isdone_in=1 AND id='" & Replace(targetID, "'", "''") & "'")
        ' A matching row means the guest has already moved in, so a message is shown and nothing
        ' is deleted.
        If dt.Rows.Count <> 0 Then
            MsgBox("ลบไม่ได้! เพราะได้มีการย้ายเข้าพักไปแล้ว", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Only OK deletes; the row is removed from the base table c_room_contract, logged under
        ' sysName with the contract id, and the list is reloaded from the view.
        If MsgBox("ลบสัญญาเช่า [ " & targetID & " ] ? ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            drarobex.dbSAVE("DELETE FROM c_room_contract WHERE id='" & Replace(targetID, "'", "''") & "'")
            drarobex.addLog(sysName, targetID, "ลบสัญญาเช่า [ " & targetID & " ] (delete)")
            MsgBox(drarobex.lg("Done", "เรียบร้อย"), MsgBoxStyle.Information)
            Call refreshList(whereText)
        End If
    End Sub

    Private Sub MyBase_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Setting DialogResult closes the form when it was opened with ShowDialog.
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = DialogResult.Cancel

        End If
    End Sub

    ''' <summary>
    ''' Toggling the checkbox re-runs the query at once; text typed in the filter boxes takes effect
    ''' only through this or the filter button.
    ''' </summary>
    Private Sub cbActive_CheckedChanged(sender As Object, e As EventArgs) Handles cbActive.CheckedChanged
        Call refreshList(whereText)
    End Sub

    Private Sub tsbFilter_Click(sender As Object, e As EventArgs) Handles tsbFilter.Click
        Call refreshList(whereText)
    End Sub
End Class
