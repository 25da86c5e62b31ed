Imports fn

''' <summary>
''' Adds (actionMode "ADD", for targetIdEmp / targetName) or edits (actionMode "EDIT", c_reward.id =
''' targetID) one award. Logged under c_main with the employee's id, as reward's history viewer
''' looks for it.
''' </summary>
Public Class reward_detail
    Public targetID As String = ""
    ''' <summary>
    ''' targetIdEmp and targetName are read only in ADD mode, to prefill the employee. In EDIT mode
    ''' the stored row supplies the employee instead.
    ''' </summary>
    Public targetIdEmp As String = ""
    Public targetName As String = ""
    Public actionMode As String = ""

    Private Sub MyBase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dtpDate.Value = Now
        If actionMode = "EDIT" Then
            Dim dt As DataTable = dbSELECT("SELECT * FROM c_reward WHERE id=@p0", targetID)
            If dt.Rows.Count <> 0 Then
                ' tName.Tag holds the employee record id and tName.Text the shown name. Both are
                ' saved, as id_emp and name_emp.
                tName.Tag = dt.Rows(0)("id_emp").ToString
                tName.Text = dt.Rows(0)("name_emp").ToString
                If Not IsDBNull(dt.Rows(0)("reward_date")) Then dtpDate.Value = CDate(dt.Rows(0)("reward_date"))
                tTypes.Text = dt.Rows(0)("types").ToString
                tSubject.Text = dt.Rows(0)("subject").ToString
            End If
        End If
        ' This runs after the EDIT branch, so an ADD form takes the employee handed in by the
        ' caller.
        If actionMode = "ADD" Then
            tName.Tag = targetIdEmp
            tName.Text = targetName
        End If
        KeyPreview = True
        ActiveControl = Label1
    End Sub

    Private Sub me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub bMoreEmp_Click(sender As Object, e As EventArgs) Handles bMoreEmp.Click
        ' The dialog changes the employee only on OK. If the user cancels, tName keeps its current
        ' Tag and Text.
        Dim dlg As New select_emp
        dlg.StartPosition = FormStartPosition.CenterScreen
        If dlg.ShowDialog() = DialogResult.OK Then
            tName.Tag = dlg.selectEmpIdRecord
            tName.Text = dlg.selectEmpName
        End If
    End Sub

    Private Sub tsbSAVE_Click(sender As Object, e As EventArgs) Handles tsbSAVE.Click
        ' Only the shown name is checked here. tName.Tag is read with ToString during the save.
        If tName.Text = "" Then
            MsgBox("ต้องใส่ [ พนักงาน ]!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If tSubject.Text = "" Then
            MsgBox("ต้องใส่ [ ผลงาน ]!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If MsgBox("บันทึก?", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub

        ' The id is taken only after confirmation. In EDIT mode targetID keeps the row being
        ' changed.
        If actionMode = "ADD" Then targetID = getID()
        ' The order matches @p0 to @p5, with the id last. This lets one array serve both the
        ' INSERT and the UPDATE.
        Dim values() As Object = {tName.Tag.ToString, tName.Text, Format(dtpDate.Value, mySqlDate), tTypes.Text, tSubject.Text, targetID}
        If actionMode = "ADD" Then
            dbSAVE("INSERT INTO c_reward(id_emp, name_emp, reward_date, types, subject, id) VALUES(@p0, @p1, @p2, @p3, @p4, @p5)", values)
            ' The log target is the employee's id rather than a fixed tag, so the entry is filed
            ' with that employee.
            addLog(My.Forms.c_main.Name, tName.Tag.ToString, "เพิ่มข้อมูลผลงานดีเด่น [ " & tSubject.Text & " ] ของพนักงาน [ " & tName.Text & " ]")
            ' The new id is kept, so a second Save updates this same row.
            actionMode = "EDIT"
        Else
            ' An edit may move the award to another employee picked through bMoreEmp, since id_emp
            ' and name_emp are both rewritten.
            dbSAVE("UPDATE c_reward SET id_emp=@p0, name_emp=@p1, reward_date=@p2, types=@p3, subject=@p4 WHERE id=@p5", values)
            addLog(My.Forms.c_main.Name, tName.Tag.ToString, "แก้ไขข้อมูลผลงานดีเด่น [ " & tSubject.Text & " ] ของพนักงาน [ " & tName.Text & " ]")
        End If
        MsgBox("เรียบร้อย", MsgBoxStyle.Information)
    End Sub

End Class
