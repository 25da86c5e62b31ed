' A WinForms dialog for viewing and editing one room payment record, from the meter readings and
' amounts through issuing its invoice and receipt numbers. On load in EDIT mode it reads the row
' by id from vc_room_pay, fills the controls, and locks controls according to the invoice,
' receipt, fixed-charge and closed-period state. calMeter turns meter readings into electricity
' and water amounts, and calTotal sums the five amounts. Save and invoice both validate, call
' calMeter, update c_room_pay and the room's last meter readings, then log. The receipt action
' writes only the receipt fields. The id, id_room and id_contract fields set during load are the
' keys that every later update and picture lookup uses.
Imports System.ComponentModel
Imports fn

Public Class rec_detail


    ''' <summary>
    ''' Key of the c_room_pay row. In EDIT mode the caller sets it before the form loads; in ADD
    ''' mode the Load handler replaces it with getID().
    ''' </summary>
    Public id As String = ""
    ''' <summary>
    ''' Only "EDIT" and "ADD" are acted on in Load. Any other value loads no record and keeps the
    ''' current id.
    ''' </summary>
    Public actionMode As String = ""
    ''' <summary>
    ''' When True in EDIT mode, both lock routines run after loading, so neither an invoice nor a
    ''' receipt can be issued from this form.
    ''' </summary>
    Public period_isclose As Boolean = False

    ''' <summary>
    ''' Passed as the first argument to addLog for every logged action.
    ''' </summary>
    Dim sysName As String = "DORM"
    Dim applicationName As String = "Dorm"
    ''' <summary>
    ''' Filled from the loaded row. It is the picture key for the guest pictures.
    ''' </summary>
    Dim id_contract As String = ""
    ''' <summary>
    ''' Filled from the loaded row. It is the picture key for the room pictures and the WHERE key of
    ''' the c_room meter update.
    ''' </summary>
    Dim id_room As String = ""



    Private Sub rec_detail_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Resources are reapplied only to the form's direct child controls, because Me.Controls
        ' does not include nested children.
        If currentLanguage <> "en" Then
            Dim resources As ComponentResourceManager = New ComponentResourceManager(Me.GetType)
            For Each ctrl As Control In Me.Controls
                resources.ApplyResources(ctrl, ctrl.Name, New System.Globalization.CultureInfo(currentLanguage))
            Next
        End If


        If actionMode = "EDIT" Then
            ' If no row matches, the controls keep their designer values, but the closed-period
            ' lock below still applies.
            Dim dtH As DataTable = dbSELECT("SELECT * FROM vc_room_pay WHERE id='" & id & "'")
            If dtH.Rows.Count <> 0 Then
                id_contract = dtH.Rows(0)!id_contract.ToString
                id_room = dtH.Rows(0)!id_room.ToString
                tPeriod.Text = dtH.Rows(0)!name_period.ToString
                tRoom.Text = dtH.Rows(0)!name_room.ToString
                tGuest.Text = dtH.Rows(0)!guest_name
                dtpFrom.Value = dtH.Rows(0)!datefrom
                dtpTo.Value = dtH.Rows(0)!dateto
                tAmtRoom.Text = Format(CDbl(dtH.Rows(0)!amt_room), myNumericFormat)
                tAmtCentral.Text = Format(CDbl(dtH.Rows(0)!amt_central), myNumericFormat)
                tAmtOther.Text = Format(CDbl(dtH.Rows(0)!amt_other), myNumericFormat)
                tAmtElect.Text = Format(CDbl(dtH.Rows(0)!amt_elect), myNumericFormat)
                tAmtWater.Text = Format(CDbl(dtH.Rows(0)!amt_water), myNumericFormat)
                ' CInt rounds meter readings to whole numbers before formatting, so a fractional
                ' stored reading is shown rounded.
                tMeterElectFrom.Text = Format(CInt(dtH.Rows(0)!meterelect_from), myNumericFormat)
                tMeterElectTo.Text = Format(CInt(dtH.Rows(0)!meterelect_to), myNumericFormat)
                tMeterWaterFrom.Text = Format(CInt(dtH.Rows(0)!meterwater_from), myNumericFormat)
                tMeterWaterTo.Text = Format(CInt(dtH.Rows(0)!meterwater_to), myNumericFormat)
                tElectUnitPrice.Text = Format(CDbl(dtH.Rows(0)!meterelect_unitprice), myNumericFormat)
                tWaterUnitPrice.Text = Format(CDbl(dtH.Rows(0)!meterwater_unitprice), myNumericFormat)
                ' Date pickers keep their current value when the column is null, so a later save
                ' writes that displayed date.
                If Not IsDBNull(dtH.Rows(0)!meterelect_date) Then dtpMeterElect.Value = dtH.Rows(0)!meterelect_date
                If Not IsDBNull(dtH.Rows(0)!meterwater_date) Then dtpMeterWater.Value = dtH.Rows(0)!meterwater_date
                If Not IsDBNull(dtH.Rows(0)!invoice_date) Then dtpInvoice.Value = dtH.Rows(0)!invoice_date
                If Not IsDBNull(dtH.Rows(0)!invoice_id) Then tInvoice.Text = dtH.Rows(0)!invoice_id
                If Not IsDBNull(dtH.Rows(0)!receipt_date) Then dtpReceipt.Value = dtH.Rows(0)!receipt_date
                If Not IsDBNull(dtH.Rows(0)!receipt_id) Then tReceipt.Text = dtH.Rows(0)!receipt_id
                ' A null vat leaves the checkbox and text box as designed. A positive rate checks
                ' the box first and then writes the stored rate, so anything the CheckedChanged
                ' handler puts into tVAT is overwritten. A rate of zero or less shows "0" and
                ' locks the box.
                If Not IsDBNull(dtH.Rows(0)!vat) Then
                    If CDbl(dtH.Rows(0)!vat) > 0 Then
                        cbVAT.Checked = True
                        tVAT.Text = CDbl(dtH.Rows(0)!vat)
                        tVAT.ReadOnly = False
                    Else
                        tVAT.Text = "0"
                        cbVAT.Checked = False
                        tVAT.ReadOnly = True
                    End If
                End If
                If Not IsDBNull(dtH.Rows(0)!remark) Then tRemark.Text = dtH.Rows(0)!remark.ToString

                ' An existing invoice number locks every amount, meter and VAT control, and the
                ' Save and Invoice buttons.
                If tInvoice.Text <> "" Then
                    disCtrl_Invoice()
                End If

                If tReceipt.Text <> "" Then
                    disCtrl_Receipt()
                End If


                ' For a fixed monthly electricity charge, the stored fix_month_elect replaces
                ' amt_elect and the meter inputs are locked. The visible lFixMonthElect label is
                ' also the flag that stops calMeter from overwriting this amount.
                If CInt(dtH.Rows(0)!is_fix_elect) = 1 Then
                    'fix elect
                    tAmtElect.Text = Format(CDbl(dtH.Rows(0)!fix_month_elect), myNumericFormat)
                    lFixMonthElect.Visible = True
                    tMeterElectFrom.ReadOnly = True
                    tMeterElectTo.ReadOnly = True
                    dtpMeterElect.Enabled = False
                    tElectUnitPrice.ReadOnly = True
                End If

                If CInt(dtH.Rows(0)!is_fix_water) = 1 Then
                    'fix water
                    tAmtWater.Text = Format(CDbl(dtH.Rows(0)!fix_month_water), myNumericFormat)
                    lFixMonthWater.Visible = True
                    tMeterWaterFrom.ReadOnly = True
                    tMeterWaterTo.ReadOnly = True
                    dtpMeterWater.Enabled = False
                    tWaterUnitPrice.ReadOnly = True
                End If

            End If

            ' Runs after the per-record locks, so a closed period locks everything even when no
            ' invoice or receipt exists yet.
            If period_isclose Then
                disCtrl_Invoice()
                disCtrl_Receipt()
            End If

        End If

        ' A new record gets its id here, and none is read from the database. The amounts and
        ' meters stay at their designer text and must be numeric for calTotal.
        If actionMode = "ADD" Then id = getID()

        ' All five amount boxes must hold numeric text here, or CDbl throws.
        calTotal()

        ' Each picture control is given its table and key before viewPic is called.
        CtrlPic_Guest.AllowChange = True
        CtrlPic_Guest.picTable = "imageGuest"
        CtrlPic_Guest.picID = id_contract
        CtrlPic_Guest.viewPic()


        CtrlPic_Room.AllowChange = True
        CtrlPic_Room.picTable = "imageRoom"
        CtrlPic_Room.picID = id_room
        CtrlPic_Room.viewPic()

        ' KeyPreview lets MyBase_KeyDown see Escape before the focused control does.
        Me.KeyPreview = True
        Me.ActiveControl = Label1

    End Sub

    ''' <summary>
    ''' Adds room, central, other, electricity and water into tAmtTotal. Example: 3000 + 500 + 0 +
    ''' 480 + 270 = 4250.
    ''' </summary>
    Sub calTotal()
        Dim r As Double = 0
        r = CDbl(tAmtRoom.Text) + CDbl(tAmtCentral.Text) + CDbl(tAmtOther.Text) + CDbl(tAmtElect.Text) + CDbl(tAmtWater.Text)
        tAmtTotal.Text = Format(r, myNumericFormat)
    End Sub

    ''' <summary>
    ''' Recomputes the metered electricity and water amounts and then the total. It stops with a
    ''' message on missing or decreasing readings and changes nothing in that case.
    ''' </summary>
    Sub calMeter()
        If Not IsNumeric(tMeterElectFrom.Text) Or Not IsNumeric(tMeterElectTo.Text) Or Not IsNumeric(tMeterWaterFrom.Text) Or Not IsNumeric(tMeterWaterTo.Text) Or Not IsNumeric(tElectUnitPrice.Text) Or Not IsNumeric(tWaterUnitPrice.Text) Then
            MsgBox("ต้องใส่ข้อมูลให้ครบ!", vbExclamation, "")
            Exit Sub
        End If

        If CDbl(tMeterElectFrom.Text) > CDbl(tMeterElectTo.Text) Then
            MsgBox("มิเตอร์ค่าไฟฟ้าไม่ถูกต้อง!", vbExclamation, "")
            Exit Sub
        End If

        If CDbl(tMeterWaterFrom.Text) > CDbl(tMeterWaterTo.Text) Then
            MsgBox("มิเตอร์ค่าน้ำปะปาไม่ถูกต้อง!", vbExclamation, "")
            Exit Sub
        End If


        ' The first row of c_room_unitprice overwrites both unit prices, so the typed prices are
        ' used only when that table is empty.
        Dim dtE As DataTable = dbSELECT("SELECT * FROM c_room_unitprice")
        If dtE.Rows.Count <> 0 Then
            tElectUnitPrice.Text = Format(CDbl(dtE.Rows(0)!elect), myNumericFormat)
            tWaterUnitPrice.Text = Format(CDbl(dtE.Rows(0)!water), myNumericFormat)
        End If


        Dim amtElect As Double = 0, amtWater As Double = 0

        ' Usage times unit price. Example: electricity 1200 to 1260 at 8 gives 60 × 8 = 480, and
        ' water 300 to 315 at 18 gives 15 × 18 = 270.
        amtElect = (CDbl(tMeterElectTo.Text) - CDbl(tMeterElectFrom.Text)) * CDbl(tElectUnitPrice.Text)
        amtWater = (CDbl(tMeterWaterTo.Text) - CDbl(tMeterWaterFrom.Text)) * CDbl(tWaterUnitPrice.Text)

        ' Fixed-charge months keep the amount set during load, so only the non-fixed utility is
        ' replaced.
        If Not lFixMonthElect.Visible Then tAmtElect.Text = Format(amtElect, myNumericFormat)
        If Not lFixMonthWater.Visible Then tAmtWater.Text = Format(amtWater, myNumericFormat)
        calTotal()

    End Sub

    ''' <summary>
    ''' One handler restricts typing for eight boxes. tAmtRoom, tAmtElect, tAmtWater and tVAT are
    ''' not in this list.
    ''' </summary>
    Private Sub tAmtCentral_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tAmtCentral.KeyPress, tAmtOther.KeyPress, tMeterElectFrom.KeyPress, tMeterElectTo.KeyPress, tMeterWaterFrom.KeyPress, tMeterWaterTo.KeyPress, tElectUnitPrice.KeyPress, tWaterUnitPrice.KeyPress
        inputNumericOnly(sender, e)
    End Sub

    Private Sub tsbSave_Click(sender As Object, e As EventArgs) Handles tsbSave.Click

        ' These checks repeat calMeter's own checks, so a failure exits before calMeter can show
        ' its message and return without saving.
        If dtpFrom.Value > dtpTo.Value Then
            MsgBox("ช่วงวันที่ไม่ถูกต้อง!", vbExclamation, "")
            Exit Sub
        End If

        If Not IsNumeric(tAmtRoom.Text) Or Not IsNumeric(tAmtCentral.Text) Or Not IsNumeric(tAmtOther.Text) Then
            MsgBox("ต้องใส่ข้อมูลให้ครบ!", vbExclamation, "")
            Exit Sub
        End If

        If Not IsNumeric(tMeterElectFrom.Text) Or Not IsNumeric(tMeterElectTo.Text) Or Not IsNumeric(tMeterWaterFrom.Text) Or Not IsNumeric(tMeterWaterTo.Text) Or Not IsNumeric(tElectUnitPrice.Text) Or Not IsNumeric(tWaterUnitPrice.Text) Then
            MsgBox("ต้องใส่ข้อมูลให้ครบ!", vbExclamation, "")
            Exit Sub
        End If

        If CDbl(tMeterElectFrom.Text) > CDbl(tMeterElectTo.Text) Then
            MsgBox("มิเตอร์ค่าไฟฟ้าไม่ถูกต้อง!", vbExclamation, "")
            Exit Sub
        End If

        If CDbl(tMeterWaterFrom.Text) > CDbl(tMeterWaterTo.Text) Then
            MsgBox("มิเตอร์ค่าน้ำปะปาไม่ถูกต้อง!", vbExclamation, "")
            Exit Sub
        End If

        ' Recalculates before the confirmation, so the saved amounts and unit prices are the
        ' refreshed ones, not what the user last saw.
        calMeter()
        ' Nothing is written unless the user answers Yes.
        If MsgBox(lg("Save?", "บันทึกข้อมูล?"), vbYesNo, "") = vbYes Then


            ' Numbers are concatenated directly into the statement. Text values are quoted, and
            ' the remark doubles its single quotes to stay inside the SQL literal.
            mSql = "UPDATE c_room_pay"
            mSql &= " SET datefrom='" & Format(dtpFrom.Value, mySqlDate) & "',"
            mSql &= "     dateto='" & Format(dtpTo.Value, mySqlDate) & "',"
            mSql &= "     amt_room=" & CDbl(tAmtRoom.Text) & ","
            mSql &= "     amt_central=" & CDbl(tAmtCentral.Text) & ","
            mSql &= "     amt_other=" & CDbl(tAmtOther.Text) & ","
            mSql &= "     amt_elect=" & CDbl(tAmtElect.Text) & ","
            mSql &= "     amt_water=" & CDbl(tAmtWater.Text) & ","
            mSql &= "     meterwater_from=" & CDbl(tMeterWaterFrom.Text) & ","
            mSql &= "     meterwater_to=" & CDbl(tMeterWaterTo.Text) & ","
            mSql &= "     meterelect_from=" & CDbl(tMeterElectFrom.Text) & ","
            mSql &= "     meterelect_to=" & CDbl(tMeterElectTo.Text) & ","
            mSql &= "     meterwater_date='" & Format(dtpMeterWater.Value, mySqlDate) & "',"
            mSql &= "     meterelect_date='" & Format(dtpMeterElect.Value, mySqlDate) & "',"
            mSql &= "     meterwater_unitprice=" & CDbl(tWaterUnitPrice.Text) & ","
            mSql &= "     meterelect_unitprice=" & CDbl(tElectUnitPrice.Text) & ","
            mSql &= "     vat=" & CDbl(tVAT.Text) & ","
            mSql &= "     remark='" & tRemark.Text.Replace("'", "''") & "'"
            mSql &= " WHERE id='" & id & "'"
            ' Every field of the record is rewritten by id, including meter dates and VAT, but the
            ' invoice and receipt fields are left untouched.
            dbSAVE(mSql)

            addLog(sysName, id, "แก้ไขข้อมูล เช่น มิเตอร์น้ำปะปา-ไฟฟ้า และอื่นๆ")

            'Save Data Room
            mSql = "UPDATE c_room"
            ' Writes the closing readings to the room row, keyed by id_room from the loaded
            ' record.
            mSql &= " SET lastmeter_elect=" & CDbl(tMeterElectTo.Text) & ","
            mSql &= "     lastmeter_water=" & CDbl(tMeterWaterTo.Text)
            mSql &= " WHERE id='" & id_room & "'"
            dbSAVE(mSql)

            MsgBox(lg("Done", "เรียบร้อย"), vbInformation, "")
            ' The form closes only after a confirmed save. A declined confirmation leaves the
            ' recalculated values on screen.
            Me.Close()

        End If
    End Sub

    Private Sub MyBase_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Setting DialogResult closes a form shown with ShowDialog.
            DialogResult = DialogResult.Cancel
        End If
    End Sub

    ''' <summary>
    ''' Lets the user see recalculated amounts without saving.
    ''' </summary>
    Private Sub bCalPrice_Click(sender As Object, e As EventArgs) Handles bCalPrice.Click
        calMeter()
    End Sub


    ''' <summary>
    ''' Runs the same validation and recalculation as Save, then stamps an invoice number and date.
    ''' </summary>
    Private Sub tsbInvoice_Click(sender As Object, e As EventArgs) Handles tsbInvoice.Click

        If dtpFrom.Value > dtpTo.Value Then
            MsgBox("ช่วงวันที่ไม่ถูกต้อง!", vbExclamation, "")
            Exit Sub
        End If

        If Not IsNumeric(tAmtRoom.Text) Or Not IsNumeric(tAmtCentral.Text) Or Not IsNumeric(tAmtOther.Text) Then
            MsgBox("ต้องใส่ข้อมูลให้ครบ!", vbExclamation, "")
            Exit Sub
        End If

        If Not IsNumeric(tMeterElectFrom.Text) Or Not IsNumeric(tMeterElectTo.Text) Or Not IsNumeric(tMeterWaterFrom.Text) Or Not IsNumeric(tMeterWaterTo.Text) Or Not IsNumeric(tElectUnitPrice.Text) Or Not IsNumeric(tWaterUnitPrice.Text) Then
            MsgBox("ต้องใส่ข้อมูลให้ครบ!", vbExclamation, "")
            Exit Sub
        End If


        If CDbl(tMeterElectFrom.Text) > CDbl(tMeterElectTo.Text) Then
            MsgBox("มิเตอร์ค่าไฟฟ้าไม่ถูกต้อง!", vbExclamation, "")
            Exit Sub
        End If

        If CDbl(tMeterWaterFrom.Text) > CDbl(tMeterWaterTo.Text) Then
            MsgBox("มิเตอร์ค่าน้ำปะปาไม่ถูกต้อง!", vbExclamation, "")
            Exit Sub
        End If

        calMeter()
        If MsgBox("ต้องการออกใบแจ้งเก็บเงิน? (จะแก้ไขข้อมูลนี้ไม่ได้อีกต่อไป)", vbYesNo, "") = vbYes Then
            ' The run number is only taken after the user confirms. This update writes the
            ' invoice number and date together with the recalculated amounts.
            Dim tRun As String = getRunNumber("IV")
            tInvoice.Text = tRun

            mSql = "UPDATE c_room_pay"
            ' Unlike Save, this update writes invoice_id and invoice_date but leaves remark
            ' unchanged.
            mSql &= " SET invoice_id='" & tRun & "',"
            mSql &= "     datefrom='" & Format(dtpFrom.Value, mySqlDate) & "',"
            mSql &= "     dateto='" & Format(dtpTo.Value, mySqlDate) & "',"
            mSql &= "     amt_room=" & CDbl(tAmtRoom.Text) & ","
            mSql &= "     amt_central=" & CDbl(tAmtCentral.Text) & ","
            mSql &= "     amt_other=" & CDbl(tAmtOther.Text) & ","
            mSql &= "     amt_elect=" & CDbl(tAmtElect.Text) & ","
            mSql &= "     amt_water=" & CDbl(tAmtWater.Text) & ","
            mSql &= "     meterwater_from=" & CDbl(tMeterWaterFrom.Text) & ","
            mSql &= "     meterwater_to=" & CDbl(tMeterWaterTo.Text) & ","
            mSql &= "     meterelect_from=" & CDbl(tMeterElectFrom.Text) & ","
            mSql &= "     meterelect_to=" & CDbl(tMeterElectTo.Text) & ","
            mSql &= "     meterwater_date='" & Format(dtpMeterWater.Value, mySqlDate) & "',"
            mSql &= "     meterelect_date='" & Format(dtpMeterElect.Value, mySqlDate) & "',"
            mSql &= "     meterwater_unitprice=" & CDbl(tWaterUnitPrice.Text) & ","
            mSql &= "     meterelect_unitprice=" & CDbl(tElectUnitPrice.Text) & ","
            mSql &= "     vat=" & CDbl(tVAT.Text) & ","
            mSql &= "     invoice_date='" & Format(dtpInvoice.Value, mySqlDate) & "'"
            mSql &= " WHERE id='" & id & "'"
            dbSAVE(mSql)

            ' The room's last readings are updated the same way as in Save.
            mSql = "UPDATE c_room"
            mSql &= " SET lastmeter_elect=" & CDbl(tMeterElectTo.Text) & ","
            mSql &= "     lastmeter_water=" & CDbl(tMeterWaterTo.Text)
            mSql &= " WHERE id='" & id_room & "'"
            dbSAVE(mSql)

            addLog(sysName, id, "ออกใบแจ้งเก็บเงินเลขที่ [ " & tRun & " ]")

            ' Locks the form after issuing, so a second invoice cannot be issued from this form.
            ' Nothing in this form re-enables these controls.
            disCtrl_Invoice()

            MsgBox(lg("Done", "เรียบร้อย"), vbInformation, "")
        End If

    End Sub

    ''' <summary>
    ''' Makes every billing input read-only and hides the calculate button and guide, leaving only
    ''' the receipt date, remark and receipt button usable.
    ''' </summary>
    Sub disCtrl_Invoice()
        tsbSave.Enabled = False
        tsbInvoice.Enabled = False
        dtpFrom.Enabled = False
        dtpTo.Enabled = False
        tAmtRoom.ReadOnly = True
        tAmtCentral.ReadOnly = True
        tAmtOther.ReadOnly = True
        tAmtElect.ReadOnly = True
        tAmtWater.ReadOnly = True
        lGuide.Visible = False
        bCalPrice.Visible = False

        tMeterElectFrom.ReadOnly = True
        tMeterElectTo.ReadOnly = True
        tMeterWaterFrom.ReadOnly = True
        tMeterWaterTo.ReadOnly = True
        tElectUnitPrice.ReadOnly = True
        tWaterUnitPrice.ReadOnly = True

        dtpMeterElect.Enabled = False
        dtpMeterWater.Enabled = False
        dtpInvoice.Enabled = False

        cbVAT.Enabled = False
        tVAT.ReadOnly = True

    End Sub

    ''' <summary>
    ''' Locks the receipt button, the receipt date and the remark. Called after a receipt exists or
    ''' when the period is closed.
    ''' </summary>
    Sub disCtrl_Receipt()
        tsbReceipt.Enabled = False
        dtpReceipt.Enabled = False
        tRemark.ReadOnly = True
    End Sub

    ''' <summary>
    ''' No validation runs here, and the handler does not check for an invoice number. It writes
    ''' only the receipt number, receipt date and remark for this id.
    ''' </summary>
    Private Sub tsbReceipt_Click(sender As Object, e As EventArgs) Handles tsbReceipt.Click
        If MsgBox("ต้องการออกใบเสร็จรับเงิน?", vbYesNo, "") = vbYes Then
            ' As with the invoice, the run number is taken only after confirmation.
            Dim tRun As String = getRunNumber("RC")
            tReceipt.Text = tRun

            mSql = "UPDATE c_room_pay"
            mSql &= " SET receipt_id='" & tRun & "',"
            mSql &= "     receipt_date='" & Format(dtpReceipt.Value, mySqlDate) & "',"
            mSql &= "     remark='" & tRemark.Text.Replace("'", "''") & "'"
            mSql &= " WHERE id='" & id & "'"
            dbSAVE(mSql)

            addLog(sysName, id, "ออกใบเสร็จรับเงินเลขที่ [ " & tRun & " ]")

            disCtrl_Receipt()

            MsgBox(lg("Done", "เรียบร้อย"), vbInformation, "")
        End If
    End Sub

    Private Sub cbVAT_CheckedChanged(sender As Object, e As EventArgs) Handles cbVAT.CheckedChanged
        ' Skips changes made before the form's handle exists. Unchecking resets VAT to "0" and
        ' locks the box. Checking loads the rate from getVAT and unlocks the box.
        If Me.IsHandleCreated Then
            tVAT.ReadOnly = Not cbVAT.Checked
            If Not cbVAT.Checked Then
                tVAT.Text = "0"
            Else
                tVAT.Text = getVAT.ToString
            End If
        End If
    End Sub
End Class
