' A list screen for leave types. refreshList loads rows from c_leavetype into DataGridView1, and
' CellFormatting sets the headers, widths and hidden columns. The toolbar actions open the
' leavetype_detail dialog to add or edit, show the change log for the selected row, export to CSV,
' or delete. After each add, edit or delete, refreshList runs again with the shared whereText. The
' column index fields must match the column order of the SELECT in refreshList.
Imports System.ComponentModel
Imports System.Globalization
Imports fn

Public Class leavetype
    Dim sysName As String = "LEAVE_TYPE"
    Dim applicationName As String = "Leave Type"

    ''' <summary>
    ''' Appended after "WHERE 1=1", so it must start with a space and a clause such as AND or ORDER
    ''' BY.
    ''' </summary>
    Dim whereText As String = " ORDER BY name"
    ''' <summary>
    ''' These indices follow the column order of the SELECT in refreshList; reordering that query
    ''' means renumbering them.
    ''' </summary>
    Dim colName As Integer = 0
    Dim colDays As Integer = 1
    Dim colIsMoney As Integer = 2
    Dim colIsMoneyText As Integer = 3
    Dim colRemark As Integer = 4
    Dim colId As Integer = 5

    Private Sub MyBase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Resources are applied only for "th"; any other language keeps the designer text.
        If currentLanguage = "th" Then
            Dim resources As New ComponentResourceManager(Me.GetType())
            For Each ctrl As Control In Me.Controls
                resources.ApplyResources(ctrl, ctrl.Name, New System.Globalization.CultureInfo(currentLanguage))
            Next
        End If
        refreshList(whereText)
        Me.KeyPreview = True
    End Sub

    Public Sub refreshList(whereText As String)
        ' is_moneytext starts as a three-space placeholder and is filled below; is_money is kept
        ' so CellFormatting can read it.
        Dim rs As DataTable = dbSELECT("SELECT name, days, is_money, '   ' AS is_moneytext, remark, id FROM c_leavetype " & "WHERE 1=1 " & whereText)
        If rs.Rows.Count = 0 Then
            Me.DataGridView1.DataSource = Nothing
        Else
            Me.DataGridView1.DataSource = rs
            For i = 0 To rs.Rows.Count - 1
                ' A value of 1 shows "yes", and any other number shows "no"; for example, 0 gives
                ' "no".
                If 1 = CInt(rs.Rows(i)("is_money")) Then
                    rs.Rows(i)("is_moneytext") = "yes"
                Else
                    rs.Rows(i)("is_moneytext") = "no"
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Runs for each cell being painted, yet restyles every row and resets the column layout each
    ''' time.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        For Each dgvr As DataGridViewRow In DataGridView1.Rows()
            ' Read by column name, not by index; rows that are not paid are drawn in OrangeRed.
            If 0 = CInt(dgvr.Cells("is_money").Value) Then
                dgvr.DefaultCellStyle.ForeColor = Color.OrangeRed
            End If
        Next

        DataGridView1.ColumnHeadersVisible = True                       'แสดง header

        DataGridView1.Columns(colName).HeaderText = lg("Name", "ชื่อ") : DataGridView1.Columns(colName).Width = 120
        DataGridView1.Columns(colDays).HeaderText = lg("Days", "จำนวนวัน") : DataGridView1.Columns(colDays).Width = 90 : DataGridView1.Columns(colDays).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colIsMoneyText).HeaderText = lg("Money", "ได้รับเงิน") : DataGridView1.Columns(colIsMoneyText).Width = 90 : DataGridView1.Columns(colIsMoneyText).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colRemark).HeaderText = lg("Remark", "หมายเหตุ") : DataGridView1.Columns(colRemark).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        DataGridView1.Columns(colId).Visible = False
        DataGridView1.Columns(colIsMoney).Visible = False
    End Sub

    Private Sub tbLOG_Click(sender As Object, e As EventArgs) Handles tbLOG.Click
        ' With no rows there is no current cell to read, so the handler stops here.
        If DataGridView1.RowCount = 0 Then Exit Sub
        DataGridView1.Focus()
        Dim id As String = DataGridView1.Item(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString       '[เลือก] รหัสแถวนี้
        Dim fLog As New tool.log                                                                               '[เลือก] เราจะเอา ชื่อโปรแกรม ไหน
        fLog.targetName = applicationName
        fLog.targetID = id
        fLog.targetModule = sysName
        fLog.StartPosition = FormStartPosition.CenterScreen
        fLog.ShowDialog()
        fLog.Dispose()
    End Sub

    Private Sub tsbExcel_Click(sender As Object, e As EventArgs) Handles tsbExcel.Click
        ' Uses SELECT * rather than the grid's query, so the CSV columns follow the table, not the
        ' visible grid.
        Dim rs As DataTable = dbSELECT("SELECT * FROM c_leavetype " & "ORDER BY name")
        Dim dg As New DataGridView
        ' A hidden grid is added to the form only to feed ExportToCSV, then disposed.
        Me.Controls.Add(dg)
        dg.Visible = False
        dg.DataSource = rs
        ExportToCSV(dg, "myData.csv")               'เรียก ฟังก์ชั่น Export to csv(excel) [เลือก] ชื่อไฟล์
        dg.Dispose()
    End Sub

    Private Sub tsbADD_Click(sender As Object, e As EventArgs) Handles tsbADD.Click
        Dim frm As New leavetype_detail
        frm.actionMode = "ADD"
        frm.ShowDialog()
        ' Refreshes after the dialog closes, whatever the dialog's result.
        refreshList(whereText)
    End Sub

    ''' <summary>
    ''' Also runs on a double click anywhere in the grid, opening the current row for editing.
    ''' </summary>
    Private Sub tsbView_Click(sender As Object, e As EventArgs) Handles tsbView.Click, DataGridView1.MouseDoubleClick
        If DataGridView1.RowCount = 0 Then Exit Sub
        DataGridView1.Focus()
        Dim id As String = DataGridView1.Item(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString       '[เลือก] รหัสแถวนี้
        Dim frm As New leavetype_detail
        frm.actionMode = "EDIT"
        frm.id = id
        frm.ShowDialog()
        refreshList(whereText)
    End Sub

    Private Sub tsbDelete_Click(sender As Object, e As EventArgs) Handles tsbDelete.Click
        If DataGridView1.RowCount = 0 Then Exit Sub
        DataGridView1.Focus()
        Dim id As String = DataGridView1.Item(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString     '[เลือก] รหัสแถวนี้
        Dim sMessage2 As String = DataGridView1.Item(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString

        ' Deletion is refused if any c_leave row refers to this type; quotes in id are doubled
        ' before it goes into the SQL.
        Dim rs2 As DataTable = dbSELECT("SELECT " & _
                                        "id_leavetype, req_by " & _
                                        "FROM c_leave " & _
                                        "WHERE id_leavetype='" & id.Replace("'", "''") & "'")
        If rs2.Rows.Count <> 0 Then
            ' Names only the req_by of the first matching row, even when several match.
            MsgBox("ลบไม่ได้! เพราะพนักงาน [ " & rs2.Rows(0)("req_by").ToString & " ] ได้ใช้การลาประเภทนี้ไปแล้ว!", vbInformation, "")
            Exit Sub
        End If

        ' Only OK deletes; the row is then logged under sysName and the list is reloaded.
        If MsgBox("ลบกะทำงาน [ " & sMessage2 & " ] ? ", MsgBoxStyle.OkCancel, "") = MsgBoxResult.Ok Then
            dbSAVE("DELETE FROM c_leavetype WHERE id='" & id.Replace("'", "''") & "'")
            addLog(sysName, id, "ลบประเภทการลา [ " & sMessage2 & " ] (" & "delete" & ")")
            MsgBox(lg("Done", "เรียบร้อย"), vbInformation, "")
            refreshList(whereText)
        End If
    End Sub

    Private Sub MyBase_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        ' Works because Load sets KeyPreview, so the form sees Escape before the focused control;
        ' when shown as a dialog, setting DialogResult closes it.
        If e.KeyCode = Keys.Escape Then Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
