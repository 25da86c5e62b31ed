Imports fn

''' <summary>
''' Asks ctrlAssignJobTo which plant to list workers of: all plants (cbAllPlant), or the one chosen
''' in comboPlant, whose SelectedValue is CompanyBranch.branchId (the plants the code names).
''' </summary>
Public Class Ask_Plant

    Private Sub Ask_Plant_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        comboPlant.DisplayMember = "branchName"
        comboPlant.ValueMember = "branchId"
        comboPlant.DataSource = drarobex.dbSELECT("SELECT branchId, branchName FROM CompanyBranch ORDER BY branchName")
    End Sub

    Private Sub cbAllPlant_CheckedChanged(sender As Object, e As EventArgs) Handles cbAllPlant.CheckedChanged
        comboPlant.Enabled = Not cbAllPlant.Checked
    End Sub

End Class
