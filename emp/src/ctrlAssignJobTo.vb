''' <summary>
''' A worker picker that fills a combo box with each worker's job count from vmntworkload, binding
''' WrkID as the value and Name as the display text. loadFromDB picks one of two grouped queries:
''' per plant when isAllBranch is False, or across all plants when it is True, which is the default.
''' The filter button opens a plant dialog, stores the chosen mode and plantID, then reloads. The
''' remaining methods read, set or clear the current selection.
''' </summary>
Public Class ctrlAssignJobTo
    Public plantID As String
    Dim mSql As String
    Dim isAllBranch As Boolean = True
    Public Sub loadFromDB()
        If isAllBranch = False Then
            ' PlantID is grouped as well, so each row is one worker's job count within that plant.
            mSql = "SELECT Name, WrkID, PlantID, COUNT(JobID) AS Jobs FROM vmntworkload GROUP BY Name, WrkID, PlantID HAVING PlantID=@p0"
        ElseIf isAllBranch = True Then
            mSql = "SELECT Name, WrkID, COUNT(JobID) AS Jobs FROM vmntworkload GROUP BY Name, WrkID"
        End If
        ' plantID is passed in both modes, though only the per-plant query contains the @p0
        ' placeholder.
        Dim tbl As DataTable = fn.drarobex.dbSELECT(mSql, plantID)

        comboAssignTo.ValueMember = "WrkID"
        comboAssignTo.DisplayMember = "Name"
        comboAssignTo.DataSource = tbl
    End Sub
    Public Function getRowCount() As Integer
        Return comboAssignTo.Items.Count
    End Function
    Public Function getValueID() As String
        Return comboAssignTo.SelectedValue
    End Function
    Public Function getValueNAME() As String
        Return comboAssignTo.Text
    End Function
    Public Sub setUnselect()
        ' Index -1 leaves nothing selected, so isOnSelected returns False afterwards.
        comboAssignTo.SelectedIndex = -1
    End Sub

    Public Function isOnSelected() As Boolean
        If comboAssignTo.SelectedIndex = -1 Then
            Return False
        Else
            Return True
        End If
    End Function

    Public Sub setSelect(ActionByID As String)
        comboAssignTo.SelectedValue = ActionByID
    End Sub

    Private Sub bFilterPlant_Click(sender As Object, e As EventArgs) Handles bFilterPlant.Click
        ' In the desktop version the filter mode and plantID stay unchanged.
        If fn.drarobex.isDesktopVerison = True Then
            MsgBox("Not allow in free version !", MsgBoxStyle.Information, "")
            Exit Sub
        End If
        Dim ask = New Ask_Plant
        ask.StartPosition = FormStartPosition.CenterParent
        Dim ret As DialogResult = ask.ShowDialog

        If ret = DialogResult.OK Then
            ' If "all plants" is checked, plantID is still stored, but loadFromDB ignores it.
            isAllBranch = ask.cbAllPlant.Checked
            plantID = ask.comboPlant.SelectedValue
            loadFromDB()
        Else
            Exit Sub
        End If
    End Sub
End Class
