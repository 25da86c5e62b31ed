' Shows one employee's education history and lets users with enough rights add or remove records.
' On load the form localizes its two panels and locks controls by the Info_Education right. It
' then reads the employee's names from HrEmp by targetID and calls refreshEducationPerEmp to fill
' dtEducation and bind it to gridEducation. Adding writes an encoded row to EduPerEmp and appends
' a decoded copy to dtEducation, so the grid updates without a reload. Removing deletes by
' matching fields and drops the selected grid row. targetID must be set before the form loads,
' because every query and the picture ID use it.
Imports fn

Public Class edu
    Public targetID As String = ""
    ''' <summary>
    ''' Grid column positions follow the column order of the SELECT in refreshEducationPerEmp
    ''' (Institute, Level, PrimaryCourse, StartDate, EndDate, GPA, EmpID), so changing that list
    ''' means changing these.
    ''' </summary>
    Private colEduInstitue As Integer = 0
    Private colEduLevel As Integer = 1
    Private colEduPrimary As Integer = 2
    Private colEduStart As Integer = 3
    Private colEduEnd As Integer = 4
    Private colEduGPA As Integer = 5
    Private colEduEmpID As Integer = 6
    ''' <summary>
    ''' Holds the decoded rows bound to gridEducation. It is set by refreshEducationPerEmp and
    ''' appended to by bAddEdu_Click, and stays Nothing if no employee row is found on load.
    ''' </summary>
    Private dtEducation As DataTable

    Private Sub edu_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim dt As DataTable

        ' Any language other than en reloads the captions of controls in Panel1 and Panel2 from
        ' the form's resources for that culture; controls outside those panels keep their designer
        ' text.
        If drarobex.currentLanguage <> "en" Then
            Text = "ระบบข้อมูลบุคคล : ประวัติการศึกษา"
            Dim resources As New System.ComponentModel.ComponentResourceManager(Me.[GetType]())

            For Each ctl As Control In Panel1.Controls
                resources.ApplyResources(ctl, ctl.Name, New System.Globalization.CultureInfo(drarobex.currentLanguage))
            Next

            For Each ctl As Control In Panel2.Controls
                resources.ApplyResources(ctl, ctl.Name, New System.Globalization.CultureInfo(drarobex.currentLanguage))
            Next
        End If

        ' A right of 0 (no access) or 1 (view only) turns adding and removing education records
        ' off.
        If drarobex.GetRight_PIM("Info_Education") <= 1 Then
            bAddEdu.Enabled = False
            bRemoveEdu.Enabled = False
            tEmpID.ReadOnly = True
            tFirstNameTH.ReadOnly = True
            tMiddleNameTH.ReadOnly = True
            tLastNameTH.ReadOnly = True
            tFirstNameEN.ReadOnly = True
            tMiddleNameEN.ReadOnly = True
            tLastNameEN.ReadOnly = True
        End If

        ' Quotes in targetID are doubled before it goes into the SQL literal. When no row matches,
        ' the name boxes keep their designed text and the education grid is never filled.
        dt = drarobex.dbSELECT("SELECT * FROM HrEmp WHERE ID = '" & Replace(targetID, "'", "''") & "'")
        If dt.Rows.Count Then
            ' Each name column is stored encoded: a NULL shows as an empty box, and anything else
            ' is passed through drarobex.Decode.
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

            refreshEducationPerEmp(targetID)
        End If

        ' The employee picture is shown read-only under targetID plus "_1"; for example, targetID
        ' 105 looks up 105_1 in imageEmp.
        myPic1.AddLogApp = Me.Name
        myPic1.AllowChange = False
        myPic1.picTable = "imageEmp"
        myPic1.picID = targetID & "_1"
        myPic1.AddLogPicID = targetID
        myPic1.viewPic()
    End Sub

    ' education
    Private Sub bAddEdu_Click(sender As Object, e As EventArgs) Handles bAddEdu.Click
        ' Institution and level are required, and the start date may not be later than the end
        ' date. Each failure shows a message and leaves the inputs as typed.
        If tEduInstitute.Text = "" Then
            MsgBox("Require [Education Institution] !", vbInformation)
            Exit Sub
        End If
        If tEduLevel.Text = "" Then
            MsgBox("Require [Level] !", vbInformation)
            Exit Sub
        End If
        If dtpEduStart.Value > dtpEduEnd.Value Then
            MsgBox("Invalid date range !", vbInformation)
            Exit Sub
        End If
        ' An empty or non-numeric GPA becomes "0" so the range check and the CDbl below have a
        ' number to work on.
        If Not IsNumeric(tEduGPA.Text) Then
            tEduGPA.Text = "0"
        End If
        ' GPA values above 4 are refused, so 4.5 stops the add while 3.75 passes.
        If tEduGPA.Text > 4 Then
            MsgBox("Invalid [GPA] !", vbInformation)
            Exit Sub
        End If

        Dim str As String = "[Education] of " & tFirstNameTH.Text & " " & tLastNameTH.Text

        If MsgBox("Add " & str & " ?", MsgBoxStyle.OkCancel) = vbOK Then
            ' Text fields and the GPA go through drarobex.Encode before quoting, while dates are
            ' written as yyyy-MM-dd text. refreshEducationPerEmp and bRemoveEdu_Click read and
            ' match this same stored form.
            drarobex.dbSAVE( _
            "INSERT INTO EduPerEmp(EmpID, Institute, Level, PrimaryCourse, StartDate, EndDate, GPA) " _
            & "VALUES('" & Replace(targetID, "'", "''") & "','" & _
            Replace(drarobex.Encode(tEduInstitute.Text), "'", "''") & "','" & _
            Replace(drarobex.Encode(tEduLevel.Text), "'", "''") & "','" & _
            Replace(drarobex.Encode(tEduPrimary.Text), "'", "''") & "','" & _
            Format(dtpEduStart.Value, "yyyy-MM-dd") & "','" & _
            Format(dtpEduEnd.Value, "yyyy-MM-dd") & "','" & _
            Replace(drarobex.Encode(CDbl(tEduGPA.Text)), "'", "''") & "')")
            drarobex.addLog(c_main.Name, targetID, "Modify employee info - Add Education Record [" & tEmpID.Text & " : " & tFirstNameEN.Text & " " & tLastNameEN.Text & "]")

            ' The new row goes into the bound table as plain decoded text, with the GPA formatted
            ' the same way refreshEducationPerEmp does it (3.5 becomes 3.50), so the grid matches
            ' a fresh load. The row is appended at the end rather than in StartDate order until
            ' the next refresh.
            Dim nr As DataRow = dtEducation.NewRow
            nr("EmpID") = targetID
            nr("Institute") = tEduInstitute.Text
            nr("Level") = tEduLevel.Text
            nr("PrimaryCourse") = tEduPrimary.Text
            nr("StartDate") = Format(dtpEduStart.Value, "yyyy-MM-dd")
            nr("EndDate") = Format(dtpEduEnd.Value, "yyyy-MM-dd")
            nr("GPA") = Format(CDbl(tEduGPA.Text), "##,###,##0.00")
            dtEducation.Rows.Add(nr)
            gridEducation.Refresh()

            ' Inputs are cleared only after a confirmed add, ready for the next record.
            tEduInstitute.Text = ""
            tEduLevel.Text = ""
            tEduPrimary.Text = ""
            dtpEduStart.Value = Now()
            dtpEduEnd.Value = Now()
            tEduGPA.Text = ""
        End If
    End Sub

    Private Sub bRemoveEdu_Click(sender As Object, e As EventArgs) Handles bRemoveEdu.Click
        Dim ins As String
        Dim lvl As String
        Dim pri As String
        Dim sDate As String
        Dim eDate As String
        ' With nothing selected the click does nothing.
        If gridEducation.SelectedRows.Count = 0 Then
            Exit Sub
        End If
        ' Institution, level, primary course and dates, together with the employee, pick the
        ' records to delete. Every stored row that matches all of them is removed.
        ins = gridEducation.SelectedRows(0).Cells(colEduInstitue).Value
        lvl = gridEducation.SelectedRows(0).Cells(colEduLevel).Value
        pri = gridEducation.SelectedRows(0).Cells(colEduPrimary).Value
        ' Dates are rebuilt as yyyy-MM-dd so they compare equal to the text written by
        ' bAddEdu_Click.
        sDate = Format(CDate(gridEducation.SelectedRows(0).Cells(colEduStart).Value), "yyyy-MM-dd")
        eDate = Format(CDate(gridEducation.SelectedRows(0).Cells(colEduEnd).Value), "yyyy-MM-dd")

        Dim str As String = "[Education] ของ " & tFirstNameTH.Text & " " & tLastNameTH.Text

        If MsgBox("Delete " & str & " ?", MsgBoxStyle.OkCancel) = vbOK Then
            drarobex.dbSAVE("DELETE FROM EduPerEmp WHERE EmpID='" & Replace(targetID, "'", "''") & "' AND Institute='" & Replace(drarobex.Encode(ins), "'", "''") & "' AND Level='" & Replace(drarobex.Encode(lvl), "'", "''") & "' AND PrimaryCourse='" & Replace(drarobex.Encode(pri), "'", "''") & "' AND StartDate='" & sDate & "' AND EndDate='" & eDate & "'")
            drarobex.addLog(c_main.Name, targetID, "Modify employee info - Remove Education Record [" & tEmpID.Text & " : " & tFirstNameEN.Text & " " & tLastNameEN.Text & "]")
            ' MultiSelect is turned off in refreshEducationPerEmp, so this loop removes the single
            ' selected row from the grid.
            For Each r As DataGridViewRow In gridEducation.SelectedRows
                gridEducation.Rows.Remove(r)
            Next

            gridEducation.RefreshEdit()
        End If
    End Sub

    Public Sub refreshEducationPerEmp(ByVal EmpID As String)
        ' Rows come back sorted by StartDate. The text columns and the GPA are decoded in place,
        ' and the GPA is converted to a number and reformatted, so a stored 3.5 shows as 3.50.
        dtEducation = drarobex.dbSELECT("SELECT Institute, Level, PrimaryCourse, StartDate, EndDate, GPA, EmpID FROM EduPerEmp WHERE EmpID='" & Replace(EmpID, "'", "''") & "' ORDER By StartDate")
        For i = 0 To dtEducation.Rows.Count - 1
            dtEducation.Rows.Item(i).Item("Institute") = drarobex.Decode(dtEducation.Rows.Item(i).Item("Institute"))
            dtEducation.Rows.Item(i).Item("Level") = drarobex.Decode(dtEducation.Rows.Item(i).Item("Level"))
            dtEducation.Rows.Item(i).Item("PrimaryCourse") = drarobex.Decode(dtEducation.Rows.Item(i).Item("PrimaryCourse"))
            dtEducation.Rows.Item(i).Item("GPA") = Format(CDbl(drarobex.Decode(dtEducation.Rows.Item(i).Item("GPA"))), "##,###,##0.00")
        Next

        ' Binding creates the grid columns from the table, so the column settings below must come
        ' after it; they find columns by the col fields.
        gridEducation.DataSource = dtEducation
        gridEducation.Columns(colEduInstitue).HeaderText = "Education Institution"
        gridEducation.Columns(colEduInstitue).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        gridEducation.Columns(colEduLevel).HeaderText = "Level"
        gridEducation.Columns(colEduLevel).Width = 80

        gridEducation.Columns(colEduPrimary).HeaderText = "Primary"
        gridEducation.Columns(colEduPrimary).Width = 80

        gridEducation.Columns(colEduStart).HeaderText = "Begin"
        gridEducation.Columns(colEduStart).Width = 80
        gridEducation.Columns(colEduStart).DefaultCellStyle.Format = "dd MMM yyyy"

        gridEducation.Columns(colEduEnd).HeaderText = "End"
        gridEducation.Columns(colEduEnd).Width = 80
        gridEducation.Columns(colEduEnd).DefaultCellStyle.Format = "dd MMM yyyy"

        gridEducation.Columns(colEduGPA).HeaderText = "GPA"
        gridEducation.Columns(colEduGPA).Width = 50
        gridEducation.Columns(colEduGPA).DefaultCellStyle.Format = "##,###,##0.00"
        gridEducation.Columns(colEduGPA).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        gridEducation.Columns(colEduGPA).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        ' EmpID stays in the table for rows added later but is hidden from view, and single
        ' selection limits removal to one row at a time.
        gridEducation.Columns(colEduEmpID).Visible = False
        gridEducation.MultiSelect = False

    End Sub

    ''' <summary>
    ''' GPA entry is screened key by key here, and bAddEdu_Click still turns any non-numeric text
    ''' into 0 before saving.
    ''' </summary>
    Private Sub tEduGPA_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tEduGPA.KeyPress
        drarobex.inputNumericOnly(sender, e)
    End Sub

End Class
