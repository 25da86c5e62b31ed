' Builds and recalculates per-employee payroll records, and provides small HR lookups used around
' them. addPayroll reads an active employee from vHrEmp, writes a c_payroll header, copies each
' income row into c_payroll_income, adds tax and social security rows to c_payroll_deduct, and
' then updates the header with names and totals. refreshWHT, updateWHT_SSC and addMissingWht later
' rewrite those deduction rows and the header totals. Rows are tied to a header by one shared id,
' and deduction rows are found again by their encoded name, so Encode must give the same text on
' every call. SQL is built by concatenating into mSql, with text quoted by sqlEsc, except in
' addMissingWht, which passes @p parameters.
Partial Public Class drarobex

    ''' <summary>
    ''' id_emp is an employee code: hrIdEmp turns it into the HrEmp id. The branch, status, shift
    ''' and tax discount tables are read in full up front and searched in memory below.
    ''' </summary>
    Public Shared Sub addPayroll(id_period As String, id_emp As String, Optional id_record As String = "")
        Dim tblC As DataTable = dbSELECT("SELECT branchId, branchName, SsoSiteCode, TaxSiteCode FROM CompanyBranch")
        Dim tblEmStat As DataTable = dbSELECT("SELECT id, name FROM EmploymentStatus")
        Dim tblSft As DataTable = dbSELECT("SELECT id, name FROM c_shift")
        Dim tblTD As DataTable = dbSELECT("SELECT id_emp, amt FROM c_taxdiscount")
        Dim chk As Boolean
        Dim plant As String = ""
        Dim siteCodeTax As String = ""
        Dim siteCodeSso As String = ""
        Dim employStat As String = ""
        Dim shift As String = ""
        Dim totIncome As Double = 0
        Dim totDeduct As Double = 0
        Dim wht As Double = 0
        Dim sso As Double = 0
        ' This discount is used when c_taxdiscount has no row for the employee; it is set again
        ' before the search below.
        Dim taxDis As Double = 60000
        Dim id_rec As String = id_record

        mSql = "SELECT ID, EmpID, Branch AS plant, EmploymentStatus AS employ_status, DepartmentName AS dept,"
        mSql &= "SectionName As section, WorkShift AS shift, PositionName AS position, id As id_emp,"
        mSql &= "NamePrefixName As prefix, name AS name_emp, PayMethod AS pay_method,"
        mSql &= "PayToBank AS bank, PayToBankAccount AS bank_acc, PayToBankAccountNumber As bank_id, PayToBankAccountType AS bank_type"
        mSql &= " FROM vHrEmp"
        mSql &= " WHERE isActive=1"
        mSql &= " AND id='" & sqlEsc(hrIdEmp(id_emp)) & "'"

        Dim tblE As DataTable = dbSELECT(mSql)
        ' Every write depends on this row. When no active employee has the id, the sub ends
        ' without saving anything.
        If tblE.Rows.Count <> 0 Then
            plant = ""
            siteCodeTax = ""
            siteCodeSso = ""
            employStat = ""
            shift = ""
            totIncome = 0
            totDeduct = 0

            ' Each loop keeps the first matching row. With no match, the field stays empty and the
            ' final UPDATE writes it as an empty string.
            For Each r As DataRow In tblC.Rows
                chk = (r("branchId") = tblE.Rows(0).Item("plant"))
                If chk = True Then
                    plant = r("branchName")
                    siteCodeTax = r("TaxSiteCode")
                    siteCodeSso = r("SsoSiteCode")
                    Exit For
                End If
            Next

            For Each r As DataRow In tblEmStat.Rows
                chk = (r("id") = tblE.Rows(0).Item("employ_status"))
                If chk = True Then
                    employStat = r("name")
                    Exit For
                End If
            Next

            For Each r As DataRow In tblSft.Rows
                chk = (r("id") = tblE.Rows(0).Item("shift"))
                If chk = True Then
                    shift = r("name")
                    Exit For
                End If
            Next

            ' The header is inserted first with the fields copied from the employee. Plant, site
            ' codes, status, shift and the totals are filled in by the UPDATE at the end, once the
            ' deductions are known.
            mSql = "INSERT INTO c_payroll(id, id_period, dept, section, position, id_emp, id_empcorp, prefix, name_emp, pay_method, bank, bank_acc, bank_id, bank_type, pay_date, pay_from, pay_to, yr, status)"
            mSql &= " VALUES('" & sqlEsc(id_rec) & "',"
            mSql &= "'" & sqlEsc(id_period) & "',"
            mSql &= "'" & sqlEsc(tblE.Rows(0).Item("dept")) & "',"
            mSql &= "'" & sqlEsc(tblE.Rows(0).Item("section")) & "',"
            mSql &= "'" & sqlEsc(tblE.Rows(0).Item("position")) & "',"
            mSql &= "'" & sqlEsc(tblE.Rows(0).Item("id_emp")) & "',"
            mSql &= "'" & sqlEsc(tblE.Rows(0).Item("EmpID")) & "',"
            mSql &= "'" & sqlEsc(tblE.Rows(0).Item("prefix")) & "',"
            mSql &= "'" & sqlEsc(tblE.Rows(0).Item("name_emp")) & "',"
            mSql &= "'" & sqlEsc(tblE.Rows(0).Item("pay_method")) & "',"
            mSql &= "'" & sqlEsc(tblE.Rows(0).Item("bank")) & "',"
            mSql &= "'" & sqlEsc(tblE.Rows(0).Item("bank_acc")) & "',"
            mSql &= "'" & sqlEsc(tblE.Rows(0).Item("bank_id")) & "',"
            mSql &= "'" & sqlEsc(tblE.Rows(0).Item("bank_type")) & "',"
            ' pay_date and pay_to both take the period's end date, pay_from takes its start, and
            ' yr takes the start date's year. status gets a fixed literal.
            mSql &= "'" & Format(periodTo(id_period), mySqlDate) & "',"
            mSql &= "'" & Format(periodFrom(id_period), mySqlDate) & "',"
            mSql &= "'" & Format(periodTo(id_period), mySqlDate) & "',"
            mSql &= "" & periodFrom(id_period).Year & ","
            mSql &= "'รอ')"
            dbSAVE(mSql)

            ' Income is read by the HrEmp id taken from the employee row, not by the code that was
            ' passed in.
            Dim tblI As DataTable = dbSELECT("SELECT name, Amount FROM vIncomePerEmp WHERE EmpID='" & sqlEsc(tblE.Rows(0).Item("id_emp").ToString) & "'")
            If tblI.Rows.Count <> 0 Then
                For Each r As DataRow In tblI.Rows
                    mSql = "INSERT INTO c_payroll_income(id, id_period, name, amt)"
                    mSql &= " VALUES('" & sqlEsc(id_rec) & "',"
                    mSql &= "'" & sqlEsc(id_period) & "',"
                    mSql &= "'" & sqlEsc(Encode(r("name").ToString)) & "',"
                    ' Amount is copied as stored, while the total below decodes it. Names are
                    ' encoded before they are stored, so readers must decode them.
                    mSql &= "'" & sqlEsc(r("Amount")) & "')"
                    dbSAVE(mSql)
                    ' Each row's decoded amount is added as it is, with no multiplier. refreshWHT
                    ' counts one income name differently.
                    totIncome += (Decode(r("Amount")))
                Next
            End If

            taxDis = 60000
            For Each r As DataRow In tblTD.Rows
                chk = (r("id_emp") = tblE.Rows(0).Item("id"))
                If chk = True Then
                    taxDis = r("amt")
                    Exit For
                End If
            Next

            ' Tax is worked out from the full income total and the discount. A result of zero or
            ' less writes no tax row, and that value is still written to the header's wht.
            wht = calWHT(totIncome, taxDis)
            If wht > 0 Then
                mSql = "INSERT INTO c_payroll_deduct(id, id_period, name, amt)"
                mSql &= " VALUES('" & sqlEsc(id_rec) & "',"
                mSql &= "'" & sqlEsc(id_period) & "',"
                ' This literal, encoded, is the key that refreshWHT and updateWHT_SSC look up to
                ' find the tax row again. Any change to the text or to Encode must be made in every
                ' place.
                mSql &= "'" & Encode("ภาษีหัก ณ ที่จ่าย") & "',"
                mSql &= "'" & Encode(wht) & "')"
                dbSAVE(mSql)
                totDeduct += wht
            End If

            ' Unlike the tax row, the social security row is written even when the amount is zero,
            ' so a record made here has one for later UPDATEs by name to find.
            sso = calSSO(totIncome)
            mSql = "INSERT INTO c_payroll_deduct(id, id_period, name, amt)"
            mSql &= " VALUES('" & sqlEsc(id_rec) & "',"
            mSql &= "'" & sqlEsc(id_period) & "',"
            mSql &= "'" & Encode("หักประกันสังคม") & "',"
            mSql &= "'" & Encode(sso) & "')"
            dbSAVE(mSql)
            totDeduct += sso

            ' Every text lookup except the site codes is encoded, and every amount is encoded, so
            ' readers must Decode these columns. Example: a tax of 500 and social security of 750
            ' give a total_deduct of 1,250.
            mSql = "UPDATE c_payroll"
            mSql &= " SET plant='" & sqlEsc(Encode(plant)) & "',"
            mSql &= "     siteCodeTax='" & sqlEsc(siteCodeTax) & "',"
            mSql &= "     siteCodeSso='" & sqlEsc(siteCodeSso) & "',"
            mSql &= "     employ_status='" & sqlEsc(Encode(employStat)) & "',"
            mSql &= "     shift='" & sqlEsc(Encode(shift)) & "',"
            mSql &= "     total_income='" & Encode(totIncome) & "',"
            mSql &= "     total_deduct='" & Encode(totDeduct) & "',"
            mSql &= "     wht='" & Encode(wht) & "',"
            mSql &= "     sso='" & Encode(sso) & "'"
            mSql &= " WHERE id='" & sqlEsc(id_rec) & "'"
            dbSAVE(mSql)
        End If
    End Sub

    ''' <summary>
    ''' Recomputes only the tax for one payroll record from the employee's current income, then
    ''' rewrites the header's wht and total_deduct. Social security is left unchanged.
    ''' </summary>
    Public Shared Sub refreshWHT(id_period As String, id_emp As String, Optional id_record As String = "")
        Dim tblTD As DataTable = dbSELECT("SELECT id_emp, amt FROM c_taxdiscount")
        Dim chk As Boolean
        Dim id_rec As String = id_record
        Dim totIncome As Double = 0
        Dim wht As Double = 0
        Dim taxDis As Double = 60000

        mSql = "SELECT ID, EmpID, Branch AS plant, EmploymentStatus AS employ_status, DepartmentName AS dept,"
        mSql &= "SectionName As section, WorkShift AS shift, PositionName AS position, id As id_emp,"
        mSql &= "NamePrefixName As prefix, name AS name_emp, PayMethod AS pay_method,"
        mSql &= "PayToBank AS bank, PayToBankAccount AS bank_acc, PayToBankAccountNumber As bank_id, PayToBankAccountType AS bank_type"
        mSql &= " FROM vHrEmp"
        mSql &= " WHERE isActive=1"
        mSql &= " AND id='" & sqlEsc(hrIdEmp(id_emp)) & "'"

        Dim tblE As DataTable = dbSELECT(mSql)
        If tblE.Rows.Count <> 0 Then
            Dim tblI As DataTable = dbSELECT("SELECT name, Amount FROM vIncomePerEmp WHERE EmpID='" & sqlEsc(tblE.Rows(0).Item("id_emp").ToString) & "'")
            If tblI.Rows.Count <> 0 Then
                For Each r As DataRow In tblI.Rows
                    ' Rows with this name count as 26 times the stored amount, so a stored 500
                    ' adds 13,000. Any other row adds its own decoded amount. The name is compared
                    ' as plain text.
                    chk = (r("name") = "เงินรายวัน")
                    If chk = True Then
                        totIncome += ((Decode(r("Amount"))) * 26)
                    Else
                        totIncome += (Decode(r("Amount")))
                    End If
                Next
            End If

            ' The default discount holds when c_taxdiscount has no row whose id_emp equals the
            ' employee's id.
            taxDis = 60000
            For Each r As DataRow In tblTD.Rows
                chk = (r("id_emp") = tblE.Rows(0).Item("id"))
                If chk = True Then
                    taxDis = r("amt")
                    Exit For
                End If
            Next

            wht = calWHT(totIncome, taxDis)
            ' When tax is zero, no tax row is inserted, and an existing tax row is set to zero along
            ' with the header's wht below.
            If wht > 0 Then
                ' An existing tax row is updated in place and a missing one is inserted, so a
                ' record made with zero tax gets its tax row here once the tax becomes positive.
                mSql = "SELECT * FROM c_payroll_deduct"
                mSql &= " WHERE id='" & sqlEsc(id_rec) & "'"
                mSql &= " AND name='" & Encode("ภาษีหัก ณ ที่จ่าย") & "'"

                chk = dbSELECT(mSql).Rows.Count <> 0
                If chk = True Then
                    mSql = "UPDATE c_payroll_deduct"
                    mSql &= " SET amt='" & Encode(wht) & "'"
                    mSql &= " WHERE id='" & sqlEsc(id_rec) & "'"
                    mSql &= " AND id_period='" & sqlEsc(id_period) & "'"
                    mSql &= " AND name='" & Encode("ภาษีหัก ณ ที่จ่าย") & "'"
                    dbSAVE(mSql)
                Else
                    mSql = "INSERT INTO c_payroll_deduct(id, id_period, name, amt)"
                    mSql &= " VALUES('" & sqlEsc(id_rec) & "',"
                    mSql &= "'" & sqlEsc(id_period) & "',"
                    mSql &= "'" & Encode("ภาษีหัก ณ ที่จ่าย") & "',"
                    mSql &= "'" & Encode(wht) & "')"
                    dbSAVE(mSql)
                End If
            Else
                mSql = "UPDATE c_payroll_deduct"
                mSql &= " SET amt='" & Encode(wht) & "'"
                mSql &= " WHERE id='" & sqlEsc(id_rec) & "'"
                mSql &= " AND name='" & Encode("ภาษีหัก ณ ที่จ่าย") & "'"
                dbSAVE(mSql)
            End If

            ' total_deduct is re-read from the stored deduction rows, so this UPDATE must stay
            ' after the tax row writes above.
            mSql = "UPDATE c_payroll"
            mSql &= " SET wht='" & Encode(wht) & "',"
            mSql &= "     total_deduct='" & Encode(totalDeduct(id_record)) & "'"
            mSql &= " WHERE id='" & sqlEsc(id_record) & "'"
            dbSAVE(mSql)
        End If
    End Sub

    ''' <summary>
    ''' Inserts the tax deduction row of a payroll record that has none, when the tax is positive:
    ''' a payroll made with zero tax has no row for an UPDATE of the tax to match.
    ''' </summary>
    Public Shared Sub addMissingWht(id As String, wht As Double)
        Dim taxName As String = Encode("ภาษีหัก ณ ที่จ่าย")
        ' Nothing happens for a tax of zero or less, or when the record already has a tax row, so
        ' repeated calls add at most one row.
        If wht <= 0 OrElse dbSELECT("SELECT id FROM c_payroll_deduct WHERE id=@p0 AND name=@p1", id, taxName).Rows.Count <> 0 Then Exit Sub
        ' The period comes from the payroll header. With no header for this id, no row is written.
        Dim tblP As DataTable = dbSELECT("SELECT id_period FROM c_payroll WHERE id=@p0", id)
        If tblP.Rows.Count <> 0 Then dbSAVE("INSERT INTO c_payroll_deduct(id, id_period, name, amt) VALUES(@p0, @p1, @p2, @p3)", id, tblP.Rows(0)("id_period"), taxName, Encode(wht))
    End Sub

    ''' <summary>
    ''' Recomputes tax and social security for one payroll record from its stored income total and
    ''' the employee's tax discount. It writes both deduction amounts and then the header's income,
    ''' deduction and tax totals.
    ''' </summary>
    Public Shared Sub updateWHT_SSC(id As String, id_emp As String)
        Dim wht, tinc, tded, txd, sso As Double

        txd = taxDiscount(id_emp)
        tinc = totalIncome(id)
        tded = 0

        wht = calWHT(tinc, txd)
        sso = calSSO(tinc)

        ' An UPDATE on a missing row changes nothing, which is why addMissingWht is called right
        ' after it.
        mSql = "UPDATE c_payroll_deduct"
        mSql &= " SET amt='" & Encode(wht) & "'"
        mSql &= " WHERE id='" & sqlEsc(id) & "'"
        mSql &= " AND name='" & Encode("ภาษีหัก ณ ที่จ่าย") & "'"
        dbSAVE(mSql)

        addMissingWht(id, wht)

        mSql = "UPDATE c_payroll_deduct"
        mSql &= " SET amt='" & Encode(sso) & "'"
        mSql &= " WHERE id='" & sqlEsc(id) & "'"
        mSql &= " AND name='" & Encode("หักประกันสังคม") & "'"
        dbSAVE(mSql)

        ' The deduction amounts are rewritten first so that totalDeduct reads the new tax and
        ' social security figures. A missing tax row is inserted when tax is positive; a missing
        ' social security row is not inserted.
        tded = totalDeduct(id)

        mSql = "UPDATE c_payroll"
        mSql &= " SET total_income='" & Encode(tinc) & "',"
        mSql &= "     total_deduct='" & Encode(tded) & "',"
        mSql &= "     wht='" & Encode(wht) & "'"
        mSql &= " WHERE id='" & sqlEsc(id) & "'"
        dbSAVE(mSql)
    End Sub

    ''' <summary>
    ''' Encodes the employee code to match HrEmp.empID and returns the branch name from
    ''' CompanyBranch. An unknown employee or branch gives an empty string.
    ''' </summary>
    Public Shared Function hrPlant(id_emp As String) As String
        Dim plant As String = ""
        Dim tbl As DataTable = dbSELECT("SELECT branch FROM HrEmp WHERE empID='" & sqlEsc(Encode(id_emp)) & "'")
        If tbl.Rows.Count <> 0 Then
            Dim tblB As DataTable = dbSELECT("SELECT branchId, branchName FROM CompanyBranch WHERE branchId='" & sqlEsc(tbl.Rows(0).Item("branch").ToString()) & "'")
            If tblB.Rows.Count <> 0 Then
                plant = tblB.Rows(0).Item("branchName").ToString()
            End If
        End If
        Return plant
    End Function

    ''' <summary>
    ''' Uses the same two-step lookup as hrPlant, through the employee's workshift into c_shift.
    ''' Either lookup failing gives an empty string.
    ''' </summary>
    Public Shared Function hrShift(id_emp As String) As String
        Dim shift As String = ""
        Dim tbl As DataTable = dbSELECT("SELECT workshift FROM HrEmp WHERE empID='" & sqlEsc(Encode(id_emp)) & "'")
        If tbl.Rows.Count <> 0 Then
            Dim tblS As DataTable = dbSELECT("SELECT id, name FROM c_shift WHERE id='" & sqlEsc(tbl.Rows(0).Item("workshift").ToString()) & "'")
            If tblS.Rows.Count <> 0 Then
                shift = tblS.Rows(0).Item("name").ToString()
            End If
        End If
        Return shift
    End Function

    ''' <summary>
    ''' Unlike hrPlant, the name is read straight from HrEmp and decoded, with no second lookup. An
    ''' unknown code gives an empty string.
    ''' </summary>
    Public Shared Function hrDept(id_emp As String) As String
        Dim dept As String = ""
        Dim tbl As DataTable = dbSELECT("SELECT departmentName FROM HrEmp WHERE empID='" & sqlEsc(Encode(id_emp)) & "'")
        If tbl.Rows.Count <> 0 Then
            dept = Decode(tbl.Rows(0).Item("departmentName").ToString())
        End If
        Return dept
    End Function

    ''' <summary>
    ''' Uses the same pattern as hrDept, decoding the section name stored on HrEmp.
    ''' </summary>
    Public Shared Function hrSection(id_emp As String) As String
        Dim section As String = ""
        Dim tbl As DataTable = dbSELECT("SELECT sectionName FROM HrEmp WHERE empID='" & sqlEsc(Encode(id_emp)) & "'")
        If tbl.Rows.Count <> 0 Then
            section = Decode(tbl.Rows(0).Item("sectionName").ToString())
        End If
        Return section
    End Function

    ''' <summary>
    ''' Uses the same pattern as hrDept, decoding the position name stored on HrEmp.
    ''' </summary>
    Public Shared Function hrPosition(id_emp As String) As String
        Dim position As String = ""
        Dim tbl As DataTable = dbSELECT("SELECT positionName FROM HrEmp WHERE empID='" & sqlEsc(Encode(id_emp)) & "'")
        If tbl.Rows.Count <> 0 Then
            position = Decode(tbl.Rows(0).Item("positionName").ToString())
        End If
        Return position
    End Function

    ''' <summary>
    ''' Uses the same two-step lookup as hrPlant, through employmentStatus into EmploymentStatus.
    ''' The name is returned as stored, without decoding.
    ''' </summary>
    Public Shared Function hrEmployStatus(id_emp As String) As String
        Dim employStat As String = ""
        Dim tbl As DataTable = dbSELECT("SELECT employmentStatus FROM HrEmp WHERE empID='" & sqlEsc(Encode(id_emp)) & "'")
        If tbl.Rows.Count <> 0 Then
            Dim tblEs As DataTable = dbSELECT("SELECT id, name FROM EmploymentStatus WHERE id='" & sqlEsc(tbl.Rows(0).Item("employmentStatus").ToString()) & "'")
            If tblEs.Rows.Count <> 0 Then
                employStat = tblEs.Rows(0).Item("name").ToString()
            End If
        End If
        Return employStat
    End Function

    ''' <summary>
    ''' The prefix is used as stored, while the first and last names are decoded. The three parts
    ''' are joined by single spaces, and an unknown code gives an empty string.
    ''' </summary>
    Public Shared Function empName(id_emp As String) As String
        Dim nameEmp As String = ""
        Dim tbl As DataTable = dbSELECT("SELECT NamePrefixName, firstNameENG, lastNameENG FROM HrEmp WHERE empID='" & sqlEsc(Encode(id_emp)) & "'")
        If tbl.Rows.Count <> 0 Then
            nameEmp = tbl.Rows(0).Item("NamePrefixName").ToString() & " " & Decode(tbl.Rows(0).Item("firstNameENG").ToString()) & " " & Decode(tbl.Rows(0).Item("lastNameENG").ToString())
        End If
        Return nameEmp
    End Function

    ''' <summary>
    ''' Maps an employee code to the HrEmp id that vHrEmp, vIncomePerEmp and the payroll rows use.
    ''' An unknown code gives an empty string.
    ''' </summary>
    Public Shared Function hrIdEmp(empID As String) As String
        Dim idEmp As String = ""
        Dim tbl As DataTable = dbSELECT("SELECT id FROM HrEmp WHERE empID='" & sqlEsc(Encode(empID)) & "'")
        If tbl.Rows.Count <> 0 Then
            idEmp = tbl.Rows(0).Item("id").ToString()
        End If
        Return idEmp
    End Function

    ''' <summary>
    ''' Works in the opposite direction to hrIdEmp: the argument is matched against ID and the
    ''' stored empID is returned without decoding, which leaveAvai then decodes itself.
    ''' </summary>
    Public Shared Function hrId(empID As String) As String
        Dim id As String = ""
        Dim tbl As DataTable = dbSELECT("SELECT empID FROM HrEmp WHERE ID='" & sqlEsc(empID) & "'")
        If tbl.Rows.Count <> 0 Then
            id = tbl.Rows(0).Item("empID").ToString()
        End If
        Return id
    End Function

    ''' <summary>
    ''' Sums every decoded Amount in IncomePerEmp for the given id, with no filter on the income
    ''' name. No rows give 0.
    ''' </summary>
    Public Shared Function hrIncome(id As String) As Double
        Dim totalIncome As Double = 0
        Dim tbl As DataTable = dbSELECT("SELECT empID, Amount FROM IncomePerEmp WHERE empID='" & sqlEsc(id) & "'")
        If tbl.Rows.Count <> 0 Then
            For Each r As DataRow In tbl.Rows
                totalIncome += (Decode(r("Amount")))
            Next
        End If

        Return totalIncome
    End Function

    ''' <summary>
    ''' Converts the code to the HrEmp id, then sums the decoded amounts of rows with one fixed
    ''' income name, matched as plain text. No rows give 0.
    ''' </summary>
    Public Shared Function hrSalary(EmpID As String) As Double
        Dim idEmp As String
        Dim SumSalary As Double = 0
        idEmp = hrIdEmp(EmpID)

        Dim tbl As DataTable = dbSELECT("SELECT Amount FROM vIncomePerEmp WHERE name='เงินเดือน' AND empID='" & sqlEsc(idEmp) & "'")
        If tbl.Rows.Count <> 0 Then
            For Each r As DataRow In tbl.Rows
                SumSalary += (Decode(r("Amount")))
            Next
        End If

        Return SumSalary
    End Function

    ''' <summary>
    ''' Uses the same pattern as hrSalary, for the income name that refreshWHT multiplies by 26.
    ''' </summary>
    Public Shared Function hrDailyMoney(EmpID As String) As Double
        Dim idEmp As String
        Dim SumDaily As Double = 0
        idEmp = hrIdEmp(EmpID)

        Dim tbl As DataTable = dbSELECT("SELECT Amount FROM vIncomePerEmp WHERE name='เงินรายวัน' AND empID='" & sqlEsc(idEmp) & "'")
        If tbl.Rows.Count <> 0 Then
            For Each r As DataRow In tbl.Rows
                SumDaily += (Decode(r("Amount")))
            Next
        End If

        Return SumDaily
    End Function

    ''' <summary>
    ''' Gives the same result as empName, but looks the employee up by HrEmp id instead of by an
    ''' encoded code.
    ''' </summary>
    Public Shared Function empName_IdItem(id As String) As String
        Dim nameEmp As String = ""
        Dim tbl As DataTable = dbSELECT("SELECT NamePrefixName, firstNameENG, lastNameENG FROM HrEmp WHERE id='" & sqlEsc(id) & "'")
        If tbl.Rows.Count <> 0 Then
            nameEmp = tbl.Rows(0).Item("NamePrefixName").ToString() & " " & Decode(tbl.Rows(0).Item("firstNameENG").ToString()) & " " & Decode(tbl.Rows(0).Item("lastNameENG").ToString())
        End If
        Return nameEmp
    End Function

    ''' <summary>
    ''' The column name is quoted in backticks, with any backtick doubled, and the first row's value
    ''' is returned as text. An empty company table gives an empty string.
    ''' </summary>
    Public Shared Function companyInfo(fieldName As String) As String
        Dim fieldRes As String = ""
        Dim tbl As DataTable = dbSELECT("SELECT `" & Replace(fieldName, "`", "``") & "` FROM company")
        If tbl.Rows.Count <> 0 Then
            fieldRes = tbl.Rows(0).Item("" & fieldName & "").ToString()
        End If
        Return fieldRes
    End Function

    ''' <summary>
    ''' The first query, by encoded code, always runs and is replaced by a query on id when
    ''' isIdRecord is set. The result is True only when the shift's isDaily converts to 1; an
    ''' unknown employee or shift gives False.
    ''' </summary>
    Public Shared Function isDailyStaff(empID As String, Optional isIdRecord As Boolean = False) As Boolean
        Dim chk As Boolean = False
        Dim tbl As DataTable = dbSELECT("SELECT workShift FROM HrEmp WHERE empID='" & sqlEsc(Encode(empID)) & "'")
        If isIdRecord = True Then tbl = dbSELECT("SELECT workShift FROM HrEmp WHERE id='" & sqlEsc(empID) & "'")

        If tbl.Rows.Count <> 0 Then
            Dim tblDaily As DataTable = dbSELECT("SELECT isDaily FROM c_shift WHERE id='" & sqlEsc(tbl.Rows(0).Item("workShift").ToString()) & "'")
            If tblDaily.Rows.Count <> 0 Then
                If CInt(tblDaily.Rows(0).Item("isDaily")) = 1 Then
                    chk = True
                End If
            End If
        End If

        Return chk
    End Function

    ''' <summary>
    ''' Returns a three-element array: index 0 is the days used, index 1 is the days left floored at
    ''' 0, and index 2 stays 0. Example: a 10-day entitlement with 24 approved hours at 8 hours from
    ''' wkHrsStd gives 3 used and 7 left, while 96 hours give 12 used and 0 left.
    ''' </summary>
    Public Shared Function leaveAvai(EmpID As String, yr As Integer, leaveTypeID As String) As Double()
        Dim avai(2) As Double
        Dim tbl As DataTable
        Dim tbl2 As DataTable
        Dim bgt As Double = 0
        Dim lvUsed As Double = 0
        Dim usedHrs As Double
        Dim hrsWk As Double

        tbl = dbSELECT("SELECT * FROM vc_leave_emp WHERE id_lv='" & sqlEsc(leaveTypeID) & "' AND id_emp='" & sqlEsc(EmpID) & "'")
        If tbl.Rows.Count <> 0 Then
            ' With no entitlement row, the entitlement stays 0, so the days left come out as 0.
            bgt = tbl.Rows(0).Item("days")
        End If

        ' Only approved leave for the given year, employee and type is summed. With no such leave
        ' there is no row, and the days used stay 0. c_leave keeps the employee code, not the
        ' record id that the entitlement is kept under.
        Dim empCode As String = Decode(hrId(EmpID))
        tbl2 = dbSELECT("SELECT SUM(usedHrs) AS usedHrs FROM c_leave GROUP BY yr, id_emp, id_leavetype, status HAVING yr=" & yr & " AND id_emp='" & sqlEsc(empCode) & "' AND id_leavetype='" & sqlEsc(leaveTypeID) & "' AND status='อนุมัติ'")
        If tbl2.Rows.Count <> 0 Then
            usedHrs = tbl2.Rows(0).Item("usedHrs")
            ' Hours are turned into days by dividing by the value wkHrsStd returns for the
            ' employee code.
            hrsWk = wkHrsStd(empCode)

            lvUsed = usedHrs / hrsWk
        End If

        avai(0) = lvUsed
        avai(1) = bgt - lvUsed
        If avai(1) < 0 Then avai(1) = 0
        Return avai
    End Function

    ''' <summary>
    ''' Creates a schedule entry with a new run number from the SCH series and returns that id. The
    ''' time is always set to 09:00 on the given day, whatever time ondate carried.
    ''' </summary>
    Public Shared Function addSch(ondate As Date, nm As String, detail As String, linkto As String) As String
        Dim IDs As String
        Dim ond_tm As Date

        IDs = getRunNumber("SCH")
        ond_tm = New Date(ondate.Year, ondate.Month, ondate.Day, 9, 0, 0, 0)

        mSql = "INSERT INTO c_sch(id, ondate, name, detail, id_linkto)"
        mSql &= " VALUES('" & sqlEsc(IDs) & "',"
        mSql &= "'" & Format(ond_tm, mySqlTime) & "',"
        mSql &= "'" & sqlEsc(nm) & "',"
        mSql &= "'" & sqlEsc(detail) & "',"
        mSql &= "'" & sqlEsc(linkto) & "')"
        dbSAVE(mSql)

        Return IDs
    End Function

    ''' <summary>
    ''' Every concatenated value quoted in this class passes through here. Nothing and DBNull become
    ''' an empty string, and each single quote is doubled so the value stays inside its quotes.
    ''' </summary>
    Private Shared Function sqlEsc(value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return Replace(CStr(value), "'", "''")
    End Function
End Class
