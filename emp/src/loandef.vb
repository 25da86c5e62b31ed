' Lists loan definitions from the c_loandef table in a grid and lets the user add, edit, delete or
' view the history of the selected one. refreshList reloads the grid, and every action that can
' change data calls it again once its dialog closes. Add and edit open the same loandef_detail
' dialog, passing a mode string with the selected row's id and name. Delete first checks c_loan
' for employees that still use the definition, and only then removes the row and writes a log
' entry. The column index fields are shared by the grid setup and by every handler that reads the
' selected row.
Imports fn

Public Class loandef
    Private sysName As String = "LOAN_DEF"
    Private applicationName As String = "Loan Definition"
    ''' <summary>
    ''' These indexes are positions in the SELECT list built in refreshList, so reordering that
    ''' query means updating them; colId must stay last, because it is hidden and only read back.
    ''' </summary>
    Private colName As Integer = 0
    Private colFrom As Integer = 1
    Private colTo As Integer = 2
    Private colAmtMax As Integer = 3
    Private colInterest As Integer = 4
    Private colRemark As Integer = 5
    Private colId As Integer = 6

    Private Sub MyBase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Thai resources are applied only to the form's direct child controls and to the
        ' ToolStripLabel items of ToolStrip1, because Me.Controls does not include nested
        ' controls; other languages keep the designer text.
        If currentLanguage = "th" Then
            Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(Me.GetType())
            For Each ctrl As Control In Me.Controls
                resources.ApplyResources(ctrl, ctrl.Name, New Globalization.CultureInfo(currentLanguage))
            Next

            For Each item As ToolStripLabel In ToolStrip1.Items.OfType(Of ToolStripLabel)()
                resources.ApplyResources(item, item.Name, New Globalization.CultureInfo(currentLanguage))
            Next
        End If
        refreshList()
        Me.KeyPreview = True


    End Sub
    Public Sub refreshList()
        mSql = "SELECT name, datefrom, dateto, amt_max, interest, remark, id"
        mSql += " FROM c_loandef "
        mSql += " ORDER BY name"
        Dim tblDB As DataTable = dbSELECT(mSql)
        ' An empty result clears the DataSource, so the grid has no rows or columns. The RowCount
        ' = 0 checks in the handlers below depend on this.
        If tblDB.Rows.Count <> 0 Then
            DataGridView1.DataSource = tblDB
        Else
            DataGridView1.DataSource = Nothing
        End If
    End Sub

    ''' <summary>
    ''' CellFormatting is raised for every cell that is painted, and each time this handler
    ''' recolours every row and reapplies all column settings. It needs the columns from refreshList
    ''' in their query order.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        For Each row As DataGridViewRow In DataGridView1.Rows
            ' A row whose dateto is already past turns gray, and one with a later or current end
            ' date is black. For example, a dateto of yesterday is earlier than Now, so that row
            ' is shown as expired; a null dateto leaves the row's colour unchanged.
            If Not IsDBNull(row.Cells("dateto").Value) Then
                If CDate(row.Cells("dateto").Value) < Now Then
                    row.DefaultCellStyle.ForeColor = Color.Gray
                Else
                    row.DefaultCellStyle.ForeColor = Color.Black
                End If
            End If

        Next
        DataGridView1.ColumnHeadersVisible = True

        DataGridView1.Columns(colName).HeaderText = lg("Name", "ชื่อสวัสดิการเงินกู้")
        DataGridView1.Columns(colName).Width = 200

        DataGridView1.Columns(colFrom).HeaderText = lg("From", "วันที่เริ่มต้น")
        DataGridView1.Columns(colFrom).Width = 90
        DataGridView1.Columns(colFrom).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colFrom).DefaultCellStyle.Format = myDateFormat

        DataGridView1.Columns(colTo).HeaderText = lg("To", "วันที่สิ้นสุด")
        DataGridView1.Columns(colTo).Width = 90
        DataGridView1.Columns(colTo).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colTo).DefaultCellStyle.Format = myDateFormat

        DataGridView1.Columns(colAmtMax).HeaderText = lg("Max Amt", "วงเงินสูงสุด")
        DataGridView1.Columns(colAmtMax).Width = 100
        DataGridView1.Columns(colAmtMax).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colAmtMax).DefaultCellStyle.Format = myNumericFormat

        DataGridView1.Columns(colInterest).HeaderText = lg("Interest%", "ดอกเบี้ย%")
        DataGridView1.Columns(colInterest).Width = 100
        DataGridView1.Columns(colInterest).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colInterest).DefaultCellStyle.Format = myNumericFormat

        DataGridView1.Columns(colRemark).HeaderText = lg("Remark", "หมายเหตุ")
        DataGridView1.Columns(colRemark).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        ' The id column is hidden but still read through colId by the edit, add and delete
        ' handlers.
        DataGridView1.Columns(colId).Visible = False


    End Sub
    Private Sub DataGridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyDown
        ' Enter is marked handled here and opens the same edit flow as the Edit button for the
        ' current row.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tsbEdit_Click(sender, e)
        End If

    End Sub
    Private Sub tsbExcel_Click(sender As Object, e As EventArgs) Handles tsbExcel.Click
        ExportToCSV(DataGridView1, "myData.csv")
    End Sub

    Private Sub tsbAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbAdd.Click
        Dim targetID As String = ""
        Dim targetName As String = ""
        ' When the grid has rows, the current row's id and name are passed to the ADD dialog; when
        ' it is empty, both stay as empty strings.
        If DataGridView1.RowCount <> 0 Then
            DataGridView1.Focus()
            targetID = DataGridView1.Item(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString
            targetName = DataGridView1.Item(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString
        End If

        Dim detail As loandef_detail = New loandef_detail()
        detail.actionMode = "ADD"
        detail.targetID = targetID
        detail.targetName = targetName
        detail.StartPosition = FormStartPosition.CenterScreen
        ' ShowDialog blocks until the dialog closes, so the refresh below runs afterwards, whether
        ' or not anything was saved.
        detail.ShowDialog()
        refreshList()

    End Sub

    ''' <summary>
    ''' Runs for both the Edit button and a mouse double-click on the grid.
    ''' </summary>
    Private Sub tsbEdit_Click(sender As Object, e As EventArgs) Handles tsbEdit.Click, DataGridView1.MouseDoubleClick
        If DataGridView1.RowCount = 0 Then Exit Sub

        DataGridView1.Focus()
        Dim targetID As String = DataGridView1.Item(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim targetName As String = DataGridView1.Item(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim detail As loandef_detail = New loandef_detail()
        detail.actionMode = "EDIT"
        detail.targetID = targetID
        detail.targetName = targetName

        detail.StartPosition = FormStartPosition.CenterScreen
        detail.ShowDialog()
        refreshList()
    End Sub

    Private Sub tsbLog_Click(sender As Object, e As EventArgs) Handles tsbLog.Click
        If DataGridView1.RowCount = 0 Then Exit Sub

        DataGridView1.Focus()
        ' The history form is keyed by the row's name plus the fixed "LOAN_DEF" id, which is the
        ' same key addLog uses when a definition is deleted.
        Dim targetNo As String = DataGridView1.Item(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim LogForm As Gen_History = New Gen_History()
        LogForm.fromHistLogTable = "HistLog"
        LogForm.targetName = targetNo
        LogForm.targetID = "LOAN_DEF"
        LogForm.targetModule = My.Forms.c_main.Name
        LogForm.StartPosition = FormStartPosition.CenterScreen
        LogForm.ShowDialog()
    End Sub

    Private Sub tsbDelete_Click(sender As Object, e As EventArgs) Handles tsbDelete.Click
        If DataGridView1.RowCount = 0 Then Exit Sub

        DataGridView1.Focus()
        Dim targetID As String = DataGridView1.Item(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim targetName As String = DataGridView1.Item(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString

        Dim rtn As MsgBoxResult = MsgBox("ยกเลิกรายการ [ " & targetName & " ]?", MsgBoxStyle.YesNo, "")
        If rtn = MsgBoxResult.Yes Then

            ' check if in use
            Dim tblDB As DataTable = dbSELECT("SELECT name_emp FROM c_loan WHERE id_loan='" & targetID.Replace("'", "''") & "'")
            ' If any c_loan row still references this id, the delete is refused, and only the
            ' first employee found is named in the message.
            If tblDB.Rows.Count <> 0 Then
                Dim empName As String = tblDB.Rows(0)("name_emp").ToString
                MsgBox("ยกเลิกไม่ได้! มีพนักงาน [ " & empName & " ] ยังอ้างอิงรายการนี้อยู่", MsgBoxStyle.Exclamation, "")
                Exit Sub
            End If

            ' The id is quoted with single quotes doubled, the same escaping used in the usage
            ' check above.
            dbSAVE("DELETE FROM c_loandef WHERE id='" & targetID.Replace("'", "''") & "'")
            addLog(My.Forms.c_main.Name, "LOAN_DEF", "ลบข้อมูลกองทุนสำรอง [ " & targetName & " ] ( DELETE )")
            MsgBox(lg("Done", "เรียบร้อย"), MsgBoxStyle.Information, "")
        End If
        ' Runs even when the user answers No, so the grid always shows the current table contents.
        refreshList()

    End Sub
End Class
