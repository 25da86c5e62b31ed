Imports fn

''' <summary>
''' Form for viewing, adding or editing one provident fund definition row in c_pfdef. The caller
''' sets targetID and actionMode before the form loads. Only the values "ADD" and "EDIT" change what
''' Load and Save do.
''' </summary>
Public Class pfdef_detail

    ''' <summary>
    ''' Key of the c_pfdef row being edited. In ADD mode it is replaced by getID when the form
    ''' saves, so later saves reach the new row.
    ''' </summary>
    Public targetID As String = ""
    Public targetName As String = ""
    ''' <summary>
    ''' With any value other than "ADD" or "EDIT", Load fills nothing and Save writes nothing, but
    ''' Save still shows the done message.
    ''' </summary>
    Public actionMode As String = ""
    Dim sysName As String = "PF"
    Dim applicationName As String = "Provident Fund"

    Private Sub MyBase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Thai is taken as the designer default. For any other language, resources are applied to
        ' each control in Me.Controls under that culture. That collection holds only the form's
        ' direct children.
        If drarobex.currentLanguage <> "th" Then
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(Me.GetType)
            For Each ctl As System.Windows.Forms.Control In Me.Controls
                resources.ApplyResources(ctl, ctl.Name, New System.Globalization.CultureInfo(drarobex.currentLanguage))
            Next

        End If

        ' Only the first matching row is read. If there is none, the fields keep their designer
        ' values. Null text columns become empty, null percentages become "0", and other
        ' percentages are formatted with myNumericFormat_00.
        If actionMode = "EDIT" Then
            Dim recs As DataTable
            ' Doubling single quotes keeps an id such as O'Hara inside the SQL literal as O''Hara.
            recs = drarobex.dbSELECT("SELECT * FROM c_pfdef WHERE id = '" & Replace(targetID, "'", "''") & "'")
            If (recs.Rows.Count <> 0) Then
                If IsDBNull(recs.Rows(0).Item("name")) Then
                    tName.Text = ""
                Else
                    tName.Text = recs.Rows(0).Item("name").ToString
                End If
                If IsDBNull(recs.Rows(0).Item("name_en")) Then
                    tNameEN.Text = ""
                Else
                    tNameEN.Text = recs.Rows(0).Item("name_en").ToString
                End If
                If IsDBNull(recs.Rows(0).Item("name_brief")) Then
                    tNameBrief.Text = ""
                Else
                    tNameBrief.Text = recs.Rows(0).Item("name_brief").ToString
                End If
                If IsDBNull(recs.Rows(0).Item("code")) Then
                    tCode.Text = ""
                Else
                    tCode.Text = recs.Rows(0).Item("code").ToString
                End If

                If IsDBNull(recs.Rows(0).Item("deduct_corp")) Then
                    tDeduct_corp.Text = "0"
                Else
                    tDeduct_corp.Text = Format(CDbl(recs.Rows(0).Item("deduct_corp")), drarobex.myNumericFormat_00)
                End If
                If IsDBNull(recs.Rows(0).Item("deduct_emp")) Then
                    tDeduct_emp.Text = "0"
                Else
                    tDeduct_emp.Text = Format(CDbl(recs.Rows(0).Item("deduct_emp")), drarobex.myNumericFormat_00)
                End If

                If IsDBNull(recs.Rows(0).Item("remark")) Then
                    tRemark.Text = ""
                Else
                    tRemark.Text = recs.Rows(0).Item("remark").ToString
                End If
            End If

        End If

        ' The name box is prefilled with a placeholder. Because it is not empty, the name check in
        ' Save passes unless the user clears it.
        If actionMode = "ADD" Then
            tName.Text = "ให้ใส่ชื่อกองทุน"

        End If

        ' Attachments are listed for targetID as it stands at load. In ADD mode that is the
        ' caller's value, and Save does not rebind this control after getID assigns the new id.
        With myAttachFile
            .AddLogApp = sysName
            .attachID = targetID
            .attachTable = "attachPfDef"
            .listAttchFile()
        End With

        ' KeyPreview lets the form see Escape before the focused control does. Focusing a label
        ' means no text box starts selected.
        Me.KeyPreview = True
        Me.ActiveControl = Label1

    End Sub

    Private Sub me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.Escape) Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' This handler serves both percentage boxes, so both are filtered by the same numeric-only
    ''' rule.
    ''' </summary>
    Private Sub tDeduct_corp_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tDeduct_corp.KeyPress, tDeduct_emp.KeyPress
        drarobex.inputNumericOnly(sender, e)
    End Sub

    Private Sub tsbSAVE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSAVE.Click

        ' The checks run in order, and the first failure shows its message and stops. Text fields
        ' are tested only for being exactly empty, so spaces pass.
        If tName.Text = "" Then
            MsgBox("ต้องใส่ [ ชื่อกองทุนสำรอง (ไทย) ]!", MsgBoxStyle.Exclamation)
            Exit Sub

        End If

        If tNameEN.Text = "" Then
            MsgBox("ต้องใส่ [ ชื่อกองทุนสำรอง (อังกฤษ) ]!", MsgBoxStyle.Exclamation)
            Exit Sub

        End If

        If tNameBrief.Text = "" Then
            MsgBox("ต้องใส่ [ ชื่อย่อกองทุนสำรอง ]!", MsgBoxStyle.Exclamation)
            Exit Sub

        End If

        If tCode.Text = "" Then
            MsgBox("ต้องใส่ [ ชื่เลขที่กองทุนสำรอง ]!", MsgBoxStyle.Exclamation)
            Exit Sub

        End If

        ' IsNumeric must pass before the CDbl calls below, which would otherwise throw on text
        ' such as "abc".
        If Not IsNumeric(tDeduct_corp.Text) Then
            MsgBox("ต้องใส่ [ นายจ้างหักเงินสมทบ % ] หรือเป็น 0!", MsgBoxStyle.Exclamation)
            Exit Sub

        End If

        If Not IsNumeric(tDeduct_emp.Text) Then
            MsgBox("ต้องใส่ [ พนักงานหักเงินสมทบ % ] หรือเป็น 0!", MsgBoxStyle.Exclamation)
            Exit Sub

        End If

        ' Any answer other than OK cancels the save.
        If MsgBox("บันทึก?", vbOKCancel, "") <> vbOK Then
            Exit Sub

        End If

        If actionMode = "EDIT" Then
            drarobex.mSql = "UPDATE c_pfdef"
            drarobex.mSql = drarobex.mSql & " SET name='" & Replace(tName.Text, "'", "''") & "',"
            drarobex.mSql = drarobex.mSql & "     name_en='" & Replace(tNameEN.Text, "'", "''") & "',"
            drarobex.mSql = drarobex.mSql & "     name_brief='" & Replace(tNameBrief.Text, "'", "''") & "',"
            drarobex.mSql = drarobex.mSql & "     code='" & Replace(tCode.Text, "'", "''") & "',"
            ' Percentages are written as unquoted numbers, for example 5.5 gives deduct_corp=5.5.
            drarobex.mSql = drarobex.mSql & "     deduct_corp=" & CDbl(tDeduct_corp.Text) & ","
            drarobex.mSql = drarobex.mSql & "     deduct_emp=" & CDbl(tDeduct_emp.Text) & ","

            drarobex.mSql = drarobex.mSql & "     remark='" & Replace(tRemark.Text, "'", "''") & "'"
            drarobex.mSql = drarobex.mSql & " WHERE id = '" & Replace(targetID, "'", "''") & "'"
            drarobex.dbSAVE(drarobex.mSql)
            drarobex.addLog(c_main.Name, "PF", "แก้ไขข้อมูลกองทุนสำรอง [ " & tName.Text & " ]")
        End If

        If actionMode = "ADD" Then
            drarobex.mSql = "INSERT INTO c_pfdef(id, name, name_en, name_brief, code, deduct_corp, deduct_emp, remark)"
            ' The id is made before the VALUES list is built and is kept in targetID, so the
            ' UPDATE branch can reach this row later.
            targetID = drarobex.getID()
            drarobex.mSql = drarobex.mSql & " VALUES('" & targetID & "',"
            drarobex.mSql = drarobex.mSql & "'" & Replace(tName.Text, "'", "''") & "',"
            drarobex.mSql = drarobex.mSql & "'" & Replace(tNameEN.Text, "'", "''") & "',"
            drarobex.mSql = drarobex.mSql & "'" & Replace(tNameBrief.Text, "'", "''") & "',"
            drarobex.mSql = drarobex.mSql & "'" & Replace(tCode.Text, "'", "''") & "',"
            drarobex.mSql = drarobex.mSql & CDbl(tDeduct_corp.Text) & ","
            drarobex.mSql = drarobex.mSql & CDbl(tDeduct_emp.Text) & ","
            drarobex.mSql = drarobex.mSql & "'" & Replace(tRemark.Text, "'", "''") & "')"
            drarobex.dbSAVE(drarobex.mSql)
            drarobex.addLog(c_main.Name, "PF", "เพิ่มข้อมูลกองทุนสำรอง [ " & tName.Text & " ]")
            ' After this switch, pressing Save again on the same open form updates the new row
            ' instead of inserting a second one.
            actionMode = "EDIT"

        End If

        ' This message appears after either branch, and also when neither branch ran.
        MsgBox("เรียบร้อย", vbInformation)

    End Sub


End Class
