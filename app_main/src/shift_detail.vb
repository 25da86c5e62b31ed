Imports System.Data.SqlClient
Imports System.Drawing.Text
Imports fn

Public Class shift_detail

    ''' <summary>
    ''' Key of the shift in c_shift and c_shift_detail; for an existing shift it is set before the
    ''' form loads, and in ADD mode the load handler replaces it with a fresh getID() value.
    ''' </summary>
    Public id As String = ""
    ''' <summary>
    ''' Chooses the Load path and the Save statement; bAdd_Click switches it from ADD to EDIT once
    ''' the header row has been written.
    ''' </summary>
    Public actionMode As String = "" '"EDIT","ADD"

    Dim sysName As String = "SHIFT"
    Dim applicationName As String = "Work Shift"
    ''' <summary>
    ''' Grid column positions; they match the SELECT order in refreshDetail (timeFrom, timeTo,
    ''' types).
    ''' </summary>
    Dim colFrom As Integer = 0
    Dim colTo As Integer = 1
    Dim colType As Integer = 2

    ''' <summary>
    ''' Minute totals filled by calSum and read by bAdd_Click for the 24-hour limit, so they reflect
    ''' the grid as of the last refresh.
    ''' </summary>
    Dim sumMinWork As Double = 0
    Dim sumMinBreak As Double = 0

    Private Sub shift_detail_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' Re-applies the form's resource texts to each top-level control for any language other
        ' than English.
        If currentLanguage <> "en" Then
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(Me.GetType)
            For Each ctl As Control In Controls
                resources.ApplyResources(ctl, ctl.Name, (New System.Globalization.CultureInfo(currentLanguage)))
            Next
        End If

        If actionMode = "EDIT" Then
            Dim dt As DataTable = dbSELECT("SELECT * FROM c_shift WHERE id='" & id & "'")
            If dt.Rows.Count <> 0 Then
                If Not IsDBNull(dt.Rows(0)("name")) Then
                    tName.Text = dt.Rows(0)("name").ToString
                End If
                If Not IsDBNull(dt.Rows(0)("remark")) Then
                    tRemark.Text = dt.Rows(0)("remark").ToString
                End If
                If Not IsDBNull(dt.Rows(0)("isDaily")) Then
                    ' isDaily is stored as an integer; any nonzero value checks the box.
                    cbDaily.Checked = Convert.ToInt32(dt.Rows(0)("isDaily")) <> 0
                End If
            End If
        End If

        ' The new id must exist before refreshDetail and the attachment control use it; at that
        ' point no detail rows or attachments match it yet.
        If actionMode = "ADD" Then
            id = getID()
        End If

        ' Fills the grid and the totals label, and also writes hrs_day for this id through calSum.
        refreshDetail()

        CtrlAttachFile1.AddLogApp = Me.Name
        CtrlAttachFile1.attachID = id
        CtrlAttachFile1.attachTable = "attachShift"
        CtrlAttachFile1.listAttchFile()

        Me.KeyPreview = True
        Me.ActiveControl = Label1
    End Sub

    Private Sub bSave_Click(sender As Object, e As EventArgs) Handles bSave.Click

        ' Both checks run before the confirmation prompt, so an unnamed or empty shift is never
        ' written.
        If tName.Text = "" Then
            MsgBox("ต้องใส่ [ ชื่อกะ ]!", vbExclamation, "")
            Exit Sub
        End If

        If DataGridView1.Rows.Count = 0 Then
            MsgBox("ต้องมี [ รายการ ] อย่างน้อย 1 รายการ!", vbExclamation, "")
            Exit Sub
        End If

        ' Name and remark have single quotes doubled so the text fits inside the SQL string
        ' literals.
        If MsgBox(lg("Save?", "บันทึกข้อมูล?"), vbYesNo, "") = vbYes Then
            If actionMode = "ADD" Then
                mSql = "INSERT INTO c_shift(id, name, isDaily, remark)"
                mSql += " VALUES('" & id & "',"
                mSql += "'" & Replace(tName.Text, "'", "''") & "',"
                mSql += Convert.ToInt32(cbDaily.Checked) & ","
                mSql += "'" & Replace(tRemark.Text, "'", "''") & "')"
                dbSAVE(mSql)
                addLog(sysName, id, "สร้างกะทำงาน [ " & tName.Text & " ]")

            End If

            ' After the first item is added in ADD mode, bAdd_Click has already inserted the
            ' header and set EDIT, so Save then updates that row instead of inserting it again.
            If actionMode = "EDIT" Then

                mSql = "UPDATE c_shift"
                mSql += " SET name = '" & Replace(tName.Text, "'", "''") & "',"
                mSql += "     isDaily=" & Convert.ToInt32(cbDaily.Checked) & ","
                mSql += "     remark='" & Replace(tRemark.Text, "'", "''") & "'"
                mSql += " WHERE id='" & id & "'"
                dbSAVE(mSql)
                addLog(sysName, id, "แก้ไขกะทำงาน [ " & tName.Text & " ]")

            End If

            MsgBox(lg("Done", "เรียบร้อย"), vbInformation, "")

        End If
    End Sub

    ''' <summary>
    ''' Works because KeyPreview is set on load; setting DialogResult closes the form when it was
    ''' opened with ShowDialog.
    ''' </summary>
    Private Sub MyBase_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            DialogResult = DialogResult.Cancel
        End If
    End Sub

    ''' <summary>
    ''' Sums minutes for each grid row by its type, case-insensitively; rows typed neither work nor
    ''' break are ignored. An empty grid gives zero for both totals.
    ''' </summary>
    Sub calSum()
        sumMinWork = 0
        sumMinBreak = 0
        For Each r As DataGridViewRow In DataGridView1.Rows
            Dim dFrom As Date = CDate(r.Cells(colFrom).Value)
            Dim dTo As Date = CDate(r.Cells(colTo).Value)

            If LCase(r.Cells(colType).Value) = "work" Then
                sumMinWork += DateDiff(DateInterval.Minute, dFrom, dTo)
            End If

            If LCase(r.Cells(colType).Value) = "break" Then
                sumMinBreak += DateDiff(DateInterval.Minute, dFrom, dTo)
            End If

        Next

        ' Hours are rounded up only for display; for example, 450 work minutes shows as 8.
        lSum.Text = lg("Total work hours = " & Math.Ceiling(sumMinWork / 60) & " / break hours = " & Math.Ceiling(sumMinBreak / 60), "รวมชั่วโมงทำงาน = " & Math.Ceiling(sumMinWork / 60) & " / ชั่วโมงพัก = " & Math.Ceiling(sumMinBreak / 60))
        ' Stores the unrounded work hours, so 450 minutes saves 7.5; if c_shift has no row for
        ' this id yet, no row changes.
        dbSAVE("UPDATE c_shift SET hrs_day=" & sumMinWork / 60 & " WHERE id='" & id & "'")
    End Sub

    Sub refreshDetail()
        Dim dt As DataTable
        dt = dbSELECT("SELECT timeFrom, timeTo, types FROM c_shift_detail WHERE id='" & id & "' ORDER BY id_item")
        ' With no detail rows the grid is unbound, and calSum then resets both totals to zero.
        If dt.Rows.Count <> 0 Then
            DataGridView1.DataSource = dt
        Else
            DataGridView1.DataSource = Nothing
        End If

        calSum()
    End Sub

    ''' <summary>
    ''' Runs for each cell being painted and recolours every row each time: green for work,
    ''' orange-red for break, matched case-insensitively.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting

        For Each r As DataGridViewRow In DataGridView1.Rows
            If "work" = LCase(r.Cells("types").Value.ToString) Then
                r.DefaultCellStyle.ForeColor = Color.Green
            End If

            If "break" = LCase(r.Cells("types").Value.ToString) Then
                r.DefaultCellStyle.ForeColor = Color.OrangeRed
            End If

        Next


        ' Column headers and formats are set here because the grid columns are generated when the
        ' DataSource is bound.
        DataGridView1.ColumnHeadersVisible = True

        DataGridView1.Columns(colType).HeaderText = lg("Type", "ประเภท")
        DataGridView1.Columns(colType).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        DataGridView1.Columns(colFrom).HeaderText = lg("From", "จากเวลา")
        DataGridView1.Columns(colFrom).Width = 100
        DataGridView1.Columns(colFrom).DefaultCellStyle.Format = "HH:mm"
        DataGridView1.Columns(colFrom).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns(colTo).HeaderText = lg("To", "ถึงเวลา")
        DataGridView1.Columns(colTo).Width = 100
        DataGridView1.Columns(colTo).DefaultCellStyle.Format = "HH:mm"
        DataGridView1.Columns(colTo).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


    End Sub

    ''' <summary>
    ''' Adds one time span chosen in shift_detail_ask, after normalising it onto a two-day window,
    ''' checking it against stored spans, and checking the 24-hour total.
    ''' </summary>
    Private Sub bAdd_Click(sender As Object, e As EventArgs) Handles bAdd.Click

        Dim f As New shift_detail_ask
        f.tName.Text = tName.Text
        If f.ShowDialog = DialogResult.OK Then

            ' The anchor is midnight of 30/01/2000, or the earliest stored timeFrom of this shift
            ' when items exist.
            Dim dDefault As Date = New Date(2000, 1, 30)

            Dim dt As DataTable = dbSELECT("SELECT timeFrom FROM c_shift_detail WHERE id='" & id & "' ORDER BY timeFrom")
            If dt.Rows.Count <> 0 Then
                dDefault = CDate(dt.Rows(0)("timeFrom"))
            End If


            Dim inRange As Boolean = False
            ' Only the clock time of each picker is kept, placed on 30/01/2000 so all spans share
            ' one base date.
            Dim dInFrom As Date = DateTime.ParseExact("30/01/2000 " & Format(f.dtpFrom.Value, "HH:mm"), "dd/MM/yyyy HH:mm", System.Globalization.DateTimeFormatInfo.InvariantInfo)
            Dim dInTo As Date = DateTime.ParseExact("30/01/2000 " & Format(f.dtpTo.Value, "HH:mm"), "dd/MM/yyyy HH:mm", System.Globalization.DateTimeFormatInfo.InvariantInfo)

            ' Times before the anchor move to the next day. With a stored start of 22:00, a new
            ' 01:00–05:00 becomes 31/01 01:00–05:00, so it sorts after the 22:00 item.
            If dInFrom < dDefault Then
                dInFrom = DateAdd(DateInterval.Day, 1, dInFrom)
            End If

            If dInTo < dDefault Then
                dInTo = DateAdd(DateInterval.Day, 1, dInTo)
            End If

            ' A span that crosses midnight gets its end moved forward. With no items, 22:00–06:00
            ' becomes 30/01 22:00 to 31/01 06:00, which is 480 minutes.
            If dInFrom > dInTo Then
                dInTo = DateAdd(DateInterval.Day, 1, dInTo)
            End If

            ' Each stored span goes to isTimeOverlap, and a single true result rejects the new
            ' item.
            dt = dbSELECT("SELECT timeFrom, timeTo FROM c_shift_detail WHERE id='" & id & "' ORDER BY timeFrom")
            If dt.Rows.Count <> 0 Then
                For i As Integer = 0 To dt.Rows.Count - 1

                    Dim dFrom As Date = CDate(dt.Rows(i)("timeFrom"))
                    Dim dTo As Date = CDate(dt.Rows(i)("timeTo"))

                    If isTimeOverlap(dInFrom, dInTo, dFrom, dTo) = True Then
                        inRange = True
                    End If

                Next

                If inRange = True Then
                    MsgBox(lg("Time overlapping with exist item!", "ช่วงเวลาไปคาบเกี่ยวกับช่วงเวลาของกะทำงานที่มีอยู่แล้ว!"), vbExclamation, "")
                    Exit Sub
                End If


            End If


            ' Adds the new span's minutes to the current totals and divides by 60. For example,
            ' 480 work plus 60 break plus a 960-minute span gives 1500/60 = 25, which is rejected.
            If Math.Ceiling(sumMinWork + sumMinBreak + DateDiff(DateInterval.Minute, dInFrom, dInTo)) / 60 > 24 Then
                MsgBox(lg("Total hours must less than 24!", "รวมเวลาทั้งหมด ต้องไม่เกิน 24 ชั่วโมง!"), vbExclamation, "")
                Exit Sub
            End If


            If (tName.Text = "") Then
                MsgBox("ต้องใส่ [ ชื่อกะ ]!", vbExclamation, "")
                Exit Sub
            End If

            mSql = "INSERT INTO c_shift_detail(id, id_item, types, timeFrom, timeTo)"
            mSql += " VALUES('" & id & "',"
            ' Each item gets its own id_item from getID(); this is also the order refreshDetail
            ' lists items in.
            mSql += "'" & getID() & "',"
            mSql += "'" & IIf(f.rdWork.Checked, "Work", "Break") & "',"
            mSql += "'" & Format(dInFrom, mySqlTime) & "',"
            mSql += "'" & Format(dInTo, mySqlTime) & "')"
            dbSAVE(mSql)
            addLog(sysName, id, "เพิ่มรายการในกะการทำงาน [ " & Format(dInFrom, "HH:mm") & " - " & Format(dInTo, "HH:mm") & " ]")

            ' The first item added to a new shift also creates its header row from the current
            ' name, daily flag and remark, and then switches the form to EDIT.
            dt = dbSELECT("SELECT id FROM c_shift WHERE id='" & id & "'")
            If dt.Rows.Count = 0 Then

                mSql = "INSERT INTO c_shift(id, name, isDaily, remark)"
                mSql += " VALUES('" & id & "',"
                mSql += "'" & Replace(tName.Text, "'", "''") & "',"
                mSql += Convert.ToInt32(cbDaily.Checked) & ","
                mSql += "'" & Replace(tRemark.Text, "'", "''") & "')"
                dbSAVE(mSql)
                addLog(sysName, id, "สร้างกะทำงาน [ " & tName.Text & " ]")
                actionMode = "EDIT"
            End If

            refreshDetail()

        End If
    End Sub

    ''' <summary>
    ''' Also runs on a grid double-click. It edits the row under the current cell, and only the
    ''' work/break type can change.
    ''' </summary>
    Private Sub bEdit_Click(sender As Object, e As EventArgs) Handles bEdit.Click, DataGridView1.MouseDoubleClick

        If DataGridView1.RowCount = 0 Then
            Exit Sub
        End If

        DataGridView1.Focus()

        Dim dFrom As Date
        dFrom = CDate(DataGridView1(colFrom, DataGridView1.CurrentCell.RowIndex).Value)

        Dim dTo As Date
        dTo = CDate(DataGridView1(colTo, DataGridView1.CurrentCell.RowIndex).Value)

        Dim sType As String
        sType = DataGridView1(colType, DataGridView1.CurrentCell.RowIndex).Value.ToString


        Dim f As New shift_detail_ask
        ' The times are shown but locked, because the UPDATE finds the row by its original
        ' timeFrom.
        f.dtpFrom.Enabled = False
        f.dtpTo.Enabled = False
        f.tName.Text = tName.Text
        f.dtpFrom.Value = dFrom
        f.dtpTo.Value = dTo
        If LCase(sType) = "work" Then
            f.rdWork.Checked = True
        Else
            f.rdWork.Checked = False
        End If


        If f.ShowDialog = DialogResult.OK Then

            ' Rows are matched by shift id and timeFrom, so every detail row of the shift with
            ' that start time is changed.
            mSql = "UPDATE c_shift_detail"
            mSql += " SET types='" & IIf(f.rdWork.Checked, "Work", "Break") & "'"
            mSql += " WHERE id='" & id & "'"
            mSql += " AND timeFrom='" & Format(dFrom, mySqlTime) & "'"
            dbSAVE(mSql)
            addLog(sysName, id, "แก้ไขรายการในกะการทำงาน [ " & Format(dFrom, "HH:mm") & " - " & Format(dTo, "HH:mm") & " ]")

            refreshDetail()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the current row after confirmation, matching it by shift id and timeFrom as
    ''' bEdit_Click does.
    ''' </summary>
    Private Sub bRemove_Click(sender As Object, e As EventArgs) Handles bRemove.Click

        If DataGridView1.RowCount = 0 Then
            Exit Sub
        End If

        DataGridView1.Focus()

        Dim dFrom As Date
        dFrom = CDate(DataGridView1(colFrom, DataGridView1.CurrentCell.RowIndex).Value)

        Dim dTo As Date
        dTo = CDate(DataGridView1(colTo, DataGridView1.CurrentCell.RowIndex).Value)

        If MsgBox("ลบรายการ [ " & Format(dFrom, "HH:mm") & " - " & Format(dTo, "HH:mm") & " ] ?", vbYesNo, "") = vbYes Then
            ' The timeFrom taken from the grid is formatted with mySqlTime, so it matches the
            ' value that was stored when the item was inserted.
            dbSAVE("DELETE FROM c_shift_detail WHERE id='" & id & "' AND timeFrom='" & Format(dFrom, mySqlTime) & "'")
            addLog(sysName, id, "ลบรายการในกะการทำงาน [ " & Format(dFrom, "HH:mm") & " - " & Format(dTo, "HH:mm") & " ] (delete)")
            MsgBox(lg("Done", "เรียบร้อย"), vbInformation, "")
            refreshDetail()
        End If
    End Sub

End Class
