''' <summary>
''' Lists rows from HistLogSetting in the grid, newest first. Callers set the public target fields
''' before the form loads. Load adds targetName to the caption and fills the grid, and the filter
''' button and both radio buttons refill it through refreshLog. With rdShowNormal unchecked, only
''' actions containing "delete" followed by targetDeletedObj are shown. Otherwise the three text
''' boxes filter the rows, and the rows are also limited to one module and target ID unless
''' targetModule is "%".
''' </summary>
Public NotInheritable Class fmShowSystemLOG
    Public targetModule As String = ""
    Public targetName As String = ""
    Public targetID As String = ""
    Public targetDeletedObj As String = ""

    Private Sub fmShowSystemLOG_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text &= " - " & targetName
        refreshLog()

    End Sub

    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a SQL string literal; for example, O'Neil
    ''' becomes O''Neil.
    ''' </summary>
    Private Function sqlText(value As String) As String
        Return Replace(value, "'", "''")
    End Function

    Sub refreshLog()
        Dim dt As New DataTable

        Dim strSQL As String = "SELECT ID, LogDate, Action, ActionBy, ActionByMachine FROM HistLogSetting "

        If rdShowNormal.Checked = False Then
            strSQL &= " WHERE Action LIKE '%delete " & sqlText(targetDeletedObj) & "%'"
        Else
            strSQL &= " WHERE Action LIKE '%" & sqlText(tFilterACTION.Text) & "%'"
            strSQL &= " AND ActionBy LIKE '%" & sqlText(tFilterUSER.Text) & "%'"
            strSQL &= " AND ActionByMachine LIKE '%" & sqlText(tFilterMACHINE.Text) & "%'"
            ' A targetModule of "%" drops the module and ID conditions and retitles the form, so
            ' history for every target is listed.
            If targetModule <> "%" Then
                strSQL &= " AND Module = '" + sqlText(targetModule) + "'"
                strSQL &= " AND TargetID = '" + sqlText(targetID) + "'"
            Else
                Text = "System History"
            End If
        End If

        strSQL &= " ORDER BY LogDate DESC"

        dt = fn.drarobex.dbSELECT(strSQL)
        ' The column indexes below follow the SELECT order: 0 is ID, 1 is LogDate, and so on. When
        ' no rows come back, the grid is cleared.
        If dt.Rows.Count <> 0 Then
            DataGridView1.DataSource = dt

            DataGridView1.Columns(0).Visible = False '"ID"

            DataGridView1.Columns(1).HeaderText = "Time"
            DataGridView1.Columns(1).DefaultCellStyle.Format = "dd MMM yyyy, HH:mm:ss"
            DataGridView1.Columns(1).Width = 120

            DataGridView1.Columns(2).HeaderText = "Action"
            DataGridView1.Columns(2).Width = 150
            DataGridView1.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            DataGridView1.Columns(3).HeaderText = "By User"
            DataGridView1.Columns(3).Width = 120

            DataGridView1.Columns(4).HeaderText = "On Machine"
            DataGridView1.Columns(4).Width = 120

            DataGridView1.RowHeadersVisible = False
        Else
            DataGridView1.DataSource = Nothing
        End If

    End Sub

    Private Sub bFilterList_Click_1(sender As Object, e As EventArgs) Handles bFilterList.Click
        refreshLog()
    End Sub

    ''' <summary>
    ''' Both radio buttons raise this, so one switch can reload the grid once for the button being
    ''' unchecked and once for the one being checked.
    ''' </summary>
    Private Sub rdShowNormal_CheckedChanged(sender As Object, e As EventArgs) Handles rdShowNormal.CheckedChanged, rdShowDeleted.CheckedChanged
        refreshLog()
    End Sub
End Class
