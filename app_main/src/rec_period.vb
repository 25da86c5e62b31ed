' Shows the monthly room-billing periods from c_room_period in a grid. It lets the user add a
' period, delete one that is not yet closed, export the table to CSV or open the log. Adding a
' period runs addPeriod on a worker thread, which inserts the period and then one c_room_pay row
' for each active contract. The room details for those rows come from dtRoom, which is read once
' when the form is created and shared by the four lookup functions at the end. Because of this, a
' room changed after the form opened is billed from its old values.
Imports System.ComponentModel
Imports System.Threading
Imports fn

Public Class rec_period
    Dim sysName As String = "DORM_PERIOD"
    Dim applicationName As String = "Dorm Period"
    ''' <summary>
    ''' Passed to refreshList as the tail of its WHERE clause, so it must begin with a clause that
    ''' can follow "WHERE 1=1".
    ''' </summary>
    Dim whereText As String = " ORDER BY name DESC"
    ''' <summary>
    ''' These column indexes follow the column order of the SELECT in refreshList: name, dayFrom,
    ''' dayTo, status, id.
    ''' </summary>
    Dim colName As Integer = 0
    Dim colFrom As Integer = 1
    Dim colTo As Integer = 2
    Dim colStatus As Integer = 3
    Dim colId As Integer = 4
    ''' <summary>
    ''' Runs when the form is constructed, before Load.
    ''' </summary>
    Dim dtRoom As DataTable = drarobex.dbSELECT("SELECT * FROM c_room")

    Private Sub rec_period_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Applies the Thai resources only to the controls directly in Controls, not to their
        ' children.
        If drarobex.currentLanguage = "th" Then
            Dim resources As ComponentResourceManager = New ComponentResourceManager(Me.GetType())
            For Each ctrl As Control In Controls
                resources.ApplyResources(ctrl, ctrl.Name, New Globalization.CultureInfo(drarobex.currentLanguage))
            Next
        End If
        refreshList(whereText)
        ' Lets the form see key presses before the focused control does, so MyBase_KeyDown can
        ' catch Escape.
        Me.KeyPreview = True
    End Sub

    Sub refreshList(whereText As String)
        Dim dt = drarobex.dbSELECT("SELECT name, dayFrom, dayTo, status, id FROM c_room_period WHERE 1=1 " + whereText)

        ' An empty result unbinds the grid, which leaves it with no columns, so CellFormatting
        ' does not run against missing columns.
        If dt.Rows.Count <> 0 Then
            DataGridView1.DataSource = dt
        Else
            DataGridView1.DataSource = Nothing
        End If
    End Sub

    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        ' Runs on every cell-format event and recolours every row by its status text: green for
        ' the closed status, orange-red for the waiting status.
        For Each row As DataGridViewRow In DataGridView1.Rows
            If "ปิดงวดแล้ว" = CStr(row.Cells("status").Value) Then
                row.DefaultCellStyle.ForeColor = Color.Green
            End If
            If "รอ" = CStr(row.Cells("status").Value) Then
                row.DefaultCellStyle.ForeColor = Color.OrangeRed
            End If
        Next
        DataGridView1.ColumnHeadersVisible = True
        DataGridView1.Columns(colName).HeaderText = drarobex.lg("Name", "ชื่อ")
        DataGridView1.Columns(colName).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        DataGridView1.Columns(colName).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colFrom).HeaderText = drarobex.lg("From", "จาก")
        DataGridView1.Columns(colFrom).Width = 100
        DataGridView1.Columns(colFrom).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colFrom).DefaultCellStyle.Format = drarobex.myDateFormat
        DataGridView1.Columns(colTo).HeaderText = drarobex.lg("To", "ถึง")
        DataGridView1.Columns(colTo).Width = 100
        DataGridView1.Columns(colTo).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colTo).DefaultCellStyle.Format = drarobex.myDateFormat
        DataGridView1.Columns(colStatus).HeaderText = drarobex.lg("Status", "สถานะ")
        DataGridView1.Columns(colStatus).Width = 110
        DataGridView1.Columns(colStatus).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' The id and status columns stay bound, because SelectionChanged and tsbDelete_Click read
        ' them by index, but they are hidden from view.
        DataGridView1.Columns(colId).Visible = False
        DataGridView1.Columns(colStatus).Visible = False
    End Sub

    Private Sub DataGridView1_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView1.SelectionChanged
        If DataGridView1.Rows.Count = 0 Then Exit Sub
        If DataGridView1.RowCount = 0 Then
            Exit Sub
        End If
        ' Rebinding the grid (refreshList) raises this with no current cell under Mono.
        If DataGridView1.CurrentCell Is Nothing Then Exit Sub
        DataGridView1.Focus()
        ' The status is read from the hidden column, so a closed row turns off the delete button.
        Dim status As String = DataGridView1(colStatus, DataGridView1.CurrentCell.RowIndex).Value.ToString
        If "ปิดงวดแล้ว" = status Then
            tsbDelete.Enabled = False
        Else
            tsbDelete.Enabled = True
        End If
    End Sub
    Private Sub tbLOG_Click(sender As Object, e As EventArgs) Handles tbLOG.Click
        Dim myLog As New tool.log
        myLog.targetName = applicationName 'ให้แสดงเฉพาะ target นี้
        myLog.targetID = ""
        myLog.targetModule = sysName 'ให้แสดงเฉพาะ module นี้
        myLog.StartPosition = FormStartPosition.CenterScreen
        myLog.ShowDialog()
        myLog.Dispose()
    End Sub
    ''' <summary>
    ''' Exports every column of c_room_period, not just the ones the grid shows. The data is put
    ''' into a hidden grid on the form, because ExportToCSV takes a DataGridView.
    ''' </summary>
    Private Sub tsbExcel_Click(sender As Object, e As EventArgs) Handles tsbExcel.Click
        Dim dt = drarobex.dbSELECT("SELECT * FROM c_room_period ORDER BY name DESC")
        Dim dg As New DataGridView
        Me.Controls.Add(dg)
        dg.Visible = False
        dg.DataSource = dt

        drarobex.ExportToCSV(dg, "myData.csv")
        dg.Dispose()
    End Sub

    Private Sub tsbADD_Click(sender As Object, e As EventArgs) Handles tsbADD.Click
        Dim f As New payroll_period_ask
        Dim rs = f.ShowDialog()
        If rs = DialogResult.OK Then
            ' The period name is the chosen month in yyyy-MM form, so any day picked in March
            ' gives a name ending in "-03". addPeriod uses this name to detect duplicates.
            Dim period As String = Format(f.dtpPeriod.Value, "yyyy-MM")

            Dim dateMonth As Date = f.dtpPeriod.Value
            ' Starting a thread keeps the form responsive during the inserts; all UI work on that
            ' thread goes through invokeMe.
            Dim t As New Thread(Sub() addPeriod(period, dateMonth))
            t.Start()
        End If
    End Sub

    Private Sub tsbDelete_Click(sender As Object, e As EventArgs) Handles tsbDelete.Click
        If DataGridView1.RowCount = 0 Then
            Exit Sub
        End If
        DataGridView1.Focus()
        ' The id and name come from the grid, but the status is read again from the database
        ' below, so a period closed since the list was loaded is still protected.
        Dim id As String = DataGridView1(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim name As String = DataGridView1(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim dt = drarobex.dbSELECT("SELECT status FROM c_room_period WHERE id='" + id.Replace("'", "''") + "'")
        If dt.Rows.Count <> 0 Then
            If dt.Rows(0)("status").ToString = "ปิดงวดแล้ว" Then
                MsgBox("ลบไม่ได้! เพราะได้ปิดงวดไปแล้ว [ " + name + " ] ไปแล้ว", vbInformation, "")
                Exit Sub
            End If
        End If
        ' The row is deleted only after the user confirms; the action is then logged and the list
        ' reloaded.
        If MsgBox("ลบงวด [ " + name + " ] ? ", MsgBoxStyle.OkCancel, "") = MsgBoxResult.Ok Then
            drarobex.dbSAVE("DELETE FROM c_room_period WHERE id='" + id.Replace("'", "''") + "'")
            drarobex.addLog(sysName, "", "ลบงวด [ " + name + " ] (delete)")
            MsgBox(drarobex.lg("Done", "เรียบร้อย"), vbInformation, "")
            refreshList(whereText)
        End If
    End Sub

    Private Sub MyBase_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Setting DialogResult closes the form when it was opened with ShowDialog.
        If e.KeyCode = Keys.Escape Then Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Runs the action on the UI thread only when called from another thread; called on the UI
    ''' thread, it does not run the action at all, so only worker-thread code can use it.
    ''' </summary>
    Public Overloads Sub invokeMe(ByVal iaction As System.Action)
        If Me.InvokeRequired Then
            Me.Invoke(iaction)
        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker thread started by tsbADD_Click, so every UI change, message boxes too,
    ''' goes through invokeMe; the database calls run on that thread.
    ''' </summary>
    Sub addPeriod(ByVal periodName As String, ByVal ondate As Date)
        Dim mSql As String = ""
        invokeMe(Sub() Me.ProgressBar1.Visible = True)
        invokeMe(Sub() Me.ProgressBar1.Value = 5)

        ' A period whose name already exists stops the whole run before any insert.
        Dim dtCheck = drarobex.dbSELECT("SELECT name FROM c_room_period WHERE name='" + periodName + "'")
        If dtCheck.Rows.Count <> 0 Then
            invokeMe(Sub() MsgBox("งวดการจ่าย มีอยู่แล้ว !", vbExclamation, ""))
            Exit Sub
        End If

        Dim idPeriod As String = drarobex.getID()
        ' The period covers the whole month of the chosen day. For December the end is January 1
        ' of the next year minus one day, which gives the 31st; for other months it is the first
        ' of the next month minus one day.
        Dim dateFrom As Date = New Date(ondate.Year, ondate.Month, 1)
        Dim dateTo As Date
        If ondate.Month = 12 Then
            Dim dx As Date = New Date(ondate.Year + 1, 1, 1)
            dateTo = dx.AddDays(-1)
        Else
            Dim dx As Date = New Date(ondate.Year, ondate.Month + 1, 1)
            dateTo = dx.AddDays(-1)
        End If

        mSql = "INSERT INTO c_room_period(id, name, dayFrom, dayTo, status)"
        mSql += " VALUES('" & idPeriod & "',"
        mSql += "'" & periodName & "',"
        mSql += "'" & Format(dateFrom, drarobex.mySqlDate) & "',"
        mSql += "'" & Format(dateTo, drarobex.mySqlDate) & "',"
        ' A new period always starts with the waiting status, so it can be deleted until it is
        ' closed.
        mSql += "'รอ')"
        drarobex.dbSAVE(mSql)

        drarobex.addLog(sysName, "", "สร้างงวดการจ่ายเงินเดือน [ " & periodName & " ]")

        invokeMe(Sub() Me.ProgressBar1.Value = 20)

        'ข้อมูลผู้เช่า
        Dim dtContract = drarobex.dbSELECT("SELECT * FROM c_room_contract WHERE isdone_contract=1 AND isdone_out IS NULL")
        Dim indx As String = drarobex.getID()
        Dim count As Integer = 0

        Dim meterElect As Double = 0
        Dim meterWater As Double = 0
        'ดึงราคาค่าน้ำค่าไฟ
        Dim dt = drarobex.dbSELECT("SELECT * FROM c_room_unitprice")
        ' Needs at least one row in c_room_unitprice; only the first row's prices are used.
        Dim priceWater As Double = dt.Rows(0)("water")
        Dim priceElect As Double = dt.Rows(0)("elect")
        Dim priceCentral As Double = dt.Rows(0)("central")
        Dim priceOther As Double = dt.Rows(0)("other")

        Dim vat As Double = drarobex.getVAT

        Dim fixElect As Double = 0
        Dim fixWater As Double = 0

        Dim Rate As Integer = 20
        ' The 80 points left after 20 are split evenly among the contracts. With 3 contracts the
        ' step is Floor(80/3)=26, so the bar shows 46, 72 and 98, then 100 at the end. With none,
        ' the divisor becomes 1 and the loop never runs.
        Dim step_progress As Integer = Math.Floor(80 / IIf(dtContract.Rows.Count <> 0, dtContract.Rows.Count, 1))

        For Each row As DataRow In dtContract.Rows
            Rate += step_progress
            invokeMe(Sub() Me.ProgressBar1.Value = Rate)
            ' Each id is the base and the counter: with a base of B the rows get B1, B2, B3.
            count += 1
            meterElect = getLastElect(row("id_room"))
            meterWater = getLastWater(row("id_room"))

            mSql = "INSERT INTO c_room_pay(id, id_period, datefrom, dateto, id_room, guest_name, id_contract, pay_every, amt_room, amt_water, amt_elect, amt_central, amt_other,"
            mSql += "meterwater_from, meterwater_to, meterelect_from, meterelect_to,"
            mSql += "meterwater_unitprice, meterelect_unitprice,"
            mSql += "vat)"

            ' Every pay row in this run shares one base id from getID, with the counter added
            ' after it.
            mSql += " VALUES('" & indx & count & "',"
            mSql += "'" & idPeriod & "',"
            mSql += "'" & Format(dateFrom, drarobex.mySqlDate) & "',"
            mSql += "'" & Format(dateTo, drarobex.mySqlDate) & "',"
            mSql += "'" & row("id_room") & "',"
            mSql += "'" & row("guest_name").ToString().Replace("'", "''") & "',"
            mSql += "'" & row("id") & "',"
            mSql += "'" & row("pay_every") & "',"
            mSql += "" & row("price") & ","

            ' A room with the fixed-water flag is charged its fixed monthly amount; other rooms
            ' start at 0 and are billed by meter later.
            fixWater = amtFixWater(row("id_room"))
            If 0.0 = fixWater Then
                mSql += "0,"
            Else
                mSql += "" & fixWater & ","
            End If
            fixElect = amtFixElect(row("id_room"))
            If 0.0 = fixElect Then
                mSql += "0,"
            Else
                mSql += "" & fixElect & ","
            End If

            mSql += "" & priceCentral & ","
            mSql += "" & priceOther & ","
            ' The start and end readings are both set to the room's last meter reading, so each
            ' new row starts with zero usage.
            mSql += "" & meterWater & ","
            mSql += "" & meterWater & ","
            mSql += "" & meterElect & ","
            mSql += "" & meterElect & ","
            mSql += "" & priceWater & ","
            mSql += "" & priceElect & ","
            ' The unit prices and VAT are copied into each row, so later price changes do not
            ' alter bills already created.
            mSql += "" & vat & ")"
            drarobex.dbSAVE(mSql)
        Next

        ' The list is refreshed on the UI thread before the bar is hidden and the final message
        ' shown.
        invokeMe(Sub() refreshList(whereText))
        invokeMe(Sub() Me.ProgressBar1.Value = 100)
        invokeMe(Sub() Me.ProgressBar1.Visible = False)
        invokeMe(Sub() MsgBox("เรียบร้อย " & periodName & " - " & ondate, MsgBoxStyle.Information, ""))
    End Sub

    ''' <summary>
    ''' Scans dtRoom for the room and returns its last electricity reading, or 0 when no room
    ''' matches.
    ''' </summary>
    Public Function getLastElect(ByVal id_room As String) As Double
        Dim re As Double = 0.0
        For Each row As DataRow In dtRoom.Rows
            If row("id") = id_room Then
                re = row("lastmeter_elect")
                Exit For
            End If
        Next
        Return re
    End Function
    ''' <summary>
    ''' Same scan as getLastElect, but for the last water reading.
    ''' </summary>
    Public Function getLastWater(ByVal id_room As String) As Double
        Dim re As Double = 0.0
        For Each row As DataRow In dtRoom.Rows
            If row("id") = id_room Then
                re = row("lastmeter_water")
                Exit For
            End If
        Next
        Return re
    End Function
    ''' <summary>
    ''' Returns 0 for a missing room or a room whose fixed-electricity flag is 0; otherwise returns
    ''' the room's fixed monthly electricity amount.
    ''' </summary>
    Public Function amtFixElect(ByVal id_room As String) As Double
        Dim re As Double = 0.0
        For Each row As DataRow In dtRoom.Rows
            If row("id") = id_room Then
                If 0 = CInt(row("is_fix_elect")) Then
                    re = 0.0
                Else
                    re = row("fix_month_elect")
                End If
                Exit For
            End If
        Next
        Return re
    End Function
    ''' <summary>
    ''' Works like amtFixElect, using the water flag and the fixed monthly water amount.
    ''' </summary>
    Public Function amtFixWater(ByVal id_room As String) As Double
        Dim re As Double = 0.0
        For Each row As DataRow In dtRoom.Rows
            If row("id") = id_room Then
                If 0 = CInt(row("is_fix_water")) Then
                    re = 0.0
                Else
                    re = row("fix_month_water")
                End If
                Exit For
            End If
        Next
        Return re
    End Function
End Class
