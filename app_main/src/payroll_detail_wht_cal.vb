' Displays how one employee's monthly withholding is worked out from their monthly income,
' personal allowance and tax discount, using eight progressive rate bands. The caller sets id,
' id_emp, name_emp and id_period before showing the form. Load reads the income and the stored
' discount, then runs calculateWHT, which fills every band row and the monthly amount. bInfo edits
' the discount through a dialog and, unless the period is closed, recomputes the amount and writes
' it back. bTest lets a user try another income and compares the band portions with calWHT.
Imports fn.drarobex
Public Class payroll_detail_wht_cal
    Dim sysName As String = "PAYROLL"
    Dim applicationName As String = "Payroll"
    Public id As String = ""
    Public id_emp As String = ""
    Public name_emp As String = ""
    Public id_period As String = ""
    ''' <summary>
    ''' Shown in tAmtWht at load, but calculateWHT replaces that text straight after, so the
    ''' recomputed amount is what the form shows.
    ''' </summary>
    Public amt As Double = 0
    ''' <summary>
    ''' Monthly income. calculateWHT multiplies it by 12, so it must be set before any calculation.
    ''' bTest can overwrite it.
    ''' </summary>
    Dim income As Double = 0

    Private Sub payroll_detail_wht_cal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If currentLanguage = "th" Then
            Dim resource As New System.ComponentModel.ComponentResourceManager(Me.GetType())
            For Each ctl As Control In Me.Controls
                resource.ApplyResources(ctl, ctl.Name, New System.Globalization.CultureInfo(currentLanguage))
            Next
        End If

        ' This must run before calculateWHT below, because that method reads income.
        income = hrIncome(id_emp)
        tIncome.Text = Format(income, myNumericFormat)

        tAmtWht.Text = Format(amt, myNumericFormat)

        Me.Text = Me.Text & " : " & name_emp

        'get tax discount
        Dim dt0 As DataTable = dbSELECT("SELECT amt FROM c_taxdiscount WHERE id_emp='" & id_emp.Replace("'", "''") & "'")
        ' When no discount row exists, tTaxDiscount keeps its designer text, and calculateWHT
        ' parses that text with CDbl.
        If dt0.Rows.Count <> 0 Then
            If Not IsDBNull(dt0.Rows(0)("amt")) Then tTaxDiscount.Text = Format(CDbl(dt0.Rows(0)("amt")), myNumericFormat)
        End If

        'calculate WHT
        calculateWHT()

        ' The photo is read-only and is keyed by the employee id plus "_1".
        CtrlPicture1.AllowChange = False
        CtrlPicture1.picTable = "imageEmp"
        CtrlPicture1.picID = id_emp & "_1"
        CtrlPicture1.viewPic()

        'MyBase key press
        Me.KeyPreview = True

        ' KeyPreview lets the form's KeyDown see Escape and Enter before the focused control does.
        Me.ActiveControl = Label1
    End Sub

    Private Sub bInfo_Click(sender As Object, e As EventArgs) Handles bInfo.Click
        Dim f As New tool.tax_discount
        f.id_emp = id_emp
        f.Text = f.Text & " : " & name_emp
        ' The log entry is written before the closed-period check, so it is recorded even when the
        ' screen and deduction row are left unchanged.
        If f.ShowDialog = DialogResult.OK Then
            addLog(sysName, hrIdEmp(id_emp), "แก้ไขหักค่าลดหย่อนภาษีเป็น [ " & Format(f.amt, myNumericFormat) & " ]")


            If isPeriodClose(id_period) Then
                MsgBox("งวดนี้ได้ปิดไปแล้ว! การแก้ไขที่เกิดขึ้น จะมีผลในงวดถัดไป", MsgBoxStyle.Exclamation, "")
                Exit Sub
            End If

            tTaxDiscount.Text = Format(f.amt, myNumericFormat)

            'calculate WHT
            calculateWHT()

            'update value
            mSql = "UPDATE c_payroll_deduct"
            ' tAmtWht holds formatted text, so CDbl then CStr stores the number without
            ' separators.
            mSql &= " SET   amt='" & Encode(CStr(CDbl(tAmtWht.Text))) & "'"
            mSql &= " WHERE id='" & id.Replace("'", "''") & "'"
            mSql &= " AND id_period='" & id_period.Replace("'", "''") & "'"
            mSql &= " AND name='" & Encode("ภาษีหัก ณ ที่จ่าย") & "'"
            dbSAVE(mSql)
            addMissingWht(id, CDbl(tAmtWht.Text))
        End If
    End Sub

    ''' <summary>
    ''' Clears all eight band rows, then annualises income. The allowance is half the annual income,
    ''' rounded up and capped at 100,000. Net equals annual income minus the allowance and the
    ''' discount. Each band takes up to its width from amtCal and is taxed at its rate, rounded up.
    ''' Example: income 30,000 gives annual 360,000 and an allowance capped at 100,000. With a
    ''' discount of 0, net is 260,000. Band 1 takes 150,000 at 0%, band 2 takes 110,000 at 5%, which
    ''' is 5,500. Monthly tax is ceiling(5,500/12) = 459.
    ''' </summary>
    Public Sub calculateWHT()

        '0%
        cb1.Checked = False
        t1.Text = "0"
        t1t.Text = "0"

        '5%
        cb2.Checked = False
        t2.Text = "0"
        t2t.Text = "0"

        '10%
        cb3.Checked = False
        t3.Text = "0"
        t3t.Text = "0"

        '15%
        cb4.Checked = False
        t4.Text = "0"
        t4t.Text = "0"

        '20%
        cb5.Checked = False
        t5.Text = "0"
        t5t.Text = "0"

        '25%
        cb6.Checked = False
        t6.Text = "0"
        t6t.Text = "0"

        '30%
        cb7.Checked = False
        t7.Text = "0"
        t7t.Text = "0"

        '35%
        cb8.Checked = False
        t8.Text = "0"
        t8t.Text = "0"

        'Annual income
        tIncomeAnnual.Text = Format(income * 12, myNumericFormat)

        'น้อยกว่า 100,000
        Dim amtUsePerson As Double = Math.Ceiling(CDbl(tIncomeAnnual.Text) / 2) 'หารสอง
        If amtUsePerson < 100000 Then
            tUsePerson.Text = Format(amtUsePerson, myNumericFormat)
        Else
            tUsePerson.Text = "100,000"
        End If


        'Amt net
        tAmtNet.Text = Format(CDbl(tIncomeAnnual.Text) - CDbl(tUsePerson.Text) - CDbl(tTaxDiscount.Text), myNumericFormat)

        'amt use
        Dim amtNet As Double = tAmtNet.Text
        Dim amtCal As Double = amtNet

        '1
        If amtNet > 1 Then
            cb1.Checked = True
            ' A remainder smaller than the band width all falls into this band. The higher
            ' thresholds then keep the later bands from running.
            If amtCal - 150000 < 0 Then
                t1.Text = Format(amtCal, myNumericFormat)
            Else
                t1.Text = "150,000"
                amtCal -= 150000

            End If
            t1t.Text = "0"
        End If

        '2
        If amtNet > 150000 Then
            cb2.Checked = True
            If amtCal - 150000 < 0 Then
                t2.Text = Format(amtCal, myNumericFormat)
            Else
                t2.Text = "150,000"
                amtCal -= 150000
            End If
            t2t.Text = Math.Ceiling(0.05 * CDbl(t2.Text))
        End If

        '3
        If amtNet > 300000 Then
            cb3.Checked = True
            If amtCal - 200000 < 0 Then
                t3.Text = Format(amtCal, myNumericFormat)
            Else
                t3.Text = "200,000"
                amtCal -= 200000
            End If
            t3t.Text = Format(Math.Ceiling(0.1 * CDbl(t3.Text)), myNumericFormat)
        End If

        '4
        If amtNet > 500000 Then
            cb4.Checked = True
            If amtCal - 250000 < 0 Then
                t4.Text = Format(amtCal, myNumericFormat)
            Else
                t4.Text = "250,000"
                amtCal -= 250000
            End If
            t4t.Text = Format(Math.Ceiling(0.15 * CDbl(t4.Text)), myNumericFormat)
        End If

        '5
        If amtNet > 750000 Then
            cb5.Checked = True
            If amtCal - 250000 < 0 Then
                t5.Text = Format(amtCal, myNumericFormat)
            Else
                t5.Text = "250,000"
                amtCal -= 250000
            End If
            t5t.Text = Format(Math.Ceiling(0.2 * CDbl(t5.Text)), myNumericFormat)
        End If

        '6
        If amtNet > 1000000 Then
            cb6.Checked = True
            If amtCal - 1000000 < 0 Then
                t6.Text = Format(amtCal, myNumericFormat)
            Else
                t6.Text = "1,000,000"
                amtCal -= 1000000
            End If
            t6t.Text = Format(Math.Ceiling(0.25 * CDbl(t6.Text)), myNumericFormat)
        End If

        '7
        If amtNet > 2000000 Then
            cb7.Checked = True
            If amtCal - 3000000 < 0 Then
                t7.Text = Format(amtCal, myNumericFormat)
            Else
                t7.Text = "3,000,000"
                amtCal -= 3000000
            End If
            t7t.Text = Format(Math.Ceiling(0.3 * CDbl(t7.Text)), myNumericFormat)
        End If

        '8
        If amtNet > 5000000 Then
            cb8.Checked = True
            ' The top band has no width limit and takes everything left.
            t8.Text = Format(amtCal, myNumericFormat)
            t8t.Text = Format(Math.Ceiling(0.35 * CDbl(t8.Text)), myNumericFormat)
        End If

        'annual wht
        Dim amtWhtAnnual As Double = 0
        ' Sums the tax column of the bands, not the taxable portions.
        amtWhtAnnual += CDbl(t1t.Text)
        amtWhtAnnual += CDbl(t2t.Text)
        amtWhtAnnual += CDbl(t3t.Text)
        amtWhtAnnual += CDbl(t4t.Text)
        amtWhtAnnual += CDbl(t5t.Text)
        amtWhtAnnual += CDbl(t6t.Text)
        amtWhtAnnual += CDbl(t7t.Text)
        amtWhtAnnual += CDbl(t8t.Text)
        tAmtWhtAnnual.Text = Format(amtWhtAnnual, myNumericFormat)

        'amt wht
        tAmtWht.Text = Format(Math.Ceiling(amtWhtAnnual / 12), myNumericFormat)
    End Sub

    ''' <summary>
    ''' Replaces the income field itself, so a later bInfo save recomputes from this test income.
    ''' </summary>
    Private Sub bTest_Click(sender As Object, e As EventArgs) Handles bTest.Click
        If Not IsNumeric(tTest.Text) Then Exit Sub
        income = CDbl(tTest.Text)
        tIncome.Text = Format(income, myNumericFormat)

        'calculate WHT
        calculateWHT()

        'total of brackets
        Dim amtWhtMonthly As Double = 0
        ' Adds up the taxable portions, whose total matches the net amount. The button then shows
        ' this total beside calWHT's result.
        amtWhtMonthly += CDbl(t1.Text)
        amtWhtMonthly += CDbl(t2.Text)
        amtWhtMonthly += CDbl(t3.Text)
        amtWhtMonthly += CDbl(t4.Text)
        amtWhtMonthly += CDbl(t5.Text)
        amtWhtMonthly += CDbl(t6.Text)
        amtWhtMonthly += CDbl(t7.Text)
        amtWhtMonthly += CDbl(t8.Text)

        Dim amtWht As Double = calWHT(income, CDbl(tTaxDiscount.Text))
        bTest.Text = Format(amtWhtMonthly, myNumericFormat) & " / " & Format(amtWht, myNumericFormat)
    End Sub


    ''' <summary>
    ''' Escape closes the form with Cancel, and Enter acts like clicking bInfo.
    ''' </summary>
    Private Sub MyBase_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then DialogResult = DialogResult.Cancel
        If e.KeyCode = Keys.Enter Then bInfo_Click(sender, e)

    End Sub
End Class
