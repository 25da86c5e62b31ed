''' <summary>
''' A dialog for picking a room: on load it applies Thai resources to each top-level control when
''' the current language is "th", then fills the grid with rooms whose isAvai is 1. Each selection
''' change copies the current row's hidden id and its name into the public fields. The button or a
''' double-click closes with OK, Escape closes with Cancel, and the caller then reads selectID and
''' selectName.
''' </summary>
Public Class select_room

    ''' <summary>
    ''' Keeps its initial value until SelectionChanged runs while the grid has at least one row.
    ''' </summary>
    Public selectID As String = "'"
    Public selectName As String = "'"

    ''' <summary>
    ''' Appended straight after "WHERE isAvai=1 " in refreshList, so any text passed in must start
    ''' with a space and hold only extra AND conditions and/or an ORDER BY clause.
    ''' </summary>
    Dim whereText As String = " ORDER BY name"

    ''' <summary>
    ''' These indexes must follow the SELECT list in refreshList: for example, id is the 11th
    ''' column, so colId is 10.
    ''' </summary>
    Dim colName As Integer = 0
    Dim colAmt As Integer = 1
    Dim colCnt As Integer = 2
    Dim colAir As Integer = 3
    Dim colHotwater As Integer = 4
    Dim colWifi As Integer = 5
    Dim colCarPark As Integer = 6
    Dim colWarrantee As Integer = 7
    Dim colRemark As Integer = 8
    Dim colIsAvai As Integer = 9
    Dim colId As Integer = 10

    Private Sub MyBase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If fn.drarobex.currentLanguage = "th" Then
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(Me.[GetType]())
            For Each ctrl As Control In Me.Controls
                resources.ApplyResources(ctrl, ctrl.Name, New System.Globalization.CultureInfo(fn.drarobex.currentLanguage))
            Next
        End If

        refreshList(whereText)
        ' Lets the form's KeyDown handler see Escape even while the grid has focus.
        Me.KeyPreview = True
    End Sub

    Public Sub refreshList(whereText As String)
        Dim dt As DataTable = fn.drarobex.dbSELECT("SELECT name, amt, cnt, air, hotwater, wifi, carpark, warrantee, remark, isAvai, id FROM c_room WHERE isAvai=1 " + whereText)

        ' An empty result clears the data source, leaving no rows, so SelectionChanged returns
        ' early and the selected fields keep their earlier values.
        If dt.Rows.Count <> 0 Then
            DataGridView1.DataSource = dt
        Else
            DataGridView1.DataSource = Nothing
        End If
    End Sub

    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        ' Every row is rechecked on each cell-formatting event, and rows whose isAvai is 0 get
        ' orange-red text.
        For Each dr As DataGridViewRow In DataGridView1.Rows
            If CInt(dr.Cells("isAvai").Value) = 0 Then
                dr.DefaultCellStyle.ForeColor = Color.OrangeRed
            End If
        Next

        DataGridView1.ColumnHeadersVisible = True

        ' Headers, widths and formats are reapplied on every formatting event and rely on the col*
        ' indexes matching the query's columns.
        DataGridView1.Columns(colName).HeaderText = fn.drarobex.lg("Name", "ชื่อ")
        DataGridView1.Columns(colName).Width = 120
        DataGridView1.Columns(colAmt).HeaderText = fn.drarobex.lg("Price", "ราคา")
        DataGridView1.Columns(colAmt).Width = 90
        DataGridView1.Columns(colAmt).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colAmt).DefaultCellStyle.Format = fn.drarobex.myNumericFormat
        DataGridView1.Columns(colCnt).HeaderText = fn.drarobex.lg("Count", "พักได้-คน")
        DataGridView1.Columns(colCnt).Width = 90
        DataGridView1.Columns(colCnt).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colAir).HeaderText = fn.drarobex.lg("Air cond.", "แอร์")
        DataGridView1.Columns(colAir).Width = 70
        DataGridView1.Columns(colAir).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colHotwater).HeaderText = fn.drarobex.lg("Hot water", "น้ำอุ่น")
        DataGridView1.Columns(colHotwater).Width = 70
        DataGridView1.Columns(colHotwater).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colWifi).HeaderText = fn.drarobex.lg("Wifi", "Wifi")
        DataGridView1.Columns(colWifi).Width = 70
        DataGridView1.Columns(colWifi).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colCarPark).HeaderText = fn.drarobex.lg("Car park", "ที่จอดรถ")
        DataGridView1.Columns(colCarPark).Width = 70
        DataGridView1.Columns(colCarPark).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colWarrantee).HeaderText = fn.drarobex.lg("Warrantee", "เงินประกัน")
        DataGridView1.Columns(colWarrantee).Width = 90
        DataGridView1.Columns(colWarrantee).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colWarrantee).DefaultCellStyle.Format = fn.drarobex.myNumericFormat
        DataGridView1.Columns(colRemark).HeaderText = fn.drarobex.lg("Remark", "หมายเหตุ")
        ' Remark takes whatever width the fixed-width columns leave.
        DataGridView1.Columns(colRemark).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        DataGridView1.Columns(colIsAvai).HeaderText = fn.drarobex.lg("Avai", "พร้อมใช้")
        DataGridView1.Columns(colIsAvai).Width = 70
        DataGridView1.Columns(colIsAvai).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' The id column stays in the grid so SelectionChanged can read it, but it is hidden from
        ' view.
        DataGridView1.Columns(colId).Visible = False

    End Sub

    Private Sub MyBase_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' On a form shown modally, setting DialogResult closes it.
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

    ''' <summary>
    ''' A double-click anywhere on the grid also accepts, using the row last recorded by
    ''' SelectionChanged.
    ''' </summary>
    Private Sub bSelect_Click(sender As Object, e As EventArgs) Handles bSelect.Click, DataGridView1.MouseDoubleClick
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub DataGridView1_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView1.SelectionChanged
        If DataGridView1.RowCount = 0 Then
            Return
        End If
        DataGridView1.Focus()
        ' Both values come from the row of the current cell, not from the clicked cell.
        selectID = DataGridView1.Item(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString()
        selectName = DataGridView1.Item(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString()
    End Sub

End Class
