Imports fn.drarobex

''' <summary>
''' Start of tool.exe run on its own: the shared start-up, a sign-in against Login as login.vb
''' does, then the tool forms that no other form opens. The pickers show what was picked; the
''' customer picked last is the one select_forbill and select_receipt list documents for.
''' </summary>
Public Class _0_Init
    ''' <summary>
    ''' Stays empty until a customer pick ends with OK. A cancelled pick keeps the previous
    ''' customer, and before any pick the two document pickers get an empty id_cust.
    ''' </summary>
    Dim custId As String = ""

    Private Sub _0_Init_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        startUp()
    End Sub

    Private Sub bLogin_Click(sender As Object, e As EventArgs) Handles bLogin.Click
        ' On a failed sign-in Panel1 is left as it was, so the tool buttons only become usable
        ' once signIn returns True.
        If Not signIn(tUsr.Text, tPwd.Text) Then
            MsgBox("ชื่อหรือรหัสผ่านไม่ถูกต้อง !", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        Panel1.Enabled = True
        tResult.Text = userNameFULL
    End Sub

    ''' <summary>
    ''' Shows f modally, centred over this form. Returns True only for OK, so closing with the
    ''' window's close button (Cancel) counts as no pick.
    ''' </summary>
    Function pick(f As Form) As Boolean
        f.StartPosition = FormStartPosition.CenterParent
        Return f.ShowDialog() = DialogResult.OK
    End Function

    ''' <summary>
    ''' Default string conversion joins the five values, so 1234.5 appears as "1234.5", with no
    ''' digit grouping or fixed decimals.
    ''' </summary>
    Function amounts(amt As Double, vat As Double, wht As Double, netAmt As Double, deposit As Double) As String
        Return "Amount " & amt & ", VAT " & vat & ", WHT " & wht & ", net " & netAmt & ", deposit " & deposit
    End Function

    Private Sub bDbConfig_Click(sender As Object, e As EventArgs) Handles bDbConfig.Click
        ' The dialog result is ignored here. Only what the form itself does matters.
        pick(New dbconfig)
    End Sub

    Private Sub bToolAdmin_Click(sender As Object, e As EventArgs) Handles bToolAdmin.Click
        pick(New tool_admin)
    End Sub

    Private Sub bSelectCustomer_Click(sender As Object, e As EventArgs) Handles bSelectCustomer.Click
        Dim f As New select_customer
        If pick(f) Then
            ' Only the ID is kept for later pickers. The name, address and contact are shown once
            ' and not stored.
            custId = f.custId
            tResult.Text = f.custId & " : " & f.custName & vbCrLf & f.custAddr & " " & f.province & " " & f.zipCode & vbCrLf & f.custPhone & " / " & f.contactName
        End If
    End Sub

    Private Sub bSelectEmp_Click(sender As Object, e As EventArgs) Handles bSelectEmp.Click
        Dim f As New select_emp
        If pick(f) Then tResult.Text = f.id_emp & " : " & f.name_emp
    End Sub

    Private Sub bSelectForbill_Click(sender As Object, e As EventArgs) Handles bSelectForbill.Click
        Dim f As New select_forbill With {.id_cust = custId}
        ' Both dates pass through myDateFormat. vbCrLf puts the amounts on a second line under the
        ' document line.
        If pick(f) Then tResult.Text = f.selectedID & " : " & f.selectedDocType & " " & Format(f.selectedDocdate, myDateFormat) & " due " & Format(f.selectedDuedate, myDateFormat) & vbCrLf & amounts(f.selectedAmt, f.selectedVat, f.selectedWht, f.selectedNetAmt, f.selectedDeposit)
    End Sub

    Private Sub bSelectIv_Click(sender As Object, e As EventArgs) Handles bSelectIv.Click
        Dim f As New select_iv
        If pick(f) Then tResult.Text = f.selectedID
    End Sub

    Private Sub bSelectQt_Click(sender As Object, e As EventArgs) Handles bSelectQt.Click
        Dim f As New select_qt
        If pick(f) Then tResult.Text = f.selectedID & " rev " & f.selectedRev
    End Sub

    Private Sub bSelectReceipt_Click(sender As Object, e As EventArgs) Handles bSelectReceipt.Click
        ' The check box is read at click time and passed as 1 or 0 rather than as a Boolean.
        Dim f As New select_receipt With {.id_cust = custId, .isPrintInvoiceDetail = If(cbInvoice.Checked, 1, 0)}
        If pick(f) Then tResult.Text = f.selectedID & " : " & Format(f.selectedDocdate, myDateFormat) & vbCrLf & amounts(f.selectedAmt, f.selectedVat, f.selectedWht, f.selectedNetAmt, f.selectedDeposit)
    End Sub
End Class
