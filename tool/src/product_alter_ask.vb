' Modal dialog that collects a part name, vendor part ID, price and remark for a vendor picked
' from the MntRefVendor table, and closes with DialogResult OK only when name, ID and price are
' non-empty. Saving stays disabled while no vendor exists, and changing vendor clears the inputs.
Imports System.Windows.Forms, fn
Public Class product_alter_ask

    Private Sub product_alter_ask_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Set Value Vendor'
        comboVendor.ValueMember = "ID"
        comboVendor.DisplayMember = "Name"
        comboVendor.DataSource = drarobex.dbSELECT("SELECT * FROM MntRefVendor ORDER BY Name")
        ' With no vendor rows the dialog can never return OK.
        If comboVendor.Items.Count = 0 Then
            bSave.Enabled = False
        End If
    End Sub

    Private Sub bSave_Click(sender As Object, e As EventArgs) Handles bSave.Click

        If tName.Text = "" Then
            MsgBox("Require [ Part Name ] !", MsgBoxStyle.Information, "")
        ElseIf tID.Text = "" Then
            MsgBox("Require [ Vendor Part ID ] !", MsgBoxStyle.Information, "")
        ElseIf tPrice.Text = "" Then
            MsgBox("Require [ Price ] !", MsgBoxStyle.Information, "")
        Else
            ' Setting DialogResult is what tells the code that opened this form with ShowDialog
            ' that input passed the checks.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If

    End Sub

    Private Sub tPrice_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tPrice.KeyPress
        fn.drarobex.inputNumericOnly(sender, e)
    End Sub

    Private Sub comboVendor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboVendor.SelectedIndexChanged
        tName.Text = ""
        tID.Text = ""
        ' Price resets to "0", not empty, so it passes the price check unless the user clears it.
        tPrice.Text = "0"
        tRemark.Text = ""
    End Sub

    Private Sub bMoreVendor_Click(sender As Object, e As EventArgs) Handles bMoreVendor.Click

        Using frm = New vendor
            frm.StartPosition = FormStartPosition.CenterScreen
            frm.ShowDialog()
        End Using
        ' Rebinding picks up vendors edited in the vendor form and can fire SelectedIndexChanged,
        ' clearing entered fields.
        comboVendor.DataSource = drarobex.dbSELECT("SELECT * FROM MntRefVendor ORDER BY Name")
        bSave.Enabled = comboVendor.Items.Count > 0

    End Sub
End Class
