' Shows one employee's name fields and photo, and lets the user list, add and remove that
' employee's emergency contacts. The caller sets targetID before the form loads. Load then
' localizes the panels, applies the access right, fills the relation combo through
' refreshRelation, reads the employee row and binds the contact grid through
' refreshEmergencyContactPerEmp. Add and remove write with dbSAVE, log with addLog, and then
' update the bound table or grid in memory instead of querying again. Text goes through
' drarobex.Encode before it is stored and drarobex.Decode after it is read.
Imports System.ComponentModel
Imports fn

Public Class contact_emerg
    ''' <summary>
    ''' Matched against HrEmp.ID and EmergencyContactPerEmp.EmpID. Load reads it once and the add
    ''' and remove handlers reuse it, so it must be set before the form is shown.
    ''' </summary>
    Public targetID As String = ""

    ''' <summary>
    ''' Grid column positions follow the SELECT list in refreshEmergencyContactPerEmp. For example,
    ''' the relation Name is the second selected column, so it is index 1. Changing that list means
    ''' changing these.
    ''' </summary>
    Private colEContactName As Integer = 0
    Private colEContactRelation As Integer = 1
    Private colEContactPhone As Integer = 2
    Private colEContactMobile As Integer = 3
    Private colEContactRelationID As Integer = 4
    Private colEContactEmpID As Integer = 5
    ''' <summary>
    ''' Holds the decoded contacts bound to the grid. bAddEContact_Click appends to it, so
    ''' refreshEmergencyContactPerEmp must have filled it first.
    ''' </summary>
    Private dtEmergencyContact As DataTable

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal, so O'Neil
    ''' becomes O''Neil.
    ''' </summary>
    Private Function SqlText(value As String) As String
        Return Replace(value, "'", "''")
    End Function

    Private Sub contact_emerg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any language other than en gets the Thai caption and per-culture resources. The loops
        ' reach only controls placed directly on Panel1 and Panel2.
        If drarobex.currentLanguage <> "en" Then
            Me.Text = "ระบบข้อมูลบุคคล : ข้อมูลการติดต่อฉุกเฉิน"

            Dim resources As ComponentResourceManager = New ComponentResourceManager(Me.GetType())

            For Each ctl As Control In Panel1.Controls   'Panel
                resources.ApplyResources(ctl, ctl.Name, New System.Globalization.CultureInfo(drarobex.currentLanguage))
            Next

            For Each ctl As Control In Panel2.Controls   'Panel
                resources.ApplyResources(ctl, ctl.Name, New System.Globalization.CultureInfo(drarobex.currentLanguage))
            Next

        End If

        ' A right level of 0 (no access) or 1 (view only) locks the form. Any other value leaves
        ' the add and remove buttons and the input fields as designed.
        If drarobex.GetRight_PIM("Info_EmergencyContact") <= 1 Then
            bAddEContact.Enabled = False
            bRemoveEContact.Enabled = False

            tEmpID.ReadOnly = True
            tFirstNameTH.ReadOnly = True
            tMiddleNameTH.ReadOnly = True
            tLastNameTH.ReadOnly = True
            tFirstNameEN.ReadOnly = True
            tMiddleNameEN.ReadOnly = True
            tLastNameEN.ReadOnly = True

            tEmergencyName.ReadOnly = True
            tEmergencyPhone.ReadOnly = True

            tEmergencyMobile.ReadOnly = True

            tEmergencyName.Enabled = False

        End If

        ' The relation combo is filled whether or not an employee row is found.
        refreshRelation()

        Dim dt As DataTable
        Dim sql As String = "SELECT * FROM HrEmp WHERE ID = '" & SqlText(Me.targetID) & "'"
        dt = drarobex.dbSELECT(sql)

        ' The name boxes are filled and the contact grid is bound only when a row matches.
        ' Otherwise dtEmergencyContact stays unset.
        If dt.Rows.Count <> 0 Then

            ' Only the first row is read. A database null shows as an empty box, and any other
            ' value is shown decoded.
            If IsDBNull(dt.Rows(0)("EmpID")) Then
                tEmpID.Text = ""
            Else
                tEmpID.Text = drarobex.Decode(dt.Rows(0)("EmpID"))
            End If


            If IsDBNull(dt.Rows(0)("FirstName")) Then
                tFirstNameTH.Text = ""
            Else
                tFirstNameTH.Text = drarobex.Decode(dt.Rows(0)("FirstName"))
            End If


            If IsDBNull(dt.Rows(0)("MiddleName")) Then
                tMiddleNameTH.Text = ""
            Else
                tMiddleNameTH.Text = drarobex.Decode(dt.Rows(0)("MiddleName"))
            End If


            If IsDBNull(dt.Rows(0)("LastName")) Then
                tLastNameTH.Text = ""
            Else
                tLastNameTH.Text = drarobex.Decode(dt.Rows(0)("LastName"))
            End If

            If IsDBNull(dt.Rows(0)("FirstNameENG")) Then
                tFirstNameEN.Text = ""
            Else
                tFirstNameEN.Text = drarobex.Decode(dt.Rows(0)("FirstNameENG"))
            End If


            If IsDBNull(dt.Rows(0)("MiddleNameENG")) Then
                tMiddleNameEN.Text = ""
            Else
                tMiddleNameEN.Text = drarobex.Decode(dt.Rows(0)("MiddleNameENG"))
            End If


            If IsDBNull(dt.Rows(0)("LastNameENG")) Then
                tLastNameEN.Text = ""
            Else
                tLastNameEN.Text = drarobex.Decode(dt.Rows(0)("LastNameENG"))
            End If

            ' Contacts are looked up by targetID, not by the EmpID value shown above.
            refreshEmergencyContactPerEmp(targetID)

        End If

        ' The photo control shows the imageEmp record named targetID plus _1, so ID 42 gives 42_1.
        ' AllowChange is off, and Me.Name is passed for its log entries.
        myPic1.AddLogApp = Me.Name
        myPic1.AllowChange = False
        myPic1.picTable = "imageEmp"
        myPic1.picID = targetID & "_1"
        myPic1.AddLogPicID = targetID
        myPic1.viewPic()

    End Sub

    ''' <summary>
    ''' Shows Name and returns ID as SelectedValue. When Relation is empty the previous binding is
    ''' kept, and bAddEContact_Click refuses to add while the combo has no items.
    ''' </summary>
    Public Sub refreshRelation()
        Dim dt As Object = drarobex.dbSELECT("SELECT ID, Name FROM Relation ORDER By ID")

        If dt.Rows.Count <> 0 Then
            cbbRelationEmergency.DisplayMember = "Name"
            cbbRelationEmergency.ValueMember = "ID"
            cbbRelationEmergency.DataSource = dt

        End If
    End Sub

    Private Sub bMoreRelationEmergency_Click(sender As Object, e As EventArgs) Handles bMoreRelationEmergency.Click
        ' The combo is rebound after the relation dialog closes so that new or changed relations
        ' appear.
        Dim CF As New Ref_PIM_Relation
        CF.StartPosition = FormStartPosition.CenterParent
        CF.ShowDialog()

        refreshRelation()

    End Sub

    Public Sub refreshEmergencyContactPerEmp(EmpID As String)
        ' The view supplies the relation Name beside each contact. EContactName, Phone and Mobile
        ' are decoded in place so the grid holds plain text, which is why the delete handler
        ' encodes the name again to match the stored value.
        dtEmergencyContact = drarobex.dbSELECT("SELECT EContactName, Name, Phone, Mobile, RelationID, EmpID FROM vEmergencyContactPerEmp " &
                                             "WHERE EmpID='" & SqlText(EmpID) & "' ORDER By EContactName")
        For i As Integer = 0 To dtEmergencyContact.Rows.Count - 1
            dtEmergencyContact.Rows(i).Item("EContactName") = drarobex.Decode(dtEmergencyContact.Rows(i).Item("EContactName"))
            dtEmergencyContact.Rows(i).Item("Phone") = drarobex.Decode(dtEmergencyContact.Rows(i).Item("Phone"))
            dtEmergencyContact.Rows(i).Item("Mobile") = drarobex.Decode(dtEmergencyContact.Rows(i).Item("Mobile"))
        Next

        ' Columns are addressed by index after binding, so their positions come from the SELECT
        ' order above.
        gridEmergencyContact.DataSource = dtEmergencyContact

        gridEmergencyContact.Columns(colEContactName).HeaderText = "Name"
        gridEmergencyContact.Columns(colEContactName).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        gridEmergencyContact.Columns(colEContactRelation).HeaderText = "Relationship"
        gridEmergencyContact.Columns(colEContactRelation).Width = 90
        gridEmergencyContact.Columns(colEContactPhone).HeaderText = "Home Phone"
        gridEmergencyContact.Columns(colEContactPhone).Width = 120
        gridEmergencyContact.Columns(colEContactMobile).HeaderText = "Mobile"
        gridEmergencyContact.Columns(colEContactMobile).Width = 120

        ' RelationID stays in the grid, hidden, because bRemoveEContact_Click reads it to build
        ' its WHERE clause.
        gridEmergencyContact.Columns(colEContactRelationID).Visible = False
        gridEmergencyContact.Columns(colEContactEmpID).Visible = False

        ' With single selection, SelectedRows(0) in the remove handler is the only selected row.
        gridEmergencyContact.MultiSelect = False
    End Sub

    Private Sub bAddEContact_Click(sender As Object, e As EventArgs) Handles bAddEContact.Click
        If cbbRelationEmergency.Items.Count = 0 Then
            MsgBox("Require [Relation] !", MsgBoxStyle.Information, "")
            Exit Sub
        End If

        If tEmergencyName.Text = "" Then
            MsgBox("Require [Name] !", MsgBoxStyle.Information, "")
            Exit Sub
        End If

        ' The current time, formatted with drarobex.mySqlTime, is passed to dbSAVE as a separate
        ' argument for the @p0 placeholder. SelectedValue is the relation ID and is written
        ' unquoted. The three text fields are encoded and then quote-escaped.
        drarobex.dbSAVE("INSERT INTO EmergencyContactPerEmp(EmpID, LastUpdate, RelationID, EContactName, Phone, Mobile) " &
                      "VALUES('" & SqlText(targetID) & "', @p0," &
                      cbbRelationEmergency.SelectedValue &
                      ",'" & SqlText(drarobex.Encode(tEmergencyName.Text)) &
                      "','" & SqlText(drarobex.Encode(tEmergencyPhone.Text)) &
                      "','" & SqlText(drarobex.Encode(tEmergencyMobile.Text)) & "')", Format(Now, drarobex.mySqlTime))

        drarobex.addLog(c_main.Name, targetID, "Modify employee info - Add Emergency Contact [" &
                          tEmpID.Text & " : " & tFirstNameEN.Text & " " & tLastNameEN.Text &
                          "--> " & tEmergencyName.Text & " / " & tEmergencyMobile.Text & "]")

        ' The new contact is appended to the bound table in plain text, with the relation name
        ' taken from the combo, so it looks like the decoded rows already there.
        Dim dRow As DataRow = dtEmergencyContact.NewRow
        dRow("EmpID") = targetID
        dRow("RelationID") = cbbRelationEmergency.SelectedValue
        dRow("Name") = cbbRelationEmergency.Text
        dRow("EContactName") = tEmergencyName.Text
        dRow("Phone") = tEmergencyPhone.Text
        dRow("Mobile") = tEmergencyMobile.Text

        dtEmergencyContact.Rows.Add(dRow)

        gridEmergencyContact.Refresh()
        ' Index 0 exists here because an empty combo exits at the top.
        cbbRelationEmergency.SelectedIndex = 0
        tEmergencyName.Text = ""
        tEmergencyPhone.Text = ""
        tEmergencyMobile.Text = ""

    End Sub

    Private Sub bRemoveEContact_Click(sender As Object, e As EventArgs) Handles bRemoveEContact.Click
        Dim relationID As Integer
        Dim name, mobile As String

        If gridEmergencyContact.SelectedRows.Count = 0 Then Exit Sub

        ' The name comes from the grid already decoded, and it is encoded again below to match the
        ' stored value.
        relationID = CInt(gridEmergencyContact.SelectedRows(0).Cells(colEContactRelationID).Value)
        name = CStr(gridEmergencyContact.SelectedRows(0).Cells(colEContactName).Value)
        mobile = CStr(gridEmergencyContact.SelectedRows(0).Cells(colEContactMobile).Value)

        If MsgBox("Delete [" + name & "] ?", MsgBoxStyle.OkCancel, "") = MsgBoxResult.Ok Then

            ' Rows are matched by employee, encoded name and relation. Every contact of this
            ' employee with the same name and relation is deleted.
            drarobex.dbSAVE("DELETE FROM EmergencyContactPerEmp " &
                          "WHERE EmpID='" & SqlText(targetID) &
                          "' AND EContactName='" & SqlText(drarobex.Encode(name)) &
                          "' AND RelationID=" & relationID)

            drarobex.addLog(c_main.Name, targetID, "Modify employee info - Delete Emergency Contact [" &
                          tEmpID.Text & " : " & tFirstNameEN.Text & " " & tLastNameEN.Text &
                          "--> " & name & " / " & mobile & "]")

            ' With MultiSelect off, this loop removes just the confirmed row from the grid.
            For Each row As DataGridViewRow In gridEmergencyContact.SelectedRows
                gridEmergencyContact.Rows.Remove(row)
            Next
            gridEmergencyContact.RefreshEdit()

        End If

    End Sub

End Class
