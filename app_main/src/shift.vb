''' <summary>
''' Lists work shifts from c_shift in a grid and manages them through toolbar buttons. Add, view and
''' double-click open the shift_detail dialog, and the list is reloaded once the dialog closes.
''' Delete removes a shift only when no employee in HrEmp still references it. Other buttons export
''' every shift's detail rows to CSV or open the change log for the selected shift. The three
''' column-index fields must match the column order of the SELECT in refreshList.
''' </summary>
Public Class shift
    Dim sysName As String = "SHIFT"
    Dim applicationName As String = "Work Shift"
    ''' <summary>
    ''' Appended right after "WHERE 1=1", so it must start with a space and hold either an ORDER BY
    ''' or an AND clause.
    ''' </summary>
    Dim whereText As String = " ORDER BY name"
    ''' <summary>
    ''' The grid columns follow the SELECT order (name, remark, id), so these indexes must change
    ''' whenever that order changes.
    ''' </summary>
    Dim colName As Integer = 0

    Dim colRemark As Integer = 1

    Dim colId As Integer = 2
    Private Sub shift_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If fn.drarobex.currentLanguage = "th" Then
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(Me.GetType())
            ' Only controls placed directly on the form are visited; controls inside containers
            ' get no translated resources here.
            For Each ctl As Control In Me.Controls
                resources.ApplyResources(ctl, ctl.Name, New System.Globalization.CultureInfo(fn.drarobex.currentLanguage))
            Next
        End If
        refreshList(whereText)
        ' Lets the form see Escape in KeyDown even when a child control has focus.
        Me.KeyPreview = True
    End Sub

    Public Sub refreshList(whereText As String)
        Dim dt As DataTable = fn.drarobex.dbSELECT("SELECT name, remark, id FROM c_shift WHERE 1=1 " & whereText)
        ' An empty result unbinds the grid so RowCount is 0, which every row handler checks before
        ' it reads CurrentCell.
        If dt.Rows.Count <> 0 Then
            DataGridView1.DataSource = dt
        Else
            DataGridView1.DataSource = Nothing
        End If
    End Sub

    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        ' Columns exist only after binding, so layout is set here; it runs for every cell
        ' formatted and simply reapplies the same values.
        DataGridView1.ColumnHeadersVisible = True
        DataGridView1.Columns(colName).HeaderText = fn.drarobex.lg("Name", "ชื่อ")
        DataGridView1.Columns(colName).Width = 120
        DataGridView1.Columns(colRemark).HeaderText = fn.drarobex.lg("Remark", "หมายเหตุ")
        DataGridView1.Columns(colRemark).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        DataGridView1.Columns(colId).Visible = False
    End Sub

    Private Sub tbLOG_Click(sender As Object, e As EventArgs) Handles tbLOG.Click
        '=============================================== Check Empty
        If DataGridView1.RowCount = 0 Then
            Exit Sub
        End If
        DataGridView1.Focus()
        ' The hidden id column of the current row is the key the log viewer uses.
        Dim targetId As String = DataGridView1(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString()
        Dim sh As New tool.log
        sh.targetName = applicationName
        sh.targetID = targetId
        sh.targetModule = sysName
        sh.StartPosition = FormStartPosition.CenterScreen
        sh.ShowDialog()
        sh.Dispose()
    End Sub

    Private Sub tsbExcel_Click(sender As Object, e As EventArgs) Handles tsbExcel.Click
        Dim dt As DataTable = fn.drarobex.dbSELECT("SELECT * FROM vc_shift_detail ORDER BY id, timeFrom")
        ' A grid is bound to the view only so ExportToCSV can read its columns; the file name is
        ' always myData.csv.
        Dim dgv As New DataGridView
        Me.Controls.Add(dgv)
        dgv.Visible = False
        dgv.DataSource = dt
        fn.drarobex.ExportToCSV(dgv, "myData.csv")
        dgv.Dispose()
    End Sub

    Private Sub tsbADD_Click(sender As Object, e As EventArgs) Handles tsbADD.Click
        Dim sh As New shift_detail
        sh.actionMode = "ADD"
        sh.ShowDialog()
        ' The list reloads whatever the dialog returns.
        refreshList(whereText)
    End Sub

    Private Sub tsbView_Click(sender As Object, e As EventArgs) Handles tsbView.Click, DataGridView1.MouseDoubleClick
        '=============================================== Check Empty
        If DataGridView1.RowCount = 0 Then
            Exit Sub
        End If
        DataGridView1.Focus()
        Dim id As String = DataGridView1(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString()
        Dim br As New shift_detail
        br.actionMode = "EDIT"
        br.id = id
        br.ShowDialog()
        refreshList(whereText)

    End Sub

    Private Sub tsbDelete_Click(sender As Object, e As EventArgs) Handles tsbDelete.Click
        '=============================================== Check Empty
        If DataGridView1.RowCount = 0 Then
            Exit Sub
        End If
        '=============================================== Get Data
        DataGridView1.Focus()
        Dim id As String = DataGridView1(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString()
        Dim name As String = DataGridView1(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString()
        '=======================================================================================================================================
        ''check data
        Dim dtC As DataTable = fn.drarobex.dbSELECT("SELECT WorkShift, FirstName, LastName FROM HrEmp WHERE WorkShift='" & id.Replace("'", "''") & "'")
        If dtC.Rows.Count <> 0 Then
            ' Only the first referencing employee is named; names are stored encoded and pass
            ' through Decode.
            Dim fullName As String = fn.drarobex.Decode(CStr(dtC.Rows(0)("FirstName"))) & " " & fn.drarobex.Decode(CStr(dtC.Rows(0)("LastName")))
            MsgBox("ลบไม่ได้! เพราะพนักงาน [ " & fullName & " ] อ้างอิงกะนี้อยู่", vbInformation, "")
            Exit Sub
        End If
        '=======================================================================================================================================
        If MsgBox("ลบกะทำงาน [ " & name & " ] ? ", vbOKCancel, "") = vbOK Then
            ' Header and detail rows share the same id, so both tables are cleared before the log
            ' entry is written.
            fn.drarobex.dbSAVE("DELETE FROM c_shift WHERE id='" & id.Replace("'", "''") & "'")
            fn.drarobex.dbSAVE("DELETE FROM c_shift_detail WHERE id='" & id.Replace("'", "''") & "'")
            fn.drarobex.addLog(sysName, id, "ลบกะทำงาน [ " & name & " ] (delete)")
            MsgBox(fn.drarobex.lg("Done", "เรียบร้อย"), vbInformation, "")
            refreshList(whereText)
        End If
    End Sub

    Private Sub MyBase_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If (e.KeyCode = Keys.Escape) Then
            ' On a modal form, setting DialogResult closes it.
            DialogResult = DialogResult.Cancel
        End If
    End Sub

End Class
