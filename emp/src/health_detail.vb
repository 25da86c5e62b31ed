Imports fn

''' <summary>
''' Adds (actionMode "ADD", for targetIdEmp / targetName) or edits (actionMode "EDIT", c_health.id =
''' targetID) one health record. Logged under c_main with the employee's id, as health's history
''' viewer looks for it.
''' </summary>
Public Class health_detail
    ''' <summary>
    ''' This is c_health.id: it is read in EDIT, and in ADD it is set from getID on the first Save.
    ''' </summary>
    Public targetID As String = ""
    Public targetIdEmp As String = ""
    Public targetName As String = ""
    Public actionMode As String = ""

    ''' <summary>
    ''' Both dates start at today, so a new record covers one day; in EDIT, a stored null date keeps
    ''' this default.
    ''' </summary>
    Private Sub MyBase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dtpFrom.Value = Now
        dtpTo.Value = Now
        ' If the EDIT row is not found, the fields stay blank, and Save is refused until an
        ' employee is picked.
        If actionMode = "EDIT" Then
            Dim dt As DataTable = drarobex.dbSELECT("SELECT * FROM c_health WHERE id=@p0", targetID)
            If dt.Rows.Count <> 0 Then
                Dim r As DataRow = dt.Rows(0)
                ' tName.Tag carries the employee id and tName.Text the name; Save writes both from
                ' these two properties.
                tName.Tag = r("id_emp").ToString
                tName.Text = r("name").ToString
                If Not IsDBNull(r("datefrom")) Then dtpFrom.Value = CDate(r("datefrom"))
                If Not IsDBNull(r("dateto")) Then dtpTo.Value = CDate(r("dateto"))
                tSubject.Text = r("subject").ToString
                tLocation.Text = r("location").ToString
                tRemark.Text = r("remark").ToString
            End If
        End If
        If actionMode = "ADD" Then
            tName.Tag = targetIdEmp
            tName.Text = targetName
        End If
        ' KeyPreview lets me_KeyDown see Escape even when a child control has focus.
        KeyPreview = True
        ActiveControl = Label1
    End Sub

    Private Sub me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>
    ''' This works in both modes, and UPDATE writes id_emp, so an edit can move the record to
    ''' another employee.
    ''' </summary>
    Private Sub bMoreEmp_Click(sender As Object, e As EventArgs) Handles bMoreEmp.Click
        Dim f As New select_emp
        f.StartPosition = FormStartPosition.CenterScreen
        If f.ShowDialog() = DialogResult.OK Then
            tName.Tag = f.selectEmpIdRecord
            tName.Text = f.selectEmpName
        End If
    End Sub

    Private Sub tsbSAVE_Click(sender As Object, e As EventArgs) Handles tsbSAVE.Click
        If tName.Text = "" Then
            MsgBox("ต้องใส่ [ พนักงาน ]!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If tSubject.Text = "" Then
            MsgBox("ต้องใส่ [ อาการ ]!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Only the dates are compared, so From and To on the same day pass whatever their times
        ' are.
        If dtpFrom.Value.Date > dtpTo.Value.Date Then
            MsgBox("ช่วงวันที่ไม่ถูกต้อง!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If MsgBox("บันทึก?", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub

        ' The id is made before values is built, since @p7 is the id in both the INSERT and the
        ' UPDATE.
        If actionMode = "ADD" Then targetID = drarobex.getID()
        ' One array serves both statements: its order matches @p0 to @p7 in each, and the dates
        ' are formatted with mySqlDate.
        Dim values() As Object = {tName.Tag.ToString, tName.Text, Format(dtpFrom.Value, drarobex.mySqlDate), Format(dtpTo.Value, drarobex.mySqlDate),
                                  tSubject.Text, tLocation.Text, tRemark.Text, targetID}
        If actionMode = "ADD" Then
            drarobex.dbSAVE("INSERT INTO c_health(id_emp, name, datefrom, dateto, subject, location, remark, id) VALUES(@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7)", values)
            drarobex.addLog(c_main.Name, tName.Tag.ToString, "เพิ่มข้อมูลประวัติสุขภาพ [ " & tSubject.Text & " ] ของพนักงาน [ " & tName.Text & " ]")
            ' The new id is kept, so a second Save updates this same row.
            actionMode = "EDIT"
        Else
            drarobex.dbSAVE("UPDATE c_health SET id_emp=@p0, name=@p1, datefrom=@p2, dateto=@p3, subject=@p4, location=@p5, remark=@p6 WHERE id=@p7", values)
            drarobex.addLog(c_main.Name, tName.Tag.ToString, "แก้ไขข้อมูลประวัติสุขภาพ [ " & tSubject.Text & " ] ของพนักงาน [ " & tName.Text & " ]")
        End If
        MsgBox("เรียบร้อย", MsgBoxStyle.Information)
    End Sub

End Class
