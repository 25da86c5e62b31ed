' Lets the user edit employee-card print layout settings (card size, X/Y positions of the logo,
' company, address lines, name and position, plus logo, photo and font sizes) stored in the
' HrEmpCard table. The isDefault column picks the row: 0 holds the working settings and 1 the
' defaults. On load the form shows row 0. Save writes the controls back to row 0, and Restore
' copies row 1 into the controls before writing them to row 0.
Imports System.Windows.Forms
Imports fn

Public Class Ask_EmpCardParam


    Private Sub Ask_EmpCardParam_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' For any language other than English, the form sets its title and reapplies localized
        ' resources to each control in Me.Controls. That collection holds only direct children, so
        ' controls nested inside containers are not visited by this loop.
        If currentLanguage <> "en" Then
            Me.Text = "ปรับแต่งการพิมพ์บัตรพนักงาน"
            Dim oResources As New System.ComponentModel.ComponentResourceManager(Me.GetType)
            For Each oControl As Control In Me.Controls
                oResources.ApplyResources(oControl, oControl.Name, New System.Globalization.CultureInfo(currentLanguage))
            Next
        End If

        ' KeyPreview lets the form's KeyDown handler see Escape before the focused control does.
        Me.KeyPreview = True
        loadFromDB(0)
    End Sub

    ''' <summary>
    ''' Fills the controls from the row whose isDefault equals the argument, reading only the first
    ''' row returned. If no row matches, it exits and the controls keep their current values.
    ''' Setting a NumericUpDown value outside its Minimum and Maximum throws.
    ''' </summary>
    Public Sub loadFromDB(isDefault As Integer)
        Dim pDT As DataTable
        Dim sql As String = "SELECT * FROM HrEmpCard WHERE isDefault=" & isDefault
        pDT = dbSELECT(sql)
        If pDT.Rows.Count = 0 Then
            Exit Sub
        End If
        numCardWidth.Value = CInt(pDT.Rows(0)("cWidth"))
        numCardHeight.Value = CInt(pDT.Rows(0)("cHeight"))
        numLogoX.Value = CInt(pDT.Rows(0)("posLogoX"))
        numLogoY.Value = CInt(pDT.Rows(0)("posLogoY"))
        numCompanyX.Value = CInt(pDT.Rows(0)("posCompanyX"))
        numCompanyY.Value = CInt(pDT.Rows(0)("posCompanyY"))
        numAddr1X.Value = CInt(pDT.Rows(0)("posAddr1X"))
        numAddr1Y.Value = CInt(pDT.Rows(0)("posAddr1Y"))
        numAddr2X.Value = CInt(pDT.Rows(0)("posAddr2X"))
        numAddr2Y.Value = CInt(pDT.Rows(0)("posAddr2Y"))
        numEmpNameX.Value = CInt(pDT.Rows(0)("posEmpNameX"))
        numEmpNameY.Value = CInt(pDT.Rows(0)("posEmpNameY"))
        numEmpPositionX.Value = CInt(pDT.Rows(0)("posPositionX"))
        numEmpPositionY.Value = CInt(pDT.Rows(0)("posPositionY"))

        numLogoWidth.Value = CInt(pDT.Rows(0)("sizeLogoWidth"))
        numFontCompany.Value = CInt(pDT.Rows(0)("sizeCompanyName"))
        numFontAddr.Value = CInt(pDT.Rows(0)("sizeAddress"))
        numPhotoHeight.Value = CInt(pDT.Rows(0)("sizePhotoHieght"))
        numFontName.Value = CInt(pDT.Rows(0)("sizeEmpName"))
        numFontPosition.Value = CInt(pDT.Rows(0)("sizePosition"))
        numFontBarcode.Value = CInt(pDT.Rows(0)("sizeBarcode"))
    End Sub
    ''' <summary>
    ''' Writes every control value into the isDefault=0 row only, so the row with isDefault=1 is
    ''' never changed here. If no row 0 exists, the UPDATE affects nothing.
    ''' </summary>
    Public Sub updateDB()
        mSql = "UPDATE HrEmpCard "
        mSql += " SET cWidth=" & numCardWidth.Value & ","
        mSql += "     cHeight=" & numCardHeight.Value & ","
        mSql += "     posLogoX=" & numLogoX.Value & ","
        mSql += "     posLogoY=" & numLogoY.Value & ","
        mSql += "     posCompanyX=" & numCompanyX.Value & ","
        mSql += "     posCompanyY=" & numCompanyY.Value & ","
        mSql += "     posAddr1X=" & numAddr1X.Value & ","
        mSql += "     posAddr1Y=" & numAddr1Y.Value & ","
        mSql += "     posAddr2X=" & numAddr2X.Value & ","
        mSql += "     posAddr2Y=" & numAddr2Y.Value & ","
        mSql += "     posEmpNameX=" & numEmpNameX.Value & ","
        mSql += "     posEmpNameY=" & numEmpNameY.Value & ","
        mSql += "     posPositionX=" & numEmpPositionX.Value & ","
        mSql += "     posPositionY=" & numEmpPositionY.Value & ","
        mSql += "     sizeLogoWidth=" & numLogoWidth.Value & ","
        mSql += "     sizeCompanyName=" & numFontCompany.Value & ","
        mSql += "     sizeAddress=" & numFontAddr.Value & ","
        mSql += "     sizePhotoHieght=" & numPhotoHeight.Value & ","
        mSql += "     sizeEmpName=" & numFontName.Value & ","
        mSql += "     sizePosition=" & numFontPosition.Value & ","
        mSql += "     sizeBarcode=" & numFontBarcode.Value
        mSql += " WHERE isDefault=0"

        dbSAVE(mSql)


    End Sub
    Private Sub Ask_EmpCardParam_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>
    ''' Sets DialogResult to OK, which closes the dialog when it is shown modally. It does not save
    ''' anything itself.
    ''' </summary>
    Private Sub bFilter_Click(sender As Object, e As EventArgs) Handles bFilter.Click
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Order matters: loadFromDB(1) first copies the defaults into the controls, then updateDB
    ''' stores them in row 0. If the defaults row is missing, the current control values are saved
    ''' unchanged.
    ''' </summary>
    Private Sub tsbRESTORE_Click(sender As Object, e As EventArgs) Handles tsbRESTORE.Click
        If MsgBox("Restore default values ?", MsgBoxStyle.OkCancel, "") = MsgBoxResult.Ok Then
            loadFromDB(1)
            updateDB()
            addLog(My.Forms.c_main.Name, "SYSTEM", "Employee Card : Restore Default")
            showMessage("คืนค่าเรียบร้อย", "Done", vbInformation)
        End If
    End Sub

    ''' <summary>
    ''' Saves the values currently shown in the controls to row 0 and logs the change, only after
    ''' the user confirms with OK.
    ''' </summary>
    Private Sub tsbSAVE_Click(sender As Object, e As EventArgs) Handles tsbSAVE.Click
        If MsgBox("Save ?", MsgBoxStyle.OkCancel, "") = MsgBoxResult.Ok Then
            updateDB()
            addLog(My.Forms.c_main.Name, "SYSTEM", "Employee Card : Set Values")
            showMessage("บันทึกเรียบร้อย", "Save completed", vbInformation)
        End If
    End Sub
End Class
