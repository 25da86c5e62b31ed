' Adds or edits one row of the c_holiday table through a dialog. The caller sets actionMode to
' "ADD" or "EDIT", and for an edit also sets ondate, before the form loads. Loading translates the
' controls when the language is not English, then fills the fields from the row that matches
' ondate. Saving rejects past dates, asks for confirmation, then runs an INSERT or UPDATE, logs it
' and returns OK. After an insert the form switches to EDIT mode, so a later save updates the same
' row.
Imports System.Globalization
Imports fn

Public Class holiday_detail
    Public ondate As Date = Now
    Public actionMode As String = ""
    Dim sysName As String = "HOLIDAY"
    Dim applicationName As String = "Holiday Calendar"

    Private Sub MyBase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Only the form's direct child controls get the localized resources for currentLanguage;
        ' with English they keep their designer text.
        If currentLanguage <> "en" Then
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(Me.GetType())
            For Each c As Control In Me.Controls
                resources.ApplyResources(c, c.Name, New System.Globalization.CultureInfo(currentLanguage))
            Next
        End If

        If actionMode = "EDIT" Then
            Dim dt As DataTable
            ' If no row matches the given ondate, the fields keep their designer defaults.
            dt = dbSELECT("SELECT * FROM c_holiday WHERE ondate='" & Format(Me.ondate, mySqlDate) & "'")
            If dt.Rows.Count <> 0 Then
                If IsDBNull(dt.Rows(0)("ondate")) = False Then Me.dtpDate.Value = CDate(dt.Rows(0)("ondate"))

                If IsDBNull(dt.Rows(0)("remark")) = False Then Me.tRemark.Text = dt.Rows(0)("remark").ToString

                ' types is written as 0 or 1 by the save, so it maps straight onto the check box.
                cbType.Checked = Convert.ToBoolean(dt.Rows(0)("types"))
            End If
        End If
        If actionMode = "ADD" Then Me.dtpDate.Value = Now

        ' KeyPreview lets the form's KeyDown see Escape even while a child control has focus.
        Me.KeyPreview = True
        Me.ActiveControl = Me.Label1
    End Sub

    Private Sub bSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSave.Click
        ' Comparing with today at midnight rejects any earlier day but allows any time today.
        If dtpDate.Value < CDate(Now.ToShortDateString) Then
            MsgBox("ห้ามใส่วันที่ย้อนหลัง!", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        If MsgBox(lg("Save?", "บันทึกข้อมูล?"), MsgBoxStyle.YesNo, "") <> MsgBoxResult.Yes Then Exit Sub

        If actionMode = "ADD" Then
            mSql = "INSERT INTO c_holiday(yr, ondate, types, remark)"
            mSql &= " VALUES(" & Me.dtpDate.Value.Year & ","
            mSql &= "'" & Format(Me.dtpDate.Value, mySqlDate) & "',"
            mSql &= Convert.ToInt32(cbType.Checked) & ","
            ' Single quotes in the remark are doubled so they stay inside the SQL string literal.
            mSql &= "'" & Replace(Me.tRemark.Text, "'", "''") & "')"
            dbSAVE(mSql)

            addLog(sysName, "", "เพิ่มวันหยุดบริษัท [ " & Format(Me.dtpDate.Value, myDateFormat) & " ]")

            ' Switching to EDIT makes a later save update this row instead of inserting it again.
            actionMode = "EDIT"
            Me.ondate = Me.dtpDate.Value
        ElseIf actionMode = "EDIT" Then
            mSql = "UPDATE c_holiday"
            mSql &= " SET yr=" & Me.dtpDate.Value.Year & ","
            mSql &= "     ondate='" & Format(Me.dtpDate.Value, mySqlDate) & "',"
            mSql &= "     types=" & Convert.ToInt32(cbType.Checked) & ","
            mSql &= "     remark='" & Replace(Me.tRemark.Text, "'", "''") & "'"
            ' The row is matched by the date it was loaded with (ondate), not the picker's date.
            mSql &= " WHERE ondate='" & Format(Me.ondate, mySqlDate) & "'"
            dbSAVE(mSql)
            ' Keeps ondate in step with the saved date, so another save still matches the row
            ' after its date changes.
            Me.ondate = Me.dtpDate.Value

            addLog(sysName, "", "แก้ไขวันหยุดบริษัท [ " & Format(Me.dtpDate.Value, myDateFormat) & " ]")
        End If

        MsgBox(lg("Done", "เรียบร้อย"), MsgBoxStyle.Information, "")
        ' Setting DialogResult closes a form shown with ShowDialog and tells the caller the save
        ' succeeded.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub MyBase_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

End Class
