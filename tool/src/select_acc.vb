' A modal picker that lists accounts from vc_acc in a grid and hands the chosen row back to its
' caller through selectedID and selectedName, closing with DialogResult OK. A caller may set
' selectedType before showing the form to limit the list to one type name. Add and edit open
' select_acc_edit modally and reload the list when it closes. Deletion is refused while
' c_receivable still refers to the account.
Imports fn

Public NotInheritable Class select_acc
    Private sysName As String = "ACCOUNT_CHART"
    Private applicationName As String = "Account Chart"

    ''' <summary>
    ''' Grid column positions, matching the column order of the SELECT in refreshList; reordering
    ''' that query means updating these.
    ''' </summary>
    Dim colID As Integer = 0
    Dim colName As Integer = 1
    Dim colType As Integer = 2
    Dim colTypeName As Integer = 3
    ''' <summary>
    ''' The caller reads these after an OK result; selectedType is read only as a filter and is
    ''' never set by choosing a row.
    ''' </summary>
    Public selectedID As String = ""
    Public selectedName As String = ""
    Public selectedType As String = ""

    Private Sub select_acc_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If currentLanguage = "th" Then
            Dim resources As New System.ComponentModel.ComponentResourceManager(Me.GetType)
            For Each ctrl As Control In Me.Controls
                resources.ApplyResources(ctrl, ctrl.Name, New System.Globalization.CultureInfo(currentLanguage))
            Next
        End If

        refreshList()
    End Sub

    Sub refreshList()
        mSql = "SELECT id, name, types, types_name"
        mSql &= " FROM vc_acc"

        ' LIKE gets no wildcards added, so it matches the exact text unless the caller includes %
        ' or _; single quotes are doubled, so O'Neil becomes O''Neil.
        If selectedType <> "" Then
            mSql &= " WHERE types_name LIKE '" & Replace(selectedType, "'", "''") & "'"
        End If
        mSql &= " ORDER BY id"
        Dim dt As DataTable = dbSELECT(mSql)
        ' An empty result clears the grid, so RowCount is 0 and the submit, edit and remove
        ' handlers exit at once.
        If dt.Rows.Count <> 0 Then
            DataGridView1.DataSource = dt
        Else
            DataGridView1.DataSource = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Both the button and a double-click on the grid return the row of the current cell.
    ''' </summary>
    Private Sub bSubmit_Click(sender As Object, e As EventArgs) Handles bSubmit.Click, DataGridView1.MouseDoubleClick
        If DataGridView1.RowCount = 0 Then Exit Sub

        DataGridView1.Focus()
        selectedID = DataGridView1.Item(colID, DataGridView1.CurrentCell.RowIndex).Value.ToString
        selectedName = DataGridView1.Item(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString

        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Runs on every cell format event and sets up columns by position, so it relies on the data
    ''' source having all four query columns.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        DataGridView1.Columns.Item(colID).HeaderText = lg("ID", "เลขบัญชี")
        DataGridView1.Columns.Item(colID).Width = 80
        DataGridView1.Columns.Item(colID).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns.Item(colName).HeaderText = lg("Name", "ชื่อบัญชี")
        DataGridView1.Columns.Item(colName).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        DataGridView1.Columns.Item(colType).Visible = False
        DataGridView1.Columns.Item(colTypeName).HeaderText = lg("Type", "ประเภท")
        DataGridView1.Columns.Item(colTypeName).Width = 80
    End Sub

    Private Sub bAdd_Click(sender As Object, e As EventArgs) Handles bAdd.Click
        If MsgBox("Add new account?", MsgBoxStyle.OkCancel, "") <> MsgBoxResult.Ok Then Exit Sub

        Dim pos As New select_acc_edit
        pos.actionMode = "ADD"
        pos.ShowDialog()

        refreshList()
    End Sub

    Private Sub bRemove_Click(sender As Object, e As EventArgs) Handles bRemove.Click
        If DataGridView1.RowCount = 0 Then Exit Sub

        DataGridView1.Focus()
        Dim ID As String = DataGridView1.Item(colID, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim Name As String = DataGridView1.Item(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString

        ' Deletion stops at the first receivable row that uses this account, and that row's id is
        ' shown.
        Dim dt As DataTable = dbSELECT("SELECT id FROM c_receivable WHERE id_acc='" & Replace(ID, "'", "''") & "'")
        If dt.Rows.Count <> 0 Then
            MsgBox("Can't delete! It still used by transaction [ " & dt.Rows(0)("id").ToString & " ]")
            Exit Sub
        End If
        If MsgBox("Delete account [ " & Name & " ]?", MsgBoxStyle.OkCancel, "") <> MsgBoxResult.Ok Then Exit Sub

        mSql = "DELETE FROM c_acc"
        mSql &= " WHERE id='" & Replace(ID, "'", "''") & "'"
        dbSAVE(mSql)
        addLog(sysName, "", "Delete account [ " & ID & " : " & Name & " ]")

        refreshList()
    End Sub

    Private Sub bEdit_Click(sender As Object, e As EventArgs) Handles bEdit.Click
        If DataGridView1.RowCount = 0 Then Exit Sub

        DataGridView1.Focus()
        Dim ID As String = DataGridView1.Item(colID, DataGridView1.CurrentCell.RowIndex).Value.ToString
        ' The type comes from the hidden types column, so edit still has it though it is not
        ' displayed.
        Dim gType As String = DataGridView1.Item(colType, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim pos As New select_acc_edit
        pos.actionMode = "EDIT"
        pos.id = ID
        pos.types = gType

        pos.ShowDialog()

        ' Reloads whatever way the edit dialog was closed.
        refreshList()
    End Sub
End Class
