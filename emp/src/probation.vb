Imports System.ComponentModel
Imports System.Globalization
Imports fn.drarobex

''' <summary>
''' Edit form for one employee's probation record in c_probation, keyed by id_emp. The caller sets
''' targetID, targetName and targetIdCorp before showing it. Load picks ADD or EDIT from whether a
''' row exists, Save writes the basic fields, and the approval step writes the outcome and then
''' locks the form.
''' </summary>
Public Class probation

    ''' <summary>
    ''' Key matched against c_probation.id_emp in every query and used as the attachment id. After a
    ''' save it is replaced by the employee in tEmp.Tag, so later saves and the approval update
    ''' target that row.
    ''' </summary>
    Public targetID As String = ""
    Public targetName As String = ""
    ''' <summary>
    ''' Load overwrites this from the database check, so a value set by the caller has no effect. It
    ''' changes from "ADD" to "EDIT" after the first insert.
    ''' </summary>
    Public actionMode As String = ""
    ''' <summary>
    ''' Passed to hrPosition, hrDept and hrSection to fill the job fields; picking another employee
    ''' replaces it.
    ''' </summary>
    Public targetIdCorp As String = ""

    ''' <summary>
    ''' Handed to the attachment control as its log application name.
    ''' </summary>
    Dim sysName As String = "PERSONEL"
    Dim applicationName As String = "Personel"

    ''' <summary>
    ''' Doubles each single quote so text can sit inside a quoted SQL literal, e.g. O'Neil becomes
    ''' O''Neil. Every string value built into SQL here goes through it; dates go through Format
    ''' with mySqlDate instead.
    ''' </summary>
    Private Function sqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    Private Sub MyBase_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' The designer layout is used as is for Thai. Any other language re-applies the localized
        ' resources, but only to controls placed directly on the form, not to ones nested inside
        ' containers.
        If currentLanguage <> "th" Then
            Dim resources As ComponentResourceManager = New ComponentResourceManager(Me.GetType())
            For Each ctl As Control In Me.Controls
                resources.ApplyResources(ctl, ctl.Name, New CultureInfo(currentLanguage))
            Next
        End If

        ' Defaults for a new record: a probation period from today to the same day three months
        ' later.
        dtpDate.Value = Now
        dtpFrom.Value = Now
        dtpTo.Value = DateAdd(DateInterval.Month, 3, Now)

        ' Only decides the mode; the EDIT branch queries the same row again.
        Dim hRec As DataTable = dbSELECT("SELECT * FROM c_probation WHERE id_emp = '" & sqlText(targetID) & "'")
        If hRec.Rows.Count <> 0 Then
            actionMode = "EDIT"
        Else
            actionMode = "ADD"
        End If

        If actionMode = "EDIT" Then

            Dim rs As DataTable = dbSELECT("SELECT * FROM c_probation WHERE id_emp = '" & sqlText(targetID) & "'")
            If Not rs.Rows.Count = 0 Then
                ' Each nullable column falls back to today's date or an empty string, so a partly
                ' filled row still loads.
                If IsDBNull(rs.Rows(0).Item("ondate")) Then
                    dtpDate.Value = Now
                Else
                    dtpDate.Value = CDate(rs.Rows(0).Item("ondate"))
                End If

                If IsDBNull(rs.Rows(0).Item("id_emp")) Then
                    tEmp.Tag = ""
                Else
                    tEmp.Tag = rs.Rows(0).Item("id_emp").ToString
                End If

                If IsDBNull(rs.Rows(0).Item("name_emp")) Then
                    tEmp.Text = ""
                Else
                    tEmp.Text = rs.Rows(0).Item("name_emp").ToString
                End If

                If IsDBNull(rs.Rows(0).Item("position")) Then
                    tPosition.Text = ""
                Else
                    tPosition.Text = rs.Rows(0).Item("position").ToString
                End If

                If IsDBNull(rs.Rows(0).Item("dept")) Then
                    tDept.Text = ""
                Else
                    tDept.Text = rs.Rows(0).Item("dept").ToString
                End If

                If IsDBNull(rs.Rows(0).Item("section")) Then
                    tSection.Text = ""
                Else
                    tSection.Text = rs.Rows(0).Item("section").ToString
                End If

                If IsDBNull(rs.Rows(0).Item("datefrom")) Then
                    dtpFrom.Value = Now
                Else
                    dtpFrom.Value = CDate(rs.Rows(0).Item("datefrom"))
                End If

                If IsDBNull(rs.Rows(0).Item("dateto")) Then
                    dtpTo.Value = Now
                Else
                    dtpTo.Value = CDate(rs.Rows(0).Item("dateto"))
                End If

                ' DateDiff counts day boundaries crossed, so a period from the 1st to the 31st of
                ' a month shows 30, not 31.
                tDays.Text = Format(DateDiff(DateInterval.Day, dtpFrom.Value, dtpTo.Value, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1), myNumericFormat)

                If IsDBNull(rs.Rows(0).Item("remark")) Then
                    tRemark.Text = ""
                Else
                    tRemark.Text = rs.Rows(0).Item("remark").ToString
                End If

                If IsDBNull(rs.Rows(0).Item("id_approver")) Then
                    tApprover.Tag = ""
                Else
                    tApprover.Tag = rs.Rows(0).Item("id_approver").ToString
                End If

                If IsDBNull(rs.Rows(0).Item("name_approver")) Then
                    tApprover.Text = ""
                Else
                    tApprover.Text = rs.Rows(0).Item("name_approver").ToString
                End If

                If IsDBNull(rs.Rows(0).Item("dateapprove")) Then
                    dtpApprove.Value = Now
                Else
                    dtpApprove.Value = CDate(rs.Rows(0).Item("dateapprove"))
                End If

                If IsDBNull(rs.Rows(0).Item("approve_detail")) Then
                    tApproveResult.Text = ""
                Else
                    tApproveResult.Text = rs.Rows(0).Item("approve_detail").ToString
                End If


                ' A null is_approve means no decision yet, so the approval group stays open. Any
                ' other value means decided: the group is disabled, the matching radio is set and
                ' disCtrl(True) locks the editable fields. Values other than 0 or 1 leave both
                ' radios unchanged.
                If IsDBNull(rs.Rows(0).Item("is_approve")) Then
                    gbApprove.Enabled = True
                Else
                    gbApprove.Enabled = False

                    Select Case CInt(rs.Rows(0).Item("is_approve"))
                        Case 0
                            rdFail.Checked = True
                        Case 1
                            rdPass.Checked = True
                    End Select

                    disCtrl(True)
                End If
            End If
        End If

        ' A new record takes the employee from the caller's fields. The approval group stays
        ' disabled, and saving does not re-enable it, so a decision can only be recorded after the
        ' form is reopened with the row present.
        If actionMode = "ADD" Then
            tEmp.Tag = targetID
            tEmp.Text = targetName
            tPosition.Text = hrPosition(targetIdCorp)
            tDept.Text = hrDept(targetIdCorp)
            tSection.Text = hrSection(targetIdCorp)

            gbApprove.Enabled = False
        End If

        ' Attachments are listed from attachProbation under the same targetID the record uses.
        myAttachFile.AddLogApp = sysName
        myAttachFile.attachID = targetID
        myAttachFile.attachTable = "attachProbation"
        myAttachFile.listAttchFile()

        ' KeyPreview lets the form see Escape before the focused control does. Focus is parked on
        ' a label so no input starts active.
        Me.KeyPreview = True
        Me.ActiveControl = Label1
    End Sub

    Private Sub me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The picker supplies three values: the record id for tEmp.Tag (saved as id_emp), the display
    ''' name, and the corporate id used for the job lookups.
    ''' </summary>
    Private Sub bMore_Emp_Click(sender As System.Object, e As System.EventArgs) Handles bMore_Emp.Click
        Dim myfrm As New select_emp
        myfrm.StartPosition = FormStartPosition.CenterScreen
        If myfrm.ShowDialog = Windows.Forms.DialogResult.OK Then
            tEmp.Tag = myfrm.selectEmpIdRecord
            tEmp.Text = myfrm.selectEmpName
            targetIdCorp = myfrm.selectEmpID

            tPosition.Text = hrPosition(targetIdCorp)
            tDept.Text = hrDept(targetIdCorp)
            tSection.Text = hrSection(targetIdCorp)
        End If
    End Sub

    ''' <summary>
    ''' Only the approver's id and name are taken; the Tag is later written as id_approver.
    ''' </summary>
    Private Sub bMore_Approver_Click(sender As System.Object, e As System.EventArgs) Handles bMore_Approver.Click
        Dim myfrm As New select_emp
        myfrm.StartPosition = FormStartPosition.CenterScreen
        If myfrm.ShowDialog = Windows.Forms.DialogResult.OK Then
            tApprover.Tag = myfrm.selectEmpIdRecord
            tApprover.Text = myfrm.selectEmpName
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order, employee first and then date range. The range check uses &gt;, so equal
    ''' from and to dates pass.
    ''' </summary>
    Private Sub tsbSAVE_Click(sender As System.Object, e As System.EventArgs) Handles tsbSAVE.Click
        If tEmp.Text = "" Then
            MsgBox("ต้องใส่ [ พนักงาน ]!", vbExclamation, "")
        ElseIf dtpFrom.Value > dtpTo.Value Then
            MsgBox("ช่วงวันที่ไม่ถูกต้อง!", vbExclamation, "")
        Else
            Dim msg = MsgBox("บันทึก?", vbOKCancel, "")

            If msg = vbOK Then
                If actionMode = "EDIT" Then
                    mSql = "UPDATE c_probation"
                    mSql &= " SET ondate='" & Format(dtpDate.Value, mySqlDate) & "',"
                    mSql &= "     id_emp='" & sqlText(tEmp.Tag.ToString) & "',"
                    mSql &= "     name_emp='" & sqlText(tEmp.Text) & "',"
                    mSql &= "     position='" & sqlText(tPosition.Text) & "',"
                    mSql &= "     dept='" & sqlText(tDept.Text) & "',"
                    mSql &= "     section='" & sqlText(tSection.Text) & "',"
                    mSql &= "     datefrom='" & Format(dtpFrom.Value, mySqlDate) & "',"
                    mSql &= "     dateto='" & Format(dtpTo.Value, mySqlDate) & "',"
                    mSql &= "     remark='" & sqlText(tRemark.Text) & "'"
                    mSql &= " WHERE id_emp = '" & sqlText(targetID) & "'"
                    dbSAVE(mSql)

                    addLog(c_main.Name, tEmp.Tag.ToString, "แก้ไขข้อมูลพนักงานทดลองงาน ของพนักงาน [ " & tEmp.Text & " ]")
                End If

                If actionMode = "ADD" Then
                    ' Approval columns are not written here; only bApprove_Click sets them.
                    mSql = "INSERT INTO c_probation(ondate, id_emp, name_emp, position, dept, section, datefrom, dateto, remark)"
                    mSql &= " VALUES('" & Format(dtpDate.Value, mySqlDate) & "',"
                    mSql &= "'" & sqlText(tEmp.Tag.ToString) & "',"
                    mSql &= "'" & sqlText(tEmp.Text) & "',"
                    mSql &= "'" & sqlText(tPosition.Text) & "',"
                    mSql &= "'" & sqlText(tDept.Text) & "',"
                    mSql &= "'" & sqlText(tSection.Text) & "',"
                    mSql &= "'" & Format(dtpFrom.Value, mySqlDate) & "',"
                    mSql &= "'" & Format(dtpTo.Value, mySqlDate) & "',"
                    mSql &= "'" & sqlText(tRemark.Text) & "')"
                    dbSAVE(mSql)

                    addLog(c_main.Name, tEmp.Tag.ToString, "เพิ่มข้อมูลพนักงานทดลองงาน ของพนักงาน [ " & tEmp.Text & " ]")
                    actionMode = "EDIT"
                End If

                ' Runs after either branch so that later updates and the attachment key point at
                ' the saved employee.
                targetID = tEmp.Tag.ToString
                MsgBox("เรียบร้อย", vbInformation, "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' True locks the record fields and hides the employee picker; False re-enables them. False
    ''' does not undo the attachment control's read-only mode, and approver controls are not touched
    ''' here.
    ''' </summary>
    Sub disCtrl(ByVal flag As Boolean)
        tsbSAVE.Enabled = Not flag

        dtpDate.Enabled = Not flag

        bMore_Emp.Visible = Not flag
        dtpFrom.Enabled = Not flag
        dtpTo.Enabled = Not flag
        tRemark.ReadOnly = flag

        If flag = True Then
            myAttachFile.setReadOnly()
        End If
    End Sub

    ''' <summary>
    ''' Shared by both date pickers. It ignores value changes that arrive before the window handle
    ''' exists. A reversed range clears the count instead of showing a negative number.
    ''' </summary>
    Private Sub dtpFrom_ValueChanged(sender As System.Object, e As System.EventArgs) Handles dtpFrom.ValueChanged, dtpTo.ValueChanged
        If Me.IsHandleCreated Then
            If dtpFrom.Value <= dtpTo.Value Then
                tDays.Text = Format(DateDiff(DateInterval.Day, dtpFrom.Value, dtpTo.Value, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1), myNumericFormat)
            Else
                tDays.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the approver name is required. The outcome defaults to pass (1) unless rdFail is
    ''' checked, which gives 0.
    ''' </summary>
    Private Sub bApprove_Click(sender As System.Object, e As System.EventArgs) Handles bApprove.Click
        If tApprover.Text = "" Then
            MsgBox("ต้องใส่ [ ผู้ประเมินผล ]!", vbExclamation, "")
        Else

            Dim msg = MsgBox("ข้อมูลทดลองงานของ [ " & targetName & " ] จะแก้ไขไม่ได้อีกหลังการตัดสินใจนี้ ยืนยัน?", vbOKCancel, "")

            If msg = vbOK Then
                Dim approveTXT As String = "ผ่าน"
                Dim approveInt As Integer = 1
                If rdFail.Checked = True Then
                    approveTXT = "ไม่ผ่าน"
                    approveInt = 0
                End If

                mSql = "UPDATE c_probation"
                mSql &= " SET dateapprove='" & Format(dtpApprove.Value, mySqlDate) & "',"
                mSql &= "     id_approver='" & sqlText(tApprover.Tag.ToString) & "',"
                mSql &= "     name_approver='" & sqlText(tApprover.Text) & "',"
                mSql &= "     approve_detail='" & sqlText(tApproveResult.Text) & "',"
                ' approveInt is concatenated unquoted as a numeric literal. Because is_approve
                ' becomes non-null, the next Load treats the record as decided and locks it.
                mSql &= "     is_approve=" & approveInt
                mSql &= " WHERE id_emp = '" & sqlText(targetID) & "'"
                dbSAVE(mSql)

                addLog(c_main.Name, tEmp.Tag.ToString, "ตัดสินใจการทดลองงาน ของพนักงาน [ " & tEmp.Text & " ] ว่าให้ [ " & approveTXT & " ]")

                ' Locks the form immediately, matching what Load does for an already decided
                ' record.
                gbApprove.Enabled = False
                disCtrl(True)

                MsgBox("เรียบร้อย", vbInformation, "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the history viewer on the HistLog table, filtered by this module's name and the
    ''' current targetID.
    ''' </summary>
    Private Sub tsbLog_Click(sender As System.Object, e As System.EventArgs) Handles tsbLog.Click
        Dim f = New Gen_History
        f.fromHistLogTable = "HistLog"
        f.targetName = targetName
        f.targetID = targetID
        f.targetModule = c_main.Name
        f.StartPosition = FormStartPosition.CenterScreen
        f.ShowDialog()
    End Sub
End Class
