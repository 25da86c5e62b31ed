Imports fn

''' <summary>
''' Adds (actionMode "ADD") or edits (actionMode "EDIT", c_loandef.id = targetID) one loan scheme.
''' An end date is kept only while cbDateTo is ticked. Logged under c_main with target "LOAN_DEF",
''' as loandef's history viewer looks for it.
''' </summary>
Public Class loandef_detail
    Public targetID As String = ""
    Public targetName As String = ""
    Public actionMode As String = ""

    Private Sub MyBase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Both pickers start at today's date, so a new scheme, or a stored row with null dates,
        ' shows today.
        dtpFrom.Value = Now
        dtpTo.Value = Now
        If actionMode = "EDIT" Then
            Dim dt As DataTable = dbSELECT("SELECT * FROM c_loandef WHERE id=@p0", targetID)
            If dt.Rows.Count <> 0 Then
                tName.Text = dt.Rows(0)("name").ToString
                ' When datefrom is null the picker keeps today's date, and a later save stores
                ' today as the start.
                If Not IsDBNull(dt.Rows(0)("datefrom")) Then dtpFrom.Value = CDate(dt.Rows(0)("datefrom"))
                cbDateTo.Checked = Not IsDBNull(dt.Rows(0)("dateto"))
                If cbDateTo.Checked Then dtpTo.Value = CDate(dt.Rows(0)("dateto"))
                ' Val reads only the leading number of the text, so an empty stored value shows as
                ' 0 in myNumericFormat_00.
                tAmtMax.Text = Format(Val(dt.Rows(0)("amt_max").ToString), myNumericFormat_00)
                tInterest.Text = Format(Val(dt.Rows(0)("interest").ToString), myNumericFormat_00)
                tRemark.Text = dt.Rows(0)("remark").ToString
            End If
        End If
        ' This is set directly because CheckedChanged fires only when Checked changes. If the box
        ' stays unticked, dtpTo would otherwise keep its designer state.
        dtpTo.Enabled = cbDateTo.Checked
        ' KeyPreview lets the form see Escape before the focused control does, so me_KeyDown can
        ' close the form from any box.
        KeyPreview = True
        ActiveControl = Label1
    End Sub

    Private Sub me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>
    ''' One handler serves both numeric boxes. Save still checks both boxes with IsNumeric before
    ''' converting them.
    ''' </summary>
    Private Sub tAmtMax_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tAmtMax.KeyPress, tInterest.KeyPress
        inputNumericOnly(sender, e)
    End Sub

    Private Sub cbDateTo_CheckedChanged(sender As Object, e As EventArgs) Handles cbDateTo.CheckedChanged
        dtpTo.Enabled = cbDateTo.Checked
    End Sub

    Private Sub tsbSAVE_Click(sender As Object, e As EventArgs) Handles tsbSAVE.Click
        ' Each check stops the save with a message, so nothing is written until all of them pass.
        If tName.Text = "" Then
            MsgBox("ต้องใส่ [ ชื่อสวัสดิการเงินกู้ ]!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If Not IsNumeric(tAmtMax.Text) OrElse Not IsNumeric(tInterest.Text) Then
            MsgBox("ต้องใส่ [ วงเงินสูงสุด ] และ [ ดอกเบี้ย% ] เป็นตัวเลข!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Only the day parts are compared, so a start and end on the same day is accepted. The
        ' range is checked only while an end date is kept.
        If cbDateTo.Checked AndAlso dtpFrom.Value.Date > dtpTo.Value.Date Then
            MsgBox("ช่วงวันที่ไม่ถูกต้อง!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If MsgBox("บันทึก?", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub

        ' A new id is taken only after the user confirms. If the user cancels, targetID is left
        ' unchanged.
        If actionMode = "ADD" Then targetID = getID()
        ' When the box is unticked, @p2 gets Nothing instead of a date. On load, a DBNull dateto
        ' is what leaves the box unticked.
        Dim dateTo As Object = If(cbDateTo.Checked, Format(dtpTo.Value, mySqlDate), Nothing)
        ' The array order is the parameter order @p0 to @p6. The id comes last, so the same array
        ' fits both the INSERT column list and the UPDATE's WHERE.
        Dim values() As Object = {tName.Text, Format(dtpFrom.Value, mySqlDate), dateTo, CDbl(tAmtMax.Text), CDbl(tInterest.Text), tRemark.Text, targetID}
        If actionMode = "ADD" Then
            dbSAVE("INSERT INTO c_loandef(name, datefrom, dateto, amt_max, interest, remark, id) VALUES(@p0, @p1, @p2, @p3, @p4, @p5, @p6)", values)
            addLog(My.Forms.c_main.Name, "LOAN_DEF", "เพิ่มข้อมูลสวัสดิการเงินกู้ [ " & tName.Text & " ]")
            ' The new id is kept, so a second Save updates this same row.
            actionMode = "EDIT"
        Else
            dbSAVE("UPDATE c_loandef SET name=@p0, datefrom=@p1, dateto=@p2, amt_max=@p3, interest=@p4, remark=@p5 WHERE id=@p6", values)
            addLog(My.Forms.c_main.Name, "LOAN_DEF", "แก้ไขข้อมูลสวัสดิการเงินกู้ [ " & tName.Text & " ]")
        End If
        ' The form stays open after saving, so the user can change fields and save again.
        MsgBox("เรียบร้อย", MsgBoxStyle.Information)
    End Sub

End Class
