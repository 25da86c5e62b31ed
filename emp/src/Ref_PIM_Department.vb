' Maintains department records in the HrDept table. On load, a rights value decides whether the
' entry panel and the Add, Delete and Save buttons stay usable, then the list is filled in name
' order. Picking a list entry loads that row into the text boxes with the ID box locked. Add sets
' newRecordFlag and unlocks the ID, so the next Save inserts after a duplicate check; otherwise
' Save updates the row with the shown ID. Delete is refused while any HrSection row still refers
' to the department.
Imports System.Data.OleDb

Public NotInheritable Class Ref_PIM_Department

    ''' <summary>
    ''' Shared SQL buffer for refreshList and tbSAVE_Click; each statement starts with a plain
    ''' assignment, so earlier text never leaks into a new query.
    ''' </summary>
    Dim mSql As String = ""
    ''' <summary>
    ''' True from Add until a successful insert or a confirmed abandon; Save reads it to choose
    ''' INSERT over UPDATE.
    ''' </summary>
    Dim newRecordFlag As Boolean = False
    Dim app_fmSettingDept As Integer

    Private Sub Ref_PIM_Department_Load(sender As Object, e As EventArgs) Handles Me.Load
        app_fmSettingDept = fn.drarobex.GetRight_PIM("Ref_PIM_Department")
        ' Rights value 0 is no access, 1 is read only and 2 is full access; 0 and 1 both lock the
        ' entry controls. Any other value leaves the controls as the designer created them.
        If app_fmSettingDept = 0 OrElse app_fmSettingDept = 1 Then
            pnScreenEntry.Enabled = False
            tbADD.Enabled = False
            tbDELETE.Enabled = False
            tbSAVE.Enabled = False

            Text = Text & " (Read Only)"
        ElseIf app_fmSettingDept = 2 Then
            pnScreenEntry.Enabled = True
            tbADD.Enabled = True
            tbDELETE.Enabled = True
            tbSAVE.Enabled = True
        End If

        Dim toolTip1 As New ToolTip()
        Dim toolTip2 As New ToolTip()

        ' Set up the delays for the ToolTip.
        toolTip1.AutoPopDelay = 5000
        toolTip2.AutoPopDelay = 5000
        toolTip1.InitialDelay = 1000
        toolTip2.InitialDelay = 1000
        toolTip1.ReshowDelay = 500
        toolTip2.ReshowDelay = 500
        ' Force the ToolTip text to be displayed whether or not the form is active.
        toolTip1.ShowAlways = True
        toolTip2.ShowAlways = True

        toolTip1.SetToolTip(ID, "Require unique ID")
        toolTip2.SetToolTip(lDeptName, "Require department name")
        refreshList()
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value stays inside a quoted SQL literal, e.g. O'Neil
    ''' becomes O''Neil; every value placed into this form's SQL goes through here.
    ''' </summary>
    Private Function sqlText(value As String) As String
        Return Replace(value, "'", "''")
    End Function

    Sub refreshList()

        mSql = "SELECT * FROM HrDept"
        mSql &= " ORDER BY deptName"

        Dim R1 As DataTable
        R1 = fn.drarobex.dbSELECT(mSql)
        ' An empty table clears the DataSource, so no stale departments remain listed after the
        ' last one is deleted.
        If R1.Rows.Count <> 0 Then
            ListBox1.DisplayMember = "deptName"
            ListBox1.ValueMember = "deptID"
            ListBox1.DataSource = R1
        Else
            ListBox1.DataSource = Nothing
        End If

    End Sub

    Sub enableInputFields()
        pnScreenEntry.Enabled = True
    End Sub

    Sub disableInputFields()
        pnScreenEntry.Enabled = False
    End Sub

    Sub clearInputFields()
        tID.Text = ""
        tName.Text = ""

        tRemark.Text = ""
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged

        ' With an unsaved new record pending, Cancel keeps the typed values and the flag; OK drops
        ' the new record and loads the selected one.
        If newRecordFlag = True Then
            Dim b As Boolean = MsgBox("Ignore adding new record ?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok
            If b Then
                newRecordFlag = False
            Else
                Exit Sub
            End If
        End If

        clearInputFields()
        ' The ID is locked for an existing record because the UPDATE in Save uses it as the key;
        ' an edited ID would update a different row or none.
        tID.Enabled = False

        Dim R1 As DataTable
        ' SelectedValue is the deptID because refreshList set ValueMember to that column.
        R1 = fn.drarobex.dbSELECT("SELECT * FROM HrDept WHERE deptID = '" & sqlText(CStr(ListBox1.SelectedValue)) & "'")
        If (R1.Rows.Count <> 0) Then
            tID.Text = R1.Rows(0).Item("deptID")
            tName.Text = R1.Rows(0).Item("deptName")

            tRemark.Text = R1.Rows(0).Item("deptRemark")
        End If

    End Sub

    Private Sub tbLOG_Click(sender As Object, e As EventArgs) Handles tbLOG.Click

        Dim f As New Gen_History_System
        f.targetModule = Me.Name
        f.targetName = Me.Text & " " & tName.Text
        f.targetID = tID.Text
        f.targetDeletedObj = "department"

        f.StartPosition = FormStartPosition.CenterParent
        f.ShowDialog()

    End Sub

    Private Sub tbSAVE_Click(sender As Object, e As EventArgs) Handles tbSAVE.Click
        ' Both checks run before the confirmation prompt, so an empty ID or name never reaches the
        ' database.
        If tID.Text = "" Then
            MsgBox("Require department ID !", MsgBoxStyle.Information)
            tID.Focus()
            Exit Sub
        End If
        If tName.Text = "" Then
            MsgBox("Require department name !", MsgBoxStyle.Information)
            tName.Focus()
            Exit Sub
        End If

        Dim b As Boolean = MsgBox("Save ?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok
        If b = False Then Exit Sub

        If newRecordFlag = True Then
            Dim Rs As DataTable
            ' The ID is typed by the user, so an existing row with the same ID must be caught
            ' before the INSERT.
            Rs = fn.drarobex.dbSELECT("SELECT deptID FROM HrDept WHERE deptID='" & sqlText(tID.Text) & "'")
            If Rs.Rows.Count <> 0 Then
                MsgBox("Duplicate ID !", MsgBoxStyle.Information)
                tID.Focus()
                Exit Sub
            End If

            ' Cleared before saving so that later saves of this record take the UPDATE branch.
            newRecordFlag = False

            mSql = "INSERT INTO HrDept(deptID, deptName, deptRemark)"
            mSql &= " VALUES('" & sqlText(tID.Text) & "',"
            mSql &= "'" & sqlText(tName.Text) & "',"
            mSql &= "'" & sqlText(tRemark.Text) & "')"
            fn.drarobex.dbSAVE(mSql)

            fn.drarobex.addLog_SETTING(Me.Name, tID.Text, "Add new department " & tID.Text & " : " & tName.Text)

        Else
            '=========update
            mSql = "UPDATE HrDept "
            mSql &= " SET deptName='" & sqlText(tName.Text) & "',"
            mSql &= "     deptRemark='" & sqlText(tRemark.Text) & "'"
            mSql &= " WHERE deptID = '" & sqlText(tID.Text) & "'"
            fn.drarobex.dbSAVE(mSql)

            fn.drarobex.addLog_SETTING(Me.Name, tID.Text, "Modify department " & tID.Text & " : " & tName.Text)

        End If

        MsgBox("Save completed", MsgBoxStyle.Information)

        ' Reloads the list so a new or renamed department appears in name order.
        refreshList()
    End Sub


    Private Sub tbDELETE_Click(sender As Object, e As EventArgs) Handles tbDELETE.Click
        Dim R1 As DataTable
        ' Any section that still refers to this department blocks the delete; the message names
        ' only the first such section found.
        R1 = fn.drarobex.dbSELECT("SELECT * FROM HrSection WHERE deptID='" & sqlText(tID.Text) & "'")
        If (R1.Rows.Count <> 0) Then
            MsgBox("Can't delete ! Section " & R1.Rows(0).Item("sectionName") & " refer to this department", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim b As Boolean = MsgBox("Delete ?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok
        If b Then
            fn.drarobex.dbSAVE("DELETE FROM HrDept WHERE deptID='" & sqlText(tID.Text) & "'")

            fn.drarobex.addLog(Me.Name, tID.Text & " : " & tName.Text, "Delete department " & tID.Text & " : " & tName.Text)

            MsgBox("Delete completed", MsgBoxStyle.Information)

            ' Clears the boxes so the deleted department's values are not left showing.
            clearInputFields()
            refreshList()
        End If
    End Sub

    Private Sub tbADD_Click(sender As Object, e As EventArgs) Handles tbADD.Click
        ' Sets up an insert: the flag makes Save check for duplicates and INSERT, and the unlocked
        ' ID box lets the user type a new key.
        newRecordFlag = True
        tID.Enabled = True
        enableInputFields()
        clearInputFields()


    End Sub

End Class
