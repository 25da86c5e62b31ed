''' <summary>
''' Dialog for viewing and editing one employee's late-deduction amount for a period, stored in
''' amt_late of table c_ta. The caller sets id_period and id_emp before showing it. Load reads the
''' current amount into tTot. Save validates, confirms, updates that row, writes a log entry and
''' closes with OK.
''' </summary>
Public Class ta_detail_late
    ''' <summary>
    ''' Load runs its query with these fields, so they must be assigned before the form is shown.
    ''' </summary>
    Public id_period As String = ""
    Public name_period As String = ""
    Public id_emp As String = ""

    Dim sysName As String = "PAYROLL"
    Dim applicationName As String = "Payroll"

    Dim colDate As Integer = 0
    Dim colRemark As Integer = 1
    Dim colAmt As Integer = 2

    Private Sub MyBase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Not fn.drarobex.currentLanguage = "en" Then
            Dim resources As New System.ComponentModel.ComponentResourceManager(Me.GetType)
            For Each c As Control In Me.Controls
                resources.ApplyResources(c, c.Name, New System.Globalization.CultureInfo(fn.drarobex.currentLanguage))
            Next
        End If

        Dim dt As DataTable
        ' Quotes are doubled so each value stays inside its SQL literal, e.g. O'Neil becomes
        ' O''Neil.
        dt = fn.drarobex.dbSELECT("SELECT amt_late FROM c_ta WHERE id_period='" & Replace(id_period, "'", "''") & "' AND id_emp='" & Replace(id_emp, "'", "''") & "'")
        ' With no matching row, or a NULL amount, tTot keeps whatever text it already had.
        If dt.Rows.Count = 0 Then

        Else
            If Not IsDBNull(dt.Rows(0)("amt_late")) Then
                tTot.Text = Format(CDbl(dt.Rows(0)("amt_late")), fn.drarobex.myNumericFormat)
            End If
        End If

        KeyPreview = True
        ActiveControl = Label1
    End Sub

    Private Sub bSave_Click(sender As Object, e As EventArgs) Handles bSave.Click
        ' Checked before the confirmation so CDbl below never receives empty or non-numeric text.
        If tTot.Text = "" OrElse Not IsNumeric(tTot.Text) Then
            MsgBox("ต้องใส่ตัวเลข!", vbExclamation, "")
            Exit Sub
        End If

        ' Answering No leaves the dialog open and the row unchanged.
        If MsgBox(fn.drarobex.lg("Save?", "บันทึกข้อมูล?"), MsgBoxStyle.YesNo, "") = MsgBoxResult.Yes Then
        Else
            Exit Sub
        End If

        fn.drarobex.mSql = " UPDATE c_ta"
        fn.drarobex.mSql = fn.drarobex.mSql & " SET amt_late = " & CDbl(tTot.Text)
        fn.drarobex.mSql = fn.drarobex.mSql & " WHERE id_period='" & Replace(id_period, "'", "''") & "'"
        fn.drarobex.mSql = fn.drarobex.mSql & " AND id_emp='" & Replace(id_emp, "'", "''") & "'"
        fn.drarobex.dbSAVE(fn.drarobex.mSql)

        fn.drarobex.addLog(sysName, "", "แก้ไขยอดหักมาสาย-ออกก่อน")
        MsgBox(fn.drarobex.lg("Done", "เรียบร้อย"), vbInformation, "")
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub MyBase_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            DialogResult = Windows.Forms.DialogResult.Cancel
        End If

    End Sub

    Private Sub tTot_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tTot.KeyPress
        ' Keystroke filtering is delegated to the shared numeric-input helper.
        fn.drarobex.inputNumericOnly(sender, e)
    End Sub
End Class
