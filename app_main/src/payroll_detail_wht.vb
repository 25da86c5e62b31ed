' Shows an employee's withholding-tax figures for one payroll period, which the caller passes in
' through the public fields before showing the form. On load it picks an income bracket, formats
' the figures and shows the employee's picture. A calculator dialog can be opened with a button or
' the Enter key. If the calculator returns a different amount and the period is still open, the
' new amount is written back to the period's withholding deduction row.
Imports fn

Public Class payroll_detail_wht
    Public id As String = ""
    Public id_period As String = ""
    Public id_emp As String = ""
    Public income As Double = 0
    Public amt As Double = 0
    Private Sub payroll_detail_wht_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Resources are applied per control only for Thai, so every other language keeps the
        ' designer text.
        If drarobex.currentLanguage = "th" Then
            Dim res As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(Me.GetType)
            For Each c As Control In Me.Controls
                res.ApplyResources(c, c.Name, New Globalization.CultureInfo(drarobex.currentLanguage))
            Next : End If

        ' The three checks split income into brackets at 10000 and 26583.33; for example, 26583.33
        ' selects rdC and 9999 selects rdA.
        If (income < 10000) Then
            rdA.Checked = True
        End If
        If (income >= 10000 And income < 26583.33) Then
            rdB.Checked = True
        End If
        If (income >= 26583.33) Then
            rdC.Checked = True
        End If
        tIncome.Text = Format(income, drarobex.myNumericFormat)
        tAmt.Text = Format(amt, drarobex.myNumericFormat)
        ' Below 10000 the box shows 0 and the calculator is hidden, but the amt field keeps the
        ' value it was given.
        If income < 10000 Then
            tAmt.Text = "0"
            bInfo2.Visible = False
        End If

        CtrlPicture1.AllowChange = False
        CtrlPicture1.picTable = "imageEmp"
        CtrlPicture1.picID = id_emp & "_1"
        CtrlPicture1.viewPic()

        ' KeyPreview lets the form's KeyDown handler see Escape and Enter before the focused
        ' control does.
        Me.KeyPreview = True
        Me.ActiveControl = Label1
    End Sub
    Private Sub bFilter_Click(sender As Object, e As EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    Private Sub bInfo_Click(sender As Object, e As EventArgs) Handles bInfo1.Click
        Dim _frm As New payroll_detail_social_help
        _frm.ShowDialog()
    End Sub
    Private Sub bInfo2_Click(sender As Object, e As EventArgs) Handles bInfo2.Click
        ' The displayed amount is read before the dialog opens, so the update runs only when the
        ' calculator's value differs from it.
        Dim old As Double = CDbl(tAmt.Text)
        Dim _frm As New payroll_detail_wht_cal
        _frm.id = id
        _frm.id_period = id_period
        _frm.id_emp = id_emp
        _frm.amt = amt
        _frm.name_emp = tName.Text
        _frm.ShowDialog()
        If old = CDbl(_frm.tAmtWht.Text) Then
        Else
            ' For a closed period it exits before the box is changed, so the screen keeps the old
            ' amount.
            If drarobex.isPeriodClose(id_period) = True Then Exit Sub
            tAmt.Text = Format(CDbl(_frm.tAmtWht.Text), drarobex.myNumericFormat)

            'update
            drarobex.mSql = "UPDATE c_payroll_deduct"
            drarobex.mSql = drarobex.mSql & " SET " & "amt='" & drarobex.Encode(CStr(CDbl(tAmt.Text))) & "'"
            drarobex.mSql = drarobex.mSql & " WHERE id='" & Replace(id, "'", "''") & "'"
            drarobex.mSql = drarobex.mSql & " AND id_period='" & Replace(id_period, "'", "''") & "'"
            ' The row is matched on the deduction's name as well as on id and period.
            drarobex.mSql = drarobex.mSql & " AND name='" & drarobex.Encode("ภาษีหัก ณ ที่จ่าย") & "'"
            drarobex.dbSAVE(drarobex.mSql)
            ' Keeps amt in step with the saved value, so the next calculator run starts from it.
            amt = CDbl(tAmt.Text)
        End If
    End Sub
    Private Sub MyBase_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.DialogResult = Windows.Forms.DialogResult.Cancel
        If e.KeyCode = Keys.Enter AndAlso bInfo2.Visible Then bInfo2_Click(sender, e)
    End Sub
End Class
