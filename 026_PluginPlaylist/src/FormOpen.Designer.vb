Partial Class FormOpen
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Designer variable used to keep track of non-visual components.
	''' </summary>
	Private components As System.ComponentModel.IContainer
	
	''' <summary>
	''' Disposes resources used by the form.
	''' </summary>
	''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If components IsNot Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	
	''' <summary>
	''' This method is required for Windows Forms designer support.
	''' Do not change the method contents inside the source code editor. The Forms designer might
	''' not be able to load this method if it was changed manually.
	''' </summary>
	Private Sub InitializeComponent()
		Me.butCancel = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
		Me.butOpen = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
		Me.rdM3uPlaylist = New System.Windows.Forms.RadioButton()
		Me.rdRdjPlaylist = New System.Windows.Forms.RadioButton()
		Me.txPlaylistName = New System.Windows.Forms.TextBox()
		Me.cbPlaylists = New System.Windows.Forms.ComboBox()
		Me.grPlaylistType = New System.Windows.Forms.GroupBox()
		Me.lbOpenOptions = New System.Windows.Forms.Label()
		Me.cbOpenOptions = New System.Windows.Forms.ComboBox()
		Me.openFileDialog1 = New System.Windows.Forms.OpenFileDialog()
		Me.grPlaylistType.SuspendLayout
		Me.SuspendLayout
		'
		'butCancel
		'
		Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.butCancel.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87,Byte),Integer), CType(CType(95,Byte),Integer), CType(CType(102,Byte),Integer))
		Me.butCancel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(69,Byte),Integer))
		Me.butCancel.BorderHover = true
		Me.butCancel.BorderHoverColor = System.Drawing.Color.Black
		Me.butCancel.BorderNormal = true
		Me.butCancel.BorderNormalColor = System.Drawing.Color.Black
		Me.butCancel.BorderSelectedColor = System.Drawing.Color.Black
		Me.butCancel.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68,Byte),Integer), CType(CType(74,Byte),Integer), CType(CType(81,Byte),Integer))
		Me.butCancel.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(69,Byte),Integer))
		Me.butCancel.Cursor = System.Windows.Forms.Cursors.Hand
		Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.None
		Me.butCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
		Me.butCancel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186,Byte),Integer), CType(CType(197,Byte),Integer), CType(CType(205,Byte),Integer))
		Me.butCancel.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88,Byte),Integer), CType(CType(96,Byte),Integer), CType(CType(103,Byte),Integer))
		Me.butCancel.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98,Byte),Integer), CType(CType(106,Byte),Integer), CType(CType(115,Byte),Integer))
		Me.butCancel.Location = New System.Drawing.Point(348, 128)
		Me.butCancel.Margin = New System.Windows.Forms.Padding(0)
		Me.butCancel.Name = "butCancel"
		Me.butCancel.SelectedColor1 = System.Drawing.Color.DarkGreen
		Me.butCancel.SelectedColor2 = System.Drawing.Color.ForestGreen
		Me.butCancel.SelectedHoverColor1 = System.Drawing.Color.DarkGreen
		Me.butCancel.SelectedHoverColor2 = System.Drawing.Color.YellowGreen
		Me.butCancel.Size = New System.Drawing.Size(100, 33)
		Me.butCancel.TabIndex = 90
		Me.butCancel.Text = "CANCEL"
		'
		'butOpen
		'
		Me.butOpen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.butOpen.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87,Byte),Integer), CType(CType(95,Byte),Integer), CType(CType(102,Byte),Integer))
		Me.butOpen.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(69,Byte),Integer))
		Me.butOpen.BorderHover = true
		Me.butOpen.BorderHoverColor = System.Drawing.Color.Black
		Me.butOpen.BorderNormal = true
		Me.butOpen.BorderNormalColor = System.Drawing.Color.Black
		Me.butOpen.BorderSelectedColor = System.Drawing.Color.Black
		Me.butOpen.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68,Byte),Integer), CType(CType(74,Byte),Integer), CType(CType(81,Byte),Integer))
		Me.butOpen.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(69,Byte),Integer))
		Me.butOpen.Cursor = System.Windows.Forms.Cursors.Hand
		Me.butOpen.DialogResult = System.Windows.Forms.DialogResult.None
		Me.butOpen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
		Me.butOpen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186,Byte),Integer), CType(CType(197,Byte),Integer), CType(CType(205,Byte),Integer))
		Me.butOpen.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88,Byte),Integer), CType(CType(96,Byte),Integer), CType(CType(103,Byte),Integer))
		Me.butOpen.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98,Byte),Integer), CType(CType(106,Byte),Integer), CType(CType(115,Byte),Integer))
		Me.butOpen.Location = New System.Drawing.Point(239, 128)
		Me.butOpen.Margin = New System.Windows.Forms.Padding(0)
		Me.butOpen.Name = "butOpen"
		Me.butOpen.SelectedColor1 = System.Drawing.Color.DarkGreen
		Me.butOpen.SelectedColor2 = System.Drawing.Color.ForestGreen
		Me.butOpen.SelectedHoverColor1 = System.Drawing.Color.DarkGreen
		Me.butOpen.SelectedHoverColor2 = System.Drawing.Color.YellowGreen
		Me.butOpen.Size = New System.Drawing.Size(100, 33)
		Me.butOpen.TabIndex = 80
		Me.butOpen.Text = "OPEN"
		'
		'rdM3uPlaylist
		'
		Me.rdM3uPlaylist.Location = New System.Drawing.Point(6, 49)
		Me.rdM3uPlaylist.Name = "rdM3uPlaylist"
		Me.rdM3uPlaylist.Size = New System.Drawing.Size(158, 24)
		Me.rdM3uPlaylist.TabIndex = 40
		Me.rdM3uPlaylist.Text = "M3U Playlist"
		Me.rdM3uPlaylist.UseVisualStyleBackColor = true
		'
		'rdRdjPlaylist
		'
		Me.rdRdjPlaylist.Checked = true
		Me.rdRdjPlaylist.Location = New System.Drawing.Point(6, 19)
		Me.rdRdjPlaylist.Name = "rdRdjPlaylist"
		Me.rdRdjPlaylist.Size = New System.Drawing.Size(158, 24)
		Me.rdRdjPlaylist.TabIndex = 20
		Me.rdRdjPlaylist.TabStop = true
		Me.rdRdjPlaylist.Text = "Database Playlist"
		Me.rdRdjPlaylist.UseVisualStyleBackColor = true
		'
		'txPlaylistName
		'
		Me.txPlaylistName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txPlaylistName.Location = New System.Drawing.Point(170, 53)
		Me.txPlaylistName.Name = "txPlaylistName"
		Me.txPlaylistName.ReadOnly = true
		Me.txPlaylistName.Size = New System.Drawing.Size(260, 20)
		Me.txPlaylistName.TabIndex = 50
		'
		'cbPlaylists
		'
		Me.cbPlaylists.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbPlaylists.FormattingEnabled = true
		Me.cbPlaylists.Location = New System.Drawing.Point(170, 22)
		Me.cbPlaylists.Name = "cbPlaylists"
		Me.cbPlaylists.Size = New System.Drawing.Size(260, 21)
		Me.cbPlaylists.TabIndex = 30
		'
		'grPlaylistType
		'
		Me.grPlaylistType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.grPlaylistType.Controls.Add(Me.lbOpenOptions)
		Me.grPlaylistType.Controls.Add(Me.cbOpenOptions)
		Me.grPlaylistType.Controls.Add(Me.rdRdjPlaylist)
		Me.grPlaylistType.Controls.Add(Me.txPlaylistName)
		Me.grPlaylistType.Controls.Add(Me.cbPlaylists)
		Me.grPlaylistType.Controls.Add(Me.rdM3uPlaylist)
		Me.grPlaylistType.Location = New System.Drawing.Point(12, 12)
		Me.grPlaylistType.Name = "grPlaylistType"
		Me.grPlaylistType.Size = New System.Drawing.Size(436, 108)
		Me.grPlaylistType.TabIndex = 10
		Me.grPlaylistType.TabStop = false
		Me.grPlaylistType.Text = "Playlist Type"
		'
		'lbOpenOptions
		'
		Me.lbOpenOptions.Location = New System.Drawing.Point(6, 77)
		Me.lbOpenOptions.Name = "lbOpenOptions"
		Me.lbOpenOptions.Size = New System.Drawing.Size(100, 23)
		Me.lbOpenOptions.TabIndex = 60
		Me.lbOpenOptions.Text = "Open Options"
		Me.lbOpenOptions.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'cbOpenOptions
		'
		Me.cbOpenOptions.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbOpenOptions.FormattingEnabled = true
		Me.cbOpenOptions.Items.AddRange(New Object() {"Top", "Bottom", "Replace"})
		Me.cbOpenOptions.Location = New System.Drawing.Point(170, 79)
		Me.cbOpenOptions.Name = "cbOpenOptions"
		Me.cbOpenOptions.Size = New System.Drawing.Size(260, 21)
		Me.cbOpenOptions.TabIndex = 70
		'
		'openFileDialog1
		'
		Me.openFileDialog1.Title = "Open Playlist"
		'
		'FormOpen
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(460, 171)
		Me.Controls.Add(Me.grPlaylistType)
		Me.Controls.Add(Me.butCancel)
		Me.Controls.Add(Me.butOpen)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.MaximizeBox = false
		Me.MinimizeBox = false
		Me.Name = "FormOpen"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Open Playlist"
		Me.grPlaylistType.ResumeLayout(false)
		Me.grPlaylistType.PerformLayout
		Me.ResumeLayout(false)
	End Sub
	Private lbOpenOptions As System.Windows.Forms.Label
	Private cbOpenOptions As System.Windows.Forms.ComboBox
	Private cbPlaylists As System.Windows.Forms.ComboBox
	Private openFileDialog1 As System.Windows.Forms.OpenFileDialog
	Private grPlaylistType As System.Windows.Forms.GroupBox
	Private txPlaylistName As System.Windows.Forms.TextBox
	Private rdRdjPlaylist As System.Windows.Forms.RadioButton
	Private WithEvents rdM3uPlaylist As System.Windows.Forms.RadioButton
	Private WithEvents butOpen As garraVan.Evritec.Forms.Controls.HoverGradientButton
	Private WithEvents butCancel As garraVan.Evritec.Forms.Controls.HoverGradientButton
End Class
