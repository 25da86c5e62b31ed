' Shows a grid of history-log rows read from the table named in fromHistLogTable, always filtered
' by Module and then either by TargetID or by delete actions. Callers set the public target fields
' before the form loads. Load localizes the top panel's controls, sets fonts and tooltips, then
' calls refreshLog. Each radio-button change reruns refreshLog, and cell formatting labels the
' grid columns by position.
Imports fn.drarobex

Public NotInheritable Class log

    Public targetName As String = ""
    Public targetID As String = ""
    Public targetModule As String = ""
    Public isShowDelete As Boolean = False
    Public whatDelete As String
    ''' <summary>
    ''' refreshLog reads from this table, so set it before Load to show another log table.
    ''' </summary>
    Public fromHistLogTable As String = "HistLog"

    Private Sub log_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Localization runs only for languages other than English, and it covers only controls
        ' placed directly in Panel1.
        If currentLanguage <> "en" Then
            Dim resources As New System.ComponentModel.ComponentResourceManager(Me.GetType)
            For Each ctl As Control In SplitContainer1.Panel1.Controls
                resources.ApplyResources(ctl, ctl.Name, New System.Globalization.CultureInfo(currentLanguage))
            Next
        End If

        Me.Text = Me.Text & targetName
        Dim tip As New System.Windows.Forms.ToolTip()
        tip.AutoPopDelay = 5000
        tip.InitialDelay = 1000
        tip.ReshowDelay = 500
        tip.ShowAlways = True
        tip.SetToolTip(rdShowNormal, "แสดงประวัติข้อมูลแบบปกติ")
        tip.SetToolTip(rdShowDeleted, "แสดงประวัติการลบข้อมูล")

        DataGridView1.ColumnHeadersDefaultCellStyle.Font = New Font("Kanit", 9)
        DataGridView1.DefaultCellStyle.Font = New Font("Kanit", 9)

        Call refreshLog()
    End Sub

    Private title As String = "ประวัติการแก้ไขข้อมูล : "
    Public Sub refreshLog()
        Dim dt As New DataTable
        Dim sql As String = "SELECT LogDate, ActionDetail, ActionBy, ActionByMachine, ID FROM " & fromHistLogTable
        sql &= " WHERE 1=1"

        ' In the delete view the TargetID filter is dropped, so deletes for every target in the
        ' module are listed, and the title leaves out targetName.
        If rdShowNormal.Checked = False Then
            sql &= " AND ActionDetail LIKE '%delete%'"
            Me.Text = title
        Else
            If targetID <> "" Then
                ' Doubling quotes keeps the literal intact, for example O'Neil becomes 'O''Neil'.
                ' An empty targetID lists every target in the module.
                sql &= " AND TargetID = '" & Replace(targetID, "'", "''") & "'"
            End If
            Me.Text = title & targetName
        End If

        sql &= " AND Module = '" & Replace(targetModule, "'", "''") & "'"
        sql &= " ORDER BY LogDate DESC"
        dt = dbSELECT(sql)
        ' An empty result clears the grid instead of binding a table with no rows.
        If dt.Rows.Count <> 0 Then
            DataGridView1.DataSource = dt
        Else
            DataGridView1.DataSource = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Both radio buttons share this handler, and it fires for the one being unchecked and the one
    ''' being checked, so a switch can query twice.
    ''' </summary>
    Private Sub rdShowNormal_CheckedChanged(sender As Object, e As EventArgs) Handles rdShowNormal.CheckedChanged, rdShowDeleted.CheckedChanged
        Call refreshLog()
    End Sub

    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        DataGridView1.ColumnHeadersDefaultCellStyle.Font = New Font("Kanit", 8.25)
        DataGridView1.DefaultCellStyle.Font = New Font("Kanit", 8.25)

        ' Columns are set by index in the SELECT order LogDate, ActionDetail, ActionBy,
        ' ActionByMachine, ID, so reorder both together.
        DataGridView1.Columns(0).HeaderText = "เวลา"
        DataGridView1.Columns(0).DefaultCellStyle.Format = "dd MMM yyyy, HH:mm:ss"
        DataGridView1.Columns(0).Width = 130
        DataGridView1.Columns(1).HeaderText = "สิ่งที่ทำ"
        DataGridView1.Columns(1).Width = 150
        DataGridView1.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        DataGridView1.Columns(2).HeaderText = "กระทำโดย"
        DataGridView1.Columns(2).Width = 120
        DataGridView1.Columns(3).HeaderText = "กระทำที่เครื่อง"
        DataGridView1.Columns(3).Width = 120
        DataGridView1.Columns(4).Visible = False
        DataGridView1.RowHeadersVisible = False
        DataGridView1.RowsDefaultCellStyle.WrapMode() = DataGridViewTriState.True
        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
    End Sub

    Private Sub bExportExcel_Click(sender As Object, e As EventArgs) Handles bExportExcel.Click
        ExportToCSV(DataGridView1, "myData.csv")
    End Sub
End Class
