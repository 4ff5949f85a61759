<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CartButtonControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.butPlay = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.SuspendLayout()
        '
        'butPlay
        '
        Me.butPlay.AccessibleName = "Cart Item"
        Me.butPlay.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butPlay.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butPlay.BorderHover = True
        Me.butPlay.BorderHoverColor = System.Drawing.Color.Black
        Me.butPlay.BorderNormal = True
        Me.butPlay.BorderNormalColor = System.Drawing.Color.Black
        Me.butPlay.BorderSelectedColor = System.Drawing.Color.Black
        Me.butPlay.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butPlay.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butPlay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butPlay.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butPlay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butPlay.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butPlay.ForeColor = System.Drawing.Color.White
        Me.butPlay.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butPlay.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butPlay.Location = New System.Drawing.Point(0, 0)
        Me.butPlay.Margin = New System.Windows.Forms.Padding(0)
        Me.butPlay.Name = "butPlay"
        Me.butPlay.SelectedColor1 = System.Drawing.Color.DarkGreen
        Me.butPlay.SelectedColor2 = System.Drawing.Color.ForestGreen
        Me.butPlay.SelectedHoverColor1 = System.Drawing.Color.DarkGreen
        Me.butPlay.SelectedHoverColor2 = System.Drawing.Color.YellowGreen
        Me.butPlay.Size = New System.Drawing.Size(150, 70)
        Me.butPlay.TabIndex = 587
        Me.butPlay.Text = "---"
        Me.butPlay.ToolTipText = "Press to launch the event"
        '
        'CartButtonControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.Controls.Add(Me.butPlay)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "CartButtonControl"
        Me.Size = New System.Drawing.Size(150, 70)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents butPlay As garraVan.Evritec.Forms.Controls.HoverGradientButton
End Class
