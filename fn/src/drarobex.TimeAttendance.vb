Imports System.Globalization
Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json.Linq
Imports System.Data
Imports System.Data.SQLite
Imports Newtonsoft.Json
Imports System.Math
Partial Public Class drarobex

    ''' <summary>
    ''' Shared scratch buffer for building SQL text. Every method here that uses it assigns a fresh
    ''' statement before appending, so nothing carries over between calls.
    ''' </summary>
    Public Shared mSql As String
    ''' <summary>
    ''' Format pattern passed to Format() when punch and shift times are written into SQL text. It
    ''' must hold a pattern before addPunchDouble or the Date overload of wkHrsShift runs, since
    ''' both format times with it.
    ''' </summary>
    Public Shared mySqlTime As String


    ''' <summary>
    ''' Net amount paid for a period. For every c_payroll row with that id_period, the stored income
    ''' and deduction strings go through Decode and CDbl, and income minus deduction is added up.
    ''' Example: rows (5000, 300) and (7000, 500) give 4700 + 6500 = 11200. A period with no rows
    ''' returns 0.
    ''' </summary>
    Public Shared Function periodPaid(id_period As String) As Double

        Dim amt As Double = 0
        Dim dt As DataTable = dbSELECT("SELECT total_income, total_deduct FROM c_payroll WHERE id_period='" & id_period & "'")
        If dt.Rows.Count = 0 Then
            Return 0
        End If

        For Each r As DataRow In dt.Rows
            amt += CDbl(Decode(CStr(r.Item("total_income")))) - CDbl(Decode(CStr(r.Item("total_deduct"))))
        Next

        Return amt

    End Function

    ''' <summary>
    ''' Records one duplicate punch for an employee and raises that employee's counter in the
    ''' payroll period that contains the punch. A punch already stored for the same employee and
    ''' formatted time is ignored, so repeating a call with the same arguments counts only once.
    ''' </summary>
    Public Shared Sub addPunchDouble(id_emp As String, punch As Date)

        Dim dt As DataTable = dbSELECT("SELECT id_emp FROM c_punch_double WHERE id_emp='" & id_emp _
                                       & "' AND punch='" & Format(punch, mySqlTime) & "'")
        ' The same employee and time are already logged, so neither the log nor the counter
        ' changes.
        If dt.Rows.Count <> 0 Then
            Return
        End If

        dbSAVE("INSERT INTO c_punch_double(id_emp, name_emp, punch)" _
               & " VALUES('" & id_emp & "', '" & empName(id_emp) & "', '" _
               & Format(punch, mySqlTime) & "')")

        ' The period comes from the punch time, not from today, so a punch recorded late still
        ' counts against its own period.
        Dim id_pd As String = periodId(punch)
        If isExistTA(id_pd, id_emp) Then
            dt = dbSELECT("SELECT cnt_punchdouble FROM c_ta" _
                                & " WHERE id_period='" & id_pd & "'" _
                                & " AND id_emp='" & id_emp & "'")
            If dt.Rows.Count <> 0 Then
                ' In SQL, NULL + 1 stays NULL, so a NULL counter is set to 1 explicitly instead of
                ' incremented.
                If IsDBNull(dt.Rows(0)("cnt_punchdouble")) Then
                    dbSAVE("UPDATE c_ta SET cnt_punchdouble = 1" _
                                & " WHERE id_period='" & id_pd & "'" _
                                & " AND id_emp='" & id_emp & "'")
                Else
                    dbSAVE("UPDATE c_ta SET cnt_punchdouble = cnt_punchdouble + 1" _
                               & " WHERE id_period='" & id_pd & "'" _
                               & " AND id_emp='" & id_emp & "'")
                End If

            End If
            Return
        End If

        ' No c_ta row exists yet for this period and employee. One is created with the employee's
        ' HR attributes copied in and the counter starting at 1.
        mSql = "INSERT INTO c_ta(id_period, id_emp, name_emp, plant, dept, section, shift, position, employ_status, cnt_punchdouble)"
        mSql = mSql + " VALUES('" & id_pd & "',"
        mSql = mSql + "'" & id_emp & "',"
        mSql = mSql + "'" & empName(id_emp) & "',"
        mSql = mSql + "'" & hrPlant(id_emp) & "',"
        mSql = mSql + "'" & hrDept(id_emp) & "',"
        mSql = mSql + "'" & hrSection(id_emp) & "',"
        mSql = mSql + "'" & hrShift(id_emp) & "',"
        mSql = mSql + "'" & hrPosition(id_emp) & "',"
        mSql = mSql + "'" & hrEmployStatus(id_emp) & "',"
        mSql = mSql + "1)"
        dbSAVE(mSql)

    End Sub

    ''' <summary>
    ''' Returns the shift's start and end as "H.M,H.M" text. The start is the earliest timeFrom and
    ''' the end is the last row's timeTo among the shift's c_shift_detail rows. Minutes are not
    ''' zero-padded, so 08:05 to 17:30 becomes "8.5,17.30". Falls back to "8,17" when the employee
    ''' or the shift details are not found.
    ''' </summary>
    Public Shared Function stdPunchInOut(id_emp As String) As String

        Dim rtn As String = "8,17"

        ' The employee is matched on the encoded EmpId. The row's WorkShift value is the id used
        ' in c_shift_detail.
        Dim dt As DataTable = dbSELECT("SELECT WorkShift FROM HrEmp WHERE EmpId='" & Encode(id_emp) & "'")
        If dt.Rows.Count = 0 Then
            Return rtn
        End If

        Dim dtb As DataTable = dbSELECT("SELECT * FROM c_shift_detail WHERE id='" & dt.Rows(0)("WorkShift").ToString() & "' ORDER BY timeFrom")
        If dtb.Rows.Count = 0 Then

            Return rtn
        End If

        Dim ttiF As DateTime = CDate(dtb.Rows(0)("timeFrom"))
        ' Rows are ordered by timeFrom, so the end time is taken from the row that starts last,
        ' not from the largest timeTo.
        Dim ttiT As DateTime = CDate(dtb.Rows(dtb.Rows.Count - 1)("timeTo"))

        rtn = ttiF.Hour.ToString() + "." + ttiF.Minute.ToString() + "," + ttiT.Hour.ToString() + "." + ttiT.Minute.ToString()

        Return rtn
    End Function

    ''' <summary>
    ''' Finds the first period, in descending name order, whose dayFrom..dayTo range (both ends
    ''' inclusive) contains the date. It reports True only when that period's status equals the
    ''' closed-status text. A date outside every period, or an empty table, gives False.
    ''' </summary>
    Public Shared Function isPeriodClose(ondate As Date) As Boolean

        Dim rtn As Boolean = False

        Dim dt As DataTable = dbSELECT("SELECT * FROM c_payroll_period ORDER BY name DESC")
        If dt.Rows.Count = 0 Then
            Return rtn
        End If

        For Each r As DataRow In dt.Rows

            If ondate >= CDate(r("dayFrom")) And ondate <= CDate(r("dayTo")) Then
                If r("status").ToString() = "ปิดงวดแล้ว" Then rtn = True
                ' Only the first matching period is checked; a later period with an overlapping
                ' range is never consulted.
                Exit For
            End If

        Next

        Return rtn
    End Function

    ''' <summary>
    ''' Same status test, but looked up by period id; an unknown id returns False.
    ''' </summary>
    Public Shared Function isPeriodClose(id As String) As Boolean

        Dim rtn As Boolean = False

        Dim dt As DataTable = dbSELECT("SELECT status FROM c_payroll_period WHERE id='" & id & "'")
        If dt.Rows.Count = 0 Then
            Return rtn
        End If

        If dt.Rows(0)("status").ToString() = "ปิดงวดแล้ว" Then rtn = True

        Return rtn
    End Function

    ''' <summary>
    ''' True when the given range fully covers the period, that is, dateFrom is on or before dayFrom
    ''' and dateTo is on or after dayTo. Example: for a period from the 1st to the 15th, the range
    ''' 1st–31st gives True and 2nd–31st gives False. Both strings go through CDate under the
    ''' current culture, and an unknown id returns False.
    ''' </summary>
    Public Shared Function isPeriodIn(id As String, dateFrom As String, dateTo As String) As Boolean

        Dim rtn As Boolean = False

        Dim dt As DataTable = dbSELECT("SELECT * FROM c_payroll_period WHERE id='" & id & "'")

        If dt.Rows.Count = 0 Then
            Return rtn
        End If

        Dim dayFrom As Date = CDate(dt.Rows(0)("dayFrom"))
        Dim dayTo As Date = CDate(dt.Rows(0)("dayTo"))

        If CDate(dateFrom) <= dayFrom And CDate(dateTo) >= dayTo Then rtn = True

        Return rtn
    End Function

    ''' <summary>
    ''' True when c_ta already has a row for this period and employee. addPunchDouble uses it to
    ''' choose between updating the counter and inserting a new row.
    ''' </summary>
    Public Shared Function isExistTA(id_period As String, id_emp As String) As Boolean

        Dim rtn As Boolean = False

        Dim dt As DataTable = dbSELECT("SELECT id_emp FROM c_ta WHERE id_period='" & id_period & "' AND id_emp='" & id_emp & "'")
        If dt.Rows.Count = 0 Then Return rtn

        rtn = True

        Return rtn
    End Function

    Public Shared Sub calTA(id_period As String)

        Dim dtTa As DataTable
        Dim dayF, dayT As String
        dayF = "" : dayT = ""

        Dim dtEmp As DataTable = dbSELECT("SELECT empID, departmentName, sectionName FROM HrEmp")
        Dim dtPlant As DataTable = dbSELECT("SELECT branchId, branchName FROM CompanyBranch")
        Dim dtEmpStatus As DataTable = dbSELECT("SELECT id, name FROM EmploymentStatus")
        Dim dtShift As DataTable = dbSELECT("SELECT id, name FROM c_shift")

        dtTa = dbSELECT("SELECT * FROM c_ta" _
                              & " WHERE id_period='" & id_period & "'")

        For Each r As DataRow In dtTa.Rows
        Next
    End Sub

    ''' <summary>
    ''' Keeps one fixed-name income line of the payroll record in step with amt. An existing line is
    ''' updated, and then removed when amt is 0. With no existing line, a new one is inserted unless
    ''' amt is 0. The name is matched in its Encode form, the same form the insert below writes.
    ''' </summary>
    Public Shared Sub syncOT(id_payroll As String, id_period As String, amt As Double)

        mSql = "SELECT id"
        mSql = mSql + " FROM c_payroll_income"
        mSql = mSql + " WHERE id_period='" & id_period & "'"
        mSql = mSql + " AND id='" & id_payroll & "'"
        mSql = mSql + " AND name='" & Encode("เงินโอที") & "'"

        Dim dt As DataTable = dbSELECT(mSql)
        If dt.Rows.Count <> 0 Then
            mSql = "UPDATE c_payroll_income"
            mSql = mSql + " SET amt='" & Encode(CStr(amt)) & "'"
            mSql = mSql + " WHERE id_period='" & id_period & "'"
            mSql = mSql + " AND id='" & id_payroll & "'"
            mSql = mSql + " AND name='" & Encode("เงินโอที") & "'"
            dbSAVE(mSql)
            ' The row is updated first and then deleted, so a zero amount ends with no line at
            ' all.
            If amt = 0 Then
                mSql = "DElETE FROM c_payroll_income"
                mSql = mSql + " WHERE id_period='" & id_period & "'"
                mSql = mSql + " AND id='" & id_payroll & "'"
                mSql = mSql + " AND name='" & Encode("เงินโอที") & "'"
                dbSAVE(mSql)
            End If
            Return
        End If

        ' With no existing line, a zero amount never creates one.
        If amt = 0 Then Return

        mSql = "INSERT INTO c_payroll_income(id, id_period, name, amt)"
        mSql = mSql + " VALUES('" & id_payroll & "',"
        mSql = mSql + "'" & id_period & "',"
        mSql = mSql + "'" & Encode("เงินโอที") & "',"
        mSql = mSql + "'" & Encode(CStr(amt)) & "')"
        dbSAVE(mSql)

    End Sub

    ''' <summary>
    ''' Same update, delete and insert rule as syncOT, applied to a fixed-name line in
    ''' c_payroll_deduct.
    ''' </summary>
    Public Shared Sub syncAbsent(id_payroll As String, id_period As String, amt As Double)

        mSql = "SELECT id"
        mSql = mSql + " FROM c_payroll_deduct"
        mSql = mSql + " WHERE id_period='" & id_period & "'"
        mSql = mSql + " AND id='" & id_payroll & "'"
        mSql = mSql + " AND name='" & Encode("หักขาดงาน") & "'"

        Dim dt As DataTable = dbSELECT(mSql)
        If dt.Rows.Count <> 0 Then
            mSql = "UPDATE c_payroll_deduct"
            mSql = mSql + " SET amt='" & Encode(CStr(amt)) & "'"
            mSql = mSql + " WHERE id_period='" & id_period & "'"
            mSql = mSql + " AND id='" & id_payroll & "'"
            mSql = mSql + " AND name='" & Encode("หักขาดงาน") & "'"
            dbSAVE(mSql)
            If amt = 0 Then
                mSql = "DElETE FROM c_payroll_deduct"
                mSql = mSql + " WHERE id_period='" & id_period & "'"
                mSql = mSql + " AND id='" & id_payroll & "'"
                mSql = mSql + " AND name='" & Encode("หักขาดงาน") & "'"
                dbSAVE(mSql)
            End If
            Return
        End If

        If amt = 0 Then Return

        mSql = "INSERT INTO c_payroll_deduct(id, id_period, name, amt)"
        mSql = mSql + " VALUES('" & id_payroll & "',"
        mSql = mSql + "'" & id_period & "',"
        mSql = mSql + "'" & Encode("หักขาดงาน") & "',"
        mSql = mSql + "'" & Encode(CStr(amt)) & "')"
        dbSAVE(mSql)

    End Sub

    ''' <summary>
    ''' Same rule as syncAbsent but with a different fixed item name, so both deduction lines can
    ''' exist side by side for one payroll record.
    ''' </summary>
    Public Shared Sub syncLate(id_payroll As String, id_period As String, amt As Double)

        mSql = "SELECT id"
        mSql = mSql + " FROM c_payroll_deduct"
        mSql = mSql + " WHERE id_period='" & id_period & "'"
        mSql = mSql + " AND id='" & id_payroll & "'"
        mSql = mSql + " AND name='" & Encode("หักมาสาย-ออกก่อน") & "'"

        Dim dt As DataTable = dbSELECT(mSql)
        If dt.Rows.Count <> 0 Then
            mSql = "UPDATE c_payroll_deduct"
            mSql = mSql + " SET amt='" & Encode(CStr(amt)) & "'"
            mSql = mSql + " WHERE id_period='" & id_period & "'"
            mSql = mSql + " AND id='" & id_payroll & "'"
            mSql = mSql + " AND name='" & Encode("หักมาสาย-ออกก่อน") & "'"
            dbSAVE(mSql)
            If amt = 0 Then
                mSql = "DElETE FROM c_payroll_deduct"
                mSql = mSql + " WHERE id_period='" & id_period & "'"
                mSql = mSql + " AND id='" & id_payroll & "'"
                mSql = mSql + " AND name='" & Encode("หักมาสาย-ออกก่อน") & "'"
                dbSAVE(mSql)
            End If
            Return
        End If

        If amt = 0 Then Return

        mSql = "INSERT INTO c_payroll_deduct(id, id_period, name, amt)"
        mSql = mSql + " VALUES('" & id_payroll & "',"
        mSql = mSql + "'" & id_period & "',"
        mSql = mSql + "'" & Encode("หักมาสาย-ออกก่อน") & "',"
        mSql = mSql + "'" & Encode(CStr(amt)) & "')"
        dbSAVE(mSql)

    End Sub

    ''' <summary>
    ''' Returns the absence rows (ondate, remark) for one employee and period; an empty table means
    ''' no absences are recorded.
    ''' </summary>
    Public Shared Function getAbsent(id_period As String, id_emp As String) As DataTable

        Dim rtn As DataTable = dbSELECT("SELECT ondate, remark FROM c_ta_absent" _
                                 & " WHERE id_period='" & id_period & "'" _
                                 & " AND id_emp='" & id_emp & "'")
        Return rtn

    End Function

    ''' <summary>
    ''' Returns the whole hours of the shift's Work segments that lie inside the dFrom..dTo clock
    ''' window. Only the time of day of each argument is used, pinned to a fixed date so it can be
    ''' compared with c_shift_detail times. Segment minutes are summed and then floored: 08:00–12:00
    ''' plus 13:00–16:30 is 450 minutes, which gives 7. An unknown employee gives 0.
    ''' </summary>
    Public Shared Function wkHrsShift(id_empcorp As String, dFrom As Date, dTo As Date) As Integer

        Dim rtn As Integer = 0

        Dim tf As Date = Date.ParseExact("30/01/2000 " & Format(dFrom, "HH:mm"), "dd/MM/yyyy HH:mm", CultureInfo.InvariantCulture)
        Dim tt As Date = Date.ParseExact("30/01/2000 " & Format(dTo, "HH:mm"), "dd/MM/yyyy HH:mm", CultureInfo.InvariantCulture)

        ' An end earlier than the start is treated as crossing midnight, so 22:00 to 06:00 becomes
        ' 22:00 on the fixed day to 06:00 on the next day.
        If tf > tt Then
            tt = DateAdd(DateInterval.Day, 1, tt)
        End If

        Dim dt As DataTable = dbSELECT("SELECT workShift FROM HrEmp WHERE empID='" & Encode(id_empcorp) & "'")
        If dt.Rows.Count = 0 Then
            Return rtn
        End If

        Dim sql As String = "SELECT * FROM c_shift_detail"
        sql = sql + " WHERE types='Work'"
        sql = sql + " AND id='" & dt.Rows(0)("workShift").ToString() & "'"
        sql = sql + " AND timeFrom >='" + Format(tf, mySqlTime) & "'"
        sql = sql + " AND timeTo <='" + Format(tt, mySqlTime) & "'"
        sql = sql + " ORDER BY timeFrom"

        Dim dtShiftDetail As DataTable = dbSELECT(sql)
        If dtShiftDetail.Rows.Count <> 0 Then

            For Each r As DataRow In dtShiftDetail.Rows
                rtn = CInt(rtn + DateDiff(DateInterval.Minute,
                                CDate(r("timeFrom")),
                                CDate(r("timeTo"))))
            Next

        End If

        rtn = CInt(System.Math.Floor(rtn / 60))

        Return rtn

    End Function

    ''' <summary>
    ''' Daily hours (hrs_day of c_shift) for the employee's shift. With isIdRecord True the argument
    ''' is HrEmp.id; otherwise it is first mapped through hrIdEmp. Returns 0 when either lookup
    ''' finds nothing.
    ''' </summary>
    Public Shared Function wkHrsShift(id_empcorp As String, Optional isIdRecord As Boolean = True) As Double

        Dim rtn As Double = 0
        Dim _id As String = id_empcorp
        If Not isIdRecord Then _id = hrIdEmp(id_empcorp)

        Dim dt As DataTable = dbSELECT("SELECT workShift FROM HrEmp WHERE id='" & _id & "'")
        If dt.Rows.Count = 0 Then
            Return rtn
        End If

        mSql = "SELECT hrs_day FROM c_shift"
        mSql = mSql + " WHERE id='" & dt.Rows(0)("workShift").ToString() & "'"
        Dim dtShift As DataTable = dbSELECT(mSql)
        If dtShift.Rows.Count <> 0 Then
            rtn = CDbl(dtShift.Rows(0)("hrs_day"))
        End If

        Return rtn

    End Function

    ''' <summary>
    ''' Same hrs_day lookup as wkHrsShift, but the employee is matched on the encoded empID instead
    ''' of id.
    ''' </summary>
    Public Shared Function wkHrsStd(id_empcorp As String) As Double

        Dim rtn As Double = 0

        Dim dt As DataTable = dbSELECT("SELECT workShift FROM HrEmp WHERE empID='" & Encode(id_empcorp) & "'")
        If dt.Rows.Count = 0 Then
            Return rtn
        End If

        mSql = "SELECT hrs_day FROM c_shift"
        mSql = mSql + " WHERE id='" & dt.Rows(0)("workShift").ToString() & "'"
        Dim dtShift As DataTable = dbSELECT(mSql)
        If dtShift.Rows.Count <> 0 Then
            rtn = CDbl(dtShift.Rows(0)("hrs_day"))
        End If

        Return rtn

    End Function


End Class
