' Windows form for viewing and editing one guarantee contract row in c_guarantee, keyed by the
' employee id the caller puts in targetID. The caller must set targetID and targetName before the
' form loads, because Load reads them. Load looks up a row for that id: if one exists, the mode
' becomes EDIT and the controls are filled from it; if not, the mode becomes ADD and the controls
' are seeded with the target employee. Save checks the inputs, then builds an UPDATE or INSERT
' from the current mode. After a successful insert the mode becomes EDIT, so a later save updates
' the same row.
Imports fn.drarobex
Public Class guarantee_detail
    Public targetID As String = ""
    Public targetName As String = ""
    Public actionMode As String = ""
    Dim sysName As String = "PERSONEL"
    Dim applicationName As String = "Personel"
    ''' <summary>
    ''' Escapes text for embedding inside single-quoted SQL literals by doubling each quote, e.g.
    ''' O'Neil becomes O''Neil; Nothing becomes an empty string, so callers may pass unset control
    ''' values.
    ''' </summary>
    Private Function sqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function
    Private Sub MyBase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Thai is the designer's default, so localized resources are applied only for other
        ' languages, and only to controls directly in Me.Controls.
        If currentLanguage <> "th" Then
            Dim oResources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(Me.GetType())
            For Each ctl As Control In Me.Controls
                oResources.ApplyResources(ctl, ctl.Name, New System.Globalization.CultureInfo(currentLanguage))
            Next ctl
        End If

        dtpDate.Value = Now
        dtpFrom.Value = Now
        ' The default end date is fifty years ahead; it is only saved when cbDateEnd is checked.
        dtpTo.Value = DateAdd(DateInterval.Year, 50, Now)

        ' Only the existence of a row for the employee matters here; the mode chosen below drives
        ' both filling and saving.
        Dim dt As DataTable = dbSELECT("SELECT * FROM c_guarantee WHERE id_emp = '" & sqlText(targetID) & "'")
        If dt.Rows.Count <> 0 Then
            actionMode = "EDIT"
        Else
            actionMode = "ADD"
        End If


        If actionMode = "EDIT" Then
            Dim dt2 As DataTable = dbSELECT("SELECT * FROM c_guarantee WHERE id_emp = '" & sqlText(targetID) & "'")
            ' Only the first matching row is loaded, and its id goes into tId so that a save in
            ' EDIT mode updates that exact row.
            If dt2.Rows.Count <> 0 Then
                tId.Text = dt2.Rows(0).Item("id").ToString()

                If IsDBNull(dt2.Rows(0).Item("ondate")) Then
                    dtpDate.Value = Now
                Else
                    dtpDate.Value = CDate(dt2.Rows(0).Item("ondate"))
                End If

                If IsDBNull(dt2.Rows(0).Item("inlocation")) Then
                    tInLocation.Text = ""
                Else
                    tInLocation.Text = dt2.Rows(0).Item("inlocation").ToString
                End If

                If IsDBNull(dt2.Rows(0).Item("datefrom")) Then
                    dtpFrom.Value = Now
                Else
                    dtpFrom.Value = CDate(dt2.Rows(0).Item("datefrom"))
                End If

                ' A NULL end date means an open-ended contract: the checkbox is cleared and the
                ' end picker disabled, which mirrors the NULL written on save.
                If IsDBNull(dt2.Rows(0).Item("dateto")) Then
                    cbDateEnd.Checked = False
                    dtpTo.Enabled = False
                Else
                    cbDateEnd.Checked = True
                    dtpTo.Enabled = True
                    dtpTo.Value = CDate(dt2.Rows(0).Item("dateto"))
                End If

                If IsDBNull(dt2.Rows(0).Item("id_emp")) Then
                    tEmp.Tag = ""
                Else
                    tEmp.Tag = dt2.Rows(0).Item("id_emp").ToString
                End If

                If IsDBNull(dt2.Rows(0).Item("name_emp")) Then
                    tEmp.Text = ""
                Else
                    tEmp.Text = dt2.Rows(0).Item("name_emp").ToString
                End If

                If IsDBNull(dt2.Rows(0).Item("amt")) Then
                    ' A missing amount shows "0", which fails save validation until a non-zero
                    ' amount is entered.
                    tAmt.Text = "0"
                Else
                    tAmt.Text = Format(CDbl(dt2.Rows(0).Item("amt")), myNumericFormat_00)
                End If

                If IsDBNull(dt2.Rows(0).Item("person1")) Then
                    tPerson1.Text = ""
                Else
                    tPerson1.Text = dt2.Rows(0).Item("person1").ToString
                End If

                If IsDBNull(dt2.Rows(0).Item("person2")) Then
                    tPerson2.Text = ""
                Else
                    tPerson2.Text = dt2.Rows(0).Item("person2").ToString
                End If

                If IsDBNull(dt2.Rows(0).Item("remark")) Then
                    tRemark.Text = ""
                Else
                    tRemark.Text = dt2.Rows(0).Item("remark").ToString
                End If
            End If
        End If

        If actionMode = "ADD" Then
            tEmp.Tag = targetID
            tEmp.Text = targetName
            ' Syncs the end picker with the checkbox's initial state, since no CheckedChanged
            ' event is raised here to do it.
            dtpTo.Enabled = cbDateEnd.Checked
        End If

        myAttachFile.AddLogApp = sysName
        ' Attachments are keyed by targetID, not by tEmp.Tag, so picking another employee does not
        ' move them.
        myAttachFile.attachID = targetID
        myAttachFile.attachTable = "attachGuarantee"
        myAttachFile.listAttchFile()


        ' KeyPreview lets the form's KeyDown see Escape even when a child control has focus.
        Me.KeyPreview = True
        Me.ActiveControl = Label1
    End Sub
    Private Sub me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    Private Sub bMore_Emp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bMore_Emp.Click
        Dim myForm As New select_emp
        myForm.StartPosition = FormStartPosition.CenterScreen
        If myForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The employee id is kept in Tag and the display name in Text; both are written to the
            ' row on save.
            tEmp.Tag = myForm.selectEmpIdRecord
            tEmp.Text = myForm.selectEmpName

        End If
    End Sub
    Private Sub tsbSAVE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSAVE.Click

        ' Checks run in form order, and the first failure shows its message and aborts the save
        ' with nothing written.
        If tInLocation.Text = "" Then
            MsgBox("ต้องใส่ [ ทำสัญญาขึ้นที่ ]!", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If

        ' The date range is only checked when an end date is in use; e.g. a start of 10 March with
        ' an end of 1 March fails only if cbDateEnd is checked.
        If cbDateEnd.Checked AndAlso dtpFrom.Value > dtpTo.Value Then
            MsgBox("ช่วงวันที่ไม่ถูกต้อง!", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If

        If tEmp.Text = "" Then
            MsgBox("ต้องใส่ [ พนักงาน ]!", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If

        ' Non-numeric text or a zero amount blocks saving.
        If Not IsNumeric(tAmt.Text) OrElse CDbl(tAmt.Text) = 0 Then
            MsgBox("ต้องใส่ [ จำนวนเงินค้ำประกัน ]!", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If

        If tPerson1.Text = "" Then
            MsgBox("ต้องใส่ [ ผู้ค้ำประกันลำดับ 1 ]!", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If

        If tPerson2.Text = "" Then
            MsgBox("ต้องใส่ [ ผู้ค้ำประกันลำดับ 2 ]!", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If


        If MsgBox("บันทึก?", MsgBoxStyle.OkCancel, "") = MsgBoxResult.Ok Then
            If actionMode = "EDIT" Then

                mSql = "UPDATE c_guarantee"
                ' Dates are formatted with mySqlDate, and the amount goes in unquoted as a number.
                mSql &= " SET ondate='" & Format(dtpDate.Value, mySqlDate) & "',"
                mSql &= "     inlocation='" & sqlText(tInLocation.Text) & "',"
                mSql &= "     datefrom='" & Format(dtpFrom.Value, mySqlDate) & "',"
                If cbDateEnd.Checked Then
                    mSql &= "     dateto='" & Format(dtpTo.Value, mySqlDate) & "',"
                Else
                    mSql &= "     dateto=NULL,"
                End If
                mSql &= "     id_emp='" & sqlText(tEmp.Tag.ToString) & "',"
                mSql &= "     name_emp='" & sqlText(tEmp.Text) & "',"
                mSql &= "     amt=" & CDbl(tAmt.Text) & ","
                mSql &= "     person1='" & sqlText(tPerson1.Text) & "',"
                mSql &= "     person2='" & sqlText(tPerson2.Text) & "',"
                mSql &= "     remark='" & sqlText(tRemark.Text) & "'"
                ' The WHERE clause targets the row's own id loaded into tId, not id_emp.
                mSql &= " WHERE id = '" & sqlText(tId.Text) & "'"
                dbSAVE(mSql)

                addLog(c_main.Name, tEmp.Tag.ToString, "แก้ไขข้อมูลสัญญาค้ำประกัน ของพนักงาน [ " & tEmp.Text & " ]")

            End If


            If actionMode = "ADD" Then
                mSql = "INSERT INTO c_guarantee(id, ondate, inlocation, datefrom, dateto, id_emp, name_emp, person1, person2, amt, remark)"
                ' A new id is drawn before the VALUES list is built, and tId keeps it for later
                ' updates.
                tId.Text = getRunNumber("HR")
                mSql &= " VALUES('" & sqlText(tId.Text) & "',"
                mSql &= "'" & Format(dtpDate.Value, mySqlDate) & "',"
                mSql &= "'" & sqlText(tInLocation.Text) & "',"
                mSql &= "'" & Format(dtpFrom.Value, mySqlDate) & "',"
                If cbDateEnd.Checked Then
                    mSql &= "'" & Format(dtpTo.Value, mySqlDate) & "',"
                Else
                    mSql &= "NULL" & ","
                End If
                mSql &= "'" & sqlText(tEmp.Tag.ToString) & "',"
                mSql &= "'" & sqlText(tEmp.Text) & "',"
                ' The VALUES order follows the column list, where person1 and person2 come before
                ' amt.
                mSql &= "'" & sqlText(tPerson1.Text) & "',"
                mSql &= "'" & sqlText(tPerson2.Text) & "',"
                mSql &= CDbl(tAmt.Text) & ","
                mSql &= "'" & sqlText(tRemark.Text) & "')"
                dbSAVE(mSql)

                addLog(c_main.Name, tEmp.Tag.ToString, "เพิ่มข้อมูลสัญญาค้ำประกัน ของพนักงาน [ " & tEmp.Text & " ]")
                ' Switching to EDIT makes a repeated save update the inserted row instead of
                ' inserting a duplicate.
                actionMode = "EDIT"
            End If

            MsgBox("เรียบร้อย", MsgBoxStyle.Information, "")

        End If
    End Sub
    ''' <summary>
    ''' With flag True, every input is made read-only or disabled and the attachment list is locked.
    ''' Passing False re-enables the controls, including dtpTo whatever the checkbox state, but does
    ''' not undo setReadOnly.
    ''' </summary>
    Public Sub disCtrl(flag As Boolean)

        tsbSAVE.Enabled = Not flag
        dtpDate.Enabled = Not flag
        tInLocation.ReadOnly = flag
        dtpFrom.Enabled = Not flag
        dtpTo.Enabled = Not flag
        cbDateEnd.Enabled = Not flag
        bMore_Emp.Visible = Not flag
        tAmt.ReadOnly = flag
        tPerson1.ReadOnly = flag
        tPerson2.ReadOnly = flag
        tRemark.ReadOnly = flag
        If flag Then
            myAttachFile.setReadOnly()
        End If
    End Sub
    Private Sub cbDateEnd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDateEnd.CheckedChanged
        ' The guard skips CheckedChanged events raised before the window handle exists, such as
        ' during initialization.
        If Me.IsHandleCreated Then
            dtpTo.Enabled = cbDateEnd.Checked
        End If
    End Sub
    Private Sub tAmt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tAmt.KeyPress
        ' Key filtering for the amount box is delegated to inputNumericOnly.
        inputNumericOnly(sender, e)
    End Sub
    Private Sub tsbLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbLog.Click
        ' Opens the change history from HistLog for the employee this form was opened for.
        Dim myForm As New Gen_History
        myForm.fromHistLogTable = "HistLog"
        myForm.targetName = Me.targetName
        myForm.targetID = Me.targetID
        myForm.targetModule = c_main.Name
        myForm.StartPosition = FormStartPosition.CenterScreen
        myForm.ShowDialog()
    End Sub

End Class
