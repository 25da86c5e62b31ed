' Lets the user pick an employee from a name-filtered list and hands the choice back to the
' caller. On load it may switch the controls to Thai, then fills the list. Picking a list entry
' loads that employee's details and photo and sets id_emp and name_emp, which the caller can read
' once the dialog closes with OK.
Imports fn

Public Class select_emp


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Dim dtList, dtTarget As DataTable

    ''' <summary>
    ''' Both stay empty until an entry with a matching row is picked, and are cleared when a filter
    ''' finds nothing.
    ''' </summary>
    Public id_emp As String = ""
    Public name_emp As String = ""


    Private Sub select_emp_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If drarobex.currentLanguage = "th" Then
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(Me.GetType)
            For Each c As Control In Me.Controls
                ' This reaches only controls placed directly on the form or on Panel1; controls
                ' nested any deeper keep their default text.
                resources.ApplyResources(c, c.Name, New Globalization.CultureInfo(drarobex.currentLanguage))
            Next
            For Each c As Control In Me.Panel1.Controls
                resources.ApplyResources(c, c.Name, New Globalization.CultureInfo(drarobex.currentLanguage))
            Next
        End If

        refreshList()

    End Sub

    Sub refreshList()

        drarobex.mSql = "SELECT id, name FROM ref_employee"
        ' Single quotes are doubled, so O'Neil becomes O''Neil and stays inside the literal; an
        ' empty filter gives '%%', which matches every non-null name.
        drarobex.mSql &= " WHERE name LIKE '%" & tFilterName.Text.Replace("'", "''") & "%'"
        drarobex.mSql &= " ORDER BY name "
        dtList = drarobex.dbSELECT(drarobex.mSql)
        If dtList.Rows.Count <> 0 Then
            lbItem.DisplayMember = "name"
            lbItem.ValueMember = "id"
            lbItem.DataSource = dtList
        Else
            ' The empty table is still bound so that stale entries from the previous filter
            ' disappear.
            lbItem.DataSource = dtList
            id_emp = ""
            name_emp = ""
        End If
    End Sub

    Private Sub bFilterList_Click(sender As Object, e As EventArgs) Handles bFilterList.Click
        refreshList()
    End Sub

    Private Sub lbItem_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbItem.SelectedIndexChanged

        dtTarget = drarobex.dbSELECT("SELECT * FROM Ref_Employee WHERE ID = '" & Replace(CStr(lbItem.SelectedValue), "'", "''") & "'")
        ' With no matching row, the detail boxes and the selected id keep their previous values.
        If dtTarget.Rows.Count = 0 Then Exit Sub

        tName.Text = dtTarget.Rows(0).Item("Name")
        tPosition.Text = dtTarget.Rows(0).Item("position")

        tMail.Text = dtTarget.Rows(0).Item("Mail")
        tPhone.Text = dtTarget.Rows(0).Item("Phone")

        id_emp = lbItem.SelectedValue
        name_emp = dtTarget.Rows(0).Item("Name")

        'pic Emp
        myPic1.AllowChange = False
        myPic1.picTable = "imageEmp"
        ' The picture key is the employee id plus "_1", so an id of E01 looks up E01_1 in
        ' imageEmp.
        myPic1.picID = lbItem.SelectedValue & "_1"
        myPic1.viewPic()

    End Sub

End Class
