''' <summary>
''' A customer picker dialog. Loading the form and the filter button both run refreshList, which
''' searches Ref_Customer and binds the matching names to the list box. Each change of selection
''' clears the detail controls, then reloads the full customer row and its picture into them. It
''' also copies selected columns into the public fields. OK (the button or a double-click on the
''' list) and Cancel only set DialogResult and close.
''' </summary>
Public Class select_customer

    ''' <summary>
    ''' Double-clicking the list accepts the current selection, whose fields were already copied
    ''' when it was selected.
    ''' </summary>
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click, lbCustomer.MouseDoubleClick
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Dim mSql As String = ""
    ''' <summary>
    ''' dtList backs the list box; dtTarget holds the one-row detail lookup for the current
    ''' selection.
    ''' </summary>
    Dim dtList, dtTarget As DataTable
    'return value
    Public custId As String = ""
    ''' <summary>
    ''' These fields are set only when a customer row loads and otherwise keep earlier values (a
    ''' filter that matches nothing clears custId and custName). Read them after an OK result.
    ''' </summary>
    Public custName As String = ""
    Public custAddr As String = ""
    Public custPhone As String = ""
    Public custFax As String = ""
    Public custTax As String = ""
    Public billCondition As String = ""
    Public chequeCondition As String = ""
    Public contactName As String = ""
    Public contactInfo As String = ""
    Public contactPosition As String = ""
    Public province As String = ""
    Public zipCode As String = ""

    Private Sub select_customer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        refreshList()
    End Sub


    Public Sub refreshList()
        'get Customer ID and Name
        mSql = "SELECT custID, custName FROM Ref_Customer"
        ' Single quotes are doubled so the filter text stays inside the SQL literal; an empty box
        ' gives '%%', which matches any non-null name.
        mSql = mSql + " WHERE custName LIKE '%" & tFilterCust.Text.Replace("'", "''") & "%'"
        ' The two filters are joined with AND, so a row must match both substrings.
        mSql = mSql + " AND contactName LIKE '%" & tFilterCreateBy.Text.Replace("'", "''") & "%'"
        mSql = mSql + " ORDER BY custName "
        dtList = fn.drarobex.dbSELECT(mSql)
        If dtList.Rows.Count <> 0 Then
            ' DisplayMember and ValueMember are set before DataSource so binding uses these
            ' columns; setting DataSource can raise SelectedIndexChanged and load the first row's
            ' details.
            lbCustomer.DisplayMember = "custName"
            lbCustomer.ValueMember = "custID"
            lbCustomer.DataSource = dtList
        Else
            lbCustomer.DataSource = dtList
            custId = ""
            custName = ""
        End If
    End Sub

    Private Sub bFilterList_Click(sender As Object, e As EventArgs) Handles bFilterList.Click
        refreshList()
    End Sub

    Private Sub lbCustomer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbCustomer.SelectedIndexChanged
        clearInputFields()
        ' SelectedValue is the custID because ValueMember is custID.
        tCustID.Text = lbCustomer.SelectedValue
        ' The picture path is pathPIC followed by CustContact\<custID>.jpg.
        PictureBox1.Image = fn.drarobex.showPicture(fn.drarobex.pathPIC & "CustContact\" & lbCustomer.SelectedValue & ".jpg")
        ' The custID is converted to text and its quotes doubled before it is embedded in the
        ' query.
        dtTarget = fn.drarobex.dbSELECT("SELECT * FROM Ref_Customer WHERE custID = '" & Replace(CStr(lbCustomer.SelectedValue), "'", "''") & "'")
        If dtTarget.Rows.Count <> 0 Then
            tCustName.Text = dtTarget.Rows(0).Item("custName")
            tCustMail.Text = dtTarget.Rows(0).Item("Mail")
            tCustPhone.Text = dtTarget.Rows(0).Item("Phone")
            tCustFax.Text = dtTarget.Rows(0).Item("Fax")
            tCustAddr.Text = dtTarget.Rows(0).Item("Addr")
            tCustAddrShipTo.Text = dtTarget.Rows(0).Item("AddrShipTo")
            ' A grade other than A, B or C leaves RadioButtonA checked, as set by
            ' clearInputFields.
            Dim mGrade As Object = dtTarget.Rows(0).Item("Grade")
            If mGrade = "A" Then
                RadioButtonA.Checked = True
            ElseIf mGrade = "B" Then
                RadioButtonB.Checked = True
            ElseIf mGrade = "C" Then
                RadioButtonC.Checked = True
            End If
            tCustWebSite.Text = dtTarget.Rows(0).Item("WebSite")
            tCustContact.Text = dtTarget.Rows(0).Item("contactName")
            tContactInfo.Text = dtTarget.Rows(0).Item("contactInfo")
            tCustRemark.Text = dtTarget.Rows(0).Item("Remark")
            tCustContactPosition.Text = dtTarget.Rows(0).Item("contactPosition")
            ' taxID is stored only in custTax and is not shown in any control.
            custTax = dtTarget.Rows(0).Item("taxID")

            ' ToString turns a database null into an empty string for these fields.
            billCondition = dtTarget.Rows(0).Item("billCondition").ToString()
            chequeCondition = dtTarget.Rows(0).Item("chequeCondition").ToString()
            contactName = dtTarget.Rows(0).Item("contactName").ToString()
            contactInfo = dtTarget.Rows(0).Item("contactInfo").ToString()
            contactPosition = dtTarget.Rows(0).Item("contactPosition").ToString()
            province = dtTarget.Rows(0).Item("province").ToString()
            zipCode = dtTarget.Rows(0).Item("zipCode").ToString()

            ' From here on, the public fields are filled from the same row that the detail
            ' controls show.
            custId = lbCustomer.SelectedValue
            custName = dtTarget.Rows(0).Item("custName")
            custAddr = dtTarget.Rows(0).Item("Addr")
            custPhone = dtTarget.Rows(0).Item("Phone")
            custFax = dtTarget.Rows(0).Item("Fax")
        End If

    End Sub

    Public Sub clearInputFields()
        tCustID.Text = ""
        tCustName.Text = ""
        tCustMail.Text = ""
        tCustPhone.Text = ""
        tCustFax.Text = ""
        tCustAddr.Text = ""
        tCustAddrShipTo.Text = ""
        RadioButtonA.Checked = True
        tCustWebSite.Text = ""
        tCustContact.Text = ""
        tContactInfo.Text = ""
        tCustRemark.Text = ""
        tCustContactPosition.Text = ""
        ' The old image is disposed before the reference is dropped, because each selection loads
        ' a new picture.
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        PictureBox1.Image = Nothing
    End Sub
End Class
