Imports System.ComponentModel
Imports System.Globalization
Imports System.Resources
Imports fn

''' <summary>
''' Form that loads one c_leavetype row for editing, or gets a new id for adding, and writes the
''' fields back on save. The caller sets id and actionMode before showing it.
''' </summary>
Public Class leavetype_detail
    Public id As String = ""
    ''' <summary>
    ''' Only "ADD" and "EDIT" are acted on. With any other value the form loads nothing and saves
    ''' nothing, yet Save still asks to confirm and reports done.
    ''' </summary>
    Public actionMode As String = ""
    Dim sysName As String = "LEAVE_TYPE"
    Dim applicationName As String = "Leave Type"

    Private Sub MyBase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only top-level controls get the localized resources, because this loop does not visit
        ' controls nested inside containers.
        If currentLanguage <> "en" Then
            Dim resources As ComponentResourceManager = New ComponentResourceManager(Me.GetType)
            For Each _control As Control In Me.Controls
                resources.ApplyResources(_control, _control.Name, New CultureInfo(currentLanguage))
            Next
        End If



        If actionMode = "EDIT" Then
            Dim d = dbSELECT("SELECT * FROM c_leavetype WHERE id='" & id & "'")
            If d.Rows.Count <> 0 Then
                If Not IsDBNull(d.Rows(0)("name")) Then tName.Text = d.Rows(0)("name").ToString
                If Not IsDBNull(d.Rows(0)("remark")) Then tRemark.Text = d.Rows(0)("remark").ToString
                ' CInt rounds the stored days to a whole number before it goes into the numeric
                ' control.
                If Not IsDBNull(d.Rows(0)("days")) Then nDays.Value = CInt(d.Rows(0)("days"))
                cbIsMoney.Checked = Convert.ToBoolean(d.Rows(0)("is_money"))
            End If



        End If
        If actionMode = "ADD" Then
            ' A new record gets its id here, before Save, so the INSERT and the log entry use the
            ' same id.
            id = getID()
        End If

        ' KeyPreview lets the form's KeyDown handler see Escape while a child control has focus.
        Me.KeyPreview = True
        Me.ActiveControl = Label1

    End Sub

    Private Sub bSave_Click(sender As Object, e As EventArgs) Handles bSave.Click
        If tName.Text = "" Then
            MsgBox("ต้องใส่ [ ชื่อประเภทวันลา ]!", vbExclamation)
            Return
        End If

        If MsgBox(lg("Save?", "บันทึกข้อมูล?"), MsgBoxStyle.YesNo) <> vbYes Then Return
        If actionMode = "ADD" Then
            mSql = "INSERT INTO c_leavetype(id, name, days, is_money, remark)"
            mSql &= " VALUES('" & id & "',"
            ' Single quotes are doubled, so a name such as O'Neil stays inside the SQL string
            ' literal.
            mSql &= "'" & Replace(tName.Text, "'", "''") & "',"
            mSql &= nDays.Value & ","
            ' The checkbox is stored as 1 or 0.
            mSql &= Convert.ToInt32(cbIsMoney.Checked) & ","
            mSql &= "'" & Replace(tRemark.Text, "'", "''") & "')"
            dbSAVE(mSql)
            addLog(sysName, id, "สร้างประเภทวันลา [ " & tName.Text & " ]")
            ' Switching to EDIT makes a second Save update the row just inserted instead of
            ' inserting it again.
            actionMode = "EDIT"
        ElseIf actionMode = "EDIT" Then
            mSql = "UPDATE c_leavetype"
            mSql &= " SET name = '" & Replace(tName.Text, "'", "''") & "',"
            mSql &= "     days=" & nDays.Value & ","
            mSql &= "     is_money=" & Convert.ToInt32(cbIsMoney.Checked) & ","
            mSql &= "     remark='" & Replace(tRemark.Text, "'", "''") & "'"
            mSql &= " WHERE id='" & id & "'"
            dbSAVE(mSql)
            addLog(sysName, id, "แก้ไขประเภทวันลา [ " & tName.Text & " ]")
        End If
        MsgBox(lg("Done", "เรียบร้อย"), MsgBoxStyle.Information)
    End Sub

    Private Sub MyBase_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Setting DialogResult closes the form when it is shown modally.
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub
End Class
