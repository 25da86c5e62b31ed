' Edits one employee promotion record in the c_promote table, covering position, department,
' section and income, and lists its attached files through myAttachFile. Before the form loads,
' the caller sets actionMode to ADD or EDIT and fills targetID, targetIdEmp and targetName. EDIT
' fills the controls from the stored row, while ADD copies the employee's current details from
' HrEmp through getOldStatus. Each text box shows a display name, and its Tag holds the matching
' ID; both are written back on save. After an insert the form switches itself to EDIT, so later
' saves update that same row.
Imports fn
Public Class promote_detail
    ''' <summary>
    ''' Key of the c_promote row. In ADD mode it is replaced by drarobex.getID() on the first save,
    ''' and it also keys the attachment list.
    ''' </summary>
    Public targetID As String = ""
    ''' <summary>
    ''' Employee key used to read HrEmp and to tag log entries. It is replaced when another employee
    ''' is picked.
    ''' </summary>
    Public targetIdEmp As String = ""
    Public targetName As String = ""
    ''' <summary>
    ''' Only "ADD" and "EDIT" are acted on. Any other value loads no data and saves nothing, though
    ''' the confirm and done messages still appear.
    ''' </summary>
    Public actionMode As String = ""
    Dim sysName As String = "PROMOTE"
    Dim applicationName As String = "Promote"

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside quotes in the built SQL; for example,
    ''' O'Neil becomes O''Neil. Nothing becomes an empty string.
    ''' </summary>
    Private Function sqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

    Private Sub MyBase_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' The designer layout is used as is for "th". For any other language code, each control
        ' directly on the form re-reads its resources for that culture; controls nested inside
        ' containers are not visited by this loop.
        If Not drarobex.currentLanguage = "th" Then
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(Me.GetType())
            For Each ctl As Control In Me.Controls
                resources.ApplyResources(ctl, ctl.Name, New System.Globalization.CultureInfo(drarobex.currentLanguage))
            Next
        End If
        ' Dates default to now. In EDIT they are overwritten by stored values, and a NULL column
        ' leaves now in place.
        dtpDate.Value = Now
        dtpPropose.Value = Now
        dtpEffective.Value = Now
        If actionMode = "EDIT" Then
            Dim dt As DataTable = drarobex.dbSELECT("SELECT * FROM c_promote WHERE id = '" & sqlText(targetID) & "'")
            ' When no row matches, the controls keep their defaults and the text fields stay
            ' empty.
            If Not dt.Rows.Count = 0 Then
                If IsDBNull(dt.Rows(0)("ondate")) Then dtpDate.Value = Now Else dtpDate.Value = CDate(dt.Rows(0)("ondate"))
                If IsDBNull(dt.Rows(0)("date_propose")) Then dtpPropose.Value = Now Else dtpPropose.Value = CDate(dt.Rows(0)("date_propose"))
                If IsDBNull(dt.Rows(0)("date_effect")) Then dtpEffective.Value = Now Else dtpEffective.Value = CDate(dt.Rows(0)("date_effect"))
                If IsDBNull(dt.Rows(0)("id_emp")) Then tName.Tag = "" Else tName.Tag = dt.Rows(0)("id_emp").ToString
                If IsDBNull(dt.Rows(0)("name_emp")) Then tName.Text = "" Else tName.Text = dt.Rows(0)("name_emp").ToString
                If IsDBNull(dt.Rows(0)("reason")) Then tReason.Text = "" Else tReason.Text = dt.Rows(0)("reason").ToString
                If IsDBNull(dt.Rows(0)("remark")) Then tRemark.Text = "" Else tRemark.Text = dt.Rows(0)("remark").ToString
                If IsDBNull(dt.Rows(0)("position_old")) Then tPositionOld.Text = "" Else tPositionOld.Text = dt.Rows(0)("position_old").ToString
                If IsDBNull(dt.Rows(0)("position_new")) Then tPositionNew.Text = "" Else tPositionNew.Text = dt.Rows(0)("position_new").ToString
                If IsDBNull(dt.Rows(0)("positionid_new")) Then tPositionNew.Tag = "" Else tPositionNew.Tag = dt.Rows(0)("positionid_new").ToString
                If IsDBNull(dt.Rows(0)("dept_old")) Then tDeptOld.Text = "" Else tDeptOld.Text = dt.Rows(0)("dept_old").ToString
                If IsDBNull(dt.Rows(0)("dept_new")) Then tDeptNew.Text = "" Else tDeptNew.Text = dt.Rows(0)("dept_new").ToString
                If IsDBNull(dt.Rows(0)("deptid_new")) Then tDeptNew.Tag = "" Else tDeptNew.Tag = dt.Rows(0)("deptid_new").ToString
                If IsDBNull(dt.Rows(0)("section_old")) Then tSectionOld.Text = "" Else tSectionOld.Text = dt.Rows(0)("section_old").ToString
                If IsDBNull(dt.Rows(0)("section_new")) Then tSectionNew.Text = "" Else tSectionNew.Text = dt.Rows(0)("section_new").ToString
                If IsDBNull(dt.Rows(0)("sectionid_new")) Then tSectionNew.Tag = "" Else tSectionNew.Tag = dt.Rows(0)("sectionid_new").ToString
                ' A NULL income shows "0". Otherwise the value is formatted with myNumericFormat,
                ' and save later turns that text back into a number with CDbl.
                If IsDBNull(dt.Rows(0)("income_old")) Then tIncomeOld.Text = "0" Else tIncomeOld.Text = Format(CDbl(dt.Rows(0)("income_old")), drarobex.myNumericFormat)
                If IsDBNull(dt.Rows(0)("income_new")) Then tIncomeNew.Text = "0" Else tIncomeNew.Text = Format(CDbl(dt.Rows(0)("income_new")), drarobex.myNumericFormat)
            End If
        End If
        ' In ADD mode the employee comes from the values the caller supplied, and the old and new
        ' fields are then prefilled from HrEmp.
        If actionMode = "ADD" Then
            tName.Tag = targetIdEmp
            tName.Text = targetName
            getOldStatus()
        End If

        ' Attachments are listed from attachPromote by targetID. In ADD mode this is the caller's
        ' targetID until the first save assigns a new one.
        myAttachFile.AddLogApp = sysName
        myAttachFile.attachID = targetID
        myAttachFile.attachTable = "attachPromote"
        myAttachFile.listAttchFile()

        ' KeyPreview lets the form's KeyDown handler see Escape even while a child control has
        ' focus.
        KeyPreview = True
        ActiveControl = Me.Label1
    End Sub

    ''' <summary>
    ''' Reads the employee's current position, department and section from HrEmp, and their salary
    ''' via hrId and hrSalary, into the "old" boxes. It then copies them into the "new" boxes so the
    ''' user changes only what differs. If no row is found, every control is left as it was.
    ''' </summary>
    Sub getOldStatus()
        Dim dt As DataTable = drarobex.dbSELECT("SELECT * FROM HrEmp WHERE id='" + sqlText(targetIdEmp) + "'")
        If Not dt.Rows.Count = 0 Then
            tPositionOld.Text = drarobex.Decode(dt.Rows(0)("positionName").ToString)
            tDeptOld.Text = drarobex.Decode(dt.Rows(0)("departmentName").ToString)
            tSectionOld.Text = drarobex.Decode(dt.Rows(0)("sectionName").ToString)
            ' The salary lookup uses the decoded result of hrId for this employee rather than
            ' targetIdEmp itself.
            Dim str_id As String = drarobex.Decode(drarobex.hrId(targetIdEmp))
            tIncomeOld.Text = Format(drarobex.hrSalary(str_id), drarobex.myNumericFormat)
            tPositionNew.Text = tPositionOld.Text
            tDeptNew.Text = tDeptOld.Text
            tSectionNew.Text = tSectionOld.Text
            tIncomeNew.Text = tIncomeOld.Text
            'tag
            tPositionNew.Tag = drarobex.Decode(dt.Rows(0)("position").ToString)
            tDeptNew.Tag = drarobex.Decode(dt.Rows(0)("department").ToString)
            tSectionNew.Tag = drarobex.Decode(dt.Rows(0)("section").ToString)
        End If
    End Sub

    Private Sub tIncomeNew_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tIncomeNew.KeyPress
        ' Restricts keystrokes in the new income box through the shared numeric-only handler.
        drarobex.inputNumericOnly(sender, e)
    End Sub

    Private Sub me_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>
    ''' Picking another employee replaces targetIdEmp and reruns getOldStatus. This overwrites any
    ''' new position, department, section or income already entered.
    ''' </summary>
    Private Sub bMoreEmp_Click(sender As Object, e As EventArgs) Handles bMoreEmp.Click
        Dim dlg = New select_emp
        dlg.StartPosition = FormStartPosition.CenterScreen
        If dlg.ShowDialog = DialogResult.OK Then
            tName.Tag = dlg.selectEmpIdRecord
            tName.Text = dlg.selectEmpName
            targetIdEmp = dlg.selectEmpIdRecord
            getOldStatus()
        End If
    End Sub

    Private Sub tsbSAVE_Click(sender As Object, e As EventArgs) Handles tsbSAVE.Click
        ' Checks run in order and stop at the first failure with a warning. Text fields are only
        ' tested for emptiness, and only the new income must also pass IsNumeric.
        If tName.Text = "" Then
            MsgBox("ต้องใส่ [ พนักงาน ]!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If tReason.Text = "" Then
            MsgBox("ต้องใส่ [ เหตุผลที่ปรับ ]!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If tRemark.Text = "" Then
            MsgBox("ต้องใส่ [ หมายเหตุ ]!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If tPositionNew.Text = "" Then
            MsgBox("ต้องใส่ [ ตำแหน่งใหม่ ]!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If tDeptNew.Text = "" Then
            MsgBox("ต้องใส่ [ แผนกใหม่ ]!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If tSectionNew.Text = "" Then
            MsgBox("ต้องใส่ [ หน่วยงานใหม่ ]!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If Not IsNumeric(tIncomeNew.Text) Then
            MsgBox("ต้องใส่ [ รายได้ใหม่ ]!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Nothing is written unless the user answers OK.
        If MsgBox("บันทึก?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            If actionMode = "EDIT" Then
                ' The update rewrites the employee, dates, remark and all new-side columns. The
                ' old-side columns keep the values stored at insert.
                drarobex.mSql = "UPDATE c_promote"
                drarobex.mSql &= " SET id_emp='" & sqlText(tName.Tag.ToString) & "',"
                drarobex.mSql &= "     name_emp='" & sqlText(tName.Text) & "',"
                drarobex.mSql &= "     reason='" & sqlText(tReason.Text) & "',"
                drarobex.mSql &= "     ondate='" & Format(dtpDate.Value, drarobex.mySqlDate) & "',"
                drarobex.mSql &= "     date_propose='" & Format(dtpPropose.Value, drarobex.mySqlDate) & "',"
                drarobex.mSql &= "     date_effect='" & Format(dtpEffective.Value, drarobex.mySqlDate) & "',"
                drarobex.mSql &= "     remark='" & sqlText(tRemark.Text) & "',"
                drarobex.mSql &= "     position_new='" & sqlText(tPositionNew.Text) & "',"
                drarobex.mSql &= "     positionid_new='" & sqlText(tPositionNew.Tag.ToString) & "',"
                drarobex.mSql &= "     dept_new='" & sqlText(tDeptNew.Text) & "',"
                drarobex.mSql &= "     deptid_new='" & sqlText(tDeptNew.Tag.ToString) & "',"
                drarobex.mSql &= "     section_new='" & sqlText(tSectionNew.Text) & "',"
                drarobex.mSql &= "     sectionid_new='" & sqlText(tSectionNew.Tag.ToString) & "',"
                ' The income is written unquoted as a number, after passing the IsNumeric check
                ' above.
                drarobex.mSql &= "     income_new=" & CDbl(tIncomeNew.Text)
                drarobex.mSql &= " WHERE id = '" & sqlText(targetID) & "'"
                drarobex.dbSAVE(drarobex.mSql)

                ' The log entry is keyed by targetIdEmp and records the reason and employee name.
                drarobex.addLog(c_main.Name, targetIdEmp, "แก้ไขข้อมูลปรับตำแหน่งและเงินเดือน [ " & tReason.Text & " ] ของพนักงาน [ " & tName.Text & " ]")
            End If
            If actionMode = "ADD" Then
                drarobex.mSql = "INSERT INTO c_promote(id, id_emp, name_emp, reason, ondate, date_propose, date_effect, remark,"
                drarobex.mSql &= "position_new, positionid_new, dept_new, deptid_new, section_new, sectionid_new, income_new,"
                drarobex.mSql &= "position_old, dept_old, section_old, income_old)"
                ' The new key is fetched before VALUES is built and is handed to myAttachFile, so
                ' files attached after this save link to the new row.
                targetID = drarobex.getID()
                myAttachFile.attachID = targetID
                drarobex.mSql &= " VALUES('" & targetID & "',"
                drarobex.mSql &= "'" & sqlText(tName.Tag.ToString) & "',"
                drarobex.mSql &= "'" & sqlText(tName.Text) & "',"
                drarobex.mSql &= "'" & sqlText(tReason.Text) & "',"
                drarobex.mSql &= "'" & Format(dtpDate.Value, drarobex.mySqlDate) & "',"
                drarobex.mSql &= "'" & Format(dtpPropose.Value, drarobex.mySqlDate) & "',"
                drarobex.mSql &= "'" & Format(dtpEffective.Value, drarobex.mySqlDate) & "',"
                drarobex.mSql &= "'" & sqlText(tRemark.Text) & "',"
                drarobex.mSql &= "'" & sqlText(tPositionNew.Text) & "',"
                drarobex.mSql &= "'" & sqlText(tPositionNew.Tag.ToString) & "',"
                drarobex.mSql &= "'" & sqlText(tDeptNew.Text) & "',"
                drarobex.mSql &= "'" & sqlText(tDeptNew.Tag.ToString) & "',"
                drarobex.mSql &= "'" & sqlText(tSectionNew.Text) & "',"
                drarobex.mSql &= "'" & sqlText(tSectionNew.Tag.ToString) & "',"
                drarobex.mSql &= CDbl(tIncomeNew.Text) & ","
                ' Old position, department, section and income are written only here, on insert,
                ' taken from whatever getOldStatus or the user left in those boxes.
                drarobex.mSql &= "'" & sqlText(tPositionOld.Text) & "',"
                drarobex.mSql &= "'" & sqlText(tDeptOld.Text) & "',"
                drarobex.mSql &= "'" & sqlText(tSectionOld.Text) & "',"
                drarobex.mSql &= CDbl(tIncomeOld.Text) & ")"
                drarobex.dbSAVE(drarobex.mSql)

                drarobex.addLog(c_main.Name, targetIdEmp, "เพิ่มข้อมูลปรับตำแหน่งและเงินเดือน [ " & tReason.Text & " ] ของพนักงาน [ " & tName.Text & " ]")
                ' Switching to EDIT makes a second press of save update this row instead of
                ' inserting another one.
                actionMode = "EDIT"
            End If
            MsgBox("เรียบร้อย", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' disCtrl(True) gives a view-only form: it hides the toolbar, disables the dates, makes the
    ''' text read-only, hides the pick buttons and sets attachments read-only. disCtrl(False)
    ''' re-enables the dates and text, but it does not re-show the buttons or change the attachment
    ''' state.
    ''' </summary>
    Sub disCtrl(ByVal flag As Boolean)
        ToolStrip1.Visible = Not flag
        dtpDate.Enabled = Not flag
        dtpPropose.Enabled = Not flag
        dtpEffective.Enabled = Not flag
        tReason.ReadOnly = flag
        tRemark.ReadOnly = flag
        tIncomeNew.ReadOnly = flag
        If flag Then
            bPosition.Visible = Not flag
            bDept.Visible = Not flag
            myAttachFile.setReadOnly()
        End If
    End Sub

    ''' <summary>
    ''' The picked position's ID goes into Tag and its name into Text, matching how save reads them.
    ''' </summary>
    Private Sub bPosition_Click(sender As Object, e As EventArgs) Handles bPosition.Click
        Dim dlg = New select_position
        dlg.StartPosition = FormStartPosition.CenterScreen
        If dlg.ShowDialog() = DialogResult.OK Then
            tPositionNew.Tag = dlg.selectID
            tPositionNew.Text = dlg.selectName
        End If
    End Sub

    ''' <summary>
    ''' The department picker also returns a section, so the department and section fields always
    ''' change together here.
    ''' </summary>
    Private Sub bDept_Click(sender As Object, e As EventArgs) Handles bDept.Click
        Dim dlg = New select_dept
        dlg.StartPosition = FormStartPosition.CenterScreen
        If dlg.ShowDialog() = DialogResult.OK Then
            tDeptNew.Tag = dlg.selectID
            tDeptNew.Text = dlg.selectName
            tSectionNew.Tag = dlg.selectID_section
            tSectionNew.Text = dlg.selectName_section
        End If
    End Sub

End Class
