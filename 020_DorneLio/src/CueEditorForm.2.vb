Imports System.ComponentModel
Imports garraVan.Evritec.Forms.Controls

Partial Public Class CueEditorForm
    Inherits Form

    Private Sub InitializeComponent()
        Me._components = CreateContainer()
        Me._markersGroup = CreateGroupBox()
        Me.EndLabel = CreateLabel()
        Me.NextLabel = CreateLabel()
        Me.OutroLabel = CreateLabel()
        Me.HookOutLabel = CreateLabel()
        Me.HookInLabel = CreateLabel()
        Me.LoopOutLabel = CreateLabel()
        Me.LoopInLabel = CreateLabel()
        Me.IntroLabel = CreateLabel()
        Me.StartLabel = CreateLabel()
        Me.DeleteMarkerButton2 = CreateButton()
        Me.AddMarkerButton2 = CreateButton()
        Me.TopLabel2 = CreateGradientLabel()
        Me.PlayHoverButton2 = CreateHoverGradientButton()
        Me.StopHoverButton2 = CreateHoverGradientButton()
        Me.AutoCueButton2 = CreateHoverGradientButton()
        Me.CueEndButton2 = CreateHoverGradientButton()
        Me.CueNextButton2 = CreateHoverGradientButton()
        Me.CueOutroButton2 = CreateHoverGradientButton()
        Me.CueHoutButton = CreateHoverGradientButton()
        Me.CueHinButton = CreateHoverGradientButton()
        Me.CueLoutButton = CreateHoverGradientButton()
        Me.CueLinButton = CreateHoverGradientButton()
        Me.CueIntroButton2 = CreateHoverGradientButton()
        Me.CueStartButton2 = CreateHoverGradientButton()
        Me.AnalyzerWorker = CreateBackgroundWorker()
        Me.LoopButton2 = CreateButton()
        Me.StopButton2 = CreateButton()
        Me.FastForwardButton2 = CreateButton()
        Me.BackButton2 = CreateButton()
        Me.PlayButton2 = CreateButton()
        Me.FadeInBox = CreateNumericUpDown()
        Me._titleLabel = CreateLabel()
        Me.FadeOutBox = CreateNumericUpDown()
        Me._infoLabel = CreateLabel()
        Me.PositionLabel = CreateLabel()
        Me.SaveButton2 = CreateButton()
        Me.CancelButton2 = CreateButton()
        Me.WaveFormBox2 = CreatePictureBox()
        Me.MarkersMenu = CreateContextMenu(Me._components)
        Me.AddMarkerMenuItem2 = CreateMenuItem()
        Me.StartMenuItem2 = CreateMenuItem()
        Me.IntroMenuItem2 = CreateMenuItem()
        Me.LoopInMenuItem2 = CreateMenuItem()
        Me.LoopOutMenuItem2 = CreateMenuItem()
        Me.HookInMenuItem2 = CreateMenuItem()
        Me.HookOutMenuItem2 = CreateMenuItem()
        Me.OutroMenuItem2 = CreateMenuItem()
        Me.NextMenuItem2 = CreateMenuItem()
        Me.EndMenuItem2 = CreateMenuItem()
        Me.RemoveMarkerMenuItem2 = CreateMenuItem()
        Me._durationLabel = CreateLabel()
        Me._waveformPanel = CreatePanel()
        Me.SeekTrackBar = CreateTrackBar()
        Me._cueGroup = CreateGroupBox()
        Me._playbackGroup = CreateGroupBox()
        Me.AddNewMarkerButton = CreateButton()
        Me.DefaultButton2 = CreateButton()
        Me._loopLabel = CreateLabel()
        Me.CustomSetButton2 = CreateButton()
        Me._fadeOutLabel = CreateLabel()
        Me.DefaultSetButton2 = CreateButton()
        Me.NextThresholdBox = CreateNumericUpDown()
        Me._fadeInLabel = CreateLabel()
        Me._fadeLabel = CreateLabel()
        Me._dbOutLabel = CreateLabel()
        Me.DbOutSelector = CreateNumericUpDown()
        Me.DbInSelector = CreateNumericUpDown()
        Me._dbInLabel = CreateLabel()
        Me.SaveWaformCheckBox = CreateCheckBox()
        Me.HelpTips = CreateToolTip(Me._components)
        Me.LoudnessNumeric = CreateNumericUpDown()
        Me.FileLoudnessNumeric = CreateNumericUpDown()
        Me.MiscGroupBox = CreateGroupBox()
        Me.LoudnessNoteLabel = CreateLabel()
        Me.LoudnessLabel = CreateLabel()
        Me.DetectedLoudnessLabel2 = CreateLabel()
        Me.AnalyzingLabel = CreateLabel()
        SuspendControlLayout(Me._markersGroup)
        BeginInitialize(Me.FadeInBox)
        BeginInitialize(Me.FadeOutBox)
        BeginInitialize(Me.WaveFormBox2)
        SuspendControlLayout(Me.MarkersMenu)
        SuspendControlLayout(Me._waveformPanel)
        BeginInitialize(Me.SeekTrackBar)
        SuspendControlLayout(Me._cueGroup)
        SuspendControlLayout(Me._playbackGroup)
        BeginInitialize(Me.NextThresholdBox)
        BeginInitialize(Me.DbOutSelector)
        BeginInitialize(Me.DbInSelector)
        BeginInitialize(Me.LoudnessNumeric)
        BeginInitialize(Me.FileLoudnessNumeric)
        SuspendControlLayout(Me.MiscGroupBox)
        SuspendControlLayout(Me.TopLabel2)
        SuspendControlLayoutAgain(Me)
        SetAnchor(Me._markersGroup, AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right)
        AddControl(GetControls(Me._markersGroup), Me.EndLabel)
        AddControl(GetControls(Me._markersGroup), Me.NextLabel)
        AddControl(GetControls(Me._markersGroup), Me.OutroLabel)
        AddControl(GetControls(Me._markersGroup), Me.HookOutLabel)
        AddControl(GetControls(Me._markersGroup), Me.HookInLabel)
        AddControl(GetControls(Me._markersGroup), Me.LoopOutLabel)
        AddControl(GetControls(Me._markersGroup), Me.LoopInLabel)
        AddControl(GetControls(Me._markersGroup), Me.IntroLabel)
        AddControl(GetControls(Me._markersGroup), Me.StartLabel)
        AddControl(GetControls(Me._markersGroup), Me.DeleteMarkerButton2)
        AddControl(GetControls(Me._markersGroup), Me.AddMarkerButton2)
        AddControl(GetControls(Me._markersGroup), Me.AutoCueButton2)
        AddControl(GetControls(Me._markersGroup), Me.CueEndButton2)
        AddControl(GetControls(Me._markersGroup), Me.CueNextButton2)
        AddControl(GetControls(Me._markersGroup), Me.CueOutroButton2)
        AddControl(GetControls(Me._markersGroup), Me.CueHoutButton)
        AddControl(GetControls(Me._markersGroup), Me.CueHinButton)
        AddControl(GetControls(Me._markersGroup), Me.CueLoutButton)
        AddControl(GetControls(Me._markersGroup), Me.CueLinButton)
        AddControl(GetControls(Me._markersGroup), Me.CueIntroButton2)
        AddControl(GetControls(Me._markersGroup), Me.CueStartButton2)
        AddControl(GetControls(Me._markersGroup), Me.LoopButton2)
        AddControl(GetControls(Me._markersGroup), Me.StopButton2)
        AddControl(GetControls(Me._markersGroup), Me.FastForwardButton2)
        AddControl(GetControls(Me._markersGroup), Me.BackButton2)
        AddControl(GetControls(Me._markersGroup), Me.PlayButton2)
        SetFont(Me._markersGroup, CreateFont("", 8.25F))
        Me._markersGroup.Location = New Point(4, 364)
        Me._markersGroup.Margin = New Padding(1)
        Me._markersGroup.Name = ""
        Me._markersGroup.Size = New Size(1010, 142)
        Me._markersGroup.TabIndex = 40
        Me._markersGroup.TabStop = False
        Me._markersGroup.Text = ""
        Me.EndLabel.Font = New Font("", 9.0F, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.EndLabel.Location = New Point(746, 23)
        Me.EndLabel.Name = ""
        Me.EndLabel.Size = New Size(90, 20)
        Me.EndLabel.TabIndex = 552
        Me.EndLabel.Text = ""
        Me.EndLabel.TextAlign = ContentAlignment.MiddleCenter
        Me.NextLabel.Font = New Font("", 9.0F, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.NextLabel.Location = New Point(654, 23)
        Me.NextLabel.Name = ""
        Me.NextLabel.Size = New Size(90, 20)
        Me.NextLabel.TabIndex = 551
        Me.NextLabel.Text = ""
        Me.NextLabel.TextAlign = ContentAlignment.MiddleCenter
        Me.OutroLabel.Font = New Font("", 9.0F, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.OutroLabel.Location = New Point(562, 23)
        Me.OutroLabel.Name = ""
        Me.OutroLabel.Size = New Size(90, 20)
        Me.OutroLabel.TabIndex = 550
        Me.OutroLabel.Text = ""
        Me.OutroLabel.TextAlign = ContentAlignment.MiddleCenter
        Me.HookOutLabel.Font = New Font("", 9.0F, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.HookOutLabel.Location = New Point(470, 23)
        Me.HookOutLabel.Name = ""
        Me.HookOutLabel.Size = New Size(90, 20)
        Me.HookOutLabel.TabIndex = 549
        Me.HookOutLabel.Text = ""
        Me.HookOutLabel.TextAlign = ContentAlignment.MiddleCenter
        Me.HookInLabel.Font = New Font("", 9.0F, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.HookInLabel.Location = New Point(378, 23)
        Me.HookInLabel.Name = ""
        Me.HookInLabel.Size = New Size(90, 20)
        Me.HookInLabel.TabIndex = 548
        Me.HookInLabel.Text = ""
        Me.HookInLabel.TextAlign = ContentAlignment.MiddleCenter
        Me.LoopOutLabel.Font = New Font("", 9.0F, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.LoopOutLabel.Location = New Point(286, 23)
        Me.LoopOutLabel.Name = ""
        Me.LoopOutLabel.Size = New Size(90, 20)
        Me.LoopOutLabel.TabIndex = 547
        Me.LoopOutLabel.Text = ""
        Me.LoopOutLabel.TextAlign = ContentAlignment.MiddleCenter
        Me.LoopInLabel.Font = New Font("", 9.0F, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.LoopInLabel.Location = New Point(194, 23)
        Me.LoopInLabel.Name = ""
        Me.LoopInLabel.Size = New Size(90, 20)
        Me.LoopInLabel.TabIndex = 546
        Me.LoopInLabel.Text = ""
        Me.LoopInLabel.TextAlign = ContentAlignment.MiddleCenter
        Me.IntroLabel.Font = New Font("", 9.0F, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.IntroLabel.Location = New Point(102, 23)
        Me.IntroLabel.Name = ""
        Me.IntroLabel.Size = New Size(90, 20)
        Me.IntroLabel.TabIndex = 545
        Me.IntroLabel.Text = ""
        Me.IntroLabel.TextAlign = ContentAlignment.MiddleCenter
        Me.StartLabel.Font = New Font("", 9.0F, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabel.Location = New Point(10, 23)
        Me.StartLabel.Name = ""
        Me.StartLabel.Size = New Size(90, 20)
        Me.StartLabel.TabIndex = 544
        Me.StartLabel.Text = ""
        Me.StartLabel.TextAlign = ContentAlignment.MiddleCenter
        Me.DeleteMarkerButton2.BackgroundImageLayout = ImageLayout.None
        Me.DeleteMarkerButton2.Image = Resources.DeleteMarkerImage
        Me.DeleteMarkerButton2.Location = New Point(126, 79)
        Me.DeleteMarkerButton2.Margin = New Padding(1)
        Me.DeleteMarkerButton2.Name = ""
        Me.DeleteMarkerButton2.Size = New Size(115, 50)
        Me.DeleteMarkerButton2.TabIndex = 543
        Me.HelpTips.SetToolTip(Me.DeleteMarkerButton2, "")
        Me.DeleteMarkerButton2.UseVisualStyleBackColor = True
        Me.AddMarkerButton2.BackgroundImageLayout = ImageLayout.None
        Me.AddMarkerButton2.Image = Resources.AddMarkerImage
        Me.AddMarkerButton2.Location = New Point(9, 79)
        Me.AddMarkerButton2.Margin = New Padding(1)
        Me.AddMarkerButton2.Name = ""
        Me.AddMarkerButton2.Size = New Size(115, 50)
        Me.AddMarkerButton2.TabIndex = 542
        Me.HelpTips.SetToolTip(Me.AddMarkerButton2, "")
        Me.AddMarkerButton2.UseVisualStyleBackColor = True
        Me.TopLabel2.BackColor = SystemColors.Control
        Me.TopLabel2.BackColour1 = Color.DimGray
        Me.TopLabel2.BackColour2 = Color.FromArgb(20, 20, 20)
        Me.TopLabel2.BorderStyle = BorderStyle.FixedSingle
        Me.TopLabel2.Controls.Add(Me.PlayHoverButton2)
        Me.TopLabel2.Controls.Add(Me.StopHoverButton2)
        Me.TopLabel2.Dock = DockStyle.Top
        Me.TopLabel2.Font = New Font("", 14.25F, FontStyle.Bold, GraphicsUnit.Point, CType(238, Byte))
        Me.TopLabel2.ForeColor = Color.LightSteelBlue
        Me.TopLabel2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.TopLabel2.Location = New Point(0, 0)
        Me.TopLabel2.Name = ""
        Me.TopLabel2.Padding = New Padding(100, 0, 0, 10)
        Me.TopLabel2.Size = New Size(1018, 60)
        Me.TopLabel2.TabIndex = 223
        Me.TopLabel2.Text = ""
        Me.TopLabel2.TextAlign = ContentAlignment.MiddleLeft
        Me.TopLabel2.UseMnemonic = False
        Me.PlayHoverButton2.BackColor1 = Color.DimGray
        Me.PlayHoverButton2.BackColor2 = Color.FromArgb(20, 20, 20)
        Me.PlayHoverButton2.BorderHover = True
        Me.PlayHoverButton2.BorderHoverColor = Color.Black
        Me.PlayHoverButton2.BorderNormal = True
        Me.PlayHoverButton2.BorderNormalColor = Color.Black
        Me.PlayHoverButton2.BorderSelectedColor = Color.Black
        Me.PlayHoverButton2.ClickColor1 = Color.FromArgb(68, 74, 81)
        Me.PlayHoverButton2.ClickColor2 = Color.FromArgb(58, 64, 69)
        Me.PlayHoverButton2.Cursor = Cursors.Hand
        Me.PlayHoverButton2.DialogResult = DialogResult.None
        Me.PlayHoverButton2.Font = New Font("", 8.25F)
        Me.PlayHoverButton2.ForeColor = Color.FromArgb(186, 197, 205)
        Me.PlayHoverButton2.HoverColor1 = Color.Gray
        Me.PlayHoverButton2.HoverColor2 = Color.Black
        Me.PlayHoverButton2.HoverForeColor = Color.White
        Me.PlayHoverButton2.Image = Resources.PlaySmallImage
        Me.PlayHoverButton2.ImageAlign = ContentAlignment.MiddleCenter
        Me.PlayHoverButton2.Location = New Point(-1, -1)
        Me.PlayHoverButton2.Margin = New Padding(0)
        Me.PlayHoverButton2.Name = ""
        Me.PlayHoverButton2.SelectedColor1 = Color.Blue
        Me.PlayHoverButton2.SelectedColor2 = Color.Blue
        Me.PlayHoverButton2.SelectedHoverColor1 = Color.Blue
        Me.PlayHoverButton2.SelectedHoverColor2 = Color.Blue
        Me.PlayHoverButton2.Size = New Size(45, 60)
        Me.PlayHoverButton2.TabIndex = 512
        Me.StopHoverButton2.BackColor1 = Color.DimGray
        Me.StopHoverButton2.BackColor2 = Color.FromArgb(20, 20, 20)
        Me.StopHoverButton2.BorderHover = True
        Me.StopHoverButton2.BorderHoverColor = Color.Black
        Me.StopHoverButton2.BorderNormal = True
        Me.StopHoverButton2.BorderNormalColor = Color.Black
        Me.StopHoverButton2.BorderSelectedColor = Color.Black
        Me.StopHoverButton2.ClickColor1 = Color.FromArgb(68, 74, 81)
        Me.StopHoverButton2.ClickColor2 = Color.FromArgb(58, 64, 69)
        Me.StopHoverButton2.Cursor = Cursors.Hand
        Me.StopHoverButton2.DialogResult = DialogResult.None
        Me.StopHoverButton2.Font = New Font("", 8.25F)
        Me.StopHoverButton2.ForeColor = Color.FromArgb(186, 197, 205)
        Me.StopHoverButton2.HoverColor1 = Color.Gray
        Me.StopHoverButton2.HoverColor2 = Color.Black
        Me.StopHoverButton2.HoverForeColor = Color.White
        Me.StopHoverButton2.Image = Resources.StopSmallImage
        Me.StopHoverButton2.ImageAlign = ContentAlignment.MiddleCenter
        Me.StopHoverButton2.Location = New Point(43, -1)
        Me.StopHoverButton2.Margin = New Padding(0)
        Me.StopHoverButton2.Name = ""
        Me.StopHoverButton2.SelectedColor1 = Color.Blue
        Me.StopHoverButton2.SelectedColor2 = Color.Blue
        Me.StopHoverButton2.SelectedHoverColor1 = Color.Blue
        Me.StopHoverButton2.SelectedHoverColor2 = Color.Blue
        Me.StopHoverButton2.Size = New Size(45, 60)
        Me.StopHoverButton2.TabIndex = 510
        Me.AutoCueButton2.BackColor2 = Color.FromArgb(129, 169, 226)
        Me.AutoCueButton2.BorderHover = True
        Me.AutoCueButton2.BorderHoverColor = Color.Black
        Me.AutoCueButton2.BorderNormal = True
        Me.AutoCueButton2.BorderNormalColor = Color.Black
        Me.AutoCueButton2.BorderSelectedColor = Color.Black
        Me.AutoCueButton2.ButtonType = HoverGradientButton.HoverButtonType.Toggle
        Me.AutoCueButton2.Cursor = Cursors.Hand
        Me.AutoCueButton2.DialogResult = DialogResult.None
        Me.AutoCueButton2.HoverColor1 = Color.FromArgb(255, 173, 85)
        Me.AutoCueButton2.HoverColor2 = Color.FromArgb(255, 213, 140)
        Me.AutoCueButton2.Location = New Point(838, 52)
        Me.AutoCueButton2.Margin = New Padding(1)
        Me.AutoCueButton2.Name = ""
        Me.AutoCueButton2.OptionGroup = 254
        Me.AutoCueButton2.Size = New Size(162, 20)
        Me.AutoCueButton2.TabIndex = 541
        Me.AutoCueButton2.Text = ""
        Me.CueEndButton2.BackColor2 = Color.FromArgb(129, 169, 226)
        Me.CueEndButton2.BorderHover = True
        Me.CueEndButton2.BorderHoverColor = Color.Black
        Me.CueEndButton2.BorderNormal = True
        Me.CueEndButton2.BorderNormalColor = Color.Black
        Me.CueEndButton2.BorderSelectedColor = Color.Black
        Me.CueEndButton2.ButtonType = HoverGradientButton.HoverButtonType.Option
        Me.CueEndButton2.Cursor = Cursors.Hand
        Me.CueEndButton2.DialogResult = DialogResult.None
        Me.CueEndButton2.HoverColor1 = Color.FromArgb(255, 173, 85)
        Me.CueEndButton2.HoverColor2 = Color.FromArgb(255, 213, 140)
        Me.CueEndButton2.Location = New Point(746, 52)
        Me.CueEndButton2.Margin = New Padding(1)
        Me.CueEndButton2.Name = ""
        Me.CueEndButton2.OptionGroup = 257
        Me.CueEndButton2.Size = New Size(90, 20)
        Me.CueEndButton2.TabIndex = 540
        Me.CueEndButton2.Text = ""
        Me.CueNextButton2.BackColor2 = Color.FromArgb(129, 169, 226)
        Me.CueNextButton2.BorderHover = True
        Me.CueNextButton2.BorderHoverColor = Color.Black
        Me.CueNextButton2.BorderNormal = True
        Me.CueNextButton2.BorderNormalColor = Color.Black
        Me.CueNextButton2.BorderSelectedColor = Color.Black
        Me.CueNextButton2.ButtonType = HoverGradientButton.HoverButtonType.Option
        Me.CueNextButton2.Cursor = Cursors.Hand
        Me.CueNextButton2.DialogResult = DialogResult.None
        Me.CueNextButton2.HoverColor1 = Color.FromArgb(255, 173, 85)
        Me.CueNextButton2.HoverColor2 = Color.FromArgb(255, 213, 140)
        Me.CueNextButton2.Location = New Point(654, 52)
        Me.CueNextButton2.Margin = New Padding(1)
        Me.CueNextButton2.Name = ""
        Me.CueNextButton2.OptionGroup = 257
        Me.CueNextButton2.Size = New Size(90, 20)
        Me.CueNextButton2.TabIndex = 539
        Me.CueNextButton2.Text = ""
        Me.CueOutroButton2.BackColor2 = Color.FromArgb(129, 169, 226)
        Me.CueOutroButton2.BorderHover = True
        Me.CueOutroButton2.BorderHoverColor = Color.Black
        Me.CueOutroButton2.BorderNormal = True
        Me.CueOutroButton2.BorderNormalColor = Color.Black
        Me.CueOutroButton2.BorderSelectedColor = Color.Black
        Me.CueOutroButton2.ButtonType = HoverGradientButton.HoverButtonType.Option
        Me.CueOutroButton2.Cursor = Cursors.Hand
        Me.CueOutroButton2.DialogResult = DialogResult.None
        Me.CueOutroButton2.HoverColor1 = Color.FromArgb(255, 173, 85)
        Me.CueOutroButton2.HoverColor2 = Color.FromArgb(255, 213, 140)
        Me.CueOutroButton2.Location = New Point(562, 52)
        Me.CueOutroButton2.Margin = New Padding(1)
        Me.CueOutroButton2.Name = ""
        Me.CueOutroButton2.OptionGroup = 257
        Me.CueOutroButton2.Size = New Size(90, 20)
        Me.CueOutroButton2.TabIndex = 538
        Me.CueOutroButton2.Text = ""
        Me.CueHoutButton.BackColor2 = Color.FromArgb(129, 169, 226)
        Me.CueHoutButton.BorderHover = True
        Me.CueHoutButton.BorderHoverColor = Color.Black
        Me.CueHoutButton.BorderNormal = True
        Me.CueHoutButton.BorderNormalColor = Color.Black
        Me.CueHoutButton.BorderSelectedColor = Color.Black
        Me.CueHoutButton.ButtonType = HoverGradientButton.HoverButtonType.Option
        Me.CueHoutButton.Cursor = Cursors.Hand
        Me.CueHoutButton.DialogResult = DialogResult.None
        Me.CueHoutButton.HoverColor1 = Color.FromArgb(255, 173, 85)
        Me.CueHoutButton.HoverColor2 = Color.FromArgb(255, 213, 140)
        Me.CueHoutButton.Location = New Point(470, 52)
        Me.CueHoutButton.Margin = New Padding(1)
        Me.CueHoutButton.Name = ""
        Me.CueHoutButton.OptionGroup = 257
        Me.CueHoutButton.Size = New Size(90, 20)
        Me.CueHoutButton.TabIndex = 537
        Me.CueHoutButton.Text = ""
        Me.CueHinButton.BackColor2 = Color.FromArgb(129, 169, 226)
        Me.CueHinButton.BorderHover = True
        Me.CueHinButton.BorderHoverColor = Color.Black
        Me.CueHinButton.BorderNormal = True
        Me.CueHinButton.BorderNormalColor = Color.Black
        Me.CueHinButton.BorderSelectedColor = Color.Black
        Me.CueHinButton.ButtonType = HoverGradientButton.HoverButtonType.Option
        Me.CueHinButton.Cursor = Cursors.Hand
        Me.CueHinButton.DialogResult = DialogResult.None
        Me.CueHinButton.HoverColor1 = Color.FromArgb(255, 173, 85)
        Me.CueHinButton.HoverColor2 = Color.FromArgb(255, 213, 140)
        Me.CueHinButton.Location = New Point(378, 52)
        Me.CueHinButton.Margin = New Padding(1)
        Me.CueHinButton.Name = ""
        Me.CueHinButton.OptionGroup = 257
        Me.CueHinButton.Size = New Size(90, 20)
        Me.CueHinButton.TabIndex = 536
        Me.CueHinButton.Text = ""
        Me.CueLoutButton.BackColor2 = Color.FromArgb(129, 169, 226)
        Me.CueLoutButton.BorderHover = True
        Me.CueLoutButton.BorderHoverColor = Color.Black
        Me.CueLoutButton.BorderNormal = True
        Me.CueLoutButton.BorderNormalColor = Color.Black
        Me.CueLoutButton.BorderSelectedColor = Color.Black
        Me.CueLoutButton.ButtonType = HoverGradientButton.HoverButtonType.Option
        Me.CueLoutButton.Cursor = Cursors.Hand
        Me.CueLoutButton.DialogResult = DialogResult.None
        Me.CueLoutButton.HoverColor1 = Color.FromArgb(255, 173, 85)
        Me.CueLoutButton.HoverColor2 = Color.FromArgb(255, 213, 140)
        Me.CueLoutButton.Location = New Point(286, 52)
        Me.CueLoutButton.Margin = New Padding(1)
        Me.CueLoutButton.Name = ""
        Me.CueLoutButton.OptionGroup = 257
        Me.CueLoutButton.Size = New Size(90, 20)
        Me.CueLoutButton.TabIndex = 535
        Me.CueLoutButton.Text = ""
        Me.CueLinButton.BackColor2 = Color.FromArgb(129, 169, 226)
        Me.CueLinButton.BorderHover = True
        Me.CueLinButton.BorderHoverColor = Color.Black
        Me.CueLinButton.BorderNormal = True
        Me.CueLinButton.BorderNormalColor = Color.Black
        Me.CueLinButton.BorderSelectedColor = Color.Black
        Me.CueLinButton.ButtonType = HoverGradientButton.HoverButtonType.Option
        Me.CueLinButton.Cursor = Cursors.Hand
        Me.CueLinButton.DialogResult = DialogResult.None
        Me.CueLinButton.HoverColor1 = Color.FromArgb(255, 173, 85)
        Me.CueLinButton.HoverColor2 = Color.FromArgb(255, 213, 140)
        Me.CueLinButton.Location = New Point(194, 52)
        Me.CueLinButton.Margin = New Padding(1)
        Me.CueLinButton.Name = ""
        Me.CueLinButton.OptionGroup = 257
        Me.CueLinButton.Size = New Size(90, 20)
        Me.CueLinButton.TabIndex = 534
        Me.CueLinButton.Text = ""
        Me.CueIntroButton2.BackColor2 = Color.FromArgb(129, 169, 226)
        Me.CueIntroButton2.BorderHover = True
        Me.CueIntroButton2.BorderHoverColor = Color.Black
        Me.CueIntroButton2.BorderNormal = True
        Me.CueIntroButton2.BorderNormalColor = Color.Black
        Me.CueIntroButton2.BorderSelectedColor = Color.Black
        Me.CueIntroButton2.ButtonType = HoverGradientButton.HoverButtonType.Option
        Me.CueIntroButton2.Cursor = Cursors.Hand
        Me.CueIntroButton2.DialogResult = DialogResult.None
        Me.CueIntroButton2.HoverColor1 = Color.FromArgb(255, 173, 85)
        Me.CueIntroButton2.HoverColor2 = Color.FromArgb(255, 213, 140)
        Me.CueIntroButton2.Location = New Point(102, 52)
        Me.CueIntroButton2.Margin = New Padding(1)
        Me.CueIntroButton2.Name = ""
        Me.CueIntroButton2.OptionGroup = 257
        Me.CueIntroButton2.Size = New Size(90, 20)
        Me.CueIntroButton2.TabIndex = 533
        Me.CueIntroButton2.Text = ""
        Me.CueStartButton2.BackColor2 = Color.FromArgb(129, 169, 226)
        Me.CueStartButton2.BorderHover = True
        Me.CueStartButton2.BorderHoverColor = Color.Black
        Me.CueStartButton2.BorderNormal = True
        Me.CueStartButton2.BorderNormalColor = Color.Black
        Me.CueStartButton2.BorderSelectedColor = Color.Black
        Me.CueStartButton2.ButtonType = HoverGradientButton.HoverButtonType.Option
        Me.CueStartButton2.Cursor = Cursors.Hand
        Me.CueStartButton2.DialogResult = DialogResult.None
        Me.CueStartButton2.HoverColor1 = Color.FromArgb(255, 173, 85)
        Me.CueStartButton2.HoverColor2 = Color.FromArgb(255, 213, 140)
        Me.CueStartButton2.Location = New Point(10, 52)
        Me.CueStartButton2.Margin = New Padding(1)
        Me.CueStartButton2.Name = ""
        Me.CueStartButton2.OptionGroup = 257
        Me.CueStartButton2.Selected = True
        Me.CueStartButton2.Size = New Size(90, 20)
        Me.CueStartButton2.TabIndex = 532
        Me.CueStartButton2.Text = ""
        Me.AnalyzerWorker.WorkerReportsProgress = True
        Me.AnalyzerWorker.WorkerSupportsCancellation = True
        Me.LoopButton2.Image = Resources.LoopImage
        Me.LoopButton2.Location = New Point(699, 79)
        Me.LoopButton2.Margin = New Padding(1)
        Me.LoopButton2.Name = ""
        Me.LoopButton2.Size = New Size(150, 50)
        Me.LoopButton2.TabIndex = 9
        Me.HelpTips.SetToolTip(Me.LoopButton2, "")
        Me.LoopButton2.UseVisualStyleBackColor = True
        Me.StopButton2.Image = Resources.StopImage
        Me.StopButton2.Location = New Point(547, 79)
        Me.StopButton2.Margin = New Padding(1)
        Me.StopButton2.Name = ""
        Me.StopButton2.Size = New Size(150, 50)
        Me.StopButton2.TabIndex = 8
        Me.HelpTips.SetToolTip(Me.StopButton2, "")
        Me.StopButton2.UseVisualStyleBackColor = True
        Me.FastForwardButton2.BackgroundImageLayout = ImageLayout.None
        Me.FastForwardButton2.Image = Resources.ForwardImage
        Me.FastForwardButton2.Location = New Point(395, 79)
        Me.FastForwardButton2.Margin = New Padding(1)
        Me.FastForwardButton2.Name = ""
        Me.FastForwardButton2.Size = New Size(150, 50)
        Me.FastForwardButton2.TabIndex = 4
        Me.HelpTips.SetToolTip(Me.FastForwardButton2, "")
        Me.FastForwardButton2.UseVisualStyleBackColor = True
        Me.BackButton2.BackgroundImageLayout = ImageLayout.None
        Me.BackButton2.Image = Resources.RewindImage
        Me.BackButton2.Location = New Point(243, 79)
        Me.BackButton2.Margin = New Padding(1)
        Me.BackButton2.Name = ""
        Me.BackButton2.Size = New Size(150, 50)
        Me.BackButton2.TabIndex = 3
        Me.HelpTips.SetToolTip(Me.BackButton2, "")
        Me.BackButton2.UseVisualStyleBackColor = True
        Me.PlayButton2.Image = Resources.PlayImage
        Me.PlayButton2.Location = New Point(851, 79)
        Me.PlayButton2.Margin = New Padding(1)
        Me.PlayButton2.Name = ""
        Me.PlayButton2.Size = New Size(150, 50)
        Me.PlayButton2.TabIndex = 2
        Me.HelpTips.SetToolTip(Me.PlayButton2, "")
        Me.PlayButton2.UseVisualStyleBackColor = True
        Me.FadeInBox.DecimalPlaces = 3
        Me.FadeInBox.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.FadeInBox.Location = New Point(155, 14)
        Me.FadeInBox.Maximum = New Decimal(New Integer() {60000, 0, 0, 0})
        Me.FadeInBox.Name = ""
        Me.FadeInBox.Size = New Size(64, 20)
        Me.FadeInBox.TabIndex = 1
        Me.HelpTips.SetToolTip(Me.FadeInBox, "")
        Me._titleLabel.Location = New Point(6, 14)
        Me._titleLabel.Margin = New Padding(0)
        Me._titleLabel.Name = ""
        Me._titleLabel.Size = New Size(146, 17)
        Me._titleLabel.TabIndex = 0
        Me._titleLabel.Text = ""
        Me._titleLabel.TextAlign = ContentAlignment.MiddleRight
        Me.FadeOutBox.DecimalPlaces = 3
        Me.FadeOutBox.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.FadeOutBox.Location = New Point(155, 40)
        Me.FadeOutBox.Maximum = New Decimal(New Integer() {60000, 0, 0, 0})
        Me.FadeOutBox.Name = ""
        Me.FadeOutBox.Size = New Size(64, 20)
        Me.FadeOutBox.TabIndex = 3
        Me.HelpTips.SetToolTip(Me.FadeOutBox, "")
        Me._infoLabel.Location = New Point(6, 40)
        Me._infoLabel.Margin = New Padding(0)
        Me._infoLabel.Name = ""
        Me._infoLabel.Size = New Size(146, 17)
        Me._infoLabel.TabIndex = 2
        Me._infoLabel.Text = ""
        Me._infoLabel.TextAlign = ContentAlignment.MiddleRight
        Me.PositionLabel.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Me.PositionLabel.BackColor = Color.DimGray
        Me.PositionLabel.BorderStyle = BorderStyle.FixedSingle
        Me.PositionLabel.Font = New Font("", 12.0F, FontStyle.Bold, GraphicsUnit.Point, CType(238, Byte))
        Me.PositionLabel.ForeColor = Color.Silver
        Me.PositionLabel.Location = New Point(912, 5)
        Me.PositionLabel.Name = ""
        Me.PositionLabel.Size = New Size(103, 23)
        Me.PositionLabel.TabIndex = 48
        Me.PositionLabel.Text = ""
        Me.PositionLabel.TextAlign = ContentAlignment.MiddleCenter
        Me.SaveButton2.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Me.SaveButton2.BackColor = SystemColors.Control
        Me.SaveButton2.Location = New Point(800, 629)
        Me.SaveButton2.Name = ""
        Me.SaveButton2.Size = New Size(105, 30)
        Me.SaveButton2.TabIndex = 210
        Me.SaveButton2.Text = ""
        Me.SaveButton2.UseVisualStyleBackColor = True
        Me.CancelButton2.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Me.CancelButton2.BackColor = SystemColors.Control
        Me.CancelButton2.DialogResult = DialogResult.Cancel
        Me.CancelButton2.Location = New Point(909, 629)
        Me.CancelButton2.Name = ""
        Me.CancelButton2.Size = New Size(105, 30)
        Me.CancelButton2.TabIndex = 220
        Me.CancelButton2.Text = ""
        Me.CancelButton2.UseVisualStyleBackColor = True
        Me.WaveFormBox2.BackColor = Color.White
        Me.WaveFormBox2.BorderStyle = BorderStyle.FixedSingle
        Me.WaveFormBox2.ContextMenuStrip = Me.MarkersMenu
        Me.WaveFormBox2.Location = New Point(0, 0)
        Me.WaveFormBox2.Name = ""
        Me.WaveFormBox2.Size = New Size(1010, 232)
        Me.WaveFormBox2.TabIndex = 224
        Me.WaveFormBox2.TabStop = False
        Me.MarkersMenu.Items.AddRange(New ToolStripItem() {Me.AddMarkerMenuItem2, Me.RemoveMarkerMenuItem2})
        Me.MarkersMenu.Name = ""
        Me.MarkersMenu.Size = New Size(158, 48)
        Me.AddMarkerMenuItem2.DropDownItems.AddRange(New ToolStripItem() {Me.StartMenuItem2, Me.IntroMenuItem2, Me.LoopInMenuItem2, Me.LoopOutMenuItem2, Me.HookInMenuItem2, Me.HookOutMenuItem2, Me.OutroMenuItem2, Me.NextMenuItem2, Me.EndMenuItem2})
        Me.AddMarkerMenuItem2.Name = ""
        Me.AddMarkerMenuItem2.Size = New Size(157, 22)
        Me.AddMarkerMenuItem2.Text = ""
        Me.StartMenuItem2.Name = ""
        Me.StartMenuItem2.Size = New Size(136, 22)
        Me.StartMenuItem2.Text = ""
        Me.IntroMenuItem2.Name = ""
        Me.IntroMenuItem2.Size = New Size(136, 22)
        Me.IntroMenuItem2.Text = ""
        Me.LoopInMenuItem2.Name = ""
        Me.LoopInMenuItem2.Size = New Size(136, 22)
        Me.LoopInMenuItem2.Text = ""
        Me.LoopOutMenuItem2.Name = ""
        Me.LoopOutMenuItem2.Size = New Size(136, 22)
        Me.LoopOutMenuItem2.Text = ""
        Me.HookInMenuItem2.Name = ""
        Me.HookInMenuItem2.Size = New Size(136, 22)
        Me.HookInMenuItem2.Text = ""
        Me.HookOutMenuItem2.Name = ""
        Me.HookOutMenuItem2.Size = New Size(136, 22)
        Me.HookOutMenuItem2.Text = ""
        Me.OutroMenuItem2.Name = ""
        Me.OutroMenuItem2.Size = New Size(136, 22)
        Me.OutroMenuItem2.Text = ""
        Me.NextMenuItem2.Name = ""
        Me.NextMenuItem2.Size = New Size(136, 22)
        Me.NextMenuItem2.Text = ""
        Me.EndMenuItem2.Name = ""
        Me.EndMenuItem2.Size = New Size(136, 22)
        Me.EndMenuItem2.Text = ""
        Me.RemoveMarkerMenuItem2.Name = ""
        Me.RemoveMarkerMenuItem2.Size = New Size(157, 22)
        Me.RemoveMarkerMenuItem2.Text = ""
        Me._durationLabel.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Me._durationLabel.BackColor = Color.DimGray
        Me._durationLabel.BorderStyle = BorderStyle.FixedSingle
        Me._durationLabel.Font = New Font("", 12.0F, FontStyle.Bold, GraphicsUnit.Point, CType(238, Byte))
        Me._durationLabel.ForeColor = Color.GreenYellow
        Me._durationLabel.Location = New Point(912, 30)
        Me._durationLabel.Name = ""
        Me._durationLabel.Size = New Size(103, 23)
        Me._durationLabel.TabIndex = 225
        Me._durationLabel.Text = ""
        Me._durationLabel.TextAlign = ContentAlignment.MiddleCenter
        Me._waveformPanel.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Me._waveformPanel.AutoScroll = True
        Me._waveformPanel.Controls.Add(Me.WaveFormBox2)
        Me._waveformPanel.Location = New Point(4, 63)
        Me._waveformPanel.Name = ""
        Me._waveformPanel.Size = New Size(1010, 250)
        Me._waveformPanel.TabIndex = 228
        Me.SeekTrackBar.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Me.SeekTrackBar.Location = New Point(4, 315)
        Me.SeekTrackBar.Maximum = 5000
        Me.SeekTrackBar.Minimum = 1010
        Me.SeekTrackBar.Name = ""
        Me.SeekTrackBar.Size = New Size(1010, 45)
        Me.SeekTrackBar.TabIndex = 229
        Me.SeekTrackBar.TickFrequency = 100
        Me.SeekTrackBar.TickStyle = TickStyle.TopLeft
        Me.HelpTips.SetToolTip(Me.SeekTrackBar, "")
        Me.SeekTrackBar.Value = 1010
        Me._cueGroup.Controls.Add(Me._titleLabel)
        Me._cueGroup.Controls.Add(Me._infoLabel)
        Me._cueGroup.Controls.Add(Me.FadeInBox)
        Me._cueGroup.Controls.Add(Me.FadeOutBox)
        Me._cueGroup.Location = New Point(4, 510)
        Me._cueGroup.Name = ""
        Me._cueGroup.Size = New Size(314, 65)
        Me._cueGroup.TabIndex = 230
        Me._cueGroup.TabStop = False
        Me._cueGroup.Text = ""
        Me._playbackGroup.Controls.Add(Me.AddNewMarkerButton)
        Me._playbackGroup.Controls.Add(Me.DefaultButton2)
        Me._playbackGroup.Controls.Add(Me._loopLabel)
        Me._playbackGroup.Controls.Add(Me.CustomSetButton2)
        Me._playbackGroup.Controls.Add(Me._fadeOutLabel)
        Me._playbackGroup.Controls.Add(Me.DefaultSetButton2)
        Me._playbackGroup.Controls.Add(Me.NextThresholdBox)
        Me._playbackGroup.Controls.Add(Me._fadeInLabel)
        Me._playbackGroup.Controls.Add(Me._fadeLabel)
        Me._playbackGroup.Controls.Add(Me._dbOutLabel)
        Me._playbackGroup.Controls.Add(Me.DbOutSelector)
        Me._playbackGroup.Controls.Add(Me.DbInSelector)
        Me._playbackGroup.Controls.Add(Me._dbInLabel)
        Me._playbackGroup.Location = New Point(324, 510)
        Me._playbackGroup.Name = ""
        Me._playbackGroup.Size = New Size(690, 116)
        Me._playbackGroup.TabIndex = 231
        Me._playbackGroup.TabStop = False
        Me._playbackGroup.Text = ""
        Me.AddNewMarkerButton.BackgroundImageLayout = ImageLayout.None
        Me.AddNewMarkerButton.Image = Resources.AddMarkerImage
        Me.AddNewMarkerButton.Location = New Point(4, 40)
        Me.AddNewMarkerButton.Margin = New Padding(1)
        Me.AddNewMarkerButton.Name = ""
        Me.AddNewMarkerButton.Size = New Size(52, 50)
        Me.AddNewMarkerButton.TabIndex = 553
        Me.HelpTips.SetToolTip(Me.AddNewMarkerButton, "")
        Me.AddNewMarkerButton.UseVisualStyleBackColor = True
        Me.AddNewMarkerButton.Visible = False
        Me.DefaultButton2.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Me.DefaultButton2.Location = New Point(346, 74)
        Me.DefaultButton2.Margin = New Padding(1)
        Me.DefaultButton2.Name = ""
        Me.DefaultButton2.Size = New Size(338, 25)
        Me.DefaultButton2.TabIndex = 234
        Me.DefaultButton2.Text = ""
        Me.DefaultButton2.UseVisualStyleBackColor = True
        Me._loopLabel.ImeMode = ImeMode.NoControl
        Me._loopLabel.Location = New Point(306, 46)
        Me._loopLabel.Name = ""
        Me._loopLabel.Size = New Size(36, 18)
        Me._loopLabel.TabIndex = 101
        Me._loopLabel.Text = ""
        Me._loopLabel.TextAlign = ContentAlignment.MiddleLeft
        Me.CustomSetButton2.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Me.CustomSetButton2.Location = New Point(346, 17)
        Me.CustomSetButton2.Margin = New Padding(1)
        Me.CustomSetButton2.Name = ""
        Me.CustomSetButton2.Size = New Size(338, 25)
        Me.CustomSetButton2.TabIndex = 233
        Me.CustomSetButton2.Text = ""
        Me.CustomSetButton2.UseVisualStyleBackColor = True
        Me._fadeOutLabel.ImeMode = ImeMode.NoControl
        Me._fadeOutLabel.Location = New Point(8, 44)
        Me._fadeOutLabel.Name = ""
        Me._fadeOutLabel.Size = New Size(231, 23)
        Me._fadeOutLabel.TabIndex = 100
        Me._fadeOutLabel.Text = ""
        Me._fadeOutLabel.TextAlign = ContentAlignment.MiddleRight
        Me.DefaultSetButton2.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Me.DefaultSetButton2.Location = New Point(346, 47)
        Me.DefaultSetButton2.Margin = New Padding(1)
        Me.DefaultSetButton2.Name = ""
        Me.DefaultSetButton2.Size = New Size(338, 25)
        Me.DefaultSetButton2.TabIndex = 232
        Me.DefaultSetButton2.Text = ""
        Me.DefaultSetButton2.UseVisualStyleBackColor = True
        Me.NextThresholdBox.Location = New Point(245, 47)
        Me.NextThresholdBox.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.NextThresholdBox.Name = ""
        Me.NextThresholdBox.Size = New Size(57, 20)
        Me.NextThresholdBox.TabIndex = 102
        Me.NextThresholdBox.Value = New Decimal(New Integer() {5, 0, 0, -2147483648})
        Me._fadeInLabel.ImeMode = ImeMode.NoControl
        Me._fadeInLabel.Location = New Point(306, 72)
        Me._fadeInLabel.Name = ""
        Me._fadeInLabel.Size = New Size(36, 18)
        Me._fadeInLabel.TabIndex = 97
        Me._fadeInLabel.Text = ""
        Me._fadeInLabel.TextAlign = ContentAlignment.MiddleLeft
        Me._fadeLabel.ImeMode = ImeMode.NoControl
        Me._fadeLabel.Location = New Point(306, 20)
        Me._fadeLabel.Name = ""
        Me._fadeLabel.Size = New Size(36, 18)
        Me._fadeLabel.TabIndex = 96
        Me._fadeLabel.Text = ""
        Me._fadeLabel.TextAlign = ContentAlignment.MiddleLeft
        Me._dbOutLabel.ImeMode = ImeMode.NoControl
        Me._dbOutLabel.Location = New Point(8, 70)
        Me._dbOutLabel.Name = ""
        Me._dbOutLabel.Size = New Size(231, 23)
        Me._dbOutLabel.TabIndex = 95
        Me._dbOutLabel.Text = ""
        Me._dbOutLabel.TextAlign = ContentAlignment.MiddleRight
        Me.DbOutSelector.Location = New Point(245, 73)
        Me.DbOutSelector.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.DbOutSelector.Name = ""
        Me.DbOutSelector.Size = New Size(57, 20)
        Me.DbOutSelector.TabIndex = 99
        Me.DbOutSelector.Value = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.DbInSelector.Location = New Point(245, 21)
        Me.DbInSelector.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.DbInSelector.Name = ""
        Me.DbInSelector.Size = New Size(57, 20)
        Me.DbInSelector.TabIndex = 98
        Me.DbInSelector.Value = New Decimal(New Integer() {24, 0, 0, -2147483648})
        Me._dbInLabel.ImeMode = ImeMode.NoControl
        Me._dbInLabel.Location = New Point(8, 18)
        Me._dbInLabel.Name = ""
        Me._dbInLabel.Size = New Size(231, 23)
        Me._dbInLabel.TabIndex = 94
        Me._dbInLabel.Text = ""
        Me._dbInLabel.TextAlign = ContentAlignment.MiddleRight
        Me.SaveWaformCheckBox.Location = New Point(328, 635)
        Me.SaveWaformCheckBox.Name = ""
        Me.SaveWaformCheckBox.Size = New Size(298, 20)
        Me.SaveWaformCheckBox.TabIndex = 232
        Me.SaveWaformCheckBox.Text = ""
        Me.SaveWaformCheckBox.UseVisualStyleBackColor = True
        Me.LoudnessNumeric.DecimalPlaces = 2
        Me.LoudnessNumeric.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.LoudnessNumeric.Location = New Point(155, 41)
        Me.LoudnessNumeric.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.LoudnessNumeric.Name = ""
        Me.LoudnessNumeric.Size = New Size(64, 20)
        Me.LoudnessNumeric.TabIndex = 1
        Me.HelpTips.SetToolTip(Me.LoudnessNumeric, "")
        Me.LoudnessNumeric.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.FileLoudnessNumeric.DecimalPlaces = 2
        Me.FileLoudnessNumeric.Enabled = False
        Me.FileLoudnessNumeric.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.FileLoudnessNumeric.Location = New Point(155, 15)
        Me.FileLoudnessNumeric.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.FileLoudnessNumeric.Minimum = New Decimal(New Integer() {200, 0, 0, -2147483648})
        Me.FileLoudnessNumeric.Name = ""
        Me.FileLoudnessNumeric.Size = New Size(64, 20)
        Me.FileLoudnessNumeric.TabIndex = 6
        Me.HelpTips.SetToolTip(Me.FileLoudnessNumeric, "")
        Me.MiscGroupBox.Controls.Add(Me.AnalyzingLabel)
        Me.MiscGroupBox.Controls.Add(Me.DetectedLoudnessLabel2)
        Me.MiscGroupBox.Controls.Add(Me.FileLoudnessNumeric)
        Me.MiscGroupBox.Controls.Add(Me.LoudnessNoteLabel)
        Me.MiscGroupBox.Controls.Add(Me.LoudnessLabel)
        Me.MiscGroupBox.Controls.Add(Me.LoudnessNumeric)
        Me.MiscGroupBox.Location = New Point(4, 581)
        Me.MiscGroupBox.Name = ""
        Me.MiscGroupBox.Size = New Size(314, 78)
        Me.MiscGroupBox.TabIndex = 231
        Me.MiscGroupBox.TabStop = False
        Me.MiscGroupBox.Text = ""
        Me.LoudnessNoteLabel.Location = New Point(222, 40)
        Me.LoudnessNoteLabel.Margin = New Padding(0)
        Me.LoudnessNoteLabel.Name = ""
        Me.LoudnessNoteLabel.Size = New Size(89, 19)
        Me.LoudnessNoteLabel.TabIndex = 4
        Me.LoudnessNoteLabel.Text = ""
        Me.LoudnessNoteLabel.TextAlign = ContentAlignment.MiddleLeft
        Me.LoudnessLabel.Location = New Point(6, 41)
        Me.LoudnessLabel.Margin = New Padding(0)
        Me.LoudnessLabel.Name = ""
        Me.LoudnessLabel.Size = New Size(146, 17)
        Me.LoudnessLabel.TabIndex = 0
        Me.LoudnessLabel.Text = ""
        Me.LoudnessLabel.TextAlign = ContentAlignment.MiddleRight
        Me.DetectedLoudnessLabel2.Location = New Point(6, 15)
        Me.DetectedLoudnessLabel2.Margin = New Padding(0)
        Me.DetectedLoudnessLabel2.Name = ""
        Me.DetectedLoudnessLabel2.Size = New Size(146, 17)
        Me.DetectedLoudnessLabel2.TabIndex = 5
        Me.DetectedLoudnessLabel2.Text = ""
        Me.DetectedLoudnessLabel2.TextAlign = ContentAlignment.MiddleRight
        Me.AnalyzingLabel.Location = New Point(222, 14)
        Me.AnalyzingLabel.Margin = New Padding(0)
        Me.AnalyzingLabel.Name = ""
        Me.AnalyzingLabel.Size = New Size(89, 19)
        Me.AnalyzingLabel.TabIndex = 7
        Me.AnalyzingLabel.Text = ""
        Me.AnalyzingLabel.TextAlign = ContentAlignment.MiddleLeft
        Me.AcceptButton = Me.SaveButton2
        Me.AutoScaleDimensions = New SizeF(6.0F, 13.0F)
        Me.AutoScaleMode = AutoScaleMode.Font
        Me.CancelButton = Me.CancelButton2
        Me.ClientSize = New Size(1018, 664)
        Me.Controls.Add(Me.MiscGroupBox)
        Me.Controls.Add(Me.SaveWaformCheckBox)
        Me.Controls.Add(Me.SeekTrackBar)
        Me.Controls.Add(Me._playbackGroup)
        Me.Controls.Add(Me._cueGroup)
        Me.Controls.Add(Me.CancelButton2)
        Me.Controls.Add(Me.SaveButton2)
        Me.Controls.Add(Me._waveformPanel)
        Me.Controls.Add(Me._durationLabel)
        Me.Controls.Add(Me.PositionLabel)
        Me.Controls.Add(Me.TopLabel2)
        Me.Controls.Add(Me._markersGroup)
        Me.FormBorderStyle = FormBorderStyle.FixedSingle
        Me.Icon = Resources.AppIcon
        Me.MaximizeBox = False
        Me.Name = ""
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = ""
        Me.TopMost = True
        Me._markersGroup.ResumeLayout(False)
        CType(Me.FadeInBox, ISupportInitialize).EndInit()
        CType(Me.FadeOutBox, ISupportInitialize).EndInit()
        CType(Me.WaveFormBox2, ISupportInitialize).EndInit()
        Me.MarkersMenu.ResumeLayout(False)
        Me._waveformPanel.ResumeLayout(False)
        CType(Me.SeekTrackBar, ISupportInitialize).EndInit()
        Me._cueGroup.ResumeLayout(False)
        Me._playbackGroup.ResumeLayout(False)
        CType(Me.NextThresholdBox, ISupportInitialize).EndInit()
        CType(Me.DbOutSelector, ISupportInitialize).EndInit()
        CType(Me.DbInSelector, ISupportInitialize).EndInit()
        CType(Me.LoudnessNumeric, ISupportInitialize).EndInit()
        CType(Me.FileLoudnessNumeric, ISupportInitialize).EndInit()
        Me.MiscGroupBox.ResumeLayout(False)
        Me.TopLabel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
