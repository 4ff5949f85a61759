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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSave))
        Me.butSave = New garraVan.Evritec.Forms.Controls.HoverGradientButton
        Me.butCancel = New garraVan.Evritec.Forms.Controls.HoverGradientButton
        Me.rdNewPlaylist = New System.Windows.Forms.RadioButton
        Me.grOptions = New System.Windows.Forms.GroupBox
        Me.txFileName = New System.Windows.Forms.TextBox
        Me.rdM3u = New System.Windows.Forms.RadioButton
        Me.cbPlaylists = New System.Windows.Forms.ComboBox
        Me.rdReplacePlaylist = New System.Windows.Forms.RadioButton
        Me.txPlaylistName = New System.Windows.Forms.TextBox
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.grOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'butSave
        '
        Me.butSave.AccessibleName = "save"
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
        Me.butSave.Location = New System.Drawing.Point(153, 119)
        Me.butSave.Margin = New System.Windows.Forms.Padding(0)
        Me.butSave.Name = "butSave"
        Me.butSave.SelectedColor1 = System.Drawing.Color.DarkGreen
        Me.butSave.SelectedColor2 = System.Drawing.Color.ForestGreen
        Me.butSave.SelectedHoverColor1 = System.Drawing.Color.DarkGreen
        Me.butSave.SelectedHoverColor2 = System.Drawing.Color.YellowGreen
        Me.butSave.Size = New System.Drawing.Size(100, 33)
        Me.butSave.TabIndex = 50
        Me.butSave.Text = "SAVE"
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
        Me.butCancel.Location = New System.Drawing.Point(262, 119)
        Me.butCancel.Margin = New System.Windows.Forms.Padding(0)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.SelectedColor1 = System.Drawing.Color.DarkGreen
        Me.butCancel.SelectedColor2 = System.Drawing.Color.ForestGreen
        Me.butCancel.SelectedHoverColor1 = System.Drawing.Color.DarkGreen
        Me.butCancel.SelectedHoverColor2 = System.Drawing.Color.YellowGreen
        Me.butCancel.Size = New System.Drawing.Size(100, 33)
        Me.butCancel.TabIndex = 100
        Me.butCancel.Text = "CANCEL"
        '
        'rdNewPlaylist
        '
        Me.rdNewPlaylist.AccessibleDescription = "save as database playlist"
        Me.rdNewPlaylist.AccessibleName = "database playlist"
        Me.rdNewPlaylist.Location = New System.Drawing.Point(10, 16)
        Me.rdNewPlaylist.Margin = New System.Windows.Forms.Padding(0)
        Me.rdNewPlaylist.Name = "rdNewPlaylist"
        Me.rdNewPlaylist.Size = New System.Drawing.Size(129, 18)
        Me.rdNewPlaylist.TabIndex = 10
        Me.rdNewPlaylist.Text = "Database Playlist"
        Me.rdNewPlaylist.UseVisualStyleBackColor = True
        '
        'grOptions
        '
        Me.grOptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grOptions.Controls.Add(Me.txFileName)
        Me.grOptions.Controls.Add(Me.rdM3u)
        Me.grOptions.Controls.Add(Me.cbPlaylists)
        Me.grOptions.Controls.Add(Me.rdReplacePlaylist)
        Me.grOptions.Controls.Add(Me.txPlaylistName)
        Me.grOptions.Controls.Add(Me.rdNewPlaylist)
        Me.grOptions.Location = New System.Drawing.Point(12, 12)
        Me.grOptions.Name = "grOptions"
        Me.grOptions.Size = New System.Drawing.Size(350, 99)
        Me.grOptions.TabIndex = 1
        Me.grOptions.TabStop = False
        Me.grOptions.Text = "Options"
        '
        'txFileName
        '
        Me.txFileName.AccessibleName = "m3u playlist filename"
        Me.txFileName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txFileName.Location = New System.Drawing.Point(145, 43)
        Me.txFileName.Name = "txFileName"
        Me.txFileName.ReadOnly = True
        Me.txFileName.Size = New System.Drawing.Size(193, 20)
        Me.txFileName.TabIndex = 5
        '
        'rdM3u
        '
        Me.rdM3u.AccessibleDescription = "save as a m3u playlist"
        Me.rdM3u.AccessibleName = "M3U playlist"
        Me.rdM3u.Location = New System.Drawing.Point(10, 42)
        Me.rdM3u.Margin = New System.Windows.Forms.Padding(0)
        Me.rdM3u.Name = "rdM3u"
        Me.rdM3u.Size = New System.Drawing.Size(129, 18)
        Me.rdM3u.TabIndex = 2
        Me.rdM3u.Text = "M3U Playlist"
        Me.rdM3u.UseVisualStyleBackColor = True
        '
        'cbPlaylists
        '
        Me.cbPlaylists.AccessibleName = "playlists list"
        Me.cbPlaylists.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPlaylists.FormattingEnabled = True
        Me.cbPlaylists.Location = New System.Drawing.Point(145, 69)
        Me.cbPlaylists.Name = "cbPlaylists"
        Me.cbPlaylists.Size = New System.Drawing.Size(193, 21)
        Me.cbPlaylists.TabIndex = 20
        '
        'rdReplacePlaylist
        '
        Me.rdReplacePlaylist.AccessibleName = "replace playlist"
        Me.rdReplacePlaylist.Location = New System.Drawing.Point(10, 69)
        Me.rdReplacePlaylist.Margin = New System.Windows.Forms.Padding(0)
        Me.rdReplacePlaylist.Name = "rdReplacePlaylist"
        Me.rdReplacePlaylist.Size = New System.Drawing.Size(129, 18)
        Me.rdReplacePlaylist.TabIndex = 20
        Me.rdReplacePlaylist.Text = "Replace Playlist"
        Me.rdReplacePlaylist.UseVisualStyleBackColor = True
        '
        'txPlaylistName
        '
        Me.txPlaylistName.AccessibleName = "database playlist name"
        Me.txPlaylistName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txPlaylistName.Location = New System.Drawing.Point(145, 17)
        Me.txPlaylistName.Name = "txPlaylistName"
        Me.txPlaylistName.Size = New System.Drawing.Size(193, 20)
        Me.txPlaylistName.TabIndex = 15
        '
        'FormSave
        '
        Me.AcceptButton = Me.butSave
        Me.AccessibleName = "Save playlist form"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(374, 161)
        Me.Controls.Add(Me.grOptions)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormSave"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Save Playlist"
        Me.TopMost = True
        Me.grOptions.ResumeLayout(False)
        Me.grOptions.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents butCancel As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butSave As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents rdNewPlaylist As System.Windows.Forms.RadioButton
    Friend WithEvents grOptions As System.Windows.Forms.GroupBox
    Private WithEvents txPlaylistName As System.Windows.Forms.TextBox
    Private WithEvents rdReplacePlaylist As System.Windows.Forms.RadioButton
    Private WithEvents cbPlaylists As System.Windows.Forms.ComboBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Private WithEvents txFileName As System.Windows.Forms.TextBox
    Private WithEvents rdM3u As System.Windows.Forms.RadioButton
End Class
