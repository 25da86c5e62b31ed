' Shows and edits the stored license: it reads the first SN row into the customer and serial boxes
' and sets edit rights from the sys_license permission. Each serial change reruns checkSN and sets
' the global isRegisteredLicense, which saving reads to choose the customer name to store.
Imports fn.drarobex

Public Class sn
    Public prodName As String
    Dim app_fmSN As Integer
    Private Sub DialogSN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Other languages reapply resources for that culture to the direct child controls only.
        If currentLanguage <> "en" Then
            Text = "ลิขสิทธิ์ซอฟต์แวร์"
            Dim resources As New System.ComponentModel.ComponentResourceManager(Me.GetType())
            For Each ctl As Control In Me.Controls
                resources.ApplyResources(ctl, ctl.Name, New System.Globalization.CultureInfo(currentLanguage))
            Next
        End If

        tProd.Text = prodName
        ' Value 1 makes the dialog read-only and 2 makes it editable; other values keep the
        ' designer's settings.
        app_fmSN = GetRight("sys_license")
        If app_fmSN = 1 Then
            OK_Button.Enabled = False
            tSN.Enabled = False
            Text = Text & " (Read Only)"
        ElseIf app_fmSN = 2 Then
            OK_Button.Enabled = True
            tSN.Enabled = True
        End If

        isDesktopVerison = True
        Dim dt As DataTable = dbSELECT("SELECT * FROM SN")
        If dt.Rows.Count <> 0 Then
            ' The customer is filled before the serial because setting tSN fires TextChanged, so
            ' that check already sees the stored name.
            tCust.Text = Decode(dt.Rows(0)!LicenseTo)
            tSN.Text = dt.Rows(0)!Serial
            Call showStatus()
        End If
    End Sub
    Private Sub tSN_TextChanged(sender As Object, e As EventArgs) Handles tSN.TextChanged
        Call showStatus()
    End Sub
    Sub showStatus()
        If checkSN(tProd.Text, tCust.Text, tSN.Text) = True Then
            lSN.Text = "เลขซีเรียลถูกต้อง: " & tSN.Text
            lSN.ForeColor = System.Drawing.Color.Green
            isRegisteredLicense = True
        Else
            lSN.Text = "เลขซีเรียลผิด: " & tSN.Text
            lSN.ForeColor = System.Drawing.Color.Red
            isRegisteredLicense = False
        End If
    End Sub
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        If tCust.Text = "" Then
            showMessage("ต้องใส่ [License To] !", "Require [License To] !", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If tSN.Text = "" Then
            showMessage("ต้องใส่ [Serial Number] !", "Require [Serial Number] !", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If MsgBox("Save ?", vbOKCancel) <> vbOK Then
            Exit Sub
        End If
        ' An unverified serial still saves, but the holder is stored as the encoded word None.
        Dim t As String = Encode("None")
        If isRegisteredLicense = True Then
            t = Encode(tCust.Text.Replace("'", " "))
        End If
        isDesktopVerison = True
        ' With no WHERE clause, every SN row is rewritten.
        dbSAVE("UPDATE SN SET LicenseTo='" & t.Replace("'", "''") & "', Serial='" & UCase(tSN.Text).Replace("'", "''") & "'")
        addLog(Me.Name, "License", "Modified license " & tSN.Text)
        MsgBox("Save completed", vbInformation)
    End Sub

    ''' <summary>
    ''' Set when the form is built, before Load forces the flag True, so FormClosing restores the
    ''' caller's value.
    ''' </summary>
    Dim isDesktopVerison_ORG As Boolean = isDesktopVerison
    Private Sub sn_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        isDesktopVerison = isDesktopVerison_ORG
    End Sub
End Class
