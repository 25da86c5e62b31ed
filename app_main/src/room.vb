' Lists rooms from vc_room in DataGridView1 and runs the add, edit, delete, log and export actions
' on the selected row. refreshList is the one path that reloads the grid, and the add, edit and
' delete handlers call it after their dialog or change so the grid shows the current database
' state. The col* fields hold column positions, so they must follow the SELECT order in
' refreshList. Delete checks c_room_pay first and keeps any room that has payment history.
Imports fn
Imports fn.drarobex

Public Class room

    Dim sysName As String = "DORM"
    Dim applicationName As String = "Dorm"
    ''' <summary>
    ''' Appended after "WHERE 1=1" in refreshList, so it must begin with a space and be valid SQL
    ''' continuation text; the default only sorts.
    ''' </summary>
    Dim whereText As String = " ORDER BY name"

    ''' <summary>
    ''' Grid column indexes that follow the SELECT column order in refreshList, e.g. colId = 9 is
    ''' the tenth selected column, id. Reorder both together.
    ''' </summary>
    Dim colName As Integer = 0
    Dim colAmt As Integer = 1
    Dim colCnt As Integer = 2
    Dim colAir As Integer = 3
    Dim colHotwater As Integer = 4
    Dim colInternet As Integer = 5
    Dim colCarpark As Integer = 6
    Dim colGuest As Integer = 7
    Dim colRemark As Integer = 8
    Dim colId As Integer = 9
    Dim colIsAvai As Integer = 10

    Private Sub room_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Thai resources are applied only for "th"; any other language keeps the designer
        ' defaults.
        If currentLanguage = "th" Then
            ' ชื่อปุ่มที่ Label
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(Me.GetType)
            ' Only direct children of the form are visited, so controls nested in containers are
            ' not reached by this loop.
            For Each c As Control In Me.Controls
                resources.ApplyResources(c, c.Name, New System.Globalization.CultureInfo(currentLanguage))
            Next c
        End If

        refreshList(whereText)

        ' Lets the form receive Escape in MyBase_KeyDown even while the grid has focus.
        Me.KeyPreview = True
    End Sub

    Public Sub refreshList(ByVal whereText As String)
        ' "WHERE 1=1" lets the caller's text start with either " AND ..." or " ORDER BY ..."
        ' without building the clause conditionally.
        Dim sql As String = "SELECT name, amt, cnt, air, hotwater, wifi, carpark, name_guest, remark, id, isAvai FROM vc_room WHERE 1=1 " & whereText
        Dim dt As DataTable = drarobex.dbSELECT(sql)
        ' An empty result clears the data source, so the grid has no rows and the handlers below
        ' return early on RowCount = 0.
        If dt.Rows.Count <> 0 Then
            DataGridView1.DataSource = dt
        Else
            DataGridView1.DataSource = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Fires for each cell being formatted, and each time recolors every row and resets every
    ''' header, so the work grows with rows times formatted cells.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting

        ' เปลี่ยนสีแถวตามผู้เข้าพักและ isAvai
        For Each row As DataGridViewRow In DataGridView1.Rows
            ' No guest means green text; an occupied room gets black text.
            If IsDBNull(row.Cells("name_guest").Value) Then
                row.DefaultCellStyle.ForeColor = Color.Green
            Else
                row.DefaultCellStyle.ForeColor = Color.Black
            End If
            ' isAvai = 0 paints the row red; any other value paints it white.
            If 0 = CInt(row.Cells("isAvai").Value) Then
                row.DefaultCellStyle.BackColor = Color.Red
            Else
                row.DefaultCellStyle.BackColor = Color.White
            End If
        Next

        DataGridView1.ColumnHeadersVisible = True
        DataGridView1.Columns(colName).HeaderText = drarobex.lg("Name", "ชื่อห้อง")
        DataGridView1.Columns(colName).Width = 120

        DataGridView1.Columns(colAmt).HeaderText = drarobex.lg("Price", "ราคา")
        DataGridView1.Columns(colAmt).Width = 80
        DataGridView1.Columns(colAmt).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' Price and person count share the same numeric format.
        DataGridView1.Columns(colAmt).DefaultCellStyle.Format = drarobex.myNumericFormat

        DataGridView1.Columns(colCnt).HeaderText = drarobex.lg("Person", "จำนวนคน")
        DataGridView1.Columns(colCnt).Width = 80
        DataGridView1.Columns(colCnt).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colCnt).DefaultCellStyle.Format = drarobex.myNumericFormat

        DataGridView1.Columns(colAir).HeaderText = drarobex.lg("Air Cond.", "แอร์")
        DataGridView1.Columns(colAir).Width = 80
        DataGridView1.Columns(colAir).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns(colHotwater).HeaderText = drarobex.lg("Hot water", "น้ำอุ่น")
        DataGridView1.Columns(colHotwater).Width = 80
        DataGridView1.Columns(colHotwater).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns(colInternet).HeaderText = drarobex.lg("Internet", "Wifi")
        DataGridView1.Columns(colInternet).Width = 80
        DataGridView1.Columns(colInternet).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns(colCarpark).HeaderText = drarobex.lg("Car park", "ที่จอดรถ")
        DataGridView1.Columns(colCarpark).Width = 80
        DataGridView1.Columns(colCarpark).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns(colGuest).HeaderText = drarobex.lg("Guest", "ผู้เข้าพัก")
        DataGridView1.Columns(colGuest).Width = 150

        DataGridView1.Columns(colRemark).HeaderText = drarobex.lg("Remark", "หมายเหตุ")
        DataGridView1.Columns(colRemark).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        ' id and isAvai stay in the grid, hidden, because the handlers read id and the coloring
        ' reads isAvai.
        DataGridView1.Columns(colId).Visible = False
        DataGridView1.Columns(colIsAvai).Visible = False

    End Sub

    Private Sub tbLOG_Click(sender As Object, e As EventArgs) Handles tbLOG.Click
        ' With no rows CurrentCell is Nothing, so the guard comes before any row read.
        If DataGridView1.RowCount = 0 Then Return
        DataGridView1.Focus()

        Dim val As String = DataGridView1(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString

        Dim newForm As Form = New tool.log
        ' The log form is scoped by application name, room id and module name.
        CType(newForm, tool.log).targetName = applicationName
        CType(newForm, tool.log).targetID = val
        CType(newForm, tool.log).targetModule = sysName
        newForm.StartPosition = FormStartPosition.CenterScreen
        newForm.ShowDialog()
        ' A form shown with ShowDialog is hidden, not disposed, on close, so it is released here.
        newForm.Dispose()

    End Sub

    Private Sub tsbExcel_Click(sender As Object, e As EventArgs) Handles tsbExcel.Click
        drarobex.ExportToCSV(DataGridView1, "myData.csv")
    End Sub

    Private Sub tsbADD_Click(sender As Object, e As EventArgs) Handles tsbADD.Click
        Dim newForm As Form = New room_detail
        newForm.StartPosition = FormStartPosition.CenterScreen
        CType(newForm, room_detail).actionMode = "ADD"
        newForm.ShowDialog()
        ' Reloads after the dialog whatever its result, so a new room appears at once.
        refreshList(whereText)
    End Sub

    ''' <summary>
    ''' Also bound to double-click, which opens the current row even if the click lands on a header.
    ''' </summary>
    Private Sub tsbView_Click(sender As Object, e As EventArgs) Handles tsbView.Click, DataGridView1.MouseDoubleClick
        If DataGridView1.RowCount = 0 Then Return

        DataGridView1.Focus()

        Dim id As String = DataGridView1(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString

        Dim newForm As Form = New room_detail
        CType(newForm, room_detail).actionMode = "EDIT"
        CType(newForm, room_detail).id = id
        newForm.StartPosition = FormStartPosition.CenterScreen
        newForm.ShowDialog()

        refreshList(whereText)

    End Sub

    Private Sub tsbDelete_Click(sender As Object, e As EventArgs) Handles tsbDelete.Click
        If DataGridView1.RowCount = 0 Then Return

        DataGridView1.Focus()

        Dim id As String = DataGridView1(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim name As String = DataGridView1(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString
        ' Doubling single quotes keeps the id inside the quoted SQL literals below.
        Dim safeId As String = id.Replace("'", "''")

        ' Any payment row for the room blocks deletion.
        Dim dt As DataTable = dbSELECT("SELECT id_room FROM c_room_pay WHERE id_room='" & safeId & "'")
        If dt.Rows.Count <> 0 Then
            MsgBox("ลบไม่ได้! เพราะได้มีประวัติชำระเงินในการเข้าพักไปแล้ว ทั้งนี้เพื่อป้องกันข้อมูลขาดการเชื่อมโยง", vbInformation, "")
            Return
        End If

        If MsgBox("ลบกะทำงาน [ " & name & " ] ? ", vbOKCancel, "") = vbOK Then

            ' The room row is removed first, then asset rows stored under the same id, then a log
            ' entry is written.
            drarobex.dbSAVE("DELETE FROM c_room WHERE id='" & safeId & "'")
            drarobex.dbSAVE("DELETE FROM c_room_asset WHERE id='" & safeId & "'")
            drarobex.addLog(sysName, id, "ลบห้องพัก [ " & name & " ] (delete)")
            MsgBox(drarobex.lg("Done", "เรียบร้อย"), vbInformation, "")
            refreshList(whereText)

        End If

    End Sub

    Private Sub MyBase_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Setting DialogResult closes the form when it is shown modally.
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

End Class
