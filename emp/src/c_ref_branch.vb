' Maintains company branch records: a list of branches, an input panel for one branch, and toolbar
' buttons to add, save, delete and view the log. On load, the form applies translated resources,
' then user rights, then tooltips, and finally fills the list with refreshList. Selecting a branch
' loads its full row into the text boxes. Save writes the fields with dbSAVE and records the
' change with addLog_SETTING. The newRecordFlag field links these steps: Add sets it, and Save
' reads it to choose between INSERT and UPDATE.
Imports System
Imports System.Windows.Forms
Imports System.Globalization
Imports System.ComponentModel
Imports fn

Public NotInheritable Class c_ref_branch

    ''' <summary>
    ''' Shared SQL buffer; refreshList and tbSAVE_Click each rebuild it from an empty start before
    ''' use.
    ''' </summary>
    Dim mSql As String = ""
    ''' <summary>
    ''' True from Add (or a save on an empty list) until an insert succeeds, or until the user
    ''' agrees to abandon the new record by selecting another branch.
    ''' </summary>
    Private newRecordFlag As Boolean = False

    Private Sub c_ref_branch_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Only the direct children of Panel1 are localized; the toolbar buttons keep their
        ' designer text.
        If currentLanguage <> "en" Then
            Dim resources As New ComponentResourceManager(Me.[GetType]())
            For Each ctrl As Control In Me.Panel1.Controls

                resources.ApplyResources(ctrl, ctrl.Name, New CultureInfo(currentLanguage))

            Next
        End If

        'GET USER RIGHT
        Dim iAPP As Integer = GetRight_APP("ref_branch")
        ' A right of 1 makes the form read-only and 2 allows editing; any other value leaves the
        ' designer's enabled states unchanged.
        If iAPP = 1 Then
            Me.Panel1.Enabled = False
            Me.tbADD.Enabled = False
            Me.tbDELETE.Enabled = False
            Me.tbSAVE.Enabled = False

        ElseIf iAPP = 2 Then
            Me.Panel1.Enabled = True
            Me.tbADD.Enabled = True
            Me.tbDELETE.Enabled = True
            Me.tbSAVE.Enabled = True

        End If

        '***** TOOL TIP *****
        Dim myToolTip1 As New ToolTip()
        Dim myToolTip2 As New ToolTip()

        myToolTip1.AutoPopDelay = 5000
        myToolTip2.AutoPopDelay = 5000
        myToolTip1.InitialDelay = 1000
        myToolTip2.InitialDelay = 1000
        myToolTip1.ReshowDelay = 500
        myToolTip2.ReshowDelay = 500
        myToolTip1.ShowAlways = True
        myToolTip2.ShowAlways = True

        myToolTip1.SetToolTip(Me.ID, "Require unique ID")
        myToolTip2.SetToolTip(Me.lBranchName, "Require branch name")

        ' Called last, so the list is bound only after rights are applied.
        Call refreshList()

    End Sub

    ''' <summary>
    ''' Appending "" turns Nothing or DBNull into an empty string, and each quote is doubled so the
    ''' value stays inside its SQL literal, e.g. O'Neil becomes O''Neil.
    ''' </summary>
    Private Function sqlStr(value As Object) As String
        Return Replace(value & "", "'", "''")
    End Function

    Sub refreshList()
        mSql = "SELECT branchID, branchName FROM CompanyBranch"
        mSql = mSql & " ORDER BY branchName"

        Dim dt As DataTable = dbSELECT(mSql)

        If dt.Rows.Count <> 0 Then

            ' DisplayMember and ValueMember are set before DataSource, so SelectedValue already
            ' returns branchID when binding raises the selection event.
            Me.lbBranch.DisplayMember = "branchName"
            Me.lbBranch.ValueMember = "branchID"
            Me.lbBranch.DataSource = dt


        Else
            ' With no rows the list is emptied, and tbSAVE_Click then treats the next save as an
            ' insert.
            Me.lbBranch.DataSource = Nothing
        End If

    End Sub
    Sub enableInputFields()
        Me.Panel1.Enabled = True
    End Sub

    Sub disableInputFields()
        Me.Panel1.Enabled = False
    End Sub

    Sub clearInputFields()
        Me.tID.Text = ""
        Me.tName.Text = ""
        Me.tAddrENG.Text = ""
        Me.tProvince.Text = ""
        Me.tCountry.Text = ""
        Me.tZipCode.Text = ""
        Me.tAddrTHAI.Text = ""

        Me.tPhone.Text = ""
        Me.tFax.Text = ""

    End Sub

    Private Sub lbBranch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbBranch.SelectedIndexChanged
        Dim dt As DataTable

        ' A pending new record is only dropped on OK; Cancel returns at once and leaves the typed
        ' values in the fields.
        If newRecordFlag = True Then
            If MsgBox("Ignore adding new record ?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                newRecordFlag = False
            Else
                Exit Sub
            End If
        End If

        Call clearInputFields()
        ' An existing branch's ID is locked because the UPDATE in tbSAVE_Click finds the row by
        ' tID.
        Me.tID.Enabled = False

        dt = dbSELECT("SELECT * FROM CompanyBranch" & _
                        " WHERE branchID = '" & sqlStr(Me.lbBranch.SelectedValue) & "'")

        If dt.Rows.Count <> 0 Then
            'ASSIGN TO FIELDS
            Me.tID.Text = dt.Rows(0)("branchID")
            Me.tName.Text = dt.Rows(0)("branchName")
            Me.tAddrENG.Text = dt.Rows(0)("AddressENG")
            Me.tProvince.Text = dt.Rows(0)("Province")
            Me.tCountry.Text = dt.Rows(0)("Country")
            Me.tZipCode.Text = dt.Rows(0)("ZipCode")
            Me.tAddrTHAI.Text = dt.Rows(0)("Address")

            Me.tPhone.Text = dt.Rows(0)("Phone")
            Me.tFax.Text = dt.Rows(0)("Fax")

        End If
    End Sub

    Private Sub tbLOG_Click(sender As Object, e As EventArgs) Handles tbLOG.Click
        'SHOW LOG
        Dim F As New fmShowSystemLOG
        ' The log viewer is filtered by this form's name and the current branch ID.
        F.targetModule = Me.Name
        F.targetName = Me.Text & " " & Me.tName.Text
        F.targetID = Me.tID.Text
        F.targetDeletedObj = "branch"

        F.StartPosition = FormStartPosition.CenterParent
        F.ShowDialog()

    End Sub

    Private Sub tbSAVE_Click(sender As Object, e As EventArgs) Handles tbSAVE.Click
        Dim dt As DataTable

        ' An empty list has no row to update, so the save is forced down the insert path.
        If Me.lbBranch.Items.Count = 0 Then
            newRecordFlag = True

        End If

        If Me.tID.Text = "" Then
            MsgBox("Require branch ID !", vbInformation)
            Me.tID.Focus()
            Exit Sub
        End If

        If Me.tName.Text = "" Then
            MsgBox("Require branch name !", vbInformation)
            Me.tName.Focus()
            Exit Sub
        End If


        If MsgBox("Save ?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then

            'CHECK IF NEW RECORD?
            If newRecordFlag = True Then
                ' Cleared before the duplicate check and restored if a duplicate is found, so
                ' correcting the ID and saving again still inserts.
                newRecordFlag = False
                'CHECK DUPLICATE
                dt = dbSELECT("SELECT branchID FROM Companybranch WHERE branchID='" & sqlStr(Me.tID.Text) & "'")
                If dt.Rows.Count <> 0 Then
                    'BRANCH ID ALREADY EXISTS
                    MsgBox("Duplicate ID !", vbInformation)
                    newRecordFlag = True
                    Me.tID.Focus()
                    Exit Sub

                End If

                ' The column list and the VALUES list must stay in the same order; tAddrTHAI is
                ' stored in the Address column.
                mSql = "INSERT INTO Companybranch(branchID, branchName, AddressENG, Province, Country, ZipCode, Address, Phone, Fax)"
                mSql = mSql & " VALUES('" & sqlStr(Me.tID.Text) & "',"
                mSql = mSql & "'" & sqlStr(Me.tName.Text) & "',"
                mSql = mSql & "'" & sqlStr(Me.tAddrENG.Text) & "',"
                mSql = mSql & "'" & sqlStr(Me.tProvince.Text) & "',"
                mSql = mSql & "'" & sqlStr(Me.tCountry.Text) & "',"
                mSql = mSql & "'" & sqlStr(Me.tZipCode.Text) & "',"

                mSql = mSql & "'" & sqlStr(Me.tAddrTHAI.Text) & "',"

                mSql = mSql & "'" & sqlStr(Me.tPhone.Text) & "',"
                mSql = mSql & "'" & sqlStr(Me.tFax.Text) & "')"

                dbSAVE(mSql)

                'ADD LOG
                Call addLog_SETTING(Me.Name, Me.tID.Text, "Add new branch " & Me.tID.Text & " : " & Me.tName.Text)

            Else 'UPDATE
                ' branchID is not part of the SET list; it only selects the row to change.
                mSql = "UPDATE Companybranch "
                mSql = mSql & " SET branchName='" & sqlStr(Me.tName.Text) & "',"
                mSql = mSql & " AddressENG='" & sqlStr(Me.tAddrENG.Text) & "',"
                mSql = mSql & " Province='" & sqlStr(Me.tProvince.Text) & "',"
                mSql = mSql & " Country='" & sqlStr(Me.tCountry.Text) & "',"
                mSql = mSql & " ZipCode='" & sqlStr(Me.tZipCode.Text) & "',"

                mSql = mSql & " Address='" & sqlStr(Me.tAddrTHAI.Text) & "',"

                mSql = mSql & " Phone='" & sqlStr(Me.tPhone.Text) & "',"
                mSql = mSql & " Fax='" & sqlStr(Me.tFax.Text) & "'"
                mSql = mSql & " WHERE branchID = '" & sqlStr(Me.tID.Text) & "'"

                dbSAVE(mSql)

                'ADD LOG
                Call addLog_SETTING(Me.Name, Me.tID.Text, "Modify company branch info " & Me.tID.Text & " : " & Me.tName.Text)

            End If

            MsgBox("Save completed", vbInformation)
            ' Rebinding the list lets it show a new or renamed branch in name order.
            Call refreshList()

        End If
    End Sub

    Private Sub tbDELETE_Click(sender As Object, e As EventArgs) Handles tbDELETE.Click
        Dim dt As DataTable

        'CHECK IF THIS BRANCH (HEAD OFFICE)
        dt = dbSELECT("SELECT mainBranch FROM Company WHERE mainBranch='" & sqlStr(Me.tID.Text) & "'")
        If dt.Rows.Count <> 0 Then
            MsgBox("This branch is main branch !", vbInformation)
            Exit Sub

        End If

        If MsgBox("Delete ?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then

            'DELETE DB TABLE
            dbSAVE("DELETE FROM CompanyBranch WHERE branchID='" & sqlStr(Me.tID.Text) & "'")

            'ADD LOG
            Call addLog_SETTING(Me.Name, Me.tID.Text & " : " & Me.tName.Text, "Delete branch record " & Me.tID.Text & " : " & Me.tName.Text)
            MsgBox("Delete completed", vbInformation)

            ' Fields are cleared before the refresh so the deleted branch's values are not left on
            ' screen.
            Call clearInputFields()
            Call refreshList()

        End If
    End Sub
    Private Sub tbADD_Click(sender As Object, e As EventArgs) Handles tbADD.Click

        ' The flag makes the next save an INSERT. tID is enabled again because selecting a branch
        ' disables it.
        newRecordFlag = True
        Me.tID.Enabled = True
        Call enableInputFields()

        Call clearInputFields()
        ' The ID is prefilled from getID and the name with a placeholder; both can be edited
        ' before saving.
        Me.tID.Text = getID()
        Me.tName.Text = "Fill name herer..."

    End Sub

End Class
