' Edits one room record in table c_room, adding a new row or changing an existing one. Callers set
' id and actionMode before the form loads. Load reads both: in EDIT it fills the controls from the
' row, and in ADD it creates a fresh id. It then binds the picture and attachment controls to that
' id. Save checks the name, price and capacity, builds an INSERT or UPDATE string in
' drarobex.mSql, runs it through dbSAVE, logs the action under sysName and closes the form.
Imports fn

Public Class room_detail
    ''' <summary>
    ''' Key of the c_room row. The caller supplies it for EDIT; in ADD mode Load overwrites it with
    ''' a new value.
    ''' </summary>
    Public id As String = ""
    ''' <summary>
    ''' Only "ADD" and "EDIT" are acted on. With any other value Load reads no row and creates no
    ''' id, and Save only confirms, shows the done message and closes.
    ''' </summary>
    Public actionMode As String = ""
    ''' <summary>
    ''' Passed to addLog and to the attachment control as the log system name.
    ''' </summary>
    Dim sysName As String = "DORM"
    Dim applicationName As String = "Dorm"

    Private Sub room_detail_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' ApplyResources is called for each control in Me.Controls, which holds only the form's
        ' direct children. Controls nested inside containers are not reached by this loop.
        If drarobex.currentLanguage <> "en" Then
            Dim resources As New System.ComponentModel.ComponentResourceManager(Me.GetType())
            Dim ctrl As Control
            For Each ctrl In Me.Controls
                resources.ApplyResources(ctrl, ctrl.Name, New System.Globalization.CultureInfo(drarobex.currentLanguage))
            Next
        End If

        If actionMode = "EDIT" Then
            ' Doubling single quotes keeps the id inside the SQL string literal. Only the first
            ' returned row is used, and when there is none the controls keep their designer
            ' values.
            Dim I As DataTable = drarobex.dbSELECT("SELECT * FROM c_room WHERE id='" & Replace(id, "'", "''") & "'")
            If I.Rows.Count <> 0 Then
                If Not IsDBNull(I.Rows(0)("name")) Then tName.Text = I.Rows(0)("name").ToString
                If Not IsDBNull(I.Rows(0)("amt")) Then tAmt.Text = Format(CDbl(I.Rows(0)("amt")), drarobex.myNumericFormat)
                If Not IsDBNull(I.Rows(0)("cnt")) Then tCnt.Text = Format(CDbl(I.Rows(0)("cnt")), drarobex.myNumericFormat)
                ' Checked takes a Boolean, so the integer is converted: 0 becomes False and any
                ' other value becomes True.
                If Not IsDBNull(I.Rows(0)("air")) Then cbAir.Checked = Convert.ToInt32(I.Rows(0)("air"))
                If Not IsDBNull(I.Rows(0)("hotwater")) Then cbHotwater.Checked = Convert.ToInt32(I.Rows(0)("hotwater"))
                If Not IsDBNull(I.Rows(0)("wifi")) Then cbWifi.Checked = Convert.ToInt32(I.Rows(0)("wifi"))
                If Not IsDBNull(I.Rows(0)("carpark")) Then cbCarpark.Checked = Convert.ToInt32(I.Rows(0)("carpark"))
                If Not IsDBNull(I.Rows(0)("warrantee")) Then tWarrantee.Text = Format(CDbl(I.Rows(0)("warrantee")), drarobex.myNumericFormat)
                If Not IsDBNull(I.Rows(0)("remark")) Then tRemark.Text = I.Rows(0)("remark").ToString
                If Not IsDBNull(I.Rows(0)("isAvai")) Then cbIsAvai.Checked = Convert.ToBoolean(I.Rows(0)("isAvai"))

                If Not IsDBNull(I.Rows(0)("lastmeter_elect")) Then tMeterElect.Text = Format(CDbl(I.Rows(0)("lastmeter_elect")), drarobex.myNumericFormat)
                If Not IsDBNull(I.Rows(0)("lastmeter_water")) Then tMeterWater.Text = Format(CDbl(I.Rows(0)("lastmeter_water")), drarobex.myNumericFormat)

                ' When this changes the Checked state, the CheckedChanged handlers below run and
                ' switch which meter or fixed-amount box is read-only.
                cbFixMonthElect.Checked = Convert.ToBoolean(I.Rows(0)("is_fix_elect"))
                cbFixMonthWater.Checked = Convert.ToBoolean(I.Rows(0)("is_fix_water"))

                If Not IsDBNull(I.Rows(0)("fix_month_elect")) Then tFixMonthElect.Text = Format(CDbl(I.Rows(0)("fix_month_elect")), drarobex.myNumericFormat)
                If Not IsDBNull(I.Rows(0)("fix_month_water")) Then tFixMonthWater.Text = Format(CDbl(I.Rows(0)("fix_month_water")), drarobex.myNumericFormat)
            End If
        End If
        ' The new id is assigned before the picture and attachment controls are bound. Files added
        ' while the form is open are then keyed to the same id that Save later inserts.
        If actionMode = "ADD" Then id = drarobex.getID()
        myPic1.AllowChange = True
        myPic1.picTable = "imageRoom"
        myPic1.picID = id
        ' viewPic is called only after picTable and picID are set, so it loads the pictures for
        ' this room.
        myPic1.viewPic()

        CtrlAttachFile1.AddLogApp = sysName
        CtrlAttachFile1.attachID = id
        CtrlAttachFile1.attachTable = "attachRoom"
        CtrlAttachFile1.listAttchFile()

        ' KeyPreview lets MyBase_KeyDown see Escape even while a text box has focus.
        Me.KeyPreview = True
        Me.ActiveControl = Label1
    End Sub

    ''' <summary>
    ''' A single handler filters keystrokes for every numeric box listed here.
    ''' </summary>
    Private Sub tAmt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tAmt.KeyPress, tCnt.KeyPress, tWarrantee.KeyPress,
        tMeterWater.KeyPress, tMeterElect.KeyPress, tFixMonthElect.KeyPress, tFixMonthWater.KeyPress

        drarobex.inputNumericOnly(sender, e)
    End Sub

    Private Sub bSave_Click(sender As Object, e As EventArgs) Handles bSave.Click
        If tName.Text = "" Then
            MsgBox("ต้องใส่ [ เลขห้องพัก ]!", vbExclamation, "")
            Exit Sub
        End If
        ' Empty, non-numeric (e.g. ".") and zero values such as 0.00 are rejected.
        If Not IsNumeric(tAmt.Text) OrElse CDbl(tAmt.Text) = 0 Then
            MsgBox("ต้องใส่ [ ราคา / เดือน ]!", vbExclamation, "")
            Exit Sub
        End If

        ' Same rule as for price: "0" or an empty box is rejected, while "2" passes.
        If Not IsNumeric(tCnt.Text) OrElse CDbl(tCnt.Text) = 0 Then
            MsgBox("ต้องใส่ [ จำนวนคนที่พักได้ ]!", vbExclamation, "")
            Exit Sub
        End If

        ' Nothing is written unless the user answers Yes.
        If MsgBox("บันทึกข้อมูล?", vbYesNo, "") = vbYes Then
            If actionMode = "ADD" Then
                ' Duplicate room names are checked only when adding. EDIT can rename a room
                ' without this check.
                Dim dt As DataTable = drarobex.dbSELECT("SELECT name FROM c_room WHERE name='" & Replace(tName.Text, "'", "''") & "'")
                If dt.Rows.Count <> 0 Then
                    MsgBox("ตรวจพบ [ เลขห้องพัก ] ซ้ำกับที่มีอยู่แล้ว!", vbExclamation, "")
                    Exit Sub
                End If

                ' The column list and the values appended below must stay in the same order. Meter
                ' readings and fixed-month settings start at 0 for a new room; only the EDIT path
                ' writes the values from those boxes.
                drarobex.mSql = "INSERT INTO c_room(id, name, amt, cnt, air, hotwater, wifi, carpark, warrantee, isAvai, lastmeter_elect, lastmeter_water, is_fix_elect, is_fix_water, fix_month_elect, fix_month_water, remark)"
                drarobex.mSql &= " VALUES('" & Replace(id, "'", "''") & "',"
                drarobex.mSql &= "'" & Replace(tName.Text, "'", "''") & "',"
                drarobex.mSql &= CDbl(tAmt.Text) & ","
                ' CInt rounds to even, so "2.5" is stored as 2 and "3.5" as 4.
                drarobex.mSql &= CInt(tCnt.Text) & ","
                drarobex.mSql &= Convert.ToInt32(cbAir.Checked) & ","
                drarobex.mSql &= Convert.ToInt32(cbHotwater.Checked) & ","
                drarobex.mSql &= Convert.ToInt32(cbWifi.Checked) & ","
                drarobex.mSql &= Convert.ToInt32(cbCarpark.Checked) & ","
                ' An empty deposit box is stored as 0. Any other text goes through CInt.
                drarobex.mSql &= If(tWarrantee.Text = "", 0, CInt(tWarrantee.Text)) & ","
                drarobex.mSql &= Convert.ToInt32(cbIsAvai.Checked) & ","
                drarobex.mSql &= "0,"
                drarobex.mSql &= "0,"
                drarobex.mSql &= "0,"
                drarobex.mSql &= "0,"
                drarobex.mSql &= "0,"
                drarobex.mSql &= "0,"
                drarobex.mSql &= "'" & Replace(tRemark.Text, "'", "''") & "')"
                drarobex.dbSAVE(drarobex.mSql)

                ' The log entry is written after dbSAVE, using the same id as the row.
                drarobex.addLog(sysName, id, "สร้างห้องพัก [ " & tName.Text & " ]")
            End If

            ' Every column is rewritten, including the meter readings and fixed-month fields shown
            ' on the form.
            If actionMode = "EDIT" Then
                drarobex.mSql = "UPDATE c_room"
                drarobex.mSql &= " SET name = '" & Replace(tName.Text, "'", "''") & "',"
                drarobex.mSql &= "     amt=" & CDbl(tAmt.Text) & ","
                drarobex.mSql &= "     cnt=" & CInt(tCnt.Text) & ","
                drarobex.mSql &= "     air=" & Convert.ToInt32(cbAir.Checked) & ","
                drarobex.mSql &= "     hotwater=" & Convert.ToInt32(cbHotwater.Checked) & ","
                drarobex.mSql &= "     wifi=" & Convert.ToInt32(cbWifi.Checked) & ","
                drarobex.mSql &= "     carpark=" & Convert.ToInt32(cbCarpark.Checked) & ","
                drarobex.mSql &= "     warrantee=" & If(tWarrantee.Text = "", 0, CInt(tWarrantee.Text)) & ","
                drarobex.mSql &= "     isAvai=" & Convert.ToInt32(cbIsAvai.Checked) & ","
                drarobex.mSql &= "     lastmeter_elect=" & CDbl(tMeterElect.Text) & ","
                drarobex.mSql &= "     lastmeter_water=" & CDbl(tMeterWater.Text) & ","
                drarobex.mSql &= "     is_fix_elect=" & Convert.ToInt32(cbFixMonthElect.Checked) & ","
                drarobex.mSql &= "     is_fix_water=" & Convert.ToInt32(cbFixMonthWater.Checked) & ","
                drarobex.mSql &= "     fix_month_elect=" & CDbl(tFixMonthElect.Text) & ","
                drarobex.mSql &= "     fix_month_water=" & CDbl(tFixMonthWater.Text) & ","
                drarobex.mSql &= "     remark='" & Replace(tRemark.Text, "'", "''") & "'"
                ' The row is matched by id rather than by name, so a renamed room keeps the same
                ' record.
                drarobex.mSql &= " WHERE id='" & Replace(id, "'", "''") & "'"
                drarobex.dbSAVE(drarobex.mSql)

                drarobex.addLog(sysName, id, "แก้ไขข้อมูลห้องพัก [ " & tName.Text & " ]")
            End If
            MsgBox(drarobex.lg("Done", "เรียบร้อย"), vbInformation, "")
            Me.Close()
        End If
    End Sub

    Private Sub MyBase_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' On a form opened with ShowDialog, setting DialogResult closes it without saving.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Private Sub cbFixMonthElect_CheckedChanged(sender As Object, e As EventArgs) Handles cbFixMonthElect.CheckedChanged
        ' Exactly one box of the pair is editable. When checked, the fixed monthly amount can be
        ' typed and the meter reading is locked; when unchecked, the reverse applies.
        tFixMonthElect.ReadOnly = Not cbFixMonthElect.Checked
        tMeterElect.ReadOnly = cbFixMonthElect.Checked
    End Sub

    Private Sub cbFixMonthWater_CheckedChanged(sender As Object, e As EventArgs) Handles cbFixMonthWater.CheckedChanged
        ' Same switch for water as the electricity handler above.
        tFixMonthWater.ReadOnly = Not cbFixMonthWater.Checked
        tMeterWater.ReadOnly = cbFixMonthWater.Checked
    End Sub
End Class
