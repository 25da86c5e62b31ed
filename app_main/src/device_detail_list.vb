' Shows the rows of the public table dt in a grid, narrowed by a name filter, with CSV export of
' the grid and Escape to cancel the dialog. Load applies translated resources when the language is
' not English, then binds through refreshList, which each filter click repeats. The col fields fix
' column positions, so dt must hold id, name and rg first, with an optional fourth punch-time
' column. The rg value decides the row colour and which of the two admin buttons is enabled.
Imports System.ComponentModel
Imports fn

Public Class device_detail_list

    Private Sub device_detail_list_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Only controls placed directly on the form and the strip's labels are translated here;
        ' nested controls keep their designer text.
        If currentLanguage <> "en" Then
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(Me.GetType())

            For Each ctrl As Control In Me.Controls
                resources.ApplyResources(ctrl, ctrl.Name, New System.Globalization.CultureInfo(currentLanguage))
            Next

            For Each ctrl As ToolStripLabel In ToolStrip1.Items.OfType(Of ToolStripLabel)
                resources.ApplyResources(ctrl, ctrl.Name, New System.Globalization.CultureInfo(currentLanguage))
            Next
        End If

        refreshList()
        ' KeyPreview lets the form see Escape before the focused control does, so MyBase_KeyDown
        ' can cancel the dialog.
        Me.KeyPreview = True
    End Sub


    Dim sysName As String = "DEVICE"
    Dim applicationName As String = "Finger Scan Device"
    Public dt As New DataTable
    Public ip As String = ""

    ''' <summary>
    ''' Grid column positions, matching the column order of dt.
    ''' </summary>
    Dim colId As Integer = 0
    Dim colName As Integer = 1
    Dim colRg As Integer = 2
    Dim colPunch As Integer = 3

    Dim id_emp As String = ""
    Dim name_emp As String = ""
    Dim pwd As String = ""
    Dim rights As Integer = 0
    Dim isEnable As Boolean = True

    Dim bIsConnected As Boolean
    Dim err As Integer
    Dim isChange As Boolean = False

    Sub refreshList()
        ' An empty table clears the grid instead of binding an empty view.
        If dt.Rows.Count <> 0 Then
            Dim d As DataView
            d = New DataView(dt)
            ' Single quotes are doubled and brackets, * and % are wrapped in brackets so the typed
            ' text matches literally; for example 50% becomes name LIKE '%50[%]%'.
            d.RowFilter = "name LIKE '%" & System.Text.RegularExpressions.Regex.Replace(txtFiltName.Text.Replace("'", "''"), "[\[\]*%]", "[$0]") & "%'"
            DataGridView1.DataSource = d
        Else
            DataGridView1.DataSource = Nothing
        End If
    End Sub

    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs)


        For Each row As DataGridViewRow In DataGridView1.Rows
            ' An rg of zero shows black and any other value green; each rg value must convert to
            ' Integer.
            If 0 = CInt(row.Cells("rg").Value) Then
                row.DefaultCellStyle.ForeColor = Color.Black
            Else
                row.DefaultCellStyle.ForeColor = Color.Green
            End If
        Next

        DataGridView1.ColumnHeadersVisible = True
        DataGridView1.Columns(colId).HeaderText = lg("ID", "รหัสพนักงาน")
        DataGridView1.Columns(colId).Width = 100
        DataGridView1.Columns(colId).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns(colName).HeaderText = lg("Name", "ชื่อ")
        DataGridView1.Columns(colName).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill


        DataGridView1.Columns(colRg).Visible = False

        ' The punch column is styled only when dt has a fourth column, since index 3 would not
        ' exist otherwise.
        If dt.Columns.Count = 4 Then
            DataGridView1.Columns(colPunch).HeaderText = lg("Punch", "สแกนนิ้ว")
            DataGridView1.Columns(colPunch).Width = 130
            DataGridView1.Columns(colPunch).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridView1.Columns(colPunch).DefaultCellStyle.Format = "yyyy-MM-dd, HH:mm:ss"

        End If

    End Sub
    Private Sub DataGridView1_SelectionChanged(sender As Object, e As EventArgs)

        ' Returns early before the handle exists and on an empty grid, where there is no current
        ' row to read.
        If Not Me.IsHandleCreated Then Return
        If 0 = DataGridView1.RowCount Then Return

        DataGridView1.Focus()

        Dim t As String = DataGridView1(colRg, DataGridView1.CurrentCell.RowIndex).Value.ToString

        ' The string is converted for the numeric comparison, so "0" enables only set-to-admin and
        ' any other value enables only remove.
        If t = 0 Then
            tsbSetToAdmin.Enabled = True

            tsbRemoveRgAdmin.Enabled = False
        Else
            tsbSetToAdmin.Enabled = False

            tsbRemoveRgAdmin.Enabled = True
        End If
    End Sub


    Private Sub DataGridView1_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs)
        AddHandler DataGridView1.CellFormatting, AddressOf DataGridView1_CellFormatting
    End Sub


    Private Sub tsbExcel_Click(sender As Object, e As EventArgs) Handles tsbExcel.Click
        ExportToCSV(DataGridView1, "myData.csv")
    End Sub

    Private Sub tsbFilter_Click(sender As Object, e As EventArgs) Handles tsbFilter.Click
        refreshList()
    End Sub

    Private Sub MyBase_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

End Class
