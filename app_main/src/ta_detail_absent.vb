Imports System.ComponentModel
Imports System.Globalization
Imports fn.drarobex

Public Class ta_detail_absent
    ''' <summary>
    ''' The caller must set id_period and id_emp before the form loads, because every query on
    ''' c_ta_absent and c_ta filters on this pair.
    ''' </summary>
    Public id_period As String = ""
    Public name_period As String = ""
    Public id_emp As String = ""

    ''' <summary>
    ''' sysName is passed to addLog as the system tag when the absence total is saved.
    ''' </summary>
    Dim sysName As String = "PAYROLL"
    Dim applicationName As String = "Payroll"

    Private Sub MyBase_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' When the language is not English, the resources for currentLanguage are reapplied to
        ' each control in the form's own Controls collection; English keeps the designer defaults.
        ' The loop reaches only direct children of the form, not controls nested inside
        ' containers.
        If currentLanguage <> "en" Then ' ถ้าใช่ภาษาอังกฤษ จะเป็น default ของฟอร์มแล้ว
            Dim resources = New ComponentResourceManager(Me.GetType())
            For Each ctl As Control In Controls
                resources.ApplyResources(ctl, ctl.Name,
            New CultureInfo(currentLanguage))
            Next
        End If

        ' Fills the grid and the total before the form is shown.
        refreshList()

        ' KeyPreview lets MyBase_KeyDown see Escape whichever control has focus.
        Me.KeyPreview = True
        Me.ActiveControl = Label1
    End Sub

    ''' <summary>
    ''' Reloads the absence days for this period and employee in date order. The stored amount is
    ''' copied into tTot only when at least one day exists. With no days the grid is unbound and
    ''' tTot keeps its current text.
    ''' </summary>
    Sub refreshList()
        Dim dt, dt2 As DataTable

        mSql = "SELECT ondate, remark FROM c_ta_absent WHERE id_period='" & id_period & "' AND id_emp='" & id_emp & "' ORDER BY ondate"
        dt = dbSELECT(mSql)
        If dt.Rows.Count > 0 Then
            DataGridView1.DataSource = dt

            mSql = "SELECT amt_absent FROM c_ta WHERE id_period='" & id_period & "' AND id_emp='" & id_emp & "'"
            dt2 = dbSELECT(mSql)
            If dt2.Rows.Count > 0 Then
                If Not IsDBNull(dt2.Rows(0)("amt_absent")) Then
                    ' Format with an empty format string gives the plain general number text, so
                    ' 1500.5 becomes "1500.5".
                    tTot.Text = Format(CDbl(dt2.Rows(0)("amt_absent")), "")
                End If
            End If
        Else
            DataGridView1.DataSource = Nothing
        End If

    End Sub

    ''' <summary>
    ''' These positions follow the column order of the SELECT in refreshList: ondate first, then
    ''' remark.
    ''' </summary>
    Dim colDate As Integer = 0
    Dim colRemark As Integer = 1

    ''' <summary>
    ''' This runs for every cell being formatted, so the column setup is reapplied many times.
    ''' Because headers are hidden, the header texts only show if ColumnHeadersVisible is turned
    ''' back on.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        DataGridView1.ColumnHeadersVisible = False

        DataGridView1.Columns(colDate).HeaderText = lg("Absent Date", "วันที่ขาดงาน")
        DataGridView1.Columns(colDate).Width = 130

        ' Shows the day, abbreviated month, four-digit year and full weekday name.
        DataGridView1.Columns(colDate).DefaultCellStyle.Format = "dd MMM yyyy : dddd"
        DataGridView1.Columns(colDate).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        DataGridView1.Columns(colRemark).HeaderText = lg("Remark", "หมายเหตุ")
        DataGridView1.Columns(colRemark).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
    End Sub

    ''' <summary>
    ''' Checks that tTot is numeric and rejects a nonzero amount when no absence days are listed. It
    ''' then writes the amount and the current row count to c_ta and closes with OK. For example,
    ''' with no rows an amount of 0 passes but 500 is rejected.
    ''' </summary>
    Private Sub bSave_Click(sender As Object, e As EventArgs) Handles bSave.Click
        If Not IsNumeric(tTot.Text) Then
            MsgBox("ต้องใส่ตัวเลข!", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If

        If DataGridView1.Rows.Count = 0 And CDbl(tTot.Text) <> 0 Then
            MsgBox("ไม่รายการวันขาดงาน!", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If

        If MsgBox(lg("Save?", "บันทึกข้อมูล?"), vbYesNo, "") <> MsgBoxResult.Yes Then Exit Sub

        mSql = " UPDATE c_ta"
        mSql += " SET amt_absent = " & CDbl(tTot.Text) & ","
        mSql += "     cnt_absent = " & DataGridView1.RowCount
        mSql += " WHERE id_period='" & id_period & "'"
        mSql += " AND id_emp='" & id_emp & "'"
        dbSAVE(mSql)

        addLog(sysName, "", "แก้ไขยอดหักขากงาน")

        MsgBox(lg("Done", "เรียบร้อย"), MsgBoxStyle.Information, "")
        ' Setting DialogResult closes the form when it was opened with ShowDialog.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Exit Sub
    End Sub

    Private Sub MyBase_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Asks for a date and remark and rejects dates outside the period's bounds; both bounds count
    ''' as inside. It also rejects a date already recorded for this period and employee, then
    ''' inserts the row.
    ''' </summary>
    Private Sub bAdd_Click(sender As Object, e As EventArgs) Handles bAdd.Click
        Dim f As New ta_detail_absent_ask
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim dtFrom As Date = periodFrom(id_period)
            Dim dtTo As Date = periodTo(id_period)
            If f.dtpDate.Value > dtTo Or f.dtpDate.Value < dtFrom Then
                MsgBox("วันที่ไม่อยู่ในช่วงเวลาของงวด!", MsgBoxStyle.Exclamation, "")
                Exit Sub
            End If

            mSql = "SELECT ondate"
            mSql += " FROM c_ta_absent"
            mSql += " WHERE id_period='" & id_period & "'"
            mSql += " AND id_emp='" & id_emp & "'"
            mSql += " AND ondate='" & Format(f.dtpDate.Value, mySqlDate) & "'"
            Dim dt As DataTable = dbSELECT(mSql)
            If dt.Rows.Count > 0 Then
                MsgBox("มีอยู่แล้ว!", MsgBoxStyle.Exclamation, "")
                Exit Sub
            End If

            mSql = "INSERT INTO c_ta_absent(id_period, id_emp, name, ondate, remark)"
            mSql &= " VALUES('" & id_period & "',"
            mSql &= "'" & id_emp & "',"
            ' Single quotes are doubled so the text stays one SQL literal; tName.Text is stored in
            ' the name column.
            mSql &= "'" & Replace(tName.Text, "'", "''") & "',"
            mSql &= "'" & Format(f.dtpDate.Value, mySqlDate) & "',"
            mSql &= "'" & Replace(f.tRemark.Text, "'", "''") & "')"
            dbSAVE(mSql)

            ' The grid is refreshed first because updateAbsentCntTA takes its count from the
            ' grid's row count.
            refreshList()

            updateAbsentCntTA()
        End If
    End Sub

    ''' <summary>
    ''' Writes the grid's row count into cnt_absent, so callers must refresh the grid before calling
    ''' it.
    ''' </summary>
    Sub updateAbsentCntTA()
        mSql = " UPDATE c_ta"
        mSql += " SET cnt_absent = " & DataGridView1.RowCount
        mSql += " WHERE id_period='" & id_period & "'"
        mSql += " AND id_emp='" & id_emp & "'"
        dbSAVE(mSql)
    End Sub

    Private Sub tTot_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tTot.KeyPress
        inputNumericOnly(sender, e)
    End Sub

    ''' <summary>
    ''' The date is locked in the dialog because it is part of the WHERE key, so only the remark can
    ''' change. The list is reloaded even when the dialog is cancelled.
    ''' </summary>
    Private Sub bEdit_Click(sender As Object, e As EventArgs) Handles bEdit.Click
        If DataGridView1.RowCount = 0 Then Exit Sub
        DataGridView1.Focus()

        Dim ondate As Date = DataGridView1(colDate, DataGridView1.CurrentCell.RowIndex).Value
        Dim remark As String = DataGridView1(colRemark, DataGridView1.CurrentCell.RowIndex).Value.ToString

        Dim f As New ta_detail_absent_ask
        f.dtpDate.Enabled = False
        f.dtpDate.Value = ondate
        f.tRemark.Text = remark
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            mSql = " UPDATE c_ta_absent"
            mSql += " SET remark = '" & Replace(f.tRemark.Text, "'", "''") & "'"
            mSql += " WHERE id_period='" & id_period & "'"
            mSql += " AND id_emp='" & id_emp & "'"
            mSql += " AND ondate='" & Format(ondate, mySqlDate) & "'"
            dbSAVE(mSql)

        End If
        refreshList()
    End Sub

    Private Sub bRemove_Click(sender As Object, e As EventArgs) Handles bRemove.Click
        If DataGridView1.RowCount = 0 Then Exit Sub
        DataGridView1.Focus()

        Dim ondate As Date = DataGridView1(colDate, DataGridView1.CurrentCell.RowIndex).Value

        ' The prompt shows the date in myDateFormat, while the SQL below uses mySqlDate.
        If MsgBox("ลบรายการ [ " & Format(ondate, myDateFormat) & " ]?", vbYesNo, "") = MsgBoxResult.Yes Then

            mSql = " DELETE FROM c_ta_absent"
            mSql += " WHERE id_period='" & id_period & "'"
            mSql += " AND id_emp='" & id_emp & "'"
            mSql += " AND ondate='" & Format(ondate, mySqlDate) & "'"
            dbSAVE(mSql)

            refreshList()

            updateAbsentCntTA()

            ' When no days remain, the amount and count are reset to zero in both c_ta and tTot.
            ' This keeps the save rule that a nonzero amount needs listed days.
            If DataGridView1.Rows.Count = 0 Then
                tTot.Text = "0"
                mSql = " UPDATE c_ta"
                mSql += " SET amt_absent = 0,"
                mSql += "     cnt_absent = 0"
                mSql += " WHERE id_period='" & id_period & "'"
                mSql += " AND id_emp='" & id_emp & "'"
                dbSAVE(mSql)
            End If

            MsgBox(lg("Done", "เรียบร้อย"), MsgBoxStyle.Information, "")
        End If
    End Sub
End Class
