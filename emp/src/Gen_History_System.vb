' Shows audit entries from the HistLogSetting table in a grid. On load, the form localizes the
' controls on its first split panel, appends targetName to its title and calls refreshLog. The
' filter button and both radio buttons call refreshLog again. The caller must set the public
' target fields before the form loads. Each refresh reads them to pick either a deleted-object
' search or a text-filtered search limited to one module and record.
Imports System
Imports System.Globalization
Imports System.Resources
Imports System.ComponentModel
Imports fn

Public NotInheritable Class Gen_History_System
    ''' <summary>
    ''' A value of "%" drops the module and record conditions and retitles the form.
    ''' </summary>
    Public targetModule As String = ""
    Public targetName As String = ""
    Public targetID As String = ""
    ''' <summary>
    ''' Matched after "delete " in the Action text when the deleted view is selected.
    ''' </summary>
    Public targetDeletedObj As String = ""

    Private Sub Gen_History_System_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'Preload Language
        If currentLanguage <> "en" Then

            Dim resources As ComponentResourceManager = New ComponentResourceManager(Me.GetType)

            ' Only the direct children of Panel1 are localized; nested controls and Panel2 keep
            ' their designer text.
            For Each c As Control In Me.SplitContainer1.Panel1.Controls
                resources.ApplyResources(c, c.Name, New CultureInfo(currentLanguage))
            Next

        End If

        Me.Text = Me.Text & " - " & targetName

        Dim right As Integer

        If isDesktopVerison = False Then
            right = GetRight("fmShowSystemLOG")
        Else
            right = 2
        End If

        If right = 1 Then
        ElseIf right = 2 Then
        End If
        refreshLog()
    End Sub

    Sub refreshLog()


        Dim dt As New DataTable
        Dim query As String

        query = "SELECT ID, LogDate, Action, ActionBy, ActionByMachine FROM HistLogSetting "


        ' The deleted view ignores all three filter boxes; for example, targetDeletedObj "item"
        ' gives Action LIKE '%delete item%'.
        If rdShowNormal.Checked = False Then
            ' Doubling single quotes keeps each value inside its SQL string literal.
            query = query & " WHERE Action LIKE '%delete " & Replace(targetDeletedObj, "'", "''") & "%'"
        Else
            ' An empty filter box yields LIKE '%%', which matches any non-null value.
            query = query & " WHERE Action LIKE '%" & Replace(tFilterACTION.Text, "'", "''") & "%'"
            query = query & " AND ActionBy LIKE '%" & Replace(tFilterUSER.Text, "'", "''") & "%'"
            query = query & " AND ActionByMachine LIKE '%" & Replace(tFilterMACHINE.Text, "'", "''") & "%'"

            If (targetModule <> "%") Then
                query = query & " AND Module = '" & Replace(targetModule, "'", "''") & "'"
                query = query & " AND TargetID = '" & Replace(targetID, "'", "''") & "'"
            Else
                ' Replaces the whole title, including the targetName suffix added on load.
                Me.Text = "System History"
            End If

        End If


        query = query & " ORDER BY LogDate DESC"

        dt = dbSELECT_Log(query)

        ' Columns are addressed by position, so they follow the SELECT order: 0 is the hidden ID,
        ' then LogDate, Action, ActionBy and ActionByMachine.
        If dt.Rows.Count <> 0 Then
            DataGridView1.DataSource = dt

            DataGridView1.Columns.Item(0).Visible = False

            DataGridView1.Columns.Item(1).HeaderText = "Time"
            DataGridView1.Columns.Item(1).DefaultCellStyle.Format = "dd MMM yyyy, HH:mm:ss"
            DataGridView1.Columns.Item(1).Width = 120

            DataGridView1.Columns.Item(2).HeaderText = "Action"
            DataGridView1.Columns.Item(2).Width = 150
            DataGridView1.Columns.Item(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            DataGridView1.Columns.Item(3).HeaderText = "By User"
            DataGridView1.Columns.Item(3).Width = 120
            DataGridView1.Columns.Item(4).HeaderText = "On Machine"
            DataGridView1.Columns.Item(4).Width = 120
            DataGridView1.RowHeadersVisible = False
            DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells

            ' These headers are set in code, so the resource pass on load doesn't reach them.
            If currentLanguage <> "en" Then
                DataGridView1.Columns.Item(1).HeaderText = "เวลา"
                DataGridView1.Columns.Item(2).HeaderText = "สิ่งที่ทำ"
                DataGridView1.Columns.Item(3).HeaderText = "ทำโดย"
                DataGridView1.Columns.Item(4).HeaderText = "ที่คอมพิวเตอร์"
            End If

        Else
            ' Clears the grid so rows from an earlier search don't stay visible.
            DataGridView1.DataSource = Nothing
        End If

    End Sub

    Private Sub bFilterList_Click_1(sender As Object, e As EventArgs) Handles bFilterList.Click
        refreshLog()
    End Sub

    ''' <summary>
    ''' Switching between the radio buttons raises CheckedChanged on both, so the log reloads twice.
    ''' </summary>
    Private Sub rdShowNormal_CheckedChanged(sender As Object, e As EventArgs) Handles rdShowNormal.CheckedChanged, rdShowDeleted.CheckedChanged
        refreshLog()
    End Sub

End Class
