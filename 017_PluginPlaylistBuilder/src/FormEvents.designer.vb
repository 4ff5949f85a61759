<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEvents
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEvents))
        Me.cbEvents = New System.Windows.Forms.ComboBox()
        Me.butCancel = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butAdd = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.SuspendLayout()
        '
        'cbEvents
        '
        Me.cbEvents.AccessibleName = "events list"
        Me.cbEvents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEvents.FormattingEnabled = True
        Me.cbEvents.Location = New System.Drawing.Point(12, 12)
        Me.cbEvents.Name = "cbEvents"
        Me.cbEvents.Size = New System.Drawing.Size(298, 21)
        Me.cbEvents.TabIndex = 0
        '
        'butCancel
        '
        Me.butCancel.AccessibleName = "cancel"
        Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCancel.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butCancel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butCancel.BorderHover = True
        Me.butCancel.BorderHoverColor = System.Drawing.Color.Black
        Me.butCancel.BorderNormal = True
        Me.butCancel.BorderNormalColor = System.Drawing.Color.Black
        Me.butCancel.BorderSelectedColor = System.Drawing.Color.Black
        Me.butCancel.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butCancel.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.butCancel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butCancel.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butCancel.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butCancel.Location = New System.Drawing.Point(210, 41)
        Me.butCancel.Margin = New System.Windows.Forms.Padding(0)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.SelectedColor1 = System.Drawing.Color.DarkGreen
        Me.butCancel.SelectedColor2 = System.Drawing.Color.ForestGreen
        Me.butCancel.SelectedHoverColor1 = System.Drawing.Color.DarkGreen
        Me.butCancel.SelectedHoverColor2 = System.Drawing.Color.YellowGreen
        Me.butCancel.Size = New System.Drawing.Size(100, 33)
        Me.butCancel.TabIndex = 102
        Me.butCancel.Text = "CANCEL"
        '
        'butAdd
        '
        Me.butAdd.AccessibleName = "add"
        Me.butAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butAdd.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butAdd.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butAdd.BorderHover = True
        Me.butAdd.BorderHoverColor = System.Drawing.Color.Black
        Me.butAdd.BorderNormal = True
        Me.butAdd.BorderNormalColor = System.Drawing.Color.Black
        Me.butAdd.BorderSelectedColor = System.Drawing.Color.Black
        Me.butAdd.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butAdd.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butAdd.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.butAdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butAdd.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butAdd.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butAdd.Location = New System.Drawing.Point(101, 41)
        Me.butAdd.Margin = New System.Windows.Forms.Padding(0)
        Me.butAdd.Name = "butAdd"
        Me.butAdd.SelectedColor1 = System.Drawing.Color.DarkGreen
        Me.butAdd.SelectedColor2 = System.Drawing.Color.ForestGreen
        Me.butAdd.SelectedHoverColor1 = System.Drawing.Color.DarkGreen
        Me.butAdd.SelectedHoverColor2 = System.Drawing.Color.YellowGreen
        Me.butAdd.Size = New System.Drawing.Size(100, 33)
        Me.butAdd.TabIndex = 101
        Me.butAdd.Text = "ADD"
        '
        'FormEvents
        '
        Me.AccessibleName = "events form"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(322, 81)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butAdd)
        Me.Controls.Add(Me.cbEvents)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FormEvents"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Event"
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents cbEvents As ComboBox
    Private WithEvents butCancel As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butAdd As garraVan.Evritec.Forms.Controls.HoverGradientButton
End Class
