' Records a direct repayment against the c_loan row named by id_loan. On load, it reads that row,
' shows the employee and loan names, and computes the outstanding balance as total_paid minus
' total_return. That balance is also prefilled as the amount to receive. Saving validates the
' receiver and amount, adds the amount to total_return, inserts a c_loan_detail row stamped with
' the picker's time, logs the action and locks the form. Printing finds that detail row again by
' id, action text and the same timestamp.
Imports Microsoft.Reporting.WinForms
Imports fn

Public Class loan_receive
    ''' <summary>
    ''' Must be set before the form loads, since Load queries c_loan with it; an id with no matching
    ''' row leaves every field blank.
    ''' </summary>
    Public id_loan As String = ""

    Dim sysName As String = "LOAN"
    Dim applicationName As String = "Loan"

    Private Sub MyBase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Localized resources are reapplied only for non-Thai languages, and only to top-level
        ' controls, not to controls nested inside containers.
        If drarobex.currentLanguage <> "th" Then
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(Me.GetType)
            For Each ctrl As Control In Me.Controls
                resources.ApplyResources(ctrl, ctrl.Name, New System.Globalization.CultureInfo(drarobex.currentLanguage))
            Next
        End If

        tReceiveBy.Text = drarobex.userNameFULL
        dtpReceive.Value = Now

        Dim d As DataTable
        ' Single quotes are doubled so the id stays inside the quoted SQL literal.
        d = drarobex.dbSELECT("SELECT * FROM c_loan WHERE id = '" & Replace(id_loan, "'", "''") & "'")
        If d.Rows.Count <> 0 Then
            tId.Text = id_loan

            If IsDBNull(d.Rows(0).Item("name_emp")) Then
                tName.Text = ""
            Else
                tName.Text = d.Rows(0).Item("name_emp")
                ' The Tags hold the ids written by the detail insert; a null name leaves its Tag
                ' unset, which Convert.ToString turns into an empty string there.
                tName.Tag = d.Rows(0).Item("id_emp")
            End If

            If IsDBNull(d.Rows(0).Item("name_loan")) Then
                tLoan.Text = ""
            Else
                tLoan.Text = d.Rows(0).Item("name_loan")
                tLoan.Tag = d.Rows(0).Item("id_loan")
            End If

            ' For example, total_paid 5000 and total_return 1200 give an outstanding 3800, which
            ' also becomes the default amount received.
            tReturnWait.Text = Format(CDbl(d.Rows(0).Item("total_paid")) - CDbl(d.Rows(0).Item("total_return")), drarobex.myNumericFormat_00)

            tReceiveAmt.Text = tReturnWait.Text

            ' A fully repaid loan is locked immediately so no further payment can be recorded.
            If CDbl(tReturnWait.Text) = 0 Then
                disCtrl()
            End If

        End If

        Me.ActiveControl = Label1

    End Sub

    Private Sub tReceiveAmt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tReceiveAmt.KeyPress
        drarobex.inputNumericOnly(sender, e)
    End Sub

    Private Sub tsbSAVE_Click(sender As Object, e As EventArgs) Handles tsbSAVE.Click
        If tReceiveBy.Text = "" Then
            MsgBox("ต้องใส่ [เจ้าหน้าที่ผู้ที่รับเงิน]!", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If

        If Not IsNumeric(tReceiveAmt.Text) OrElse CDbl(tReceiveAmt.Text) = 0 Then
            MsgBox("ต้องใส่ [จำนวนเงินที่รับ]!", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If

        ' Rejects overpayment, e.g. 4000 against 3800 outstanding; the limit is the balance read
        ' at load time, not a fresh read.
        If CDbl(tReceiveAmt.Text) > CDbl(tReturnWait.Text) Then
            MsgBox("จำนวนเงินที่รับ เกินจำนวนเงินที่ค้างชำระคืน!", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If

        If MsgBox("Save ?", MsgBoxStyle.OkCancel, "") = vbOK Then
            ' The amount is added to the stored value in SQL; this update and the detail insert
            ' are two separate saves.
            drarobex.mSql = "UPDATE c_loan"
            drarobex.mSql &= " SET total_return = total_return + " & CDbl(tReceiveAmt.Text)
            drarobex.mSql &= " WHERE id='" & Replace(id_loan, "'", "''") & "'"
            drarobex.dbSAVE(drarobex.mSql)

            drarobex.mSql = "INSERT INTO c_loan_detail(id, ondate, action, action_by, id_emp, name_emp, id_loan, name_loan, amt)"
            drarobex.mSql &= " VALUES('" & Replace(id_loan, "'", "''") & "',"
            ' This formatted timestamp is what tsbPrint_Click matches on to find the row again.
            drarobex.mSql &= "'" & Format(dtpReceive.Value, drarobex.mySqlTime) & "',"
            drarobex.mSql &= "'ชำระคืนเงินกู้โดยตรง',"
            drarobex.mSql &= "'" & Replace(tReceiveBy.Text, "'", "''") & "',"
            drarobex.mSql &= "'" & Replace(Convert.ToString(tName.Tag), "'", "''") & "',"
            drarobex.mSql &= "'" & Replace(tName.Text, "'", "''") & "',"
            drarobex.mSql &= "'" & Replace(Convert.ToString(tLoan.Tag), "'", "''") & "',"
            drarobex.mSql &= "'" & Replace(tLoan.Text, "'", "''") & "',"
            drarobex.mSql &= CDbl(tReceiveAmt.Text) & ")"
            drarobex.dbSAVE(drarobex.mSql)

            drarobex.addLog(c_main.Name, id_loan, "รับชำระคืนเงินกู้โดยตรงจำนวน [ " & CDbl(tReceiveAmt.Text) & " ] ให้กับพนักงาน [ " & tName.Text & " ]")

            ' Locking after saving stops the same payment from being saved twice, while printing
            ' stays available.
            disCtrl()

            MsgBox("เรียบร้อย", MsgBoxStyle.Information, "")
        End If
    End Sub

    Public Sub disCtrl()
        tReceiveBy.ReadOnly = True
        tReceiveAmt.ReadOnly = True
        dtpReceive.Enabled = False
        tRemark.ReadOnly = True
        tsbSAVE.Enabled = False
    End Sub

    Private Sub tsbPrint_Click(sender As Object, e As EventArgs) Handles tsbPrint.Click
        ' Only a nonzero amount is required here; if nothing was saved at this exact time, the
        ' query returns an empty table.
        If Not IsNumeric(tReceiveAmt.Text) OrElse CDbl(tReceiveAmt.Text) = 0 Then
            MsgBox("จำนวนเงินต้องมากกว่า 0!", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If

        Dim mDtStr As DataTable
        mDtStr = drarobex.dbSELECT("SELECT * FROM c_loan_detail WHERE action='ชำระคืนเงินกู้โดยตรง' AND id='" & Replace(tId.Text, "'", "''") & "' AND ondate='" & Format(dtpReceive.Value, drarobex.mySqlTime) & "'")

        Dim oprint As New printdoc
        oprint.reportFileName = "loan_return"
        oprint.dtCnt = 1
        oprint.dt1 = mDtStr
        oprint.ShowDialog()

    End Sub

End Class
