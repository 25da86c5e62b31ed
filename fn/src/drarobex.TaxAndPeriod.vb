Imports System.Security.Cryptography
Imports System.IO
Imports System.Data
Imports MySql.Data.MySqlClient
Imports System.Data.SQLite

Partial Public Class drarobex

    ''' <summary>
    ''' Date format string passed to Format in periodCntHoliday. Nothing in this code assigns it, so
    ''' it must be set before that function runs.
    ''' </summary>
    Public Shared mySqlDate As String
    ''' <summary>
    ''' Inside annualWht and annualPaid, their yr parameters hide this field.
    ''' </summary>
    Public Shared yr As Integer

    'number to thai text format
    Public Shared Function NumberToThaiText(pNum As String)
        ' Reads the digit string left to right and appends each digit's Thai word followed by its
        ' place word. pPos is the place counted from the right, with 1 as the units. The place
        ' word is picked through pPos Mod 6, and the empty units slot at places 7 and 13 becomes
        ' the millions word. Every character takes a place; there is no decimal handling.
        Dim pin As String = ""
        Dim pinback As String = ""
        Dim pPos As Integer
        Dim pNumText As String = ""
        Dim pBahtText As String
        Dim AmntStr() As String
        Dim PosStr() As String
        Dim pLen As Integer
        Dim Position As String = ""
        pBahtText = ""
        '------------------

        PosStr = Split("แสน,,สิบ,ร้อย,พัน,หมื่น", ",")
        ' Index 0 of PosStr holds the hundred-thousands word because place 6 Mod 6 is 0, and index
        ' 1 is empty for the units.
        AmntStr = Split("ศูนย์,หนึ่ง,สอง,สาม,สี่,ห้า,หก,เจ็ด,แปด,เก้า", ",")
        pLen = Len(pNum)

        '------------------

        For pPos = pLen To 1 Step -1

            pinback = pin 'คำที่อ่านเส็จก่อนหน้านี้แล้ว 
            pin = Mid(pNum, pLen - pPos + 1, 1) ' อ่านทีละตัว

            ' Val turns the character into an index into AmntStr.
            pNumText = Trim(AmntStr(Val(pin))) ' ดึงคำมาจาก ศุนย์ หนึ่ง สอง 

            Position = Trim(PosStr(pPos Mod 6)) 'แสน หมิ่น สิบ หน่วย เอ็ด
            Position = IIf(Position = "" And pPos > 6, "ล้าน", Position) 'หลักล้าน

            If (Position = "สิบ" And pin = "1") Then pNumText = "" 'จะไม่อ่าน หนึ่งสิบ จะอ่าน สิบ แทน
            If (Position = "สิบ" And pin = "2") Then pNumText = "ยี่" 'สิบสอง อ่านยี่สิบ
            ' The pinback test is a string comparison. For "21", place 2 gives the special form
            ' for two plus the tens word, and the trailing one takes the form used after a
            ' non-zero tens digit. For "101" the tens digit is "0", so the units one keeps the
            ' plain word.
            If (Position = "" And pin = "1" And pLen > pPos And pinback > "0") Then pNumText = "เอ็ด" 'หนึ่ง จะอ่านว่า เอ็ด เช่น ยี่สิบเอ็ด

            ' A zero digit adds nothing except at a millions place, where the millions word is
            ' still needed. So "0" alone returns an empty string, and "1000000" gives one followed
            ' by the millions word.
            If pNumText = "ศูนย์" Or (Position = "ล้าน") Then
                pBahtText = pBahtText & (IIf(pin = "0", IIf(Position = "ล้าน", Position, ""), pNumText & Position))
            Else
                pBahtText = pBahtText & pNumText & Position
            End If
        Next pPos

        Return pBahtText

    End Function

    ''' <summary>
    ''' Spells an amount in English words. Commas are removed, up to two decimals become the
    ''' fraction words, and the whole part is spelled three digits at a time from the right, with a
    ''' scale word per group. For example, "1,234.5" gives "One Thousand Two Hundred Thirty Four and
    ''' Fifty " with a trailing space.
    ''' </summary>
    Public Shared Function ConvertNumberToENG(amount As String) As String
        Dim digitsDict As String = ""
        Dim fractionsDict As String
        fractionsDict = ""
        Dim digits As String = ""
        Dim digitsGroup(9) As String
        ' Index 1 is left unset, so the lowest group adds no scale word, and neither do groups
        ' past the trillions.
        digitsGroup(2) = " Thousand " : digitsGroup(3) = " Million " : digitsGroup(4) = " Billion " : digitsGroup(5) = " Trillion "

        'Trim the string
        amount = amount.Trim()

        'Remove any commas
        amount = amount.Replace(",", "")

        'Find decimal part
        Dim decimalPosition = amount.IndexOf(".")
        If decimalPosition > 0 Then
            ' The fraction is padded or cut to exactly two digits, so ".5" reads as 50 and ".129"
            ' as 12.
            Dim fractionsNumber As String = amount.Substring(decimalPosition + 1).PadRight(2, "0"c).Substring(0, 2)
            fractionsDict = GetTens(fractionsNumber)
            amount = amount.Substring(0, decimalPosition).Trim()
        End If

        'Process whole part
        Dim iteration As Integer = 1
        Do While amount <> ""
            ' Takes the last three digits, or the whole string when it is shorter; Math.Max keeps
            ' the start index at 0 for lengths under 3.
            digits = GetHundreds(amount.Substring(Math.Max(amount.Length, 3) - 3))
            ' Groups are prepended, so the highest group ends up first. An all-zero group, such as
            ' the lower ones of "1000000", adds neither digits nor its scale word, giving "One
            ' Million ".
            If digits <> "" Then digitsDict = digits & digitsGroup(iteration) & digitsDict

            If amount.Length > 3 Then
                amount = amount.Substring(0, amount.Length - 3)
            Else
                amount = ""
            End If

            iteration += 1
        Loop

        Select Case digitsDict
            Case Is = ""
                digitsDict = ""
            Case Is = "One"
                digitsDict = "One"
            Case Else
                digitsDict = digitsDict
        End Select

        ' Only this block changes anything: a non-empty fraction gets " and " in front, while the
        ' whole part above is kept as it was.
        Select Case fractionsDict
            Case Is = ""
                fractionsDict = ""
            Case Is = "One"
                fractionsDict = " and One"
            Case Else
                fractionsDict = " and " & fractionsDict
        End Select

        Return digitsDict & fractionsDict
    End Function

    ''' <summary>
    ''' Spells one group of up to three digits. A zero group returns an empty string, and a
    ''' non-numeric group throws from Integer.Parse.
    ''' </summary>
    Public Shared Function GetHundreds(amount As String) As String
        Dim result As String = ""

        If Integer.Parse(amount) = 0 Then Return result

        ' Padding lets "5" and "45" be read by fixed positions as "005" and "045".
        amount = amount.PadLeft(3, "0"c)

        'Process hundreds digit
        If amount.Substring(0, 1) <> "0" Then
            result = GetDigit(amount.Substring(0, 1)) & " Hundred "
        End If

        'Processs tens and digit
        If amount.Substring(1, 1) <> "0" Then
            ' A non-zero tens digit hands both last digits to GetTens, which covers the teens;
            ' otherwise only the units digit is spelled.
            result &= GetTens(amount.Substring(1))
        Else
            result &= GetDigit(amount.Substring(2))
        End If

        Return result
    End Function

    ''' <summary>
    ''' Spells two digits: a leading 1 gives the teens word, otherwise the tens word followed by the
    ''' units word. So "05" gives "Five" and "40" gives "Forty ".
    ''' </summary>
    Public Shared Function GetTens(ByRef TensText As String) As String
        Dim result As String = ""

        If TensText.StartsWith("1") Then
            'Ones
            Select Case Integer.Parse(TensText)
                Case 10 : result = "Ten"
                Case 11 : result = "Eleven"
                Case 12 : result = "Twelve"
                Case 13 : result = "Thirteen"
                Case 14 : result = "Fourteen"
                Case 15 : result = "Fifteen"
                Case 16 : result = "Sixteen"
                Case 17 : result = "Seventeen"
                Case 18 : result = "Eighteen"
                Case 19 : result = "Nineteen"
            End Select
        Else
            'Tens and Zeros
            Select Case Integer.Parse(TensText.Substring(0, 1))
                Case 2 : result = "Twenty "
                Case 3 : result = "Thirty "
                Case 4 : result = "Forty "
                Case 5 : result = "Fifty "
                Case 6 : result = "Sixty "
                Case 7 : result = "Seventy "
                Case 8 : result = "Eighty "
                Case 9 : result = "Ninety "
            End Select

            result &= GetDigit(TensText.Substring(1, 1))
        End If

        Return result
    End Function

    ''' <summary>
    ''' Zero gives an empty string, which is how zero digits vanish from the words.
    ''' </summary>
    Public Shared Function GetDigit(ByRef Digit As String) As String
        Select Case Integer.Parse(Digit)
            Case 1 : Return "One"
            Case 2 : Return "Two"
            Case 3 : Return "Three"
            Case 4 : Return "Four"
            Case 5 : Return "Five"
            Case 6 : Return "Six"
            Case 7 : Return "Seven"
            Case 8 : Return "Eight"
            Case 9 : Return "Nine"
            Case Else : Return ""
        End Select
    End Function

    ''' <summary>
    ''' Five percent of income rounded up, fixed at 750 from 15000 upward. For example, 12345 gives
    ''' 617.25, rounded up to 618.
    ''' </summary>
    Shared Function calSSO(income As Double) As Double
        Dim sso As Double = 0
        If (income < 15000) Then
            sso = Math.Ceiling(0.05 * income)
        Else
            sso = 750
        End If
        Return sso
    End Function


    ''' <summary>
    ''' Turns a monthly income into a monthly withholding amount. The income is made yearly, reduced
    ''' by half of itself as expenses (capped at 100000) and by the given discount, then taxed band
    ''' by band and divided back by 12.
    ''' </summary>
    Shared Function calWHT(income As Double, discount As Double) As Double

        Dim wht As Double = 0

        Dim netIncome As Double = income * 12
        ' For example, 30000 a month gives 360000 a year; half of that is 180000, capped to
        ' 100000.
        Dim tmpExpense As Double = Math.Ceiling(netIncome / 2)

        If (tmpExpense > 100000) Then
            tmpExpense = 100000
        End If
        ' Continuing the example, 360000 - 100000 - 60000 discount leaves 200000 to tax. A result
        ' at or below zero taxes nothing, since no band condition is met.
        Dim netWhtIncome As Double = netIncome - tmpExpense - discount

        Dim Wht0_150 As Double = 0
        Dim Wht150_300 As Double = 0
        Dim Wht300_500 As Double = 0
        Dim Wht500_750 As Double = 0
        Dim Wht750_1000 As Double = 0
        Dim Wht1000_2000 As Double = 0
        Dim Wht2000_3000 As Double = 0
        Dim Wht3000_5000 As Double = 0

        Dim AccuNetWhtIncome As Double
        Dim tmp As Double

        Dim Wht0_150_ As Double = 0
        Dim Wht150_300_ As Double = 0
        Dim Wht300_500_ As Double = 0
        Dim Wht500_750_ As Double = 0
        Dim Wht750_1000_ As Double = 0
        Dim Wht1000_2000_ As Double = 0
        Dim Wht2000_3000_ As Double = 0
        Dim Wht5000_sum As Double = 0
        Dim sumAllWht As Double


        AccuNetWhtIncome = netWhtIncome
        ' tmp holds the part of the income not yet placed in a band. A band that is filled
        ' completely subtracts its width, and a partly filled band takes what remains.
        tmp = AccuNetWhtIncome

        ' The first 150000 is taxed at zero, so this block only moves tmp past it; for 200000, tmp
        ' drops to 50000.
        If (AccuNetWhtIncome > 1) Then
            If tmp - 150000 < 0 Then
                Wht0_150 = 0
            Else
                Wht0_150 = 150000
                tmp = tmp - 150000
            End If
            Wht0_150_ = 0
        End If

        If (AccuNetWhtIncome > (0 + 150000)) Then
            If (tmp - 150000 < 0) Then
                Wht150_300 = tmp
            Else
                Wht150_300 = 150000
                tmp = tmp - 150000
            End If
            ' Each band's tax is rounded up on its own before summing. For 200000, this band takes
            ' the remaining 50000 at 5 percent, giving 2500, and no higher band is entered.
            Wht150_300_ = Math.Ceiling(0.05 * Wht150_300)
        End If

        If (AccuNetWhtIncome > (0 + 150000 + 150000)) Then
            ' 200000 @ 10%
            If (tmp - 200000 < 0) Then
                Wht300_500 = tmp
            Else
                Wht300_500 = 200000
                tmp = tmp - 200000
            End If
            Wht300_500_ = Math.Ceiling(0.1 * Wht300_500)
        End If

        If (AccuNetWhtIncome > (0 + 150000 + 150000 + 200000)) Then
            ' 250000 @ 15%
            If (tmp - 250000 < 0) Then
                Wht500_750 = tmp
            Else
                Wht500_750 = 250000
                tmp = tmp - 250000
            End If
            Wht500_750_ = Math.Ceiling(0.15 * Wht500_750)
        End If
        If (AccuNetWhtIncome > (0 + 150000 + 150000 + 200000 + 250000)) Then
            ' 250000 @ 20%
            If (tmp - 250000 < 0) Then
                Wht750_1000 = tmp
            Else
                Wht750_1000 = 250000
                tmp = tmp - 250000

            End If
            Wht750_1000_ = Math.Ceiling(0.2 * Wht750_1000)
        End If
        If (AccuNetWhtIncome > (0 + 150000 + 150000 + 200000 + 250000 + 250000)) Then
            ' 1,000,000 @ 25%
            If (tmp - 1000000 < 0) Then
                Wht1000_2000 = tmp
            Else
                Wht1000_2000 = 1000000
                tmp = tmp - 1000000
            End If
            Wht1000_2000_ = Math.Ceiling(0.25 * Wht1000_2000)
        End If
        If (AccuNetWhtIncome > (0 + 150000 + 150000 + 200000 + 250000 + 250000 + 1000000)) Then
            ' 3,000,000 @ 30%
            If (tmp - 3000000 < 0) Then
                Wht2000_3000 = tmp
            Else
                Wht2000_3000 = 3000000
                tmp = tmp - 3000000
            End If
            Wht2000_3000_ = Math.Ceiling(0.3 * Wht2000_3000)
        End If
        ' Whatever lies above the sum of all lower bands, 5000000, is taxed at 35 percent with no
        ' upper limit.
        If (AccuNetWhtIncome > (0 + 150000 + 150000 + 200000 + 250000 + 250000 + 1000000 + 3000000)) Then
            ' over @ 35%
            Wht3000_5000 = tmp
            Wht5000_sum = Math.Ceiling(0.35 * Wht3000_5000)
        End If

        sumAllWht = 0
        sumAllWht = sumAllWht + Wht0_150_
        sumAllWht = sumAllWht + Wht150_300_
        sumAllWht = sumAllWht + Wht300_500_
        sumAllWht = sumAllWht + Wht500_750_
        sumAllWht = sumAllWht + Wht750_1000_
        sumAllWht = sumAllWht + Wht1000_2000_
        sumAllWht = sumAllWht + Wht2000_3000_
        sumAllWht = sumAllWht + Wht5000_sum


        ' The yearly tax is spread over 12 months and rounded up, so 2500 / 12 = 208.33 becomes
        ' 209.
        wht = Math.Ceiling(sumAllWht / 12)

        Return wht
    End Function

    'ค่าลดหย่อนภาษี
    Shared Function taxDiscount(id_emp As String) As Double
        ' 60000 is used when the employee has no row in c_taxdiscount; with several rows, only the
        ' first counts.
        Dim discount As Double = 60000
        Dim dt As DataTable = dbSELECT("SELECT amt FROM c_taxdiscount WHERE id_emp='" & id_emp & "'")
        If dt.Rows.Count Then
            discount = dt.Rows(0)("amt")
        End If
        Return discount
    End Function

    'รวมรายจ่าย
    Shared Function totalDeduct(id As String) As Double
        ' Sums the decoded amounts of every deduction line of one payroll id; no lines give 0.
        Dim total As Double = 0
        Dim dt As DataTable = dbSELECT("SELECT amt FROM c_payroll_deduct WHERE id='" & id & "'")
        If dt.Rows.Count Then
            For i As Integer = 0 To dt.Rows.Count - 1
                total += Decode(dt.Rows(i)("amt"))
            Next
        End If
        Return total
    End Function

    'รวมรายได้
    Shared Function totalIncome(id As String) As Double
        ' Sums the income lines the same way totalDeduct sums deductions.
        Dim total As Double = 0
        Dim dt As DataTable = dbSELECT("SELECT amt FROM c_payroll_income WHERE id='" & id & "'")
        If dt.Rows.Count Then
            For i As Integer = 0 To dt.Rows.Count - 1
                total += Decode(dt.Rows(i)("amt"))
            Next
        End If
        Return total
    End Function

    ''' <summary>
    ''' Writes each row of dt as one line of its values, trimmed and joined by "|", to a file the
    ''' user picks. Cancelling the dialog writes nothing and shows no message.
    ''' </summary>
    Shared Sub exportWHT(dt As DataTable, Optional fname As String = "PND1.txt")

        Dim Save As New SaveFileDialog()
        Save.Filter = "Text file|*.txt"
        Save.FileName = fname
        If Save.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim sw As StreamWriter = System.IO.File.CreateText(Save.FileName)

            Dim data As String = ""
            For Each r As Object In dt.Rows
                data = ""
                For Each col As DataColumn In r.Table.Columns
                    data &= r(col.ColumnName).ToString().Trim() & "|"
                Next
                ' Drops the "|" added after the last column.
                data = data.Substring(0, data.Length - 1)

                sw.WriteLine(data)
            Next

            sw.Close()
            MsgBox(lg("Done", "เรียบร้อย"), MsgBoxStyle.Information)
        End If

    End Sub

    ''' <summary>
    ''' An unknown period id gives an empty string.
    ''' </summary>
    Shared Function periodName(id As String) As String
        Dim result As String = ""
        Dim dt As DataTable = dbSELECT("SELECT name FROM c_payroll_period WHERE id='" & id & "'")
        If dt.Rows.Count Then
            result = dt.Rows(0)("name").ToString()
        End If
        Return result
    End Function

    ''' <summary>
    ''' Adds up the decoded withholding of every payroll row of the employee in the given year,
    ''' matched on the view's yr column.
    ''' </summary>
    Shared Function annualWht(id_emp As String, yr As Integer) As Double
        Dim paid As Double = 0
        Dim dt As DataTable = dbSELECT("SELECT wht FROM vc_payroll WHERE id_emp='" & id_emp & "' AND yr=" & yr)
        If dt.Rows.Count Then
            For Each r As DataRow In dt.Rows
                paid += Decode(r("wht"))
            Next
        End If
        Return paid
    End Function

    ''' <summary>
    ''' Follows the same pattern as annualWht, summing total_income instead.
    ''' </summary>
    Shared Function annualPaid(id_emp As String, yr As Integer) As Double
        Dim paid As Double = 0
        Dim dt As DataTable = dbSELECT("SELECT total_income FROM vc_payroll WHERE id_emp='" & id_emp & "' AND yr=" & yr)
        If dt.Rows.Count Then
            For Each r As DataRow In dt.Rows
                paid += Decode(r("total_income"))
            Next
        End If
        Return paid
    End Function


    Shared Function periodFrom(id_period As String) As DateTime
        Dim dt As DataTable
        ' Now is returned when the period id is not found, so a caller gets today's date rather
        ' than an error.
        Dim result As DateTime = Now
        dt = dbSELECT("SELECT * FROM c_payroll_period WHERE id='" & id_period & "'")
        If dt.Rows.Count Then
            result = CType(dt.Rows(0)("dayFrom"), Date)
        End If
        Return result

    End Function

    ''' <summary>
    ''' Falls back to Now like periodFrom, but reads dayTo.
    ''' </summary>
    Shared Function periodTo(id_period As String) As DateTime
        Dim dt As DataTable
        Dim result As DateTime = Now
        dt = dbSELECT("SELECT * FROM c_payroll_period WHERE id='" & id_period & "'")
        If dt.Rows.Count Then
            result = CType(dt.Rows(0)("dayTo"), Date)
        End If
        Return result

    End Function

    ''' <summary>
    ''' Returns the id of the period whose dayFrom-to-dayTo range, both ends included, contains the
    ''' date; only the date part is compared. Periods are checked in descending name order, so the
    ''' first match wins when ranges overlap. An empty string means no period covers the date.
    ''' </summary>
    Shared Function periodId(ondate As DateTime) As String

        Dim result As String = ""
        Dim dt As DataTable

        dt = dbSELECT("SELECT * FROM c_payroll_period ORDER BY name DESC")
        If (dt.Rows.Count) Then
            For Each r As DataRow In dt.Rows
                If ondate.Date >= CType(r("dayFrom"), Date).Date And ondate.Date <= CType(r("dayTo"), Date).Date Then
                    result = r("id").ToString()
                    Exit For
                End If
            Next
        End If

        Return result

    End Function

    'หาจำนวนพนักงานในงวดเงินเดือน
    Shared Function periodCntEmp(id_period As String) As Integer
        ' Counts rows of c_ta for the period, so an employee with several rows is counted once per
        ' row.
        Dim dt As DataTable
        Dim totalEmp As Integer = 0
        dt = dbSELECT("SELECT id_emp FROM c_ta WHERE id_period='" & id_period & "'")
        If dt.Rows.Count Then
            totalEmp = dt.Rows.Count
        End If
        Return totalEmp

    End Function

    'หาจำนวนวันหยุดนักขตฤกษ์ที่พนักงานได้ (ไม่รวมหยุดสสบ.-อา)
    Shared Function periodCntHoliday(id_period As String) As Integer
        Dim dt As DataTable
        Dim cnt As Integer = 0

        dt = dbSELECT("SELECT * FROM c_payroll_period WHERE id='" & id_period & "'")
        If dt.Rows.Count Then
            ' Counts holiday rows dated between the period's first and last day, both included,
            ' using dates formatted with mySqlDate. An unknown period gives 0.
            Dim dtt As DataTable = dbSELECT("SELECT ondate FROM c_holiday WHERE ondate >='" & Format(CType(dt.Rows(0)("dayFrom"), Date), mySqlDate) & "' AND ondate <= '" & Format(CType(dt.Rows(0)("dayTo"), Date), mySqlDate) & "'")
            cnt = dtt.Rows.Count
        End If
        Return cnt
    End Function

    'หาจำนวนวันลา
    Shared Function periodCntLeave(id_period As String) As Integer
        Dim dt As DataTable
        Dim cntLeave As Integer = 0
        dt = dbSELECT("SELECT SUM(cnt_leave) AS cnt_leave FROM c_ta WHERE id_period='" & id_period & "'")
        ' A SUM over no matching rows still returns one row whose value is NULL, and this check
        ' turns that into 0. The later SUM functions follow the same pattern.
        If Not IsDBNull(dt.Rows(0)("cnt_leave")) And dt.Rows.Count Then
            cntLeave = dt.Rows(0)("cnt_leave")
        End If
        Return cntLeave

    End Function

    Shared Function periodCntLate(id_period As String) As Integer
        Dim dt As DataTable
        Dim totalLate As Integer = 0
        dt = dbSELECT("SELECT SUM(cnt_late + cnt_outearly) AS cnt_late FROM c_ta WHERE id_period='" & id_period & "'")
        If Not IsDBNull(dt.Rows(0)("cnt_late")) And dt.Rows.Count Then
            totalLate = dt.Rows(0)("cnt_late")
        End If
        Return totalLate
    End Function


    'หาจำนวนวันขาด
    Shared Function periodCntAbsent(id_period As String) As Integer
        Dim dt As DataTable
        Dim totalAbsent As Integer = 0
        ' Each row in c_ta_absent counts once, so the result is a count of absence rows rather
        ' than of distinct employees.
        dt = dbSELECT("SELECT id_emp FROM c_ta_absent WHERE id_period='" & id_period & "'")
        totalAbsent = dt.Rows.Count

        Return totalAbsent
    End Function

    'หาจำนวนวัน forgot check in /check out
    Shared Function periodCntPunchForgot(id_period As String) As Integer
        Dim dt As DataTable
        Dim cntPnh As Integer = 0

        dt = dbSELECT("SELECT SUM(cnt_punchforgot) AS cnt_punchforgot FROM c_ta WHERE id_period='" & id_period & "'")
        If Not IsDBNull(dt.Rows(0)("cnt_punchforgot")) And dt.Rows.Count Then
            cntPnh = dt.Rows(0)("cnt_punchforgot")
        End If
        Return cntPnh

    End Function


    'หาจำนวนวัน double check in /check out
    Shared Function periodCntPunchDouble(id_period As String) As Integer
        Dim dt As DataTable
        Dim cntPhd As Integer = 0

        dt = dbSELECT("SELECT SUM(cnt_punchDouble) AS cnt_punchDouble FROM c_ta WHERE id_period='" & id_period & "'")
        If Not IsDBNull(dt.Rows(0)("cnt_punchDouble")) And dt.Rows.Count Then
            cntPhd = dt.Rows(0)("cnt_punchDouble")
        End If
        Return cntPhd

    End Function


    'หาจำนวนชั่วโมง ot
    Shared Function periodHrsOt10(id_period As String) As Integer
        Dim dt As DataTable
        Dim ot10 As Integer = 0

        dt = dbSELECT("SELECT SUM(ot10) AS ot10 FROM c_ta WHERE id_period='" & id_period & "'")
        ' The sum is assigned to an Integer, so fractional hours are rounded to the nearest whole
        ' number with ties to even; 6.5 becomes 6. The periodAmtOt functions keep fractions as
        ' Double.
        If Not IsDBNull(dt.Rows(0)("ot10")) And dt.Rows.Count Then
            ot10 = dt.Rows(0)("ot10")
        End If
        Return ot10

    End Function

    Shared Function periodHrsOt15(id_period As String) As Integer
        Dim dt As DataTable
        Dim ot15 As Integer = 0

        dt = dbSELECT("SELECT SUM(ot15) AS ot15 FROM c_ta WHERE id_period='" & id_period & "'")
        If Not IsDBNull(dt.Rows(0)("ot15")) And dt.Rows.Count Then
            ot15 = dt.Rows(0)("ot15")
        End If
        Return ot15

    End Function
    Shared Function periodHrsOt20(id_period As String) As Integer
        Dim dt As DataTable
        Dim ot20 As Integer = 0

        dt = dbSELECT("SELECT SUM(ot20) AS ot20 FROM c_ta WHERE id_period='" & id_period & "'")
        If Not IsDBNull(dt.Rows(0)("ot20")) And dt.Rows.Count Then
            ot20 = dt.Rows(0)("ot20")
        End If
        Return ot20

    End Function
    Shared Function periodHrsOt30(id_period As String) As Integer
        Dim dt As DataTable
        Dim ot30 As Integer = 0

        dt = dbSELECT("SELECT SUM(ot30) AS ot30 FROM c_ta WHERE id_period='" & id_period & "'")
        If Not IsDBNull(dt.Rows(0)("ot30")) And dt.Rows.Count Then
            ot30 = dt.Rows(0)("ot30")
        End If
        Return ot30

    End Function


    Shared Function periodAmtOt10(id_period As String) As Double
        Dim dt As DataTable
        Dim ot10 As Double = 0

        dt = dbSELECT("SELECT SUM(ot10_amt) AS ot10_amt FROM c_ta WHERE id_period='" & id_period & "'")
        If Not IsDBNull(dt.Rows(0)("ot10_amt")) And dt.Rows.Count Then
            ot10 = dt.Rows(0)("ot10_amt")
        End If
        Return ot10
    End Function


    Shared Function periodAmtOt15(id_period As String) As Double
        Dim dt As DataTable
        Dim ot15 As Double = 0

        dt = dbSELECT("SELECT SUM(ot15_amt) AS ot15_amt FROM c_ta WHERE id_period='" & id_period & "'")
        If Not IsDBNull(dt.Rows(0)("ot15_amt")) And dt.Rows.Count Then
            ot15 = dt.Rows(0)("ot15_amt")
        End If
        Return ot15
    End Function
    Shared Function periodAmtOt20(id_period As String) As Double
        Dim dt As DataTable
        Dim ot20 As Double = 0

        dt = dbSELECT("SELECT SUM(ot20_amt) AS ot20_amt FROM c_ta WHERE id_period='" & id_period & "'")
        If Not IsDBNull(dt.Rows(0)("ot20_amt")) And dt.Rows.Count Then
            ot20 = dt.Rows(0)("ot20_amt")
        End If
        Return ot20
    End Function
    Shared Function periodAmtOt30(id_period As String) As Double
        Dim dt As DataTable
        Dim ot30 As Double = 0

        dt = dbSELECT("SELECT SUM(ot30_amt) AS ot30_amt FROM c_ta WHERE id_period='" & id_period & "'")
        If Not IsDBNull(dt.Rows(0)("ot30_amt")) And dt.Rows.Count Then
            ot30 = dt.Rows(0)("ot30_amt")
        End If
        Return ot30
    End Function


    'หาจำนวนคนมาทำ ot
    Shared Function periodCntOt10(id_period As String) As Integer
        Dim dt As DataTable
        Dim totalOt As Integer = 0
        ' Counts each c_ta row of the period that has any ot10 hours.
        dt = dbSELECT("SELECT id_emp FROM c_ta WHERE ot10 > 0 AND id_period='" & id_period & "'")
        If dt.Rows.Count Then
            totalOt = dt.Rows.Count
        End If
        Return totalOt
    End Function
    Shared Function periodCntOt15(id_period As String) As Integer
        Dim dt As DataTable
        Dim totalOt As Integer = 0
        dt = dbSELECT("SELECT id_emp FROM c_ta WHERE ot15 > 0 AND id_period='" & id_period & "'")
        If dt.Rows.Count Then
            totalOt = dt.Rows.Count
        End If
        Return totalOt
    End Function
    Shared Function periodCntOt20(id_period As String) As Integer
        Dim dt As DataTable
        Dim totalOt As Integer = 0
        dt = dbSELECT("SELECT id_emp FROM c_ta WHERE ot20 > 0 AND id_period='" & id_period & "'")
        If dt.Rows.Count Then
            totalOt = dt.Rows.Count
        End If
        Return totalOt
    End Function
    Shared Function periodCntOt30(id_period As String) As Integer
        Dim dt As DataTable
        Dim totalOt As Integer = 0
        dt = dbSELECT("SELECT id_emp FROM c_ta WHERE ot30 > 0 AND id_period='" & id_period & "'")
        If dt.Rows.Count Then
            totalOt = dt.Rows.Count
        End If
        Return totalOt
    End Function


    Shared Function periodWHT(id_period As String) As Double
        Dim total As Double = 0
        ' Lines are matched on the encoded form of the fixed name, so it must be encoded the same
        ' way it was stored. Amounts are decoded before summing.
        Dim dt As DataTable = dbSELECT("SELECT amt FROM c_payroll_deduct WHERE name='" & Encode("ภาษีหัก ณ ที่จ่าย") & "' AND id_period='" & id_period & "'")
        If dt.Rows.Count Then
            For Each dr As DataRow In dt.Rows
                total += Decode(dr("amt"))
            Next
        End If
        Return total
    End Function

    Shared Function periodSCC(id_period As String) As Double
        Dim total As Double = 0
        ' Works like periodWHT, for a different fixed deduction name.
        Dim dt As DataTable = dbSELECT("SELECT amt FROM c_payroll_deduct WHERE name='" & Encode("หักประกันสังคม") & "' AND id_period='" & id_period & "'")
        If dt.Rows.Count Then
            For Each dr As DataRow In dt.Rows
                total += Decode(dr("amt"))
            Next
        End If
        Return total
    End Function

End Class
