<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SlotPlayer
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SlotPlayer))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.backPanel = New garraVan.Evritec.Forms.Controls.GradientPanel()
        Me.butSoundCardNumber = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butDetails = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butCue = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.lbSubcategory = New System.Windows.Forms.Label()
        Me.butRemove = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.lbSweeper = New System.Windows.Forms.Label()
        Me.lbEta = New System.Windows.Forms.Label()
        Me.lbDuration = New System.Windows.Forms.Label()
        Me.lbIntro = New System.Windows.Forms.Label()
        Me.lbArtist = New System.Windows.Forms.Label()
        Me.lbVoiceTrack = New System.Windows.Forms.Label()
        Me.butPlay = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.lbTitle = New System.Windows.Forms.Label()
        Me.backPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'backPanel
        '
        Me.backPanel.AccessibleName = "Playlist Track"
        Me.backPanel.BackColor = System.Drawing.SystemColors.Control
        Me.backPanel.BackColour1 = System.Drawing.Color.DimGray
        Me.backPanel.BackColour2 = System.Drawing.Color.Black
        Me.backPanel.Controls.Add(Me.butSoundCardNumber)
        Me.backPanel.Controls.Add(Me.butDetails)
        Me.backPanel.Controls.Add(Me.butCue)
        Me.backPanel.Controls.Add(Me.lbSubcategory)
        Me.backPanel.Controls.Add(Me.butRemove)
        Me.backPanel.Controls.Add(Me.lbSweeper)
        Me.backPanel.Controls.Add(Me.lbEta)
        Me.backPanel.Controls.Add(Me.lbDuration)
        Me.backPanel.Controls.Add(Me.lbIntro)
        Me.backPanel.Controls.Add(Me.lbArtist)
        Me.backPanel.Controls.Add(Me.lbVoiceTrack)
        Me.backPanel.Controls.Add(Me.butPlay)
        Me.backPanel.Controls.Add(Me.lbTitle)
        Me.backPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.backPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.backPanel.Location = New System.Drawing.Point(0, 0)
        Me.backPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.backPanel.Name = "backPanel"
        Me.backPanel.Size = New System.Drawing.Size(500, 65)
        Me.backPanel.TabIndex = 1
        '
        'butSoundCardNumber
        '
        Me.butSoundCardNumber.AccessibleDescription = "Listen in monitor"
        Me.butSoundCardNumber.AccessibleName = "Monitor"
        Me.butSoundCardNumber.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butSoundCardNumber.BackColor1 = System.Drawing.Color.DimGray
        Me.butSoundCardNumber.BackColor2 = System.Drawing.Color.Black
        Me.butSoundCardNumber.BorderHover = True
        Me.butSoundCardNumber.BorderHoverColor = System.Drawing.Color.Black
        Me.butSoundCardNumber.BorderNormal = True
        Me.butSoundCardNumber.BorderNormalColor = System.Drawing.Color.Black
        Me.butSoundCardNumber.BorderSelectedColor = System.Drawing.Color.Black
        Me.butSoundCardNumber.ClickColor1 = System.Drawing.Color.Maroon
        Me.butSoundCardNumber.ClickColor2 = System.Drawing.Color.Black
        Me.butSoundCardNumber.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butSoundCardNumber.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butSoundCardNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butSoundCardNumber.ForeColor = System.Drawing.Color.GreenYellow
        Me.butSoundCardNumber.HoverColor1 = System.Drawing.Color.Gray
        Me.butSoundCardNumber.HoverColor2 = System.Drawing.Color.Black
        Me.butSoundCardNumber.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butSoundCardNumber.Location = New System.Drawing.Point(339, 0)
        Me.butSoundCardNumber.Margin = New System.Windows.Forms.Padding(0)
        Me.butSoundCardNumber.Name = "butSoundCardNumber"
        Me.butSoundCardNumber.Size = New System.Drawing.Size(40, 26)
        Me.butSoundCardNumber.TabIndex = 22
        Me.butSoundCardNumber.Text = "1"
        Me.butSoundCardNumber.ToolTipActive = True
        '
        'butDetails
        '
        Me.butDetails.AccessibleDescription = "Track Details"
        Me.butDetails.AccessibleName = "Details"
        Me.butDetails.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butDetails.BackColor1 = System.Drawing.Color.DimGray
        Me.butDetails.BackColor2 = System.Drawing.Color.Black
        Me.butDetails.BorderHover = True
        Me.butDetails.BorderHoverColor = System.Drawing.Color.Black
        Me.butDetails.BorderNormal = True
        Me.butDetails.BorderNormalColor = System.Drawing.Color.Black
        Me.butDetails.BorderSelectedColor = System.Drawing.Color.Black
        Me.butDetails.ClickColor1 = System.Drawing.Color.Maroon
        Me.butDetails.ClickColor2 = System.Drawing.Color.Black
        Me.butDetails.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butDetails.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butDetails.ForeColor = System.Drawing.Color.LightSkyBlue
        Me.butDetails.HoverColor1 = System.Drawing.Color.Gray
        Me.butDetails.HoverColor2 = System.Drawing.Color.Black
        Me.butDetails.Image = CType(resources.GetObject("butDetails.Image"), System.Drawing.Image)
        Me.butDetails.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butDetails.Location = New System.Drawing.Point(419, 0)
        Me.butDetails.Margin = New System.Windows.Forms.Padding(0)
        Me.butDetails.Name = "butDetails"
        Me.butDetails.Size = New System.Drawing.Size(40, 26)
        Me.butDetails.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.butDetails, "Details")
        '
        'butCue
        '
        Me.butCue.AccessibleDescription = "Listen in monitor"
        Me.butCue.AccessibleName = "Monitor"
        Me.butCue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCue.BackColor1 = System.Drawing.Color.DimGray
        Me.butCue.BackColor2 = System.Drawing.Color.Black
        Me.butCue.BorderHover = True
        Me.butCue.BorderHoverColor = System.Drawing.Color.Black
        Me.butCue.BorderNormal = True
        Me.butCue.BorderNormalColor = System.Drawing.Color.Black
        Me.butCue.BorderSelectedColor = System.Drawing.Color.Black
        Me.butCue.ClickColor1 = System.Drawing.Color.Maroon
        Me.butCue.ClickColor2 = System.Drawing.Color.Black
        Me.butCue.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butCue.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butCue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butCue.ForeColor = System.Drawing.Color.GreenYellow
        Me.butCue.HoverColor1 = System.Drawing.Color.Gray
        Me.butCue.HoverColor2 = System.Drawing.Color.Black
        Me.butCue.Image = CType(resources.GetObject("butCue.Image"), System.Drawing.Image)
        Me.butCue.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butCue.Location = New System.Drawing.Point(379, 0)
        Me.butCue.Margin = New System.Windows.Forms.Padding(0)
        Me.butCue.Name = "butCue"
        Me.butCue.Size = New System.Drawing.Size(40, 26)
        Me.butCue.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.butCue, "CUE Monitor")
        '
        'lbSubcategory
        '
        Me.lbSubcategory.AccessibleDescription = "Track subcategory"
        Me.lbSubcategory.AccessibleName = "Subcategory"
        Me.lbSubcategory.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbSubcategory.AutoEllipsis = True
        Me.lbSubcategory.BackColor = System.Drawing.Color.Transparent
        Me.lbSubcategory.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbSubcategory.ForeColor = System.Drawing.Color.NavajoWhite
        Me.lbSubcategory.Location = New System.Drawing.Point(339, 31)
        Me.lbSubcategory.Margin = New System.Windows.Forms.Padding(0)
        Me.lbSubcategory.Name = "lbSubcategory"
        Me.lbSubcategory.Size = New System.Drawing.Size(160, 13)
        Me.lbSubcategory.TabIndex = 18
        Me.lbSubcategory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lbSubcategory, "Track subcategory")
        Me.lbSubcategory.UseMnemonic = False
        '
        'butRemove
        '
        Me.butRemove.AccessibleDescription = "Delete track from playlist"
        Me.butRemove.AccessibleName = "Delete Track"
        Me.butRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butRemove.BackColor1 = System.Drawing.Color.DimGray
        Me.butRemove.BackColor2 = System.Drawing.Color.Black
        Me.butRemove.BorderHover = True
        Me.butRemove.BorderHoverColor = System.Drawing.Color.Black
        Me.butRemove.BorderNormal = True
        Me.butRemove.BorderNormalColor = System.Drawing.Color.Black
        Me.butRemove.BorderSelectedColor = System.Drawing.Color.Black
        Me.butRemove.ClickColor1 = System.Drawing.Color.Maroon
        Me.butRemove.ClickColor2 = System.Drawing.Color.Black
        Me.butRemove.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butRemove.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butRemove.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.butRemove.HoverColor1 = System.Drawing.Color.Gray
        Me.butRemove.HoverColor2 = System.Drawing.Color.Black
        Me.butRemove.Image = CType(resources.GetObject("butRemove.Image"), System.Drawing.Image)
        Me.butRemove.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butRemove.Location = New System.Drawing.Point(459, 0)
        Me.butRemove.Margin = New System.Windows.Forms.Padding(0)
        Me.butRemove.Name = "butRemove"
        Me.butRemove.Size = New System.Drawing.Size(40, 26)
        Me.butRemove.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.butRemove, "Delete from playlist")
        '
        'lbSweeper
        '
        Me.lbSweeper.AccessibleDescription = "Sweeper (double-click to change)"
        Me.lbSweeper.AccessibleName = "Sweeper"
        Me.lbSweeper.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbSweeper.AutoEllipsis = True
        Me.lbSweeper.BackColor = System.Drawing.Color.Transparent
        Me.lbSweeper.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbSweeper.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbSweeper.ForeColor = System.Drawing.Color.YellowGreen
        Me.lbSweeper.Location = New System.Drawing.Point(56, 34)
        Me.lbSweeper.Margin = New System.Windows.Forms.Padding(0)
        Me.lbSweeper.Name = "lbSweeper"
        Me.lbSweeper.Size = New System.Drawing.Size(283, 13)
        Me.lbSweeper.TabIndex = 12
        Me.lbSweeper.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lbSweeper, "Sweeper (double-click to change)")
        Me.lbSweeper.UseMnemonic = False
        '
        'lbEta
        '
        Me.lbEta.AccessibleDescription = "Estimated time of arrival"
        Me.lbEta.AccessibleName = "ETA"
        Me.lbEta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbEta.BackColor = System.Drawing.Color.Transparent
        Me.lbEta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbEta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbEta.ForeColor = System.Drawing.Color.GreenYellow
        Me.lbEta.Location = New System.Drawing.Point(0, 47)
        Me.lbEta.Margin = New System.Windows.Forms.Padding(0)
        Me.lbEta.Name = "lbEta"
        Me.lbEta.Size = New System.Drawing.Size(57, 18)
        Me.lbEta.TabIndex = 5
        Me.lbEta.Text = "--:--:--"
        Me.lbEta.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lbEta, "Estimated time of arrival")
        '
        'lbDuration
        '
        Me.lbDuration.AccessibleDescription = "Track duration"
        Me.lbDuration.AccessibleName = "Duration"
        Me.lbDuration.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbDuration.BackColor = System.Drawing.Color.Transparent
        Me.lbDuration.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbDuration.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbDuration.ForeColor = System.Drawing.Color.White
        Me.lbDuration.Location = New System.Drawing.Point(442, 48)
        Me.lbDuration.Margin = New System.Windows.Forms.Padding(0)
        Me.lbDuration.Name = "lbDuration"
        Me.lbDuration.Size = New System.Drawing.Size(57, 13)
        Me.lbDuration.TabIndex = 4
        Me.lbDuration.Text = "--:--:--"
        Me.lbDuration.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lbDuration, "Track duration")
        '
        'lbIntro
        '
        Me.lbIntro.AccessibleDescription = "Intro duration"
        Me.lbIntro.AccessibleName = "Intro"
        Me.lbIntro.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbIntro.BackColor = System.Drawing.Color.Transparent
        Me.lbIntro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbIntro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbIntro.ForeColor = System.Drawing.Color.White
        Me.lbIntro.Location = New System.Drawing.Point(403, 48)
        Me.lbIntro.Margin = New System.Windows.Forms.Padding(0)
        Me.lbIntro.Name = "lbIntro"
        Me.lbIntro.Size = New System.Drawing.Size(39, 13)
        Me.lbIntro.TabIndex = 3
        Me.lbIntro.Text = "--:--"
        Me.lbIntro.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lbIntro, "Intro duration")
        '
        'lbArtist
        '
        Me.lbArtist.AccessibleName = "Artist"
        Me.lbArtist.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbArtist.AutoEllipsis = True
        Me.lbArtist.BackColor = System.Drawing.Color.Transparent
        Me.lbArtist.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbArtist.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbArtist.ForeColor = System.Drawing.Color.White
        Me.lbArtist.Location = New System.Drawing.Point(55, 2)
        Me.lbArtist.Margin = New System.Windows.Forms.Padding(0)
        Me.lbArtist.Name = "lbArtist"
        Me.lbArtist.Size = New System.Drawing.Size(284, 15)
        Me.lbArtist.TabIndex = 2
        Me.lbArtist.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lbArtist, "Artist")
        Me.lbArtist.UseMnemonic = False
        '
        'lbVoiceTrack
        '
        Me.lbVoiceTrack.AccessibleDescription = "Voicetrack (Double-click to change)"
        Me.lbVoiceTrack.AccessibleName = "Voicetrack"
        Me.lbVoiceTrack.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbVoiceTrack.AutoEllipsis = True
        Me.lbVoiceTrack.BackColor = System.Drawing.Color.Transparent
        Me.lbVoiceTrack.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbVoiceTrack.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbVoiceTrack.ForeColor = System.Drawing.Color.YellowGreen
        Me.lbVoiceTrack.Location = New System.Drawing.Point(56, 48)
        Me.lbVoiceTrack.Margin = New System.Windows.Forms.Padding(0)
        Me.lbVoiceTrack.Name = "lbVoiceTrack"
        Me.lbVoiceTrack.Size = New System.Drawing.Size(347, 13)
        Me.lbVoiceTrack.TabIndex = 1
        Me.lbVoiceTrack.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lbVoiceTrack, "Voicetrack (Double-click to change)")
        Me.lbVoiceTrack.UseMnemonic = False
        '
        'butPlay
        '
        Me.butPlay.AccessibleDescription = "Play track"
        Me.butPlay.AccessibleName = "Play"
        Me.butPlay.BackColor1 = System.Drawing.Color.YellowGreen
        Me.butPlay.BackColor2 = System.Drawing.Color.DarkOliveGreen
        Me.butPlay.BorderHover = True
        Me.butPlay.BorderHoverColor = System.Drawing.Color.Black
        Me.butPlay.BorderNormal = True
        Me.butPlay.BorderNormalColor = System.Drawing.Color.Black
        Me.butPlay.BorderSelectedColor = System.Drawing.Color.Black
        Me.butPlay.ClickColor1 = System.Drawing.Color.Green
        Me.butPlay.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butPlay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butPlay.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butPlay.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.butPlay.ForeColor = System.Drawing.Color.White
        Me.butPlay.HoverColor1 = System.Drawing.Color.OliveDrab
        Me.butPlay.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butPlay.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butPlay.Location = New System.Drawing.Point(0, 0)
        Me.butPlay.Margin = New System.Windows.Forms.Padding(0)
        Me.butPlay.Name = "butPlay"
        Me.butPlay.Selected = True
        Me.butPlay.Size = New System.Drawing.Size(55, 48)
        Me.butPlay.TabIndex = 0
        Me.butPlay.Text = "-"
        Me.ToolTip1.SetToolTip(Me.butPlay, "Start playing this track")
        '
        'lbTitle
        '
        Me.lbTitle.AccessibleName = "Title"
        Me.lbTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbTitle.AutoEllipsis = True
        Me.lbTitle.BackColor = System.Drawing.Color.Transparent
        Me.lbTitle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbTitle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbTitle.ForeColor = System.Drawing.Color.White
        Me.lbTitle.Location = New System.Drawing.Point(55, 17)
        Me.lbTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.lbTitle.Name = "lbTitle"
        Me.lbTitle.Size = New System.Drawing.Size(324, 16)
        Me.lbTitle.TabIndex = 15
        Me.lbTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lbTitle, "Title")
        Me.lbTitle.UseMnemonic = False
        '
        'SlotPlayer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.backPanel)
        Me.Name = "SlotPlayer"
        Me.Size = New System.Drawing.Size(500, 65)
        Me.backPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents lbTitle As Label
    Private WithEvents lbArtist As Label
    Private WithEvents lbVoiceTrack As Label
    Private WithEvents lbSweeper As Label
    Private WithEvents butRemove As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents lbIntro As Label
    Private WithEvents lbDuration As Label
    Private WithEvents lbEta As Label
    Private WithEvents backPanel As garraVan.Evritec.Forms.Controls.GradientPanel
    Private WithEvents butPlay As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents ToolTip1 As ToolTip
    Private WithEvents lbSubcategory As Label
    Private WithEvents butCue As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butDetails As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butSoundCardNumber As garraVan.Evritec.Forms.Controls.HoverGradientButton
End Class
