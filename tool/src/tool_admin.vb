' An admin form that passes the text typed in tCmt to imported helpers: it loads a query's
' DataTable into the grid, saves the text, appends its encoded or decoded form, or exports the
' grid to a CSV file.
Imports fn.drarobex

Public Class tool_admin
    Private Sub tool_admin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
    End Sub
    Private Sub tsbExcel_Click(sender As Object, e As EventArgs) Handles tsbExcel.Click
        ExportToCSV(Me.DataGridView1, "myData.csv")
    End Sub
    Private Sub tsbSubmit_Click(sender As Object, e As EventArgs) Handles tsbSubmit.Click
        Dim dt As DataTable = dbSELECT(Me.tCmt.Text)
        ' Binding a new table replaces whatever the grid showed from the previous query.
        Me.DataGridView1.DataSource = dt
    End Sub
    Private Sub tCmt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tCmt.KeyPress
        Select Case e.KeyChar
            ' Enter runs the query, and e.Handled is set so the multiline box does not add the
            ' newline to the text.
            Case ChrW(Keys.Return)
                e.Handled = True
                ' Enter and the Submit button run the same handler.
                tsbSubmit_Click(sender, e)
        End Select
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        dbSAVE(Me.tCmt.Text)
        MsgBox("เรียบร้อย", MsgBoxStyle.Information, "")
    End Sub

    Private Sub ToolStripLabel1_Click(sender As Object, e As EventArgs) Handles ToolStripLabel1.Click
        Dim l As String = Decode(Me.tCmt.Text)
        ' The result is appended rather than replacing the text, so clicking again works on
        ' "original : result" as a whole.
        Me.tCmt.Text &= " : " & l
    End Sub

    Private Sub ToolStripLabel2_Click(sender As Object, e As EventArgs) Handles ToolStripLabel2.Click
        Dim l As String = Encode(Me.tCmt.Text)
        ' The encoded form goes in brackets after the original, so "abc" becomes "abc [" plus the
        ' result plus "]".
        Me.tCmt.Text &= " [" & l & "]"
    End Sub
End Class
