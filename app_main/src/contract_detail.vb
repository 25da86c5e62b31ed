' Drives one room-rental contract through its stages: signing, receipt, move-in, move-out notice
' and move-out. Load fills the controls from c_room_contract in EDIT mode, or takes a new "CT" run
' number in ADD mode. It then uses the isdone and notify checkboxes to decide which stage's
' controls stay editable. Each toolbar save button writes only its own stage's columns and closes
' the form, except the receipt button. The partner grid, pictures and attachments are all keyed by
' the shared id field, so that field must be set before they load.
Imports System.ComponentModel
Imports fn

Public Class contract_detail
    ''' <summary>
    ''' Contract key. The caller sets it for EDIT; Load replaces it for ADD. Every query, the
    ''' picture controls and the attachment list use it.
    ''' </summary>
    Public id As String = ""
    ''' <summary>
    ''' Expected to be "ADD" or "EDIT". Any other value skips both the load branch and the id
    ''' generation, and tsbSave then writes nothing.
    ''' </summary>
    Public actionMode As String = ""
    ''' <summary>
    ''' Passed to addLog and to the attachment control as the application name for every log entry
    ''' from this form.
    ''' </summary>
    Dim sysName As String = "CONTRACT"
    Dim applicationName As String = "Contract"

    ''' <summary>
    ''' These four indexes must follow the column order of refreshList's SELECT (name, relation,
    ''' phone, id). The grid formatting and the partner edit/remove handlers read cells by these
    ''' positions.
    ''' </summary>
    Dim colName As Integer = 0
    Dim colRelation As Integer = 1
    Dim colPhone As Integer = 2
    Dim colId As Integer = 3

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a '...' SQL literal, e.g. O'Neil
    ''' becomes O''Neil. Every string built into SQL here passes through it.
    ''' </summary>
    Private Function sqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    Private Sub contract_detail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Re-applies localized resources only to the form's direct child controls, in the culture
        ' named by drarobex.currentLanguage.
        If drarobex.currentLanguage <> "en" Then
            Dim resources As New ComponentModel.ComponentResourceManager(Me.GetType)
            For Each ctl As Control In Me.Controls
                resources.ApplyResources(ctl, ctl.Name, New Globalization.CultureInfo(drarobex.currentLanguage))
            Next
        End If

        tsbDoc.SelectedIndex = 0

        ' These defaults are set before the EDIT load, so they remain wherever the stored column
        ' is NULL. The planned move-in is one month ahead; the move-out notify, plan and actual
        ' dates are five years ahead.
        dtpContract.Value = Now
        dtpIn_Plan.Value = DateAdd(DateInterval.Month, 1, Now)
        dtpIn_Plan2.Value = dtpIn_Plan.Value
        dtpIn_Actual.Value = dtpIn_Plan.Value
        dtpOut_Notify.Value = DateAdd(DateInterval.Year, 5, Now)
        dtpOut_Plan.Value = dtpOut_Notify.Value
        dtpOut_Actual.Value = dtpOut_Notify.Value

        If actionMode = "EDIT" Then
            Dim dt As DataTable = drarobex.dbSELECT("SELECT * FROM c_room_contract WHERE id='" & sqlText(id) & "'")
            ' When no row matches, nothing is loaded: tId stays empty and every stage stays
            ' editable.
            If dt.Rows.Count = 0 Then
            Else
                ' The room is loaded first because loadRoomInfo also writes tPrice, tWarrantee and
                ' tRemark from the room. The contract's own stored values below must overwrite
                ' them, not the reverse.
                loadRoomInfo(dt.Rows(0)("id_room").ToString)

                tId.Text = id
                If Not IsDBNull(dt.Rows(0)("pay_every")) Then nPayEvery.Value = CInt(dt.Rows(0)("pay_every"))
                If Not IsDBNull(dt.Rows(0)("price")) Then tPrice.Text = Format(CDbl(dt.Rows(0)("price")), drarobex.myNumericFormat)
                If Not IsDBNull(dt.Rows(0)("ondate")) Then dtpContract.Value = dt.Rows(0)("ondate")
                If Not IsDBNull(dt.Rows(0)("date_in_plan")) Then dtpIn_Plan.Value = dt.Rows(0)("date_in_plan")

                If Not IsDBNull(dt.Rows(0)("warrantee")) Then tWarrantee.Text = Format(CDbl(dt.Rows(0)("warrantee")), drarobex.myNumericFormat)
                If Not IsDBNull(dt.Rows(0)("deposit")) Then tDeposit.Text = Format(CDbl(dt.Rows(0)("deposit")), drarobex.myNumericFormat)
                If Not IsDBNull(dt.Rows(0)("receivemoney_by")) Then tReceiveBy.Text = dt.Rows(0)("receivemoney_by").ToString
                If Not IsDBNull(dt.Rows(0)("remark")) Then tRemark.Text = dt.Rows(0)("remark").ToString
                If Not IsDBNull(dt.Rows(0)("id_receipt")) Then tReceiptID.Text = dt.Rows(0)("id_receipt").ToString
                If Not IsDBNull(dt.Rows(0)("isdone_contract")) Then cbIsdoneContract.Checked = Convert.ToBoolean(dt.Rows(0)("isdone_contract"))

                If Not IsDBNull(dt.Rows(0)("contract_name")) Then tContract_Name.Text = dt.Rows(0)("contract_name").ToString
                If Not IsDBNull(dt.Rows(0)("contract_ssn")) Then tContract_SSN.Text = dt.Rows(0)("contract_ssn").ToString
                If Not IsDBNull(dt.Rows(0)("contract_addr")) Then tContract_Addr.Text = dt.Rows(0)("contract_addr").ToString
                If Not IsDBNull(dt.Rows(0)("contract_phone")) Then tContract_Phone.Text = dt.Rows(0)("contract_phone").ToString
                ' Setting this box raises cbIsSameContractGuest_CheckedChanged, which copies the
                ' contract fields loaded just above into the guest fields. The stored guest values
                ' on the next lines then overwrite that copy.
                If Not IsDBNull(dt.Rows(0)("isSameContractGuest")) Then cbIsSameContractGuest.Checked = Convert.ToBoolean(dt.Rows(0)("isSameContractGuest"))

                If Not IsDBNull(dt.Rows(0)("guest_name")) Then tGuest_Name.Text = dt.Rows(0)("guest_name").ToString
                If Not IsDBNull(dt.Rows(0)("guest_ssn")) Then tGuest_SSN.Text = dt.Rows(0)("guest_ssn").ToString
                If Not IsDBNull(dt.Rows(0)("guest_addr")) Then tGuest_Addr.Text = dt.Rows(0)("guest_addr").ToString
                If Not IsDBNull(dt.Rows(0)("guest_phone")) Then tGuest_Phone.Text = dt.Rows(0)("guest_phone").ToString

                ' The second move-in plan picker only mirrors the loaded planned date; no save
                ' handler writes it back.
                dtpIn_Plan2.Value = dtpIn_Plan.Value
                If Not IsDBNull(dt.Rows(0)("date_in_actual")) Then dtpIn_Actual.Value = dt.Rows(0)("date_in_actual")
                If Not IsDBNull(dt.Rows(0)("remark_in")) Then tRemarkIn.Text = dt.Rows(0)("remark_in").ToString
                If Not IsDBNull(dt.Rows(0)("isdone_in")) Then cbIsdoneIn.Checked = Convert.ToBoolean(dt.Rows(0)("isdone_in"))

                ' A stored notify date is what marks a move-out notice. When tsbSave_OutNotify
                ' cancels a notice, it writes NULL here, and that is why the box comes back
                ' unchecked.
                If Not IsDBNull(dt.Rows(0)("date_out_notify")) Then
                    dtpOut_Notify.Value = dt.Rows(0)("date_out_notify")
                    cbMoveOutNotify.Checked = True
                Else
                    cbMoveOutNotify.Checked = False
                End If
                If Not IsDBNull(dt.Rows(0)("date_out_plan")) Then dtpOut_Plan.Value = dt.Rows(0)("date_out_plan")
                If Not IsDBNull(dt.Rows(0)("date_out_actual")) Then dtpOut_Actual.Value = dt.Rows(0)("date_out_actual")
                ' A NULL warrantee_return, which tsbSave_Out writes for an empty box, falls back
                ' to showing the full warrantee as the amount to return.
                If Not IsDBNull(dt.Rows(0)("warrantee_return")) Then tWarranteeReturn.Text = Format(CDbl(dt.Rows(0)("warrantee_return")), drarobex.myNumericFormat) Else tWarranteeReturn.Text = tWarrantee.Text
                If Not IsDBNull(dt.Rows(0)("remark_out")) Then tRemarkOut.Text = dt.Rows(0)("remark_out").ToString
                If Not IsDBNull(dt.Rows(0)("isdone_out")) Then cbIsdoneOut.Checked = Convert.ToBoolean(dt.Rows(0)("isdone_out"))

                ' A receipt number means money was already received, so the amounts and receiver
                ' are frozen even when the contract stage itself is still open.
                If tReceiptID.Text <> "" Then
                    ' ดำเนิน input เรียบร้อยแล้ว
                    tWarrantee.ReadOnly = True
                    tDeposit.ReadOnly = True
                    tReceiveBy.ReadOnly = True
                End If

                refreshList()

                ' These four checks run in stage order and each call set overrides the earlier
                ' ones, so the furthest stage reached decides the final lock state. For example,
                ' with contract done, moved in and notice given, the last applicable block leaves
                ' only the notify and move-out controls editable. When isdone_out is set,
                ' everything is locked. They run after every checkbox is loaded, so they override
                ' what the CheckedChanged handlers enabled during loading.
                If cbIsdoneContract.Checked Then
                    ' ทำสัญญาเสร็จสิ้น
                    disCtrl_Contract(True) : disCtrl_In(False) : disCtrl_OutNotify(True) : disCtrl_Out(True)
                End If
                If cbIsdoneIn.Checked Then
                    ' ย้ายเข้าเรียบร้อย
                    disCtrl_Contract(True) : disCtrl_In(True) : disCtrl_OutNotify(False) : disCtrl_Out(True)
                End If
                If cbMoveOutNotify.Checked Then
                    ' แจ้งย้ายออก
                    disCtrl_Contract(True) : disCtrl_In(True) : disCtrl_OutNotify(False) : disCtrl_Out(False)
                End If
                If cbIsdoneOut.Checked Then
                    ' ย้ายออกเสร็จสิ้น
                    disCtrl_Contract(True) : disCtrl_In(True) : disCtrl_OutNotify(True) : disCtrl_Out(True)
                End If
            End If
        End If
        ' The new id has to exist before the picture and attachment controls below are keyed to
        ' it.
        If actionMode = "ADD" Then
            id = drarobex.getRunNumber("CT")
            tId.Text = id
        End If

        ' Both picture controls share the contract id but use separate tables, one for the
        ' contract images and one for the guest images.
        myPic_Contract.AllowChange = True
        myPic_Contract.picTable = "imageContract"
        myPic_Contract.picID = id
        myPic_Contract.viewPic()

        myPic_Guest.AllowChange = True
        myPic_Guest.picTable = "imageGuest"
        myPic_Guest.picID = id
        myPic_Guest.viewPic()

        Me.CtrlAttachFile1.AddLogApp = sysName
        Me.CtrlAttachFile1.attachID = id
        Me.CtrlAttachFile1.attachTable = "attachRoom"
        Me.CtrlAttachFile1.listAttchFile()

        ' KeyPreview lets MyBase_KeyDown see Escape even while a child control has focus.
        Me.KeyPreview = True
        Me.ActiveControl = Label1
    End Sub

    ''' <summary>
    ''' Fills the room section from c_room and returns silently when the room id is not found. It is
    ''' used both on EDIT load and after picking a room, and each time it overwrites price,
    ''' warrantee and remark with the room's defaults.
    ''' </summary>
    Sub loadRoomInfo(id As String)
        Dim dt As DataTable = drarobex.dbSELECT("SELECT * FROM c_room WHERE id='" & sqlText(id) & "'")
        If dt.Rows.Count = 0 Then Exit Sub

        ' The room id ends up in tRoom.Tag, and that is where tsbSave reads id_room. The text box
        ' shows only the name.
        If Not IsDBNull(dt.Rows(0)("name")) Then tRoom.Tag = dt.Rows(0)("id").ToString
        If Not IsDBNull(dt.Rows(0)("name")) Then tRoom.Text = dt.Rows(0)("name").ToString
        If Not IsDBNull(dt.Rows(0)("amt")) Then tPrice.Text = Format(CDbl(dt.Rows(0)("amt")), drarobex.myNumericFormat)
        If Not IsDBNull(dt.Rows(0)("cnt")) Then tCnt.Text = Format(CDbl(dt.Rows(0)("cnt")), drarobex.myNumericFormat)
        ' The stored integer is converted to Boolean by Checked, so any nonzero value ticks the
        ' box.
        If Not IsDBNull(dt.Rows(0)("air")) Then cbAir.Checked = Convert.ToInt32(dt.Rows(0)("air"))
        If Not IsDBNull(dt.Rows(0)("hotwater")) Then cbHotwater.Checked = Convert.ToInt32(dt.Rows(0)("hotwater"))
        If Not IsDBNull(dt.Rows(0)("wifi")) Then cbWifi.Checked = Convert.ToInt32(dt.Rows(0)("wifi"))
        If Not IsDBNull(dt.Rows(0)("carpark")) Then cbCarpark.Checked = Convert.ToInt32(dt.Rows(0)("carpark"))
        If Not IsDBNull(dt.Rows(0)("warrantee")) Then tWarrantee.Text = Format(CDbl(dt.Rows(0)("warrantee")), drarobex.myNumericFormat)
        If Not IsDBNull(dt.Rows(0)("remark")) Then tRemark.Text = dt.Rows(0)("remark").ToString

        myPic_Room.AllowChange = True
        myPic_Room.picTable = "imageRoom"
        myPic_Room.picID = tRoom.Tag.ToString
        myPic_Room.viewPic()
    End Sub

    ''' <summary>
    ''' A flag of True locks the contract stage and False unlocks it; the other disCtrl_ methods
    ''' follow the same convention.
    ''' </summary>
    Sub disCtrl_Contract(ByVal flag As Boolean)
        tsbSave.Enabled = Not flag
        tsbReceiveMoney.Enabled = Not flag

        bMore_Room.Visible = Not flag

        tPrice.ReadOnly = flag
        nPayEvery.Enabled = Not flag
        cbAir.Enabled = Not flag
        cbHotwater.Enabled = Not flag
        cbWifi.Enabled = Not flag
        cbCarpark.Enabled = Not flag
        dtpContract.Enabled = Not flag
        dtpIn_Plan.Enabled = Not flag
        tWarrantee.ReadOnly = flag
        tDeposit.ReadOnly = flag
        tReceiveBy.ReadOnly = flag
        tRemark.ReadOnly = flag
        ' Attachments are only ever switched to read-only here; a False flag does not make them
        ' editable again.
        If flag Then CtrlAttachFile1.setReadOnly(True)

        cbIsdoneContract.Enabled = Not flag

        tContract_Name.ReadOnly = flag
        tContract_SSN.ReadOnly = flag
        tContract_Addr.ReadOnly = flag
        tContract_Phone.ReadOnly = flag

        cbIsSameContractGuest.Enabled = Not flag

        tGuest_Name.ReadOnly = flag
        tGuest_SSN.ReadOnly = flag
        tGuest_Addr.ReadOnly = flag
        tGuest_Phone.ReadOnly = flag

        ' The partner buttons are hidden only when the contract is locked and the move-out is
        ' already done. Every other combination leaves them visible.
        If flag And cbIsdoneOut.Checked Then
            bPartner_Add.Visible = False
            bPartner_Edit.Visible = False
            bPartner_Remove.Visible = False
        Else
            bPartner_Add.Visible = True
            bPartner_Edit.Visible = True
            bPartner_Remove.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Locks or unlocks the actual move-in date, its remark, the done box and the move-in save
    ''' button.
    ''' </summary>
    Sub disCtrl_In(ByVal flag As Boolean)
        tsbSave_In.Enabled = Not flag

        dtpIn_Actual.Enabled = Not flag
        tRemarkIn.ReadOnly = flag

        cbIsdoneIn.Enabled = Not flag
    End Sub

    ''' <summary>
    ''' Locks or unlocks the notice checkbox, both notice dates and their save button.
    ''' </summary>
    Sub disCtrl_OutNotify(ByVal flag As Boolean)
        tsbSave_OutNotify.Enabled = Not flag

        cbMoveOutNotify.Enabled = Not flag
        dtpOut_Notify.Enabled = Not flag
        dtpOut_Plan.Enabled = Not flag
    End Sub

    ''' <summary>
    ''' Locks or unlocks the actual move-out date, the warrantee return, the done box and the
    ''' move-out save button.
    ''' </summary>
    Sub disCtrl_Out(ByVal flag As Boolean)
        tsbSave_Out.Enabled = Not flag

        dtpOut_Actual.Enabled = Not flag
        tWarranteeReturn.ReadOnly = flag
        cbIsdoneOut.Enabled = Not flag
    End Sub

    ''' <summary>
    ''' Reloads the partners for the current contract id. The grid is bound to the DataTable, and
    ''' the column order here fixes the col* indexes.
    ''' </summary>
    Sub refreshList()
        drarobex.mSQL = "SELECT name, relation, phone, id"
        drarobex.mSQL &= " FROM c_room_partner"
        drarobex.mSQL &= " WHERE id_contract='" & sqlText(id) & "'"
        drarobex.mSQL &= " ORDER BY name"
        Dim dt As DataTable
        dt = drarobex.dbSELECT(drarobex.mSQL)
        ' With no partners the source is cleared, so RowCount is zero and the edit/remove handlers
        ' exit early.
        If dt.Rows.Count() <> 0 Then
            DataGridView1.DataSource = dt
        Else
            DataGridView1.DataSource = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Runs for each formatted cell and reapplies the same headers and widths each time. It depends
    ''' on the id column sitting at colId so that the key can be hidden.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        DataGridView1.ColumnHeadersVisible = True

        DataGridView1.Columns(colName).HeaderText = drarobex.lg("Name", "ชื่อ")
        DataGridView1.Columns(colName).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        DataGridView1.Columns(colRelation).HeaderText = drarobex.lg("Relation", "เกี่ยวข้อง")
        DataGridView1.Columns(colRelation).Width = 80

        DataGridView1.Columns(colPhone).HeaderText = drarobex.lg("Phone", "โทรศัพท์")
        DataGridView1.Columns(colPhone).Width = 70

        DataGridView1.Columns(colId).Visible = False
    End Sub

    ''' <summary>
    ''' Inserts a partner with a fresh drarobex.getID key under this contract. The grid is refreshed
    ''' whether the dialog was confirmed or cancelled.
    ''' </summary>
    Private Sub bPartner_Add_Click(sender As Object, e As EventArgs) Handles bPartner_Add.Click
        Dim inputBox As New contract_partner
        inputBox.StartPosition = FormStartPosition.CenterScreen
        If inputBox.ShowDialog() = DialogResult.OK Then
            drarobex.mSQL = "INSERT INTO c_room_partner(id, id_contract, name, relation, phone)"
            drarobex.mSQL &= " VALUES('" & sqlText(drarobex.getID()) & "',"
            drarobex.mSQL &= "'" & sqlText(id) & "',"
            drarobex.mSQL &= "'" & sqlText(inputBox.tName.Text) & "',"
            drarobex.mSQL &= "'" & sqlText(inputBox.tRelation.Text) & "',"
            drarobex.mSQL &= "'" & sqlText(inputBox.tPhone.Text) & "')"
            drarobex.dbSAVE(drarobex.mSQL)
        End If
        refreshList()
    End Sub

    ''' <summary>
    ''' Both the button and a double-click on the grid open the same edit dialog for the current
    ''' row.
    ''' </summary>
    Private Sub bPartner_Edit_Click(sender As Object, e As EventArgs) Handles bPartner_Edit.Click, DataGridView1.MouseDoubleClick
        Dim partnerId As String
        Dim tname As String
        Dim trelation As String
        Dim tphone As String
        If DataGridView1.RowCount = 0 Then Exit Sub
        DataGridView1.Focus()
        ' Values are read by position from the current cell's row. The hidden id column gives the
        ' key that the UPDATE targets.
        partnerId = DataGridView1(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString
        tname = DataGridView1(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString
        trelation = DataGridView1(colRelation, DataGridView1.CurrentCell.RowIndex).Value.ToString
        tphone = DataGridView1(colPhone, DataGridView1.CurrentCell.RowIndex).Value.ToString

        Dim inputBox As New contract_partner
        inputBox.StartPosition = FormStartPosition.CenterScreen

        inputBox.tName.Text = tname
        inputBox.tRelation.Text = trelation
        inputBox.tPhone.Text = tphone
        If inputBox.ShowDialog() = DialogResult.OK Then
            drarobex.mSQL = "UPDATE c_room_partner"
            drarobex.mSQL &= " SET name='" & sqlText(inputBox.tName.Text) & "',"
            drarobex.mSQL &= "     relation='" & sqlText(inputBox.tRelation.Text) & "',"
            drarobex.mSQL &= "     phone='" & sqlText(inputBox.tPhone.Text) & "'"
            drarobex.mSQL &= " WHERE id='" & sqlText(partnerId) & "'"
            drarobex.dbSAVE(drarobex.mSQL)
        End If
        refreshList()
    End Sub

    ''' <summary>
    ''' Deletes only after an OK/Cancel prompt that shows the partner's name. The grid is refreshed
    ''' only on OK.
    ''' </summary>
    Private Sub bPartner_Remove_Click(sender As Object, e As EventArgs) Handles bPartner_Remove.Click
        Dim partnerId As String
        Dim tname As String
        If DataGridView1.RowCount = 0 Then Exit Sub
        DataGridView1.Focus()
        partnerId = DataGridView1(colId, DataGridView1.CurrentCell.RowIndex).Value.ToString
        tname = DataGridView1(colName, DataGridView1.CurrentCell.RowIndex).Value.ToString
        If MsgBox("ลบ [ " & tname & " ] ? ", MsgBoxStyle.OkCancel, "") = MsgBoxResult.Ok Then
            drarobex.dbSAVE("DELETE FROM c_room_partner WHERE id='" & sqlText(partnerId) & "'")
            MsgBox(drarobex.lg("Done", "เรียบร้อย"), MsgBoxStyle.Information)
            refreshList()
        End If
    End Sub

    ''' <summary>
    ''' Digit-only typing is enforced for these four boxes. tDeposit is not among them, which is why
    ''' tsbSave checks it with IsNumeric.
    ''' </summary>
    Private Sub tAmt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tPrice.KeyPress, tCnt.KeyPress, tWarrantee.KeyPress, tWarranteeReturn.KeyPress
        drarobex.inputNumericOnly(sender, e)
    End Sub

    ''' <summary>
    ''' Validates room, price, contract name, contract SSN, guest name and deposit, in that order,
    ''' stopping at the first failure. It then inserts or updates the whole contract-stage row, logs
    ''' the action and closes the form.
    ''' </summary>
    Private Sub tsbSave_Click(sender As Object, e As EventArgs) Handles tsbSave.Click
        If tRoom.Text = "" Then
            MsgBox("ต้องใส่ [ เลขห้องพัก ]!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' OrElse keeps CDbl from running on empty text. A price that parses to 0 is rejected the
        ' same way as an empty one.
        If tPrice.Text = "" OrElse CDbl(tPrice.Text) = 0 Then
            MsgBox("ต้องใส่ [ ราคา / เดือน ]!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If tContract_Name.Text = "" Then
            MsgBox("ต้องใส่ [ ชื่อผู้ทำสัญญาเช่า ]!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If tContract_SSN.Text = "" Then
            MsgBox("ต้องใส่ [ เลขบัตรประชาชนผู้ทำสัญญาเช่า ]!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If tGuest_Name.Text = "" Then
            MsgBox("ต้องใส่ [ ชื่อผู้เข้าพักหลัก ]!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If tDeposit.Text <> "" AndAlso Not IsNumeric(tDeposit.Text) Then
            MsgBox(drarobex.lg("Deposit must be a number!", "ต้องใส่ [ เงินมัดจำ ] เป็นตัวเลข!"), MsgBoxStyle.Exclamation)
            tDeposit.Focus()
            Exit Sub
        End If

        Dim msgAsk As String
        msgAsk = "บันทึกข้อมูล?"
        ' The confirmation warns when the contract-done box is ticked, since the next load will
        ' lock this stage.
        If cbIsdoneContract.Checked Then msgAsk &= " (การทำสัญญาเสร็จสิ้นและจะแก้ไขไม่ได้อีกต่อไป)"

        If MsgBox(msgAsk, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            ' Numbers and the 0/1 flags are written without quotes, while text and dates are
            ' quoted. Dates use drarobex.mySqlDate, not the display format.
            If actionMode = "ADD" Then
                drarobex.mSQL = "INSERT INTO c_room_contract(id, id_room, price, pay_every, ondate, date_in_plan, warrantee, deposit, receivemoney_by, remark, id_receipt, isdone_contract, contract_name, contract_ssn, contract_addr, contract_phone, isSameContractGuest, guest_name, guest_ssn, guest_addr, guest_phone)"
                drarobex.mSQL &= " VALUES('" & sqlText(id) & "',"
                drarobex.mSQL &= "'" & sqlText(tRoom.Tag.ToString) & "',"
                drarobex.mSQL &= CDbl(tPrice.Text) & ","
                drarobex.mSQL &= nPayEvery.Value & ","
                drarobex.mSQL &= "'" & Format(dtpContract.Value, drarobex.mySqlDate) & "',"
                drarobex.mSQL &= "'" & Format(dtpIn_Plan.Value, drarobex.mySqlDate) & "',"
                ' An empty warrantee or deposit is stored as 0. Both keep their cents, e.g. 1500.5
                ' stays 1500.5.
                drarobex.mSQL &= If(tWarrantee.Text = "", 0, CDbl(tWarrantee.Text)) & ","
                drarobex.mSQL &= If(tDeposit.Text = "", 0, CDbl(tDeposit.Text)) & ","
                drarobex.mSQL &= "'" & sqlText(tReceiveBy.Text) & "',"
                drarobex.mSQL &= "'" & sqlText(tRemark.Text) & "',"
                drarobex.mSQL &= "'" & sqlText(tReceiptID.Text) & "',"
                ' Convert.ToInt32 turns True into 1 and False into 0.
                drarobex.mSQL &= Convert.ToInt32(cbIsdoneContract.Checked) & ","
                drarobex.mSQL &= "'" & sqlText(tContract_Name.Text) & "',"
                drarobex.mSQL &= "'" & sqlText(tContract_SSN.Text) & "',"
                drarobex.mSQL &= "'" & sqlText(tContract_Addr.Text) & "',"
                drarobex.mSQL &= "'" & sqlText(tContract_Phone.Text) & "',"
                drarobex.mSQL &= Convert.ToInt32(cbIsSameContractGuest.Checked) & ","
                drarobex.mSQL &= "'" & sqlText(tGuest_Name.Text) & "',"
                drarobex.mSQL &= "'" & sqlText(tGuest_SSN.Text) & "',"
                drarobex.mSQL &= "'" & sqlText(tGuest_Addr.Text) & "',"
                drarobex.mSQL &= "'" & sqlText(tGuest_Phone.Text) & "')"
                drarobex.dbSAVE(drarobex.mSQL)
                drarobex.addLog(sysName, id, "เริ่มทำสัญญาเช่าห้องพัก [ " & tRoom.Text & " ] กับ [ " & tContract_Name.Text & " ] ณ วันที่ [ " & Format(dtpContract.Value, drarobex.myDateFormat) & " ]")
            End If

            ' Same columns as the INSERT, keyed by id. Later-stage columns (move-in, notice,
            ' move-out) are left untouched.
            If actionMode = "EDIT" Then
                drarobex.mSQL = "UPDATE c_room_contract"
                drarobex.mSQL &= " SET id_room='" & sqlText(tRoom.Tag.ToString) & "',"
                drarobex.mSQL &= "     price=" & CDbl(tPrice.Text) & ","
                drarobex.mSQL &= "     pay_every=" & nPayEvery.Value & ","
                drarobex.mSQL &= "     ondate='" & Format(dtpContract.Value, drarobex.mySqlDate) & "',"
                drarobex.mSQL &= "     date_in_plan='" & Format(dtpIn_Plan.Value, drarobex.mySqlDate) & "',"
                drarobex.mSQL &= "     warrantee=" & If(tWarrantee.Text = "", 0, CDbl(tWarrantee.Text)) & ","
                drarobex.mSQL &= "     deposit=" & If(tDeposit.Text = "", 0, CDbl(tDeposit.Text)) & ","
                drarobex.mSQL &= "     receivemoney_by='" & sqlText(tReceiveBy.Text) & "',"
                drarobex.mSQL &= "     remark='" & sqlText(tRemark.Text) & "',"
                drarobex.mSQL &= "     id_receipt='" & sqlText(tReceiptID.Text) & "',"
                drarobex.mSQL &= "     isdone_contract=" & Convert.ToInt32(cbIsdoneContract.Checked) & ","
                drarobex.mSQL &= "     contract_name='" & sqlText(tContract_Name.Text) & "',"
                drarobex.mSQL &= "     contract_ssn='" & sqlText(tContract_SSN.Text) & "',"
                drarobex.mSQL &= "     contract_addr='" & sqlText(tContract_Addr.Text) & "',"
                drarobex.mSQL &= "     contract_phone='" & sqlText(tContract_Phone.Text) & "',"
                drarobex.mSQL &= "     isSameContractGuest=" & Convert.ToInt32(cbIsSameContractGuest.Checked) & ","
                drarobex.mSQL &= "     guest_name='" & sqlText(tGuest_Name.Text) & "',"
                drarobex.mSQL &= "     guest_ssn='" & sqlText(tGuest_SSN.Text) & "',"
                drarobex.mSQL &= "     guest_addr='" & sqlText(tGuest_Addr.Text) & "',"
                drarobex.mSQL &= "     guest_phone='" & sqlText(tGuest_Phone.Text) & "'"
                drarobex.mSQL &= " WHERE id='" & sqlText(id) & "'"
                drarobex.dbSAVE(drarobex.mSQL)
                drarobex.addLog(sysName, id, "แก้ไขสัญญาเช่าห้องพัก [ " & tRoom.Text & " ] กับ [ " & tContract_Name.Text & " ] ณ วันที่ [ " & Format(dtpContract.Value, drarobex.myDateFormat) & " ]")
            End If

            MsgBox(drarobex.lg("Done", "เรียบร้อย"), MsgBoxStyle.Information)
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Writes only the move-in columns for this contract, logs the actual date and closes.
    ''' </summary>
    Private Sub tsbSave_In_Click(sender As Object, e As EventArgs) Handles tsbSave_In.Click
        If MsgBox(drarobex.lg("Save?", "บันทึกข้อมูล?"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            drarobex.mSQL = "UPDATE c_room_contract"
            drarobex.mSQL &= " SET date_in_actual = '" & Format(dtpIn_Actual.Value, drarobex.mySqlDate) & "',"
            drarobex.mSQL &= "     isdone_in=" & Convert.ToInt32(cbIsdoneIn.Checked) & ","
            drarobex.mSQL &= "     remark_in='" & sqlText(tRemarkIn.Text) & "'"
            drarobex.mSQL &= " WHERE id='" & sqlText(id) & "'"
            drarobex.dbSAVE(drarobex.mSQL)

            drarobex.addLog(sysName, id, "ย้ายเข้าห้องพักจริง [ " & tRoom.Text & " ] ณ วันที่ [ " & Format(dtpIn_Actual.Value, drarobex.myDateFormat) & " ]")

            MsgBox(drarobex.lg("Done", "เรียบร้อย"), MsgBoxStyle.Information)
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Saves or cancels the move-out notice. Unchecking the notice box clears both dates to NULL;
    ''' checking it stores both picked dates.
    ''' </summary>
    Private Sub tsbSave_OutNotify_Click(sender As Object, e As EventArgs) Handles tsbSave_OutNotify.Click
        If MsgBox(drarobex.lg("Save?", "บันทึกข้อมูล?"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            ' When the move-out is already marked done, a Yes answer writes nothing and the form
            ' stays open.
            If cbIsdoneOut.Checked = False Then
                drarobex.mSQL = "UPDATE c_room_contract"

                ' Checked is Boolean, so exactly one branch opens the SET clause. The remark that
                ' follows always completes it.
                If cbMoveOutNotify.Checked = False Then
                    drarobex.mSQL &= " SET date_out_notify=NULL,"
                    drarobex.mSQL &= "     date_out_plan=NULL,"
                ElseIf cbMoveOutNotify.Checked = True Then
                    drarobex.mSQL &= " SET date_out_notify='" & Format(dtpOut_Notify.Value, drarobex.mySqlDate) & "',"
                    drarobex.mSQL &= "     date_out_plan='" & Format(dtpOut_Plan.Value, drarobex.mySqlDate) & "',"
                End If
                drarobex.mSQL &= "     remark_out='" & sqlText(tRemarkOut.Text) & "'"
                drarobex.mSQL &= " WHERE id='" & sqlText(id) & "'"
                drarobex.dbSAVE(drarobex.mSQL)

                Dim actionString As String = "แจ้งย้ายออก"
                If cbMoveOutNotify.Checked = False Then actionString = "ยกเลิกการแจ้งย้ายออก"
                ' The log always shows the planned move-out date, even when the entry records a
                ' cancellation.
                drarobex.addLog(sysName, id, actionString & " [ " & tRoom.Text & " ] ณ วันที่ [ " & Format(dtpOut_Plan.Value, drarobex.myDateFormat) & " ]")

                MsgBox(drarobex.lg("Done", "เรียบร้อย"), MsgBoxStyle.Information)
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Setting DialogResult on a form shown with ShowDialog closes it, so Escape acts as Cancel.
    ''' </summary>
    Private Sub MyBase_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    ''' <summary>
    ''' Freezes or unfreezes the move-out inputs as the done box changes, using Enabled rather than
    ''' the ReadOnly switches of disCtrl_Out.
    ''' </summary>
    Private Sub cbMoveout_Done_CheckedChanged(sender As Object, e As EventArgs) Handles cbIsdoneOut.CheckedChanged
        ' Skips changes raised before the form's window exists, such as values set during
        ' initialization.
        If Me.IsHandleCreated Then
            dtpOut_Notify.Enabled = Not cbIsdoneOut.Checked
            dtpOut_Plan.Enabled = Not cbIsdoneOut.Checked
            dtpOut_Actual.Enabled = Not cbIsdoneOut.Checked
            tWarranteeReturn.Enabled = Not cbIsdoneOut.Checked
            tRemarkOut.Enabled = Not cbIsdoneOut.Checked
        End If
    End Sub

    ''' <summary>
    ''' Freezes or unfreezes the move-in inputs as their done box changes. It also toggles the
    ''' move-out done box in the opposite direction.
    ''' </summary>
    Private Sub cbMoveIn_Done_CheckedChanged(sender As Object, e As EventArgs) Handles cbIsdoneIn.CheckedChanged
        If Me.IsHandleCreated Then
            dtpIn_Plan2.Enabled = Not cbIsdoneIn.Checked
            dtpIn_Actual.Enabled = Not cbIsdoneIn.Checked
            tRemarkIn.Enabled = Not cbIsdoneIn.Checked

            cbIsdoneOut.Enabled = Not cbIsdoneIn.Checked ' out ทำให้จบเลย
        End If
    End Sub

    ''' <summary>
    ''' A room picked in the dialog replaces the current one. Its price, warrantee and remark
    ''' replace what was typed.
    ''' </summary>
    Private Sub bMore_Room_Click(sender As Object, e As EventArgs) Handles bMore_Room.Click
        Dim inputBox As New select_room
        inputBox.StartPosition = FormStartPosition.CenterScreen

        If inputBox.ShowDialog() = DialogResult.OK Then
            tRoom.Tag = inputBox.selectID
            tRoom.Text = inputBox.selectName
            ' loadRoomInfo sets Tag and Text again from c_room, so the two assignments above
            ' matter only if that lookup finds no row.
            loadRoomInfo(inputBox.selectID)
        End If
    End Sub

    ''' <summary>
    ''' Copies the contract party into the guest fields once, at the moment of ticking. Later edits
    ''' to the contract fields are not carried over, and unticking empties the guest fields.
    ''' </summary>
    Private Sub cbIsSameContractGuest_CheckedChanged(sender As Object, e As EventArgs) Handles cbIsSameContractGuest.CheckedChanged
        If cbIsSameContractGuest.Checked = True Then
            tGuest_Name.Text = tContract_Name.Text
            tGuest_SSN.Text = tContract_SSN.Text
            tGuest_Addr.Text = tContract_Addr.Text
            tGuest_Phone.Text = tContract_Phone.Text
        Else
            tGuest_Name.Text = ""
            tGuest_SSN.Text = ""
            tGuest_Addr.Text = ""
            tGuest_Phone.Text = ""
        End If

        ' While the box is ticked, the guest fields are read-only so they keep the copied values.
        tGuest_Name.ReadOnly = cbIsSameContractGuest.Checked
        tGuest_SSN.ReadOnly = cbIsSameContractGuest.Checked
        tGuest_Addr.ReadOnly = cbIsSameContractGuest.Checked
        tGuest_Phone.ReadOnly = cbIsSameContractGuest.Checked
    End Sub

    ''' <summary>
    ''' Loads the contract's row from vc_room_contract and opens the report chosen in tsbDoc. The
    ''' choice is matched on the item's exact text, and text that matches no case opens nothing.
    ''' </summary>
    Private Sub tsbPrint_Click(sender As Object, e As EventArgs) Handles tsbPrint.Click
        Dim dtRep As DataTable = drarobex.dbSELECT("SELECT * FROM vc_room_contract WHERE id='" & sqlText(id) & "'")
        Select Case tsbDoc.Text

            Case "ใบเสร็จรับเงิน"
                ' Both receipt reports need a receipt number from tsbReceiveMoney first; the
                ' contract forms do not.
                If tReceiptID.Text = "" Then
                    MsgBox("ยังไมได้ออกใบเสร็จ!", MsgBoxStyle.Exclamation)
                Else
                    Dim f As New contract_rep
                    f.StartPosition = FormStartPosition.CenterScreen
                    f.reportFileName = "contract_receipt"
                    f.dt1 = dtRep
                    f.ShowDialog()
                End If

            Case "ใบเสร็จรับเงิน (คิด VAT)"
                If tReceiptID.Text = "" Then
                    MsgBox("ยังไมได้ออกใบเสร็จ!", MsgBoxStyle.Exclamation)
                Else
                    Dim f As New contract_rep
                    f.StartPosition = FormStartPosition.CenterScreen
                    f.reportFileName = "contract_receipt_vat"
                    f.dt1 = dtRep
                    ' The VAT receipt also receives the rate from drarobex.getVAT.
                    f.vatValue = drarobex.getVAT
                    f.ShowDialog()
                End If

            Case "ใบสัญญาเช่าห้องพัก (ฟอร์มเปล่า)"
                Dim f As New contract_rep
                f.StartPosition = FormStartPosition.CenterScreen
                f.reportFileName = "contract_blank"
                f.dt1 = dtRep
                f.ShowDialog()

            Case "ใบสัญญาเช่าห้องพัก"
                Dim f As New contract_rep
                f.StartPosition = FormStartPosition.CenterScreen
                f.reportFileName = "contract"
                f.dt1 = dtRep
                f.ShowDialog()

        End Select
    End Sub

    ''' <summary>
    ''' Issues at most one receipt per contract; a non-empty tReceiptID blocks a second one. A
    ''' receiver name is also required.
    ''' </summary>
    Private Sub tsbReceiveMoney_Click(sender As Object, e As EventArgs) Handles tsbReceiveMoney.Click
        If tReceiptID.Text <> "" Then
            MsgBox("ออกใบเสร็จรับเงินไปแล้ว จะออกซ้ำไม่ได้!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If tReceiveBy.Text = "" Then
            MsgBox("ต้องระบุชื่อผู้รับเงิน!", MsgBoxStyle.Exclamation)
            tReceiveBy.Focus()
            Exit Sub
        End If

        If MsgBox("ต้องการออกใบเสร็จรับเงิน? (ทำได้ครั้งเดียวต่อ 1 สัญญา)", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' The "RC" run number is taken only after Yes. The fields it freezes match the lock
            ' that Load applies when a receipt exists.
            tReceiptID.Text = drarobex.getRunNumber("RC")
            tWarrantee.ReadOnly = True
            tDeposit.ReadOnly = True
            tReceiveBy.ReadOnly = True
            ' Writes only the receipt number and receiver. Warrantee and deposit edits still need
            ' the contract save button to reach the database.
            drarobex.dbSAVE("UPDATE c_room_contract SET id_receipt='" & sqlText(tReceiptID.Text) & "', receivemoney_by='" & sqlText(tReceiveBy.Text) & "' WHERE id='" & sqlText(id) & "'")
            MsgBox(drarobex.lg("Done", "เรียบร้อย"), MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Writes the actual move-out date, done flag, remark and warrantee return, then logs and
    ''' closes. The confirmation warns when the done box is ticked.
    ''' </summary>
    Private Sub tsbSave_Out_Click_1(sender As Object, e As EventArgs) Handles tsbSave_Out.Click
        Dim msgAsk As String
        msgAsk = "บันทึกข้อมูล?"
        If cbIsdoneOut.Checked Then msgAsk &= " (การย้ายออกจะเสร็จสิ้นทันที)"
        If MsgBox(msgAsk, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            drarobex.mSQL = "UPDATE c_room_contract"
            drarobex.mSQL &= " SET date_out_actual = '" & Format(dtpOut_Actual.Value, drarobex.mySqlDate) & "',"
            drarobex.mSQL &= "     isdone_out=" & Convert.ToInt32(cbIsdoneOut.Checked) & ","
            drarobex.mSQL &= "     remark_out='" & sqlText(tRemarkOut.Text) & "',"
            ' The return amount goes as a parameter, so an empty box is stored as NULL rather than
            ' 0. Load then displays the full warrantee in its place.
            drarobex.mSQL &= "     warrantee_return=@p0"
            drarobex.mSQL &= " WHERE id='" & sqlText(id) & "'"
            drarobex.dbSAVE(drarobex.mSQL, If(tWarranteeReturn.Text = "", DBNull.Value, CObj(CDbl(tWarranteeReturn.Text))))

            drarobex.addLog(sysName, id, "ย้ายออกห้องพักจริง [ " & tRoom.Text & " ] ณ วันที่ [ " & Format(dtpOut_Actual.Value, drarobex.myDateFormat) & " ]")

            MsgBox(drarobex.lg("Done", "เรียบร้อย"), MsgBoxStyle.Information)
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The notice dates are editable only while the notice box is ticked.
    ''' </summary>
    Private Sub cbMoveOutNotify_CheckedChanged(sender As Object, e As EventArgs) Handles cbMoveOutNotify.CheckedChanged
        If Me.IsHandleCreated Then
            dtpOut_Notify.Enabled = cbMoveOutNotify.Checked
            dtpOut_Plan.Enabled = cbMoveOutNotify.Checked
        End If
    End Sub
End Class
