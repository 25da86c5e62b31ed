' Lists every row of the vc_iv view with the newest id first, and lets the user pick one,
' returning only its id through selectedID. Loading the form translates controls for Thai and
' calls refreshList. CellFormatting then labels and sizes the grid columns by fixed indices that
' match the SELECT order. Submit or a double-click closes the dialog with OK.
Imports fn

Public NotInheritable Class select_iv

    ''' <summary>
    ''' Column positions follow the seven columns selected in refreshList, from id at 0 to remark at
    ''' 6.
    ''' </summary>
    Dim colID As Integer = 0
    Dim colDate As Integer = 1
    Dim colCustName As Integer = 2
    Dim colAmt As Integer = 3
    Dim colByEmp As Integer = 4
    Dim colStatus As Integer = 5
    Dim colRemark As Integer = 6

    Private Sub select_iv_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If drarobex.currentLanguage = "th" Then
            Dim resources As New System.ComponentModel.ComponentResourceManager(Me.GetType())
            For Each ctl As Control In Me.Controls
                resources.ApplyResources(ctl, ctl.Name, New System.Globalization.CultureInfo(drarobex.currentLanguage))
            Next
        End If

        refreshList()
    End Sub


    Public Sub refreshList()
        ' No filter is applied, so each refresh loads every row of vc_iv. An empty result unbinds
        ' the grid instead of showing an empty table.
        drarobex.mSql = "SELECT id, doc_date, custName, amt, by_emp, status, remark"
        drarobex.mSql += " FROM vc_iv"
        drarobex.mSql += " ORDER BY id DESC"
        Dim dt As DataTable = drarobex.dbSELECT(drarobex.mSql)

        If dt.Rows.Count <> 0 Then
            DataGridView1.DataSource = dt
        Else
            DataGridView1.DataSource = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Handles both the button and a grid double-click. With no rows it exits and the dialog stays
    ''' open.
    ''' </summary>
    Private Sub bSubmit_Click(sender As Object, e As EventArgs) Handles bSubmit.Click, DataGridView1.MouseDoubleClick
        If DataGridView1.RowCount = 0 Then Exit Sub

        DataGridView1.Focus()
        selectedID = DataGridView1.Item(colID, DataGridView1.CurrentCell.RowIndex).Value.ToString

        ' OK closes the modal dialog. The caller reads selectedID afterwards, and it stays empty
        ' if nothing was submitted.
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Public selectedID As String = ""

    ''' <summary>
    ''' Reapplied on each cell formatting event. The remark column takes the leftover width, while
    ''' the other configured columns use fixed widths.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        DataGridView1.Columns(colID).HeaderText = drarobex.lg("ID", "เลขที่")
        DataGridView1.Columns(colID).Width = 80
        DataGridView1.Columns(colID).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns(colCustName).HeaderText = drarobex.lg("Customer", "ลูกค้า")
        DataGridView1.Columns(colCustName).Width = 120

        DataGridView1.Columns(colAmt).HeaderText = drarobex.lg("Amount", "เป็นเงิน")
        DataGridView1.Columns(colAmt).Width = 70
        DataGridView1.Columns(colAmt).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(colAmt).DefaultCellStyle.Format = drarobex.myNumericFormat_00

        DataGridView1.Columns(colByEmp).HeaderText = drarobex.lg("Response by", "ผู้รับผิดชอบ")
        DataGridView1.Columns(colByEmp).Width = 120

        DataGridView1.Columns(colStatus).HeaderText = drarobex.lg("Status", "สถานะ")
        DataGridView1.Columns(colStatus).Width = 90
        DataGridView1.Columns(colStatus).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns(colRemark).HeaderText = drarobex.lg("Remark", "หมายเหตุ")
        DataGridView1.Columns(colRemark).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

    End Sub
End Class
