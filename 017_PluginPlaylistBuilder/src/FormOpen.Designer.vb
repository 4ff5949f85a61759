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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormOpen))
		Me.butCancel = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
		Me.butOpen = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
		Me.RdMainPlaylist = New System.Windows.Forms.RadioButton()
		Me.RdPlaylists = New System.Windows.Forms.RadioButton()
		Me.cbPlaylists = New System.Windows.Forms.ComboBox()
		Me.grOptions = New System.Windows.Forms.GroupBox()
		Me.txPlaylist = New System.Windows.Forms.TextBox()
		Me.cbPosition = New System.Windows.Forms.ComboBox()
		Me.RdM3u = New System.Windows.Forms.RadioButton()
		Me.lbPosition = New System.Windows.Forms.Label()
		Me.openFileDialog1 = New System.Windows.Forms.OpenFileDialog()
		Me.grOptions.SuspendLayout
		Me.SuspendLayout
		'
		'butCancel
		'
		Me.butCancel.AccessibleName = "cancel"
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
		Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.butCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
		Me.butCancel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186,Byte),Integer), CType(CType(197,Byte),Integer), CType(CType(205,Byte),Integer))
		Me.butCancel.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88,Byte),Integer), CType(CType(96,Byte),Integer), CType(CType(103,Byte),Integer))
		Me.butCancel.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98,Byte),Integer), CType(CType(106,Byte),Integer), CType(CType(115,Byte),Integer))
		Me.butCancel.Location = New System.Drawing.Point(482, 187)
		Me.butCancel.Margin = New System.Windows.Forms.Padding(0)
		Me.butCancel.Name = "butCancel"
		Me.butCancel.SelectedColor1 = System.Drawing.Color.DarkGreen
		Me.butCancel.SelectedColor2 = System.Drawing.Color.ForestGreen
		Me.butCancel.SelectedHoverColor1 = System.Drawing.Color.DarkGreen
		Me.butCancel.SelectedHoverColor2 = System.Drawing.Color.YellowGreen
		Me.butCancel.Size = New System.Drawing.Size(100, 33)
		Me.butCancel.TabIndex = 210
		Me.butCancel.Text = "CANCEL"
		'
		'butOpen
		'
		Me.butOpen.AccessibleName = "open"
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
		Me.butOpen.Location = New System.Drawing.Point(373, 187)
		Me.butOpen.Margin = New System.Windows.Forms.Padding(0)
		Me.butOpen.Name = "butOpen"
		Me.butOpen.SelectedColor1 = System.Drawing.Color.DarkGreen
		Me.butOpen.SelectedColor2 = System.Drawing.Color.ForestGreen
		Me.butOpen.SelectedHoverColor1 = System.Drawing.Color.DarkGreen
		Me.butOpen.SelectedHoverColor2 = System.Drawing.Color.YellowGreen
		Me.butOpen.Size = New System.Drawing.Size(100, 33)
		Me.butOpen.TabIndex = 200
		Me.butOpen.Text = "OPEN"
		'
		'RdMainPlaylist
		'
		Me.RdMainPlaylist.AccessibleName = "main playlist"
		Me.RdMainPlaylist.Location = New System.Drawing.Point(6, 79)
		Me.RdMainPlaylist.Name = "RdMainPlaylist"
		Me.RdMainPlaylist.Size = New System.Drawing.Size(424, 24)
		Me.RdMainPlaylist.TabIndex = 90
		Me.RdMainPlaylist.Text = "Main Playlist"
		Me.RdMainPlaylist.UseVisualStyleBackColor = true
		'
		'RdPlaylists
		'
		Me.RdPlaylists.AccessibleName = "database playlist"
		Me.RdPlaylists.Location = New System.Drawing.Point(6, 19)
		Me.RdPlaylists.Name = "RdPlaylists"
		Me.RdPlaylists.Size = New System.Drawing.Size(158, 24)
		Me.RdPlaylists.TabIndex = 30
		Me.RdPlaylists.Text = "Database Playlist"
		Me.RdPlaylists.UseVisualStyleBackColor = true
		'
		'cbPlaylists
		'
		Me.cbPlaylists.AccessibleName = "database playlists list"
		Me.cbPlaylists.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbPlaylists.FormattingEnabled = true
		Me.cbPlaylists.Location = New System.Drawing.Point(170, 22)
		Me.cbPlaylists.Name = "cbPlaylists"
		Me.cbPlaylists.Size = New System.Drawing.Size(260, 21)
		Me.cbPlaylists.TabIndex = 40
		'
		'grOptions
		'
		Me.grOptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.grOptions.Controls.Add(Me.txPlaylist)
		Me.grOptions.Controls.Add(Me.cbPosition)
		Me.grOptions.Controls.Add(Me.RdM3u)
		Me.grOptions.Controls.Add(Me.RdMainPlaylist)
		Me.grOptions.Controls.Add(Me.lbPosition)
		Me.grOptions.Controls.Add(Me.RdPlaylists)
		Me.grOptions.Controls.Add(Me.cbPlaylists)
		Me.grOptions.Location = New System.Drawing.Point(12, 12)
		Me.grOptions.Name = "grOptions"
		Me.grOptions.Size = New System.Drawing.Size(570, 167)
		Me.grOptions.TabIndex = 1
		Me.grOptions.TabStop = false
		Me.grOptions.Text = "Options"
		'
		'txPlaylist
		'
		Me.txPlaylist.AccessibleName = "m3u playlist filename"
		Me.txPlaylist.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txPlaylist.Location = New System.Drawing.Point(170, 52)
		Me.txPlaylist.Name = "txPlaylist"
		Me.txPlaylist.ReadOnly = true
		Me.txPlaylist.Size = New System.Drawing.Size(260, 20)
		Me.txPlaylist.TabIndex = 20
		'
		'cbPosition
		'
		Me.cbPosition.AccessibleName = "select position"
		Me.cbPosition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbPosition.FormattingEnabled = true
		Me.cbPosition.Items.AddRange(New Object() {"Top", "Bottom", "Replace"})
		Me.cbPosition.Location = New System.Drawing.Point(170, 103)
		Me.cbPosition.Name = "cbPosition"
		Me.cbPosition.Size = New System.Drawing.Size(260, 21)
		Me.cbPosition.TabIndex = 110
		'
		'RdM3u
		'
		Me.RdM3u.AccessibleName = "m3u playlist"
		Me.RdM3u.Location = New System.Drawing.Point(6, 49)
		Me.RdM3u.Name = "RdM3u"
		Me.RdM3u.Size = New System.Drawing.Size(158, 24)
		Me.RdM3u.TabIndex = 10
		Me.RdM3u.Text = "M3U Playlist"
		Me.RdM3u.UseVisualStyleBackColor = true
		'
		'lbPosition
		'
		Me.lbPosition.AccessibleName = "position to add"
		Me.lbPosition.Location = New System.Drawing.Point(22, 106)
		Me.lbPosition.Name = "lbPosition"
		Me.lbPosition.Size = New System.Drawing.Size(139, 19)
		Me.lbPosition.TabIndex = 100
		Me.lbPosition.Text = "Position"
		'
		'openFileDialog1
		'
		Me.openFileDialog1.Title = "Open Playlist"
		'
		'FormOpen
		'
		Me.AcceptButton = Me.butOpen
		Me.AccessibleName = "open playlist"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.butCancel
		Me.ClientSize = New System.Drawing.Size(594, 230)
		Me.Controls.Add(Me.grOptions)
		Me.Controls.Add(Me.butCancel)
		Me.Controls.Add(Me.butOpen)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
		Me.MaximizeBox = false
		Me.MinimizeBox = false
		Me.Name = "FormOpen"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Open Playlist"
		Me.TopMost = true
		Me.grOptions.ResumeLayout(false)
		Me.grOptions.PerformLayout
		Me.ResumeLayout(false)
	End Sub
	Private WithEvents cbPlaylists As System.Windows.Forms.ComboBox
	Private WithEvents openFileDialog1 As System.Windows.Forms.OpenFileDialog
	Private WithEvents grOptions As System.Windows.Forms.GroupBox
	Private WithEvents RdPlaylists As System.Windows.Forms.RadioButton
	Private WithEvents RdMainPlaylist As System.Windows.Forms.RadioButton
	Private WithEvents butOpen As garraVan.Evritec.Forms.Controls.HoverGradientButton
	Private WithEvents butCancel As garraVan.Evritec.Forms.Controls.HoverGradientButton
	Private WithEvents cbPosition As System.Windows.Forms.ComboBox
	Private WithEvents lbPosition As System.Windows.Forms.Label
	Private WithEvents RdM3u As System.Windows.Forms.RadioButton
	Friend WithEvents txPlaylist As System.Windows.Forms.TextBox
End Class
