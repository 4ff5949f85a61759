<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormPlaylistFromRotation
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormPlaylistFromRotation))
        Me.GrProperties = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cbPosition = New System.Windows.Forms.ComboBox
        Me.lbMinutes = New System.Windows.Forms.Label
        Me.nmMinutes = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.cbRotations = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.butCancel = New garraVan.Evritec.Forms.Controls.HoverGradientButton
        Me.butCreate = New garraVan.Evritec.Forms.Controls.HoverGradientButton
        Me.GrProperties.SuspendLayout()
        CType(Me.nmMinutes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GrProperties
        '
        Me.GrProperties.Controls.Add(Me.Label3)
        Me.GrProperties.Controls.Add(Me.cbPosition)
        Me.GrProperties.Controls.Add(Me.lbMinutes)
        Me.GrProperties.Controls.Add(Me.nmMinutes)
        Me.GrProperties.Controls.Add(Me.Label2)
        Me.GrProperties.Controls.Add(Me.cbRotations)
        Me.GrProperties.Controls.Add(Me.Label1)
        Me.GrProperties.Location = New System.Drawing.Point(12, 12)
        Me.GrProperties.Name = "GrProperties"
        Me.GrProperties.Size = New System.Drawing.Size(376, 115)
        Me.GrProperties.TabIndex = 0
        Me.GrProperties.TabStop = False
        Me.GrProperties.Text = "Properties"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 84)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 112
        Me.Label3.Text = "Position"
        '
        'cbPosition
        '
        Me.cbPosition.AccessibleName = "select position"
        Me.cbPosition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPosition.FormattingEnabled = True
        Me.cbPosition.Items.AddRange(New Object() {"Top", "Bottom", "Replace"})
        Me.cbPosition.Location = New System.Drawing.Point(100, 81)
        Me.cbPosition.Name = "cbPosition"
        Me.cbPosition.Size = New System.Drawing.Size(260, 21)
        Me.cbPosition.TabIndex = 111
        '
        'lbMinutes
        '
        Me.lbMinutes.Location = New System.Drawing.Point(169, 52)
        Me.lbMinutes.Name = "lbMinutes"
        Me.lbMinutes.Size = New System.Drawing.Size(59, 23)
        Me.lbMinutes.TabIndex = 82
        Me.lbMinutes.Text = "minutes."
        Me.lbMinutes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nmMinutes
        '
        Me.nmMinutes.AccessibleName = "playlist duration in minutes"
        Me.nmMinutes.Location = New System.Drawing.Point(100, 55)
        Me.nmMinutes.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nmMinutes.Name = "nmMinutes"
        Me.nmMinutes.Size = New System.Drawing.Size(63, 20)
        Me.nmMinutes.TabIndex = 81
        Me.nmMinutes.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 13)
        Me.Label2.TabIndex = 62
        Me.Label2.Text = "Duration"
        '
        'cbRotations
        '
        Me.cbRotations.AccessibleName = "rotaions list"
        Me.cbRotations.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRotations.FormattingEnabled = True
        Me.cbRotations.Location = New System.Drawing.Point(100, 28)
        Me.cbRotations.Name = "cbRotations"
        Me.cbRotations.Size = New System.Drawing.Size(260, 21)
        Me.cbRotations.TabIndex = 61
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Rotation"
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
        Me.butCancel.Location = New System.Drawing.Point(288, 140)
        Me.butCancel.Margin = New System.Windows.Forms.Padding(0)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.SelectedColor1 = System.Drawing.Color.DarkGreen
        Me.butCancel.SelectedColor2 = System.Drawing.Color.ForestGreen
        Me.butCancel.SelectedHoverColor1 = System.Drawing.Color.DarkGreen
        Me.butCancel.SelectedHoverColor2 = System.Drawing.Color.YellowGreen
        Me.butCancel.Size = New System.Drawing.Size(100, 33)
        Me.butCancel.TabIndex = 212
        Me.butCancel.Text = "CANCEL"
        '
        'butCreate
        '
        Me.butCreate.AccessibleName = "open"
        Me.butCreate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCreate.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butCreate.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butCreate.BorderHover = True
        Me.butCreate.BorderHoverColor = System.Drawing.Color.Black
        Me.butCreate.BorderNormal = True
        Me.butCreate.BorderNormalColor = System.Drawing.Color.Black
        Me.butCreate.BorderSelectedColor = System.Drawing.Color.Black
        Me.butCreate.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butCreate.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butCreate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butCreate.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butCreate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.butCreate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butCreate.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butCreate.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butCreate.Location = New System.Drawing.Point(179, 140)
        Me.butCreate.Margin = New System.Windows.Forms.Padding(0)
        Me.butCreate.Name = "butCreate"
        Me.butCreate.SelectedColor1 = System.Drawing.Color.DarkGreen
        Me.butCreate.SelectedColor2 = System.Drawing.Color.ForestGreen
        Me.butCreate.SelectedHoverColor1 = System.Drawing.Color.DarkGreen
        Me.butCreate.SelectedHoverColor2 = System.Drawing.Color.YellowGreen
        Me.butCreate.Size = New System.Drawing.Size(100, 33)
        Me.butCreate.TabIndex = 211
        Me.butCreate.Text = "CREATE"
        '
        'FormPlaylistFromRotation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(403, 182)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butCreate)
        Me.Controls.Add(Me.GrProperties)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FormPlaylistFromRotation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Playlist From Rotation"
        Me.GrProperties.ResumeLayout(False)
        Me.GrProperties.PerformLayout()
        CType(Me.nmMinutes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GrProperties As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents cbRotations As System.Windows.Forms.ComboBox
    Private WithEvents lbMinutes As System.Windows.Forms.Label
    Private WithEvents nmMinutes As System.Windows.Forms.NumericUpDown
    Private WithEvents butCancel As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butCreate As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents cbPosition As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
