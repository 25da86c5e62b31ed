' Records one direct payout against a loan. On load it reads the c_loan row for id_loan and shows
' the outstanding amount (amt_loan minus total_paid). Save adds the entered amount to total_paid,
' writes a c_loan_detail row and a log entry. Print reloads that detail row for the report dialog.
' id_loan must be set before the form loads, because load, save and print all key on it, and
' disCtrl locks the inputs once nothing is owed or a save succeeds.
Imports fn.drarobex

Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Globalization
Imports System.Math
Public Class loan_issue
    Public id_loan As String = ""
    Dim sysName As String = "LOAN"
    Dim applicationName As String = "Loan"

    ''' <summary>
    ''' Doubles single quotes so text can sit inside the quoted SQL literals built below; Nothing
    ''' becomes an empty string.
    ''' </summary>
    Private Function sqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

    Private Sub MyBase_Load(sender As Object, e As EventArgs) Handles Me.Load
        If currentLanguage <> "th" Then
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(Me.GetType)
            For Each ctrl As Control In Me.Controls
                resources.ApplyResources(ctrl, ctrl.Name, New CultureInfo(currentLanguage))
            Next
        End If

        tPaidBy.Text = userNameFULL
        dtpPaid.Value = Now
        Dim dt As DataTable = dbSELECT("SELECT * FROM c_loan WHERE id = '" & sqlText(id_loan) & "'")
        If dt.Rows.Count <> 0 Then

            tId.Text = id_loan
            If IsDBNull(dt.Rows(0)("name_emp")) Then
                tName.Text = ""
            Else
                tName.Text = dt.Rows(0)("name_emp")
                ' Tag holds the employee id that save writes to id_emp; it is only set when the
                ' name is not null, otherwise Convert.ToString writes an empty string.
                tName.Tag = dt.Rows(0)("id_emp")
            End If

            If IsDBNull(dt.Rows(0)("name_loan")) Then
                tLoan.Text = ""
            Else
                tLoan.Text = dt.Rows(0)("name_loan")
                tLoan.Tag = dt.Rows(0)("id_loan")
            End If

            ' For example, amt_loan 10000 and total_paid 2500 give 7500, formatted with
            ' myNumericFormat_00; the payout field starts at that full balance.
            tPaidWait.Text = Format(CDbl(dt.Rows(0)("amt_loan")) - CDbl(dt.Rows(0)("total_paid")), myNumericFormat_00)
            tPaidAmt.Text = tPaidWait.Text

            ' With nothing left to pay, the inputs are locked straight away.
            If CDbl(tPaidWait.Text) = 0 Then
                disCtrl()
            End If
        End If


        Me.ActiveControl = Label1

    End Sub
    Private Sub tPaidAmt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tPaidAmt.KeyPress
        inputNumericOnly(sender, e)
    End Sub

    Private Sub tsbSAVE_Click(sender As Object, e As EventArgs) Handles tsbSAVE.Click
        If tPaidBy.Text = "" Then
            MsgBox("ต้องใส่ [เจ้าหน้าที่ผู้ที่จ่ายเงิน]!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If Not IsNumeric(tPaidAmt.Text) OrElse CDbl(tPaidAmt.Text) = 0 Then
            MsgBox("ต้องใส่ [จำนวนเงินที่จ่าย]!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Caps the payout at the balance shown at load, so a 7500 balance rejects 8000.
        If CDbl(tPaidAmt.Text) > CDbl(tPaidWait.Text) Then
            MsgBox("จำนวนเงินที่จ่าย เกินจำนวนค้างจ่าย!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If MsgBox("Save ?", MsgBoxStyle.OkCancel) = vbOK Then
            mSql = "UPDATE c_loan"
            ' Adds to the stored total_paid in SQL rather than writing back a total computed on
            ' the form.
            mSql &= " SET total_paid = total_paid + " & CDbl(tPaidAmt.Text)
            mSql &= " WHERE id='" & sqlText(id_loan) & "'"
            dbSAVE(mSql)

            mSql = "INSERT INTO c_loan_detail(id, ondate, action, action_by, id_emp, name_emp, id_loan, name_loan, amt)"
            mSql &= " VALUES('" & sqlText(id_loan) & "',"
            ' The timestamp uses the same mySqlTime format that tsbPrint matches on ondate, so
            ' both must stay in step.
            mSql &= "'" & Format(dtpPaid.Value, mySqlTime) & "',"
            mSql &= "'" & "จ่ายเงินกู้ให้โดยตรง" & "',"
            mSql &= "'" & sqlText(tPaidBy.Text) & "',"
            mSql &= "'" & sqlText(Convert.ToString(tName.Tag)) & "',"
            mSql &= "'" & sqlText(tName.Text) & "',"
            mSql &= "'" & sqlText(Convert.ToString(tLoan.Tag)) & "',"
            mSql &= "'" & sqlText(tLoan.Text) & "',"
            mSql &= CDbl(tPaidAmt.Text) & ")"
            dbSAVE(mSql)

            addLog(c_main.Name, id_loan, "จ่ายเงินกู้ให้โดยตรงจำนวน [ " & CDbl(tPaidAmt.Text) & " ] ให้กับพนักงาน [ " & tName.Text & " ]")

            disCtrl()
            MsgBox("เรียบร้อย", MsgBoxStyle.Information)

        End If
    End Sub

    Public Sub disCtrl()
        tPaidBy.ReadOnly = True
        tPaidAmt.ReadOnly = True
        dtpPaid.Enabled = False
        tRemark.ReadOnly = True
        tsbSAVE.Enabled = False
    End Sub

    Private Sub tsbPrint_Click(sender As Object, e As EventArgs) Handles tsbPrint.Click
        If Not IsNumeric(tPaidAmt.Text) OrElse CDbl(tPaidAmt.Text) = 0 Then
            MsgBox("จำนวนเงินต้องมากกว่า 0!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Finds the row by loan id, the action text used in the insert, and the exact timestamp;
        ' dtpPaid is disabled after save, so it still holds the saved value.
        Dim dt As DataTable = dbSELECT("SELECT * FROM c_loan_detail WHERE action='" & "จ่ายเงินกู้ให้โดยตรง" & "' AND id='" & sqlText(tId.Text) & "' AND ondate='" & Format(dtpPaid.Value, mySqlTime) & "'")
        Dim prtDoc As New printdoc
        prtDoc.reportFileName = "loan_paid"
        ' dtCnt of 1 matches dt1 being the only table supplied.
        prtDoc.dtCnt = 1
        prtDoc.dt1 = dt
        prtDoc.ShowDialog()

    End Sub
End Class
