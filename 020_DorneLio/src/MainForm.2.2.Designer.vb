Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me._components = Me.CreateContainer()
        Me.MarkersMenu = Me.CreateContextMenuStrip(Me._components)
        Me.AddMarkerMenuItem = Me.CreateToolStripMenuItem()
        Me.StartMenuItem = Me.CreateToolStripMenuItem()
        Me.IntroMenuItem = Me.CreateToolStripMenuItem()
        Me.LoopInMenuItem = Me.CreateToolStripMenuItem()
        Me.LoopOutMenuItem = Me.CreateToolStripMenuItem()
        Me.HookInMenuItem = Me.CreateToolStripMenuItem()
        Me.HookOutMenuItem = Me.CreateToolStripMenuItem()
        Me.OutroMenuItem = Me.CreateToolStripMenuItem()
        Me.NextMenuItem = Me.CreateToolStripMenuItem()
        Me.EndMenuItem = Me.CreateToolStripMenuItem()
        Me.RemoveMarkerMenuItem = Me.CreateToolStripMenuItem()
        Me.TopLabel2 = Me.CreateGradientLabel()
        Me.HoverPlayButton = Me.CreateHoverGradientButton()
        Me.HoverStopButton = Me.CreateHoverGradientButton()
        Me.ContentPanel = Me.CreatePanel()
        Me.WaveFormBox2 = Me.CreatePictureBox()
        Me.CancelDialogButton = Me.CreateButton()
        Me.CueLabel = Me.CreateLabel()
        Me.SaveButton2 = Me.CreateButton()
        Me.StatusLabel = Me.CreateLabel()
        Me.SetupGroup = Me.CreateGroupBox()
        Me.AddNewMarkerButton = Me.CreateButton()
        Me.DefaultButton2 = Me.CreateButton()
        Me.FadeOutLabel = Me.CreateLabel()
        Me.CustomSetButton2 = Me.CreateButton()
        Me.FadeInLabel = Me.CreateLabel()
        Me.DefaultSetButton2 = Me.CreateButton()
        Me.FadeSpeed = Me.CreateNumericUpDown()
        Me.FadeLabel = Me.CreateLabel()
        Me.DbLabel = Me.CreateLabel()
        Me.DbOutNumeric = Me.CreateNumericUpDown()
        Me.DbInNumeric = Me.CreateNumericUpDown()
        Me.DbOutLabel = Me.CreateLabel()
        Me.LevelLabel = Me.CreateLabel()
        Me.TrackBar = Me.CreateTrackBar()
        Me.OutputGroup = Me.CreateGroupBox()
        Me.FadeInNumeric = Me.CreateNumericUpDown()
        Me.FadeOutNumeric = Me.CreateNumericUpDown()
        Me.TitleLabel = Me.CreateLabel()
        Me.TimeLabel = Me.CreateLabel()
        Me.TransportGroup = Me.CreateGroupBox()
        Me.StopButton2 = Me.CreateButton()
        Me.PlayButton2 = Me.CreateButton()
        Me.FfdButton = Me.CreateButton()
        Me.BackButton2 = Me.CreateButton()
        Me.DeleteMarkerButton2 = Me.CreateButton()
        Me.AddMarkerButton2 = Me.CreateButton()
        Me.LoopButton2 = Me.CreateButton()
        Me.HookInLabel2 = Me.CreateLabel()
        Me.LoopOutLabel2 = Me.CreateLabel()
        Me.LoopInLabel2 = Me.CreateLabel()
        Me.IntroLabel2 = Me.CreateLabel()
        Me.StartLabel2 = Me.CreateLabel()
        Me.EndLabel2 = Me.CreateLabel()
        Me.NextLabel2 = Me.CreateLabel()
        Me.OutroLabel2 = Me.CreateLabel()
        Me.HookOutLabel2 = Me.CreateLabel()
        Me.AutoCueButton2 = Me.CreateHoverGradientButton()
        Me.LoopOutCueButton = Me.CreateHoverGradientButton()
        Me.LoopInCueButton = Me.CreateHoverGradientButton()
        Me.EndCueButton = Me.CreateHoverGradientButton()
        Me.NextCueButton = Me.CreateHoverGradientButton()
        Me.OutroCueButton = Me.CreateHoverGradientButton()
        Me.HookOutCueButton = Me.CreateHoverGradientButton()
        Me.HookInCueButton = Me.CreateHoverGradientButton()
        Me.IntroCueButton = Me.CreateHoverGradientButton()
        Me.StartCueButton = Me.CreateHoverGradientButton()
        Me.AnalysisWorker2 = Me.CreateBackgroundWorker()
        Me.SaveWaveformCheckBox = Me.CreateCheckBox()
        Me.HintTips = Me.CreateToolTip(Me._components)
        Me.LoudnessInput = Me.CreateNumericUpDown()
        Me.FileLoudnessInput = Me.CreateNumericUpDown()
        Me.MiscGroup2 = Me.CreateGroupBox()
        Me.LoudnessNoteLabel2 = Me.CreateLabel()
        Me.LoudnessLabel2 = Me.CreateLabel()
        Me.DetectedLoudnessLabel2 = Me.CreateLabel()
        Me.AnalyzingLabel = Me.CreateLabel()
        Me.SuspendControlLayout(Me.MarkersMenu)
        Me.SuspendControlLayout(Me.TopLabel2)
        Me.SuspendControlLayout(Me.ContentPanel)
        Me.BeginInitializing(Me.WaveFormBox2)
        Me.SuspendControlLayout(Me.TransportGroup)
        Me.BeginInitializing(Me.FadeInNumeric)
        Me.BeginInitializing(Me.FadeOutNumeric)
        Me.BeginInitializing(Me.TrackBar)
        Me.SuspendControlLayout(Me.OutputGroup)
        Me.SuspendControlLayout(Me.SetupGroup)
        Me.BeginInitializing(Me.FadeSpeed)
        Me.BeginInitializing(Me.DbOutNumeric)
        Me.BeginInitializing(Me.DbInNumeric)
        Me.SuspendControlLayout(Me.MiscGroup2)
        Me.BeginInitializing(Me.LoudnessInput)
        Me.BeginInitializing(Me.FileLoudnessInput)
        Me.SuspendControlFlow(Me)
        '
        'MarkersMenu
        '
        Me.MarkersMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddMarkerMenuItem, Me.RemoveMarkerMenuItem})
        Me.MarkersMenu.Name = "MarkersMenu"
        Me.MarkersMenu.Size = New System.Drawing.Size(158, 48)
        '
        'AddMarkerMenuItem
        '
        Me.AddMarkerMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StartMenuItem, Me.IntroMenuItem, Me.LoopInMenuItem, Me.LoopOutMenuItem, Me.HookInMenuItem, Me.HookOutMenuItem, Me.OutroMenuItem, Me.NextMenuItem, Me.EndMenuItem})
        Me.AddMarkerMenuItem.Name = "AddMarkerMenuItem"
        Me.AddMarkerMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.AddMarkerMenuItem.Text = "Render Options"
        '
        'StartMenuItem
        '
        Me.StartMenuItem.Name = "StartMenuItem"
        Me.StartMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.StartMenuItem.Text = "Open Box"
        '
        'IntroMenuItem
        '
        Me.IntroMenuItem.Name = "IntroMenuItem"
        Me.IntroMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.IntroMenuItem.Text = "Toggle Break"
        '
        'LoopInMenuItem
        '
        Me.LoopInMenuItem.Name = "LoopInMenuItem"
        Me.LoopInMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.LoopInMenuItem.Text = "Toggle Spin"
        '
        'LoopOutMenuItem
        '
        Me.LoopOutMenuItem.Name = "LoopOutMenuItem"
        Me.LoopOutMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.LoopOutMenuItem.Text = "Toggle ID Badge"
        '
        'HookInMenuItem
        '
        Me.HookInMenuItem.Name = "HookInMenuItem"
        Me.HookInMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.HookInMenuItem.Text = "Delay Usage"
        '
        'HookOutMenuItem
        '
        Me.HookOutMenuItem.Name = "HookOutMenuItem"
        Me.HookOutMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.HookOutMenuItem.Text = "Force Bed"
        '
        'OutroMenuItem
        '
        Me.OutroMenuItem.Name = "OutroMenuItem"
        Me.OutroMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.OutroMenuItem.Text = "Override Booth"
        '
        'NextMenuItem
        '
        Me.NextMenuItem.Name = "NextMenuItem"
        Me.NextMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.NextMenuItem.Text = "Run Code"
        '
        'EndMenuItem
        '
        Me.EndMenuItem.Name = "EndMenuItem"
        Me.EndMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.EndMenuItem.Text = "Play Once"
        '
        'RemoveMarkerMenuItem
        '
        Me.RemoveMarkerMenuItem.Name = "RemoveMarkerMenuItem"
        Me.RemoveMarkerMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.RemoveMarkerMenuItem.Text = "Favorite Action"
        '
        'TopLabel2
        '
        Me.TopLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.TopLabel2.BackColour1 = System.Drawing.Color.DimGray
        Me.TopLabel2.BackColour2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.TopLabel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TopLabel2.Controls.Add(Me.HoverPlayButton)
        Me.TopLabel2.Controls.Add(Me.HoverStopButton)
        Me.TopLabel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TopLabel2.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.TopLabel2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.TopLabel2.Location = New System.Drawing.Point(0, 0)
        Me.TopLabel2.Name = "TopLabel2"
        Me.TopLabel2.Padding = New System.Windows.Forms.Padding(100, 0, 0, 10)
        Me.TopLabel2.Size = New System.Drawing.Size(1018, 60)
        Me.TopLabel2.TabIndex = 223
        Me.TopLabel2.Text = "Play Queue"
        Me.TopLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TopLabel2.UseMnemonic = False
        '
        'HoverPlayButton
        '
        Me.HoverPlayButton.BackColor1 = System.Drawing.Color.DimGray
        Me.HoverPlayButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.HoverPlayButton.BorderHover = True
        Me.HoverPlayButton.BorderHoverColor = System.Drawing.Color.Black
        Me.HoverPlayButton.BorderNormal = True
        Me.HoverPlayButton.BorderNormalColor = System.Drawing.Color.Black
        Me.HoverPlayButton.BorderSelectedColor = System.Drawing.Color.Black
        Me.HoverPlayButton.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.HoverPlayButton.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.HoverPlayButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HoverPlayButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.HoverPlayButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.HoverPlayButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.HoverPlayButton.HoverColor1 = System.Drawing.Color.Gray
        Me.HoverPlayButton.HoverColor2 = System.Drawing.Color.Black
        Me.HoverPlayButton.HoverForeColor = System.Drawing.Color.White
        Me.HoverPlayButton.Image = ImageResources.hos
        Me.HoverPlayButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.HoverPlayButton.Location = New System.Drawing.Point(-1, -1)
        Me.HoverPlayButton.Margin = New System.Windows.Forms.Padding(0)
        Me.HoverPlayButton.Name = "HoverPlayButton"
        Me.HoverPlayButton.SelectedColor1 = System.Drawing.Color.Blue
        Me.HoverPlayButton.SelectedColor2 = System.Drawing.Color.Blue
        Me.HoverPlayButton.SelectedHoverColor1 = System.Drawing.Color.Blue
        Me.HoverPlayButton.SelectedHoverColor2 = System.Drawing.Color.Blue
        Me.HoverPlayButton.Size = New System.Drawing.Size(45, 60)
        Me.HoverPlayButton.TabIndex = 512
        '
        'HoverStopButton
        '
        Me.HoverStopButton.BackColor1 = System.Drawing.Color.DimGray
        Me.HoverStopButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.HoverStopButton.BorderHover = True
        Me.HoverStopButton.BorderHoverColor = System.Drawing.Color.Black
        Me.HoverStopButton.BorderNormal = True
        Me.HoverStopButton.BorderNormalColor = System.Drawing.Color.Black
        Me.HoverStopButton.BorderSelectedColor = System.Drawing.Color.Black
        Me.HoverStopButton.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.HoverStopButton.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.HoverStopButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HoverStopButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.HoverStopButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.HoverStopButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.HoverStopButton.HoverColor1 = System.Drawing.Color.Gray
        Me.HoverStopButton.HoverColor2 = System.Drawing.Color.Black
        Me.HoverStopButton.HoverForeColor = System.Drawing.Color.White
        Me.HoverStopButton.Image = ImageResources.hot
        Me.HoverStopButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.HoverStopButton.Location = New System.Drawing.Point(43, -1)
        Me.HoverStopButton.Margin = New System.Windows.Forms.Padding(0)
        Me.HoverStopButton.Name = "HoverStopButton"
        Me.HoverStopButton.SelectedColor1 = System.Drawing.Color.Blue
        Me.HoverStopButton.SelectedColor2 = System.Drawing.Color.Blue
        Me.HoverStopButton.SelectedHoverColor1 = System.Drawing.Color.Blue
        Me.HoverStopButton.SelectedHoverColor2 = System.Drawing.Color.Blue
        Me.HoverStopButton.Size = New System.Drawing.Size(45, 60)
        Me.HoverStopButton.TabIndex = 510
        '
        'ContentPanel
        '
        Me.ContentPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ContentPanel.AutoScroll = True
        Me.ContentPanel.Controls.Add(Me.WaveFormBox2)
        Me.ContentPanel.Location = New System.Drawing.Point(4, 63)
        Me.ContentPanel.Name = "ContentPanel"
        Me.ContentPanel.Size = New System.Drawing.Size(1010, 250)
        Me.ContentPanel.TabIndex = 228
        '
        'WaveFormBox2
        '
        Me.WaveFormBox2.BackColor = System.Drawing.Color.White
        Me.WaveFormBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WaveFormBox2.ContextMenuStrip = Me.MarkersMenu
        Me.WaveFormBox2.Location = New System.Drawing.Point(0, 0)
        Me.WaveFormBox2.Name = "WaveFormBox2"
        Me.WaveFormBox2.Size = New System.Drawing.Size(1010, 232)
        Me.WaveFormBox2.TabIndex = 224
        Me.WaveFormBox2.TabStop = False
        '
        'CancelDialogButton
        '
        Me.CancelDialogButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelDialogButton.BackColor = System.Drawing.SystemColors.Control
        Me.CancelDialogButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelDialogButton.Location = New System.Drawing.Point(909, 629)
        Me.CancelDialogButton.Name = "CancelDialogButton"
        Me.CancelDialogButton.Size = New System.Drawing.Size(105, 30)
        Me.CancelDialogButton.TabIndex = 220
        Me.CancelDialogButton.Text = "Close"
        Me.CancelDialogButton.UseVisualStyleBackColor = True
        '
        'CueLabel
        '
        Me.CueLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CueLabel.BackColor = System.Drawing.Color.DimGray
        Me.CueLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CueLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CueLabel.ForeColor = System.Drawing.Color.Silver
        Me.CueLabel.Location = New System.Drawing.Point(912, 5)
        Me.CueLabel.Name = "CueLabel"
        Me.CueLabel.Size = New System.Drawing.Size(103, 23)
        Me.CueLabel.TabIndex = 48
        Me.CueLabel.Text = "00:00:00"
        Me.CueLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusLabel
        '
        Me.StatusLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StatusLabel.BackColor = System.Drawing.Color.DimGray
        Me.StatusLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StatusLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.GreenYellow
        Me.StatusLabel.Location = New System.Drawing.Point(912, 30)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(103, 23)
        Me.StatusLabel.TabIndex = 225
        Me.StatusLabel.Text = "Event Total"
        Me.StatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SaveButton2
        '
        Me.SaveButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SaveButton2.BackColor = System.Drawing.SystemColors.Control
        Me.SaveButton2.Location = New System.Drawing.Point(800, 629)
        Me.SaveButton2.Name = "SaveButton2"
        Me.SaveButton2.Size = New System.Drawing.Size(105, 30)
        Me.SaveButton2.TabIndex = 210
        Me.SaveButton2.Text = "Calculate"
        Me.SaveButton2.UseVisualStyleBackColor = True
        '
        'SetupGroup
        '
        Me.SetupGroup.Controls.Add(Me.AddNewMarkerButton)
        Me.SetupGroup.Controls.Add(Me.DefaultButton2)
        Me.SetupGroup.Controls.Add(Me.FadeOutLabel)
        Me.SetupGroup.Controls.Add(Me.FadeSpeed)
        Me.SetupGroup.Controls.Add(Me.DbOutNumeric)
        Me.SetupGroup.Controls.Add(Me.DbInNumeric)
        Me.SetupGroup.Controls.Add(Me.FadeLabel)
        Me.SetupGroup.Controls.Add(Me.DbOutLabel)
        Me.SetupGroup.Controls.Add(Me.DbLabel)
        Me.SetupGroup.Controls.Add(Me.FadeInLabel)
        Me.SetupGroup.Controls.Add(Me.DefaultSetButton2)
        Me.SetupGroup.Controls.Add(Me.CustomSetButton2)
        Me.SetupGroup.Controls.Add(Me.LevelLabel)
        Me.SetupGroup.Location = New System.Drawing.Point(324, 510)
        Me.SetupGroup.Name = "SetupGroup"
        Me.SetupGroup.Size = New System.Drawing.Size(690, 116)
        Me.SetupGroup.TabIndex = 231
        Me.SetupGroup.TabStop = False
        Me.SetupGroup.Text = ""
        '
        'AddNewMarkerButton
        '
        Me.AddNewMarkerButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.AddNewMarkerButton.Image = ImageResources.hmz
        Me.AddNewMarkerButton.Location = New System.Drawing.Point(4, 40)
        Me.AddNewMarkerButton.Margin = New System.Windows.Forms.Padding(1)
        Me.AddNewMarkerButton.Name = "AddNewMarkerButton"
        Me.AddNewMarkerButton.Size = New System.Drawing.Size(52, 50)
        Me.AddNewMarkerButton.TabIndex = 553
        Me.HintTips.SetToolTip(Me.AddNewMarkerButton, "")
        Me.AddNewMarkerButton.UseVisualStyleBackColor = True
        Me.AddNewMarkerButton.Visible = False
        '
        'DefaultButton2
        '
        Me.DefaultButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DefaultButton2.Location = New System.Drawing.Point(346, 74)
        Me.DefaultButton2.Margin = New System.Windows.Forms.Padding(1)
        Me.DefaultButton2.Name = "DefaultButton2"
        Me.DefaultButton2.Size = New System.Drawing.Size(338, 25)
        Me.DefaultButton2.TabIndex = 234
        Me.DefaultButton2.Text = ""
        Me.DefaultButton2.UseVisualStyleBackColor = True
        '
        'FadeOutLabel
        '
        Me.FadeOutLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.FadeOutLabel.Location = New System.Drawing.Point(306, 46)
        Me.FadeOutLabel.Name = "FadeOutLabel"
        Me.FadeOutLabel.Size = New System.Drawing.Size(36, 18)
        Me.FadeOutLabel.TabIndex = 101
        Me.FadeOutLabel.Text = "DJ:"
        Me.FadeOutLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CustomSetButton2
        '
        Me.CustomSetButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CustomSetButton2.Location = New System.Drawing.Point(346, 17)
        Me.CustomSetButton2.Margin = New System.Windows.Forms.Padding(1)
        Me.CustomSetButton2.Name = "CustomSetButton2"
        Me.CustomSetButton2.Size = New System.Drawing.Size(338, 25)
        Me.CustomSetButton2.TabIndex = 233
        Me.CustomSetButton2.Text = "00:00:00"
        Me.CustomSetButton2.UseVisualStyleBackColor = True
        '
        'FadeInLabel
        '
        Me.FadeInLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.FadeInLabel.Location = New System.Drawing.Point(8, 44)
        Me.FadeInLabel.Name = "FadeInLabel"
        Me.FadeInLabel.Size = New System.Drawing.Size(231, 23)
        Me.FadeInLabel.TabIndex = 100
        Me.FadeInLabel.Text = "Macro Message:"
        Me.FadeInLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DefaultSetButton2
        '
        Me.DefaultSetButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DefaultSetButton2.Location = New System.Drawing.Point(346, 47)
        Me.DefaultSetButton2.Margin = New System.Windows.Forms.Padding(1)
        Me.DefaultSetButton2.Name = "DefaultSetButton2"
        Me.DefaultSetButton2.Size = New System.Drawing.Size(338, 25)
        Me.DefaultSetButton2.TabIndex = 232
        Me.DefaultSetButton2.Text = ""
        Me.DefaultSetButton2.UseVisualStyleBackColor = True
        '
        'FadeSpeed
        '
        Me.FadeSpeed.Location = New System.Drawing.Point(245, 47)
        Me.FadeSpeed.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.FadeSpeed.Name = "FadeSpeed"
        Me.FadeSpeed.Size = New System.Drawing.Size(57, 20)
        Me.FadeSpeed.TabIndex = 102
        Me.FadeSpeed.Value = New Decimal(New Integer() {5, 0, 0, -2147483648})
        '
        'FadeLabel
        '
        Me.FadeLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.FadeLabel.Location = New System.Drawing.Point(306, 72)
        Me.FadeLabel.Name = "FadeLabel"
        Me.FadeLabel.Size = New System.Drawing.Size(36, 18)
        Me.FadeLabel.TabIndex = 97
        Me.FadeLabel.Text = "Decay:"
        Me.FadeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DbLabel
        '
        Me.DbLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DbLabel.Location = New System.Drawing.Point(8, 70)
        Me.DbLabel.Name = "DbLabel"
        Me.DbLabel.Size = New System.Drawing.Size(231, 23)
        Me.DbLabel.TabIndex = 95
        Me.DbLabel.Text = "Quotes:"
        Me.DbLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DbOutNumeric
        '
        Me.DbOutNumeric.Location = New System.Drawing.Point(245, 73)
        Me.DbOutNumeric.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.DbOutNumeric.Name = "DbOutNumeric"
        Me.DbOutNumeric.Size = New System.Drawing.Size(57, 20)
        Me.DbOutNumeric.TabIndex = 99
        Me.DbOutNumeric.Value = New Decimal(New Integer() {30, 0, 0, -2147483648})
        '
        'DbInNumeric
        '
        Me.DbInNumeric.Location = New System.Drawing.Point(245, 21)
        Me.DbInNumeric.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.DbInNumeric.Name = "DbInNumeric"
        Me.DbInNumeric.Size = New System.Drawing.Size(57, 20)
        Me.DbInNumeric.TabIndex = 98
        Me.DbInNumeric.Value = New Decimal(New Integer() {24, 0, 0, -2147483648})
        '
        'DbOutLabel
        '
        Me.DbOutLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DbOutLabel.Location = New System.Drawing.Point(306, 20)
        Me.DbOutLabel.Name = "DbOutLabel"
        Me.DbOutLabel.Size = New System.Drawing.Size(36, 18)
        Me.DbOutLabel.TabIndex = 96
        Me.DbOutLabel.Text = "DJ:"
        Me.DbOutLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LevelLabel
        '
        Me.LevelLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LevelLabel.Location = New System.Drawing.Point(8, 18)
        Me.LevelLabel.Name = "LevelLabel"
        Me.LevelLabel.Size = New System.Drawing.Size(231, 23)
        Me.LevelLabel.TabIndex = 94
        Me.LevelLabel.Text = "Macro Trigger:"
        Me.LevelLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TrackBar
        '
        Me.TrackBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TrackBar.Location = New System.Drawing.Point(4, 315)
        Me.TrackBar.Maximum = 5000
        Me.TrackBar.Minimum = 1010
        Me.TrackBar.Name = "TrackBar"
        Me.TrackBar.Size = New System.Drawing.Size(1010, 45)
        Me.TrackBar.TabIndex = 229
        Me.TrackBar.TickFrequency = 100
        Me.TrackBar.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.HintTips.SetToolTip(Me.TrackBar, "")
        Me.TrackBar.Value = 1010
        '
        'OutputGroup
        '
        Me.OutputGroup.Controls.Add(Me.TitleLabel)
        Me.OutputGroup.Controls.Add(Me.TimeLabel)
        Me.OutputGroup.Controls.Add(Me.FadeInNumeric)
        Me.OutputGroup.Controls.Add(Me.FadeOutNumeric)
        Me.OutputGroup.Location = New System.Drawing.Point(4, 510)
        Me.OutputGroup.Name = "OutputGroup"
        Me.OutputGroup.Size = New System.Drawing.Size(314, 65)
        Me.OutputGroup.TabIndex = 230
        Me.OutputGroup.TabStop = False
        Me.OutputGroup.Text = ""
        '
        'FadeInNumeric
        '
        Me.FadeInNumeric.DecimalPlaces = 3
        Me.FadeInNumeric.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.FadeInNumeric.Location = New System.Drawing.Point(155, 14)
        Me.FadeInNumeric.Maximum = New Decimal(New Integer() {60000, 0, 0, 0})
        Me.FadeInNumeric.Name = "FadeInNumeric"
        Me.FadeInNumeric.Size = New System.Drawing.Size(64, 20)
        Me.FadeInNumeric.TabIndex = 1
        Me.HintTips.SetToolTip(Me.FadeInNumeric, "")
        '
        'FadeOutNumeric
        '
        Me.FadeOutNumeric.DecimalPlaces = 3
        Me.FadeOutNumeric.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.FadeOutNumeric.Location = New System.Drawing.Point(155, 40)
        Me.FadeOutNumeric.Maximum = New Decimal(New Integer() {60000, 0, 0, 0})
        Me.FadeOutNumeric.Name = "FadeOutNumeric"
        Me.FadeOutNumeric.Size = New System.Drawing.Size(64, 20)
        Me.FadeOutNumeric.TabIndex = 3
        Me.HintTips.SetToolTip(Me.FadeOutNumeric, "")
        '
        'TitleLabel
        '
        Me.TitleLabel.Location = New System.Drawing.Point(6, 14)
        Me.TitleLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(146, 17)
        Me.TitleLabel.TabIndex = 0
        Me.TitleLabel.Text = ""
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TimeLabel
        '
        Me.TimeLabel.Location = New System.Drawing.Point(6, 40)
        Me.TimeLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.TimeLabel.Name = "TimeLabel"
        Me.TimeLabel.Size = New System.Drawing.Size(146, 17)
        Me.TimeLabel.TabIndex = 2
        Me.TimeLabel.Text = ""
        Me.TimeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TransportGroup
        '
        Me.SetAnchor(Me.TransportGroup, System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.AddControl(Me.GetControls(Me.TransportGroup), Me.AutoCueButton2)
        Me.AddControl(Me.GetControls(Me.TransportGroup), Me.EndCueButton)
        Me.AddControl(Me.GetControls(Me.TransportGroup), Me.NextCueButton)
        Me.AddControl(Me.GetControls(Me.TransportGroup), Me.OutroCueButton)
        Me.AddControl(Me.GetControls(Me.TransportGroup), Me.HookOutCueButton)
        Me.AddControl(Me.GetControls(Me.TransportGroup), Me.HookInCueButton)
        Me.AddControl(Me.GetControls(Me.TransportGroup), Me.LoopOutCueButton)
        Me.AddControl(Me.GetControls(Me.TransportGroup), Me.LoopInCueButton)
        Me.AddControl(Me.GetControls(Me.TransportGroup), Me.IntroCueButton)
        Me.AddControl(Me.GetControls(Me.TransportGroup), Me.StartCueButton)
        Me.AddControl(Me.GetControls(Me.TransportGroup), Me.EndLabel2)
        Me.AddControl(Me.GetControls(Me.TransportGroup), Me.NextLabel2)
        Me.AddControl(Me.GetControls(Me.TransportGroup), Me.OutroLabel2)
        Me.AddControl(Me.GetControls(Me.TransportGroup), Me.HookOutLabel2)
        Me.AddControl(Me.GetControls(Me.TransportGroup), Me.HookInLabel2)
        Me.AddControl(Me.GetControls(Me.TransportGroup), Me.LoopOutLabel2)
        Me.AddControl(Me.GetControls(Me.TransportGroup), Me.LoopInLabel2)
        Me.AddControl(Me.GetControls(Me.TransportGroup), Me.IntroLabel2)
        Me.AddControl(Me.GetControls(Me.TransportGroup), Me.StartLabel2)
        Me.AddControl(Me.GetControls(Me.TransportGroup), Me.DeleteMarkerButton2)
        Me.AddControl(Me.GetControls(Me.TransportGroup), Me.AddMarkerButton2)
        Me.AddControl(Me.GetControls(Me.TransportGroup), Me.PlayButton2)
        Me.AddControl(Me.GetControls(Me.TransportGroup), Me.LoopButton2)
        Me.AddControl(Me.GetControls(Me.TransportGroup), Me.StopButton2)
        Me.AddControl(Me.GetControls(Me.TransportGroup), Me.FfdButton)
        Me.AddControl(Me.GetControls(Me.TransportGroup), Me.BackButton2)
        Me.SetFont(Me.TransportGroup, Me.CreateFont("Microsoft Sans Serif", 8.25!))
        Me.TransportGroup.Location = New System.Drawing.Point(4, 364)
        Me.TransportGroup.Margin = New System.Windows.Forms.Padding(1)
        Me.TransportGroup.Name = "TransportGroup"
        Me.TransportGroup.Size = New System.Drawing.Size(1010, 142)
        Me.TransportGroup.TabIndex = 40
        Me.TransportGroup.TabStop = False
        Me.TransportGroup.Text = "Timing Box Options"
        '
        'LoopButton2
        '
        Me.LoopButton2.Image = ImageResources.hoh
        Me.LoopButton2.Location = New System.Drawing.Point(699, 79)
        Me.LoopButton2.Margin = New System.Windows.Forms.Padding(1)
        Me.LoopButton2.Name = "LoopButton2"
        Me.LoopButton2.Size = New System.Drawing.Size(150, 50)
        Me.LoopButton2.TabIndex = 9
        Me.HintTips.SetToolTip(Me.LoopButton2, "")
        Me.LoopButton2.UseVisualStyleBackColor = True
        '
        'StopButton2
        '
        Me.StopButton2.Image = ImageResources.hmu
        Me.StopButton2.Location = New System.Drawing.Point(547, 79)
        Me.StopButton2.Margin = New System.Windows.Forms.Padding(1)
        Me.StopButton2.Name = "StopButton2"
        Me.StopButton2.Size = New System.Drawing.Size(150, 50)
        Me.StopButton2.TabIndex = 8
        Me.HintTips.SetToolTip(Me.StopButton2, "")
        Me.StopButton2.UseVisualStyleBackColor = True
        '
        'FfdButton
        '
        Me.FfdButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FfdButton.Image = ImageResources.hng
        Me.FfdButton.Location = New System.Drawing.Point(395, 79)
        Me.FfdButton.Margin = New System.Windows.Forms.Padding(1)
        Me.FfdButton.Name = "FfdButton"
        Me.FfdButton.Size = New System.Drawing.Size(150, 50)
        Me.FfdButton.TabIndex = 4
        Me.HintTips.SetToolTip(Me.FfdButton, "")
        Me.FfdButton.UseVisualStyleBackColor = True
        '
        'BackButton2
        '
        Me.BackButton2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BackButton2.Image = ImageResources.hmp
        Me.BackButton2.Location = New System.Drawing.Point(243, 79)
        Me.BackButton2.Margin = New System.Windows.Forms.Padding(1)
        Me.BackButton2.Name = "BackButton2"
        Me.BackButton2.Size = New System.Drawing.Size(150, 50)
        Me.BackButton2.TabIndex = 3
        Me.HintTips.SetToolTip(Me.BackButton2, "")
        Me.BackButton2.UseVisualStyleBackColor = True
        '
        'PlayButton2
        '
        Me.PlayButton2.Image = ImageResources.hno
        Me.PlayButton2.Location = New System.Drawing.Point(851, 79)
        Me.PlayButton2.Margin = New System.Windows.Forms.Padding(1)
        Me.PlayButton2.Name = "PlayButton2"
        Me.PlayButton2.Size = New System.Drawing.Size(150, 50)
        Me.PlayButton2.TabIndex = 2
        Me.HintTips.SetToolTip(Me.PlayButton2, "")
        Me.PlayButton2.UseVisualStyleBackColor = True
        '
        'DeleteMarkerButton2
        '
        Me.DeleteMarkerButton2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.DeleteMarkerButton2.Image = ImageResources.hms
        Me.DeleteMarkerButton2.Location = New System.Drawing.Point(126, 79)
        Me.DeleteMarkerButton2.Margin = New System.Windows.Forms.Padding(1)
        Me.DeleteMarkerButton2.Name = "DeleteMarkerButton2"
        Me.DeleteMarkerButton2.Size = New System.Drawing.Size(115, 50)
        Me.DeleteMarkerButton2.TabIndex = 543
        Me.HintTips.SetToolTip(Me.DeleteMarkerButton2, "")
        Me.DeleteMarkerButton2.UseVisualStyleBackColor = True
        '
        'AddMarkerButton2
        '
        Me.AddMarkerButton2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.AddMarkerButton2.Image = ImageResources.hmz
        Me.AddMarkerButton2.Location = New System.Drawing.Point(9, 79)
        Me.AddMarkerButton2.Margin = New System.Windows.Forms.Padding(1)
        Me.AddMarkerButton2.Name = "AddMarkerButton2"
        Me.AddMarkerButton2.Size = New System.Drawing.Size(115, 50)
        Me.AddMarkerButton2.TabIndex = 542
        Me.HintTips.SetToolTip(Me.AddMarkerButton2, "")
        Me.AddMarkerButton2.UseVisualStyleBackColor = True
        '
        'StartLabel2
        '
        Me.StartLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabel2.Location = New System.Drawing.Point(10, 23)
        Me.StartLabel2.Name = "StartLabel2"
        Me.StartLabel2.Size = New System.Drawing.Size(90, 20)
        Me.StartLabel2.TabIndex = 544
        Me.StartLabel2.Text = "Length:"
        Me.StartLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'IntroLabel2
        '
        Me.IntroLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IntroLabel2.Location = New System.Drawing.Point(102, 23)
        Me.IntroLabel2.Name = "IntroLabel2"
        Me.IntroLabel2.Size = New System.Drawing.Size(90, 20)
        Me.IntroLabel2.TabIndex = 545
        Me.IntroLabel2.Text = "00:00:00"
        Me.IntroLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LoopInLabel2
        '
        Me.LoopInLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoopInLabel2.Location = New System.Drawing.Point(194, 23)
        Me.LoopInLabel2.Name = "LoopInLabel2"
        Me.LoopInLabel2.Size = New System.Drawing.Size(90, 20)
        Me.LoopInLabel2.TabIndex = 546
        Me.LoopInLabel2.Text = "Start Time:"
        Me.LoopInLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LoopOutLabel2
        '
        Me.LoopOutLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoopOutLabel2.Location = New System.Drawing.Point(286, 23)
        Me.LoopOutLabel2.Name = "LoopOutLabel2"
        Me.LoopOutLabel2.Size = New System.Drawing.Size(90, 20)
        Me.LoopOutLabel2.TabIndex = 547
        Me.LoopOutLabel2.Text = "Start Time:"
        Me.LoopOutLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'HookInLabel2
        '
        Me.HookInLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HookInLabel2.Location = New System.Drawing.Point(378, 23)
        Me.HookInLabel2.Name = "HookInLabel2"
        Me.HookInLabel2.Size = New System.Drawing.Size(90, 20)
        Me.HookInLabel2.TabIndex = 548
        Me.HookInLabel2.Text = "00:00:00"
        Me.HookInLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'HookOutLabel2
        '
        Me.HookOutLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HookOutLabel2.Location = New System.Drawing.Point(470, 23)
        Me.HookOutLabel2.Name = "HookOutLabel2"
        Me.HookOutLabel2.Size = New System.Drawing.Size(90, 20)
        Me.HookOutLabel2.TabIndex = 549
        Me.HookOutLabel2.Text = "Start Time:"
        Me.HookOutLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OutroLabel2
        '
        Me.OutroLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutroLabel2.Location = New System.Drawing.Point(562, 23)
        Me.OutroLabel2.Name = "OutroLabel2"
        Me.OutroLabel2.Size = New System.Drawing.Size(90, 20)
        Me.OutroLabel2.TabIndex = 550
        Me.OutroLabel2.Text = "Start Time:"
        Me.OutroLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NextLabel2
        '
        Me.NextLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NextLabel2.Location = New System.Drawing.Point(654, 23)
        Me.NextLabel2.Name = "NextLabel2"
        Me.NextLabel2.Size = New System.Drawing.Size(90, 20)
        Me.NextLabel2.TabIndex = 551
        Me.NextLabel2.Text = "Event Total"
        Me.NextLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EndLabel2
        '
        Me.EndLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EndLabel2.Location = New System.Drawing.Point(746, 23)
        Me.EndLabel2.Name = "EndLabel2"
        Me.EndLabel2.Size = New System.Drawing.Size(90, 20)
        Me.EndLabel2.TabIndex = 552
        Me.EndLabel2.Text = "Event Total"
        Me.EndLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'AutoCueButton2
        '
        Me.AutoCueButton2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.AutoCueButton2.BorderHover = True
        Me.AutoCueButton2.BorderHoverColor = System.Drawing.Color.Black
        Me.AutoCueButton2.BorderNormal = True
        Me.AutoCueButton2.BorderNormalColor = System.Drawing.Color.Black
        Me.AutoCueButton2.BorderSelectedColor = System.Drawing.Color.Black
        Me.AutoCueButton2.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.PushButton
        Me.AutoCueButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AutoCueButton2.DialogResult = System.Windows.Forms.DialogResult.None
        Me.AutoCueButton2.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.AutoCueButton2.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AutoCueButton2.Location = New System.Drawing.Point(838, 52)
        Me.AutoCueButton2.Margin = New System.Windows.Forms.Padding(1)
        Me.AutoCueButton2.Name = "AutoCueButton2"
        Me.AutoCueButton2.OptionGroup = 254
        Me.AutoCueButton2.Size = New System.Drawing.Size(162, 20)
        Me.AutoCueButton2.TabIndex = 541
        Me.AutoCueButton2.Text = "Spring Swap"
        '
        'EndCueButton
        '
        Me.EndCueButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.EndCueButton.BorderHover = True
        Me.EndCueButton.BorderHoverColor = System.Drawing.Color.Black
        Me.EndCueButton.BorderNormal = True
        Me.EndCueButton.BorderNormalColor = System.Drawing.Color.Black
        Me.EndCueButton.BorderSelectedColor = System.Drawing.Color.Black
        Me.EndCueButton.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.ToggleButton
        Me.EndCueButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.EndCueButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.EndCueButton.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.EndCueButton.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.EndCueButton.Location = New System.Drawing.Point(746, 52)
        Me.EndCueButton.Margin = New System.Windows.Forms.Padding(1)
        Me.EndCueButton.Name = "EndCueButton"
        Me.EndCueButton.OptionGroup = 257
        Me.EndCueButton.Size = New System.Drawing.Size(90, 20)
        Me.EndCueButton.TabIndex = 540
        Me.EndCueButton.Text = "Length"
        '
        'NextCueButton
        '
        Me.NextCueButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.NextCueButton.BorderHover = True
        Me.NextCueButton.BorderHoverColor = System.Drawing.Color.Black
        Me.NextCueButton.BorderNormal = True
        Me.NextCueButton.BorderNormalColor = System.Drawing.Color.Black
        Me.NextCueButton.BorderSelectedColor = System.Drawing.Color.Black
        Me.NextCueButton.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.ToggleButton
        Me.NextCueButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NextCueButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.NextCueButton.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.NextCueButton.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.NextCueButton.Location = New System.Drawing.Point(654, 52)
        Me.NextCueButton.Margin = New System.Windows.Forms.Padding(1)
        Me.NextCueButton.Name = "NextCueButton"
        Me.NextCueButton.OptionGroup = 257
        Me.NextCueButton.Size = New System.Drawing.Size(90, 20)
        Me.NextCueButton.TabIndex = 539
        Me.NextCueButton.Text = "Accents"
        '
        'OutroCueButton
        '
        Me.OutroCueButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.OutroCueButton.BorderHover = True
        Me.OutroCueButton.BorderHoverColor = System.Drawing.Color.Black
        Me.OutroCueButton.BorderNormal = True
        Me.OutroCueButton.BorderNormalColor = System.Drawing.Color.Black
        Me.OutroCueButton.BorderSelectedColor = System.Drawing.Color.Black
        Me.OutroCueButton.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.ToggleButton
        Me.OutroCueButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OutroCueButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.OutroCueButton.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.OutroCueButton.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.OutroCueButton.Location = New System.Drawing.Point(562, 52)
        Me.OutroCueButton.Margin = New System.Windows.Forms.Padding(1)
        Me.OutroCueButton.Name = "OutroCueButton"
        Me.OutroCueButton.OptionGroup = 257
        Me.OutroCueButton.Size = New System.Drawing.Size(90, 20)
        Me.OutroCueButton.TabIndex = 538
        Me.OutroCueButton.Text = "Gamts"
        '
        'HookOutCueButton
        '
        Me.HookOutCueButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.HookOutCueButton.BorderHover = True
        Me.HookOutCueButton.BorderHoverColor = System.Drawing.Color.Black
        Me.HookOutCueButton.BorderNormal = True
        Me.HookOutCueButton.BorderNormalColor = System.Drawing.Color.Black
        Me.HookOutCueButton.BorderSelectedColor = System.Drawing.Color.Black
        Me.HookOutCueButton.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.ToggleButton
        Me.HookOutCueButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HookOutCueButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.HookOutCueButton.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.HookOutCueButton.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.HookOutCueButton.Location = New System.Drawing.Point(470, 52)
        Me.HookOutCueButton.Margin = New System.Windows.Forms.Padding(1)
        Me.HookOutCueButton.Name = "HookOutCueButton"
        Me.HookOutCueButton.OptionGroup = 257
        Me.HookOutCueButton.Size = New System.Drawing.Size(90, 20)
        Me.HookOutCueButton.TabIndex = 537
        Me.HookOutCueButton.Text = "Force Bed"
        '
        'HookInCueButton
        '
        Me.HookInCueButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.HookInCueButton.BorderHover = True
        Me.HookInCueButton.BorderHoverColor = System.Drawing.Color.Black
        Me.HookInCueButton.BorderNormal = True
        Me.HookInCueButton.BorderNormalColor = System.Drawing.Color.Black
        Me.HookInCueButton.BorderSelectedColor = System.Drawing.Color.Black
        Me.HookInCueButton.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.ToggleButton
        Me.HookInCueButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HookInCueButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.HookInCueButton.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.HookInCueButton.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.HookInCueButton.Location = New System.Drawing.Point(378, 52)
        Me.HookInCueButton.Margin = New System.Windows.Forms.Padding(1)
        Me.HookInCueButton.Name = "HookInCueButton"
        Me.HookInCueButton.OptionGroup = 257
        Me.HookInCueButton.Size = New System.Drawing.Size(90, 20)
        Me.HookInCueButton.TabIndex = 536
        Me.HookInCueButton.Text = "Break"
        '
        'LoopOutCueButton
        '
        Me.LoopOutCueButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.LoopOutCueButton.BorderHover = True
        Me.LoopOutCueButton.BorderHoverColor = System.Drawing.Color.Black
        Me.LoopOutCueButton.BorderNormal = True
        Me.LoopOutCueButton.BorderNormalColor = System.Drawing.Color.Black
        Me.LoopOutCueButton.BorderSelectedColor = System.Drawing.Color.Black
        Me.LoopOutCueButton.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.ToggleButton
        Me.LoopOutCueButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LoopOutCueButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.LoopOutCueButton.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.LoopOutCueButton.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.LoopOutCueButton.Location = New System.Drawing.Point(286, 52)
        Me.LoopOutCueButton.Margin = New System.Windows.Forms.Padding(1)
        Me.LoopOutCueButton.Name = "LoopOutCueButton"
        Me.LoopOutCueButton.OptionGroup = 257
        Me.LoopOutCueButton.Size = New System.Drawing.Size(90, 20)
        Me.LoopOutCueButton.TabIndex = 535
        Me.LoopOutCueButton.Text = "Massage"
        '
        'LoopInCueButton
        '
        Me.LoopInCueButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.LoopInCueButton.BorderHover = True
        Me.LoopInCueButton.BorderHoverColor = System.Drawing.Color.Black
        Me.LoopInCueButton.BorderNormal = True
        Me.LoopInCueButton.BorderNormalColor = System.Drawing.Color.Black
        Me.LoopInCueButton.BorderSelectedColor = System.Drawing.Color.Black
        Me.LoopInCueButton.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.ToggleButton
        Me.LoopInCueButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LoopInCueButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.LoopInCueButton.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.LoopInCueButton.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.LoopInCueButton.Location = New System.Drawing.Point(194, 52)
        Me.LoopInCueButton.Margin = New System.Windows.Forms.Padding(1)
        Me.LoopInCueButton.Name = "LoopInCueButton"
        Me.LoopInCueButton.OptionGroup = 257
        Me.LoopInCueButton.Size = New System.Drawing.Size(90, 20)
        Me.LoopInCueButton.TabIndex = 534
        Me.LoopInCueButton.Text = "Massage"
        '
        'IntroCueButton
        '
        Me.IntroCueButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.IntroCueButton.BorderHover = True
        Me.IntroCueButton.BorderHoverColor = System.Drawing.Color.Black
        Me.IntroCueButton.BorderNormal = True
        Me.IntroCueButton.BorderNormalColor = System.Drawing.Color.Black
        Me.IntroCueButton.BorderSelectedColor = System.Drawing.Color.Black
        Me.IntroCueButton.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.ToggleButton
        Me.IntroCueButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.IntroCueButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.IntroCueButton.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.IntroCueButton.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.IntroCueButton.Location = New System.Drawing.Point(102, 52)
        Me.IntroCueButton.Margin = New System.Windows.Forms.Padding(1)
        Me.IntroCueButton.Name = "IntroCueButton"
        Me.IntroCueButton.OptionGroup = 257
        Me.IntroCueButton.Size = New System.Drawing.Size(90, 20)
        Me.IntroCueButton.TabIndex = 533
        Me.IntroCueButton.Text = "Time"
        '
        'StartCueButton
        '
        Me.StartCueButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.StartCueButton.BorderHover = True
        Me.StartCueButton.BorderHoverColor = System.Drawing.Color.Black
        Me.StartCueButton.BorderNormal = True
        Me.StartCueButton.BorderNormalColor = System.Drawing.Color.Black
        Me.StartCueButton.BorderSelectedColor = System.Drawing.Color.Black
        Me.StartCueButton.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.ToggleButton
        Me.StartCueButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StartCueButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.StartCueButton.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.StartCueButton.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.StartCueButton.Location = New System.Drawing.Point(10, 52)
        Me.StartCueButton.Margin = New System.Windows.Forms.Padding(1)
        Me.StartCueButton.Name = "StartCueButton"
        Me.StartCueButton.OptionGroup = 257
        Me.StartCueButton.Selected = True
        Me.StartCueButton.Size = New System.Drawing.Size(90, 20)
        Me.StartCueButton.TabIndex = 532
        Me.StartCueButton.Text = "Length"
        '
        'AnalysisWorker2
        '
        Me.AnalysisWorker2.WorkerReportsProgress = True
        Me.AnalysisWorker2.WorkerSupportsCancellation = True
        '
        'SaveWaveformCheckBox
        '
        Me.SaveWaveformCheckBox.Location = New System.Drawing.Point(328, 635)
        Me.SaveWaveformCheckBox.Name = "SaveWaveformCheckBox"
        Me.SaveWaveformCheckBox.Size = New System.Drawing.Size(298, 20)
        Me.SaveWaveformCheckBox.TabIndex = 232
        Me.SaveWaveformCheckBox.Text = ""
        Me.SaveWaveformCheckBox.UseVisualStyleBackColor = True
        '
        'MiscGroup2
        '
        Me.MiscGroup2.Controls.Add(Me.AnalyzingLabel)
        Me.MiscGroup2.Controls.Add(Me.FileLoudnessInput)
        Me.MiscGroup2.Controls.Add(Me.LoudnessNoteLabel2)
        Me.MiscGroup2.Controls.Add(Me.LoudnessLabel2)
        Me.MiscGroup2.Controls.Add(Me.DetectedLoudnessLabel2)
        Me.MiscGroup2.Controls.Add(Me.LoudnessInput)
        Me.MiscGroup2.Location = New System.Drawing.Point(4, 581)
        Me.MiscGroup2.Name = "MiscGroup2"
        Me.MiscGroup2.Size = New System.Drawing.Size(314, 78)
        Me.MiscGroup2.TabIndex = 231
        Me.MiscGroup2.TabStop = False
        Me.MiscGroup2.Text = "Failure Options"
        '
        'AnalyzingLabel
        '
        Me.AnalyzingLabel.Location = New System.Drawing.Point(222, 14)
        Me.AnalyzingLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.AnalyzingLabel.Name = "AnalyzingLabel"
        Me.AnalyzingLabel.Size = New System.Drawing.Size(89, 19)
        Me.AnalyzingLabel.TabIndex = 7
        Me.AnalyzingLabel.Text = ""
        Me.AnalyzingLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LoudnessNoteLabel2
        '
        Me.LoudnessNoteLabel2.Location = New System.Drawing.Point(222, 40)
        Me.LoudnessNoteLabel2.Margin = New System.Windows.Forms.Padding(0)
        Me.LoudnessNoteLabel2.Name = "LoudnessNoteLabel2"
        Me.LoudnessNoteLabel2.Size = New System.Drawing.Size(89, 19)
        Me.LoudnessNoteLabel2.TabIndex = 4
        Me.LoudnessNoteLabel2.Text = "Retries:"
        Me.LoudnessNoteLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LoudnessLabel2
        '
        Me.LoudnessLabel2.Location = New System.Drawing.Point(6, 41)
        Me.LoudnessLabel2.Margin = New System.Windows.Forms.Padding(0)
        Me.LoudnessLabel2.Name = "LoudnessLabel2"
        Me.LoudnessLabel2.Size = New System.Drawing.Size(146, 17)
        Me.LoudnessLabel2.TabIndex = 0
        Me.LoudnessLabel2.Text = ""
        Me.LoudnessLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DetectedLoudnessLabel2
        '
        Me.DetectedLoudnessLabel2.Location = New System.Drawing.Point(6, 15)
        Me.DetectedLoudnessLabel2.Margin = New System.Windows.Forms.Padding(0)
        Me.DetectedLoudnessLabel2.Name = "DetectedLoudnessLabel2"
        Me.DetectedLoudnessLabel2.Size = New System.Drawing.Size(146, 17)
        Me.DetectedLoudnessLabel2.TabIndex = 5
        Me.DetectedLoudnessLabel2.Text = "Increase Delay By:"
        Me.DetectedLoudnessLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LoudnessInput
        '
        Me.LoudnessInput.DecimalPlaces = 2
        Me.LoudnessInput.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.LoudnessInput.Location = New System.Drawing.Point(155, 41)
        Me.LoudnessInput.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.LoudnessInput.Name = "LoudnessInput"
        Me.LoudnessInput.Size = New System.Drawing.Size(64, 20)
        Me.LoudnessInput.TabIndex = 1
        Me.HintTips.SetToolTip(Me.LoudnessInput, "")
        Me.LoudnessInput.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'FileLoudnessInput
        '
        Me.FileLoudnessInput.DecimalPlaces = 2
        Me.FileLoudnessInput.Enabled = False
        Me.FileLoudnessInput.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.FileLoudnessInput.Location = New System.Drawing.Point(155, 15)
        Me.FileLoudnessInput.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.FileLoudnessInput.Minimum = New Decimal(New Integer() {200, 0, 0, -2147483648})
        Me.FileLoudnessInput.Name = "FileLoudnessInput"
        Me.FileLoudnessInput.Size = New System.Drawing.Size(64, 20)
        Me.FileLoudnessInput.TabIndex = 6
        Me.HintTips.SetToolTip(Me.FileLoudnessInput, "")
        '
        'MainForm
        '
        Me.AcceptButton = Me.SaveButton2
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CancelDialogButton
        Me.ClientSize = New System.Drawing.Size(1018, 664)
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me.CueLabel)
        Me.Controls.Add(Me.TopLabel2)
        Me.Controls.Add(Me.SaveButton2)
        Me.Controls.Add(Me.CancelDialogButton)
        Me.Controls.Add(Me.SaveWaveformCheckBox)
        Me.Controls.Add(Me.MiscGroup2)
        Me.Controls.Add(Me.TransportGroup)
        Me.Controls.Add(Me.SetupGroup)
        Me.Controls.Add(Me.OutputGroup)
        Me.Controls.Add(Me.TrackBar)
        Me.Controls.Add(Me.ContentPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = ImageResources.hpn
        Me.MaximizeBox = False
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gameshow Options"
        Me.TopMost = True
        Me.MarkersMenu.ResumeLayout(False)
        Me.TopLabel2.ResumeLayout(False)
        Me.ContentPanel.ResumeLayout(False)
        CType(Me.WaveFormBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TransportGroup.ResumeLayout(False)
        CType(Me.FadeInNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FadeOutNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OutputGroup.ResumeLayout(False)
        Me.SetupGroup.ResumeLayout(False)
        CType(Me.FadeSpeed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DbOutNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DbInNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LoudnessInput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MiscGroup2.ResumeLayout(False)
        CType(Me.FileLoudnessInput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
