Public Class ctrlCirProblemCount
    Public AssetID As String
    ''' <summary>
    ''' The constructor replaces this with the title for the current language.
    ''' </summary>
    Public Title As String = "จำนวนครั้งที่มีปัญหา"
    Public ColorCircle As Color = Color.Red
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If fn.drarobex.currentLanguage <> "en" Then
            Title = "จำนวนครั้งที่มีปัญหา"
        Else
            Title = "Problem Count"
        End If
    End Sub

    Public Sub RefreshValue()
        ' The circle shows the number of MntWO rows whose WoStatus is 1 or 3.
        Dim msql As String = "SELECT JobID FROM MntWO WHERE WoStatus=1 OR WoStatus=3"
        Dim tbl As DataTable = fn.drarobex.dbSELECT(msql)

        ' Color and title are applied only here, so changes to them show after the next
        ' RefreshValue.
        myCircle_PotentialProblem.Color = ColorCircle
        ' The circle shows a count, not a percentage.
        myCircle_PotentialProblem.isShowPercent = False
        myCircle_PotentialProblem.Value = tbl.Rows.Count
        myCircle_PotentialProblem.Invalidate()
        lTitle.Text = Title

    End Sub

    Private Sub myCircle_PotentialProblem_MouseClick(sender As Object, e As MouseEventArgs) Handles myCircle_PotentialProblem.MouseClick
        MsgBox(Now)
    End Sub


End Class
