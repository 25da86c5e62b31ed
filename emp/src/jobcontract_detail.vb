' Shows and saves one row of the c_contract table, which describes an employee's job contract. On
' load, the form either fills its controls from the row named by targetID when actionMode is
' "EDIT", or fills in the employee passed by the caller when it is "ADD". Each lookup button opens
' a picker dialog that puts an ID in a textbox's Tag and a display name in its Text. Saving checks
' the required fields, builds an UPDATE or INSERT from those Tag/Text pairs, writes a log entry,
' and after an insert switches to EDIT so that a second save updates the same row. The caller must
' set the public fields before the form loads, because Load reads them only once; disCtrl can then
' make the form view-only.
Imports System.Globalization
Imports fn

Public Class jobcontract_detail
    ''' <summary>
    ''' Key of the c_contract row. The EDIT load and the UPDATE use it in their WHERE clauses, and
    ''' the attachment list uses it as attachID. After an insert it is replaced by the new running
    ''' number.
    ''' </summary>
    Public targetID As String = ""
    ''' <summary>
    ''' In ADD mode this is copied into tEmp.Tag on load. Both saves pass it to addLog, even if
    ''' another employee was later picked with bMore_Emp.
    ''' </summary>
    Public targetIdEmp As String = ""
    Public targetName As String = ""
    ''' <summary>
    ''' Only "EDIT" and "ADD" are acted on. With any other value, Load keeps the defaults, and a
    ''' confirmed save writes nothing but still shows the completion message.
    ''' </summary>
    Public actionMode As String = ""

    ''' <summary>
    ''' Passed to the attachment control as AddLogApp.
    ''' </summary>
    Private sysName As String = "PERSONEL"
    Private applicationName As String = "Personel"

    ''' <summary>
    ''' escape a text value for use inside a quoted SQL literal
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Private Function sqlText(ByVal value As String) As String
        ' Doubles each single quote so the text stays one literal between quotes, e.g. O'Neil
        ' becomes O''Neil.
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' เมื่อโปรแกรมโหลดฟอร์ม
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub MyBase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Language
        If drarobex.currentLanguage <> "th" Then
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(Me.GetType())
            For Each ctl As Control In Me.Controls
                resources.ApplyResources(ctl, ctl.Name, New CultureInfo(drarobex.currentLanguage))
            Next
        End If

        'set data
        dtpDate.Value = Now()
        dtpFrom.Value = Now()
        ' dtpTo defaults to 50 years after today; the From/To check on save runs only when an
        ' end date is chosen.
        dtpTo.Value = DateAdd(DateInterval.Year, 50, Now())

        If actionMode = "EDIT" Then
            Dim mTb As DataTable = drarobex.dbSELECT("SELECT * FROM c_contract WHERE id = '" & sqlText(targetID) & "'")
            ' When no row matches, tId stays empty, the controls keep their defaults, and
            ' actionMode stays "EDIT".
            If mTb.Rows.Count <> 0 Then
                tId.Text = targetID

                'วันที่ทำสัญญา
                If IsDBNull(mTb.Rows(0).Item("ondate")) = True Then
                    dtpDate.Value = Now()
                Else
                    dtpDate.Value = mTb.Rows(0).Item("ondate")
                End If

                'ทำสัญญาขึ้นที่
                If IsDBNull(mTb.Rows(0).Item("inlocation")) = True Then
                    tInLocation.Text = ""
                Else
                    tInLocation.Text = mTb.Rows(0).Item("inlocation").ToString
                End If

                'ทำสัญญา
                If IsDBNull(mTb.Rows(0).Item("datefrom")) = True Then
                    dtpFrom.Value = Now()
                Else
                    dtpFrom.Value = mTb.Rows(0).Item("datefrom")
                End If
                ' A NULL dateto means an open-ended contract. The checkbox is cleared and dtpTo is
                ' disabled, so it keeps the 50-year default.
                If IsDBNull(mTb.Rows(0).Item("dateto")) = True Then
                    cbDateEnd.Checked = False
                    dtpTo.Enabled = False
                Else
                    cbDateEnd.Checked = True
                    dtpTo.Enabled = True
                    dtpTo.Value = mTb.Rows(0).Item("dateto")
                End If

                'พนักงาน
                If IsDBNull(mTb.Rows(0).Item("id_emp")) = True Then
                    tEmp.Tag = ""
                Else
                    tEmp.Tag = mTb.Rows(0).Item("id_emp").ToString
                End If
                If IsDBNull(mTb.Rows(0).Item("name_emp")) = True Then
                    tEmp.Text = ""
                Else
                    tEmp.Text = mTb.Rows(0).Item("name_emp").ToString
                End If

                'รูปแบบการจ้างงาน
                If IsDBNull(mTb.Rows(0).Item("id_employ")) = True Then
                    tEmploy.Tag = ""
                Else
                    tEmploy.Tag = mTb.Rows(0).Item("id_employ").ToString
                End If
                If IsDBNull(mTb.Rows(0).Item("name_employ")) = True Then
                    tEmploy.Text = ""
                Else
                    tEmploy.Text = mTb.Rows(0).Item("name_employ").ToString
                End If

                'จ้างในตำแหน่ง
                If IsDBNull(mTb.Rows(0).Item("id_position")) = True Then
                    tPosition.Tag = ""
                Else
                    tPosition.Tag = mTb.Rows(0).Item("id_position").ToString
                End If
                If IsDBNull(mTb.Rows(0).Item("name_position")) = True Then
                    tPosition.Text = ""
                Else
                    tPosition.Text = mTb.Rows(0).Item("name_position").ToString
                End If

                'อยู่ในสังกัดแผนก
                If IsDBNull(mTb.Rows(0).Item("id_dept")) = True Then
                    tDept.Tag = ""
                Else
                    tDept.Tag = mTb.Rows(0).Item("id_dept").ToString
                End If
                If IsDBNull(mTb.Rows(0).Item("name_dept")) = True Then
                    tDept.Text = ""
                Else
                    tDept.Text = mTb.Rows(0).Item("name_dept").ToString
                End If

                'อยู่ในสังกัดหน่วยงาน
                If IsDBNull(mTb.Rows(0).Item("id_section")) = True Then
                    tSection.Tag = ""
                Else
                    tSection.Tag = mTb.Rows(0).Item("id_section").ToString
                End If
                If IsDBNull(mTb.Rows(0).Item("name_section")) = True Then
                    tSection.Text = ""
                Else
                    tSection.Text = mTb.Rows(0).Item("name_section").ToString
                End If

                'อัตราค่าจ้าง
                If IsDBNull(mTb.Rows(0).Item("income")) = True Then
                    ' A NULL income shows as "0". A stored value is formatted with
                    ' myNumericFormat_00, and save parses the text back with CDbl.
                    tIncome.Text = "0"
                Else
                    tIncome.Text = Format(CDbl(mTb.Rows(0).Item("income")), drarobex.myNumericFormat_00)
                End If

                'หมายเหตุ
                If IsDBNull(mTb.Rows(0).Item("remark")) = True Then
                    tRemark.Text = ""
                Else
                    tRemark.Text = mTb.Rows(0).Item("remark").ToString
                End If
            End If
        End If

        ' The employee comes from the caller. dtpTo is synced to the checkbox here, as the EDIT
        ' branch does when it reads dateto.
        If actionMode = "ADD" Then
            tEmp.Tag = targetIdEmp
            tEmp.Text = targetName
            dtpTo.Enabled = cbDateEnd.Checked
        End If

        'file attach
        myAttachFile.AddLogApp = sysName
        myAttachFile.attachID = targetID
        myAttachFile.attachTable = "attachContract"
        myAttachFile.listAttchFile()

        ' KeyPreview lets me_KeyDown see Escape before the focused control does.
        Me.KeyPreview = True
        Me.ActiveControl = Label1
    End Sub

    ''' <summary>
    ''' ฟังก์ชั่นตรวจจับการกดปุ่ม
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form without saving or asking.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' เปิดฟอร์มเลือก พนักงาน
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub bMore_Emp_Click(sender As Object, e As EventArgs) Handles bMore_Emp.Click
        ' The employee is replaced only when the dialog returns OK; Cancel leaves the current
        ' value.
        Dim f As New select_emp
        f.StartPosition = FormStartPosition.CenterScreen
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            tEmp.Tag = f.selectEmpIdRecord
            tEmp.Text = f.selectEmpName
        End If
    End Sub

    ''' <summary>
    ''' เปิดฟอร์มเลือก รูปแบบการจ้างงาน
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub bMore_Employ_Click(sender As Object, e As EventArgs) Handles bMore_Employ.Click
        ' Same OK-only pattern as the employee picker, filling the employment-type field.
        Dim f As New select_employment
        f.StartPosition = FormStartPosition.CenterScreen
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            tEmploy.Tag = f.selectID
            tEmploy.Text = f.selectName
        End If
    End Sub

    ''' <summary>
    ''' เปิดฟอร์มเลือก ตำแหน่ง
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub bMore_Position_Click(sender As Object, e As EventArgs) Handles bMore_Position.Click
        ' Same OK-only pattern, filling the position field.
        Dim f As New select_position
        f.StartPosition = FormStartPosition.CenterScreen
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            tPosition.Tag = f.selectID
            tPosition.Text = f.selectName
        End If
    End Sub

    ''' <summary>
    ''' เปิดฟอร์มเลือก แผนก
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub bMoreDept_Click(sender As Object, e As EventArgs) Handles bMore_Dept.Click
        Dim f As New select_dept
        f.StartPosition = FormStartPosition.CenterScreen
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            'dept
            tDept.Tag = f.selectID
            tDept.Text = f.selectName
            'section
            tSection.Tag = f.selectID_section
            tSection.Text = f.selectName_section
        End If
    End Sub

    ''' <summary>
    ''' ฟังก์ชั่นบันทึกข้อมูล
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tsbSAVE_Click(sender As Object, e As EventArgs) Handles tsbSAVE.Click
        ' Checks run in order and stop at the first failure with a message. Section, income and
        ' remark are not required.
        If tInLocation.Text = "" Then
            MsgBox("ต้องใส่ [ ทำสัญญาขึ้นที่ ]!", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        ' Runs only when cbDateEnd is checked, since an unchecked end date is not saved.
        If cbDateEnd.Checked = True AndAlso dtpFrom.Value > dtpTo.Value Then
            MsgBox("ช่วงวันที่ไม่ถูกต้อง!", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        If tEmp.Text = "" Then
            MsgBox("ต้องใส่ [ พนักงาน ]!", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        If tEmploy.Text = "" Then
            MsgBox("ต้องใส่ [ รูปแบบการจ้างงาน ]!", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        If tPosition.Text = "" Then
            MsgBox("ต้องใส่ [ จ้างในตำแหน่ง ]!", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        If tDept.Text = "" Then
            MsgBox("ต้องใส่ [ อยู่ในสังกัดแผนก ]!", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        ' Nothing is written unless the user confirms with OK.
        If MsgBox("บันทึก?", MsgBoxStyle.OkCancel, "") = MsgBoxResult.Ok Then
            If actionMode = "EDIT" Then
                drarobex.mSql = "UPDATE c_contract"
                ' Dates are written as quoted text in the drarobex.mySqlDate format.
                drarobex.mSql &= " SET ondate='" & Format(dtpDate.Value, drarobex.mySqlDate) & "',"
                drarobex.mSql &= "     inlocation='" & sqlText(tInLocation.Text) & "',"
                drarobex.mSql &= "     datefrom='" & Format(dtpFrom.Value, drarobex.mySqlDate) & "',"
                ' dateto is set to the chosen end date, or to NULL when none is chosen.
                If cbDateEnd.Checked = True Then
                    drarobex.mSql &= "     dateto='" & Format(dtpTo.Value, drarobex.mySqlDate) & "',"
                Else
                    drarobex.mSql &= "     dateto=NULL,"
                End If
                drarobex.mSql &= "     id_emp='" & sqlText(tEmp.Tag.ToString) & "',"
                drarobex.mSql &= "     name_emp='" & sqlText(tEmp.Text) & "',"
                drarobex.mSql &= "     id_employ='" & sqlText(tEmploy.Tag.ToString) & "',"
                drarobex.mSql &= "     name_employ='" & sqlText(tEmploy.Text) & "',"
                drarobex.mSql &= "     id_position='" & sqlText(tPosition.Tag.ToString) & "',"
                drarobex.mSql &= "     name_position='" & sqlText(tPosition.Text) & "',"
                drarobex.mSql &= "     id_dept='" & sqlText(tDept.Tag.ToString) & "',"
                drarobex.mSql &= "     name_dept='" & sqlText(tDept.Text) & "',"
                drarobex.mSql &= "     id_section='" & sqlText(tSection.Tag.ToString) & "',"
                drarobex.mSql &= "     name_section='" & sqlText(tSection.Text) & "',"
                ' An empty income becomes 0; otherwise the displayed text is parsed with CDbl and
                ' added unquoted as a number.
                drarobex.mSql &= "     income=" & If(tIncome.Text = "", 0, CDbl(tIncome.Text)) & ","
                drarobex.mSql &= "     remark='" & sqlText(tRemark.Text) & "'"
                drarobex.mSql &= " WHERE id = '" & sqlText(targetID) & "'"
                ' The statement is built step by step in the shared drarobex.mSql before dbSAVE is
                ' called with it.
                drarobex.dbSAVE(drarobex.mSql)

                'add log
                drarobex.addLog(c_main.Name, targetIdEmp, "แก้ไขข้อมูลสัญญาจ้างงาน [ " & tPosition.Text & " ] ของพนักงาน [ " & tEmp.Text & " ]")

            End If

            If actionMode = "ADD" Then
                ' The new ID comes from the "HR" running number. It is stored in tId and targetID
                ' before the insert, so attachments and later updates use the same key.
                Dim nextRunningNumber As String = drarobex.getRunNumber("HR")
                tId.Text = nextRunningNumber
                targetID = nextRunningNumber
                drarobex.mSql = "INSERT INTO c_contract(id, ondate, inlocation, datefrom, dateto, id_emp, name_emp, id_employ, name_employ, id_position, name_position, id_dept, name_dept, id_section, name_section, income, remark)"
                ' The running number goes in without sqlText, unlike the text fields.
                drarobex.mSql &= " VALUES('" & nextRunningNumber & "',"
                drarobex.mSql &= "'" & Format(dtpDate.Value, drarobex.mySqlDate) & "',"
                drarobex.mSql &= "'" & sqlText(tInLocation.Text) & "',"
                drarobex.mSql &= "'" & Format(dtpFrom.Value, drarobex.mySqlDate) & "',"
                If cbDateEnd.Checked = True Then
                    drarobex.mSql &= "'" & Format(dtpTo.Value, drarobex.mySqlDate) & "',"
                Else
                    drarobex.mSql &= "NULL,"
                End If
                drarobex.mSql &= "'" & sqlText(tEmp.Tag.ToString) & "',"
                drarobex.mSql &= "'" & sqlText(tEmp.Text) & "',"
                drarobex.mSql &= "'" & sqlText(tEmploy.Tag.ToString) & "',"
                drarobex.mSql &= "'" & sqlText(tEmploy.Text) & "',"
                drarobex.mSql &= "'" & sqlText(tPosition.Tag.ToString) & "',"
                drarobex.mSql &= "'" & sqlText(tPosition.Text) & "',"
                drarobex.mSql &= "'" & sqlText(tDept.Tag.ToString) & "',"
                drarobex.mSql &= "'" & sqlText(tDept.Text) & "',"
                drarobex.mSql &= "'" & sqlText(tSection.Tag.ToString) & "',"
                drarobex.mSql &= "'" & sqlText(tSection.Text) & "',"
                drarobex.mSql &= If(tIncome.Text = "", 0, CDbl(tIncome.Text)) & ","
                drarobex.mSql &= "'" & sqlText(tRemark.Text) & "')"
                drarobex.dbSAVE(drarobex.mSql)

                'add log
                drarobex.addLog(c_main.Name, targetIdEmp, "เพิ่มข้อมูลสัญญาจ้างงาน [ " & tPosition.Text & " ] ของพนักงาน [ " & tEmp.Text & " ]")

                ' Now that the row has an ID, the attachment control is pointed at it and its list
                ' is refreshed.
                myAttachFile.attachID = targetID
                myAttachFile.listAttchFile()
                ' After this switch, the next save runs the UPDATE branch on the same row instead
                ' of inserting a second one.
                actionMode = "EDIT"
            End If

            ' Shown after either branch once the user has confirmed.
            MsgBox("เรียบร้อย", MsgBoxStyle.Information, "")
        End If
    End Sub

    ''' <summary>
    ''' set form sta
    ''' </summary>
    ''' <param name="flag"></param>
    ''' <remarks></remarks>
    Public Sub disCtrl(ByVal flag As Boolean)
        ' When flag is True, the form becomes view-only: the toolbar and picker buttons are hidden
        ' and the inputs are locked. When False, everything is re-enabled, including dtpTo
        ' whatever cbDateEnd shows, and the attachment control's read-only state is not undone
        ' here.
        ToolStrip1.Visible = Not flag

        dtpDate.Enabled = Not flag
        tInLocation.ReadOnly = flag
        dtpFrom.Enabled = Not flag
        dtpTo.Enabled = Not flag
        cbDateEnd.Enabled = Not flag
        bMore_Emp.Visible = Not flag
        bMore_Employ.Visible = Not flag
        bMore_Position.Visible = Not flag
        bMore_Dept.Visible = Not flag

        tIncome.ReadOnly = flag

        tRemark.ReadOnly = flag

        If flag = True Then myAttachFile.setReadOnly()                     'file attach

    End Sub

    ''' <summary>
    ''' เลือกวันสิ้นสุดสัญญา
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cbDateEnd_CheckedChanged(sender As Object, e As EventArgs) Handles cbDateEnd.CheckedChanged
        ' Changes raised before the form's handle exists are ignored; Load and disCtrl set
        ' dtpTo.Enabled themselves.
        If Me.IsHandleCreated Then
            dtpTo.Enabled = cbDateEnd.Checked
        End If
    End Sub

    ''' <summary>
    ''' input numeric only
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tIncome_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tIncome.KeyPress
        ' The keystroke filtering is left to drarobex.inputNumericOnly, which receives the same
        ' sender and event arguments.
        drarobex.inputNumericOnly(sender, e)
    End Sub


End Class
