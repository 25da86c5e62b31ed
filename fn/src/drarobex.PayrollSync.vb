Partial Public Class drarobex
    Public Shared wk As Integer

    ''' <summary>
    ''' Runs in two phases over the same period. Phase one adds one deduction per payroll record for
    ''' each stay-home punishment whose begin and end dates pass isPeriodIn for the period. Phase
    ''' two deletes any deduction in the period whose name carries the stay-home prefix but names no
    ''' punishment in e0. If no punishment has p_stayhome=1, e0 is empty, so phase two deletes every
    ''' prefixed deduction in the period.
    ''' </summary>
    Public Shared Sub syncPayroll_PunishStayHome(id_period As String)
        Dim name As String = ""
        Dim mDate1 As Date
        Dim mDate2 As Date
        Dim e As DataTable
        Dim e0 As DataTable
        Dim ed As DataTable
        Dim e2 As DataTable
        Dim e3 As DataTable
        Dim dv As DataView
        Dim dvFound As Boolean
        e0 = dbSELECT("SELECT * FROM c_punish WHERE p_stayhome=1")
        If e0.Rows.Count <> 0 Then
            e = dbSELECT("SELECT id_emp, id, name_period FROM vc_payroll WHERE id_period='" & id_period & "'")
            For Each r0 As DataRow In e0.Rows
                mDate1 = r0.Item("p_stayhome_begin")
                mDate2 = r0.Item("p_stayhome_end")
                If isPeriodIn(id_period, mDate1, mDate2) Then
                    For Each r As DataRow In e.Rows
                        name = "ลงโทษ-พักงาน-" & r0.Item("id")
                        If r0.Item("id_emp") = r.Item("id_emp") Then
                            mSql = "SELECT name FROM c_payroll_deduct"
                            mSql += " WHERE id='" & r.Item("id") & "'"
                            mSql += " AND name='" & Encode(name) & "'"
                            e2 = dbSELECT(mSql)
                            If e2.Rows.Count = 0 Then
                                mSql = "INSERT INTO c_payroll_deduct(id, id_period, name, amt)"
                                mSql += " VALUES('" & r.Item("id") & "',"
                                mSql += "'" & id_period & "',"
                                mSql += "'" & Encode(name) & "',"
                                ' The amount is the punishment's p_stayhome_ismoneyamt converted
                                ' to Double and passed through Encode, so it is stored in encoded
                                ' form.
                                mSql += "'" & Encode(CDbl(r0.Item("p_stayhome_ismoneyamt"))) & "')"
                                Call dbSAVE(mSql)
                                addLog("PAYROLL", r.Item("id"), "เพิ่มรายการ [ " & name & " ] งวดที่ [ " & r.Item("name_period") & " ]")
                            End If
                        End If
                    Next
                End If
            Next
        End If

        e3 = dbSELECT("SELECT * FROM c_payroll_deduct WHERE id_period='" & id_period & "'")

        For Each r As DataRow In e3.Rows
            ' Names are stored encoded, so they are decoded in memory only; the LIKE filter and
            ' Substring below need the plain text, and this table is never written back.
            r.Item("name") = Decode(r.Item("name"))
        Next

        dv = New DataView(e3)
        dv.RowFilter = "name LIKE '%ลงโทษ-พักงาน-%'"
        ed = dv.ToTable
        dvFound = False
        For Each dr As DataRow In ed.Rows
            dvFound = False
            For Each r As DataRow In e0.Rows
                If dr.Item("name").ToString.Contains("ลงโทษ-พักงาน-") Then
                    ' The prefix "ลงโทษ-พักงาน-" is 13 characters, so this takes the next 8 as the
                    ' punishment id. A stored name with fewer than 8 characters after the prefix
                    ' makes Substring throw.
                    name = dr.Item("name").ToString.Substring(13, 8)
                    If name = r.Item("id") Then
                        dvFound = True
                        Exit For
                    End If
                End If
            Next
            If dvFound = False Then
                mSql = "DELETE FROM c_payroll_deduct"
                mSql += " WHERE id='" & dr.Item("id") & "'"
                mSql += " AND id_period='" & dr.Item("id_period") & "'"
                ' The decoded name is passed through Encode again to match the form that phase one
                ' inserted.
                mSql += " AND name='" & Encode(dr.Item("name")) & "'"
                Call dbSAVE(mSql)
            End If
        Next
    End Sub

    ''' <summary>
    ''' For each IncomePerEmp row with incomeID 1 or 6, this sets amt on the existing income rows of
    ''' the matching payroll record. incomeID 1 targets rows named "เงินเดือน" and 6 targets
    ''' "เงินรายวัน". Only UPDATE is issued, so an employee with no such row gets nothing.
    ''' </summary>
    Public Shared Sub syncPayroll_Salary(id_period As String)
        Dim e0 As DataTable
        Dim e As DataTable
        e0 = dbSELECT("SELECT * FROM IncomePerEmp WHERE (incomeID=1 OR incomeID=6)")
        If e0.Rows.Count <> 0 Then
            e = dbSELECT("SELECT id_emp, id, name_period FROM vc_payroll WHERE id_period='" & id_period & "'")
            For Each r0 As DataRow In e0.Rows
                For Each r As DataRow In e.Rows
                    ' The loop runs over every pair of source row and payroll record, so its cost
                    ' grows with both row counts.
                    If r0.Item("empID") = r.Item("id_emp") Then
                        mSql = "UPDATE c_payroll_income"
                        mSql += " SET amt='" & r0.Item("amount") & "'"
                        mSql += " WHERE id='" & r.Item("id") & "'"
                        If r0.Item("incomeID") = 1 Then
                            mSql += " AND name='" & Encode("เงินเดือน") & "'"
                        End If
                        If r0.Item("incomeID") = 6 Then
                            mSql += " AND name='" & Encode("เงินรายวัน") & "'"
                        End If
                        Call dbSAVE(mSql)
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Copies the current employee attributes from vHrEmp onto every c_payroll record of the period
    ''' whose id_emp equals the vHrEmp id.
    ''' </summary>
    Public Shared Sub syncPayroll_HrEmp(id_period As String)
        Dim e0 As DataTable
        Dim e As DataTable
        e0 = dbSELECT("SELECT * FROM vHrEmp")
        If e0.Rows.Count <> 0 Then
            e = dbSELECT("SELECT id_emp, id, name_period FROM vc_payroll WHERE id_period='" & id_period & "'")
            For Each r0 As DataRow In e0.Rows
                For Each r As DataRow In e.Rows
                    If r0.Item("id") = r.Item("id_emp") Then
                        mSql = "UPDATE c_payroll"
                        mSql += " SET plant='" & Encode(r0.Item("branch_name")) & "',"
                        ' dept, section, position, prefix and name_emp are stored as plain text
                        ' with single quotes doubled, while plant, shift and employ_status go
                        ' through Encode. Keep each column's form when adding fields.
                        mSql += "     dept='" & r0.Item("departmentName").ToString.Replace("'", "''") & "',"
                        mSql += "     section='" & r0.Item("sectionName").ToString.Replace("'", "''") & "',"
                        mSql += "     shift='" & Encode(r0.Item("workshift_name")) & "',"
                        mSql += "     employ_status='" & Encode(r0.Item("EmploymentStatus_Name")) & "',"
                        mSql += "     position='" & r0.Item("positionName").ToString.Replace("'", "''") & "',"
                        mSql += "     id_empcorp='" & r0.Item("empID") & "',"
                        mSql += "     prefix='" & r0.Item("namePrefixName").ToString.Replace("'", "''") & "',"
                        mSql += "     name_emp='" & r0.Item("name").ToString.Replace("'", "''") & "'"
                        mSql += " WHERE id='" & r.Item("id") & "'"
                        Call dbSAVE(mSql)
                    End If
                Next
            Next

        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the period's income rows. The loan-payout rows ("จ่ายเงินกู้-" prefix) are kept,
    ''' every income row of the period is deleted, the kept rows are re-inserted, and then one row
    ''' is added for each vIncomePerEmp entry of a matching employee. Any other row, including rows
    ''' that other subs update or replace by name, stays gone unless vIncomePerEmp supplies it
    ''' again.
    ''' </summary>
    Public Shared Sub syncPayroll_IncomeOther(id_period As String)
        Dim e As DataTable
        Dim e2 As DataTable
        Dim e3 As DataTable
        Dim dv As DataView

        e = dbSELECT("SELECT * FROM c_payroll_income WHERE id_period='" & id_period & "'")

        For Each r As DataRow In e.Rows
            r.Item("name") = Decode(r.Item("name"))
        Next

        dv = New DataView(e)
        dv.RowFilter = "name LIKE '%จ่ายเงินกู้-%'"
        e2 = dv.ToTable

        Call dbSAVE("DELETE FROM c_payroll_income WHERE id_period='" & id_period & "'")

        For Each r As DataRow In e2.Rows
            mSql = "INSERT INTO c_payroll_income(id, id_period, name, amt)"
            mSql += " VALUES('" & r.Item("id") & "',"
            mSql += "'" & r.Item("id_period") & "',"
            mSql += "'" & Encode(r.Item("name")) & "',"
            mSql += "'" & r.Item("amt") & "')"
            Call dbSAVE(mSql)
        Next


        e3 = dbSELECT("SELECT id_emp, id, name_period FROM vc_payroll WHERE id_period='" & id_period & "'")
        ' e2 is reused here for the source view; the kept loan rows are no longer needed.
        e2 = dbSELECT("SELECT * FROM vIncomePerEmp")
        For Each r2 As DataRow In e2.Rows
            For Each r3 As DataRow In e3.Rows
                If r2.Item("empID") = r3.Item("id_emp") Then
                    mSql = "INSERT INTO c_payroll_income(id, id_period, name, amt)"
                    mSql += " VALUES('" & r3.Item("id") & "',"
                    mSql += "'" & id_period & "',"
                    mSql += "'" & Encode(r2.Item("name")) & "',"
                    ' Each matching vIncomePerEmp row inserts its own record, so an employee with
                    ' several entries gets several income rows.
                    mSql += "'" & r2.Item("amount") & "')"
                    Call dbSAVE(mSql)
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Recomputes daily-wage income for employees with isDaily=1. The hourly rate is the value
    ''' hrDailyMoney returns divided by hrs_day. Hours are summed over the period's c_ta_detail
    ''' rows, each capped at hrs_day. For example, 400 / 8 gives 50 per hour, and wk of 8, 10 and 4
    ''' gives 8 + 8 + 4 = 20 hours, for 1000. The period's "เงินรายวัน" rows are then replaced.
    ''' </summary>
    Public Shared Sub syncPayroll_DailyMoneyActual(id_period As String)
        Dim e2 As DataTable
        Dim e1 As DataTable
        Dim e0 As DataTable
        e2 = dbSELECT("SELECT id AS id_emp, hrs_day, empID AS id_empcorp" & _
                      " FROM vHrEmp WHERE isDaily=1")
        If e2.Rows.Count = 0 Then
            ' no data
        Else

            For Each r2 As DataRow In e2.Rows
                r2.Item("id_empcorp") = Decode(r2.Item("id_empcorp"))
            Next

            e1 = dbSELECT("SELECT id_emp, id, name_period FROM vc_payroll WHERE id_period='" & id_period & "'")
            e2.Columns.Add("id", GetType(System.String))
            e2.Columns.Add("id_period", GetType(System.String))
            e2.Columns.Add("name", GetType(System.String))
            e2.Columns.Add("amt", GetType(System.Double))
            e2.Columns.Add("hrs", GetType(System.Int32))

            For Each r2 As DataRow In e2.Rows
                For Each r1 As DataRow In e1.Rows
                    If r1.Item("id_emp") = r2.Item("id_emp") Then
                        r2.Item("id") = r1.Item("id")
                        r2.Item("id_period") = id_period
                        r2.Item("name") = Encode("เงินรายวัน")
                        r2.Item("amt") = hrDailyMoney(r2.Item("id_empcorp")) / CDbl(r2.Item("hrs_day"))
                        r2.Item("hrs") = 0
                    End If
                Next
            Next

            ' Select returns an array, so deleting inside the loop is allowed. AcceptChanges then
            ' drops the deleted rows, which would otherwise throw when the later loops read their
            ' items.
            For Each r2 As DataRow In e2.Select("id IS NULL")
                r2.Delete()
            Next
            e2.AcceptChanges()

            e0 = dbSELECT("SELECT wk, id_emp AS id_empcorp" & _
                          " FROM c_ta_detail WHERE id_period='" & id_period & "'")
            For Each r2 As DataRow In e2.Rows
                For Each r0 As DataRow In e0.Rows
                    If r0.Item("id_empcorp") = r2.Item("id_empcorp") Then
                        ' Each attendance row adds at most hrs_day hours, so overtime beyond the
                        ' daily hours is not paid here.
                        If CInt(r0.Item("wk")) >= CInt(r2.Item("hrs_day")) Then
                            r2.Item("hrs") += CInt(r2.Item("hrs_day"))
                        Else
                            r2.Item("hrs") += CInt(r0.Item("wk"))
                        End If
                    End If
                Next
            Next
            For Each r2 As DataRow In e2.Rows
                r2.Item("amt") = CDbl(r2.Item("amt")) * CDbl(r2.Item("hrs"))
            Next
            ' Only the period's rows named "เงินรายวัน" are deleted, so other income rows stay.
            Call dbSAVE("DELETE FROM c_payroll_income WHERE id_period='" & id_period & "'" & _
                        " AND name='" & Encode("เงินรายวัน") & "'")
            For Each r2 As DataRow In e2.Rows
                mSql = "INSERT INTO c_payroll_income(id, id_period, name, amt)"
                mSql += " VALUES('" & r2.Item("id") & "',"
                mSql += "'" & r2.Item("id_period") & "',"
                mSql += "'" & r2.Item("name") & "',"
                mSql += "'" & Encode(CDbl(r2.Item("amt"))) & "')"
                Call dbSAVE(mSql)
            Next
        End If
    End Sub
End Class
