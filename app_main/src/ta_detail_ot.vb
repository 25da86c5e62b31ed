' Lets a user view and overwrite one employee's overtime hours and amount for one period, at the
' single rate picked by types. The caller sets id_period, id_emp and types before showing the
' form. The load handler reads the matching c_ta row into tTotHrs and tTot. The save handler
' checks those boxes, then writes them back to the same row with an UPDATE and a log entry. Escape
' or a confirmed save sets DialogResult, which is how the caller learns the outcome.
Imports System.ComponentModel
Imports System.Globalization
Imports fn

Public Class ta_detail_ot
    ''' <summary>
    ''' Set by the caller before the form loads; together with id_emp it is the key of the c_ta row
    ''' used by both the load query and the UPDATE.
    ''' </summary>
    Public id_period As String = ""
    Public name_period As String = ""
    Public id_emp As String = ""
    ''' <summary>
    ''' Picks the column pair: "1.5" uses ot15/ot15_amt, "2.0" uses ot20/ot20_amt and "3.0" uses
    ''' ot30/ot30_amt; any other value loads nothing and runs no UPDATE.
    ''' </summary>
    Public types As String = ""
    ''' <summary>
    ''' Passed as the first argument of every addLog call in the save handler.
    ''' </summary>
    Dim sysName As String = "PAYROLL"
    Dim applicationName As String = "Payroll"

    Dim colDate As Integer = 0
    Dim colRemark As Integer = 1
    Dim colAmt As Integer = 2

    Private Sub MyBase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'change language
        If Not drarobex.currentLanguage = "en" Then
            ' Runs only when the current language is not English; it reapplies localized resources
            ' to the form's top-level controls only, so controls nested inside containers are not
            ' visited by this loop.
            Dim res As ComponentResourceManager = New ComponentResourceManager(Me.GetType())
            For Each x As Control In Me.Controls
                res.ApplyResources(x, x.Name, New CultureInfo(drarobex.currentLanguage))
            Next
        End If

        ' Single quotes in the key values are doubled so they stay inside the SQL literals. Only
        ' the first returned row is read, and when no row exists both boxes keep their designer
        ' text.
        Dim d As DataTable = drarobex.dbSELECT("SELECT * FROM c_ta WHERE id_period='" & Replace(id_period, "'", "''") & "' AND id_emp='" & Replace(id_emp, "'", "''") & "'")
        If Not d.Rows.Count = 0 Then

            Select Case types
                Case "1.5"
                    ' A null column is skipped so the box keeps its default text; non-null values
                    ' are shown with myNumericFormat.
                    If Not IsDBNull(d.Rows(0)("ot15")) Then
                        tTotHrs.Text = Format(CDbl(d.Rows(0)("ot15")), drarobex.myNumericFormat)
                    End If
                    If Not IsDBNull(d.Rows(0)("ot15_amt")) Then
                        tTot.Text = Format(CDbl(d.Rows(0)("ot15_amt")), drarobex.myNumericFormat)
                    End If
                Case "2.0"
                    If Not IsDBNull(d.Rows(0)("ot20")) Then
                        tTotHrs.Text = Format(CDbl(d.Rows(0)("ot20")), drarobex.myNumericFormat)
                    End If
                    If Not IsDBNull(d.Rows(0)("ot20_amt")) Then
                        tTot.Text = Format(CDbl(d.Rows(0)("ot20_amt")), drarobex.myNumericFormat)
                    End If
                Case "3.0"
                    If Not IsDBNull(d.Rows(0)("ot30")) Then
                        tTotHrs.Text = Format(CDbl(d.Rows(0)("ot30")), drarobex.myNumericFormat)
                    End If
                    If Not IsDBNull(d.Rows(0)("ot30_amt")) Then
                        tTot.Text = Format(CDbl(d.Rows(0)("ot30_amt")), drarobex.myNumericFormat)
                    End If
            End Select

        End If


        ' KeyPreview lets Escape reach MyBase_KeyDown whichever control has focus, and focusing
        ' Label1 leaves both text boxes unselected when the form opens.
        Me.KeyPreview = True
        Me.ActiveControl = Label1
    End Sub

    Private Sub bSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSave.Click

        ' Both boxes must parse as numbers before the comparisons and CDbl calls below, which
        ' would otherwise fail on text such as an empty box.
        If Not IsNumeric(tTot.Text) Or Not IsNumeric(tTotHrs.Text) Then
            MsgBox("ต้องใส่ตัวเลข!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Rejects an amount with no hours: for example amount 500 with hours 0 stops here, while
        ' amount 0 with hours 0, or any amount with hours 8, passes.
        If tTot.Text > 0 And tTotHrs.Text = 0 Then
            MsgBox("จำนวนชั่วโมงต้องมากกว่า 0!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Nothing is written unless the user answers Yes; answering No leaves the form open with
        ' DialogResult unset.
        If MsgBox(drarobex.lg("Save?", "บันทึกข้อมูล?"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            Select Case types
                Case "1.5"
                    'save
                    drarobex.mSql = " UPDATE c_ta"
                    ' Both values are converted with CDbl and overwrite the stored totals rather
                    ' than adding to them; the WHERE clause uses the same period and employee key
                    ' as the load query.
                    drarobex.mSql &= " SET ot15 = " & CDbl(tTotHrs.Text) & ","
                    drarobex.mSql &= "     ot15_amt = " & CDbl(tTot.Text)
                    drarobex.mSql &= " WHERE id_period='" & Replace(id_period, "'", "''") & "'"
                    drarobex.mSql &= " AND id_emp='" & Replace(id_emp, "'", "''") & "'"
                    drarobex.dbSAVE(drarobex.mSql)
                    ' The log text names the rate that was edited.
                    drarobex.addLog(sysName, "", "แก้ไขยอดโอที 1.5 เท่า")

                Case "2.0"
                    'save
                    drarobex.mSql = " UPDATE c_ta"
                    drarobex.mSql &= " SET ot20 = " & CDbl(tTotHrs.Text) & ","
                    drarobex.mSql &= "     ot20_amt = " & CDbl(tTot.Text)
                    drarobex.mSql &= " WHERE id_period='" & Replace(id_period, "'", "''") & "'"
                    drarobex.mSql &= " AND id_emp='" & Replace(id_emp, "'", "''") & "'"
                    drarobex.dbSAVE(drarobex.mSql)
                    drarobex.addLog(sysName, "", "แก้ไขยอดโอที 2.0 เท่า")

                Case "3.0"
                    'save
                    drarobex.mSql = " UPDATE c_ta"
                    drarobex.mSql &= " SET ot30 = " & CDbl(tTotHrs.Text) & ","
                    drarobex.mSql &= "     ot30_amt = " & CDbl(tTot.Text)
                    drarobex.mSql &= " WHERE id_period='" & Replace(id_period, "'", "''") & "'"
                    drarobex.mSql &= " AND id_emp='" & Replace(id_emp, "'", "''") & "'"
                    drarobex.dbSAVE(drarobex.mSql)
                    drarobex.addLog(sysName, "", "แก้ไขยอดโอที 3.0 เท่า")

            End Select

            MsgBox(drarobex.lg("Done", "เรียบร้อย"), MsgBoxStyle.Information)
            ' OK closes a form shown with ShowDialog and tells the caller a save went through.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub MyBase_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub
    'check numeric num
    Private Sub tTot_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tTot.KeyPress, tTotHrs.KeyPress
        ' The hours box and the amount box share one key filter.
        drarobex.inputNumericOnly(sender, e)
    End Sub
End Class
