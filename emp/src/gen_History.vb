' Shows the audit-log rows for one record of one module in a grid, with a radio toggle between
' that record's own history and the module's delete entries. Callers set targetName, targetID,
' targetModule and, if needed, fromHistLogTable before showing the form. On load the form
' localizes its text when the language is not English, appends targetName to the title and adds
' tooltips. It then calls refreshLog and only afterwards sets isAlreadyLoad, so radio changes
' re-query only once loading is done.
Imports fn.drarobex
Public NotInheritable Class Gen_History
    ''' <summary>
    ''' Stays False until Load finishes, so CheckedChanged events raised during setup do not query
    ''' the log early.
    ''' </summary>
    Dim isAlreadyLoad As Boolean = False
    Public targetName As String = ""
    Public targetID As String = ""
    Public targetModule As String = ""

    Public isShowDelete As Boolean = False
    Public whatDelete As String

    ''' <summary>
    ''' Joined into the query text as given, so callers can point the form at another log table.
    ''' </summary>
    Public fromHistLogTable As String = "HistLog"          ' @20240822

    Private Sub Gen_History_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If currentLanguage <> "en" Then
            Me.Text = "ประวัติการทำรายการ"

            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(Me.GetType())
            ' Only controls placed directly on Panel1 get localized resources; controls nested
            ' deeper keep their designer text.
            For Each ctrl As Control In SplitContainer1.Panel1.Controls
                resources.ApplyResources(ctrl, ctrl.Name, New System.Globalization.CultureInfo(currentLanguage))
            Next
        End If
        Me.Text += " : " + targetName

        Dim toolTipMain As New ToolTip()
        toolTipMain.AutoPopDelay = 5000
        toolTipMain.InitialDelay = 1000
        toolTipMain.ReshowDelay = 500
        toolTipMain.ShowAlways = True

        toolTipMain.SetToolTip(Me.rdShowNormal, "แสดงประวัติข้อมูลแบบปกติ")
        toolTipMain.SetToolTip(Me.rdShowDeleted, "แสดงประวัติการลบข้อมูล")

        refreshLog()
        isAlreadyLoad = True
    End Sub

    Public Sub refreshLog()
        Dim dtb As New DataTable
        Dim stmt As String = "SELECT ID, LogDate, ActionDetail, ActionBy, ActionByMachine FROM " + fromHistLogTable
        ' Delete mode matches ActionDetail containing "delete" for any target, while normal mode
        ' filters by TargetID. Both branches leave a WHERE open for the Module clause appended
        ' next. Doubling quotes turns O'Neil into O''Neil.
        If Not rdShowNormal.Checked Then
            stmt += " WHERE ActionDetail LIKE '%delete%'"
        Else
            stmt += " WHERE TargetID = '" & Replace(targetID, "'", "''") & "'"
        End If
        stmt += " AND Module = '" & Replace(targetModule, "'", "''") & "'"

        stmt += " ORDER BY LogDate DESC"
        dtb = dbSELECT_Log(stmt)

        ' An empty result clears the grid. Columns are addressed by index 0–4 in SELECT order, so
        ' changing that order means changing the indexes too.
        If dtb.Rows.Count <> 0 Then
            DataGridView1.DataSource = dtb
            DataGridView1.Columns(0).Visible = False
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
            DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
            DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells

            If currentLanguage <> "en" Then
                DataGridView1.Columns(1).HeaderText = "เวลา"
                DataGridView1.Columns(2).HeaderText = "สิ่งที่ทำ"
                DataGridView1.Columns(3).HeaderText = "ทำโดย"
                DataGridView1.Columns(4).HeaderText = "ที่คอมพิวเตอร์"
            End If
        Else
            DataGridView1.DataSource = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Both radio buttons share this handler, so one switch raises it for each button and can run
    ''' refreshLog twice.
    ''' </summary>
    Private Sub rdShowNormal_CheckedChanged(sender As Object, e As EventArgs) Handles rdShowNormal.CheckedChanged, rdShowDeleted.CheckedChanged
        If isAlreadyLoad Then
            refreshLog()
        End If
    End Sub

    Private Sub bExportExcel_Click(sender As Object, e As EventArgs) Handles bExportExcel.Click
        ' Exports whatever the grid currently shows, under a fixed file name.
        ExportToCSV(DataGridView1, "myData.csv")
    End Sub
End Class
