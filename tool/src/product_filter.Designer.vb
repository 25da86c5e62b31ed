<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class product_filter
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(product_filter))
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tName = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tCategory = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.nPriceFrom = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.nPriceTo = New System.Windows.Forms.NumericUpDown()
        Me.nQtyTo = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.nQtyFrom = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tSuppier = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cbUse_PriceBetween = New System.Windows.Forms.CheckBox()
        Me.cbUse_QtyBetween = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tID = New System.Windows.Forms.TextBox()
        CType(Me.nPriceFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nPriceTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nQtyTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nQtyFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        resources.ApplyResources(Me.OK_Button, "OK_Button")
        Me.OK_Button.Name = "OK_Button"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Name = "Label1"
        '
        'tName
        '
        resources.ApplyResources(Me.tName, "tName")
        Me.tName.Name = "tName"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.Gray
        Me.Label12.Name = "Label12"
        '
        'tCategory
        '
        resources.ApplyResources(Me.tCategory, "tCategory")
        Me.tCategory.Name = "tCategory"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Name = "Label2"
        '
        'nPriceFrom
        '
        resources.ApplyResources(Me.nPriceFrom, "nPriceFrom")
        Me.nPriceFrom.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.nPriceFrom.Name = "nPriceFrom"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Name = "Label4"
        '
        'nPriceTo
        '
        resources.ApplyResources(Me.nPriceTo, "nPriceTo")
        Me.nPriceTo.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.nPriceTo.Name = "nPriceTo"
        '
        'nQtyTo
        '
        resources.ApplyResources(Me.nQtyTo, "nQtyTo")
        Me.nQtyTo.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.nQtyTo.Name = "nQtyTo"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.Gray
        Me.Label7.Name = "Label7"
        '
        'nQtyFrom
        '
        resources.ApplyResources(Me.nQtyFrom, "nQtyFrom")
        Me.nQtyFrom.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.nQtyFrom.Name = "nQtyFrom"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.Gray
        Me.Label8.Name = "Label8"
        '
        'tSuppier
        '
        resources.ApplyResources(Me.tSuppier, "tSuppier")
        Me.tSuppier.Name = "tSuppier"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.Gray
        Me.Label11.Name = "Label11"
        '
        'cbUse_PriceBetween
        '
        resources.ApplyResources(Me.cbUse_PriceBetween, "cbUse_PriceBetween")
        Me.cbUse_PriceBetween.Name = "cbUse_PriceBetween"
        Me.cbUse_PriceBetween.UseVisualStyleBackColor = True
        '
        'cbUse_QtyBetween
        '
        resources.ApplyResources(Me.cbUse_QtyBetween, "cbUse_QtyBetween")
        Me.cbUse_QtyBetween.Name = "cbUse_QtyBetween"
        Me.cbUse_QtyBetween.UseVisualStyleBackColor = True
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Name = "Label3"
        '
        'tID
        '
        resources.ApplyResources(Me.tID, "tID")
        Me.tID.Name = "tID"
        '
        'product_filter
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tID)
        Me.Controls.Add(Me.cbUse_PriceBetween)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.cbUse_QtyBetween)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.nPriceFrom)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tSuppier)
        Me.Controls.Add(Me.nPriceTo)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.nQtyTo)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.nQtyFrom)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tName)
        Me.Controls.Add(Me.tCategory)
        Me.Controls.Add(Me.Label12)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "product_filter"
        Me.ShowInTaskbar = False
        CType(Me.nPriceFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nPriceTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nQtyTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nQtyFrom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents OK_Button As Button
    Friend WithEvents Label12 As Label
    Friend WithEvents tCategory As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents tName As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents nPriceFrom As NumericUpDown
    Friend WithEvents Label4 As Label
    Friend WithEvents nPriceTo As NumericUpDown
    Friend WithEvents nQtyTo As NumericUpDown
    Friend WithEvents Label7 As Label
    Friend WithEvents nQtyFrom As NumericUpDown
    Friend WithEvents Label8 As Label
    Friend WithEvents tSuppier As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents cbUse_PriceBetween As CheckBox
    Friend WithEvents cbUse_QtyBetween As CheckBox
    Friend WithEvents Label3 As Label
    Friend WithEvents tID As TextBox
End Class
