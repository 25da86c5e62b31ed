<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlAssignJobTo
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctrlAssignJobTo))
        Me.bWorkerLoad = New System.Windows.Forms.Button()
        Me.bFilterPlant = New System.Windows.Forms.Button()
        Me.comboAssignTo = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'bWorkerLoad
        '
        Me.bWorkerLoad.BackColor = System.Drawing.Color.Transparent
        Me.bWorkerLoad.BackgroundImage = CType(resources.GetObject("bWorkerLoad.BackgroundImage"), System.Drawing.Image)
        Me.bWorkerLoad.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.bWorkerLoad.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bWorkerLoad.FlatAppearance.BorderSize = 0
        Me.bWorkerLoad.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bWorkerLoad.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.bWorkerLoad.Location = New System.Drawing.Point(183, 3)
        Me.bWorkerLoad.Name = "bWorkerLoad"
        Me.bWorkerLoad.Size = New System.Drawing.Size(18, 18)
        Me.bWorkerLoad.TabIndex = 1153
        Me.bWorkerLoad.UseVisualStyleBackColor = False
        '
        'bFilterPlant
        '
        Me.bFilterPlant.BackColor = System.Drawing.Color.Transparent
        Me.bFilterPlant.BackgroundImage = CType(resources.GetObject("bFilterPlant.BackgroundImage"), System.Drawing.Image)
        Me.bFilterPlant.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.bFilterPlant.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bFilterPlant.FlatAppearance.BorderSize = 0
        Me.bFilterPlant.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bFilterPlant.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.bFilterPlant.Location = New System.Drawing.Point(207, 3)
        Me.bFilterPlant.Name = "bFilterPlant"
        Me.bFilterPlant.Size = New System.Drawing.Size(18, 18)
        Me.bFilterPlant.TabIndex = 1154
        Me.bFilterPlant.UseVisualStyleBackColor = False
        '
        'comboAssignTo
        '
        Me.comboAssignTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboAssignTo.FormattingEnabled = True
        Me.comboAssignTo.Items.AddRange(New Object() {"Anan W.", "Boonmee S.", "Chai R.", "Dara N."})
        Me.comboAssignTo.Location = New System.Drawing.Point(3, 3)
        Me.comboAssignTo.Name = "comboAssignTo"
        Me.comboAssignTo.Size = New System.Drawing.Size(174, 21)
        Me.comboAssignTo.TabIndex = 1152
        '
        'ctrlAssignJobTo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.bWorkerLoad)
        Me.Controls.Add(Me.bFilterPlant)
        Me.Controls.Add(Me.comboAssignTo)
        Me.Name = "ctrlAssignJobTo"
        Me.Size = New System.Drawing.Size(228, 27)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bWorkerLoad As System.Windows.Forms.Button
    Friend WithEvents bFilterPlant As System.Windows.Forms.Button
    Friend WithEvents comboAssignTo As System.Windows.Forms.ComboBox
End Class
