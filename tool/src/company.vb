Imports fn.drarobex

''' <summary>
''' Edits the one Company row. VAT and HoldingTax are stored as fractions (0.07) and shown in
''' percent (7), as login.vb reads them.
''' </summary>
Public NotInheritable Class company

    Private Sub company_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Check permission, as branch does
        Dim p As Integer = GetRight("sys_company")
        ' A right of 1 makes the form read-only: the fields, saving and changing the logo are
        ' switched off. Any other value leaves them on.
        If p = 1 Then
            Panel1.Enabled = False
            tbSAVE.Enabled = False
            myPicLogo.AllowChange = False
        End If

        ' DisplayMember and ValueMember are set before DataSource, so the list binds to the right
        ' columns from the start.
        cbBranch.DisplayMember = "branchName"
        cbBranch.ValueMember = "branchID"
        cbBranch.DataSource = dbSELECT("SELECT branchID, branchName FROM CompanyBranch ORDER BY branchName")

        ' Only the first row is read. With no row the fields keep their design-time text, and the
        ' save's UPDATE then changes nothing.
        Dim dt As DataTable = dbSELECT("SELECT * FROM Company")
        If dt.Rows.Count <> 0 Then
            With dt.Rows(0)
                tName.Text = .Item("Name").ToString
                tNameENG.Text = .Item("NameENG").ToString
                tRegisterID.Text = .Item("RegisterID").ToString
                tMail.Text = .Item("MailPrimary").ToString
                tWebSite.Text = .Item("WebSite").ToString
                ' A stored 0.07 gives 7. Rounding to 4 places removes floating-point tails such as
                ' 7.000000000000001.
                tVAT.Text = Math.Round(100 * Val(.Item("VAT").ToString), 4)
                tHoldingTax.Text = Math.Round(100 * Val(.Item("HoldingTax").ToString), 4)
                tCurrency.Text = .Item("mainCurrency").ToString
                ' Selecting the main branch raises SelectedIndexChanged, which loads that branch's
                ' address into the address fields.
                cbBranch.SelectedValue = .Item("mainBranch").ToString
            End With
        End If

        myPicLogo.AddLogApp = Me.Name
        myPicLogo.picTable = "imagecompany"
        ' The logo is a single picture under the fixed ID "logo". It logs under "Company", like
        ' the rest of this form.
        myPicLogo.picID = "logo"
        myPicLogo.picName = "logo"
        myPicLogo.AddLogPicID = "Company"
        myPicLogo.SetBorder(1)
        myPicLogo.viewPic()
    End Sub

    ''' <summary>
    ''' The company's address is its main branch's (vCompany joins the two), so picking a branch shows
    ''' its address and saving writes the address back to it.
    ''' </summary>
    Private Sub cbBranch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbBranch.SelectedIndexChanged
        Dim dt As DataTable = dbSELECT("SELECT * FROM CompanyBranch WHERE branchID=@p0", CStr(cbBranch.SelectedValue))
        ' When no branch matches, the address fields keep whatever they showed before.
        If dt.Rows.Count = 0 Then Exit Sub
        With dt.Rows(0)
            tAddress.Text = .Item("Address").ToString
            tAddressENG.Text = .Item("AddressENG").ToString
            tProvince.Text = .Item("Province").ToString
            tCountry.Text = .Item("Country").ToString
            tZipCode.Text = .Item("ZipCode").ToString
            tPhone.Text = .Item("Phone").ToString
            tFax.Text = .Item("Fax").ToString
        End With
    End Sub

    Private Sub tVAT_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tVAT.KeyPress, tHoldingTax.KeyPress
        ' One handler serves both percent boxes.
        inputNumericOnly(sender, e)
    End Sub

    Private Sub tbSAVE_Click(sender As Object, e As EventArgs) Handles tbSAVE.Click
        ' Only an exactly empty name is refused, so a name made of spaces passes.
        If tName.Text = "" Then
            MsgBox("ต้องใส่ชื่อบริษัท!", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        ' payroll.vb's SSO export needs 13 digits once dashes are dropped.
        If tRegisterID.Text.Replace("-", "").Length <> 13 Then
            MsgBox("เลขที่นิติบุคคลต้องมี 13 หลัก!", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        If MsgBox("บันทึก?", MsgBoxStyle.OkCancel, "") <> MsgBoxResult.Ok Then Exit Sub

        ' There is no WHERE clause, so every Company row gets these values. Val turns the percent
        ' back into a fraction: "7" becomes 0.07, and an empty box stores 0.
        dbSAVE("UPDATE Company SET Name=@p0, NameENG=@p1, RegisterID=@p2, MailPrimary=@p3, WebSite=@p4, VAT=@p5, HoldingTax=@p6, mainCurrency=@p7, mainBranch=@p8",
               tName.Text, tNameENG.Text, tRegisterID.Text, tMail.Text, tWebSite.Text, Val(tVAT.Text) / 100, Val(tHoldingTax.Text) / 100, tCurrency.Text, cbBranch.SelectedValue)
        ' The address goes to the branch selected at save time. Switching branches first replaces
        ' any unsaved address edits with the newly chosen branch's stored address.
        dbSAVE("UPDATE CompanyBranch SET Address=@p0, AddressENG=@p1, Province=@p2, Country=@p3, ZipCode=@p4, Phone=@p5, Fax=@p6 WHERE branchID=@p7",
               tAddress.Text, tAddressENG.Text, tProvince.Text, tCountry.Text, tZipCode.Text, tPhone.Text, tFax.Text, cbBranch.SelectedValue)
        ' This is logged under the ID "Company", the same ID that tbLOG_Click opens the log with.
        addLog(Me.Name, "Company", "Modify company info " & tName.Text)
        MsgBox("Save completed", MsgBoxStyle.Information, "")
    End Sub

    Private Sub tbLOG_Click(sender As Object, e As EventArgs) Handles tbLOG.Click
        Dim form As New log With {.targetModule = Me.Name, .targetName = Me.Text, .targetID = "Company"}
        form.StartPosition = FormStartPosition.CenterParent
        form.ShowDialog()
        form.Dispose()
    End Sub
End Class
