Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me._cueGroup = New System.Windows.Forms.GroupBox()
        Me.EndLabel2 = New System.Windows.Forms.Label()
        Me.NextLabel2 = New System.Windows.Forms.Label()
        Me.OutroLabel2 = New System.Windows.Forms.Label()
        Me.HookOutLabel2 = New System.Windows.Forms.Label()
        Me.HookInLabel2 = New System.Windows.Forms.Label()
        Me.LoopOutLabel2 = New System.Windows.Forms.Label()
        Me.LoopInLabel2 = New System.Windows.Forms.Label()
        Me.IntroLabel2 = New System.Windows.Forms.Label()
        Me.StartLabel2 = New System.Windows.Forms.Label()
        Me.DeleteMarkerButton2 = New System.Windows.Forms.Button()
        Me.AddMarkerButton2 = New System.Windows.Forms.Button()
        Me.LoopButton = New System.Windows.Forms.Button()
        Me.StopButton = New System.Windows.Forms.Button()
        Me.FastForwardButton = New System.Windows.Forms.Button()
        Me.BackButton = New System.Windows.Forms.Button()
        Me.PlayButton = New System.Windows.Forms.Button()
        Me.FadeIn = New System.Windows.Forms.NumericUpDown()
        Me._titleLabel = New System.Windows.Forms.Label()
        Me.FadeOut = New System.Windows.Forms.NumericUpDown()
        Me._statusLabel = New System.Windows.Forms.Label()
        Me.SubtitleLabel = New System.Windows.Forms.Label()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.WaveFormBox = New System.Windows.Forms.PictureBox()
        Me.MarkersMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.AddMarkerMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StartMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.IntroMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoopInMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoopOutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HookInMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HookOutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OutroMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NextMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EndMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveMarkerMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.ThresholdNextBox = New System.Windows.Forms.NumericUpDown()
        Me._volumeLabel = New System.Windows.Forms.Label()
        Me.DefaultSetButton = New System.Windows.Forms.Button()
        Me._gainLabel = New System.Windows.Forms.Label()
        Me._balanceLabel = New System.Windows.Forms.Label()
        Me.CustomSetButton = New System.Windows.Forms.Button()
        Me.DefaultButton = New System.Windows.Forms.Button()
        Me._outputDbLabel = New System.Windows.Forms.Label()
        Me._inputDbLabel = New System.Windows.Forms.Label()
        Me.OutputDb = New System.Windows.Forms.NumericUpDown()
        Me.InputDb = New System.Windows.Forms.NumericUpDown()
        Me._rateLabel = New System.Windows.Forms.Label()
        Me.SaveWaformCheckBox = New System.Windows.Forms.CheckBox()
        Me.Tooltip2 = New System.Windows.Forms.ToolTip(Me._components)
        Me.LoudnessNumeric2 = New System.Windows.Forms.NumericUpDown()
        Me.FileLoudnessNumeric2 = New System.Windows.Forms.NumericUpDown()
        Me.MiscGroup2 = New System.Windows.Forms.GroupBox()
        Me.AnalysisWorker2 = New System.ComponentModel.BackgroundWorker()
        Me.AnalyzingLabel2 = New System.Windows.Forms.Label()
        Me.LoudnessNoteLabel2 = New System.Windows.Forms.Label()
        Me.LoudnessLabel = New System.Windows.Forms.Label()
        Me.DetectedLoudnessLabel = New System.Windows.Forms.Label()
        Me.TopLabel = New garraVan.Evritec.Forms.Controls.GradientLabel()
        Me.PlayGradientButton = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.StopGradientButton = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.AutoCueButton2 = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.CueEndButton = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.CueNextButton = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.CueOutroButton = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.CueHoutButton = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.CueHinButton = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.CueLoutButton = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.CueLinButton = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.CueIntroButton = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.CueStartButton = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me._waveformPanel = New System.Windows.Forms.Panel()
        Me.PositionTrackBar = New System.Windows.Forms.TrackBar()
        Me._markerGroup = New System.Windows.Forms.GroupBox()
        Me._fadeGroup = New System.Windows.Forms.GroupBox()
        Me.AddNewMarkerButton2 = New System.Windows.Forms.Button()
        Me._cueGroup.SuspendLayout()
        CType(Me.FadeIn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FadeOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ThresholdNextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OutputDb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InputDb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LoudnessNumeric2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FileLoudnessNumeric2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MiscGroup2.SuspendLayout()
        Me.TopLabel.SuspendLayout()
        CType(Me.WaveFormBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MarkersMenu.SuspendLayout()
        Me._waveformPanel.SuspendLayout()
        CType(Me.PositionTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._markerGroup.SuspendLayout()
        Me._fadeGroup.SuspendLayout()
        Me.SuspendLayout()
        Me._cueGroup.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me._cueGroup.Controls.Add(Me.EndLabel2)
        Me._cueGroup.Controls.Add(Me.NextLabel2)
        Me._cueGroup.Controls.Add(Me.OutroLabel2)
        Me._cueGroup.Controls.Add(Me.HookOutLabel2)
        Me._cueGroup.Controls.Add(Me.HookInLabel2)
        Me._cueGroup.Controls.Add(Me.LoopOutLabel2)
        Me._cueGroup.Controls.Add(Me.LoopInLabel2)
        Me._cueGroup.Controls.Add(Me.IntroLabel2)
        Me._cueGroup.Controls.Add(Me.StartLabel2)
        Me._cueGroup.Controls.Add(Me.CueEndButton)
        Me._cueGroup.Controls.Add(Me.CueNextButton)
        Me._cueGroup.Controls.Add(Me.CueOutroButton)
        Me._cueGroup.Controls.Add(Me.CueHoutButton)
        Me._cueGroup.Controls.Add(Me.CueHinButton)
        Me._cueGroup.Controls.Add(Me.CueLoutButton)
        Me._cueGroup.Controls.Add(Me.CueLinButton)
        Me._cueGroup.Controls.Add(Me.CueIntroButton)
        Me._cueGroup.Controls.Add(Me.CueStartButton)
        Me._cueGroup.Controls.Add(Me.LoopButton)
        Me._cueGroup.Controls.Add(Me.StopButton)
        Me._cueGroup.Controls.Add(Me.FastForwardButton)
        Me._cueGroup.Controls.Add(Me.BackButton)
        Me._cueGroup.Controls.Add(Me.PlayButton)
        Me._cueGroup.Controls.Add(Me.DeleteMarkerButton2)
        Me._cueGroup.Controls.Add(Me.AddMarkerButton2)
        Me._cueGroup.Controls.Add(Me.AutoCueButton2)
        Me._cueGroup.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me._cueGroup.Location = New System.Drawing.Point(4, 364)
        Me._cueGroup.Margin = New System.Windows.Forms.Padding(1)
        Me._cueGroup.Name = ""
        Me._cueGroup.Size = New System.Drawing.Size(1010, 142)
        Me._cueGroup.TabIndex = 40
        Me._cueGroup.TabStop = False
        Me._cueGroup.Text = ""
        Me.EndLabel2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EndLabel2.Location = New System.Drawing.Point(746, 23)
        Me.EndLabel2.Name = "txtCustom1Date"
        Me.EndLabel2.Size = New System.Drawing.Size(90, 20)
        Me.EndLabel2.TabIndex = 552
        Me.EndLabel2.Text = "Click Me.Select()"
        Me.EndLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.NextLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NextLabel2.Location = New System.Drawing.Point(654, 23)
        Me.NextLabel2.Name = "txtEndSweepTime"
        Me.NextLabel2.Size = New System.Drawing.Size(90, 20)
        Me.NextLabel2.TabIndex = 551
        Me.NextLabel2.Text = "Click Me.Select()"
        Me.NextLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.OutroLabel2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutroLabel2.Location = New System.Drawing.Point(562, 23)
        Me.OutroLabel2.Name = "txtHourlySweepTime"
        Me.OutroLabel2.Size = New System.Drawing.Size(90, 20)
        Me.OutroLabel2.TabIndex = 550
        Me.OutroLabel2.Text = "Click Me.Select()"
        Me.OutroLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.HookOutLabel2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HookOutLabel2.Location = New System.Drawing.Point(470, 23)
        Me.HookOutLabel2.Name = "txtHourlySweepDuration"
        Me.HookOutLabel2.Size = New System.Drawing.Size(90, 20)
        Me.HookOutLabel2.TabIndex = 549
        Me.HookOutLabel2.Text = "Click Me.Select()"
        Me.HookOutLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.HookInLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HookInLabel2.Location = New System.Drawing.Point(378, 23)
        Me.HookInLabel2.Name = ""
        Me.HookInLabel2.Size = New System.Drawing.Size(90, 20)
        Me.HookInLabel2.TabIndex = 548
        Me.HookInLabel2.Text = ""
        Me.HookInLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LoopOutLabel2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoopOutLabel2.Location = New System.Drawing.Point(286, 23)
        Me.LoopOutLabel2.Name = ""
        Me.LoopOutLabel2.Size = New System.Drawing.Size(90, 20)
        Me.LoopOutLabel2.TabIndex = 547
        Me.LoopOutLabel2.Text = ""
        Me.LoopOutLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LoopInLabel2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoopInLabel2.Location = New System.Drawing.Point(194, 23)
        Me.LoopInLabel2.Name = "txtCategoryFilter"
        Me.LoopInLabel2.Size = New System.Drawing.Size(90, 20)
        Me.LoopInLabel2.TabIndex = 546
        Me.LoopInLabel2.Text = "Click Me.Select()"
        Me.LoopInLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.IntroLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IntroLabel2.Location = New System.Drawing.Point(102, 23)
        Me.IntroLabel2.Name = "txtTopOfHourTime"
        Me.IntroLabel2.Size = New System.Drawing.Size(90, 20)
        Me.IntroLabel2.TabIndex = 545
        Me.IntroLabel2.Text = "Click Me.Select()"
        Me.IntroLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.StartLabel2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabel2.Location = New System.Drawing.Point(10, 23)
        Me.StartLabel2.Name = ""
        Me.StartLabel2.Size = New System.Drawing.Size(90, 20)
        Me.StartLabel2.TabIndex = 544
        Me.StartLabel2.Text = "Click Me.Select()"
        Me.StartLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DeleteMarkerButton2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.DeleteMarkerButton2.Image = ImageResources.Bitmap06
        Me.DeleteMarkerButton2.Location = New System.Drawing.Point(126, 79)
        Me.DeleteMarkerButton2.Margin = New System.Windows.Forms.Padding(1)
        Me.DeleteMarkerButton2.Name = ""
        Me.DeleteMarkerButton2.Size = New System.Drawing.Size(115, 50)
        Me.DeleteMarkerButton2.TabIndex = 543
        Me.Tooltip2.SetToolTip(Me.DeleteMarkerButton2, "")
        Me.DeleteMarkerButton2.UseVisualStyleBackColor = True
        Me.AddMarkerButton2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.AddMarkerButton2.Image = ImageResources.Bitmap13
        Me.AddMarkerButton2.Location = New System.Drawing.Point(9, 79)
        Me.AddMarkerButton2.Margin = New System.Windows.Forms.Padding(1)
        Me.AddMarkerButton2.Name = ""
        Me.AddMarkerButton2.Size = New System.Drawing.Size(115, 50)
        Me.AddMarkerButton2.TabIndex = 542
        Me.Tooltip2.SetToolTip(Me.AddMarkerButton2, "")
        Me.AddMarkerButton2.UseVisualStyleBackColor = True
        Me.LoopButton.Image = ImageResources.Bitmap47
        Me.LoopButton.Location = New System.Drawing.Point(699, 79)
        Me.LoopButton.Margin = New System.Windows.Forms.Padding(1)
        Me.LoopButton.Name = "btnMediaLibrary"
        Me.LoopButton.Size = New System.Drawing.Size(150, 50)
        Me.LoopButton.TabIndex = 9
        Me.Tooltip2.SetToolTip(Me.LoopButton, "")
        Me.LoopButton.UseVisualStyleBackColor = True
        Me.StopButton.Image = ImageResources.Bitmap08
        Me.StopButton.Location = New System.Drawing.Point(547, 79)
        Me.StopButton.Margin = New System.Windows.Forms.Padding(1)
        Me.StopButton.Name = "btnTabsClocks"
        Me.StopButton.Size = New System.Drawing.Size(150, 50)
        Me.StopButton.TabIndex = 8
        Me.Tooltip2.SetToolTip(Me.StopButton, "")
        Me.StopButton.UseVisualStyleBackColor = True
        Me.FastForwardButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FastForwardButton.Image = ImageResources.Bitmap20
        Me.FastForwardButton.Location = New System.Drawing.Point(395, 79)
        Me.FastForwardButton.Margin = New System.Windows.Forms.Padding(1)
        Me.FastForwardButton.Name = ""
        Me.FastForwardButton.Size = New System.Drawing.Size(150, 50)
        Me.FastForwardButton.TabIndex = 4
        Me.Tooltip2.SetToolTip(Me.FastForwardButton, "")
        Me.FastForwardButton.UseVisualStyleBackColor = True
        Me.BackButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BackButton.Image = ImageResources.Bitmap03
        Me.BackButton.Location = New System.Drawing.Point(243, 79)
        Me.BackButton.Margin = New System.Windows.Forms.Padding(1)
        Me.BackButton.Name = ""
        Me.BackButton.Size = New System.Drawing.Size(150, 50)
        Me.BackButton.TabIndex = 3
        Me.Tooltip2.SetToolTip(Me.BackButton, "")
        Me.BackButton.UseVisualStyleBackColor = True
        Me.PlayButton.Image = ImageResources.Bitmap28
        Me.PlayButton.Location = New System.Drawing.Point(851, 79)
        Me.PlayButton.Margin = New System.Windows.Forms.Padding(1)
        Me.PlayButton.Name = ""
        Me.PlayButton.Size = New System.Drawing.Size(150, 50)
        Me.PlayButton.TabIndex = 2
        Me.Tooltip2.SetToolTip(Me.PlayButton, "")
        Me.PlayButton.UseVisualStyleBackColor = True
        Me.FadeIn.DecimalPlaces = 3
        Me.FadeIn.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.FadeIn.Location = New System.Drawing.Point(155, 14)
        Me.FadeIn.Maximum = New Decimal(New Integer() {60000, 0, 0, 0})
        Me.FadeIn.Name = ""
        Me.FadeIn.Size = New System.Drawing.Size(64, 20)
        Me.FadeIn.TabIndex = 1
        Me.Tooltip2.SetToolTip(Me.FadeIn, "")
        Me._titleLabel.Location = New System.Drawing.Point(6, 14)
        Me._titleLabel.Margin = New System.Windows.Forms.Padding(0)
        Me._titleLabel.Name = ""
        Me._titleLabel.Size = New System.Drawing.Size(146, 17)
        Me._titleLabel.TabIndex = 0
        Me._titleLabel.Text = ""
        Me._titleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FadeOut.DecimalPlaces = 3
        Me.FadeOut.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.FadeOut.Location = New System.Drawing.Point(155, 40)
        Me.FadeOut.Maximum = New Decimal(New Integer() {60000, 0, 0, 0})
        Me.FadeOut.Name = ""
        Me.FadeOut.Size = New System.Drawing.Size(64, 20)
        Me.FadeOut.TabIndex = 3
        Me.Tooltip2.SetToolTip(Me.FadeOut, "Define the search text box position within the application window.")
        Me._statusLabel.Location = New System.Drawing.Point(6, 40)
        Me._statusLabel.Margin = New System.Windows.Forms.Padding(0)
        Me._statusLabel.Name = ""
        Me._statusLabel.Size = New System.Drawing.Size(146, 17)
        Me._statusLabel.TabIndex = 2
        Me._statusLabel.Text = ""
        Me._statusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SubtitleLabel.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.SubtitleLabel.BackColor = System.Drawing.Color.DimGray
        Me.SubtitleLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SubtitleLabel.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.SubtitleLabel.ForeColor = System.Drawing.Color.Silver
        Me.SubtitleLabel.Location = New System.Drawing.Point(912, 5)
        Me.SubtitleLabel.Name = ""
        Me.SubtitleLabel.Size = New System.Drawing.Size(103, 23)
        Me.SubtitleLabel.TabIndex = 48
        Me.SubtitleLabel.Text = ""
        Me.SubtitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.SaveButton.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.SaveButton.BackColor = System.Drawing.SystemColors.Control
        Me.SaveButton.Location = New System.Drawing.Point(800, 629)
        Me.SaveButton.Name = ""
        Me.SaveButton.Size = New System.Drawing.Size(105, 30)
        Me.SaveButton.TabIndex = 210
        Me.SaveButton.Text = ""
        Me.SaveButton.UseVisualStyleBackColor = True
        Me.CancelButton.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.CancelButton.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Location = New System.Drawing.Point(909, 629)
        Me.CancelButton.Name = ""
        Me.CancelButton.Size = New System.Drawing.Size(105, 30)
        Me.CancelButton.TabIndex = 220
        Me.CancelButton.Text = ""
        Me.CancelButton.UseVisualStyleBackColor = True
        Me.WaveFormBox.BackColor = System.Drawing.Color.White
        Me.WaveFormBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WaveFormBox.ContextMenuStrip = Me.MarkersMenu
        Me.WaveFormBox.Location = New System.Drawing.Point(0, 0)
        Me.WaveFormBox.Name = "pnlColors"
        Me.WaveFormBox.Size = New System.Drawing.Size(1010, 232)
        Me.WaveFormBox.TabIndex = 224
        Me.WaveFormBox.TabStop = False
        Me.MarkersMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddMarkerMenuItem, Me.RemoveMarkerMenuItem})
        Me.MarkersMenu.Name = "cxtSettingGroups"
        Me.MarkersMenu.Size = New System.Drawing.Size(158, 48)
        Me.AddMarkerMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StartMenuItem2, Me.IntroMenuItem, Me.LoopInMenuItem, Me.LoopOutMenuItem, Me.HookInMenuItem, Me.HookOutMenuItem, Me.OutroMenuItem, Me.NextMenuItem2, Me.EndMenuItem2})
        Me.AddMarkerMenuItem.Name = "ToolStripMenuItem6"
        Me.AddMarkerMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.AddMarkerMenuItem.Text = "Rename"
        Me.StartMenuItem2.Name = ""
        Me.StartMenuItem2.Size = New System.Drawing.Size(136, 22)
        Me.StartMenuItem2.Text = ""
        Me.IntroMenuItem.Name = ""
        Me.IntroMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.IntroMenuItem.Text = ""
        Me.LoopInMenuItem.Name = "ToolStripMenuItem3"
        Me.LoopInMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.LoopInMenuItem.Text = "Set Default"
        Me.LoopOutMenuItem.Name = "ToolStripMenuItem5"
        Me.LoopOutMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.LoopOutMenuItem.Text = "Save As"
        Me.HookInMenuItem.Name = ""
        Me.HookInMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.HookInMenuItem.Text = ""
        Me.HookOutMenuItem.Name = "ToolStripMenuItem2"
        Me.HookOutMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.HookOutMenuItem.Text = "Favorite"
        Me.OutroMenuItem.Name = "ToolStripMenuItem11"
        Me.OutroMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.OutroMenuItem.Text = "Random"
        Me.NextMenuItem2.Name = "ToolStripMenuItem7"
        Me.NextMenuItem2.Size = New System.Drawing.Size(136, 22)
        Me.NextMenuItem2.Text = "Reset"
        Me.EndMenuItem2.Name = ""
        Me.EndMenuItem2.Size = New System.Drawing.Size(136, 22)
        Me.EndMenuItem2.Text = ""
        Me.RemoveMarkerMenuItem.Name = "ToolStripMenuItem13"
        Me.RemoveMarkerMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.RemoveMarkerMenuItem.Text = "App Settings"
        Me.TitleLabel.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.TitleLabel.BackColor = System.Drawing.Color.DimGray
        Me.TitleLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TitleLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.GreenYellow
        Me.TitleLabel.Location = New System.Drawing.Point(912, 30)
        Me.TitleLabel.Name = ""
        Me.TitleLabel.Size = New System.Drawing.Size(103, 23)
        Me.TitleLabel.TabIndex = 225
        Me.TitleLabel.Text = ""
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me._waveformPanel.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me._waveformPanel.AutoScroll = True
        Me._waveformPanel.Controls.Add(Me.WaveFormBox)
        Me._waveformPanel.Location = New System.Drawing.Point(4, 63)
        Me._waveformPanel.Name = ""
        Me._waveformPanel.Size = New System.Drawing.Size(1010, 250)
        Me._waveformPanel.TabIndex = 228
        Me.PositionTrackBar.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.PositionTrackBar.Location = New System.Drawing.Point(4, 315)
        Me.PositionTrackBar.Maximum = 5000
        Me.PositionTrackBar.Minimum = 1010
        Me.PositionTrackBar.Name = ""
        Me.PositionTrackBar.Size = New System.Drawing.Size(1010, 45)
        Me.PositionTrackBar.TabIndex = 229
        Me.PositionTrackBar.TickFrequency = 100
        Me.PositionTrackBar.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.Tooltip2.SetToolTip(Me.PositionTrackBar, "")
        Me.PositionTrackBar.Value = 1010
        Me._markerGroup.Controls.Add(Me._titleLabel)
        Me._markerGroup.Controls.Add(Me._statusLabel)
        Me._markerGroup.Controls.Add(Me.FadeIn)
        Me._markerGroup.Controls.Add(Me.FadeOut)
        Me._markerGroup.Location = New System.Drawing.Point(4, 510)
        Me._markerGroup.Name = ""
        Me._markerGroup.Size = New System.Drawing.Size(314, 65)
        Me._markerGroup.TabIndex = 230
        Me._markerGroup.TabStop = False
        Me._markerGroup.Text = ""
        Me._fadeGroup.Controls.Add(Me.AddNewMarkerButton2)
        Me._fadeGroup.Controls.Add(Me.DefaultButton)
        Me._fadeGroup.Controls.Add(Me.DefaultSetButton)
        Me._fadeGroup.Controls.Add(Me.CustomSetButton)
        Me._fadeGroup.Controls.Add(Me._volumeLabel)
        Me._fadeGroup.Controls.Add(Me._balanceLabel)
        Me._fadeGroup.Controls.Add(Me._gainLabel)
        Me._fadeGroup.Controls.Add(Me._outputDbLabel)
        Me._fadeGroup.Controls.Add(Me.ThresholdNextBox)
        Me._fadeGroup.Controls.Add(Me.OutputDb)
        Me._fadeGroup.Controls.Add(Me.InputDb)
        Me._fadeGroup.Controls.Add(Me._inputDbLabel)
        Me._fadeGroup.Controls.Add(Me._rateLabel)
        Me._fadeGroup.Location = New System.Drawing.Point(324, 510)
        Me._fadeGroup.Name = ""
        Me._fadeGroup.Size = New System.Drawing.Size(690, 116)
        Me._fadeGroup.TabIndex = 231
        Me._fadeGroup.TabStop = False
        Me._fadeGroup.Text = ""
        Me.AddNewMarkerButton2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.AddNewMarkerButton2.Image = ImageResources.Bitmap13
        Me.AddNewMarkerButton2.Location = New System.Drawing.Point(4, 40)
        Me.AddNewMarkerButton2.Margin = New System.Windows.Forms.Padding(1)
        Me.AddNewMarkerButton2.Name = "picCLibSync"
        Me.AddNewMarkerButton2.Size = New System.Drawing.Size(52, 50)
        Me.AddNewMarkerButton2.TabIndex = 553
        Me.Tooltip2.SetToolTip(Me.AddNewMarkerButton2, "")
        Me.AddNewMarkerButton2.UseVisualStyleBackColor = True
        Me.AddNewMarkerButton2.Visible = False
        Me.DefaultButton.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.DefaultButton.Location = New System.Drawing.Point(346, 74)
        Me.DefaultButton.Margin = New System.Windows.Forms.Padding(1)
        Me.DefaultButton.Name = ""
        Me.DefaultButton.Size = New System.Drawing.Size(338, 25)
        Me.DefaultButton.TabIndex = 234
        Me.DefaultButton.Text = ""
        Me.DefaultButton.UseVisualStyleBackColor = True
        Me._balanceLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me._balanceLabel.Location = New System.Drawing.Point(306, 46)
        Me._balanceLabel.Name = ""
        Me._balanceLabel.Size = New System.Drawing.Size(36, 18)
        Me._balanceLabel.TabIndex = 101
        Me._balanceLabel.Text = ""
        Me._balanceLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CustomSetButton.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.CustomSetButton.Location = New System.Drawing.Point(346, 17)
        Me.CustomSetButton.Margin = New System.Windows.Forms.Padding(1)
        Me.CustomSetButton.Name = "btnTabsGeneral"
        Me.CustomSetButton.Size = New System.Drawing.Size(338, 25)
        Me.CustomSetButton.TabIndex = 233
        Me.CustomSetButton.Text = ""
        Me.CustomSetButton.UseVisualStyleBackColor = True
        Me._volumeLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me._volumeLabel.Location = New System.Drawing.Point(8, 44)
        Me._volumeLabel.Name = ""
        Me._volumeLabel.Size = New System.Drawing.Size(231, 23)
        Me._volumeLabel.TabIndex = 100
        Me._volumeLabel.Text = ""
        Me._volumeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.DefaultSetButton.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.DefaultSetButton.Location = New System.Drawing.Point(346, 47)
        Me.DefaultSetButton.Margin = New System.Windows.Forms.Padding(1)
        Me.DefaultSetButton.Name = "btnTabSweeps"
        Me.DefaultSetButton.Size = New System.Drawing.Size(338, 25)
        Me.DefaultSetButton.TabIndex = 232
        Me.DefaultSetButton.Text = ""
        Me.DefaultSetButton.UseVisualStyleBackColor = True
        Me.ThresholdNextBox.Location = New System.Drawing.Point(245, 47)
        Me.ThresholdNextBox.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.ThresholdNextBox.Name = ""
        Me.ThresholdNextBox.Size = New System.Drawing.Size(57, 20)
        Me.ThresholdNextBox.TabIndex = 102
        Me.ThresholdNextBox.Value = New Decimal(New Integer() {5, 0, 0, -2147483648})
        Me._gainLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me._gainLabel.Location = New System.Drawing.Point(306, 72)
        Me._gainLabel.Name = ""
        Me._gainLabel.Size = New System.Drawing.Size(36, 18)
        Me._gainLabel.TabIndex = 97
        Me._gainLabel.Text = ""
        Me._gainLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._outputDbLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me._outputDbLabel.Location = New System.Drawing.Point(306, 20)
        Me._outputDbLabel.Name = ""
        Me._outputDbLabel.Size = New System.Drawing.Size(36, 18)
        Me._outputDbLabel.TabIndex = 96
        Me._outputDbLabel.Text = ""
        Me._outputDbLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._inputDbLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me._inputDbLabel.Location = New System.Drawing.Point(8, 70)
        Me._inputDbLabel.Name = ""
        Me._inputDbLabel.Size = New System.Drawing.Size(231, 23)
        Me._inputDbLabel.TabIndex = 95
        Me._inputDbLabel.Text = ""
        Me._inputDbLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OutputDb.Location = New System.Drawing.Point(245, 73)
        Me.OutputDb.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.OutputDb.Name = ""
        Me.OutputDb.Size = New System.Drawing.Size(57, 20)
        Me.OutputDb.TabIndex = 99
        Me.OutputDb.Value = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.InputDb.Location = New System.Drawing.Point(245, 21)
        Me.InputDb.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.InputDb.Name = ""
        Me.InputDb.Size = New System.Drawing.Size(57, 20)
        Me.InputDb.TabIndex = 98
        Me.InputDb.Value = New Decimal(New Integer() {24, 0, 0, -2147483648})
        Me._rateLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me._rateLabel.Location = New System.Drawing.Point(8, 18)
        Me._rateLabel.Name = ""
        Me._rateLabel.Size = New System.Drawing.Size(231, 23)
        Me._rateLabel.TabIndex = 94
        Me._rateLabel.Text = ""
        Me._rateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SaveWaformCheckBox.Location = New System.Drawing.Point(328, 635)
        Me.SaveWaformCheckBox.Name = ""
        Me.SaveWaformCheckBox.Size = New System.Drawing.Size(298, 20)
        Me.SaveWaformCheckBox.TabIndex = 232
        Me.SaveWaformCheckBox.Text = ""
        Me.SaveWaformCheckBox.UseVisualStyleBackColor = True
        Me.LoudnessNumeric2.DecimalPlaces = 2
        Me.LoudnessNumeric2.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.LoudnessNumeric2.Location = New System.Drawing.Point(155, 41)
        Me.LoudnessNumeric2.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.LoudnessNumeric2.Name = ""
        Me.LoudnessNumeric2.Size = New System.Drawing.Size(64, 20)
        Me.LoudnessNumeric2.TabIndex = 1
        Me.Tooltip2.SetToolTip(Me.LoudnessNumeric2, "Due to audio processing via the server \ esp. ""Fader Start"", EOT can take up to 2-3 seconds over server reported remaining duration.")
        Me.LoudnessNumeric2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.FileLoudnessNumeric2.DecimalPlaces = 2
        Me.FileLoudnessNumeric2.Enabled = False
        Me.FileLoudnessNumeric2.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.FileLoudnessNumeric2.Location = New System.Drawing.Point(155, 15)
        Me.FileLoudnessNumeric2.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.FileLoudnessNumeric2.Minimum = New Decimal(New Integer() {200, 0, 0, -2147483648})
        Me.FileLoudnessNumeric2.Name = ""
        Me.FileLoudnessNumeric2.Size = New System.Drawing.Size(64, 20)
        Me.FileLoudnessNumeric2.TabIndex = 6
        Me.Tooltip2.SetToolTip(Me.FileLoudnessNumeric2, "")
        Me.MiscGroup2.Controls.Add(Me.AnalyzingLabel2)
        Me.MiscGroup2.Controls.Add(Me.FileLoudnessNumeric2)
        Me.MiscGroup2.Controls.Add(Me.DetectedLoudnessLabel)
        Me.MiscGroup2.Controls.Add(Me.LoudnessNumeric2)
        Me.MiscGroup2.Controls.Add(Me.LoudnessNoteLabel2)
        Me.MiscGroup2.Controls.Add(Me.LoudnessLabel)
        Me.MiscGroup2.Location = New System.Drawing.Point(4, 581)
        Me.MiscGroup2.Name = ""
        Me.MiscGroup2.Size = New System.Drawing.Size(314, 78)
        Me.MiscGroup2.TabIndex = 231
        Me.MiscGroup2.TabStop = False
        Me.MiscGroup2.Text = ""
        Me.AnalysisWorker2.WorkerReportsProgress = True
        Me.AnalysisWorker2.WorkerSupportsCancellation = True
        Me.AnalyzingLabel2.Location = New System.Drawing.Point(222, 14)
        Me.AnalyzingLabel2.Margin = New System.Windows.Forms.Padding(0)
        Me.AnalyzingLabel2.Name = ""
        Me.AnalyzingLabel2.Size = New System.Drawing.Size(89, 19)
        Me.AnalyzingLabel2.TabIndex = 7
        Me.AnalyzingLabel2.Text = ""
        Me.AnalyzingLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LoudnessNoteLabel2.Location = New System.Drawing.Point(222, 40)
        Me.LoudnessNoteLabel2.Margin = New System.Windows.Forms.Padding(0)
        Me.LoudnessNoteLabel2.Name = ""
        Me.LoudnessNoteLabel2.Size = New System.Drawing.Size(89, 19)
        Me.LoudnessNoteLabel2.TabIndex = 4
        Me.LoudnessNoteLabel2.Text = ""
        Me.LoudnessNoteLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LoudnessLabel.Location = New System.Drawing.Point(6, 41)
        Me.LoudnessLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.LoudnessLabel.Name = "txtSweepSkipSeconds"
        Me.LoudnessLabel.Size = New System.Drawing.Size(146, 17)
        Me.LoudnessLabel.TabIndex = 0
        Me.LoudnessLabel.Text = "Click Me.Select()"
        Me.LoudnessLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.DetectedLoudnessLabel.Location = New System.Drawing.Point(6, 15)
        Me.DetectedLoudnessLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.DetectedLoudnessLabel.Name = ""
        Me.DetectedLoudnessLabel.Size = New System.Drawing.Size(146, 17)
        Me.DetectedLoudnessLabel.TabIndex = 5
        Me.DetectedLoudnessLabel.Text = ""
        Me.DetectedLoudnessLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TopLabel.BackColor = System.Drawing.SystemColors.Control
        Me.TopLabel.BackColour1 = System.Drawing.Color.DimGray
        Me.TopLabel.BackColour2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.TopLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TopLabel.Controls.Add(Me.PlayGradientButton)
        Me.TopLabel.Controls.Add(Me.StopGradientButton)
        Me.TopLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopLabel.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TopLabel.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.TopLabel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.TopLabel.Location = New System.Drawing.Point(0, 0)
        Me.TopLabel.Name = "pnlHeader"
        Me.TopLabel.Padding = New System.Windows.Forms.Padding(100, 0, 0, 10)
        Me.TopLabel.Size = New System.Drawing.Size(1018, 60)
        Me.TopLabel.TabIndex = 223
        Me.TopLabel.Text = ""
        Me.TopLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TopLabel.UseMnemonic = False
        Me.PlayGradientButton.BackColor1 = System.Drawing.Color.DimGray
        Me.PlayGradientButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.PlayGradientButton.BorderHover = True
        Me.PlayGradientButton.BorderHoverColor = System.Drawing.Color.Black
        Me.PlayGradientButton.BorderNormal = True
        Me.PlayGradientButton.BorderNormalColor = System.Drawing.Color.Black
        Me.PlayGradientButton.BorderSelectedColor = System.Drawing.Color.Black
        Me.PlayGradientButton.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.PlayGradientButton.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.PlayGradientButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PlayGradientButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.PlayGradientButton.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.PlayGradientButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.PlayGradientButton.HoverColor1 = System.Drawing.Color.Gray
        Me.PlayGradientButton.HoverColor2 = System.Drawing.Color.Black
        Me.PlayGradientButton.HoverForeColor = System.Drawing.Color.White
        Me.PlayGradientButton.Image = ImageResources.Bitmap58
        Me.PlayGradientButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.PlayGradientButton.Location = New System.Drawing.Point(-1, -1)
        Me.PlayGradientButton.Margin = New System.Windows.Forms.Padding(0)
        Me.PlayGradientButton.Name = "btnTabRundown"
        Me.PlayGradientButton.SelectedColor1 = System.Drawing.Color.Blue
        Me.PlayGradientButton.SelectedColor2 = System.Drawing.Color.Blue
        Me.PlayGradientButton.SelectedHoverColor1 = System.Drawing.Color.Blue
        Me.PlayGradientButton.SelectedHoverColor2 = System.Drawing.Color.Blue
        Me.PlayGradientButton.Size = New System.Drawing.Size(45, 60)
        Me.PlayGradientButton.TabIndex = 512
        Me.StopGradientButton.BackColor1 = System.Drawing.Color.DimGray
        Me.StopGradientButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.StopGradientButton.BorderHover = True
        Me.StopGradientButton.BorderHoverColor = System.Drawing.Color.Black
        Me.StopGradientButton.BorderNormal = True
        Me.StopGradientButton.BorderNormalColor = System.Drawing.Color.Black
        Me.StopGradientButton.BorderSelectedColor = System.Drawing.Color.Black
        Me.StopGradientButton.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.StopGradientButton.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.StopGradientButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StopGradientButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.StopGradientButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.StopGradientButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.StopGradientButton.HoverColor1 = System.Drawing.Color.Gray
        Me.StopGradientButton.HoverColor2 = System.Drawing.Color.Black
        Me.StopGradientButton.HoverForeColor = System.Drawing.Color.White
        Me.StopGradientButton.Image = ImageResources.Bitmap59
        Me.StopGradientButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.StopGradientButton.Location = New System.Drawing.Point(43, -1)
        Me.StopGradientButton.Margin = New System.Windows.Forms.Padding(0)
        Me.StopGradientButton.Name = "btnTabPlaylist"
        Me.StopGradientButton.SelectedColor1 = System.Drawing.Color.Blue
        Me.StopGradientButton.SelectedColor2 = System.Drawing.Color.Blue
        Me.StopGradientButton.SelectedHoverColor1 = System.Drawing.Color.Blue
        Me.StopGradientButton.SelectedHoverColor2 = System.Drawing.Color.Blue
        Me.StopGradientButton.Size = New System.Drawing.Size(45, 60)
        Me.StopGradientButton.TabIndex = 510
        Me.AutoCueButton2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.AutoCueButton2.BorderHover = True
        Me.AutoCueButton2.BorderHoverColor = System.Drawing.Color.Black
        Me.AutoCueButton2.BorderNormal = True
        Me.AutoCueButton2.BorderNormalColor = System.Drawing.Color.Black
        Me.AutoCueButton2.BorderSelectedColor = System.Drawing.Color.Black
        Me.AutoCueButton2.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.ClickToChangeVisualState
        Me.AutoCueButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AutoCueButton2.DialogResult = System.Windows.Forms.DialogResult.None
        Me.AutoCueButton2.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.AutoCueButton2.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.AutoCueButton2.Location = New System.Drawing.Point(838, 52)
        Me.AutoCueButton2.Margin = New System.Windows.Forms.Padding(1)
        Me.AutoCueButton2.Name = ""
        Me.AutoCueButton2.OptionGroup = 254
        Me.AutoCueButton2.Size = New System.Drawing.Size(162, 20)
        Me.AutoCueButton2.TabIndex = 541
        Me.AutoCueButton2.Text = ""
        Me.CueEndButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.CueEndButton.BorderHover = True
        Me.CueEndButton.BorderHoverColor = System.Drawing.Color.Black
        Me.CueEndButton.BorderNormal = True
        Me.CueEndButton.BorderNormalColor = System.Drawing.Color.Black
        Me.CueEndButton.BorderSelectedColor = System.Drawing.Color.Black
        Me.CueEndButton.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.ClickToToggleVisualState
        Me.CueEndButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CueEndButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.CueEndButton.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.CueEndButton.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.CueEndButton.Location = New System.Drawing.Point(746, 52)
        Me.CueEndButton.Margin = New System.Windows.Forms.Padding(1)
        Me.CueEndButton.Name = ""
        Me.CueEndButton.OptionGroup = 257
        Me.CueEndButton.Size = New System.Drawing.Size(90, 20)
        Me.CueEndButton.TabIndex = 540
        Me.CueEndButton.Text = ""
        Me.CueNextButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.CueNextButton.BorderHover = True
        Me.CueNextButton.BorderHoverColor = System.Drawing.Color.Black
        Me.CueNextButton.BorderNormal = True
        Me.CueNextButton.BorderNormalColor = System.Drawing.Color.Black
        Me.CueNextButton.BorderSelectedColor = System.Drawing.Color.Black
        Me.CueNextButton.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.ClickToToggleVisualState
        Me.CueNextButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CueNextButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.CueNextButton.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.CueNextButton.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.CueNextButton.Location = New System.Drawing.Point(654, 52)
        Me.CueNextButton.Margin = New System.Windows.Forms.Padding(1)
        Me.CueNextButton.Name = "btnMediaEvents"
        Me.CueNextButton.OptionGroup = 257
        Me.CueNextButton.Size = New System.Drawing.Size(90, 20)
        Me.CueNextButton.TabIndex = 539
        Me.CueNextButton.Text = ""
        Me.CueOutroButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.CueOutroButton.BorderHover = True
        Me.CueOutroButton.BorderHoverColor = System.Drawing.Color.Black
        Me.CueOutroButton.BorderNormal = True
        Me.CueOutroButton.BorderNormalColor = System.Drawing.Color.Black
        Me.CueOutroButton.BorderSelectedColor = System.Drawing.Color.Black
        Me.CueOutroButton.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.ClickToToggleVisualState
        Me.CueOutroButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CueOutroButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.CueOutroButton.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.CueOutroButton.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.CueOutroButton.Location = New System.Drawing.Point(562, 52)
        Me.CueOutroButton.Margin = New System.Windows.Forms.Padding(1)
        Me.CueOutroButton.Name = ""
        Me.CueOutroButton.OptionGroup = 257
        Me.CueOutroButton.Size = New System.Drawing.Size(90, 20)
        Me.CueOutroButton.TabIndex = 538
        Me.CueOutroButton.Text = ""
        Me.CueHoutButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.CueHoutButton.BorderHover = True
        Me.CueHoutButton.BorderHoverColor = System.Drawing.Color.Black
        Me.CueHoutButton.BorderNormal = True
        Me.CueHoutButton.BorderNormalColor = System.Drawing.Color.Black
        Me.CueHoutButton.BorderSelectedColor = System.Drawing.Color.Black
        Me.CueHoutButton.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.ClickToToggleVisualState
        Me.CueHoutButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CueHoutButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.CueHoutButton.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.CueHoutButton.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.CueHoutButton.Location = New System.Drawing.Point(470, 52)
        Me.CueHoutButton.Margin = New System.Windows.Forms.Padding(1)
        Me.CueHoutButton.Name = ""
        Me.CueHoutButton.OptionGroup = 257
        Me.CueHoutButton.Size = New System.Drawing.Size(90, 20)
        Me.CueHoutButton.TabIndex = 537
        Me.CueHoutButton.Text = "Favorite"
        Me.CueHinButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.CueHinButton.BorderHover = True
        Me.CueHinButton.BorderHoverColor = System.Drawing.Color.Black
        Me.CueHinButton.BorderNormal = True
        Me.CueHinButton.BorderNormalColor = System.Drawing.Color.Black
        Me.CueHinButton.BorderSelectedColor = System.Drawing.Color.Black
        Me.CueHinButton.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.ClickToToggleVisualState
        Me.CueHinButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CueHinButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.CueHinButton.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.CueHinButton.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.CueHinButton.Location = New System.Drawing.Point(378, 52)
        Me.CueHinButton.Margin = New System.Windows.Forms.Padding(1)
        Me.CueHinButton.Name = ""
        Me.CueHinButton.OptionGroup = 257
        Me.CueHinButton.Size = New System.Drawing.Size(90, 20)
        Me.CueHinButton.TabIndex = 536
        Me.CueHinButton.Text = ""
        Me.CueLoutButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.CueLoutButton.BorderHover = True
        Me.CueLoutButton.BorderHoverColor = System.Drawing.Color.Black
        Me.CueLoutButton.BorderNormal = True
        Me.CueLoutButton.BorderNormalColor = System.Drawing.Color.Black
        Me.CueLoutButton.BorderSelectedColor = System.Drawing.Color.Black
        Me.CueLoutButton.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.ClickToToggleVisualState
        Me.CueLoutButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CueLoutButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.CueLoutButton.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.CueLoutButton.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.CueLoutButton.Location = New System.Drawing.Point(286, 52)
        Me.CueLoutButton.Margin = New System.Windows.Forms.Padding(1)
        Me.CueLoutButton.Name = ""
        Me.CueLoutButton.OptionGroup = 257
        Me.CueLoutButton.Size = New System.Drawing.Size(90, 20)
        Me.CueLoutButton.TabIndex = 535
        Me.CueLoutButton.Text = ""
        Me.CueLinButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.CueLinButton.BorderHover = True
        Me.CueLinButton.BorderHoverColor = System.Drawing.Color.Black
        Me.CueLinButton.BorderNormal = True
        Me.CueLinButton.BorderNormalColor = System.Drawing.Color.Black
        Me.CueLinButton.BorderSelectedColor = System.Drawing.Color.Black
        Me.CueLinButton.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.ClickToToggleVisualState
        Me.CueLinButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CueLinButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.CueLinButton.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.CueLinButton.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.CueLinButton.Location = New System.Drawing.Point(194, 52)
        Me.CueLinButton.Margin = New System.Windows.Forms.Padding(1)
        Me.CueLinButton.Name = ""
        Me.CueLinButton.OptionGroup = 257
        Me.CueLinButton.Size = New System.Drawing.Size(90, 20)
        Me.CueLinButton.TabIndex = 534
        Me.CueLinButton.Text = ""
        Me.CueIntroButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.CueIntroButton.BorderHover = True
        Me.CueIntroButton.BorderHoverColor = System.Drawing.Color.Black
        Me.CueIntroButton.BorderNormal = True
        Me.CueIntroButton.BorderNormalColor = System.Drawing.Color.Black
        Me.CueIntroButton.BorderSelectedColor = System.Drawing.Color.Black
        Me.CueIntroButton.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.ClickToToggleVisualState
        Me.CueIntroButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CueIntroButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.CueIntroButton.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.CueIntroButton.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.CueIntroButton.Location = New System.Drawing.Point(102, 52)
        Me.CueIntroButton.Margin = New System.Windows.Forms.Padding(1)
        Me.CueIntroButton.Name = ""
        Me.CueIntroButton.OptionGroup = 257
        Me.CueIntroButton.Size = New System.Drawing.Size(90, 20)
        Me.CueIntroButton.TabIndex = 533
        Me.CueIntroButton.Text = ""
        Me.CueStartButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.CueStartButton.BorderHover = True
        Me.CueStartButton.BorderHoverColor = System.Drawing.Color.Black
        Me.CueStartButton.BorderNormal = True
        Me.CueStartButton.BorderNormalColor = System.Drawing.Color.Black
        Me.CueStartButton.BorderSelectedColor = System.Drawing.Color.Black
        Me.CueStartButton.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.ClickToToggleVisualState
        Me.CueStartButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CueStartButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.CueStartButton.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.CueStartButton.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.CueStartButton.Location = New System.Drawing.Point(10, 52)
        Me.CueStartButton.Margin = New System.Windows.Forms.Padding(1)
        Me.CueStartButton.Name = ""
        Me.CueStartButton.OptionGroup = 257
        Me.CueStartButton.Selected = True
        Me.CueStartButton.Size = New System.Drawing.Size(90, 20)
        Me.CueStartButton.TabIndex = 532
        Me.CueStartButton.Text = ""
        Me.AcceptButton = Me.SaveButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        MyBase.CancelButton = Me.CancelButton
        Me.ClientSize = New System.Drawing.Size(1018, 664)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.SubtitleLabel)
        Me.Controls.Add(Me.MiscGroup2)
        Me.Controls.Add(Me.SaveWaformCheckBox)
        Me.Controls.Add(Me._markerGroup)
        Me.Controls.Add(Me.PositionTrackBar)
        Me.Controls.Add(Me._fadeGroup)
        Me.Controls.Add(Me._waveformPanel)
        Me.Controls.Add(Me.TopLabel)
        Me.Controls.Add(Me._cueGroup)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.CancelButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = ImageResources.Icon06
        Me.MaximizeBox = False
        Me.Name = ""
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.TopMost = True
        Me._cueGroup.ResumeLayout(False)
        CType(Me.FadeIn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FadeOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ThresholdNextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OutputDb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InputDb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LoudnessNumeric2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FileLoudnessNumeric2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MiscGroup2.ResumeLayout(False)
        Me.TopLabel.ResumeLayout(False)
        CType(Me.WaveFormBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MarkersMenu.ResumeLayout(False)
        Me._waveformPanel.ResumeLayout(False)
        CType(Me.PositionTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me._markerGroup.ResumeLayout(False)
        Me._fadeGroup.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
