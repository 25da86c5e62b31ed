' Lets staff view and edit the four standard unit prices (electricity, water, central and other)
' held in c_room_unitprice. Loading fills the text boxes from the table's first row. Saving
' validates the input, asks for confirmation, writes all four values and logs the change under the
' module key STD_PRICE. The history button passes that same key to the log viewer, so it shows
' those entries.
Imports fn

Public Class rec_price
    Private Sub rec_price_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Thai resources are applied to top-level controls only; this loop does not visit controls
        ' nested inside containers.
        If currentLanguage = "th" Then
            Dim resources As New System.ComponentModel.ComponentResourceManager(Me.GetType)
            For Each ctrl As Control In Me.Controls
                resources.ApplyResources(ctrl, ctrl.Name, New System.Globalization.CultureInfo(currentLanguage))
            Next
        End If

        Dim dt As DataTable
        dt = dbSELECT("SELECT * FROM c_room_unitprice")
        ' If the table is empty, the boxes stay blank.
        If dt.Rows.Count <> 0 Then
            tElect.Text = Format(CDbl(dt.Rows(0).Item("elect")), myNumericFormat_00)
            tWater.Text = Format(CDbl(dt.Rows(0).Item("water")), myNumericFormat_00)

            tCentral.Text = Format(CDbl(dt.Rows(0).Item("central")), myNumericFormat_00)
            tOther.Text = Format(CDbl(dt.Rows(0).Item("other")), myNumericFormat_00)
        End If
    End Sub

    Private Sub bSave_Click(sender As Object, e As EventArgs) Handles bSave.Click
        If tElect.Text = "" Or tWater.Text = "" Or tCentral.Text = "" Or tOther.Text = "" Then
            MsgBox("ต้องใส่ข้อมูลให้ครบ!", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If

        ' IsNumeric guards the CDbl conversions below, which would throw on non-numeric text.
        If Not IsNumeric(tElect.Text) Or Not IsNumeric(tWater.Text) Or Not IsNumeric(tCentral.Text) Or Not IsNumeric(tOther.Text) Then
            MsgBox(lg("Invalid number!", "ตัวเลขไม่ถูกต้อง!"), MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If

        If MsgBox(lg("Save?", "บันทึกข้อมูล?"), MsgBoxStyle.YesNo, "") <> vbYes Then Exit Sub

        ' With no WHERE clause, every row of c_room_unitprice gets the same four values.
        mSql = "UPDATE c_room_unitprice"
        mSql = mSql & " SET central=" & CDbl(tCentral.Text) & ","
        mSql = mSql & "     other=" & CDbl(tOther.Text) & ","
        mSql = mSql & "     elect=" & CDbl(tElect.Text) & ","
        mSql = mSql & "     water=" & CDbl(tWater.Text)
        dbSAVE(mSql)

        addLog("STD_PRICE", "", "แก้ไขข้อมูลมาตรฐาน เช่น มิเตอร์น้ำปะปา-ไฟฟ้า และอื่นๆ")
        MsgBox(lg("Done", "เรียบร้อย"), MsgBoxStyle.Information, "")
    End Sub

    ''' <summary>
    ''' One handler serves all four price boxes.
    ''' </summary>
    Private Sub tElect_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tElect.KeyPress, tWater.KeyPress, tOther.KeyPress, tCentral.KeyPress
        inputNumericOnly(sender, e)
    End Sub

    Private Sub bHist_Click(sender As Object, e As EventArgs) Handles bHist.Click
        Dim f As New tool.log
        f.targetName = "กำนดค่ามิเตอร์มาตรฐาน"
        f.targetID = ""
        f.targetModule = "STD_PRICE"
        f.StartPosition = FormStartPosition.CenterScreen
        f.ShowDialog()
        f.Dispose()
    End Sub
End Class
