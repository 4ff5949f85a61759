<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSave
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txPlaylistName = New System.Windows.Forms.TextBox()
        Me.butSave = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butCancel = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.GrSaveOptions = New System.Windows.Forms.GroupBox()
        Me.txFilename = New System.Windows.Forms.TextBox()
        Me.rdM3uPlaylist = New System.Windows.Forms.RadioButton()
        Me.rdRdjPlaylist = New System.Windows.Forms.RadioButton()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.GrSaveOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'txPlaylistName
        '
        Me.txPlaylistName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txPlaylistName.Location = New System.Drawing.Point(170, 19)
        Me.txPlaylistName.Name = "txPlaylistName"
        Me.txPlaylistName.Size = New System.Drawing.Size(254, 20)
        Me.txPlaylistName.TabIndex = 30
        '
        'butSave
        '
        Me.butSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butSave.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butSave.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butSave.BorderHover = True
        Me.butSave.BorderHoverColor = System.Drawing.Color.Black
        Me.butSave.BorderNormal = True
        Me.butSave.BorderNormalColor = System.Drawing.Color.Black
        Me.butSave.BorderSelectedColor = System.Drawing.Color.Black
        Me.butSave.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butSave.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butSave.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.butSave.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butSave.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butSave.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butSave.Location = New System.Drawing.Point(233, 107)
        Me.butSave.Margin = New System.Windows.Forms.Padding(0)
        Me.butSave.Name = "butSave"
        Me.butSave.SelectedColor1 = System.Drawing.Color.DarkGreen
        Me.butSave.SelectedColor2 = System.Drawing.Color.ForestGreen
        Me.butSave.SelectedHoverColor1 = System.Drawing.Color.DarkGreen
        Me.butSave.SelectedHoverColor2 = System.Drawing.Color.YellowGreen
        Me.butSave.Size = New System.Drawing.Size(100, 33)
        Me.butSave.TabIndex = 60
        Me.butSave.Text = "SAVE"
        '
        'butCancel
        '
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
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.butCancel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butCancel.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butCancel.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butCancel.Location = New System.Drawing.Point(342, 107)
        Me.butCancel.Margin = New System.Windows.Forms.Padding(0)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.SelectedColor1 = System.Drawing.Color.DarkGreen
        Me.butCancel.SelectedColor2 = System.Drawing.Color.ForestGreen
        Me.butCancel.SelectedHoverColor1 = System.Drawing.Color.DarkGreen
        Me.butCancel.SelectedHoverColor2 = System.Drawing.Color.YellowGreen
        Me.butCancel.Size = New System.Drawing.Size(100, 33)
        Me.butCancel.TabIndex = 70
        Me.butCancel.Text = "CANCEL"
        '
        'GrSaveOptions
        '
        Me.GrSaveOptions.Controls.Add(Me.txFilename)
        Me.GrSaveOptions.Controls.Add(Me.rdM3uPlaylist)
        Me.GrSaveOptions.Controls.Add(Me.rdRdjPlaylist)
        Me.GrSaveOptions.Controls.Add(Me.txPlaylistName)
        Me.GrSaveOptions.Location = New System.Drawing.Point(12, 12)
        Me.GrSaveOptions.Name = "GrSaveOptions"
        Me.GrSaveOptions.Size = New System.Drawing.Size(430, 87)
        Me.GrSaveOptions.TabIndex = 10
        Me.GrSaveOptions.TabStop = False
        Me.GrSaveOptions.Text = "Save Options"
        '
        'txFilename
        '
        Me.txFilename.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txFilename.Location = New System.Drawing.Point(170, 53)
        Me.txFilename.Name = "txFilename"
        Me.txFilename.ReadOnly = True
        Me.txFilename.Size = New System.Drawing.Size(254, 20)
        Me.txFilename.TabIndex = 50
        '
        'rdM3uPlaylist
        '
        Me.rdM3uPlaylist.Location = New System.Drawing.Point(6, 49)
        Me.rdM3uPlaylist.Name = "rdM3uPlaylist"
        Me.rdM3uPlaylist.Size = New System.Drawing.Size(158, 24)
        Me.rdM3uPlaylist.TabIndex = 40
        Me.rdM3uPlaylist.Text = "M3U Playlist"
        Me.rdM3uPlaylist.UseVisualStyleBackColor = True
        '
        'rdRdjPlaylist
        '
        Me.rdRdjPlaylist.Checked = True
        Me.rdRdjPlaylist.Location = New System.Drawing.Point(6, 19)
        Me.rdRdjPlaylist.Name = "rdRdjPlaylist"
        Me.rdRdjPlaylist.Size = New System.Drawing.Size(158, 24)
        Me.rdRdjPlaylist.TabIndex = 20
        Me.rdRdjPlaylist.TabStop = True
        Me.rdRdjPlaylist.Text = "Database Playlist"
        Me.rdRdjPlaylist.UseVisualStyleBackColor = True
        '
        'FormSave
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(454, 149)
        Me.Controls.Add(Me.GrSaveOptions)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormSave"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Save Playlist"
        Me.GrSaveOptions.ResumeLayout(False)
        Me.GrSaveOptions.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private txPlaylistName As System.Windows.Forms.TextBox
    Private WithEvents butCancel As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butSave As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents txFilename As System.Windows.Forms.TextBox
    Private WithEvents rdM3uPlaylist As System.Windows.Forms.RadioButton
    Private WithEvents rdRdjPlaylist As System.Windows.Forms.RadioButton
    Private WithEvents GrSaveOptions As System.Windows.Forms.GroupBox
    Private WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog

End Class
