' Builds a leave-record search filter from the text boxes as a SQL fragment in the public
' whereText field, for a caller to read once the dialog returns OK.
Imports fn.lang
Imports fn.drarobex
Imports fn.fb
Imports fn.db
Imports fn.UI
Imports fn.input
Imports fn.fpi


Public Class leave_filter

    Public whereText As String = ""

    Private Sub leave_filter_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' For Thai, each top-level control is re-labelled from the form's resources; controls
        ' nested inside containers are not visited by this loop.
        If currentLanguage = "th" Then
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(Me.GetType())
            For Each ctrl As Control In Controls
                resources.ApplyResources(ctrl, ctrl.Name, New System.Globalization.CultureInfo(currentLanguage))
            Next
        End If

    End Sub

    Private Sub bFilter_Click(sender As Object, e As EventArgs) Handles bFilter.Click

        ' Each non-empty box adds a substring match with quotes doubled, so O'Neil gives " AND
        ' req_by LIKE '%O''Neil%'".
        If tReqBy.Text <> "" Then whereText &= " AND req_by LIKE '%" & tReqBy.Text.Replace("'", "''") & "%'"
        If tLvType.Text <> "" Then whereText &= " AND name_leavetype LIKE '%" & tLvType.Text.Replace("'", "''") & "%'"
        If tEmp.Text <> "" Then whereText &= " AND name_emp LIKE '%" & tEmp.Text.Replace("'", "''") & "%'"
        If tApprBy.Text <> "" Then whereText &= " AND appr_by LIKE '%" & tApprBy.Text.Replace("'", "''") & "%'"
        If tStatus.Text <> "" Then whereText &= " AND status LIKE '%" & tStatus.Text.Replace("'", "''") & "%'"

        ' ORDER BY is appended last, so whereText must end the caller's query.
        whereText &= " ORDER BY timeFrom DESC, req_by"

        DialogResult = Windows.Forms.DialogResult.OK

    End Sub

End Class
