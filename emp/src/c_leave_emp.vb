' Dialog for choosing which leave types an employee (id_emp) is entitled to, and for saving that
' choice. refreshList reads every leave type, ticks the ones already linked to the employee in
' c_leave_emp, and binds the result to the grid. CellFormatting then colours the rows and sets the
' headers by column position. Saving deletes all of the employee's entitlements and inserts one
' row per ticked type. id_emp and name_emp must be set before the form loads.
Imports fn.drarobex

Public Class c_leave_emp

    Private sysName As String = "LEAVE"
    Private applicationName As String = "Leave"

    Public id_emp As String = ""
    Public name_emp As String = ""

    ''' <summary>
    ''' These positions must follow the column order of the SELECT in refreshList (isActive 0
    ''' through id 6), because the formatting and click handlers address columns by index.
    ''' </summary>
    Private colIsActive As Integer = 0
    Private colName As Integer = 1
    Private colDays As Integer = 2
    Private colIsMoney As Integer = 3
    Private colIsMoneyText As Integer = 4
    Private colRemark As Integer = 5
    Private colId As Integer = 6

    Private Sub MyBase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        If currentLanguage = "th" Then
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(Me.GetType())
            For Each ctrl As Control In Me.Controls
                resources.ApplyResources(ctrl, ctrl.Name, New Globalization.CultureInfo(currentLanguage))
            Next
        End If

        ' name_emp is read here, so it has to be assigned before the form is shown.
        Me.Text = Me.Text & " : " & name_emp

        refreshList() 'render DataGridView1
        ' Lets the form see Escape in MyBase_KeyDown even when the grid has focus.
        Me.KeyPreview = True

    End Sub

    Public Sub refreshList()

        ' The constant 0 and the three-space string only create the isActive and is_moneytext
        ' columns; both are filled in per row below.
        mSql = "SELECT 0 AS isActive, name, days, is_money, '   ' AS is_moneytext, remark, id"
        mSql &= " FROM c_leavetype"
        mSql &= " ORDER BY name"
        Dim dt As DataTable = dbSELECT(mSql)
        If dt.Rows.Count = 0 Then
            DataGridView1.DataSource = Nothing
            Exit Sub
        End If

        Dim dtShow As New DataTable

        Dim dtMe As DataTable = dbSELECT("SELECT * FROM c_leave_emp WHERE id_emp='" & Replace(id_emp, "'", "''") & "'")

        ' Clone copies the schema without rows, so isActive can still be retyped to Boolean before
        ' ImportRow fills the table.
        dtShow = dt.Clone
        dtShow.Columns("isActive").DataType = System.Type.GetType("System.Boolean")
        For Each rowMaster As DataRow In dt.Rows
            dtShow.ImportRow(rowMaster)
        Next
        For Each rowS As DataRow In dtShow.Rows
            rowS("isActive") = False
            ' A value of 1 shows as "yes"; any other value, for example 0, shows as "no".
            If 1 = CInt(rowS("is_money")) Then
                rowS("is_moneytext") = "yes"
            Else
                rowS("is_moneytext") = "no"
            End If
            ' Every leave type is compared with each of the employee's rows, and a type is ticked
            ' when its id equals some id_lv.
            For Each rowM As DataRow In dtMe.Rows
                If rowS("id") = rowM("id_lv") Then
                    rowS("isActive") = True
                End If
            Next
        Next

        Dim dv As DataView = New DataView(dtShow)
        ' With the box checked only ticked types remain, so this view contains every type the
        ' employee already holds.
        If cbShowHas.Checked = True Then
            dv.RowFilter = "isActive=True"
        End If
        Dim dt2 As DataTable = dv.ToTable
        DataGridView1.DataSource = dt2

    End Sub

    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting

        'ทำสีแถว ที่ต้องการ
        For Each row As DataGridViewRow In DataGridView1.Rows
            ' Unticked leave types are painted red and ticked ones white.
            If False = row.Cells("isActive").Value Then
                row.DefaultCellStyle.BackColor = Color.Red
            Else
                row.DefaultCellStyle.BackColor = Color.White
            End If
        Next

        DataGridView1.ColumnHeadersVisible = True

        DataGridView1.Columns(colIsActive).HeaderText = lg("Active", "มีสิทธิ์")
        DataGridView1.Columns(colIsActive).Width = 70
        DataGridView1.Columns(colIsActive).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns(colName).HeaderText = lg("Name", "ชื่อ")
        DataGridView1.Columns(colName).Width = 120

        DataGridView1.Columns(colDays).HeaderText = lg("Days", "จำนวนวัน")
        DataGridView1.Columns(colDays).Width = 90
        DataGridView1.Columns(colDays).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns(colIsMoneyText).HeaderText = lg("Money", "ได้รับเงิน")
        DataGridView1.Columns(colIsMoneyText).Width = 90
        DataGridView1.Columns(colIsMoneyText).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns(colRemark).HeaderText = lg("Remark", "หมายเหตุ")
        DataGridView1.Columns(colRemark).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        DataGridView1.Columns(colId).Visible = False
        DataGridView1.Columns(colIsMoney).Visible = False

    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        ' Ignores header clicks (row -1) and clicks outside the checkbox column.
        If e.RowIndex < 0 OrElse e.ColumnIndex <> Me.colIsActive Then
            Exit Sub
        End If
        Dim c As DataGridViewCheckBoxCell = DataGridView1.Rows(e.RowIndex).Cells(Me.colIsActive)
        ' The tick is flipped by hand on each click.
        If c.Value = True Then
            c.Value = False
        Else
            c.Value = True
        End If
    End Sub

    Private Sub tbLOG_Click(sender As Object, e As EventArgs) Handles tbLOG.Click

        Dim frm As New Gen_History
        frm.fromHistLogTable = "HistLog"
        frm.targetName = name_emp
        frm.targetID = id_emp
        frm.targetModule = sysName
        frm.StartPosition = FormStartPosition.CenterParent
        frm.ShowDialog()

    End Sub

    Private Sub tsbExcel_Click(sender As Object, e As EventArgs) Handles tsbExcel.Click
        ExportToCSV(DataGridView1, "myData.csv")
    End Sub

    Private Sub MyBase_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Setting DialogResult closes the form when it is shown modally.
            DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Private Sub cbShowHas_CheckedChanged(sender As Object, e As EventArgs) Handles cbShowHas.CheckedChanged
        ' Skips refreshes before the window exists, because MyBase_Load calls refreshList itself.
        If Me.IsHandleCreated Then
            refreshList()
        End If
    End Sub

    Private Sub tsbSave_Click(sender As Object, e As EventArgs) Handles tsbSave.Click
        If MsgBox(lg("Save?", "บันทึกข้อมูล?"), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
            Exit Sub
        End If

        ' Removing every existing row first makes the grid's ticked set the whole new entitlement;
        ' types that are not ticked simply end up absent.
        dbSAVE("DELETE FROM c_leave_emp WHERE id_emp='" & Replace(id_emp, "'", "''") & "'")

        ' Hours per day come from wkHrsShift, and each entitlement stores days times this value,
        ' e.g. 8 hours × 10 days = 80 hrs.
        Dim wkHrs As Double = wkHrsShift(id_emp, True)

        For Each row As DataGridViewRow In DataGridView1.Rows
            'save data  isActive=True
            If True = row.Cells("isActive").Value Then
                mSql = "INSERT INTO c_leave_emp(id_emp, id_lv, hrs)"
                mSql &= " VALUES('" & Replace(id_emp, "'", "''") & "',"
                mSql &= "'" & row.Cells("id").Value.ToString & "',"
                mSql &= wkHrs * CInt(row.Cells("days").Value) & ")"
                dbSAVE(mSql)
            End If
        Next

        ' Writes a history entry under sysName for this employee, which tbLOG_Click can then show.
        addLog(sysName, id_emp, "แก้ไขสิทธิ์ในการลาหยุดของพนักงาน")

        MsgBox(lg("Done", "เรียบร้อย"), MsgBoxStyle.Information)

    End Sub
End Class
