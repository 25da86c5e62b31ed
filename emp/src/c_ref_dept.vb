''' <summary>
''' Maintains the HrDept department table from one form: Load checks the user's right, sets tooltips
''' and fills ListBox1 through refreshList, and picking an entry loads its row into tID, tName and
''' tRemark. tbADD raises newRecordFlag, which tbSAVE reads to choose INSERT over UPDATE and the
''' list handler checks before dropping an unsaved entry. SQL is built by concatenation with values
''' passed through sqlText, and each save or delete writes an addLog entry; saves and deletes then
''' rebind the list.
''' </summary>
Public NotInheritable Class c_ref_dept
    Dim mSql As String = ""
    Dim newRecordFlag As Boolean = False

    Private Sub c_ref_dept_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'Check right
        Dim rights As Integer = fn.drarobex.GetRight("ref_dept")

        ' Right 0 shows a message and closes the form, 1 locks the entry panel and the add, delete
        ' and save buttons, 2 unlocks them, and any other value leaves the controls as designed.
        If rights = 0 Then
            MsgBox("You have no right on [Department]", MsgBoxStyle.Information)
            Me.Close()
        ElseIf rights = 1 Then
            MsgBox("You have READ-ONLY right on [Department]", MsgBoxStyle.Information)
            pnScreenEntry.Enabled = False
            tbADD.Enabled = False
            tbDELETE.Enabled = False
            tbSAVE.Enabled = False
        ElseIf rights = 2 Then
            pnScreenEntry.Enabled = True
            tbADD.Enabled = True
            tbDELETE.Enabled = True
            tbSAVE.Enabled = True
        End If

        'Define tool tip
        Dim toolTip1 As New ToolTip()
        Dim toolTip2 As New ToolTip()

        ' Delays are in milliseconds: a tip stays 5 s, appears after a 1 s hover, and takes 0.5 s
        ' between controls; ShowAlways lets it show even when the form is inactive.
        toolTip1.AutoPopDelay = 5000
        toolTip2.AutoPopDelay = 5000
        toolTip1.InitialDelay = 1000
        toolTip2.InitialDelay = 1000
        toolTip1.ReshowDelay = 500
        toolTip2.ReshowDelay = 500
        toolTip1.ShowAlways = True
        toolTip2.ShowAlways = True

        'Set ToolTip on controls
        toolTip1.SetToolTip(Me.ID, "Require unique ID")
        toolTip2.SetToolTip(Me.lDeptName, "Require department name")

        refreshList()
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value fits inside a quoted SQL literal, e.g. Men's Wear
    ''' becomes Men''s Wear; Convert.ToString turns Nothing into an empty string.
    ''' </summary>
    Private Function sqlText(value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    Sub refreshList()
        mSql = "SELECT * FROM HrDept"
        mSql &= " ORDER BY deptName"

        Dim dT As DataTable = fn.drarobex.dbSELECT(mSql)
        ' Setting DisplayMember and ValueMember before the DataSource makes SelectedValue return
        ' deptID, which the selection handler queries by; an empty table unbinds the list.
        If dT.Rows.Count <> 0 Then
            Me.ListBox1.DisplayMember = "deptName"
            Me.ListBox1.ValueMember = "deptID"
            Me.ListBox1.DataSource = dT
        Else
            Me.ListBox1.DataSource = Nothing
        End If
    End Sub

    Sub enableInputFields()
        Me.pnScreenEntry.Enabled = True
    End Sub

    Sub disableInputFields()
        Me.pnScreenEntry.Enabled = False
    End Sub

    Sub clearInputFields()
        Me.tID.Text = ""
        Me.tName.Text = ""
        Me.tRemark.Text = ""
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        ' While an added record is unsaved, changing the selection asks first; Cancel keeps the
        ' typed fields and the flag.
        If newRecordFlag Then
            'skip changing record
            If MsgBox("Ignore adding new record ?", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then
                Exit Sub
            Else
                newRecordFlag = False
            End If
        End If

        clearInputFields()
        ' The ID is locked for loaded rows, so the UPDATE in tbSAVE keys on the same deptID that
        ' was read.
        tID.Enabled = False
        Dim dT As DataTable = fn.drarobex.dbSELECT("SELECT * FROM HrDept WHERE deptID = '" & sqlText(ListBox1.SelectedValue) & "'")
        If dT.Rows.Count <> 0 Then
            tID.Text = dT.Rows(0).Item("deptID")
            tName.Text = dT.Rows(0).Item("deptName")
            tRemark.Text = dT.Rows(0).Item("deptRemark")
        End If
    End Sub

    ''' <summary>
    ''' Passes this form's Name as the module, the same first argument given to addLog on save and
    ''' delete.
    ''' </summary>
    Private Sub tbLOG_Click(sender As Object, e As EventArgs) Handles tbLOG.Click
        Dim fmx As New Gen_History

        fmx.targetModule = Me.Name
        fmx.targetName = Me.Text & " " & tName.Text
        fmx.targetID = Me.tID.Text

        fmx.StartPosition = FormStartPosition.CenterParent
        fmx.ShowDialog()
    End Sub

    Private Sub tbSAVE_Click(sender As Object, e As EventArgs) Handles tbSAVE.Click

        'Validate ID
        If tID.Text = "" Then
            MsgBox("Require department ID !", MsgBoxStyle.Information)
            tID.Focus()
            Exit Sub
        End If

        'Validate Name
        If tName.Text = "" Then
            MsgBox("Require department name !", MsgBoxStyle.Information)
            tName.Focus()
            Exit Sub
        End If

        'Validate Done
        If MsgBox("Save ?", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then
            Exit Sub
        End If

        ' The flag is raised only by tbADD; it selects INSERT after a duplicate-ID check,
        ' otherwise UPDATE on the loaded deptID.
        If newRecordFlag Then

            'Check dup ID
            Dim dTi As DataTable = fn.drarobex.dbSELECT("SELECT deptID FROM HrDept WHERE deptID='" & sqlText(tID.Text) & "'")
            If dTi.Rows.Count <> 0 Then
                MsgBox("Duplicate ID !", MsgBoxStyle.Information)
                tID.Focus()
                Exit Sub
            End If

            ' Cleared before inserting, so a later save of this record takes the UPDATE branch.
            newRecordFlag = False

            mSql = "INSERT INTO HrDept(deptID, deptName, deptRemark)"
            mSql &= " VALUES('" & sqlText(tID.Text) & "',"
            mSql &= "'" & sqlText(tName.Text) & "',"
            mSql &= "'" & sqlText(tRemark.Text) & "')"
            fn.drarobex.dbSAVE(mSql)

            'addLog
            fn.drarobex.addLog(Me.Name, tID.Text, "Add new department " & tID.Text & " : " & tName.Text)
        Else
            mSql = "UPDATE HrDept "
            mSql &= " SET deptName='" & sqlText(tName.Text) & "',"
            mSql &= "     deptRemark='" & sqlText(tRemark.Text) & "'"
            mSql &= " WHERE deptID = '" & sqlText(tID.Text) & "'"
            fn.drarobex.dbSAVE(mSql)

            'Add log
            fn.drarobex.addLog(Me.Name, tID.Text, "Modify department " & tID.Text & " : " & tName.Text)
        End If

        MsgBox("Save completed", MsgBoxStyle.Information)

        refreshList()
    End Sub

    Private Sub tbDELETE_Click(sender As Object, e As EventArgs) Handles tbDELETE.Click

        'Check Usage
        Dim dTu As DataTable = fn.drarobex.dbSELECT("SELECT * FROM HrSection WHERE deptID='" & sqlText(tID.Text) & "'")
        If dTu.Rows.Count <> 0 Then
            MsgBox("Can't delete ! Section " & dTu.Rows(0).Item("sectionName") & " refer to this department", MsgBoxStyle.Information)
            Exit Sub
        End If

        If MsgBox("Delete ?", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then
            Exit Sub
        End If

        ' This local mSql shadows the form-level field.
        Dim mSql As String = "DELETE FROM HrDept WHERE deptID='" & sqlText(tID.Text) & "'"
        fn.drarobex.dbSAVE(mSql)

        'addLog
        fn.drarobex.addLog(Me.Name, tID.Text & " : " & tName.Text, "Delete department " & tID.Text & " : " & tName.Text)

        MsgBox("Delete completed", MsgBoxStyle.Information)

        'remove all textbox
        clearInputFields()

        refreshList()
    End Sub

    Private Sub tbADD_Click(sender As Object, e As EventArgs) Handles tbADD.Click
        ' Raising the flag routes the next save to INSERT; getID supplies a starting ID that stays
        ' editable and is checked for duplicates on save.
        newRecordFlag = True
        tID.Enabled = True
        enableInputFields()
        clearInputFields()
        tID.Text = fn.drarobex.getID()
        tName.Text = "Fill name here..."
    End Sub
End Class
