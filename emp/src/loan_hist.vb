' Shows the history of one loan from c_loan_detail in a grid, ordered by date. The caller must set
' id_loan before the form loads, because the load handler calls refreshList, which builds its
' query from that value. When the language is "th", the load handler first applies Thai resources
' to the form's controls and toolstrip labels. CellFormatting then styles the rows, headers and
' formats by column position. The toolbar buttons export the grid to CSV, or re-query the selected
' event and print a receipt for it.
Imports System.Data.SqlClient
Imports System.Globalization
Imports fn

Public Class loan_hist
    Public id_loan As String = ""
    ''' <summary>
    ''' These positions follow the SELECT order in refreshList (ondate, action, action_by, amt, id),
    ''' so formatting and printing break if that order changes.
    ''' </summary>
    Dim colDate As Integer = 0
    Dim colAct As Integer = 1
    Dim colActBy As Integer = 2
    Dim colAmt As Integer = 3
    Dim colId As Integer = 4
    Private Sub MyBase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Other languages keep the designer text. Only direct children of the form are walked, so
        ' nested controls are not re-localised.
        If drarobex.currentLanguage = "th" Then
            Dim resources As New System.ComponentModel.ComponentResourceManager(Me.GetType())

            For Each ctrl As Control In Me.Controls
                resources.ApplyResources(ctrl, ctrl.Name, New CultureInfo(drarobex.currentLanguage))
            Next ctrl

            For Each menu As ToolStripLabel In ToolStrip1.Items.OfType(Of ToolStripLabel)()
                resources.ApplyResources(menu, menu.Name, New CultureInfo(drarobex.currentLanguage))
            Next menu
        End If

        refreshList()
        Me.KeyPreview = True
    End Sub

    Sub refreshList()
        drarobex.mSql = "SELECT ondate, action, action_by, amt, id"
        drarobex.mSql &= " FROM c_loan_detail"
        ' Quotes are doubled to keep id_loan inside the literal; for example, ab'c becomes
        ' 'ab''c'.
        drarobex.mSql &= " WHERE id=" & "'" & id_loan.Replace("'", "''") & "'"
        drarobex.mSql &= " ORDER BY ondate"

        Dim dt As DataTable
        dt = drarobex.dbSELECT(drarobex.mSql)

        ' Count converts to Boolean, so any nonzero count binds the table; with no rows the grid
        ' is cleared.
        If dt.Rows.Count Then
            DataGridView1.DataSource = dt
        Else
            DataGridView1.DataSource = Nothing
        End If
    End Sub

    Private Sub DataGridView1_CellFormatting(ByVal sender As Object,
    ByVal e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        ' Runs on every formatted cell and recolours all rows each time. Rows whose action
        ' contains the same text tested in tsbPrint_Click turn green.
        For Each row As DataGridViewRow In DataGridView1.Rows
            If CStr(row.Cells("action").Value).Contains("จ่ายเงินกู้") = True Then
                row.DefaultCellStyle.ForeColor = Color.Green
            Else
                row.DefaultCellStyle.ForeColor = Color.Black
            End If
        Next

        DataGridView1.ColumnHeadersVisible = True
        DataGridView1.Columns(colDate).HeaderText = drarobex.lg("Date", "ทำวันที่")
        DataGridView1.Columns(colDate).Width = 110
        DataGridView1.Columns(colDate).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colDate).DefaultCellStyle.Format = "dd MMM yyyy, HH:mm"

        DataGridView1.Columns(colAct).HeaderText = drarobex.lg("Action", "สิ่งที่ทำ")
        DataGridView1.Columns(colAct).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        DataGridView1.Columns(colActBy).HeaderText = drarobex.lg("By", "ทำโดย")
        DataGridView1.Columns(colActBy).Width = 120

        DataGridView1.Columns(colAmt).HeaderText = drarobex.lg("Amount", "จำนวน")
        DataGridView1.Columns(colAmt).Width = 100
        DataGridView1.Columns(colAmt).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(colAmt).DefaultCellStyle.Format = drarobex.myNumericFormat_00

        DataGridView1.Columns(colId).Visible = False
    End Sub


    Private Sub tsbExcel_Click(sender As Object, e As EventArgs) Handles tsbExcel.Click
        Call drarobex.ExportToCSV(DataGridView1, "myData.csv")
    End Sub

    Private Sub tsbPrint_Click(sender As Object, e As EventArgs) Handles tsbPrint.Click
        If DataGridView1.RowCount = 0 Then Exit Sub
        DataGridView1.Focus()
        ' Values come from the row of the current cell, read by column position.
        Dim id As String = DataGridView1(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString
        Dim ondate As Date = CDate(DataGridView1(colDate, DataGridView1.CurrentCell.RowIndex).Value)
        Dim act As String = DataGridView1(colAct, DataGridView1.CurrentCell.RowIndex).Value.ToString
        If act.Contains("จ่ายเงินกู้") Then
            ' Matching the exact timestamp, formatted with mySqlTime, picks one event among the
            ' many rows of this loan.
            Dim dt As DataTable = drarobex.dbSELECT("SELECT * FROM c_loan_detail WHERE action LIKE '%จ่ายเงินกู้%' AND id='" & id.Replace("'", "''") & "' AND ondate='" & Format(ondate, drarobex.mySqlTime) & "'")
            Dim [oR] As New printdoc
            [oR].reportFileName = "loan_paid"
            [oR].dtCnt = 1
            [oR].dt1 = dt
            [oR].ShowDialog()
        End If
        ' This check is independent of the first, so an action containing both texts opens two
        ' dialogs in turn.
        If act.Contains("ชำระคืนเงินกู้") Then
            Dim dt As DataTable = drarobex.dbSELECT("SELECT * FROM c_loan_detail WHERE action LIKE '%ชำระคืนเงินกู้%' AND id='" & id.Replace("'", "''") & "' AND ondate='" & Format(ondate, drarobex.mySqlTime) & "'")
            Dim [oR] As New printdoc
            [oR].reportFileName = "loan_return"
            [oR].dtCnt = 1
            [oR].dt1 = dt
            [oR].ShowDialog()
        End If
    End Sub

End Class
