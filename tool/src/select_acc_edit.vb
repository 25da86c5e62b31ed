' Adds or edits one account row in c_acc. On load, the form fills the type list from ref_acc_type,
' then shows either the passed id (ADD) or the stored name (EDIT). Save checks that a name was
' entered and builds an UPDATE or INSERT from the form values. In ADD mode the new id comes from
' getRunNumber for the chosen type. Each save then writes a log entry and locks the form. The
' caller must set actionMode, id and types before the form loads.
Imports System.ComponentModel
Imports System.Globalization
Imports fn
Public Class select_acc_edit
    Private sysName As String = "ACCOUNT_CHART"
    Private applicationName As String = "Account Chart"
    ''' <summary>
    ''' Only "ADD" and "EDIT" are handled. Any other value leaves the fields empty, and Save does
    ''' nothing after the name check.
    ''' </summary>
    Public actionMode As String = "EDIT" ' ADD , EDIT
    Public id As String = ""
    ''' <summary>
    ''' Type ID that is preselected in the combo, used only in EDIT mode.
    ''' </summary>
    Public types As String = ""
    Private Sub MyBase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If (drarobex.currentLanguage = "th") Then
            Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(Me.[GetType]())
            ' Only the form's direct child controls are iterated, so nested controls keep their
            ' designer text.
            For Each ctrl As Control In Me.Controls
                resources.ApplyResources(ctrl, ctrl.Name, New CultureInfo(drarobex.currentLanguage))
            Next
        End If

        Dim dt As DataTable = drarobex.dbSELECT("SELECT ID, Name FROM ref_acc_type ORDER By ID")
        ' With no type rows the combo stays unbound, and SelectedValue is Nothing at save time.
        If dt.Rows.Count <> 0 Then
            cbbType.DisplayMember = "Name"
            cbbType.ValueMember = "ID"
            cbbType.DataSource = dt
            cbbType.SelectedIndex = 0
        End If

        If actionMode = "ADD" Then
            tID.Text = id
            tName.Select()
        End If

        If actionMode = "EDIT" Then
            ' Quotes are doubled so the id can sit inside the quoted SQL literal.
            Dim dt2 As DataTable = drarobex.dbSELECT("SELECT * FROM c_acc WHERE id='" & Replace(id, "'", "''") & "'")
            If dt2.Rows.Count <> 0 Then
                tID.Text = id
                ' The type comes from the caller's types value, not from the loaded row.
                cbbType.SelectedValue = types
                tName.Text = dt2.Rows(0).Item("name").ToString
            End If

        End If
    End Sub

    Private Sub tsbLog_Click(sender As Object, e As EventArgs) Handles tsbLog.Click
        Dim frm As New log
        frm.targetName = Me.applicationName
        frm.targetID = ""
        frm.targetModule = Me.sysName
        frm.StartPosition = FormStartPosition.CenterScreen
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub tsbSAVE_Click(sender As Object, e As EventArgs) Handles tsbSAVE.Click
        If tName.Text = "" Then
            MsgBox("Require [ Name ]!", vbExclamation, "")
            Return
        End If
        Select Case actionMode
            Case "EDIT"
                drarobex.mSql = "UPDATE c_acc"
                drarobex.mSql &= " SET name='" & Replace(tName.Text, "'", "''") & "',"
                drarobex.mSql += "     types='" & cbbType.SelectedValue & "'"
                drarobex.mSql &= " WHERE id='" & Replace(Me.id, "'", "''") & "'"
                drarobex.dbSAVE(drarobex.mSql)

                drarobex.addLog(Me.sysName, "", "Update account [ " & tID.Text & " : " & tName.Text & " ]")

                CtrlEnDis(False)
                MsgBox("Done", vbInformation, "")
            Case "ADD"
                ' The generated id replaces the one shown at load and is used in both the INSERT
                ' and the log.
                tID.Text = drarobex.getRunNumber(cbbType.SelectedValue)
                drarobex.mSql = "INSERT INTO c_acc(id, types, name)"
                drarobex.mSql &= " VALUES('" & tID.Text & "',"
                drarobex.mSql += "'" & cbbType.SelectedValue & "',"
                drarobex.mSql &= "'" & Replace(tName.Text, "'", "''") & "')"
                drarobex.dbSAVE(drarobex.mSql)

                drarobex.addLog(Me.sysName, "", "Add account [ " & tID.Text & " : " & tName.Text & " ]")

                CtrlEnDis(False)
                MsgBox("Done", vbInformation, "")
                ' Save is already disabled by CtrlEnDis(False), so the toolbar cannot issue a
                ' second insert.
                actionMode = "EDIT"
        End Select
    End Sub

    Public Sub CtrlEnDis(act As Boolean)
        tsbSAVE.Enabled = act
        tName.ReadOnly = Not act
    End Sub

End Class
