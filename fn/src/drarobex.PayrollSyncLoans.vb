Partial Public Class drarobex

  ''' <summary>
  ''' Puts each open auto-paid loan into the period's payroll as an income line carrying its unpaid
  ''' balance, then removes loan income lines of the period whose loan is no longer in that open
  ''' set. dPayroll and dLines are read once before any write, so lines inserted during this call
  ''' are not seen by the matching or removal steps.
  ''' </summary>
  Public Shared Sub syncPayroll_LoanPaid(ByVal id_period As String)
    Dim dPayroll As DataTable = dbSELECT("SELECT DISTINCT id_period, id_emp, id FROM c_payroll WHERE id_period='" & id_period & "'")
    Dim dLines As DataTable = dbSELECT("SELECT DISTINCT id, id_period, name FROM c_payroll_income WHERE id_period='" & id_period & "'")
    Dim dLoan, dUpdate As DataTable
    Dim v, vv As DataRow
    Dim dv As DataView
    Dim vName As String = ""
    Dim isFound As Boolean = False

    ' Only loans flagged for automatic payment and not yet fully paid out are synced. A loan whose
    ' total_paid has reached total_loan drops out here, and its line is deleted in the removal
    ' pass below.
    mSql = "SELECT * FROM c_loan"
    mSql &= " WHERE isAutoPaid=1"
    mSql &= " AND total_paid < total_loan"

    dLoan = dbSELECT(mSql)

    For Each v In dLoan.Rows

      ' The line name links a payroll line back to its loan: the prefix, then the loan id, a colon
      ' and the loan name. The removal pass reads the id back from fixed character offsets, so the
      ' prefix text and the id length must stay as they are.
      vName = "จ่ายเงินกู้-" & v("id") & ":" & v("name_loan")

      For Each vv In dPayroll.Rows

        ' One loan can match several payroll rows of the same employee in the period, and each
        ' matching row gets its own line.
        If vv("id_emp") = v("id_emp") Then

          ' A line counts as existing when any income line of the period has the same decoded
          ' name. The payroll id of that line is not compared.
          isFound = False
          For Each vl As DataRow In dLines.Rows
            If vName = Decode(vl("name")) And id_period = vl("id_period") Then
              isFound = True
              Exit For
            End If
          Next

          If Not isFound Then
            'ถ้าไม่พบ payroll รายการนี้
            'ให้เพิ่ม payroll รายการนี้
            mSql = "INSERT INTO c_payroll_income(id, id_period, name, amt)"
            mSql &= " VALUES('" & vv("id") & "',"
            mSql &= "'" & id_period & "',"
            mSql &= "'" & Encode(vName) & "',"
            ' The amount is the whole remaining balance, written through Encode like every amount
            ' in these tables. For example, total_loan 10000 and total_paid 4000 give 6000.
            mSql &= "'" & Encode(CDbl(v("total_loan")) - CDbl(v("total_paid"))) & "')"
            dbSAVE(mSql)
          Else
            'ถ้าพบ payroll รายการนี้
            'ให้ update ยอดค้าง
            mSql = "UPDATE c_payroll_income"
            ' Re-running the sync in the same period overwrites the amount with the current
            ' balance instead of adding a second line.
            mSql &= " SET amt='" & Encode(CDbl(v("total_loan")) - CDbl(v("total_paid"))) & "'"
            mSql &= " WHERE id='" & vv("id") & "'"
            mSql &= " AND id_period='" & id_period & "'"
            mSql &= " AND name='" & Encode(vName) & "'"
            dbSAVE(mSql)

          End If

        End If

      Next

    Next

    ' Names are decoded in memory only, so that the DataView filter below can match the plain
    ' prefix text. The decoded values are not written back to the table.
    For Each v In dLines.Rows
      v("name") = Decode(v("name"))
    Next

    dv = New DataView(dLines)
    dv.RowFilter = "name LIKE '%จ่ายเงินกู้-%'"
    dUpdate = dv.ToTable

    For Each v In dUpdate.Rows

      isFound = False
      For Each vb As DataRow In dLoan.Rows

        If v("name").ToString.Contains("จ่ายเงินกู้") Then

          ' The prefix is 12 characters, so this takes the 8 characters right after it as the loan
          ' id. A shorter name throws ArgumentOutOfRangeException, and an id of another length
          ' will not compare equal.
          Dim vId As String = v("name").ToString.Substring(12, 8)

          If vId = vb("id") Then
            isFound = True
            Exit For
          End If

        End If

      Next

      ' A line whose id matches no loan in dLoan belongs to a loan that is fully paid or no longer
      ' auto-paid, so it is removed from the period.
      If Not isFound Then
        mSql = "DELETE FROM c_payroll_income"
        mSql &= " WHERE id='" & v("id") & "'"
        mSql &= " AND id_period='" & v("id_period") & "'"
        ' The decoded name is encoded again so that the WHERE clause compares against the stored
        ' form.
        mSql &= " AND name='" & Encode(v("name")) & "'"
        dbSAVE(mSql)
      End If

    Next

  End Sub

  ''' <summary>
  ''' Handles repayments the way syncPayroll_LoanPaid handles payouts: each auto-deducted loan that
  ''' has been paid out and not fully returned gets a deduction line, or has its line updated, for
  ''' each matching payroll row of the period. It has no pass that removes stale lines.
  ''' </summary>
  Public Shared Sub syncPayroll_LoanReturn(ByVal id_period As String)
    Dim dPayroll As DataTable = dbSELECT("SELECT DISTINCT id_period, id_emp, id FROM c_payroll WHERE id_period='" & id_period & "'")
    Dim dLines As DataTable = dbSELECT("SELECT DISTINCT id, id_period, name FROM c_payroll_deduct WHERE id_period='" & id_period & "'")
    Dim dLoan As DataTable
    Dim v, vv As DataRow
    Dim vName As String = ""
    Dim iAmt As Double = 0.0R
    Dim isFound As Boolean = False

    ' A loan must have money paid out (total_paid > 0) before any repayment is deducted, and it
    ' stops being synced once total_return reaches total_loan.
    dLoan = dbSELECT("SELECT * FROM c_loan WHERE isAutoDeduct=1 AND total_paid > 0 AND total_return < total_loan")

    For Each v In dLoan.Rows

      ' Uses the same naming scheme as the income side, with the repayment prefix.
      ' syncPayroll_UpdateLoanReturn reads the loan id back from the 8 characters after this
      ' 12-character prefix.
      vName = "ชำระเงินกู้-" & v("id") & ":" & v("name_loan")

      For Each vv In dPayroll.Rows

        If vv("id_emp") = v("id_emp") Then

          isFound = False
          For Each vl As DataRow In dLines.Rows
            If vName = Decode(vl("name")) And id_period = vl("id_period") Then
              isFound = True
              Exit For
            End If
          Next

          iAmt = v("amt_deduct")
          ' The deduction is the instalment amt_deduct, cut down to what is still owed on the
          ' amount paid out. For example, amt_deduct 1000, total_paid 5000 and total_return 4500
          ' give 500.
          If ((CDbl(v("total_paid")) - CDbl(v("total_return"))) < CDbl(v("amt_deduct"))) Then iAmt = CDbl(v("total_paid")) - CDbl(v("total_return"))

          If Not isFound Then
            'ถ้าไม่พบ payroll รายการนี้
            'ให้เพิ่ม payroll รายการนี้
            mSql = "INSERT INTO c_payroll_deduct(id, id_period, name, amt)"
            mSql &= " VALUES('" & vv("id") & "',"
            mSql &= "'" & id_period & "',"
            mSql &= "'" & Encode(vName) & "',"
            mSql &= "'" & Encode(iAmt) & "')"
            dbSAVE(mSql)
          Else
            'ถ้าพบ payroll รายการนี้
            'ให้ update ยอดค้าง
            mSql = "UPDATE c_payroll_deduct"
            mSql &= " SET amt='" & Encode(iAmt) & "'"
            mSql &= " WHERE id='" & vv("id") & "'"
            mSql &= " AND id_period='" & id_period & "'"
            mSql &= " AND name='" & Encode(vName) & "'"
            dbSAVE(mSql)

          End If

        End If

      Next

    Next

  End Sub

  ''' <summary>
  ''' Applies the period's loan income lines back to the loans. For each loan not yet fully paid,
  ''' every income line carrying its id adds its decoded amount to total_paid and writes a row to
  ''' c_loan_detail. Nothing here marks the period as applied, so each call adds the amounts again.
  ''' </summary>
  Public Shared Sub syncPayroll_UpdateLoanPaid(ByVal id_period As String)
    Dim dPayroll As DataTable = dbSELECT("SELECT * FROM vc_payroll_income WHERE id_period='" & id_period & "'")
    Dim dUpdate, dLoan As DataTable
    Dim va, vb As DataRow
    Dim dv As DataView

    For Each v As DataRow In dPayroll.Rows
      v("name") = Decode(v("name"))
    Next

    dv = New DataView(dPayroll)
    dv.RowFilter = "name LIKE '%จ่ายเงินกู้-%'"
    dUpdate = dv.ToTable

    ' Only loans still below total_loan are updated, so a line for a loan that is already fully
    ' paid changes nothing.
    dLoan = dbSELECT("SELECT * FROM c_loan WHERE total_paid < total_loan")

    For Each va In dLoan.Rows

      For Each vb In dUpdate.Rows

        If vb("name").ToString.Contains("จ่ายเงินกู้") Then

          ' Uses the same fixed offset as syncPayroll_LoanPaid: 12 prefix characters, then an
          ' 8-character loan id.
          Dim vId As String = vb("name").ToString.Substring(12, 8)

          If vId = va("id") Then

            mSql = "UPDATE c_loan"
            mSql &= " SET total_paid = total_paid + " & CDbl(Decode(vb("amt")))
            ' The update is keyed by the employee of the payroll line and the loan id, so a loan
            ' id on another employee's line changes nothing.
            mSql &= " WHERE id_emp='" & vb("id_emp") & "'"
            mSql &= " AND id='" & vId & "'"
            dbSAVE(mSql)

            'บันทึก LOG
            mSql = "INSERT INTO c_loan_detail(id, ondate, action, action_by, id_emp, name_emp, id_loan, name_loan, amt)"
            mSql &= " VALUES('" & va("id") & "',"
            mSql &= "'" & Format(Now, mySqlTime) & "',"
            mSql &= "'" & "จ่ายเงินกู้ให้พนักงานผ่าน payroll" & "',"
            mSql &= "'" & "ระบบ payroll" & "',"
            ' Text fields are quoted by doubling single quotes. The amount is appended unquoted as
            ' a number.
            mSql &= "'" & va("id_emp").ToString.Replace("'", "''") & "',"
            mSql &= "'" & va("name_emp").ToString.Replace("'", "''") & "',"
            mSql &= "'" & va("id_loan").ToString.Replace("'", "''") & "',"
            mSql &= "'" & va("name_loan").ToString.Replace("'", "''") & "',"
            mSql &= CDbl(Decode(vb("amt"))) & ")"
            dbSAVE(mSql)
            'บันทึก LOG จบ

          End If

        End If

      Next

    Next

  End Sub

  ''' <summary>
  ''' Does for deductions what syncPayroll_UpdateLoanPaid does for income: each repayment line of
  ''' the period adds its amount to total_return of the matching loan. The log row gets a negative
  ''' amount, so payouts show as positive and repayments as negative.
  ''' </summary>
  Public Shared Sub syncPayroll_UpdateLoanReturn(ByVal id_period As String)
    Dim dPayroll As DataTable = dbSELECT("SELECT * FROM vc_payroll_deduct WHERE id_period='" & id_period & "'")
    Dim dLoan, dUpdate As DataTable
    Dim va, vb As DataRow
    Dim dv As DataView

    For Each v As DataRow In dPayroll.Rows
      v("name") = Decode(v("name"))
    Next

    dv = New DataView(dPayroll)
    dv.RowFilter = "name LIKE '%ชำระเงินกู้-%'"
    dUpdate = dv.ToTable

    ' Loans whose total_return has reached total_paid are left out, so their repayment lines
    ' change nothing.
    dLoan = dbSELECT("SELECT * FROM c_loan WHERE total_return < total_paid")

    For Each va In dLoan.Rows

      For Each vb In dUpdate.Rows

        If vb("name").ToString.Contains("ชำระเงินกู้") Then

          Dim vId As String = vb("name").ToString.Substring(12, 8)

          If vId = va("id") Then

            mSql = "UPDATE c_loan"
            mSql &= " SET total_return = total_return + " & CDbl(Decode(vb("amt")))
            mSql &= " WHERE id_emp='" & vb("id_emp") & "'"
            mSql &= " AND id='" & vId & "'"
            dbSAVE(mSql)

            'บันทึก LOG
            mSql = "INSERT INTO c_loan_detail(id, ondate, action, action_by, id_emp, name_emp, id_loan, name_loan, amt)"
            mSql &= " VALUES('" & va("id") & "',"
            mSql &= "'" & Format(Now, mySqlTime) & "',"
            mSql &= "'" & "พนักงานชำระคืนเงินกู้ผ่าน payroll" & "',"
            mSql &= "'" & "ระบบ payroll" & "',"
            mSql &= "'" & va("id_emp").ToString.Replace("'", "''") & "',"
            mSql &= "'" & va("name_emp").ToString.Replace("'", "''") & "',"
            mSql &= "'" & va("id_loan").ToString.Replace("'", "''") & "',"
            mSql &= "'" & va("name_loan").ToString.Replace("'", "''") & "',"
            ' The sign is flipped here, so a repayment of 500 is logged as -500.
            mSql &= (-1 * CDbl(Decode(vb("amt")))) & ")"
            dbSAVE(mSql)
            'บันทึก LOG จบ

          End If

        End If

      Next

    Next

  End Sub

  ''' <summary>
  ''' Adds a wage-cut deduction line to every payroll row of a punished employee when the money-cut
  ''' punishment is dated in this period. It then deletes the period's cut lines whose punishment id
  ''' no longer has a money-cut row.
  ''' </summary>
  Public Shared Sub syncPayroll_PunishMoneyCut(ByVal id_period As String)
    Dim dPunish As DataTable = dbSELECT("SELECT p_cutmoney_amt, p_cutmoney_date, p_cutmoney_name, id, id_emp FROM c_punish WHERE p_cutmoney=1")
    Dim dPayroll, dLines, dPayrollDeduct, dUpdate As DataTable
    Dim dv As DataView

    'เคสฝ่าฝืนต่างๆในครั้งแรก ลงมีการโทษเป็นตัดค่าจ้าง
    If dPunish.Rows.Count Then
      Dim pId As String = ""
      Dim cName As String = ""
      Dim cAmt As Double = 0.0R
        dPayroll = dbSELECT("SELECT id_emp, id, name_period FROM vc_payroll WHERE id_period='" & id_period & "'")
        For Each rP As DataRow In dPayroll.Rows
          For Each rR As DataRow In dPunish.Rows
            ' The line name is the punishment's cut name, a hyphen and the punishment id. The
            ' cleanup below expects the id at character 17 for 8 characters, which holds when the
            ' cut name matches the prefix used in its filter.
            cName = rR("p_cutmoney_name") & "-" & rR("id")
            ' periodId maps the punishment date to the period whose range contains it, or to an
            ' empty string. As a result, only punishments dated inside this period produce a line.
            pId = periodId(rR("p_cutmoney_date"))
            cAmt = rR("p_cutmoney_amt")
            If rR("id_emp") = rP("id_emp") AndAlso pId = id_period Then
              mSql = "SELECT name FROM c_payroll_deduct"
              mSql &= " WHERE id='" & rP("id") & "'"
              mSql &= " AND name='" & Encode(cName) & "'"

              dLines = dbSELECT(mSql)

              ' An existing line with the same name on this payroll row is left untouched, so the
              ' cut amount is written only on first insert. Later changes to p_cutmoney_amt do not
              ' reach an existing line.
              If dLines.Rows.Count = 0 Then
                'ข้อมูล payroll ยังไม่มี ให้ insert

                mSql = "INSERT INTO c_payroll_deduct(id, id_period, name, amt)"
                mSql &= " VALUES('" & rP("id") & "',"
                mSql &= "'" & id_period & "',"
                mSql &= "'" & Encode(cName) & "',"
                mSql &= "'" & Encode(cAmt) & "')"
                dbSAVE(mSql)

                addLog("PAYROLL", rP("id"), "เพิ่มรายการ [ " & cName & " ] งวดที่ [ " & rP("name_period") & " ]")

              End If

            End If

          Next
        Next
    End If

    dPayrollDeduct = dbSELECT("SELECT * FROM c_payroll_deduct WHERE id_period='" & id_period & "'")

    For Each v As DataRow In dPayrollDeduct.Rows
      v("name") = Decode(v("name"))
    Next
    dv = New DataView(dPayrollDeduct)
    dv.RowFilter = "name LIKE '%ลงโทษ-ตัดค่าจ้าง-%'"
    dUpdate = dv.ToTable

    Dim isFound As Boolean = False

    For Each v As DataRow In dUpdate.Rows
      isFound = False
      For Each vb As DataRow In dPunish.Rows
        If v("name").ToString.Contains("ลงโทษ-ตัดค่าจ้าง") Then
          ' Skips the 17-character prefix and reads an 8-character punishment id. Names shorter
          ' than 25 characters throw.
          Dim vId As String = v("name").ToString.Substring(17, 8)
          If vId = vb("id") Then
            isFound = True
            Exit For
          End If
        End If
      Next

      ' dPunish holds every money-cut punishment, not only this period's. A line is therefore
      ' removed only when its punishment id has no money-cut row at all.
      If Not isFound Then
        mSql = "DELETE FROM c_payroll_deduct"
        mSql &= " WHERE id='" & v("id") & "'"
        mSql &= " AND id_period='" & v("id_period") & "'"
        mSql &= " AND name='" & Encode(v("name")) & "'"
        dbSAVE(mSql)
      End If

    Next

  End Sub

End Class
