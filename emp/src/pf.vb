' Lists fund records from the c_pf table in a grid, either for the employee in targetID or, when
' show-all is checked, for every employee whose name contains the filter text. refreshList builds
' and runs the query. CellFormatting then styles the grid by fixed column positions that must
' match the SELECT order. The toolbar and grid handlers read the current row's hidden id columns,
' open the pf_detail or Gen_History dialog or delete the row, and then reload the list. targetID
' and targetName should be set before the form is shown, because Load copies targetName into the
' filter and queries at once.
Imports Microsoft.Reporting.WinForms
Imports fn
Public Class pf
    ''' <summary>
    ''' In single-employee mode this value is matched against id_emp in the query. CellFormatting
    ''' also compares it with each row's id_emp to colour that employee's rows green.
    ''' </summary>
    Public targetID As String = ""
    Public targetName As String = ""
    Dim sysName As String = "PERSONEL"
    Dim applicationName As String = "Personel"

    ''' <summary>
    ''' These indices follow the column order of the SELECT in refreshList, from name at 0 to id at
    ''' 9. Reordering or adding selected columns without updating them breaks both the formatting
    ''' and every handler that reads the current row.
    ''' </summary>
    Dim colName As Integer = 0
    Dim colNamePf As Integer = 1
    Dim colFrom As Integer = 2
    Dim colTo As Integer = 3
    Dim colDeductEmp As Integer = 4
    Dim colDeductCorp As Integer = 5
    Dim colRemark As Integer = 6
    Dim colIdEmp As Integer = 7
    Dim colIdPf As Integer = 8
    Dim colIdRecord As Integer = 9


    Private Sub MyBase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Only top-level controls and ToolStripLabel items of ToolStrip1 are re-localized here.
        ' Controls nested inside containers and other toolstrip item types keep their default
        ' resources.
        If currentLanguage = "th" Then
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(Me.GetType)
            For Each ctrl As Control In Me.Controls
                resources.ApplyResources(ctrl, ctrl.Name, New System.Globalization.CultureInfo(currentLanguage))

            Next
            For Each tsi As ToolStripLabel In Me.ToolStrip1.Items.OfType(Of ToolStripLabel)()
                resources.ApplyResources(tsi, tsi.Name, New System.Globalization.CultureInfo(currentLanguage))

            Next
        End If
        ' With show-all unchecked at load, the query ignores tFilter, so this only presets the
        ' text for later.
        tFilter.Text = targetName
        refreshList()




        Me.KeyPreview = True

    End Sub


    Private Sub cbShowAll_CheckedChanged(sender As Object, e As EventArgs) Handles cbShowAll.CheckedChanged
        ' The guard skips the refresh if the checkbox changes before the form's handle exists,
        ' such as during initialization, so no query runs early.
        If IsHandleCreated Then
            lFilter.Visible = cbShowAll.Checked
            tFilter.Visible = cbShowAll.Checked
            tsbFilter.Visible = cbShowAll.Checked
            If cbShowAll.Checked Then
                ' An empty filter gives LIKE '%%', which matches every row whose name is not null,
                ' so switching on show-all lists all employees.
                tFilter.Text = ""

            Else

                tFilter.Text = targetName

            End If
            refreshList()
        End If
    End Sub


    Sub refreshList()
        mSql = "SELECT name, name_pf," &
             " datefrom, dateto," &
             " deduct_emp," &
             " deduct_corp," &
             " remark," &
             " id_emp, id_pf, id"
        mSql = mSql & " FROM c_pf"
        Select Case cbShowAll.Checked
            Case False
                ' Doubling single quotes keeps the value inside the SQL string literal. For
                ' example, O'Neil becomes O''Neil.
                mSql = mSql & " WHERE id_emp='" & Replace(targetID, "'", "''") & "'"
            Case True
                mSql = mSql & " WHERE name LIKE '%" & Replace(tFilter.Text, "'", "''") & "%'"
        End Select
        ' Sorting by name and then datefrom groups each employee's periods in date order.
        mSql = mSql & " ORDER BY name, datefrom"
        Dim mDT As DataTable = dbSELECT(mSql)
        ' With no rows the grid gets no columns, so the column-index lookups in CellFormatting are
        ' not reached.
        If mDT.Rows.Count = 0 Then
            DataGridView1.DataSource = Nothing

        Else
            DataGridView1.DataSource = mDT
        End If

    End Sub


    ''' <summary>
    ''' This event fires for each cell being formatted. Each call recolours every row and reapplies
    ''' all header, width and format settings, so the work grows with the number of rows. In
    ''' show-all mode the green rows mark the target employee's records among the others.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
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

        DataGridView1.Columns(colNamePf).HeaderText = lg("Fund", "กองทุน")
        DataGridView1.Columns(colNamePf).Width = 250

        DataGridView1.Columns(colFrom).HeaderText = lg("From", "จาก")
        DataGridView1.Columns(colFrom).Width = 90
        DataGridView1.Columns(colFrom).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colFrom).DefaultCellStyle.Format = "dd MMM yyyy"

        DataGridView1.Columns(colTo).HeaderText = lg("To", "ถึง")
        DataGridView1.Columns(colTo).Width = 90
        DataGridView1.Columns(colTo).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colTo).DefaultCellStyle.Format = "dd MMM yyyy"

        DataGridView1.Columns(colDeductEmp).HeaderText = lg("Deduct% Emp", "หัก% พนักงาน")
        DataGridView1.Columns(colDeductEmp).Width = 100
        DataGridView1.Columns(colDeductEmp).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colDeductEmp).DefaultCellStyle.Format = myNumericFormat_00

        DataGridView1.Columns(colDeductCorp).HeaderText = lg("Deduct% Corp", "หัก% บริษัท")
        DataGridView1.Columns(colDeductCorp).Width = 100
        DataGridView1.Columns(colDeductCorp).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colDeductCorp).DefaultCellStyle.Format = myNumericFormat_00

        DataGridView1.Columns(colRemark).HeaderText = lg("Remark", "หมายเหตุ")
        ' Fill gives the remark column whatever width the fixed-width columns leave.
        DataGridView1.Columns(colRemark).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill


        ' These columns are hidden but still hold values, which the Add, Edit, Log and Delete
        ' handlers read by index.
        DataGridView1.Columns(colIdEmp).Visible = False
        DataGridView1.Columns(colIdPf).Visible = False
        DataGridView1.Columns(colIdRecord).Visible = False


    End Sub


    Private Sub DataGridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marking the key handled stops the grid's default Enter behaviour of moving to the
            ' next row, so Edit opens the row that was selected.
            e.Handled = True
            tsbEdit_Click(sender, e)
        End If
    End Sub

    Private Sub tsbExcel_Click(sender As Object, e As EventArgs) Handles tsbExcel.Click
        ExportToCSV(DataGridView1, "myData.csv")
    End Sub


    Private Sub tsbAdd_Click(sender As Object, e As EventArgs) Handles tsbAdd.Click
        Dim mySelectedID As String = ""
        Dim mySelectedIdEmp As String = ""
        Dim mySelectedName As String = ""
        ' When the grid has rows, the current row's record id, employee id and name are handed to
        ' pf_detail. With an empty grid, all three stay empty strings.
        If DataGridView1.RowCount <> 0 Then
            DataGridView1.Focus()
            mySelectedID = DataGridView1(colIdRecord, DataGridView1.CurrentCell.RowIndex).Value.ToString
            mySelectedIdEmp = DataGridView1(colIdEmp, DataGridView1.CurrentCell.RowIndex).Value.ToString
            mySelectedName = DataGridView1(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString
        End If

        Dim frm As New pf_detail()
        frm.actionMode = "ADD"
        frm.targetID = mySelectedID
        frm.targetIdEmp = mySelectedIdEmp
        frm.targetName = mySelectedName
        frm.StartPosition = FormStartPosition.CenterScreen
        frm.ShowDialog()
        ' The list is reloaded after the dialog closes, whatever was done in it.
        refreshList()

    End Sub

    ''' <summary>
    ''' A double-click on the grid also lands here, so it works the same as the Edit button.
    ''' </summary>
    Private Sub tsbEdit_Click(sender As Object, e As EventArgs) Handles tsbEdit.Click, DataGridView1.MouseDoubleClick
        If DataGridView1.RowCount = 0 Then
            Exit Sub
        End If
        DataGridView1.Focus()

        Dim mySelectedID As String = DataGridView1(colIdRecord, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim mySelectedIdEmp As String = DataGridView1(colIdEmp, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim mySelectedName As String = DataGridView1(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString


        Dim frm As New pf_detail
        frm.actionMode = "EDIT"
        frm.targetID = mySelectedID
        frm.targetIdEmp = mySelectedIdEmp
        frm.targetName = mySelectedName
        frm.StartPosition = FormStartPosition.CenterScreen
        frm.ShowDialog()
        refreshList()


    End Sub

    Private Sub tsbLog_Click(sender As Object, e As EventArgs) Handles tsbLog.Click
        If DataGridView1.RowCount = 0 Then
            Exit Sub
        End If

        DataGridView1.Focus()
        ' The history viewer is keyed on the employee id rather than the record id, so it shows
        ' entries for that employee under the c_main.Name module.
        Dim mySelectedID As String = DataGridView1(colIdEmp, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim mySelectedName As String = DataGridView1(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString

        Dim frm As New Gen_History
        frm.fromHistLogTable = "HistLog"
        frm.targetName = mySelectedName
        frm.targetID = mySelectedID
        frm.targetModule = c_main.Name
        frm.StartPosition = FormStartPosition.CenterScreen
        frm.ShowDialog()


    End Sub


    Private Sub tsbFilter_Click(sender As Object, e As EventArgs) Handles tsbFilter.Click
        refreshList()
    End Sub

    Private Sub tsbDelete_Click(sender As Object, e As EventArgs) Handles tsbDelete.Click
        If DataGridView1.RowCount = 0 Then
            Exit Sub
        End If

        DataGridView1.Focus()
        Dim mySelectedID As String = DataGridView1(colIdRecord, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim myPf As String = DataGridView1(colNamePf, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim myName As String = DataGridView1(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim myIdEmp As String = DataGridView1(colIdEmp, DataGridView1.CurrentCell.RowIndex).Value.ToString

        ' The delete and its log entry run only after a Yes answer. The list is refreshed either
        ' way.
        If MsgBox("ยกเลิกรายการ [ " & myPf & " ]?", vbYesNo) = vbYes Then
            dbSAVE("DELETE FROM c_pf WHERE id='" & Replace(mySelectedID, "'", "''") & "'")
            ' The log entry is keyed to the employee id of the deleted row, which may differ from
            ' targetID when show-all is checked.
            addLog(c_main.Name, myIdEmp, "ลบข้อมูลกองทุนสำรอง [ " & myPf & " ] ของพนักงาน [ " & myName & " ] ( DELETE )")
            MsgBox(lg("Done", "เรียบร้อย"), vbInformation)
        End If
        refreshList()
    End Sub



End Class
