' Collects product search criteria in a dialog and, on OK, turns them into a SQL WHERE clause kept
' in mSqlCondition. The dialog then closes with DialogResult OK, and the caller reads the field.
' The range inputs stay disabled until their checkbox is ticked, and each range is checked before
' any text is built.
Imports System.Data.SQLite
Imports fn
Public Class product_filter
    ''' <summary>
    ''' Starts empty and is filled only in OK_Button_Click, after every range check has passed.
    ''' </summary>
    Public mSqlCondition As String = ""
    Private Sub product_filter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' For any language other than "en", sets a localized title and reapplies resources in that
        ' culture, but only to the direct children in Me.Controls.
        If drarobex.currentLanguage <> "en" Then
            Me.Text = "เลือกสินค้าและบริการ"
            Dim resources As New System.ComponentModel.ComponentResourceManager(Me.GetType)
            For Each ctl As Control In Me.Controls
                resources.ApplyResources(ctl, ctl.Name, New System.Globalization.CultureInfo(drarobex.currentLanguage))
            Next
        End If

    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click

        ' A rejected range exits before anything is appended, so the dialog stays open and
        ' mSqlCondition is unchanged.
        If cbUse_QtyBetween.Checked = True Then
            If nQtyFrom.Value > nQtyTo.Value Then
                MsgBox("Invalid range of [Grand Total Amount Between]", vbInformation + vbOKOnly, "")
                Exit Sub
            End If
        End If
        If cbUse_PriceBetween.Checked = True Then
            If nPriceFrom.Value > nPriceTo.Value Then
                MsgBox("Invalid range of [Price Between]", vbInformation + vbOKOnly, "")
                Exit Sub
            End If
        End If
        If cbUse_QtyBetween.Checked Then
            If nQtyFrom.Value > nQtyTo.Value Then
                MsgBox("Invalid range of [Qty Between]", vbInformation + vbOKOnly, "")
                Exit Sub
            End If
        End If


        ' Quotes are doubled so typed text stays inside the literal, e.g. O'Neil becomes
        ' '%O''Neil%'; an empty box gives '%%'.
        mSqlCondition &= " WHERE PartName LIKE '%" & Replace(tName.Text, "'", "''") & "%'"
        mSqlCondition &= " AND prodID LIKE '%" & Replace(tID.Text, "'", "''") & "%'"
        mSqlCondition &= " AND CategoryName LIKE '%" & Replace(tCategory.Text, "'", "''") & "%'"
        mSqlCondition &= " AND Supplier1 LIKE '%" & Replace(tSuppier.Text, "'", "''") & "%'"
        ' Both bounds are inclusive, so a range of 10 to 20 keeps rows priced at exactly 10 or 20.
        If cbUse_PriceBetween.Checked Then
            mSqlCondition &= " AND PricePerUnit >= " & nPriceFrom.Value & " AND PricePerUnit <= " & nPriceTo.Value
        End If
        If cbUse_QtyBetween.Checked Then
            mSqlCondition &= " AND Qty >= " & nQtyFrom.Value & " AND Qty <= " & nQtyTo.Value
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Ticking or unticking resets both bounds to 0, so a newly enabled range starts at 0 to 0 and
    ''' matches only zero.
    ''' </summary>
    Private Sub cbUse_QtyBetween_CheckedChanged(sender As Object, e As EventArgs) Handles cbUse_QtyBetween.CheckedChanged
        nQtyFrom.Enabled = cbUse_QtyBetween.Checked
        nQtyTo.Enabled = cbUse_QtyBetween.Checked
        nQtyFrom.Value = 0
        nQtyTo.Value = 0
    End Sub

    Private Sub cbUse_PriceBetween_CheckedChanged(sender As Object, e As EventArgs) Handles cbUse_PriceBetween.CheckedChanged
        nPriceFrom.Enabled = cbUse_PriceBetween.Checked
        nPriceTo.Enabled = cbUse_PriceBetween.Checked
        nPriceFrom.Value = 0
        nPriceTo.Value = 0
    End Sub
End Class
