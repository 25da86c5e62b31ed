' A form that creates or edits one c_pf record, which links an employee to a fund with employer
' and employee deduction rates, a date range, a bank account, a beneficiary and a remark. The
' caller sets actionMode ("ADD" or "EDIT"), targetID, targetIdEmp and targetName before showing
' it. Load fills the controls, the picker dialogs fill the Tag/Text pairs, and Save validates,
' builds and runs the SQL, then writes a log entry. After the first ADD save the form switches to
' EDIT, so later saves update the same row. Once an end date is stored, disCtrl locks the form.
Imports System.Globalization
Imports fn

Public Class pf_detail
    ''' <summary>
    ''' Caller-set inputs. targetID is the c_pf row id, targetIdEmp and targetName describe the
    ''' employee for ADD mode, and actionMode picks the Load and Save branches.
    ''' </summary>
    Public targetID As String = ""
    Public targetIdEmp As String = ""
    Public targetName As String = ""
    Public actionMode As String = ""
    ''' <summary>
    ''' Handed to the attachment control as its log application name.
    ''' </summary>
    Dim sysName As String = "PERSONEL"
    Dim applicationName As String = "Personel"

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal, for example
    ''' O'Neil becomes O''Neil; Nothing becomes an empty string.
    ''' </summary>
    Private Function sqlText(value As String) As String
        Return If(value, "").Replace("'", "''")
    End Function

    Private Sub MyBase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' ภาษา
        If (drarobex.currentLanguage <> "th") Then
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(Me.GetType)
            For Each oControl As Control In Controls
                resources.ApplyResources(oControl, oControl.Name, New Globalization.CultureInfo(drarobex.currentLanguage))
            Next
        End If
        ' Gives the end date a far-future default, so the from/to check in Save still passes when
        ' no end date is used or none was loaded.
        dtpTo.Value = DateAdd(DateInterval.Year, 50, Now)
        If (actionMode = "EDIT") Then
            ' If no row matches, the controls keep their defaults.
            Dim dataList As DataTable = drarobex.dbSELECT("SELECT * FROM c_pf WHERE id = '" & sqlText(targetID) & "'")
            If (dataList.Rows.Count <> 0) Then
                'id emp
                If (IsDBNull(dataList.Rows(0).Item("id_emp"))) Then
                    ' Each Tag holds the record id and each Text holds the display name; Save
                    ' writes both pairs back.
                    tName.Tag = ""
                Else
                    tName.Tag = dataList.Rows(0).Item("id_emp").ToString
                End If
                'name emp
                If (IsDBNull(dataList.Rows(0).Item("name"))) Then
                    tName.Text = ""
                Else
                    tName.Text = dataList.Rows(0).Item("name").ToString
                End If
                'name pf
                If (IsDBNull(dataList.Rows(0).Item("name_pf"))) Then
                    tPf.Text = ""
                Else
                    tPf.Text = dataList.Rows(0).Item("name_pf").ToString
                End If
                'id pf
                If (IsDBNull(dataList.Rows(0).Item("id_pf"))) Then
                    tPf.Tag = ""
                Else
                    tPf.Tag = dataList.Rows(0).Item("id_pf").ToString
                End If
                'datefrom
                If (IsDBNull(dataList.Rows(0).Item("datefrom"))) Then
                    dtpFrom.Value = Now
                Else
                    dtpFrom.Value = CDate(dataList.Rows(0).Item("datefrom"))
                End If
                'dateto
                If (IsDBNull(dataList.Rows(0).Item("dateto"))) Then
                    ' A null end date means the enrolment is open-ended, so the form stays
                    ' editable and the end-date picker stays off until the box is ticked.
                    cbDateTo.Checked = False
                    cbDateTo.Enabled = True
                    disCtrl(False)
                    dtpTo.Enabled = False
                Else
                    ' A stored end date marks the enrolment as closed, and disCtrl(True) makes the
                    ' form view-only.
                    dtpTo.Value = CDate(dataList.Rows(0).Item("dateto"))
                    cbDateTo.Checked = True
                    cbDateTo.Enabled = False
                    disCtrl(True)
                End If
                'deduct_corp
                If (IsDBNull(dataList.Rows(0).Item("deduct_corp"))) Then
                    tDeduct_corp.Text = "0"
                Else
                    ' Rates are shown with the shared two-decimal numeric format; a null rate
                    ' shows as 0.
                    tDeduct_corp.Text = Format(CDbl(dataList.Rows(0).Item("deduct_corp")), drarobex.myNumericFormat_00)
                End If
                'deduct_emp
                If (IsDBNull(dataList.Rows(0).Item("deduct_emp"))) Then
                    tDeduct_emp.Text = "0"
                Else
                    tDeduct_emp.Text = Format(CDbl(dataList.Rows(0).Item("deduct_emp")), drarobex.myNumericFormat_00)
                End If
                'bank_acc
                If (IsDBNull(dataList.Rows(0).Item("bank_acc"))) Then
                    tBank.Text = ""
                Else
                    tBank.Text = dataList.Rows(0).Item("bank_acc").ToString
                End If
                'benefitto
                If (IsDBNull(dataList.Rows(0).Item("benefitto"))) Then
                    tBenefitTo.Text = ""
                Else
                    tBenefitTo.Text = dataList.Rows(0).Item("benefitto").ToString
                End If
                'remark
                If (IsDBNull(dataList.Rows(0).Item("remark"))) Then
                    tRemark.Text = ""
                Else
                    tRemark.Text = dataList.Rows(0).Item("remark").ToString
                End If
            End If
        End If
        If (actionMode = "ADD") Then
            ' In ADD mode the employee comes in targetIdEmp. In EDIT mode targetID is the c_pf row id.
            tName.Tag = targetIdEmp
            tName.Text = targetName
            ' Set directly because cbDateTo_CheckedChanged ignores changes made before the window
            ' handle exists.
            dtpTo.Enabled = cbDateTo.Checked
        End If
        myAttachFile.AddLogApp = sysName
        ' Attachments are keyed by targetID, so in ADD mode they hang off the id the caller passed
        ' until the first save sets the new c_pf id.
        myAttachFile.attachID = targetID
        myAttachFile.attachTable = "attachPF"
        myAttachFile.listAttchFile()
        'me
        Me.KeyPreview = True
        ' Focus goes to a label, so no input box is focused when the form opens.
        Me.ActiveControl = Label1
    End Sub
    Private Sub me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.Escape) Then
            Me.Close()
        End If
    End Sub

    Private Sub bMoreEmp_Click(sender As Object, e As EventArgs) Handles bMoreEmp.Click
        Dim f As New select_emp
        f.StartPosition = FormStartPosition.CenterScreen
        ' Fields are only overwritten when the dialog returns OK.
        If f.ShowDialog() = DialogResult.OK Then
            tName.Tag = f.selectEmpIdRecord
            tName.Text = f.selectEmpName
        End If
    End Sub
    Private Sub bMorePF_Click(sender As Object, e As EventArgs) Handles bMorePF.Click
        Dim f As New select_pf
        f.StartPosition = FormStartPosition.CenterScreen
        If f.ShowDialog() = DialogResult.OK Then
            tPf.Tag = f.selectIdRecord
            tPf.Text = f.selectName
            ' Picking a fund copies that fund's default rates and replaces any values already
            ' typed.
            tDeduct_corp.Text = f.tDeductCorp.Text
            tDeduct_emp.Text = f.tDeductEmp.Text
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both rate boxes.
    ''' </summary>
    Private Sub tDeduct_corp_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tDeduct_corp.KeyPress, tDeduct_emp.KeyPress
        drarobex.inputNumericOnly(sender, e)
    End Sub

    Private Sub cbDateTo_CheckedChanged(sender As Object, e As EventArgs) Handles cbDateTo.CheckedChanged
        If (Me.IsHandleCreated = True) Then
            dtpTo.Enabled = cbDateTo.Checked
        End If
    End Sub
    Private Sub tsbSAVE_Click(sender As Object, e As EventArgs) Handles tsbSAVE.Click
        ' Checks run in order, and the first one that fails shows its message and stops the save.
        If (tName.Text = "") Then
            MsgBox("ต้องใส่ [ พนักงาน ]!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If (tPf.Text = "") Then
            MsgBox("ต้องใส่ [ ชื่อกองทุน ]!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' This comparison also runs when no end date is ticked; in that case dtpTo holds its
        ' default or loaded value.
        If (dtpFrom.Value > dtpTo.Value) Then
            MsgBox("ช่วงวันที่ไม่ถูกต้อง!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' The later CDbl conversions rely on these two numeric checks having passed.
        If (Not IsNumeric(tDeduct_corp.Text)) Then
            MsgBox("ต้องใส่ [ นายจ้างหักเงินสมทบ % ]!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If (Not IsNumeric(tDeduct_emp.Text)) Then
            MsgBox("ต้องใส่ [ พนักงานหักเงินสมทบ % ]!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If MsgBox("บันทึก?", vbOKCancel) = vbOK Then
            If (actionMode = "EDIT") Then
                drarobex.mSql = "UPDATE c_pf"
                drarobex.mSql &= " SET id_emp='" & sqlText(tName.Tag.ToString) & "',"
                drarobex.mSql &= "     name='" & sqlText(tName.Text) & "',"
                drarobex.mSql &= "     id_pf='" & sqlText(tPf.Tag.ToString) & "',"
                drarobex.mSql &= "     name_pf='" & sqlText(tPf.Text) & "',"
                drarobex.mSql &= "     datefrom='" & Format(dtpFrom.Value, drarobex.mySqlDate) & "',"
                ' An unticked box stores a null end date, whatever dtpTo shows.
                If (cbDateTo.Checked = True) Then
                    drarobex.mSql &= "     dateto='" & Format(dtpTo.Value, drarobex.mySqlDate) & "',"
                Else
                    drarobex.mSql &= "     dateto=null,"
                End If
                drarobex.mSql &= "     deduct_corp=" & CDbl(tDeduct_corp.Text) & ","
                drarobex.mSql &= "     deduct_emp=" & CDbl(tDeduct_emp.Text) & ","
                drarobex.mSql &= "     bank_acc='" & sqlText(tBank.Text) & "',"
                drarobex.mSql &= "     benefitto='" & sqlText(tBenefitTo.Text) & "',"
                drarobex.mSql &= "     remark='" & sqlText(tRemark.Text) & "'"
                drarobex.mSql &= " WHERE id = '" & sqlText(targetID) & "'"
                drarobex.dbSAVE(drarobex.mSql)
                drarobex.addLog(c_main.Name, targetIdEmp, "แก้ไขข้อมูลการสมัครกองทุนสำรอง [ " & tPf.Text & " ] ของพนักงาน [ " & tName.Text & " ]")
            End If

            If (actionMode = "ADD") Then
                drarobex.mSql = "INSERT INTO c_pf(id, id_emp, name, id_pf, name_pf, datefrom, dateto, deduct_corp, deduct_emp, bank_acc, benefitto, remark)"
                ' The new id is set before the insert and is also given to the attachment control,
                ' so files added afterwards belong to the new row.
                targetID = drarobex.getID()
                myAttachFile.attachID = targetID
                drarobex.mSql &= " VALUES('" & targetID & "',"
                drarobex.mSql &= "'" & sqlText(tName.Tag.ToString) & "',"
                drarobex.mSql &= "'" & sqlText(tName.Text) & "',"
                drarobex.mSql &= "'" & sqlText(tPf.Tag.ToString) & "',"
                drarobex.mSql &= "'" & sqlText(tPf.Text) & "',"
                drarobex.mSql &= "'" & Format(dtpFrom.Value, drarobex.mySqlDate) & "',"
                If (cbDateTo.Checked = True) Then
                    drarobex.mSql &= "'" & Format(dtpTo.Value, drarobex.mySqlDate) & "',"
                Else
                    drarobex.mSql &= "null,"
                End If
                drarobex.mSql &= CDbl(tDeduct_corp.Text) & ","
                drarobex.mSql &= CDbl(tDeduct_emp.Text) & ","
                drarobex.mSql &= "'" & sqlText(tBank.Text) & "',"
                drarobex.mSql &= "'" & sqlText(tBenefitTo.Text) & "',"
                drarobex.mSql &= "'" & sqlText(tRemark.Text) & "')"
                drarobex.dbSAVE(drarobex.mSql)
                drarobex.addLog(c_main.Name, targetIdEmp, "เพิ่มข้อมูลการสมัครกองทุนสำรอง [ " & tPf.Text & " ] ของพนักงาน [ " & tName.Text & " ]")
                ' Switching to EDIT makes a second save on the same form update this row instead
                ' of inserting a duplicate.
                actionMode = "EDIT"
            End If
            ' Saving with an end date locks the form immediately, the same way Load does for a
            ' record that already has one.
            If (cbDateTo.Checked = True) Then
                disCtrl(True)
            End If
            MsgBox("เรียบร้อย", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' When flag is True it hides the toolbar holding Save, disables the date controls, and makes
    ''' the text fields and attachments read-only. When flag is False it re-enables the first three
    ''' groups but does not undo the attachment read-only state. The employee and fund picker
    ''' buttons are not touched.
    ''' </summary>
    Sub disCtrl(flag As Boolean)
        ToolStrip1.Visible = Not (flag)
        cbDateTo.Enabled = Not (flag)
        dtpFrom.Enabled = Not (flag)
        dtpTo.Enabled = Not (flag)
        tDeduct_corp.ReadOnly = (flag)
        tDeduct_emp.ReadOnly = (flag)
        tBank.ReadOnly = (flag)
        tBenefitTo.ReadOnly = (flag)
        tRemark.ReadOnly = (flag)
        If (flag = True) Then
            myAttachFile.setReadOnly()
        End If
    End Sub

End Class
