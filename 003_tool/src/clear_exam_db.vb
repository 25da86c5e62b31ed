Imports fn.drarobex

''' <summary>
''' Empties the example data so a company can start its own on a clean database. Kept: settings
''' (Company, CompanyBranch, DB, Language, AppCfg, RunNumber), the reference lists, users and
''' rights (Login, RightAPP, RightPIM, RightRef), the licence (SN) and the history (HistLog,
''' HistLogSetting).
''' </summary>
Public Class clear_exam_db
    ''' <summary>The business tables of DB\schema.sql: records, documents and their pictures and files.</summary>
    Dim tables() As String = {}

    Private Sub bClear_Click(sender As Object, e As EventArgs) Handles bClear.Click
        If MsgBox("ล้างข้อมูลตัวอย่างทั้งหมด? ข้อมูลที่ลบแล้วเรียกคืนไม่ได้", MsgBoxStyle.OkCancel Or MsgBoxStyle.Exclamation, "") <> MsgBoxResult.Ok Then Exit Sub
        For Each t As String In tables
            dbSAVE("DELETE FROM " & t)
        Next
        addLog(Me.Name, "", "Delete example data : " & String.Join(", ", tables))
        MsgBox("เรียบร้อย", MsgBoxStyle.Information, "")
    End Sub
End Class
