' A Windows Forms dialog for creating, editing and approving one leave request. On load,
' actionMode decides the path: "EDIT" fills the controls from the vc_leave view by id, and "ADD"
' takes a fresh id from getID. bSave writes the request to c_leave as an INSERT or UPDATE, and can
' approve it in the same step. bAppr records an approver's decision later. The employee and
' leave-type pickers refresh the quota figures, which bSave then checks. The id is shared with the
' attachment control, so files link to the same record.
Imports fn.drarobex

Public Class leave_detail
    ''' <summary>
    ''' Record key for c_leave and the attachment control; the caller sets it for "EDIT", and Load
    ''' replaces it for "ADD".
    ''' </summary>
    Public id As String = ""
    ''' <summary>
    ''' The caller must set this to "ADD" or "EDIT" before the form loads. bSave switches "ADD" to
    ''' "EDIT" after the first insert.
    ''' </summary>
    Public actionMode As String = ""

    ''' <summary>
    ''' Category string passed to addLog for every log entry this form writes.
    ''' </summary>
    Dim sysName As String = "LEAVE"
    Dim applicationName As String = "Leave"
    ''' <summary>
    ''' Stays False until Load finishes, so the date-range warning stays quiet while Load sets the
    ''' pickers.
    ''' </summary>
    Dim isAlreadyLoad As Boolean = False

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted SQL literal; for example O'Neil
    ''' becomes O''Neil. Nothing becomes an empty string.
    ''' </summary>
    Private Function sqlStr(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Applies localized resources to top-level controls and to the controls on both tab pages,
    ''' because Me.Controls does not reach into the tab pages.
    ''' </summary>
    Private Sub MyBase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If currentLanguage <> "en" Then
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(Me.GetType)
            For Each ctrl As Control In Me.Controls
                resources.ApplyResources(ctrl, ctrl.Name, New System.Globalization.CultureInfo(currentLanguage))
            Next ctrl
            For Each ctrl As Control In TabPage1.Controls
                resources.ApplyResources(ctrl, ctrl.Name, New System.Globalization.CultureInfo(currentLanguage))
            Next ctrl
            For Each ctrl As Control In TabPage2.Controls
                resources.ApplyResources(ctrl, ctrl.Name, New System.Globalization.CultureInfo(currentLanguage))
            Next ctrl
        End If

        'default from to
        Dim dtStr As String = Format(Now.Day, "00/") & Format(Now.Month, "00/") & Now.Year & " "
        ' For day 5 of month 3, dtStr is "05/03/" plus the year and a space, and this parses to
        ' that day at 08:00. The invariant culture keeps the parse independent of the user's
        ' locale.
        dtpFrom.Value = DateTime.ParseExact(dtStr & "08:00", "dd/MM/yyyy HH:mm", System.Globalization.DateTimeFormatInfo.InvariantInfo)
        dtpTo.Value = DateTime.ParseExact(dtStr & "17:00", "dd/MM/yyyy HH:mm", System.Globalization.DateTimeFormatInfo.InvariantInfo)

        If actionMode = "EDIT" Then

            ' Reads from the vc_leave view, while all writes go to the c_leave table; a missing
            ' row leaves the defaults in place.
            Dim dt As DataTable = dbSELECT("SELECT * FROM vc_leave WHERE id='" & sqlStr(id) & "'")
            If dt.Rows.Count <> 0 Then

                If Not IsDBNull(dt.Rows(0)("id_emp")) Then tId.Text = dt.Rows(0)("id_emp").ToString
                ' The tag holds the value from hrIdEmp, not the visible code. showPic,
                ' getLeaveQuota and Button1 all read this tag.
                tId.Tag = hrIdEmp(tId.Text)
                If Not IsDBNull(dt.Rows(0)("name_emp")) Then tName.Text = dt.Rows(0)("name_emp").ToString
                If Not IsDBNull(dt.Rows(0)("status")) Then tStatus.Text = dt.Rows(0)("status").ToString

                If Not IsDBNull(dt.Rows(0)("name_leavetype")) Then tLvType.Text = dt.Rows(0)("name_leavetype").ToString
                ' No DBNull check here; a null id becomes an empty string through DBNull.ToString.
                tLvType.Tag = dt.Rows(0)("id_leavetype").ToString

                If Not IsDBNull(dt.Rows(0)("timeFrom")) Then dtpFrom.Value = dt.Rows(0)("timeFrom")
                If Not IsDBNull(dt.Rows(0)("timeTo")) Then dtpTo.Value = dt.Rows(0)("timeTo")
                If Not IsDBNull(dt.Rows(0)("req_remark")) Then tRemark.Text = dt.Rows(0)("req_remark").ToString
                If Not IsDBNull(dt.Rows(0)("req_by")) Then tReqBy.Text = dt.Rows(0)("req_by").ToString
                If Not IsDBNull(dt.Rows(0)("req_date")) Then tReqDate.Text = Format(CDate(dt.Rows(0)("req_date")), myDateFormat)

                If Not IsDBNull(dt.Rows(0)("appr_by")) Then tApproveBy.Text = dt.Rows(0)("appr_by").ToString
                If Not IsDBNull(dt.Rows(0)("appr_result")) Then
                    ' Only "yes" or "no" in any letter case checks a radio button; any other value
                    ' leaves both unchecked.
                    Select Case LCase(dt.Rows(0)("appr_result"))
                        Case "yes"
                            rdAppr.Checked = True
                        Case "no"
                            rdDisappr.Checked = True
                    End Select
                End If
                If Not IsDBNull(dt.Rows(0)("appr_remark")) Then tApproveComment.Text = dt.Rows(0)("appr_remark").ToString
                If Not IsDBNull(dt.Rows(0)("appr_date")) Then tApproveDate.Text = Format(CDate(dt.Rows(0)("appr_date")), myDateFormat)

                ' Any status other than the literal 'รอ' locks the form through DisCtrl.
                If tStatus.Text <> "รอ" Then
                    DisCtrl()
                End If

                ' Quota comes after the employee tag and leave type are set, because leaveAvai is
                ' keyed on both.
                getLeaveQuota()
                showPic()
            End If
        End If

        If actionMode = "ADD" Then
            ' The id is assigned before the attachment control is set up, so files attached before
            ' the first save already carry the new record's id.
            id = getID()
        End If

        CtrlAttachFile1.AddLogApp = Me.Name
        CtrlAttachFile1.attachID = id
        CtrlAttachFile1.attachTable = "attachLeave"
        CtrlAttachFile1.listAttchFile()

        ' Set last, so the date changes made above do not raise the range warning.
        isAlreadyLoad = True
    End Sub
    ''' <summary>
    ''' Locks every request and approval input, and also the attachment control, once a request has
    ''' left the 'รอ' status or has just been decided.
    ''' </summary>
    Public Sub DisCtrl()
        bMoreEmp.Visible = False
        bMoreLvType.Visible = False
        dtpFrom.Enabled = False
        dtpTo.Enabled = False

        tRemark.ReadOnly = True

        CtrlAttachFile1.setReadOnly(True)
        bSave.Enabled = False

        bMoreApprover.Visible = False
        rdAppr.Enabled = False
        rdDisappr.Enabled = False
        tApproveComment.ReadOnly = True
        bAppr.Enabled = False
        cbAutoApprove.Enabled = False
    End Sub

    Private Sub bSave_Click(sender As Object, e As EventArgs) Handles bSave.Click
        If tName.Text = "" Then
            MsgBox("ต้องใส่ [ ชื่อพนักงานที่ลาหยุด ]!", vbExclamation, "")
            Exit Sub
        End If
        If tLvType.Text = "" Then
            MsgBox("ต้องใส่ [ ประเภทการลาหยุด ]!", vbExclamation, "")
            Exit Sub
        End If
        If dtpFrom.Value > dtpTo.Value Then
            MsgBox("ช่วงเวลาไม่ถูกต้อง!", vbExclamation, "")
            Exit Sub
        End If

        ' The quota check compares hours. Example: tDayUsed 3, tDayAvai 5 and a standard day of 8
        ' give 24 plus the shift hours against 40, so any request over 16 hours is refused.
        ' tDayUsed and tDayAvai must hold numbers from getLeaveQuota, because CDbl throws on empty
        ' text.
        Dim usedHrsTmp As Integer = wkHrsShift(tId.Text, dtpFrom.Value, dtpTo.Value)
        Dim wkHrsStdDay As Double = wkHrsStd(tId.Text)
        If CDbl(tDayUsed.Text) * wkHrsStdDay + usedHrsTmp > CDbl(tDayAvai.Text) * wkHrsStdDay Then
            MsgBox("ใช้สิทธิ์ไปหมดแล้ว!", vbExclamation, "")
            Exit Sub
        End If

        If MsgBox(lg("Save?", "บันทึกข้อมูล?"), vbYesNo, "") = vbYes Then

            ' A save always stores status 'รอ' and usedHrs 0; hours are charged only when a
            ' decision is written below or in bAppr.
            If actionMode = "ADD" Then
                mSql = "INSERT INTO c_leave(id, id_emp, name_emp, id_leaveType, timeFrom, timeTo, req_date, req_by, req_remark, status, usedHrs, yr)"
                mSql &= " VALUES('" & sqlStr(id) & "',"
                mSql &= "'" & sqlStr(tId.Text) & "',"
                mSql &= "'" & sqlStr(tName.Text) & "',"
                mSql &= "'" & sqlStr(tLvType.Tag.ToString) & "',"
                mSql &= "'" & Format(dtpFrom.Value, mySqlTime) & "',"
                mSql &= "'" & Format(dtpTo.Value, mySqlTime) & "',"
                mSql &= "'" & Format(Now, mySqlTime) & "',"
                mSql &= "'" & sqlStr(userNameFULL) & "',"
                mSql &= "'" & sqlStr(tRemark.Text) & "',"
                mSql &= "'รอ',"
                mSql &= "0,"
                ' yr comes from the start date, matching the year getLeaveQuota passes to
                ' leaveAvai.
                mSql &= dtpFrom.Value.Year & ")"

                dbSAVE(mSql)
                addLog(sysName, tId.Text, "ยื่นขอลาหยุด [ " & tName.Text & " ] ประเภท [ " & tLvType.Text & " ] ระหว่าง [ " & Format(dtpFrom.Value, myDateFormat) & " - " & Format(dtpTo.Value, myDateFormat) & " ]")
                ' Switching to "EDIT" makes a second click update the same id instead of inserting
                ' a duplicate key.
                actionMode = "EDIT"
            ElseIf actionMode = "EDIT" Then
                mSql = "UPDATE c_leave"
                mSql &= " SET id_emp='" & sqlStr(tId.Text) & "',"
                mSql &= "     name_emp='" & sqlStr(tName.Text) & "',"
                mSql &= "     id_leaveType='" & sqlStr(tLvType.Tag.ToString) & "',"
                mSql &= "     timeFrom='" & Format(dtpFrom.Value, mySqlTime) & "',"
                mSql &= "     timeTo='" & Format(dtpTo.Value, mySqlTime) & "',"
                ' Editing overwrites req_date and req_by with the current time and user, and
                ' resets status and usedHrs like a fresh request.
                mSql &= "     req_date='" & Format(Now, mySqlTime) & "',"
                mSql &= "     req_by='" & sqlStr(userNameFULL) & "',"
                mSql &= "     req_remark='" & sqlStr(tRemark.Text) & "',"
                mSql &= "     status='รอ',"
                mSql &= "     usedHrs=0,"
                mSql &= "     yr=" & dtpFrom.Value.Year
                mSql &= " WHERE id='" & sqlStr(id) & "'"
                dbSAVE(mSql)
                addLog(sysName, tId.Text, "แก้ไขใบขอลาหยุด [ " & tName.Text & " ] ประเภท [ " & tLvType.Text & " ] ระหว่าง [ " & Format(dtpFrom.Value, myDateFormat) & " - " & Format(dtpTo.Value, myDateFormat) & " ]")

            End If

            ' Auto-approve decides the request right after saving. The current user becomes the
            ' approver, and usedHrs is set from wkHrsShift.
            If cbAutoApprove.Checked = True Then
                Dim usedHrs As Integer = DateDiff(DateInterval.Hour, dtpFrom.Value, dtpTo.Value)
                Dim usedHrsTmp2 As Integer = wkHrsShift(tId.Text, dtpFrom.Value, dtpTo.Value)
                mSql = "UPDATE c_leave"
                mSql &= " SET appr_date='" & Format(Now, mySqlTime) & "',"
                mSql &= "     appr_by='" & sqlStr(userNameFULL) & "',"
                Dim approveVal As String = "อนุมัติ"
                ' Disapproval only when rdDisappr is checked; with neither radio checked the
                ' result is approval.
                If rdDisappr.Checked = True Then approveVal = "ไม่อนุมัติ"
                mSql &= "     appr_result='" & approveVal & "',"
                mSql &= "     usedHrs=" & usedHrsTmp2 & ","
                mSql &= "     status='" & approveVal & "',"
                mSql &= "     appr_remark='" & sqlStr(tApproveComment.Text) & "'"
                mSql &= " WHERE id='" & sqlStr(id) & "'"
                dbSAVE(mSql)
                addLog(sysName, tId.Text, approveVal & "ใบขอลาหยุด [ " & tName.Text & " ] ประเภท [ " & tLvType.Text & " ] ระหว่าง [ " & Format(dtpFrom.Value, myDateFormat) & " - " & Format(dtpTo.Value, myDateFormat) & " ]")
                DisCtrl()
                tApproveDate.Text = Format(Now, myTimeFormat)
            End If

            ' Shown in mySqlTime format here, while Load shows req_date in myDateFormat.
            tReqDate.Text = Format(Now, mySqlTime)
            tReqBy.Text = userNameFULL

            MsgBox(lg("Done", "เรียบร้อย"), vbInformation, "")

        End If
    End Sub
    ''' <summary>
    ''' Records the decision of the approver named in tApproveBy. The database status gets the
    ''' decision text, but the screen shows 'สิ้นสุด'.
    ''' </summary>
    Private Sub bAppr_Click(sender As Object, e As EventArgs) Handles bAppr.Click
        If tApproveBy.Text = "" Then
            MsgBox("ต้องใส่ [ ชื่อผู้อนุมัติ ]!", vbExclamation, "")
            Exit Sub
        End If
        If MsgBox(lg("Approve?", "ตัดสินใจอนุมัติ / ไม่อนุมัติ?"), vbYesNo, "") = vbYes Then
            Dim usedHrs As Integer = DateDiff(DateInterval.Hour, dtpFrom.Value, dtpTo.Value)
            ' Only the wkHrsShift value is stored; the DateDiff result on the line above is not
            ' written.
            Dim usedHrsTmp2 As Integer = wkHrsShift(tId.Text, dtpFrom.Value, dtpTo.Value)
            mSql = "UPDATE c_leave"
            mSql &= " SET appr_date='" & Format(Now, mySqlTime) & "',"
            mSql &= "     appr_by='" & sqlStr(tApproveBy.Text) & "',"
            Dim approveVal As String = "อนุมัติ"
            If rdDisappr.Checked = True Then approveVal = "ไม่อนุมัติ"
            mSql &= "     appr_result='" & approveVal & "',"
            mSql &= "     usedHrs=" & usedHrsTmp2 & ","
            mSql &= "     status='" & approveVal & "',"
            mSql &= "     appr_remark='" & sqlStr(tApproveComment.Text) & "'"
            mSql &= " WHERE id='" & sqlStr(id) & "'"
            dbSAVE(mSql)
            addLog(sysName, tId.Text, approveVal & "ใบขอลาหยุด [ " & tName.Text & " ] ประเภท [ " & tLvType.Text & " ] ระหว่าง [ " & Format(dtpFrom.Value, myDateFormat) & " - " & Format(dtpTo.Value, myDateFormat) & " ]")
            DisCtrl()
            tApproveDate.Text = Format(Now, myTimeFormat)

            tStatus.Text = "สิ้นสุด"

            MsgBox(lg("Done", "เรียบร้อย"), vbInformation, "")

        End If
    End Sub
    ''' <summary>
    ''' A new employee changes both the photo and the quota, so both refresh only when the dialog
    ''' returns OK.
    ''' </summary>
    Private Sub bMoreEmp_Click(sender As Object, e As EventArgs) Handles bMoreEmp.Click
        Dim f As New emp.select_emp
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            tName.Text = f.selectEmpName
            tId.Text = f.selectEmpID
            tId.Tag = f.selectEmpIdRecord

            showPic()
            getLeaveQuota()
        End If
    End Sub
    Sub showPic()
        myPic1.AllowChange = False
        myPic1.picTable = "imageEmp"
        ' Looks up the employee image by the record tag plus "_1"; tId.Tag must be set first, or
        ' ToString fails.
        myPic1.picID = tId.Tag.ToString & "_1"
        myPic1.viewPic()
    End Sub
    Private Sub bMoreLvType_Click(sender As Object, e As EventArgs) Handles bMoreLvType.Click
        Dim f As New select_leavetype
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            tLvType.Text = f.selectLvName
            tLvType.Tag = f.selectLvID

            getLeaveQuota()
        End If
    End Sub
    Sub getLeaveQuota()
        ' leaveAvai returns used days at index 0 and available days at index 1, for the year of
        ' the start date.
        Dim arrT1() As Double = leaveAvai(CStr(tId.Tag), dtpFrom.Value.Year, CStr(tLvType.Tag))
        tDayUsed.Text = arrT1(0)
        tDayAvai.Text = arrT1(1)

    End Sub
    ''' <summary>
    ''' Only fills the approver fields; the decision is written later by bAppr.
    ''' </summary>
    Private Sub bMoreApprover_Click(sender As Object, e As EventArgs) Handles bMoreApprover.Click
        Dim f As New emp.select_emp
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            tApproveBy.Text = f.selectEmpName
            tApproveBy.Tag = f.selectEmpID

        End If
    End Sub
    ''' <summary>
    ''' Handles both pickers. It warns and moves focus to dtpFrom, but the reversed range stays in
    ''' place, so bSave checks the range again.
    ''' </summary>
    Private Sub dtpFrom_ValueChanged(sender As Object, e As EventArgs) Handles dtpTo.ValueChanged, dtpFrom.ValueChanged
        If isAlreadyLoad = True Then
            If dtpFrom.Value > dtpTo.Value Then
                MsgBox("ช่วงเวลาไม่ถูกต้อง!", vbExclamation, "")
                dtpFrom.Focus()
                Exit Sub
            End If
        End If
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Opens the employee's main form keyed by the record tag, not the visible employee code.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim f As New emp.c_main
        f.id = CStr(tId.Tag)
        f.ShowDialog()

    End Sub

    Private Sub bInfo1_Click(sender As Object, e As EventArgs) Handles bInfo1.Click
        Dim f As New leave_help
        f.ShowDialog()
    End Sub
End Class
