' Loads, edits and saves one employee's row of allowance flags, amounts and remark in
' c_taxdiscount, and shows a running total. On load, the row for id_emp is read into the check
' boxes and amount boxes, or a new row with amt 60000 is inserted when none exists, and then
' calSum computes the total. Each check box change and each amount box leave reruns calSum, which
' also caps the amounts. saved writes every flag, amount and the remark back with one UPDATE and
' copies the total into amt. id_emp must be set before the form loads, because the row, picture
' and attachment lookups all key on it.
Imports fn

Public Class tax_discount
    Public id As String = ""
    ''' <summary>
    ''' Holds 0 until saved runs, then the total last shown in tAmtDiscount.
    ''' </summary>
    Public amt As Double = 0
    Public id_emp As String = ""
    ''' <summary>
    ''' When False, bSave saves at once with no Yes/No prompt.
    ''' </summary>
    Public askSave As Boolean = True
    ''' <summary>
    ''' calSum resets this to a base of 60000 each time, so the initial value is never the one
    ''' shown.
    ''' </summary>
    Dim totDiscount As Double = 60000
    Private Sub tax_discount_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Single quotes in id_emp are doubled so the value stays inside the quoted SQL literal.
        Dim dt As DataTable = drarobex.dbSELECT("SELECT * FROM c_taxdiscount WHERE id_emp='" & Replace(id_emp, "'", "''") & "'")
        ' Only the first row is read, and a null column leaves its control at the designer
        ' default.
        If dt.Rows.Count <> 0 Then
            ' Flags are stored as numbers, and CInt followed by the conversion to Boolean gives
            ' False for 0 and True for any other value.
            If Not IsDBNull(dt.Rows(0)("cb2")) Then cb2.Checked = CInt(dt.Rows(0)("cb2"))
            If Not IsDBNull(dt.Rows(0)("cb3")) Then cb3.Checked = CInt(dt.Rows(0)("cb3"))
            If Not IsDBNull(dt.Rows(0)("cb4")) Then cb4.Checked = CInt(dt.Rows(0)("cb4"))
            If Not IsDBNull(dt.Rows(0)("cb5")) Then cb5.Checked = CInt(dt.Rows(0)("cb5"))
            If Not IsDBNull(dt.Rows(0)("cb6")) Then cb6.Checked = CInt(dt.Rows(0)("cb6"))

            If Not IsDBNull(dt.Rows(0)("cb7")) Then cb7.Checked = CInt(dt.Rows(0)("cb7"))
            If Not IsDBNull(dt.Rows(0)("cb8")) Then cb8.Checked = CInt(dt.Rows(0)("cb8"))
            If Not IsDBNull(dt.Rows(0)("cb9")) Then cb9.Checked = CInt(dt.Rows(0)("cb9"))
            If Not IsDBNull(dt.Rows(0)("cb10")) Then cb10.Checked = CInt(dt.Rows(0)("cb10"))

            If Not IsDBNull(dt.Rows(0)("cb11")) Then cb11.Checked = CInt(dt.Rows(0)("cb11"))
            If Not IsDBNull(dt.Rows(0)("cb12")) Then cb12.Checked = CInt(dt.Rows(0)("cb12"))
            If Not IsDBNull(dt.Rows(0)("cb13")) Then cb13.Checked = CInt(dt.Rows(0)("cb13"))
            If Not IsDBNull(dt.Rows(0)("cb14")) Then cb14.Checked = CInt(dt.Rows(0)("cb14"))

            ' The amounts are shown in drarobex.myNumericFormat, and calSum and saved later parse
            ' them back with CDbl.
            If Not IsDBNull(dt.Rows(0)("cb3_amt")) Then t3.Text = Format(CDbl(dt.Rows(0)("cb3_amt")), drarobex.myNumericFormat)
            If Not IsDBNull(dt.Rows(0)("cb4_amt")) Then t4.Text = Format(CDbl(dt.Rows(0)("cb4_amt")), drarobex.myNumericFormat)
            If Not IsDBNull(dt.Rows(0)("cb5_amt")) Then t5.Text = Format(CDbl(dt.Rows(0)("cb5_amt")), drarobex.myNumericFormat)
            If Not IsDBNull(dt.Rows(0)("cb7_amt")) Then t7.Text = Format(CDbl(dt.Rows(0)("cb7_amt")), drarobex.myNumericFormat)
            If Not IsDBNull(dt.Rows(0)("cb8_amt")) Then t8.Text = Format(CDbl(dt.Rows(0)("cb8_amt")), drarobex.myNumericFormat)
            If Not IsDBNull(dt.Rows(0)("cb9_amt")) Then t9.Text = Format(CDbl(dt.Rows(0)("cb9_amt")), drarobex.myNumericFormat)
            If Not IsDBNull(dt.Rows(0)("cb11_amt")) Then t11.Text = Format(CDbl(dt.Rows(0)("cb11_amt")), drarobex.myNumericFormat)

            If Not IsDBNull(dt.Rows(0)("remark")) Then tRemark.Text = dt.Rows(0)("remark")
        Else
            ' Without this insert, the UPDATE in saved would match no row and nothing would be
            ' stored.
            drarobex.dbSAVE("INSERT iNTO c_taxdiscount(id_emp, amt) VALUES('" & Replace(id_emp, "'", "''") & "', 60000)")
        End If
        ' Runs after the controls are filled so that the caps and the total reflect the loaded
        ' values. Setting Checked above may already have triggered it through the CheckedChanged
        ' handlers.
        calSum()


        CtrlPicture1.AllowChange = False
        CtrlPicture1.picTable = "imageEmp"
        ' The picture is looked up under id_emp with "_1" appended, and AllowChange False keeps it
        ' view-only.
        CtrlPicture1.picID = id_emp & "_1"
        CtrlPicture1.viewPic()

        CtrlAttachFile1.AddLogApp = Me.Name
        CtrlAttachFile1.attachID = id_emp
        CtrlAttachFile1.attachTable = "attachTaxDiscount"
        CtrlAttachFile1.listAttchFile()


        ' KeyPreview lets MyBase_KeyDown see Escape even while a child control has focus.
        Me.KeyPreview = True
        ' Focus goes to a label so that no amount box is selected when the form opens.
        Me.ActiveControl = Label1
    End Sub

    Private Sub bSave_Click(sender As Object, e As EventArgs) Handles bSave.Click
        If askSave Then
            ' A No answer leaves the database and amt untouched.
            If MsgBox(drarobex.lg("Save?", "บันทึกข้อมูล?"), MsgBoxStyle.YesNo, "") = MsgBoxResult.Yes Then
                saved()
            End If
        Else
            saved()
        End If
    End Sub

    Sub saved()
        ' tAmtDiscount holds the formatted total last written by calSum, and the implicit
        ' conversion turns it into a Double.
        amt = tAmtDiscount.Text

        drarobex.mSql = "UPDATE c_taxdiscount"
        ' CDbl strips the formatting, so the text "132,000" goes into the SQL as 132000.
        drarobex.mSql &= " SET amt=" & CDbl(tAmtDiscount.Text)
        ' Each flag is written as 0 or 1, matching how the load reads them back.
        If cb2.Checked = False Then
            drarobex.mSql &= ", cb2 = 0"
        Else
            drarobex.mSql &= ", cb2 = 1"
        End If
        If cb3.Checked = False Then
            drarobex.mSql &= ", cb3 = 0"
        Else
            drarobex.mSql &= ", cb3 = 1"
        End If
        If cb4.Checked = False Then
            drarobex.mSql &= ", cb4 = 0"
        Else
            drarobex.mSql &= ", cb4 = 1"
        End If
        If cb5.Checked = False Then
            drarobex.mSql &= ", cb5 = 0"
        Else
            drarobex.mSql &= ", cb5 = 1"
        End If
        If cb6.Checked = False Then
            drarobex.mSql &= ", cb6 = 0"
        Else
            drarobex.mSql &= ", cb6 = 1"
        End If
        If cb7.Checked = False Then
            drarobex.mSql &= ", cb7 = 0"
        Else
            drarobex.mSql &= ", cb7 = 1"
        End If
        If cb8.Checked = False Then
            drarobex.mSql &= ", cb8 = 0"
        Else
            drarobex.mSql &= ", cb8 = 1"
        End If
        If cb9.Checked = False Then
            drarobex.mSql &= ", cb9 = 0"
        Else
            drarobex.mSql &= ", cb9 = 1"
        End If
        If cb10.Checked = False Then
            drarobex.mSql &= ", cb10 = 0"
        Else
            drarobex.mSql &= ", cb10 = 1"
        End If
        If cb11.Checked = False Then
            drarobex.mSql &= ", cb11 = 0"
        Else
            drarobex.mSql &= ", cb11 = 1"
        End If
        If cb12.Checked = False Then
            drarobex.mSql &= ", cb12 = 0"
        Else
            drarobex.mSql &= ", cb12 = 1"
        End If
        If cb13.Checked = False Then
            drarobex.mSql &= ", cb13 = 0"
        Else
            drarobex.mSql &= ", cb13 = 1"
        End If
        If cb14.Checked = False Then
            drarobex.mSql &= ", cb14 = 0"
        Else
            drarobex.mSql &= ", cb14 = 1"
        End If
        ' The amounts are written even when their check box is cleared, so an unchecked item still
        ' stores its last capped value.
        drarobex.mSql &= ", cb3_amt=" & CDbl(t3.Text)
        drarobex.mSql &= ", cb4_amt=" & CDbl(t4.Text)
        drarobex.mSql &= ", cb5_amt=" & CDbl(t5.Text)
        drarobex.mSql &= ", cb7_amt=" & CDbl(t7.Text)
        drarobex.mSql &= ", cb8_amt=" & CDbl(t8.Text)
        drarobex.mSql &= ", cb9_amt=" & CDbl(t9.Text)
        drarobex.mSql &= ", cb11_amt=" & CDbl(t11.Text)

        drarobex.mSql &= ", remark='" & Replace(tRemark.Text, "'", "''") & "'"
        drarobex.mSql &= " WHERE id_emp='" & Replace(id_emp, "'", "''") & "'"
        drarobex.dbSAVE(drarobex.mSql)
        MsgBox(drarobex.lg("Done", "เรียบร้อย"), MsgBoxStyle.Information, "")
        ' Setting DialogResult closes the form when it was shown modally.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Sub calSum()
        ' An empty box is reset to its cap, not to zero. For example, a blank t4 becomes 30,000,
        ' and so does an entry of 45000.
        If t3.Text = "" OrElse CDbl(t3.Text) > 60000 Then t3.Text = "60,000"
        If t4.Text = "" OrElse CDbl(t4.Text) > 30000 Then t4.Text = "30,000"
        If t5.Text = "" OrElse CDbl(t5.Text) > 60000 Then t5.Text = "60,000"
        If t7.Text = "" OrElse CDbl(t7.Text) > 9000 Then t7.Text = "9,000"
        If t8.Text = "" OrElse CDbl(t8.Text) > 15000 Then t8.Text = "15,000"
        If t9.Text = "" OrElse CDbl(t9.Text) > 60000 Then t9.Text = "60,000"
        If t11.Text = "" OrElse CDbl(t11.Text) > 500000 Then t11.Text = "500,000"
        ' The base of 60000 is always counted. For example, with cb2 and cb4 checked and t4 at
        ' 12,000, the total is 60000 + 60000 + 12000 = 132,000.
        totDiscount = 60000
        If cb2.Checked Then totDiscount += 60000
        If cb3.Checked Then totDiscount += CDbl(t3.Text)
        If cb4.Checked Then totDiscount += CDbl(t4.Text)
        If cb5.Checked Then totDiscount += CDbl(t5.Text)
        If cb6.Checked Then totDiscount += 60000

        If cb7.Checked Then totDiscount += CDbl(t7.Text)
        If cb8.Checked Then totDiscount += CDbl(t8.Text)
        ' cb9 and cb10 share the one amount in t9, which is added only once even when both are
        ' checked.
        If cb9.Checked Or cb10.Checked Then totDiscount += CDbl(t9.Text)

        ' cb11 to cb14 share t11 the same way, so its amount is added once if any of the four is
        ' checked.
        If cb11.Checked Or cb12.Checked Or cb13.Checked Or cb14.Checked Then totDiscount += CDbl(t11.Text)

        tAmtDiscount.Text = Format(totDiscount, drarobex.myNumericFormat)
    End Sub

    Private Sub cb2_CheckedChanged(sender As Object, e As EventArgs) Handles cb2.CheckedChanged
        calSum()
    End Sub

    Private Sub cb3_CheckedChanged(sender As Object, e As EventArgs) Handles cb3.CheckedChanged
        ' An amount box is editable only while its check box is ticked.
        t3.ReadOnly = Not cb3.Checked
        calSum()
    End Sub

    Private Sub cb4_CheckedChanged(sender As Object, e As EventArgs) Handles cb4.CheckedChanged
        t4.ReadOnly = Not cb4.Checked
        calSum()
    End Sub

    Private Sub cb5_CheckedChanged(sender As Object, e As EventArgs) Handles cb5.CheckedChanged
        t5.ReadOnly = Not cb5.Checked
        calSum()
    End Sub

    Private Sub cb6_CheckedChanged(sender As Object, e As EventArgs) Handles cb6.CheckedChanged
        calSum()
    End Sub

    Private Sub cb7_CheckedChanged(sender As Object, e As EventArgs) Handles cb7.CheckedChanged
        t7.ReadOnly = Not cb7.Checked
        calSum()
    End Sub

    Private Sub cb8_CheckedChanged(sender As Object, e As EventArgs) Handles cb8.CheckedChanged
        t8.ReadOnly = Not cb8.Checked
        calSum()
    End Sub

    ''' <summary>
    ''' One handler serves both boxes, so t9 stays editable while either of them is checked.
    ''' </summary>
    Private Sub cb9_CheckedChanged(sender As Object, e As EventArgs) Handles cb9.CheckedChanged, cb10.CheckedChanged
        If Not cb9.Checked And Not cb10.Checked Then
            t9.ReadOnly = True
        Else
            t9.ReadOnly = False
        End If
        calSum()
    End Sub

    Private Sub cb11_CheckedChanged(sender As Object, e As EventArgs) Handles cb11.CheckedChanged, cb12.CheckedChanged, cb13.CheckedChanged, cb14.CheckedChanged
        If Not cb11.Checked And Not cb12.Checked And Not cb13.Checked And Not cb14.Checked Then
            t11.ReadOnly = True
        Else
            t11.ReadOnly = False
        End If
        calSum()
    End Sub

    Private Sub t3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles t3.KeyPress, t4.KeyPress, t5.KeyPress, t7.KeyPress, t8.KeyPress, t9.KeyPress, t11.KeyPress
        ' Key presses in every amount box go through drarobex.inputNumericOnly, with the box
        ' passed as sender.
        drarobex.inputNumericOnly(sender, e)
    End Sub

    Private Sub t3_Leave(sender As Object, e As EventArgs) Handles t3.Leave, t4.Leave, t5.Leave, t7.Leave, t8.Leave, t9.Leave, t11.Leave
        ' Recalculating on leave applies the caps and refreshes the total as soon as the user
        ' finishes typing.
        calSum()
    End Sub

    Private Sub MyBase_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Escape returns Cancel without saving anything.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub
End Class
