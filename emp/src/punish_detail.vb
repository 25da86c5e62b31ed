' Shows, adds and edits one disciplinary punishment row in c_punish for an employee, with optional
' sections for a money cut, stay-home days and a demotion. The caller sets targetID, targetIdEmp,
' targetName and actionMode ("ADD" or "EDIT") before the form loads. The Load handler fills the
' controls either from the stored row or from the employee fields, then binds the attachment
' control to targetID. The checkbox handlers style each option, enable its panel, and for demotion
' prefill the current income and position. Saving checks the input and, for a new record, may
' first update the employee's income and position rows; it then inserts or updates the main row
' and writes each checked section as a separate UPDATE keyed by targetID.
Imports fn
Public Class punish_detail

    ''' <summary>
    ''' Key of the c_punish row. In ADD mode it stays empty until the save handler assigns it from
    ''' getRunNumber("HR").
    ''' </summary>
    Public targetID As String = ""
    ''' <summary>
    ''' Employee id used in the WHERE clauses of the IncomePerEmp and HrEmp updates, in every log
    ''' entry, and to look up HR figures. Picking another employee in bMoreEmp_Click replaces it.
    ''' </summary>
    Public targetIdEmp As String = ""
    Public targetName As String = ""
    ''' <summary>
    ''' Only "ADD" and "EDIT" are acted on. With any other value the form loads blank, and saving
    ''' skips both the insert and the main update but still runs the section UPDATEs against
    ''' targetID.
    ''' </summary>
    Public actionMode As String = ""

    ''' <summary>
    ''' Passed to the attachment control as its AddLogApp value.
    ''' </summary>
    Dim sysName As String = "PUNISH"
    Dim applicationName As String = "Punish"

    ''' <summary>
    ''' Doubles each single quote so that text can sit inside a quoted SQL literal; for example
    ''' O'Neil becomes O''Neil. Every string value in this form's queries goes through it, and the
    ''' dates do not.
    ''' </summary>
    Private Function sqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    'Multi-Language
    Private Sub MyBase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Thai needs no change, so resources are applied only for other languages. ApplyResources
        ' sets only the properties of the control it is given, so only the form's direct children
        ' get localised text; controls inside the panels keep their designer text.
        If drarobex.currentLanguage <> "th" Then
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(Me.GetType)
            For Each ctrl As Control In Me.Controls
                resources.ApplyResources(ctrl, ctrl.Name, New System.Globalization.CultureInfo(drarobex.currentLanguage))
            Next
        End If

        ' Defaults are set before the EDIT load so that null date columns, and the whole ADD case,
        ' show today's date.
        dtpDate.Value = Now
        dtpPunish.Value = Now

        dtpCutMoney.Value = Now
        dtpStayHomeDay_Begin.Value = Now

        If actionMode = "EDIT" Then
            ' When no row matches, the form keeps these defaults and tId stays empty.
            Dim sSQL As String = "SELECT * FROM c_punish WHERE id = '" & sqlText(targetID) & "'"
            Dim dt As DataTable = drarobex.dbSELECT(sSQL)
            If dt.Rows.Count <> 0 Then
                tId.Text = targetID
                tStatus.Text = dt.Rows(0).Item("status").ToString

                ' Each nullable column follows the same rule: a null gives a neutral default (now,
                ' "", or "0" for amounts), and otherwise the stored value is shown.
                If IsDBNull(dt.Rows(0).Item("ondate")) Then
                    dtpDate.Value = Now
                Else
                    dtpDate.Value = CDate(dt.Rows(0).Item("ondate"))
                End If

                If IsDBNull(dt.Rows(0).Item("punish_date")) Then
                    dtpPunish.Value = Now
                Else
                    dtpPunish.Value = CDate(dt.Rows(0).Item("punish_date"))
                End If

                If IsDBNull(dt.Rows(0).Item("id_emp")) Then
                    tName.Tag = ""
                Else
                    tName.Tag = dt.Rows(0).Item("id_emp").ToString
                End If

                If IsDBNull(dt.Rows(0).Item("name_emp")) Then
                    tName.Text = ""
                Else
                    tName.Text = dt.Rows(0).Item("name_emp").ToString
                End If

                If IsDBNull(dt.Rows(0).Item("subject")) Then
                    tSubject.Text = ""
                Else
                    tSubject.Text = dt.Rows(0).Item("subject").ToString
                End If

                If IsDBNull(dt.Rows(0).Item("remark")) Then
                    tRemark.Text = ""
                Else
                    tRemark.Text = dt.Rows(0).Item("remark").ToString
                End If

                ' A checkbox is set only when its flag is not null, so a null leaves it unchecked.
                ' Convert.ToBoolean treats any non-zero number as True.
                If Not IsDBNull(dt.Rows(0).Item("p_verbal")) Then cbPunish_Verbal.Checked = Convert.ToBoolean(dt.Rows(0).Item("p_verbal"))
                If Not IsDBNull(dt.Rows(0).Item("p_letter")) Then cbPunish_Letter.Checked = Convert.ToBoolean(dt.Rows(0).Item("p_letter"))
                If Not IsDBNull(dt.Rows(0).Item("p_cutmoney")) Then cbPunish_CutMoney.Checked = Convert.ToBoolean(dt.Rows(0).Item("p_cutmoney"))
                If Not IsDBNull(dt.Rows(0).Item("p_stayhome")) Then cbPunish_StayHome.Checked = Convert.ToBoolean(dt.Rows(0).Item("p_stayhome"))
                If Not IsDBNull(dt.Rows(0).Item("p_deposition")) Then cbPunish_DePosition.Checked = Convert.ToBoolean(dt.Rows(0).Item("p_deposition"))
                If Not IsDBNull(dt.Rows(0).Item("p_fire")) Then cbPunish_Fire.Checked = Convert.ToBoolean(dt.Rows(0).Item("p_fire"))

                If IsDBNull(dt.Rows(0).Item("p_cutmoney_date")) Then
                    dtpCutMoney.Value = Now
                Else
                    dtpCutMoney.Value = CDate(dt.Rows(0).Item("p_cutmoney_date"))
                End If

                If IsDBNull(dt.Rows(0).Item("p_cutmoney_amt")) Then
                    tCutMoneyAmt.Text = "0"
                Else
                    ' Amounts are read as Double and shown with the shared numeric format, so the
                    ' text boxes hold formatted numbers that the save handler parses again with
                    ' CDbl.
                    tCutMoneyAmt.Text = Format(CDbl(dt.Rows(0).Item("p_cutmoney_amt")), drarobex.myNumericFormat)
                End If

                If IsDBNull(dt.Rows(0).Item("p_stayhome_begin")) Then
                    dtpStayHomeDay_Begin.Value = Now
                Else
                    dtpStayHomeDay_Begin.Value = CDate(dt.Rows(0).Item("p_stayhome_begin"))
                End If

                If IsDBNull(dt.Rows(0).Item("p_stayhome_end")) Then
                    dtpStayHomeDay_End.Value = Now
                Else
                    dtpStayHomeDay_End.Value = CDate(dt.Rows(0).Item("p_stayhome_end"))
                End If

                If Not IsDBNull(dt.Rows(0).Item("p_stayhome_ismoney")) Then cbStayHome_ReceiveMoney.Checked = Convert.ToBoolean(dt.Rows(0).Item("p_stayhome_ismoney"))

                If IsDBNull(dt.Rows(0).Item("p_stayhome_ismoneyamt")) Then
                    tStayHomeDay_Amt.Text = "0"
                Else
                    tStayHomeDay_Amt.Text = Format(CDbl(dt.Rows(0).Item("p_stayhome_ismoneyamt")), drarobex.myNumericFormat)
                End If

                ' The stored old income and position are read after the checkboxes are set, so
                ' they replace anything the demotion handler filled in when its Checked value
                ' changed.
                If IsDBNull(dt.Rows(0).Item("p_deposition_oldincome")) Then
                    tIncomeOld.Text = "0"
                Else
                    tIncomeOld.Text = Format(CDbl(dt.Rows(0).Item("p_deposition_oldincome")), drarobex.myNumericFormat)
                End If

                If IsDBNull(dt.Rows(0).Item("p_deposition_newincome")) Then
                    tIncomeNew.Text = "0"
                Else
                    tIncomeNew.Text = Format(CDbl(dt.Rows(0).Item("p_deposition_newincome")), drarobex.myNumericFormat)
                End If

                If IsDBNull(dt.Rows(0).Item("p_deposition_oldpositionid")) Then
                    tPositionOld.Tag = ""
                Else
                    tPositionOld.Tag = dt.Rows(0).Item("p_deposition_oldpositionid").ToString
                End If

                If IsDBNull(dt.Rows(0).Item("p_deposition_oldpositionname")) Then
                    tPositionOld.Text = ""
                Else
                    tPositionOld.Text = dt.Rows(0).Item("p_deposition_oldpositionname").ToString
                End If

                If IsDBNull(dt.Rows(0).Item("p_deposition_newpositionid")) Then
                    tPositionNew.Tag = ""
                Else
                    tPositionNew.Tag = dt.Rows(0).Item("p_deposition_newpositionid").ToString
                End If

                If IsDBNull(dt.Rows(0).Item("p_deposition_newpositionname")) Then
                    tPositionNew.Text = ""
                Else
                    tPositionNew.Text = dt.Rows(0).Item("p_deposition_newpositionname").ToString
                End If

                ' After a record exists, every penalty option and its panel is locked. This
                ' matches the save prompt's warning that the punishment details cannot be changed
                ' later. It happens only when the row was found.
                cbPunish_Verbal.Enabled = False
                cbPunish_Letter.Enabled = False
                cbPunish_CutMoney.Enabled = False
                pnCutMoney.Enabled = False
                cbPunish_StayHome.Enabled = False
                pnStayHome.Enabled = False
                cbPunish_DePosition.Enabled = False
                pnDePosition.Enabled = False
                cbPunish_Fire.Enabled = False

            End If
        End If

        ' In ADD mode the employee comes from the caller, and the stay-home amount is prefilled
        ' from that employee's hrIncome using the two-decimal format.
        If actionMode = "ADD" Then
            tName.Tag = targetIdEmp
            tName.Text = targetName
            tStayHomeDay_Amt.Text = Format(drarobex.hrIncome(targetIdEmp), drarobex.myNumericFormat_00)
        End If

        'File Attachment
        myAttachFile.AddLogApp = sysName
        ' In ADD mode targetID is still empty here, so the attachment control is re-pointed to the
        ' new id during save.
        myAttachFile.attachID = targetID
        myAttachFile.attachTable = "attachPunish"
        myAttachFile.listAttchFile()

        ' KeyPreview lets me_KeyDown see Escape whatever control has focus. Focusing a label
        ' leaves no input box selected when the form opens.
        Me.KeyPreview = True
        Me.ActiveControl = Label1

    End Sub

    ''' <summary>
    ''' One handler restricts three amount boxes to numeric input. tIncomeOld is not included
    ''' because code fills it.
    ''' </summary>
    Private Sub tCutMoneyAmt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tCutMoneyAmt.KeyPress,
        tStayHomeDay_Amt.KeyPress, tIncomeNew.KeyPress
        drarobex.inputNumericOnly(sender, e)
    End Sub

    Private Sub cbPunish_Verbal_CheckedChanged(sender As Object, e As EventArgs) Handles cbPunish_Verbal.CheckedChanged
        ' The IsHandleCreated guard skips the styling when Checked changes before the window
        ' handle exists. Checked options turn bold green, and unchecked ones go back to regular
        ' black.
        If Me.IsHandleCreated Then
            If cbPunish_Verbal.Checked = True Then
                cbPunish_Verbal.ForeColor = Color.Green
                cbPunish_Verbal.Font = New Font(cbPunish_Verbal.Font, FontStyle.Bold)
            Else
                cbPunish_Verbal.ForeColor = Color.Black
                cbPunish_Verbal.Font = New Font(cbPunish_Verbal.Font, FontStyle.Regular)
            End If
        End If
    End Sub

    Private Sub cbPunish_Letter_CheckedChanged(sender As Object, e As EventArgs) Handles cbPunish_Letter.CheckedChanged
        If Me.IsHandleCreated Then
            If cbPunish_Letter.Checked = True Then
                cbPunish_Letter.ForeColor = Color.Green
                cbPunish_Letter.Font = New Font(cbPunish_Letter.Font, FontStyle.Bold)
            Else
                cbPunish_Letter.ForeColor = Color.Black
                cbPunish_Letter.Font = New Font(cbPunish_Letter.Font, FontStyle.Regular)
            End If
        End If
    End Sub

    Private Sub cbPunish_CutMoney_CheckedChanged(sender As Object, e As EventArgs) Handles cbPunish_CutMoney.CheckedChanged
        If Me.IsHandleCreated Then
            ' The detail panel is enabled exactly while its option is checked.
            pnCutMoney.Enabled = cbPunish_CutMoney.Checked

            If cbPunish_CutMoney.Checked = True Then
                cbPunish_CutMoney.ForeColor = Color.Green
                cbPunish_CutMoney.Font = New Font(cbPunish_CutMoney.Font, FontStyle.Bold)
            Else
                cbPunish_CutMoney.ForeColor = Color.Black
                cbPunish_CutMoney.Font = New Font(cbPunish_CutMoney.Font, FontStyle.Regular)
            End If
        End If
    End Sub

    Private Sub cbPunish_StayHome_CheckedChanged(sender As Object, e As EventArgs) Handles cbPunish_StayHome.CheckedChanged
        If Me.IsHandleCreated Then
            pnStayHome.Enabled = cbPunish_StayHome.Checked

            If cbPunish_StayHome.Checked = True Then
                cbPunish_StayHome.ForeColor = Color.Green
                cbPunish_StayHome.Font = New Font(cbPunish_StayHome.Font, FontStyle.Bold)
            Else
                cbPunish_StayHome.ForeColor = Color.Black
                cbPunish_StayHome.Font = New Font(cbPunish_StayHome.Font, FontStyle.Regular)
            End If
        End If
    End Sub

    Private Sub cbPunish_DePosition_CheckedChanged(sender As Object, e As EventArgs) Handles cbPunish_DePosition.CheckedChanged
        If Me.IsHandleCreated Then
            pnDePosition.Enabled = cbPunish_DePosition.Checked

            If cbPunish_DePosition.Checked = True Then
                cbPunish_DePosition.ForeColor = Color.Green
                cbPunish_DePosition.Font = New Font(cbPunish_DePosition.Font, FontStyle.Bold)

                ' The employee key is resolved through hrId and Decode. The monthly salary is
                ' shown first, and when it is zero the daily rate is used and both income labels
                ' are relabelled. For example, salary 0 and daily rate 350 shows 350 under the
                ' daily-rate labels. The save handler reads that label to choose which income row
                ' to update, and unchecking does not restore it.
                Dim kID As String = drarobex.Decode(drarobex.hrId(targetIdEmp))
                tIncomeOld.Text = Format(drarobex.hrSalary(kID), drarobex.myNumericFormat)
                If CDbl(tIncomeOld.Text) = 0 Then
                    tIncomeOld.Text = Format(drarobex.hrDailyMoney(kID), drarobex.myNumericFormat)
                    lSalary1.Text = "เงินรายวันเดิม"
                    lSalary2.Text = "เงินรายวันใหม่"
                End If

                tPositionOld.Text = drarobex.hrPosition(kID)
                ' The old position id is left empty, so a new demotion is saved with an empty
                ' p_deposition_oldpositionid and only the position name.
                tPositionOld.Tag = ""

            Else
                cbPunish_DePosition.ForeColor = Color.Black
                cbPunish_DePosition.Font = New Font(cbPunish_DePosition.Font, FontStyle.Regular)

                ' Unchecking clears only the old values; tIncomeNew and tPositionNew keep whatever
                ' was entered.
                tIncomeOld.Text = "0"
                tPositionOld.Text = ""
                tPositionOld.Tag = ""

            End If
        End If
    End Sub

    Private Sub cbPunish_Fire_CheckedChanged(sender As Object, e As EventArgs) Handles cbPunish_Fire.CheckedChanged
        If Me.IsHandleCreated Then
            If cbPunish_Fire.Checked = True Then
                cbPunish_Fire.ForeColor = Color.Green
                cbPunish_Fire.Font = New Font(cbPunish_Fire.Font, FontStyle.Bold)
            Else
                cbPunish_Fire.ForeColor = Color.Black
                cbPunish_Fire.Font = New Font(cbPunish_Fire.Font, FontStyle.Regular)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Escape closes the form without saving.
    ''' </summary>
    Private Sub me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Opens the employee picker. On OK it replaces the employee shown, targetIdEmp and the
    ''' stay-home amount. If demotion is already checked, its old income and position are not
    ''' refreshed until the box is toggled again.
    ''' </summary>
    Private Sub bMoreEmp_Click(sender As Object, e As EventArgs) Handles bMoreEmp.Click
        Dim frm As New select_emp

        frm.StartPosition = FormStartPosition.CenterScreen
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            tName.Tag = frm.selectEmpIdRecord
            tName.Text = frm.selectEmpName
            targetIdEmp = frm.selectEmpIdRecord

            tStayHomeDay_Amt.Text = Format(drarobex.hrIncome(frm.selectEmpIdRecord), drarobex.myNumericFormat_00)

        End If
    End Sub

    ''' <summary>
    ''' Name and subject are required, and a missing one stops the save before anything is written.
    ''' </summary>
    Private Sub tsbSAVE_Click(sender As Object, e As EventArgs) Handles tsbSAVE.Click
        If tName.Text = "" Then
            MsgBox("ต้องใส่ [ พนักงาน ]!", vbExclamation + vbOKOnly, "")
            Exit Sub
        End If
        If tSubject.Text = "" Then
            MsgBox("ต้องใส่ [ ความผิด ]!", vbExclamation + vbOKOnly, "")
            Exit Sub
        End If

        ' Blank amounts become "0" because CDbl("") would throw further down; a blank new income
        ' keeps the old one.
        If tCutMoneyAmt.Text = "" Then tCutMoneyAmt.Text = "0"
        If tStayHomeDay_Amt.Text = "" Then tStayHomeDay_Amt.Text = "0"
        If tIncomeNew.Text = "" Then tIncomeNew.Text = tIncomeOld.Text


        ' A single confirmation guards every write below; Cancel leaves the database untouched.
        If (MsgBox("บันทึก? (จะแก้ไขรายละเอียดบทลงโทษอีกไม่ได้)", vbOKCancel, "") = vbOK) Then

            'Update New Income on IncomPerEmp
            If cbPunish_DePosition.Checked = True AndAlso actionMode <> "EDIT" Then
                If CDbl(tIncomeNew.Text) < CDbl(tIncomeOld.Text) Then
                    If MsgBox("มีการลงโทษ [ลดค่าจ้าง] จะให้ระบบจะอัพเดทเงินเดือนใหม่หรือไม่?", vbYesNo, "") = vbNo Then
                        Exit Sub
                    Else
                        drarobex.mSql = "UPDATE IncomePerEmp"
                        ' The amount is stored as the encoded text of the parsed number, so a
                        ' formatted "12,000.00" is written as the encoded form of "12000".
                        drarobex.mSql &= " SET amount='" & sqlText(drarobex.Encode(CStr(CDbl(tIncomeNew.Text)))) & "'"
                        drarobex.mSql &= " WHERE empID='" & sqlText(targetIdEmp) & "'"
                        ' The salary label decides the income row. Its original monthly-salary
                        ' text selects incomeID 1, and any other text, including the daily-rate
                        ' text set by the demotion handler, selects incomeID 6.
                        If lSalary1.Text = "เงินเดือนเดิม" Then
                            drarobex.mSql &= " AND incomeID = 1"
                        Else
                            drarobex.mSql &= " AND incomeID = 6"
                        End If
                        drarobex.dbSAVE(drarobex.mSql)

                        drarobex.addLog(My.Forms.c_main.Name, targetIdEmp, "ปรับเงินเดือนใหม่เพราะการลงโทษจาก [ " & tIncomeOld.Text & " ] ไปเป็น [ " & tIncomeNew.Text & " ]")

                    End If
                End If
            End If

            'Update Position HrEmp
            If cbPunish_DePosition.Checked = True AndAlso actionMode <> "EDIT" Then
                ' The HrEmp update is offered only when a new position was picked and its name
                ' differs from the old one. The picker stores the id in Tag, and the encoded id
                ' and name are written together.
                If tPositionNew.Text <> "" AndAlso tPositionOld.Text <> tPositionNew.Text Then
                    If MsgBox("มีการลงโทษ [ลดตำแหน่ง] จะให้ระบบจะอัพเดทตำแหน่งใหม่หรือไม่?", vbYesNo, "") = vbNo Then
                        ' Only the HrEmp update is skipped; the punishment record is still saved.
                    Else
                        drarobex.mSql = "UPDATE HrEmp"
                        drarobex.mSql &= " SET position='" & sqlText(drarobex.Encode(tPositionNew.Tag.ToString)) & "',"
                        drarobex.mSql &= "     positionName='" & sqlText(drarobex.Encode(tPositionNew.Text)) & "'"
                        drarobex.mSql &= " WHERE id='" & sqlText(targetIdEmp) & "'"
                        drarobex.dbSAVE(drarobex.mSql)

                        drarobex.addLog(My.Forms.c_main.Name, targetIdEmp, "ลดตำแหน่งเพราะการลงโทษจาก [ " & tPositionOld.Text & " ] ไปเป็น [ " & tPositionNew.Text & " ]")

                    End If
                End If
            End If

            ' EDIT rewrites the main fields and all six option flags but leaves status unchanged.
            ' The flags are written as 0 or 1.
            If actionMode = "EDIT" Then
                drarobex.mSql = "UPDATE c_punish"
                drarobex.mSql &= " SET id_emp='" & sqlText(tName.Tag.ToString) & "',"
                drarobex.mSql &= "     name_emp='" & sqlText(tName.Text) & "',"
                drarobex.mSql &= "     subject='" & sqlText(tSubject.Text) & "',"
                drarobex.mSql &= "     ondate='" & Format(dtpDate.Value, drarobex.mySqlDate) & "',"
                drarobex.mSql &= "     punish_date='" & Format(dtpPunish.Value, drarobex.mySqlDate) & "',"
                drarobex.mSql &= "     remark='" & sqlText(tRemark.Text) & "',"
                drarobex.mSql &= "     p_verbal=" & Convert.ToInt32(cbPunish_Verbal.Checked) & ","
                drarobex.mSql &= "     p_letter=" & Convert.ToInt32(cbPunish_Letter.Checked) & ","
                drarobex.mSql &= "     p_cutmoney=" & Convert.ToInt32(cbPunish_CutMoney.Checked) & ","
                drarobex.mSql &= "     p_stayhome=" & Convert.ToInt32(cbPunish_StayHome.Checked) & ","
                drarobex.mSql &= "     p_deposition=" & Convert.ToInt32(cbPunish_DePosition.Checked) & ","
                drarobex.mSql &= "     p_fire=" & Convert.ToInt32(cbPunish_Fire.Checked)
                drarobex.mSql &= " WHERE id = '" & sqlText(targetID) & "'"
                drarobex.dbSAVE(drarobex.mSql)

                drarobex.addLog(My.Forms.c_main.Name, targetIdEmp, "แก้ไขข้อมูลการลงโทษ [ " & tSubject.Text & " ] ของพนักงาน [ " & tName.Text & " ]")
            End If

            If actionMode = "ADD" Then
                ' The new id is fetched first and pushed to tId and the attachment control, so
                ' that files attached after saving link to this record.
                targetID = drarobex.getRunNumber("HR")
                tId.Text = targetID
                myAttachFile.attachID = targetID

                drarobex.mSql = "INSERT INTO c_punish(id, status, id_emp, name_emp, subject, ondate, punish_date, remark, p_verbal, p_letter, p_cutmoney, p_stayhome, p_deposition, p_fire)"
                drarobex.mSql &= " VALUES('" & sqlText(targetID) & "',"  'id
                ' New records always start with the same fixed status text.
                drarobex.mSql &= "'มีผล'," 'status
                drarobex.mSql &= "'" & sqlText(tName.Tag.ToString) & "'," 'id_emp
                drarobex.mSql &= "'" & sqlText(tName.Text) & "'," 'name_emp
                drarobex.mSql &= "'" & sqlText(tSubject.Text) & "'," 'subject
                drarobex.mSql &= "'" & Format(dtpDate.Value, drarobex.mySqlDate) & "'," 'ondate
                drarobex.mSql &= "'" & Format(dtpPunish.Value, drarobex.mySqlDate) & "'," 'punish_date
                drarobex.mSql &= "'" & sqlText(tRemark.Text) & "'," 'remark
                drarobex.mSql &= Convert.ToInt32(cbPunish_Verbal.Checked) & "," 'verbal
                drarobex.mSql &= Convert.ToInt32(cbPunish_Letter.Checked) & "," 'letter
                drarobex.mSql &= Convert.ToInt32(cbPunish_CutMoney.Checked) & "," 'cutmoney
                drarobex.mSql &= Convert.ToInt32(cbPunish_StayHome.Checked) & "," 'stayhome
                drarobex.mSql &= Convert.ToInt32(cbPunish_DePosition.Checked) & "," 'deposition
                drarobex.mSql &= Convert.ToInt32(cbPunish_Fire.Checked) & ")" 'fire
                drarobex.dbSAVE(drarobex.mSql)

                drarobex.addLog(My.Forms.c_main.Name, targetIdEmp, "เพิ่มข้อมูลการลงโทษ [ " & tSubject.Text & " ] ของพนักงาน [ " & tName.Text & " ]")

                ' Switching to EDIT makes a second save update the same row instead of inserting a
                ' duplicate. It also means the income and position prompts do not run again.
                actionMode = "EDIT"
            End If

            ' punish_cutmoney
            If cbPunish_CutMoney.Checked = True Then
                drarobex.mSql = "UPDATE c_punish"
                drarobex.mSql &= " SET p_cutmoney_date='" & Format(drarobex.dateFirst(dtpCutMoney.Value), drarobex.mySqlDate) & "',"
                ' Amounts go into the SQL unquoted, as the string form of the parsed Double.
                drarobex.mSql &= "     p_cutmoney_amt=" & CDbl(tCutMoneyAmt.Text) & ","
                drarobex.mSql &= "     p_cutmoney_name='" & sqlText(tCutMoneySubject.Text) & "'"
                drarobex.mSql &= " WHERE id = '" & sqlText(targetID) & "'"
                drarobex.dbSAVE(drarobex.mSql)
            End If

            ' punish_stayhome
            If cbPunish_StayHome.Checked = True Then
                drarobex.mSql = "UPDATE c_punish"
                ' The stay-home range is widened with dateFirst on the start and dateLast on the
                ' end before storing.
                drarobex.mSql &= " SET p_stayhome_begin='" & Format(drarobex.dateFirst(dtpStayHomeDay_Begin.Value), drarobex.mySqlDate) & "',"
                drarobex.mSql &= "     p_stayhome_end='" & Format(drarobex.dateLast(dtpStayHomeDay_End.Value), drarobex.mySqlDate) & "',"
                drarobex.mSql &= "     p_stayhome_ismoney=" & Convert.ToInt32(cbStayHome_ReceiveMoney.Checked) & ","
                drarobex.mSql &= "     p_stayhome_ismoneyamt=" & CDbl(tStayHomeDay_Amt.Text)
                drarobex.mSql &= " WHERE id = '" & sqlText(targetID) & "'"
                drarobex.dbSAVE(drarobex.mSql)
            End If

            ' punish_deposition
            If cbPunish_DePosition.Checked = True Then
                drarobex.mSql = "UPDATE c_punish"
                ' Both old and new income and position are stored, so a reload shows the change
                ' even when the HR tables were not updated. Convert.ToString is used for the new
                ' id because Tag stays Nothing when no position was picked, and it returns an
                ' empty string in that case.
                drarobex.mSql &= " SET p_deposition_oldincome=" & CDbl(tIncomeOld.Text) & ","
                drarobex.mSql &= "     p_deposition_newincome=" & CDbl(tIncomeNew.Text) & ","
                drarobex.mSql &= "     p_deposition_newpositionid='" & sqlText(Convert.ToString(tPositionNew.Tag)) & "',"
                drarobex.mSql &= "     p_deposition_newpositionname='" & sqlText(tPositionNew.Text) & "',"
                drarobex.mSql &= "     p_deposition_oldpositionid='" & sqlText(tPositionOld.Tag.ToString) & "',"
                drarobex.mSql &= "     p_deposition_oldpositionname='" & sqlText(tPositionOld.Text) & "'"
                drarobex.mSql &= " WHERE id = '" & sqlText(targetID) & "'"
                drarobex.dbSAVE(drarobex.mSql)
            End If

            ' The confirmation message is shown only on the path that reached the writes; the
            ' earlier Exit Sub branches show nothing.
            MsgBox("เรียบร้อย", vbInformation + vbOKOnly, "")

        End If


    End Sub

    ''' <summary>
    ''' Public switch for a read-only view. True hides the toolbar, and with it the Save button; it
    ''' also locks the dates, texts and option checkboxes and sets the attachments to read-only.
    ''' False re-enables the checkboxes, including ones the EDIT load disabled, but does not touch
    ''' the detail panels or make the attachments writable again.
    ''' </summary>
    Public Sub disCtrl(ByVal flag As Boolean)
        ToolStrip1.Visible = Not (flag)

        dtpDate.Enabled = Not (flag)
        dtpPunish.Enabled = Not (flag)
        tSubject.ReadOnly = flag
        tRemark.ReadOnly = flag
        If flag = True Then myAttachFile.setReadOnly()

        cbPunish_Verbal.Enabled = Not (flag)
        cbPunish_Letter.Enabled = Not (flag)
        cbPunish_CutMoney.Enabled = Not (flag)

        cbPunish_StayHome.Enabled = Not (flag)

        cbPunish_DePosition.Enabled = Not (flag)

        cbPunish_Fire.Enabled = Not (flag)

    End Sub

    ''' <summary>
    ''' Opens the position picker; on OK the chosen id goes into tPositionNew.Tag and the name into
    ''' its Text, and both are read during save.
    ''' </summary>
    Private Sub bMorePosition_Click(sender As Object, e As EventArgs) Handles bMorePosition.Click
        Dim frm As New select_position

        frm.StartPosition = FormStartPosition.CenterScreen
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            tPositionNew.Tag = frm.selectID
            tPositionNew.Text = frm.selectName

        End If
    End Sub

End Class
