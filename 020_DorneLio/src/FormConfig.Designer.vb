Partial Class FormConfig
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormConfig))
        Me.tabControl1 = New System.Windows.Forms.TabControl()
        Me.tabGeneralSettings = New System.Windows.Forms.TabPage()
        Me.grOtherSettings = New System.Windows.Forms.GroupBox()
        Me.lbPreloadSeconds = New System.Windows.Forms.Label()
        Me.nmPreload = New System.Windows.Forms.NumericUpDown()
        Me.lbPreloadTrack = New System.Windows.Forms.Label()
        Me.ckEnableErrorLog = New System.Windows.Forms.CheckBox()
        Me.nmInputBuffer = New System.Windows.Forms.NumericUpDown()
        Me.lbInputBuffer = New System.Windows.Forms.Label()
        Me.nmMixerBuffer = New System.Windows.Forms.NumericUpDown()
        Me.lbMixerBuffer = New System.Windows.Forms.Label()
        Me.nmBuffer = New System.Windows.Forms.NumericUpDown()
        Me.lbPlaybackBuffer = New System.Windows.Forms.Label()
        Me.lbRestart = New System.Windows.Forms.Label()
        Me.lbProgramPriority = New System.Windows.Forms.Label()
        Me.ckMinimize = New System.Windows.Forms.CheckBox()
        Me.cbProgramPriority = New System.Windows.Forms.ComboBox()
        Me.nmSearchResults = New System.Windows.Forms.NumericUpDown()
        Me.lbSearchResults = New System.Windows.Forms.Label()
        Me.ckOnTop = New System.Windows.Forms.CheckBox()
        Me.grLang = New System.Windows.Forms.GroupBox()
        Me.butHelpDateTime = New System.Windows.Forms.Button()
        Me.txDateFormat = New System.Windows.Forms.TextBox()
        Me.lbDateFormat = New System.Windows.Forms.Label()
        Me.lbPreferredLanguage = New System.Windows.Forms.Label()
        Me.cbLanguage = New System.Windows.Forms.ComboBox()
        Me.tabSoundCards = New System.Windows.Forms.TabPage()
        Me.grInputSound = New System.Windows.Forms.GroupBox()
        Me.nmInputFadeOut = New System.Windows.Forms.NumericUpDown()
        Me.lbInputFadeOut = New System.Windows.Forms.Label()
        Me.nmInputFadeIn = New System.Windows.Forms.NumericUpDown()
        Me.lbInputFadeIn = New System.Windows.Forms.Label()
        Me.cbInputSound = New System.Windows.Forms.ComboBox()
        Me.lbInputCard = New System.Windows.Forms.Label()
        Me.cbInputChannel = New System.Windows.Forms.ComboBox()
        Me.ckFade2Input = New System.Windows.Forms.CheckBox()
        Me.grMixing = New System.Windows.Forms.GroupBox()
        Me.lbVTVolDescription = New System.Windows.Forms.Label()
        Me.nmVTVolume = New System.Windows.Forms.NumericUpDown()
        Me.lbOnVTVol = New System.Windows.Forms.Label()
        Me.lbSetSongVolInfo = New System.Windows.Forms.Label()
        Me.nmSweeperSongVolume = New System.Windows.Forms.NumericUpDown()
        Me.lbSetSongVol = New System.Windows.Forms.Label()
        Me.lbOverlayDescription = New System.Windows.Forms.Label()
        Me.nmOverlay = New System.Windows.Forms.NumericUpDown()
        Me.lbOverlay = New System.Windows.Forms.Label()
        Me.grSoundCards = New System.Windows.Forms.GroupBox()
        Me.cbAux5Channel = New System.Windows.Forms.ComboBox()
        Me.lbScAux5 = New System.Windows.Forms.Label()
        Me.cbAux5Card = New System.Windows.Forms.ComboBox()
        Me.cbAux4Channel = New System.Windows.Forms.ComboBox()
        Me.lbScAux4 = New System.Windows.Forms.Label()
        Me.cbAux4Card = New System.Windows.Forms.ComboBox()
        Me.cbAux3Channel = New System.Windows.Forms.ComboBox()
        Me.lbScAux3 = New System.Windows.Forms.Label()
        Me.cbAux3Card = New System.Windows.Forms.ComboBox()
        Me.cbAux2Channel = New System.Windows.Forms.ComboBox()
        Me.lbScAux2 = New System.Windows.Forms.Label()
        Me.cbAux2Card = New System.Windows.Forms.ComboBox()
        Me.cbCartsChannel = New System.Windows.Forms.ComboBox()
        Me.lbCartsSoundCard = New System.Windows.Forms.Label()
        Me.cbCarts = New System.Windows.Forms.ComboBox()
        Me.cbVTChannel = New System.Windows.Forms.ComboBox()
        Me.lbVTSoundCard = New System.Windows.Forms.Label()
        Me.cbVT = New System.Windows.Forms.ComboBox()
        Me.cbMonitorChannel = New System.Windows.Forms.ComboBox()
        Me.cbAux1Channel = New System.Windows.Forms.ComboBox()
        Me.cbSweeperChannel = New System.Windows.Forms.ComboBox()
        Me.cbMainChannel = New System.Windows.Forms.ComboBox()
        Me.lbScAux1 = New System.Windows.Forms.Label()
        Me.cbAux1Card = New System.Windows.Forms.ComboBox()
        Me.lbSwSoundCard = New System.Windows.Forms.Label()
        Me.cbSweeperCard = New System.Windows.Forms.ComboBox()
        Me.lbMonitorSoundCard = New System.Windows.Forms.Label()
        Me.cbCueSoundcard = New System.Windows.Forms.ComboBox()
        Me.lbMainSoundCard = New System.Windows.Forms.Label()
        Me.cbMainSoundcard = New System.Windows.Forms.ComboBox()
        Me.tabAutoDJ = New System.Windows.Forms.TabPage()
        Me.grSilenceRemover = New System.Windows.Forms.GroupBox()
        Me.lbNextStartDB = New System.Windows.Forms.Label()
        Me.lbNextStart = New System.Windows.Forms.Label()
        Me.selDbNext = New System.Windows.Forms.NumericUpDown()
        Me.lbEndLevelDB = New System.Windows.Forms.Label()
        Me.lbStartLevelDB = New System.Windows.Forms.Label()
        Me.lbEndLevel = New System.Windows.Forms.Label()
        Me.selDbOut = New System.Windows.Forms.NumericUpDown()
        Me.selDbIn = New System.Windows.Forms.NumericUpDown()
        Me.lbStartLevelThr = New System.Windows.Forms.Label()
        Me.ckSilenceRemover = New System.Windows.Forms.CheckBox()
        Me.grSweeperSettings = New System.Windows.Forms.GroupBox()
        Me.ckSweeperFit = New System.Windows.Forms.CheckBox()
        Me.lbIfSongIntro = New System.Windows.Forms.Label()
        Me.lbIfSongIntroInfo = New System.Windows.Forms.Label()
        Me.nmSweeperIntro = New System.Windows.Forms.NumericUpDown()
        Me.grRotationRules = New System.Windows.Forms.GroupBox()
        Me.lbArtistSeparationNote = New System.Windows.Forms.Label()
        Me.ckArtistSeparation = New System.Windows.Forms.CheckBox()
        Me.lbResetDetails = New System.Windows.Forms.Label()
        Me.ckResetSubcategory = New System.Windows.Forms.CheckBox()
        Me.ckHisghlightPlayedArtist = New System.Windows.Forms.CheckBox()
        Me.butColorDisabledTracks = New System.Windows.Forms.Button()
        Me.butColorPlayedTracks = New System.Windows.Forms.Button()
        Me.lbColorDisabledTracks = New System.Windows.Forms.Label()
        Me.lbColorPlayedTracks = New System.Windows.Forms.Label()
        Me.lbRulesWarning = New System.Windows.Forms.Label()
        Me.lbSameArtist = New System.Windows.Forms.Label()
        Me.lbMinutes2 = New System.Windows.Forms.Label()
        Me.nmArtistRepeat = New System.Windows.Forms.NumericUpDown()
        Me.lbSameSong = New System.Windows.Forms.Label()
        Me.lbMinutes1 = New System.Windows.Forms.Label()
        Me.nmTrackRepeat = New System.Windows.Forms.NumericUpDown()
        Me.grAutoDJMain = New System.Windows.Forms.GroupBox()
        Me.lbStopFadeoutMillisec = New System.Windows.Forms.Label()
        Me.nmStopFadeOut = New System.Windows.Forms.NumericUpDown()
        Me.lbStopFadeOut = New System.Windows.Forms.Label()
        Me.lbFadeoutInfo = New System.Windows.Forms.Label()
        Me.selFadeOutDur = New System.Windows.Forms.NumericUpDown()
        Me.lbFadeOut = New System.Windows.Forms.Label()
        Me.lbAutoPlayInfo = New System.Windows.Forms.Label()
        Me.ckAutoPlay = New System.Windows.Forms.CheckBox()
        Me.ckAutoDJ = New System.Windows.Forms.CheckBox()
        Me.tabStreamTitles = New System.Windows.Forms.TabPage()
        Me.grLineInTitle = New System.Windows.Forms.GroupBox()
        Me.ckLineInEnable = New System.Windows.Forms.CheckBox()
        Me.txLineInTitle = New System.Windows.Forms.TextBox()
        Me.lbLineInTitle = New System.Windows.Forms.Label()
        Me.grMisc = New System.Windows.Forms.GroupBox()
        Me.lbKeepHistoryDays = New System.Windows.Forms.Label()
        Me.nmHistoryDays = New System.Windows.Forms.NumericUpDown()
        Me.lbKeepHistory = New System.Windows.Forms.Label()
        Me.ckShowInfo = New System.Windows.Forms.CheckBox()
        Me.grTitles = New System.Windows.Forms.GroupBox()
        Me.butHelp = New System.Windows.Forms.Button()
        Me.lsTrackTypes = New System.Windows.Forms.ComboBox()
        Me.butTypeSave = New System.Windows.Forms.Button()
        Me.butTypeColor = New System.Windows.Forms.Button()
        Me.txTypeTitle = New System.Windows.Forms.TextBox()
        Me.grRadioDetails = New System.Windows.Forms.GroupBox()
        Me.txStationSlogan = New System.Windows.Forms.TextBox()
        Me.lbStationSlogan = New System.Windows.Forms.Label()
        Me.txStationName = New System.Windows.Forms.TextBox()
        Me.lbStationName = New System.Windows.Forms.Label()
        Me.tabMisc = New System.Windows.Forms.TabPage()
        Me.GrArtwork = New System.Windows.Forms.GroupBox()
        Me.butArtBrowse = New System.Windows.Forms.Button()
        Me.txArtworkPath = New System.Windows.Forms.TextBox()
        Me.lbArtworkPath = New System.Windows.Forms.Label()
        Me.ckArtwork = New System.Windows.Forms.CheckBox()
        Me.grMainButtons = New System.Windows.Forms.GroupBox()
        Me.cbButton5 = New System.Windows.Forms.ComboBox()
        Me.cbButton4 = New System.Windows.Forms.ComboBox()
        Me.cbButton3 = New System.Windows.Forms.ComboBox()
        Me.cbButton2 = New System.Windows.Forms.ComboBox()
        Me.cbButton1 = New System.Windows.Forms.ComboBox()
        Me.lbButton5 = New System.Windows.Forms.Label()
        Me.lbButton4 = New System.Windows.Forms.Label()
        Me.lbButton3 = New System.Windows.Forms.Label()
        Me.lbButton2 = New System.Windows.Forms.Label()
        Me.lbButton1 = New System.Windows.Forms.Label()
        Me.grPriority = New System.Windows.Forms.GroupBox()
        Me.nmDefaultPriority = New System.Windows.Forms.NumericUpDown()
        Me.lbDefaultPriority = New System.Windows.Forms.Label()
        Me.nmReducePriority = New System.Windows.Forms.NumericUpDown()
        Me.lbOnPlayReduce = New System.Windows.Forms.Label()
        Me.tabPlugins = New System.Windows.Forms.TabPage()
        Me.butShow = New System.Windows.Forms.Button()
        Me.butAbout = New System.Windows.Forms.Button()
        Me.butDescription = New System.Windows.Forms.Button()
        Me.butConfigure = New System.Windows.Forms.Button()
        Me.lsPlugins = New System.Windows.Forms.ListBox()
        Me.bCancelGenSet = New System.Windows.Forms.Button()
        Me.bSaveGenSettings = New System.Windows.Forms.Button()
        Me.label38 = New System.Windows.Forms.Label()
        Me.label39 = New System.Windows.Forms.Label()
        Me.colorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.textBox1 = New System.Windows.Forms.TextBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.textBox2 = New System.Windows.Forms.TextBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.topLabel = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.ckOneInstance = New System.Windows.Forms.CheckBox()
        Me.tabControl1.SuspendLayout()
        Me.tabGeneralSettings.SuspendLayout()
        Me.grOtherSettings.SuspendLayout()
        CType(Me.nmPreload, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmInputBuffer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmMixerBuffer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmBuffer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmSearchResults, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grLang.SuspendLayout()
        Me.tabSoundCards.SuspendLayout()
        Me.grInputSound.SuspendLayout()
        CType(Me.nmInputFadeOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmInputFadeIn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grMixing.SuspendLayout()
        CType(Me.nmVTVolume, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmSweeperSongVolume, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmOverlay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grSoundCards.SuspendLayout()
        Me.tabAutoDJ.SuspendLayout()
        Me.grSilenceRemover.SuspendLayout()
        CType(Me.selDbNext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.selDbOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.selDbIn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grSweeperSettings.SuspendLayout()
        CType(Me.nmSweeperIntro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grRotationRules.SuspendLayout()
        CType(Me.nmArtistRepeat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmTrackRepeat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grAutoDJMain.SuspendLayout()
        CType(Me.nmStopFadeOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.selFadeOutDur, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabStreamTitles.SuspendLayout()
        Me.grLineInTitle.SuspendLayout()
        Me.grMisc.SuspendLayout()
        CType(Me.nmHistoryDays, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grTitles.SuspendLayout()
        Me.grRadioDetails.SuspendLayout()
        Me.tabMisc.SuspendLayout()
        Me.GrArtwork.SuspendLayout()
        Me.grMainButtons.SuspendLayout()
        Me.grPriority.SuspendLayout()
        CType(Me.nmDefaultPriority, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmReducePriority, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPlugins.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabControl1
        '
        Me.tabControl1.Controls.Add(Me.tabGeneralSettings)
        Me.tabControl1.Controls.Add(Me.tabSoundCards)
        Me.tabControl1.Controls.Add(Me.tabAutoDJ)
        Me.tabControl1.Controls.Add(Me.tabStreamTitles)
        Me.tabControl1.Controls.Add(Me.tabMisc)
        Me.tabControl1.Controls.Add(Me.tabPlugins)
        Me.tabControl1.Location = New System.Drawing.Point(9, 55)
        Me.tabControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.tabControl1.Multiline = True
        Me.tabControl1.Name = "tabControl1"
        Me.tabControl1.SelectedIndex = 0
        Me.tabControl1.Size = New System.Drawing.Size(617, 382)
        Me.tabControl1.TabIndex = 0
        '
        'tabGeneralSettings
        '
        Me.tabGeneralSettings.Controls.Add(Me.grOtherSettings)
        Me.tabGeneralSettings.Controls.Add(Me.grLang)
        Me.tabGeneralSettings.Location = New System.Drawing.Point(4, 22)
        Me.tabGeneralSettings.Name = "tabGeneralSettings"
        Me.tabGeneralSettings.Padding = New System.Windows.Forms.Padding(3)
        Me.tabGeneralSettings.Size = New System.Drawing.Size(609, 356)
        Me.tabGeneralSettings.TabIndex = 0
        Me.tabGeneralSettings.Text = "General"
        Me.tabGeneralSettings.UseVisualStyleBackColor = True
        '
        'grOtherSettings
        '
        Me.grOtherSettings.Controls.Add(Me.ckOneInstance)
        Me.grOtherSettings.Controls.Add(Me.lbPreloadSeconds)
        Me.grOtherSettings.Controls.Add(Me.nmPreload)
        Me.grOtherSettings.Controls.Add(Me.lbPreloadTrack)
        Me.grOtherSettings.Controls.Add(Me.ckEnableErrorLog)
        Me.grOtherSettings.Controls.Add(Me.nmInputBuffer)
        Me.grOtherSettings.Controls.Add(Me.lbInputBuffer)
        Me.grOtherSettings.Controls.Add(Me.nmMixerBuffer)
        Me.grOtherSettings.Controls.Add(Me.lbMixerBuffer)
        Me.grOtherSettings.Controls.Add(Me.nmBuffer)
        Me.grOtherSettings.Controls.Add(Me.lbPlaybackBuffer)
        Me.grOtherSettings.Controls.Add(Me.lbRestart)
        Me.grOtherSettings.Controls.Add(Me.lbProgramPriority)
        Me.grOtherSettings.Controls.Add(Me.ckMinimize)
        Me.grOtherSettings.Controls.Add(Me.cbProgramPriority)
        Me.grOtherSettings.Controls.Add(Me.nmSearchResults)
        Me.grOtherSettings.Controls.Add(Me.lbSearchResults)
        Me.grOtherSettings.Controls.Add(Me.ckOnTop)
        Me.grOtherSettings.Location = New System.Drawing.Point(6, 90)
        Me.grOtherSettings.Name = "grOtherSettings"
        Me.grOtherSettings.Size = New System.Drawing.Size(588, 258)
        Me.grOtherSettings.TabIndex = 2
        Me.grOtherSettings.TabStop = False
        Me.grOtherSettings.Text = "Other Settings"
        '
        'lbPreloadSeconds
        '
        Me.lbPreloadSeconds.Location = New System.Drawing.Point(260, 141)
        Me.lbPreloadSeconds.Name = "lbPreloadSeconds"
        Me.lbPreloadSeconds.Size = New System.Drawing.Size(185, 23)
        Me.lbPreloadSeconds.TabIndex = 113
        Me.lbPreloadSeconds.Text = "seconds."
        Me.lbPreloadSeconds.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nmPreload
        '
        Me.nmPreload.Location = New System.Drawing.Point(197, 144)
        Me.nmPreload.Maximum = New Decimal(New Integer() {180, 0, 0, 0})
        Me.nmPreload.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmPreload.Name = "nmPreload"
        Me.nmPreload.Size = New System.Drawing.Size(57, 20)
        Me.nmPreload.TabIndex = 90
        Me.nmPreload.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbPreloadTrack
        '
        Me.lbPreloadTrack.Location = New System.Drawing.Point(6, 141)
        Me.lbPreloadTrack.Name = "lbPreloadTrack"
        Me.lbPreloadTrack.Size = New System.Drawing.Size(185, 23)
        Me.lbPreloadTrack.TabIndex = 112
        Me.lbPreloadTrack.Text = "Preload Next Track at"
        Me.lbPreloadTrack.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ckEnableErrorLog
        '
        Me.ckEnableErrorLog.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckEnableErrorLog.Location = New System.Drawing.Point(6, 168)
        Me.ckEnableErrorLog.Name = "ckEnableErrorLog"
        Me.ckEnableErrorLog.Size = New System.Drawing.Size(206, 24)
        Me.ckEnableErrorLog.TabIndex = 100
        Me.ckEnableErrorLog.Text = "Enable Error Log"
        Me.ckEnableErrorLog.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckEnableErrorLog.UseVisualStyleBackColor = True
        '
        'nmInputBuffer
        '
        Me.nmInputBuffer.Location = New System.Drawing.Point(197, 118)
        Me.nmInputBuffer.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.nmInputBuffer.Minimum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nmInputBuffer.Name = "nmInputBuffer"
        Me.nmInputBuffer.Size = New System.Drawing.Size(57, 20)
        Me.nmInputBuffer.TabIndex = 80
        Me.nmInputBuffer.Value = New Decimal(New Integer() {2000, 0, 0, 0})
        '
        'lbInputBuffer
        '
        Me.lbInputBuffer.Location = New System.Drawing.Point(6, 115)
        Me.lbInputBuffer.Name = "lbInputBuffer"
        Me.lbInputBuffer.Size = New System.Drawing.Size(185, 23)
        Me.lbInputBuffer.TabIndex = 81
        Me.lbInputBuffer.Text = "Input Buffer"
        Me.lbInputBuffer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nmMixerBuffer
        '
        Me.nmMixerBuffer.Location = New System.Drawing.Point(197, 92)
        Me.nmMixerBuffer.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nmMixerBuffer.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmMixerBuffer.Name = "nmMixerBuffer"
        Me.nmMixerBuffer.Size = New System.Drawing.Size(57, 20)
        Me.nmMixerBuffer.TabIndex = 70
        Me.nmMixerBuffer.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'lbMixerBuffer
        '
        Me.lbMixerBuffer.Location = New System.Drawing.Point(6, 89)
        Me.lbMixerBuffer.Name = "lbMixerBuffer"
        Me.lbMixerBuffer.Size = New System.Drawing.Size(185, 23)
        Me.lbMixerBuffer.TabIndex = 79
        Me.lbMixerBuffer.Text = "Mixer Buffer"
        Me.lbMixerBuffer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nmBuffer
        '
        Me.nmBuffer.Location = New System.Drawing.Point(197, 66)
        Me.nmBuffer.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.nmBuffer.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmBuffer.Name = "nmBuffer"
        Me.nmBuffer.Size = New System.Drawing.Size(57, 20)
        Me.nmBuffer.TabIndex = 60
        Me.nmBuffer.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'lbPlaybackBuffer
        '
        Me.lbPlaybackBuffer.Location = New System.Drawing.Point(6, 63)
        Me.lbPlaybackBuffer.Name = "lbPlaybackBuffer"
        Me.lbPlaybackBuffer.Size = New System.Drawing.Size(185, 23)
        Me.lbPlaybackBuffer.TabIndex = 77
        Me.lbPlaybackBuffer.Text = "Playback Buffer (ms)"
        Me.lbPlaybackBuffer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbRestart
        '
        Me.lbRestart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbRestart.Location = New System.Drawing.Point(403, 11)
        Me.lbRestart.Name = "lbRestart"
        Me.lbRestart.Size = New System.Drawing.Size(159, 23)
        Me.lbRestart.TabIndex = 75
        Me.lbRestart.Text = "Restart Required"
        Me.lbRestart.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbProgramPriority
        '
        Me.lbProgramPriority.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbProgramPriority.Location = New System.Drawing.Point(6, 11)
        Me.lbProgramPriority.Name = "lbProgramPriority"
        Me.lbProgramPriority.Size = New System.Drawing.Size(185, 23)
        Me.lbProgramPriority.TabIndex = 74
        Me.lbProgramPriority.Text = "Program Priority"
        Me.lbProgramPriority.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ckMinimize
        '
        Me.ckMinimize.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckMinimize.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ckMinimize.Location = New System.Drawing.Point(6, 228)
        Me.ckMinimize.Name = "ckMinimize"
        Me.ckMinimize.Size = New System.Drawing.Size(206, 24)
        Me.ckMinimize.TabIndex = 120
        Me.ckMinimize.Text = "Minimize to System Tray"
        Me.ckMinimize.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckMinimize.UseVisualStyleBackColor = True
        '
        'cbProgramPriority
        '
        Me.cbProgramPriority.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbProgramPriority.FormattingEnabled = True
        Me.cbProgramPriority.Items.AddRange(New Object() {"Below Normal", "Normal", "Above Normal"})
        Me.cbProgramPriority.Location = New System.Drawing.Point(197, 13)
        Me.cbProgramPriority.Name = "cbProgramPriority"
        Me.cbProgramPriority.Size = New System.Drawing.Size(200, 21)
        Me.cbProgramPriority.TabIndex = 40
        '
        'nmSearchResults
        '
        Me.nmSearchResults.Location = New System.Drawing.Point(197, 40)
        Me.nmSearchResults.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.nmSearchResults.Name = "nmSearchResults"
        Me.nmSearchResults.Size = New System.Drawing.Size(57, 20)
        Me.nmSearchResults.TabIndex = 50
        Me.nmSearchResults.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'lbSearchResults
        '
        Me.lbSearchResults.Location = New System.Drawing.Point(6, 37)
        Me.lbSearchResults.Name = "lbSearchResults"
        Me.lbSearchResults.Size = New System.Drawing.Size(185, 23)
        Me.lbSearchResults.TabIndex = 72
        Me.lbSearchResults.Text = "Search Results"
        Me.lbSearchResults.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ckOnTop
        '
        Me.ckOnTop.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckOnTop.Location = New System.Drawing.Point(6, 198)
        Me.ckOnTop.Name = "ckOnTop"
        Me.ckOnTop.Size = New System.Drawing.Size(206, 24)
        Me.ckOnTop.TabIndex = 110
        Me.ckOnTop.Text = "Always On Top"
        Me.ckOnTop.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckOnTop.UseVisualStyleBackColor = True
        '
        'grLang
        '
        Me.grLang.Controls.Add(Me.butHelpDateTime)
        Me.grLang.Controls.Add(Me.txDateFormat)
        Me.grLang.Controls.Add(Me.lbDateFormat)
        Me.grLang.Controls.Add(Me.lbPreferredLanguage)
        Me.grLang.Controls.Add(Me.cbLanguage)
        Me.grLang.Location = New System.Drawing.Point(6, 6)
        Me.grLang.Name = "grLang"
        Me.grLang.Size = New System.Drawing.Size(588, 78)
        Me.grLang.TabIndex = 1
        Me.grLang.TabStop = False
        Me.grLang.Text = "Language"
        '
        'butHelpDateTime
        '
        Me.butHelpDateTime.Image = My.Resources.ImageResources._16x16Help
        Me.butHelpDateTime.Location = New System.Drawing.Point(403, 39)
        Me.butHelpDateTime.Name = "butHelpDateTime"
        Me.butHelpDateTime.Size = New System.Drawing.Size(25, 25)
        Me.butHelpDateTime.TabIndex = 30
        Me.butHelpDateTime.UseVisualStyleBackColor = True
        '
        'txDateFormat
        '
        Me.txDateFormat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txDateFormat.Location = New System.Drawing.Point(197, 42)
        Me.txDateFormat.Name = "txDateFormat"
        Me.txDateFormat.Size = New System.Drawing.Size(200, 20)
        Me.txDateFormat.TabIndex = 20
        Me.txDateFormat.Text = "dddd d MMMM yyyy"
        '
        'lbDateFormat
        '
        Me.lbDateFormat.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbDateFormat.Location = New System.Drawing.Point(-13, 39)
        Me.lbDateFormat.Name = "lbDateFormat"
        Me.lbDateFormat.Size = New System.Drawing.Size(185, 23)
        Me.lbDateFormat.TabIndex = 73
        Me.lbDateFormat.Text = "Date Format"
        Me.lbDateFormat.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbPreferredLanguage
        '
        Me.lbPreferredLanguage.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbPreferredLanguage.Location = New System.Drawing.Point(6, 13)
        Me.lbPreferredLanguage.Name = "lbPreferredLanguage"
        Me.lbPreferredLanguage.Size = New System.Drawing.Size(185, 23)
        Me.lbPreferredLanguage.TabIndex = 72
        Me.lbPreferredLanguage.Text = "Preferred Language"
        Me.lbPreferredLanguage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbLanguage
        '
        Me.cbLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLanguage.FormattingEnabled = True
        Me.cbLanguage.Location = New System.Drawing.Point(197, 15)
        Me.cbLanguage.Name = "cbLanguage"
        Me.cbLanguage.Size = New System.Drawing.Size(200, 21)
        Me.cbLanguage.TabIndex = 10
        '
        'tabSoundCards
        '
        Me.tabSoundCards.AutoScroll = True
        Me.tabSoundCards.Controls.Add(Me.grInputSound)
        Me.tabSoundCards.Controls.Add(Me.grMixing)
        Me.tabSoundCards.Controls.Add(Me.grSoundCards)
        Me.tabSoundCards.Location = New System.Drawing.Point(4, 22)
        Me.tabSoundCards.Margin = New System.Windows.Forms.Padding(0)
        Me.tabSoundCards.Name = "tabSoundCards"
        Me.tabSoundCards.Size = New System.Drawing.Size(609, 356)
        Me.tabSoundCards.TabIndex = 7
        Me.tabSoundCards.Text = "Sound Cards"
        Me.tabSoundCards.UseVisualStyleBackColor = True
        '
        'grInputSound
        '
        Me.grInputSound.Controls.Add(Me.nmInputFadeOut)
        Me.grInputSound.Controls.Add(Me.lbInputFadeOut)
        Me.grInputSound.Controls.Add(Me.nmInputFadeIn)
        Me.grInputSound.Controls.Add(Me.lbInputFadeIn)
        Me.grInputSound.Controls.Add(Me.cbInputSound)
        Me.grInputSound.Controls.Add(Me.lbInputCard)
        Me.grInputSound.Controls.Add(Me.cbInputChannel)
        Me.grInputSound.Controls.Add(Me.ckFade2Input)
        Me.grInputSound.Location = New System.Drawing.Point(6, 306)
        Me.grInputSound.Name = "grInputSound"
        Me.grInputSound.Size = New System.Drawing.Size(580, 119)
        Me.grInputSound.TabIndex = 95
        Me.grInputSound.TabStop = False
        Me.grInputSound.Text = "Input Soudcard Settings"
        '
        'nmInputFadeOut
        '
        Me.nmInputFadeOut.Location = New System.Drawing.Point(185, 68)
        Me.nmInputFadeOut.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nmInputFadeOut.Name = "nmInputFadeOut"
        Me.nmInputFadeOut.Size = New System.Drawing.Size(57, 20)
        Me.nmInputFadeOut.TabIndex = 240
        Me.nmInputFadeOut.Value = New Decimal(New Integer() {2500, 0, 0, 0})
        '
        'lbInputFadeOut
        '
        Me.lbInputFadeOut.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbInputFadeOut.Location = New System.Drawing.Point(6, 67)
        Me.lbInputFadeOut.Name = "lbInputFadeOut"
        Me.lbInputFadeOut.Size = New System.Drawing.Size(173, 18)
        Me.lbInputFadeOut.TabIndex = 262
        Me.lbInputFadeOut.Text = "Input Fade Out"
        Me.lbInputFadeOut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nmInputFadeIn
        '
        Me.nmInputFadeIn.Location = New System.Drawing.Point(185, 42)
        Me.nmInputFadeIn.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nmInputFadeIn.Name = "nmInputFadeIn"
        Me.nmInputFadeIn.Size = New System.Drawing.Size(57, 20)
        Me.nmInputFadeIn.TabIndex = 230
        '
        'lbInputFadeIn
        '
        Me.lbInputFadeIn.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbInputFadeIn.Location = New System.Drawing.Point(6, 41)
        Me.lbInputFadeIn.Name = "lbInputFadeIn"
        Me.lbInputFadeIn.Size = New System.Drawing.Size(173, 18)
        Me.lbInputFadeIn.TabIndex = 261
        Me.lbInputFadeIn.Text = "Input Fade In"
        Me.lbInputFadeIn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbInputSound
        '
        Me.cbInputSound.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbInputSound.FormattingEnabled = True
        Me.cbInputSound.Location = New System.Drawing.Point(185, 15)
        Me.cbInputSound.Name = "cbInputSound"
        Me.cbInputSound.Size = New System.Drawing.Size(240, 21)
        Me.cbInputSound.TabIndex = 210
        '
        'lbInputCard
        '
        Me.lbInputCard.AutoEllipsis = True
        Me.lbInputCard.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbInputCard.Location = New System.Drawing.Point(6, 13)
        Me.lbInputCard.Name = "lbInputCard"
        Me.lbInputCard.Size = New System.Drawing.Size(173, 23)
        Me.lbInputCard.TabIndex = 25
        Me.lbInputCard.Text = "Input Soundcard"
        Me.lbInputCard.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbInputCard.UseMnemonic = False
        '
        'cbInputChannel
        '
        Me.cbInputChannel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbInputChannel.FormattingEnabled = True
        Me.cbInputChannel.Location = New System.Drawing.Point(431, 15)
        Me.cbInputChannel.Name = "cbInputChannel"
        Me.cbInputChannel.Size = New System.Drawing.Size(138, 21)
        Me.cbInputChannel.TabIndex = 220
        '
        'ckFade2Input
        '
        Me.ckFade2Input.AutoEllipsis = True
        Me.ckFade2Input.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckFade2Input.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ckFade2Input.Location = New System.Drawing.Point(6, 94)
        Me.ckFade2Input.Name = "ckFade2Input"
        Me.ckFade2Input.Size = New System.Drawing.Size(193, 24)
        Me.ckFade2Input.TabIndex = 250
        Me.ckFade2Input.Text = "Fade Music When Active?"
        Me.ckFade2Input.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckFade2Input.UseMnemonic = False
        Me.ckFade2Input.UseVisualStyleBackColor = True
        '
        'grMixing
        '
        Me.grMixing.Controls.Add(Me.lbVTVolDescription)
        Me.grMixing.Controls.Add(Me.nmVTVolume)
        Me.grMixing.Controls.Add(Me.lbOnVTVol)
        Me.grMixing.Controls.Add(Me.lbSetSongVolInfo)
        Me.grMixing.Controls.Add(Me.nmSweeperSongVolume)
        Me.grMixing.Controls.Add(Me.lbSetSongVol)
        Me.grMixing.Controls.Add(Me.lbOverlayDescription)
        Me.grMixing.Controls.Add(Me.nmOverlay)
        Me.grMixing.Controls.Add(Me.lbOverlay)
        Me.grMixing.Location = New System.Drawing.Point(6, 431)
        Me.grMixing.Name = "grMixing"
        Me.grMixing.Size = New System.Drawing.Size(580, 96)
        Me.grMixing.TabIndex = 8
        Me.grMixing.TabStop = False
        Me.grMixing.Text = "Mixing Settings"
        '
        'lbVTVolDescription
        '
        Me.lbVTVolDescription.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbVTVolDescription.Location = New System.Drawing.Point(248, 69)
        Me.lbVTVolDescription.Name = "lbVTVolDescription"
        Me.lbVTVolDescription.Size = New System.Drawing.Size(320, 18)
        Me.lbVTVolDescription.TabIndex = 138
        Me.lbVTVolDescription.Text = "when playing VT. (0 is mute and 10 is maximum)"
        Me.lbVTVolDescription.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nmVTVolume
        '
        Me.nmVTVolume.Location = New System.Drawing.Point(185, 70)
        Me.nmVTVolume.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nmVTVolume.Name = "nmVTVolume"
        Me.nmVTVolume.Size = New System.Drawing.Size(57, 20)
        Me.nmVTVolume.TabIndex = 280
        Me.nmVTVolume.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'lbOnVTVol
        '
        Me.lbOnVTVol.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbOnVTVol.Location = New System.Drawing.Point(6, 69)
        Me.lbOnVTVol.Name = "lbOnVTVol"
        Me.lbOnVTVol.Size = New System.Drawing.Size(173, 18)
        Me.lbOnVTVol.TabIndex = 137
        Me.lbOnVTVol.Text = "Set the song volume to"
        Me.lbOnVTVol.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbSetSongVolInfo
        '
        Me.lbSetSongVolInfo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbSetSongVolInfo.Location = New System.Drawing.Point(248, 44)
        Me.lbSetSongVolInfo.Name = "lbSetSongVolInfo"
        Me.lbSetSongVolInfo.Size = New System.Drawing.Size(320, 18)
        Me.lbSetSongVolInfo.TabIndex = 135
        Me.lbSetSongVolInfo.Text = "when playing sweepers. (0 is mute and 10 is maximum)"
        Me.lbSetSongVolInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nmSweeperSongVolume
        '
        Me.nmSweeperSongVolume.Location = New System.Drawing.Point(185, 45)
        Me.nmSweeperSongVolume.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nmSweeperSongVolume.Name = "nmSweeperSongVolume"
        Me.nmSweeperSongVolume.Size = New System.Drawing.Size(57, 20)
        Me.nmSweeperSongVolume.TabIndex = 270
        Me.nmSweeperSongVolume.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'lbSetSongVol
        '
        Me.lbSetSongVol.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbSetSongVol.Location = New System.Drawing.Point(6, 44)
        Me.lbSetSongVol.Name = "lbSetSongVol"
        Me.lbSetSongVol.Size = New System.Drawing.Size(173, 18)
        Me.lbSetSongVol.TabIndex = 134
        Me.lbSetSongVol.Text = "Set the song volume to"
        Me.lbSetSongVol.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbOverlayDescription
        '
        Me.lbOverlayDescription.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbOverlayDescription.Location = New System.Drawing.Point(248, 18)
        Me.lbOverlayDescription.Name = "lbOverlayDescription"
        Me.lbOverlayDescription.Size = New System.Drawing.Size(320, 18)
        Me.lbOverlayDescription.TabIndex = 132
        Me.lbOverlayDescription.Text = "when playing overlay files. (0 is mute and 10 is maximum)"
        Me.lbOverlayDescription.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nmOverlay
        '
        Me.nmOverlay.Location = New System.Drawing.Point(185, 19)
        Me.nmOverlay.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nmOverlay.Name = "nmOverlay"
        Me.nmOverlay.Size = New System.Drawing.Size(57, 20)
        Me.nmOverlay.TabIndex = 260
        Me.nmOverlay.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'lbOverlay
        '
        Me.lbOverlay.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbOverlay.Location = New System.Drawing.Point(6, 18)
        Me.lbOverlay.Name = "lbOverlay"
        Me.lbOverlay.Size = New System.Drawing.Size(173, 18)
        Me.lbOverlay.TabIndex = 131
        Me.lbOverlay.Text = "Set the song volume to"
        Me.lbOverlay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grSoundCards
        '
        Me.grSoundCards.Controls.Add(Me.cbAux5Channel)
        Me.grSoundCards.Controls.Add(Me.lbScAux5)
        Me.grSoundCards.Controls.Add(Me.cbAux5Card)
        Me.grSoundCards.Controls.Add(Me.cbAux4Channel)
        Me.grSoundCards.Controls.Add(Me.lbScAux4)
        Me.grSoundCards.Controls.Add(Me.cbAux4Card)
        Me.grSoundCards.Controls.Add(Me.cbAux3Channel)
        Me.grSoundCards.Controls.Add(Me.lbScAux3)
        Me.grSoundCards.Controls.Add(Me.cbAux3Card)
        Me.grSoundCards.Controls.Add(Me.cbAux2Channel)
        Me.grSoundCards.Controls.Add(Me.lbScAux2)
        Me.grSoundCards.Controls.Add(Me.cbAux2Card)
        Me.grSoundCards.Controls.Add(Me.cbCartsChannel)
        Me.grSoundCards.Controls.Add(Me.lbCartsSoundCard)
        Me.grSoundCards.Controls.Add(Me.cbCarts)
        Me.grSoundCards.Controls.Add(Me.cbVTChannel)
        Me.grSoundCards.Controls.Add(Me.lbVTSoundCard)
        Me.grSoundCards.Controls.Add(Me.cbVT)
        Me.grSoundCards.Controls.Add(Me.cbMonitorChannel)
        Me.grSoundCards.Controls.Add(Me.cbAux1Channel)
        Me.grSoundCards.Controls.Add(Me.cbSweeperChannel)
        Me.grSoundCards.Controls.Add(Me.cbMainChannel)
        Me.grSoundCards.Controls.Add(Me.lbScAux1)
        Me.grSoundCards.Controls.Add(Me.cbAux1Card)
        Me.grSoundCards.Controls.Add(Me.lbSwSoundCard)
        Me.grSoundCards.Controls.Add(Me.cbSweeperCard)
        Me.grSoundCards.Controls.Add(Me.lbMonitorSoundCard)
        Me.grSoundCards.Controls.Add(Me.cbCueSoundcard)
        Me.grSoundCards.Controls.Add(Me.lbMainSoundCard)
        Me.grSoundCards.Controls.Add(Me.cbMainSoundcard)
        Me.grSoundCards.Location = New System.Drawing.Point(6, 6)
        Me.grSoundCards.Name = "grSoundCards"
        Me.grSoundCards.Size = New System.Drawing.Size(580, 294)
        Me.grSoundCards.TabIndex = 2
        Me.grSoundCards.TabStop = False
        Me.grSoundCards.Text = "Output Sound Card Settings"
        '
        'cbAux5Channel
        '
        Me.cbAux5Channel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAux5Channel.FormattingEnabled = True
        Me.cbAux5Channel.Items.AddRange(New Object() {"Front Speakers", "Rear Speakers", "CEN/LFE Speakers"})
        Me.cbAux5Channel.Location = New System.Drawing.Point(431, 261)
        Me.cbAux5Channel.Name = "cbAux5Channel"
        Me.cbAux5Channel.Size = New System.Drawing.Size(138, 21)
        Me.cbAux5Channel.TabIndex = 200
        '
        'lbScAux5
        '
        Me.lbScAux5.AutoEllipsis = True
        Me.lbScAux5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbScAux5.Location = New System.Drawing.Point(6, 259)
        Me.lbScAux5.Name = "lbScAux5"
        Me.lbScAux5.Size = New System.Drawing.Size(173, 23)
        Me.lbScAux5.TabIndex = 113
        Me.lbScAux5.Text = "Aux Player 4"
        Me.lbScAux5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbScAux5.UseMnemonic = False
        '
        'cbAux5Card
        '
        Me.cbAux5Card.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAux5Card.FormattingEnabled = True
        Me.cbAux5Card.Location = New System.Drawing.Point(185, 261)
        Me.cbAux5Card.Name = "cbAux5Card"
        Me.cbAux5Card.Size = New System.Drawing.Size(240, 21)
        Me.cbAux5Card.TabIndex = 190
        '
        'cbAux4Channel
        '
        Me.cbAux4Channel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAux4Channel.FormattingEnabled = True
        Me.cbAux4Channel.Items.AddRange(New Object() {"Front Speakers", "Rear Speakers", "CEN/LFE Speakers"})
        Me.cbAux4Channel.Location = New System.Drawing.Point(431, 234)
        Me.cbAux4Channel.Name = "cbAux4Channel"
        Me.cbAux4Channel.Size = New System.Drawing.Size(138, 21)
        Me.cbAux4Channel.TabIndex = 180
        '
        'lbScAux4
        '
        Me.lbScAux4.AutoEllipsis = True
        Me.lbScAux4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbScAux4.Location = New System.Drawing.Point(6, 232)
        Me.lbScAux4.Name = "lbScAux4"
        Me.lbScAux4.Size = New System.Drawing.Size(173, 23)
        Me.lbScAux4.TabIndex = 110
        Me.lbScAux4.Text = "Aux Player 4"
        Me.lbScAux4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbScAux4.UseMnemonic = False
        '
        'cbAux4Card
        '
        Me.cbAux4Card.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAux4Card.FormattingEnabled = True
        Me.cbAux4Card.Location = New System.Drawing.Point(185, 234)
        Me.cbAux4Card.Name = "cbAux4Card"
        Me.cbAux4Card.Size = New System.Drawing.Size(240, 21)
        Me.cbAux4Card.TabIndex = 170
        '
        'cbAux3Channel
        '
        Me.cbAux3Channel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAux3Channel.FormattingEnabled = True
        Me.cbAux3Channel.Items.AddRange(New Object() {"Front Speakers", "Rear Speakers", "CEN/LFE Speakers"})
        Me.cbAux3Channel.Location = New System.Drawing.Point(431, 207)
        Me.cbAux3Channel.Name = "cbAux3Channel"
        Me.cbAux3Channel.Size = New System.Drawing.Size(138, 21)
        Me.cbAux3Channel.TabIndex = 160
        '
        'lbScAux3
        '
        Me.lbScAux3.AutoEllipsis = True
        Me.lbScAux3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbScAux3.Location = New System.Drawing.Point(6, 205)
        Me.lbScAux3.Name = "lbScAux3"
        Me.lbScAux3.Size = New System.Drawing.Size(173, 23)
        Me.lbScAux3.TabIndex = 107
        Me.lbScAux3.Text = "Aux Player 3"
        Me.lbScAux3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbScAux3.UseMnemonic = False
        '
        'cbAux3Card
        '
        Me.cbAux3Card.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAux3Card.FormattingEnabled = True
        Me.cbAux3Card.Location = New System.Drawing.Point(185, 207)
        Me.cbAux3Card.Name = "cbAux3Card"
        Me.cbAux3Card.Size = New System.Drawing.Size(240, 21)
        Me.cbAux3Card.TabIndex = 150
        '
        'cbAux2Channel
        '
        Me.cbAux2Channel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAux2Channel.FormattingEnabled = True
        Me.cbAux2Channel.Items.AddRange(New Object() {"Front Speakers", "Rear Speakers", "CEN/LFE Speakers"})
        Me.cbAux2Channel.Location = New System.Drawing.Point(431, 180)
        Me.cbAux2Channel.Name = "cbAux2Channel"
        Me.cbAux2Channel.Size = New System.Drawing.Size(138, 21)
        Me.cbAux2Channel.TabIndex = 140
        '
        'lbScAux2
        '
        Me.lbScAux2.AutoEllipsis = True
        Me.lbScAux2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbScAux2.Location = New System.Drawing.Point(6, 178)
        Me.lbScAux2.Name = "lbScAux2"
        Me.lbScAux2.Size = New System.Drawing.Size(173, 23)
        Me.lbScAux2.TabIndex = 104
        Me.lbScAux2.Text = "Aux Player 2"
        Me.lbScAux2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbScAux2.UseMnemonic = False
        '
        'cbAux2Card
        '
        Me.cbAux2Card.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAux2Card.FormattingEnabled = True
        Me.cbAux2Card.Location = New System.Drawing.Point(185, 180)
        Me.cbAux2Card.Name = "cbAux2Card"
        Me.cbAux2Card.Size = New System.Drawing.Size(240, 21)
        Me.cbAux2Card.TabIndex = 130
        '
        'cbCartsChannel
        '
        Me.cbCartsChannel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCartsChannel.FormattingEnabled = True
        Me.cbCartsChannel.Items.AddRange(New Object() {"Front Speakers", "Rear Speakers", "CEN/LFE Speakers"})
        Me.cbCartsChannel.Location = New System.Drawing.Point(431, 126)
        Me.cbCartsChannel.Name = "cbCartsChannel"
        Me.cbCartsChannel.Size = New System.Drawing.Size(138, 21)
        Me.cbCartsChannel.TabIndex = 100
        '
        'lbCartsSoundCard
        '
        Me.lbCartsSoundCard.AutoEllipsis = True
        Me.lbCartsSoundCard.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbCartsSoundCard.Location = New System.Drawing.Point(6, 124)
        Me.lbCartsSoundCard.Name = "lbCartsSoundCard"
        Me.lbCartsSoundCard.Size = New System.Drawing.Size(173, 23)
        Me.lbCartsSoundCard.TabIndex = 101
        Me.lbCartsSoundCard.Text = "Carts"
        Me.lbCartsSoundCard.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbCartsSoundCard.UseMnemonic = False
        '
        'cbCarts
        '
        Me.cbCarts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCarts.FormattingEnabled = True
        Me.cbCarts.Location = New System.Drawing.Point(185, 126)
        Me.cbCarts.Name = "cbCarts"
        Me.cbCarts.Size = New System.Drawing.Size(240, 21)
        Me.cbCarts.TabIndex = 90
        '
        'cbVTChannel
        '
        Me.cbVTChannel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbVTChannel.FormattingEnabled = True
        Me.cbVTChannel.Items.AddRange(New Object() {"Front Speakers", "Rear Speakers", "CEN/LFE Speakers"})
        Me.cbVTChannel.Location = New System.Drawing.Point(431, 99)
        Me.cbVTChannel.Name = "cbVTChannel"
        Me.cbVTChannel.Size = New System.Drawing.Size(138, 21)
        Me.cbVTChannel.TabIndex = 80
        '
        'lbVTSoundCard
        '
        Me.lbVTSoundCard.AutoEllipsis = True
        Me.lbVTSoundCard.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbVTSoundCard.Location = New System.Drawing.Point(6, 97)
        Me.lbVTSoundCard.Name = "lbVTSoundCard"
        Me.lbVTSoundCard.Size = New System.Drawing.Size(173, 23)
        Me.lbVTSoundCard.TabIndex = 98
        Me.lbVTSoundCard.Text = "Voicetrack"
        Me.lbVTSoundCard.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbVTSoundCard.UseMnemonic = False
        '
        'cbVT
        '
        Me.cbVT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbVT.FormattingEnabled = True
        Me.cbVT.Location = New System.Drawing.Point(185, 99)
        Me.cbVT.Name = "cbVT"
        Me.cbVT.Size = New System.Drawing.Size(240, 21)
        Me.cbVT.TabIndex = 70
        '
        'cbMonitorChannel
        '
        Me.cbMonitorChannel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMonitorChannel.FormattingEnabled = True
        Me.cbMonitorChannel.Items.AddRange(New Object() {"Front Speakers", "Rear Speakers", "CEN/LFE Speakers"})
        Me.cbMonitorChannel.Location = New System.Drawing.Point(431, 45)
        Me.cbMonitorChannel.Name = "cbMonitorChannel"
        Me.cbMonitorChannel.Size = New System.Drawing.Size(138, 21)
        Me.cbMonitorChannel.TabIndex = 40
        '
        'cbAux1Channel
        '
        Me.cbAux1Channel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAux1Channel.FormattingEnabled = True
        Me.cbAux1Channel.Items.AddRange(New Object() {"Front Speakers", "Rear Speakers", "CEN/LFE Speakers"})
        Me.cbAux1Channel.Location = New System.Drawing.Point(431, 153)
        Me.cbAux1Channel.Name = "cbAux1Channel"
        Me.cbAux1Channel.Size = New System.Drawing.Size(138, 21)
        Me.cbAux1Channel.TabIndex = 120
        '
        'cbSweeperChannel
        '
        Me.cbSweeperChannel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSweeperChannel.FormattingEnabled = True
        Me.cbSweeperChannel.Items.AddRange(New Object() {"Front Speakers", "Rear Speakers", "CEN/LFE Speakers"})
        Me.cbSweeperChannel.Location = New System.Drawing.Point(431, 72)
        Me.cbSweeperChannel.Name = "cbSweeperChannel"
        Me.cbSweeperChannel.Size = New System.Drawing.Size(138, 21)
        Me.cbSweeperChannel.TabIndex = 60
        '
        'cbMainChannel
        '
        Me.cbMainChannel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMainChannel.FormattingEnabled = True
        Me.cbMainChannel.Items.AddRange(New Object() {"Front Speakers", "Rear Speakers", "CEN/LFE Speakers"})
        Me.cbMainChannel.Location = New System.Drawing.Point(431, 18)
        Me.cbMainChannel.Name = "cbMainChannel"
        Me.cbMainChannel.Size = New System.Drawing.Size(138, 21)
        Me.cbMainChannel.TabIndex = 20
        '
        'lbScAux1
        '
        Me.lbScAux1.AutoEllipsis = True
        Me.lbScAux1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbScAux1.Location = New System.Drawing.Point(6, 151)
        Me.lbScAux1.Name = "lbScAux1"
        Me.lbScAux1.Size = New System.Drawing.Size(173, 23)
        Me.lbScAux1.TabIndex = 95
        Me.lbScAux1.Text = "Aux Player 1"
        Me.lbScAux1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbScAux1.UseMnemonic = False
        '
        'cbAux1Card
        '
        Me.cbAux1Card.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAux1Card.FormattingEnabled = True
        Me.cbAux1Card.Location = New System.Drawing.Point(185, 153)
        Me.cbAux1Card.Name = "cbAux1Card"
        Me.cbAux1Card.Size = New System.Drawing.Size(240, 21)
        Me.cbAux1Card.TabIndex = 110
        '
        'lbSwSoundCard
        '
        Me.lbSwSoundCard.AutoEllipsis = True
        Me.lbSwSoundCard.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbSwSoundCard.Location = New System.Drawing.Point(6, 70)
        Me.lbSwSoundCard.Name = "lbSwSoundCard"
        Me.lbSwSoundCard.Size = New System.Drawing.Size(173, 23)
        Me.lbSwSoundCard.TabIndex = 23
        Me.lbSwSoundCard.Text = "Sweeper"
        Me.lbSwSoundCard.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbSwSoundCard.UseMnemonic = False
        '
        'cbSweeperCard
        '
        Me.cbSweeperCard.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSweeperCard.FormattingEnabled = True
        Me.cbSweeperCard.Location = New System.Drawing.Point(185, 72)
        Me.cbSweeperCard.Name = "cbSweeperCard"
        Me.cbSweeperCard.Size = New System.Drawing.Size(240, 21)
        Me.cbSweeperCard.TabIndex = 50
        '
        'lbMonitorSoundCard
        '
        Me.lbMonitorSoundCard.AutoEllipsis = True
        Me.lbMonitorSoundCard.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbMonitorSoundCard.Location = New System.Drawing.Point(6, 43)
        Me.lbMonitorSoundCard.Name = "lbMonitorSoundCard"
        Me.lbMonitorSoundCard.Size = New System.Drawing.Size(173, 23)
        Me.lbMonitorSoundCard.TabIndex = 3
        Me.lbMonitorSoundCard.Text = "Monitor Soundcard"
        Me.lbMonitorSoundCard.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbMonitorSoundCard.UseMnemonic = False
        '
        'cbCueSoundcard
        '
        Me.cbCueSoundcard.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCueSoundcard.FormattingEnabled = True
        Me.cbCueSoundcard.Location = New System.Drawing.Point(185, 45)
        Me.cbCueSoundcard.Name = "cbCueSoundcard"
        Me.cbCueSoundcard.Size = New System.Drawing.Size(240, 21)
        Me.cbCueSoundcard.TabIndex = 30
        '
        'lbMainSoundCard
        '
        Me.lbMainSoundCard.AutoEllipsis = True
        Me.lbMainSoundCard.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbMainSoundCard.Location = New System.Drawing.Point(6, 16)
        Me.lbMainSoundCard.Name = "lbMainSoundCard"
        Me.lbMainSoundCard.Size = New System.Drawing.Size(173, 23)
        Me.lbMainSoundCard.TabIndex = 1
        Me.lbMainSoundCard.Text = "Main"
        Me.lbMainSoundCard.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbMainSoundCard.UseMnemonic = False
        '
        'cbMainSoundcard
        '
        Me.cbMainSoundcard.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMainSoundcard.FormattingEnabled = True
        Me.cbMainSoundcard.Location = New System.Drawing.Point(185, 18)
        Me.cbMainSoundcard.Name = "cbMainSoundcard"
        Me.cbMainSoundcard.Size = New System.Drawing.Size(240, 21)
        Me.cbMainSoundcard.TabIndex = 10
        '
        'tabAutoDJ
        '
        Me.tabAutoDJ.AutoScroll = True
        Me.tabAutoDJ.Controls.Add(Me.grSilenceRemover)
        Me.tabAutoDJ.Controls.Add(Me.grSweeperSettings)
        Me.tabAutoDJ.Controls.Add(Me.grRotationRules)
        Me.tabAutoDJ.Controls.Add(Me.grAutoDJMain)
        Me.tabAutoDJ.Location = New System.Drawing.Point(4, 22)
        Me.tabAutoDJ.Margin = New System.Windows.Forms.Padding(0)
        Me.tabAutoDJ.Name = "tabAutoDJ"
        Me.tabAutoDJ.Size = New System.Drawing.Size(609, 356)
        Me.tabAutoDJ.TabIndex = 8
        Me.tabAutoDJ.Text = "Auto DJ"
        Me.tabAutoDJ.UseVisualStyleBackColor = True
        '
        'grSilenceRemover
        '
        Me.grSilenceRemover.Controls.Add(Me.lbNextStartDB)
        Me.grSilenceRemover.Controls.Add(Me.lbNextStart)
        Me.grSilenceRemover.Controls.Add(Me.selDbNext)
        Me.grSilenceRemover.Controls.Add(Me.lbEndLevelDB)
        Me.grSilenceRemover.Controls.Add(Me.lbStartLevelDB)
        Me.grSilenceRemover.Controls.Add(Me.lbEndLevel)
        Me.grSilenceRemover.Controls.Add(Me.selDbOut)
        Me.grSilenceRemover.Controls.Add(Me.selDbIn)
        Me.grSilenceRemover.Controls.Add(Me.lbStartLevelThr)
        Me.grSilenceRemover.Controls.Add(Me.ckSilenceRemover)
        Me.grSilenceRemover.Location = New System.Drawing.Point(6, 392)
        Me.grSilenceRemover.Name = "grSilenceRemover"
        Me.grSilenceRemover.Size = New System.Drawing.Size(580, 93)
        Me.grSilenceRemover.TabIndex = 12
        Me.grSilenceRemover.TabStop = False
        Me.grSilenceRemover.Text = "Silence Remover"
        '
        'lbNextStartDB
        '
        Me.lbNextStartDB.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbNextStartDB.Location = New System.Drawing.Point(261, 38)
        Me.lbNextStartDB.Name = "lbNextStartDB"
        Me.lbNextStartDB.Size = New System.Drawing.Size(36, 23)
        Me.lbNextStartDB.TabIndex = 92
        Me.lbNextStartDB.Text = "db"
        Me.lbNextStartDB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbNextStart
        '
        Me.lbNextStart.AutoEllipsis = True
        Me.lbNextStart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbNextStart.Location = New System.Drawing.Point(6, 38)
        Me.lbNextStart.Name = "lbNextStart"
        Me.lbNextStart.Size = New System.Drawing.Size(185, 23)
        Me.lbNextStart.TabIndex = 91
        Me.lbNextStart.Text = "Next Track Start threshold"
        Me.lbNextStart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbNextStart.UseMnemonic = False
        '
        'selDbNext
        '
        Me.selDbNext.Location = New System.Drawing.Point(197, 41)
        Me.selDbNext.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.selDbNext.Name = "selDbNext"
        Me.selDbNext.Size = New System.Drawing.Size(57, 20)
        Me.selDbNext.TabIndex = 130
        Me.selDbNext.Value = New Decimal(New Integer() {5, 0, 0, -2147483648})
        '
        'lbEndLevelDB
        '
        Me.lbEndLevelDB.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbEndLevelDB.Location = New System.Drawing.Point(261, 64)
        Me.lbEndLevelDB.Name = "lbEndLevelDB"
        Me.lbEndLevelDB.Size = New System.Drawing.Size(36, 23)
        Me.lbEndLevelDB.TabIndex = 39
        Me.lbEndLevelDB.Text = "db"
        Me.lbEndLevelDB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbStartLevelDB
        '
        Me.lbStartLevelDB.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbStartLevelDB.Location = New System.Drawing.Point(261, 12)
        Me.lbStartLevelDB.Name = "lbStartLevelDB"
        Me.lbStartLevelDB.Size = New System.Drawing.Size(36, 23)
        Me.lbStartLevelDB.TabIndex = 38
        Me.lbStartLevelDB.Text = "db"
        Me.lbStartLevelDB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbEndLevel
        '
        Me.lbEndLevel.AutoEllipsis = True
        Me.lbEndLevel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbEndLevel.Location = New System.Drawing.Point(6, 64)
        Me.lbEndLevel.Name = "lbEndLevel"
        Me.lbEndLevel.Size = New System.Drawing.Size(185, 23)
        Me.lbEndLevel.TabIndex = 35
        Me.lbEndLevel.Text = "End level threshold"
        Me.lbEndLevel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbEndLevel.UseMnemonic = False
        '
        'selDbOut
        '
        Me.selDbOut.Location = New System.Drawing.Point(197, 67)
        Me.selDbOut.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.selDbOut.Name = "selDbOut"
        Me.selDbOut.Size = New System.Drawing.Size(57, 20)
        Me.selDbOut.TabIndex = 140
        Me.selDbOut.Value = New Decimal(New Integer() {30, 0, 0, -2147483648})
        '
        'selDbIn
        '
        Me.selDbIn.Location = New System.Drawing.Point(197, 15)
        Me.selDbIn.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.selDbIn.Name = "selDbIn"
        Me.selDbIn.Size = New System.Drawing.Size(57, 20)
        Me.selDbIn.TabIndex = 120
        Me.selDbIn.Value = New Decimal(New Integer() {24, 0, 0, -2147483648})
        '
        'lbStartLevelThr
        '
        Me.lbStartLevelThr.AutoEllipsis = True
        Me.lbStartLevelThr.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbStartLevelThr.Location = New System.Drawing.Point(6, 12)
        Me.lbStartLevelThr.Name = "lbStartLevelThr"
        Me.lbStartLevelThr.Size = New System.Drawing.Size(185, 23)
        Me.lbStartLevelThr.TabIndex = 2
        Me.lbStartLevelThr.Text = "Start level threshold"
        Me.lbStartLevelThr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbStartLevelThr.UseMnemonic = False
        '
        'ckSilenceRemover
        '
        Me.ckSilenceRemover.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckSilenceRemover.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ckSilenceRemover.Location = New System.Drawing.Point(446, 11)
        Me.ckSilenceRemover.Name = "ckSilenceRemover"
        Me.ckSilenceRemover.Size = New System.Drawing.Size(128, 24)
        Me.ckSilenceRemover.TabIndex = 110
        Me.ckSilenceRemover.Text = "Enabled"
        Me.ckSilenceRemover.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckSilenceRemover.UseVisualStyleBackColor = True
        '
        'grSweeperSettings
        '
        Me.grSweeperSettings.Controls.Add(Me.ckSweeperFit)
        Me.grSweeperSettings.Controls.Add(Me.lbIfSongIntro)
        Me.grSweeperSettings.Controls.Add(Me.lbIfSongIntroInfo)
        Me.grSweeperSettings.Controls.Add(Me.nmSweeperIntro)
        Me.grSweeperSettings.Location = New System.Drawing.Point(6, 314)
        Me.grSweeperSettings.Name = "grSweeperSettings"
        Me.grSweeperSettings.Size = New System.Drawing.Size(580, 72)
        Me.grSweeperSettings.TabIndex = 11
        Me.grSweeperSettings.TabStop = False
        Me.grSweeperSettings.Text = "Sweeper Settings"
        '
        'ckSweeperFit
        '
        Me.ckSweeperFit.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckSweeperFit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ckSweeperFit.Location = New System.Drawing.Point(9, 43)
        Me.ckSweeperFit.Name = "ckSweeperFit"
        Me.ckSweeperFit.Size = New System.Drawing.Size(202, 23)
        Me.ckSweeperFit.TabIndex = 100
        Me.ckSweeperFit.Text = "Fit Sweeper"
        Me.ckSweeperFit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckSweeperFit.UseVisualStyleBackColor = True
        '
        'lbIfSongIntro
        '
        Me.lbIfSongIntro.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbIfSongIntro.Location = New System.Drawing.Point(6, 14)
        Me.lbIfSongIntro.Name = "lbIfSongIntro"
        Me.lbIfSongIntro.Size = New System.Drawing.Size(188, 23)
        Me.lbIfSongIntro.TabIndex = 49
        Me.lbIfSongIntro.Text = "If the song intro is longer than"
        Me.lbIfSongIntro.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbIfSongIntroInfo
        '
        Me.lbIfSongIntroInfo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbIfSongIntroInfo.Location = New System.Drawing.Point(260, 14)
        Me.lbIfSongIntroInfo.Name = "lbIfSongIntroInfo"
        Me.lbIfSongIntroInfo.Size = New System.Drawing.Size(314, 23)
        Me.lbIfSongIntroInfo.TabIndex = 51
        Me.lbIfSongIntroInfo.Text = "seconds, play the sweeper right on start."
        Me.lbIfSongIntroInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nmSweeperIntro
        '
        Me.nmSweeperIntro.Location = New System.Drawing.Point(197, 17)
        Me.nmSweeperIntro.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.nmSweeperIntro.Name = "nmSweeperIntro"
        Me.nmSweeperIntro.Size = New System.Drawing.Size(57, 20)
        Me.nmSweeperIntro.TabIndex = 90
        Me.nmSweeperIntro.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'grRotationRules
        '
        Me.grRotationRules.Controls.Add(Me.lbArtistSeparationNote)
        Me.grRotationRules.Controls.Add(Me.ckArtistSeparation)
        Me.grRotationRules.Controls.Add(Me.lbResetDetails)
        Me.grRotationRules.Controls.Add(Me.ckResetSubcategory)
        Me.grRotationRules.Controls.Add(Me.ckHisghlightPlayedArtist)
        Me.grRotationRules.Controls.Add(Me.butColorDisabledTracks)
        Me.grRotationRules.Controls.Add(Me.butColorPlayedTracks)
        Me.grRotationRules.Controls.Add(Me.lbColorDisabledTracks)
        Me.grRotationRules.Controls.Add(Me.lbColorPlayedTracks)
        Me.grRotationRules.Controls.Add(Me.lbRulesWarning)
        Me.grRotationRules.Controls.Add(Me.lbSameArtist)
        Me.grRotationRules.Controls.Add(Me.lbMinutes2)
        Me.grRotationRules.Controls.Add(Me.nmArtistRepeat)
        Me.grRotationRules.Controls.Add(Me.lbSameSong)
        Me.grRotationRules.Controls.Add(Me.lbMinutes1)
        Me.grRotationRules.Controls.Add(Me.nmTrackRepeat)
        Me.grRotationRules.Location = New System.Drawing.Point(6, 142)
        Me.grRotationRules.Name = "grRotationRules"
        Me.grRotationRules.Size = New System.Drawing.Size(580, 166)
        Me.grRotationRules.TabIndex = 6
        Me.grRotationRules.TabStop = False
        Me.grRotationRules.Text = "Auto DJ Rotation Rules"
        '
        'lbArtistSeparationNote
        '
        Me.lbArtistSeparationNote.AutoEllipsis = True
        Me.lbArtistSeparationNote.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbArtistSeparationNote.Location = New System.Drawing.Point(217, 117)
        Me.lbArtistSeparationNote.Name = "lbArtistSeparationNote"
        Me.lbArtistSeparationNote.Size = New System.Drawing.Size(313, 23)
        Me.lbArtistSeparationNote.TabIndex = 128
        Me.lbArtistSeparationNote.Text = "(If a track has multiple artists, treat them individually.)"
        Me.lbArtistSeparationNote.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbArtistSeparationNote.UseMnemonic = False
        '
        'ckArtistSeparation
        '
        Me.ckArtistSeparation.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckArtistSeparation.Checked = True
        Me.ckArtistSeparation.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckArtistSeparation.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ckArtistSeparation.Location = New System.Drawing.Point(6, 117)
        Me.ckArtistSeparation.Name = "ckArtistSeparation"
        Me.ckArtistSeparation.Size = New System.Drawing.Size(205, 24)
        Me.ckArtistSeparation.TabIndex = 127
        Me.ckArtistSeparation.Text = "Artist Separation"
        Me.ckArtistSeparation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckArtistSeparation.UseVisualStyleBackColor = True
        '
        'lbResetDetails
        '
        Me.lbResetDetails.AutoEllipsis = True
        Me.lbResetDetails.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbResetDetails.Location = New System.Drawing.Point(217, 140)
        Me.lbResetDetails.Name = "lbResetDetails"
        Me.lbResetDetails.Size = New System.Drawing.Size(313, 23)
        Me.lbResetDetails.TabIndex = 126
        Me.lbResetDetails.Text = "(when no track can be played anymore)"
        Me.lbResetDetails.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbResetDetails.UseMnemonic = False
        '
        'ckResetSubcategory
        '
        Me.ckResetSubcategory.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckResetSubcategory.Checked = True
        Me.ckResetSubcategory.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckResetSubcategory.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ckResetSubcategory.Location = New System.Drawing.Point(6, 140)
        Me.ckResetSubcategory.Name = "ckResetSubcategory"
        Me.ckResetSubcategory.Size = New System.Drawing.Size(205, 24)
        Me.ckResetSubcategory.TabIndex = 81
        Me.ckResetSubcategory.Text = "Reset Subcategories"
        Me.ckResetSubcategory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckResetSubcategory.UseVisualStyleBackColor = True
        '
        'ckHisghlightPlayedArtist
        '
        Me.ckHisghlightPlayedArtist.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ckHisghlightPlayedArtist.Location = New System.Drawing.Point(263, 70)
        Me.ckHisghlightPlayedArtist.Name = "ckHisghlightPlayedArtist"
        Me.ckHisghlightPlayedArtist.Size = New System.Drawing.Size(202, 23)
        Me.ckHisghlightPlayedArtist.TabIndex = 70
        Me.ckHisghlightPlayedArtist.Text = "Highlight played artists"
        Me.ckHisghlightPlayedArtist.UseVisualStyleBackColor = True
        '
        'butColorDisabledTracks
        '
        Me.butColorDisabledTracks.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butColorDisabledTracks.Location = New System.Drawing.Point(197, 92)
        Me.butColorDisabledTracks.Margin = New System.Windows.Forms.Padding(0)
        Me.butColorDisabledTracks.Name = "butColorDisabledTracks"
        Me.butColorDisabledTracks.Size = New System.Drawing.Size(57, 20)
        Me.butColorDisabledTracks.TabIndex = 80
        Me.butColorDisabledTracks.UseVisualStyleBackColor = False
        '
        'butColorPlayedTracks
        '
        Me.butColorPlayedTracks.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butColorPlayedTracks.Location = New System.Drawing.Point(197, 70)
        Me.butColorPlayedTracks.Margin = New System.Windows.Forms.Padding(0)
        Me.butColorPlayedTracks.Name = "butColorPlayedTracks"
        Me.butColorPlayedTracks.Size = New System.Drawing.Size(57, 20)
        Me.butColorPlayedTracks.TabIndex = 60
        Me.butColorPlayedTracks.UseVisualStyleBackColor = False
        '
        'lbColorDisabledTracks
        '
        Me.lbColorDisabledTracks.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbColorDisabledTracks.Location = New System.Drawing.Point(6, 91)
        Me.lbColorDisabledTracks.Name = "lbColorDisabledTracks"
        Me.lbColorDisabledTracks.Size = New System.Drawing.Size(188, 23)
        Me.lbColorDisabledTracks.TabIndex = 57
        Me.lbColorDisabledTracks.Text = "Color for disabled Tracks"
        Me.lbColorDisabledTracks.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbColorPlayedTracks
        '
        Me.lbColorPlayedTracks.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbColorPlayedTracks.Location = New System.Drawing.Point(6, 69)
        Me.lbColorPlayedTracks.Name = "lbColorPlayedTracks"
        Me.lbColorPlayedTracks.Size = New System.Drawing.Size(188, 23)
        Me.lbColorPlayedTracks.TabIndex = 56
        Me.lbColorPlayedTracks.Text = "Color for played Tracks"
        Me.lbColorPlayedTracks.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbRulesWarning
        '
        Me.lbRulesWarning.ForeColor = System.Drawing.Color.Red
        Me.lbRulesWarning.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbRulesWarning.Location = New System.Drawing.Point(316, 21)
        Me.lbRulesWarning.Name = "lbRulesWarning"
        Me.lbRulesWarning.Size = New System.Drawing.Size(258, 46)
        Me.lbRulesWarning.TabIndex = 55
        Me.lbRulesWarning.Text = "Setting a higher amount of time, requires more tracks to be available to choose f" & _
    "rom!"
        Me.lbRulesWarning.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbRulesWarning.UseMnemonic = False
        '
        'lbSameArtist
        '
        Me.lbSameArtist.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbSameArtist.Location = New System.Drawing.Point(6, 44)
        Me.lbSameArtist.Name = "lbSameArtist"
        Me.lbSameArtist.Size = New System.Drawing.Size(188, 23)
        Me.lbSameArtist.TabIndex = 52
        Me.lbSameArtist.Text = "Do not play the same artist for"
        Me.lbSameArtist.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbMinutes2
        '
        Me.lbMinutes2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbMinutes2.Location = New System.Drawing.Point(260, 44)
        Me.lbMinutes2.Name = "lbMinutes2"
        Me.lbMinutes2.Size = New System.Drawing.Size(50, 23)
        Me.lbMinutes2.TabIndex = 54
        Me.lbMinutes2.Text = "minutes."
        Me.lbMinutes2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nmArtistRepeat
        '
        Me.nmArtistRepeat.Location = New System.Drawing.Point(197, 47)
        Me.nmArtistRepeat.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nmArtistRepeat.Name = "nmArtistRepeat"
        Me.nmArtistRepeat.Size = New System.Drawing.Size(57, 20)
        Me.nmArtistRepeat.TabIndex = 50
        Me.nmArtistRepeat.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'lbSameSong
        '
        Me.lbSameSong.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbSameSong.Location = New System.Drawing.Point(6, 18)
        Me.lbSameSong.Name = "lbSameSong"
        Me.lbSameSong.Size = New System.Drawing.Size(188, 23)
        Me.lbSameSong.TabIndex = 49
        Me.lbSameSong.Text = "Do not play the same song for"
        Me.lbSameSong.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbMinutes1
        '
        Me.lbMinutes1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbMinutes1.Location = New System.Drawing.Point(260, 18)
        Me.lbMinutes1.Name = "lbMinutes1"
        Me.lbMinutes1.Size = New System.Drawing.Size(50, 23)
        Me.lbMinutes1.TabIndex = 51
        Me.lbMinutes1.Text = "minutes."
        Me.lbMinutes1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nmTrackRepeat
        '
        Me.nmTrackRepeat.Location = New System.Drawing.Point(197, 21)
        Me.nmTrackRepeat.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nmTrackRepeat.Name = "nmTrackRepeat"
        Me.nmTrackRepeat.Size = New System.Drawing.Size(57, 20)
        Me.nmTrackRepeat.TabIndex = 30
        Me.nmTrackRepeat.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'grAutoDJMain
        '
        Me.grAutoDJMain.Controls.Add(Me.lbStopFadeoutMillisec)
        Me.grAutoDJMain.Controls.Add(Me.nmStopFadeOut)
        Me.grAutoDJMain.Controls.Add(Me.lbStopFadeOut)
        Me.grAutoDJMain.Controls.Add(Me.lbFadeoutInfo)
        Me.grAutoDJMain.Controls.Add(Me.selFadeOutDur)
        Me.grAutoDJMain.Controls.Add(Me.lbFadeOut)
        Me.grAutoDJMain.Controls.Add(Me.lbAutoPlayInfo)
        Me.grAutoDJMain.Controls.Add(Me.ckAutoPlay)
        Me.grAutoDJMain.Controls.Add(Me.ckAutoDJ)
        Me.grAutoDJMain.Location = New System.Drawing.Point(6, 6)
        Me.grAutoDJMain.Name = "grAutoDJMain"
        Me.grAutoDJMain.Size = New System.Drawing.Size(580, 130)
        Me.grAutoDJMain.TabIndex = 4
        Me.grAutoDJMain.TabStop = False
        Me.grAutoDJMain.Text = "Main Settings"
        '
        'lbStopFadeoutMillisec
        '
        Me.lbStopFadeoutMillisec.AutoEllipsis = True
        Me.lbStopFadeoutMillisec.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbStopFadeoutMillisec.Location = New System.Drawing.Point(261, 97)
        Me.lbStopFadeoutMillisec.Name = "lbStopFadeoutMillisec"
        Me.lbStopFadeoutMillisec.Size = New System.Drawing.Size(313, 23)
        Me.lbStopFadeoutMillisec.TabIndex = 125
        Me.lbStopFadeoutMillisec.Text = "milliseconds."
        Me.lbStopFadeoutMillisec.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbStopFadeoutMillisec.UseMnemonic = False
        '
        'nmStopFadeOut
        '
        Me.nmStopFadeOut.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nmStopFadeOut.Location = New System.Drawing.Point(197, 100)
        Me.nmStopFadeOut.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nmStopFadeOut.Name = "nmStopFadeOut"
        Me.nmStopFadeOut.Size = New System.Drawing.Size(57, 20)
        Me.nmStopFadeOut.TabIndex = 35
        Me.nmStopFadeOut.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'lbStopFadeOut
        '
        Me.lbStopFadeOut.AutoEllipsis = True
        Me.lbStopFadeOut.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbStopFadeOut.Location = New System.Drawing.Point(6, 97)
        Me.lbStopFadeOut.Name = "lbStopFadeOut"
        Me.lbStopFadeOut.Size = New System.Drawing.Size(185, 23)
        Me.lbStopFadeOut.TabIndex = 124
        Me.lbStopFadeOut.Text = "Stop Fade out duration"
        Me.lbStopFadeOut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbStopFadeOut.UseMnemonic = False
        '
        'lbFadeoutInfo
        '
        Me.lbFadeoutInfo.AutoEllipsis = True
        Me.lbFadeoutInfo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbFadeoutInfo.Location = New System.Drawing.Point(261, 71)
        Me.lbFadeoutInfo.Name = "lbFadeoutInfo"
        Me.lbFadeoutInfo.Size = New System.Drawing.Size(313, 23)
        Me.lbFadeoutInfo.TabIndex = 122
        Me.lbFadeoutInfo.Text = "milliseconds. (When mixing with next song.)"
        Me.lbFadeoutInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbFadeoutInfo.UseMnemonic = False
        '
        'selFadeOutDur
        '
        Me.selFadeOutDur.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.selFadeOutDur.Location = New System.Drawing.Point(197, 74)
        Me.selFadeOutDur.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.selFadeOutDur.Name = "selFadeOutDur"
        Me.selFadeOutDur.Size = New System.Drawing.Size(57, 20)
        Me.selFadeOutDur.TabIndex = 30
        Me.selFadeOutDur.Value = New Decimal(New Integer() {3500, 0, 0, 0})
        '
        'lbFadeOut
        '
        Me.lbFadeOut.AutoEllipsis = True
        Me.lbFadeOut.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbFadeOut.Location = New System.Drawing.Point(6, 71)
        Me.lbFadeOut.Name = "lbFadeOut"
        Me.lbFadeOut.Size = New System.Drawing.Size(185, 23)
        Me.lbFadeOut.TabIndex = 121
        Me.lbFadeOut.Text = "Fade out duration"
        Me.lbFadeOut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbFadeOut.UseMnemonic = False
        '
        'lbAutoPlayInfo
        '
        Me.lbAutoPlayInfo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbAutoPlayInfo.Location = New System.Drawing.Point(217, 44)
        Me.lbAutoPlayInfo.Name = "lbAutoPlayInfo"
        Me.lbAutoPlayInfo.Size = New System.Drawing.Size(357, 23)
        Me.lbAutoPlayInfo.TabIndex = 39
        Me.lbAutoPlayInfo.Text = "(working only when Auto DJ is active)"
        Me.lbAutoPlayInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ckAutoPlay
        '
        Me.ckAutoPlay.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckAutoPlay.Checked = True
        Me.ckAutoPlay.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckAutoPlay.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ckAutoPlay.Location = New System.Drawing.Point(6, 44)
        Me.ckAutoPlay.Name = "ckAutoPlay"
        Me.ckAutoPlay.Size = New System.Drawing.Size(205, 24)
        Me.ckAutoPlay.TabIndex = 20
        Me.ckAutoPlay.Text = "Auto Play on start"
        Me.ckAutoPlay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckAutoPlay.UseVisualStyleBackColor = True
        '
        'ckAutoDJ
        '
        Me.ckAutoDJ.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckAutoDJ.Checked = True
        Me.ckAutoDJ.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckAutoDJ.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ckAutoDJ.Location = New System.Drawing.Point(6, 18)
        Me.ckAutoDJ.Name = "ckAutoDJ"
        Me.ckAutoDJ.Size = New System.Drawing.Size(205, 24)
        Me.ckAutoDJ.TabIndex = 10
        Me.ckAutoDJ.Text = "Auto DJ On when starting"
        Me.ckAutoDJ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckAutoDJ.UseVisualStyleBackColor = True
        '
        'tabStreamTitles
        '
        Me.tabStreamTitles.Controls.Add(Me.grLineInTitle)
        Me.tabStreamTitles.Controls.Add(Me.grMisc)
        Me.tabStreamTitles.Controls.Add(Me.grTitles)
        Me.tabStreamTitles.Controls.Add(Me.grRadioDetails)
        Me.tabStreamTitles.Location = New System.Drawing.Point(4, 22)
        Me.tabStreamTitles.Margin = New System.Windows.Forms.Padding(0)
        Me.tabStreamTitles.Name = "tabStreamTitles"
        Me.tabStreamTitles.Size = New System.Drawing.Size(609, 356)
        Me.tabStreamTitles.TabIndex = 9
        Me.tabStreamTitles.Text = "Stream Titles"
        Me.tabStreamTitles.UseVisualStyleBackColor = True
        '
        'grLineInTitle
        '
        Me.grLineInTitle.Controls.Add(Me.ckLineInEnable)
        Me.grLineInTitle.Controls.Add(Me.txLineInTitle)
        Me.grLineInTitle.Controls.Add(Me.lbLineInTitle)
        Me.grLineInTitle.Location = New System.Drawing.Point(6, 187)
        Me.grLineInTitle.Name = "grLineInTitle"
        Me.grLineInTitle.Size = New System.Drawing.Size(588, 73)
        Me.grLineInTitle.TabIndex = 173
        Me.grLineInTitle.TabStop = False
        Me.grLineInTitle.Text = "Line In Title"
        '
        'ckLineInEnable
        '
        Me.ckLineInEnable.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckLineInEnable.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ckLineInEnable.Location = New System.Drawing.Point(9, 15)
        Me.ckLineInEnable.Name = "ckLineInEnable"
        Me.ckLineInEnable.Size = New System.Drawing.Size(202, 20)
        Me.ckLineInEnable.TabIndex = 80
        Me.ckLineInEnable.Text = "Enable"
        Me.ckLineInEnable.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckLineInEnable.UseVisualStyleBackColor = True
        '
        'txLineInTitle
        '
        Me.txLineInTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txLineInTitle.Location = New System.Drawing.Point(197, 41)
        Me.txLineInTitle.Name = "txLineInTitle"
        Me.txLineInTitle.Size = New System.Drawing.Size(264, 20)
        Me.txLineInTitle.TabIndex = 90
        '
        'lbLineInTitle
        '
        Me.lbLineInTitle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbLineInTitle.Location = New System.Drawing.Point(6, 38)
        Me.lbLineInTitle.Name = "lbLineInTitle"
        Me.lbLineInTitle.Size = New System.Drawing.Size(185, 23)
        Me.lbLineInTitle.TabIndex = 21
        Me.lbLineInTitle.Text = "Line In Title"
        Me.lbLineInTitle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grMisc
        '
        Me.grMisc.Controls.Add(Me.lbKeepHistoryDays)
        Me.grMisc.Controls.Add(Me.nmHistoryDays)
        Me.grMisc.Controls.Add(Me.lbKeepHistory)
        Me.grMisc.Controls.Add(Me.ckShowInfo)
        Me.grMisc.Location = New System.Drawing.Point(6, 266)
        Me.grMisc.Name = "grMisc"
        Me.grMisc.Size = New System.Drawing.Size(588, 68)
        Me.grMisc.TabIndex = 4
        Me.grMisc.TabStop = False
        Me.grMisc.Text = "Misc"
        '
        'lbKeepHistoryDays
        '
        Me.lbKeepHistoryDays.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbKeepHistoryDays.Location = New System.Drawing.Point(323, 35)
        Me.lbKeepHistoryDays.Name = "lbKeepHistoryDays"
        Me.lbKeepHistoryDays.Size = New System.Drawing.Size(185, 23)
        Me.lbKeepHistoryDays.TabIndex = 172
        Me.lbKeepHistoryDays.Text = "days (0 to disable)"
        Me.lbKeepHistoryDays.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nmHistoryDays
        '
        Me.nmHistoryDays.Location = New System.Drawing.Point(197, 38)
        Me.nmHistoryDays.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.nmHistoryDays.Name = "nmHistoryDays"
        Me.nmHistoryDays.Size = New System.Drawing.Size(120, 20)
        Me.nmHistoryDays.TabIndex = 110
        '
        'lbKeepHistory
        '
        Me.lbKeepHistory.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbKeepHistory.Location = New System.Drawing.Point(6, 35)
        Me.lbKeepHistory.Name = "lbKeepHistory"
        Me.lbKeepHistory.Size = New System.Drawing.Size(185, 23)
        Me.lbKeepHistory.TabIndex = 21
        Me.lbKeepHistory.Text = "Keep History For"
        Me.lbKeepHistory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ckShowInfo
        '
        Me.ckShowInfo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckShowInfo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ckShowInfo.Location = New System.Drawing.Point(6, 12)
        Me.ckShowInfo.Name = "ckShowInfo"
        Me.ckShowInfo.Size = New System.Drawing.Size(205, 24)
        Me.ckShowInfo.TabIndex = 100
        Me.ckShowInfo.Text = "Show Info When Minimized"
        Me.ckShowInfo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckShowInfo.UseVisualStyleBackColor = True
        '
        'grTitles
        '
        Me.grTitles.Controls.Add(Me.butHelp)
        Me.grTitles.Controls.Add(Me.lsTrackTypes)
        Me.grTitles.Controls.Add(Me.butTypeSave)
        Me.grTitles.Controls.Add(Me.butTypeColor)
        Me.grTitles.Controls.Add(Me.txTypeTitle)
        Me.grTitles.Location = New System.Drawing.Point(6, 80)
        Me.grTitles.Name = "grTitles"
        Me.grTitles.Size = New System.Drawing.Size(588, 99)
        Me.grTitles.TabIndex = 3
        Me.grTitles.TabStop = False
        Me.grTitles.Text = "Titles for Track Types"
        '
        'butHelp
        '
        Me.butHelp.Image = My.Resources.ImageResources._16x16HelpRed
        Me.butHelp.Location = New System.Drawing.Point(507, 46)
        Me.butHelp.Margin = New System.Windows.Forms.Padding(0)
        Me.butHelp.Name = "butHelp"
        Me.butHelp.Size = New System.Drawing.Size(43, 43)
        Me.butHelp.TabIndex = 70
        Me.butHelp.UseVisualStyleBackColor = False
        '
        'lsTrackTypes
        '
        Me.lsTrackTypes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lsTrackTypes.FormattingEnabled = True
        Me.lsTrackTypes.Location = New System.Drawing.Point(197, 19)
        Me.lsTrackTypes.Name = "lsTrackTypes"
        Me.lsTrackTypes.Size = New System.Drawing.Size(264, 21)
        Me.lsTrackTypes.TabIndex = 30
        '
        'butTypeSave
        '
        Me.butTypeSave.Image = My.Resources.ImageResources._16x16save_alt
        Me.butTypeSave.Location = New System.Drawing.Point(464, 46)
        Me.butTypeSave.Margin = New System.Windows.Forms.Padding(0)
        Me.butTypeSave.Name = "butTypeSave"
        Me.butTypeSave.Size = New System.Drawing.Size(43, 43)
        Me.butTypeSave.TabIndex = 60
        Me.butTypeSave.UseVisualStyleBackColor = False
        '
        'butTypeColor
        '
        Me.butTypeColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butTypeColor.Location = New System.Drawing.Point(197, 69)
        Me.butTypeColor.Margin = New System.Windows.Forms.Padding(0)
        Me.butTypeColor.Name = "butTypeColor"
        Me.butTypeColor.Size = New System.Drawing.Size(264, 20)
        Me.butTypeColor.TabIndex = 50
        Me.butTypeColor.UseVisualStyleBackColor = False
        '
        'txTypeTitle
        '
        Me.txTypeTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txTypeTitle.Location = New System.Drawing.Point(197, 46)
        Me.txTypeTitle.Name = "txTypeTitle"
        Me.txTypeTitle.Size = New System.Drawing.Size(264, 20)
        Me.txTypeTitle.TabIndex = 40
        '
        'grRadioDetails
        '
        Me.grRadioDetails.Controls.Add(Me.txStationSlogan)
        Me.grRadioDetails.Controls.Add(Me.lbStationSlogan)
        Me.grRadioDetails.Controls.Add(Me.txStationName)
        Me.grRadioDetails.Controls.Add(Me.lbStationName)
        Me.grRadioDetails.Location = New System.Drawing.Point(6, 6)
        Me.grRadioDetails.Name = "grRadioDetails"
        Me.grRadioDetails.Size = New System.Drawing.Size(588, 68)
        Me.grRadioDetails.TabIndex = 2
        Me.grRadioDetails.TabStop = False
        Me.grRadioDetails.Text = "Radio Details"
        '
        'txStationSlogan
        '
        Me.txStationSlogan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txStationSlogan.Location = New System.Drawing.Point(197, 39)
        Me.txStationSlogan.Name = "txStationSlogan"
        Me.txStationSlogan.Size = New System.Drawing.Size(264, 20)
        Me.txStationSlogan.TabIndex = 20
        '
        'lbStationSlogan
        '
        Me.lbStationSlogan.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbStationSlogan.Location = New System.Drawing.Point(6, 37)
        Me.lbStationSlogan.Name = "lbStationSlogan"
        Me.lbStationSlogan.Size = New System.Drawing.Size(185, 23)
        Me.lbStationSlogan.TabIndex = 2
        Me.lbStationSlogan.Text = "Station Slogan"
        Me.lbStationSlogan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txStationName
        '
        Me.txStationName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txStationName.Location = New System.Drawing.Point(197, 13)
        Me.txStationName.Name = "txStationName"
        Me.txStationName.Size = New System.Drawing.Size(264, 20)
        Me.txStationName.TabIndex = 10
        '
        'lbStationName
        '
        Me.lbStationName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbStationName.Location = New System.Drawing.Point(6, 11)
        Me.lbStationName.Name = "lbStationName"
        Me.lbStationName.Size = New System.Drawing.Size(185, 23)
        Me.lbStationName.TabIndex = 0
        Me.lbStationName.Text = "Station Name"
        Me.lbStationName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tabMisc
        '
        Me.tabMisc.Controls.Add(Me.GrArtwork)
        Me.tabMisc.Controls.Add(Me.grMainButtons)
        Me.tabMisc.Controls.Add(Me.grPriority)
        Me.tabMisc.Location = New System.Drawing.Point(4, 22)
        Me.tabMisc.Name = "tabMisc"
        Me.tabMisc.Padding = New System.Windows.Forms.Padding(3)
        Me.tabMisc.Size = New System.Drawing.Size(609, 356)
        Me.tabMisc.TabIndex = 10
        Me.tabMisc.Text = "Misc"
        Me.tabMisc.UseVisualStyleBackColor = True
        '
        'GrArtwork
        '
        Me.GrArtwork.Controls.Add(Me.butArtBrowse)
        Me.GrArtwork.Controls.Add(Me.txArtworkPath)
        Me.GrArtwork.Controls.Add(Me.lbArtworkPath)
        Me.GrArtwork.Controls.Add(Me.ckArtwork)
        Me.GrArtwork.Location = New System.Drawing.Point(6, 250)
        Me.GrArtwork.Name = "GrArtwork"
        Me.GrArtwork.Size = New System.Drawing.Size(587, 74)
        Me.GrArtwork.TabIndex = 52
        Me.GrArtwork.TabStop = False
        Me.GrArtwork.Text = "Artwork"
        '
        'butArtBrowse
        '
        Me.butArtBrowse.Location = New System.Drawing.Point(525, 37)
        Me.butArtBrowse.Name = "butArtBrowse"
        Me.butArtBrowse.Size = New System.Drawing.Size(56, 23)
        Me.butArtBrowse.TabIndex = 100
        Me.butArtBrowse.Text = "..."
        Me.butArtBrowse.UseVisualStyleBackColor = True
        '
        'txArtworkPath
        '
        Me.txArtworkPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txArtworkPath.Location = New System.Drawing.Point(197, 39)
        Me.txArtworkPath.Name = "txArtworkPath"
        Me.txArtworkPath.Size = New System.Drawing.Size(326, 20)
        Me.txArtworkPath.TabIndex = 90
        '
        'lbArtworkPath
        '
        Me.lbArtworkPath.Location = New System.Drawing.Point(9, 37)
        Me.lbArtworkPath.Name = "lbArtworkPath"
        Me.lbArtworkPath.Size = New System.Drawing.Size(182, 23)
        Me.lbArtworkPath.TabIndex = 1
        Me.lbArtworkPath.Text = "Artwork Folder"
        Me.lbArtworkPath.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ckArtwork
        '
        Me.ckArtwork.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckArtwork.Location = New System.Drawing.Point(477, 10)
        Me.ckArtwork.Name = "ckArtwork"
        Me.ckArtwork.Size = New System.Drawing.Size(104, 24)
        Me.ckArtwork.TabIndex = 80
        Me.ckArtwork.Text = "Enable"
        Me.ckArtwork.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckArtwork.UseVisualStyleBackColor = True
        '
        'grMainButtons
        '
        Me.grMainButtons.Controls.Add(Me.cbButton5)
        Me.grMainButtons.Controls.Add(Me.cbButton4)
        Me.grMainButtons.Controls.Add(Me.cbButton3)
        Me.grMainButtons.Controls.Add(Me.cbButton2)
        Me.grMainButtons.Controls.Add(Me.cbButton1)
        Me.grMainButtons.Controls.Add(Me.lbButton5)
        Me.grMainButtons.Controls.Add(Me.lbButton4)
        Me.grMainButtons.Controls.Add(Me.lbButton3)
        Me.grMainButtons.Controls.Add(Me.lbButton2)
        Me.grMainButtons.Controls.Add(Me.lbButton1)
        Me.grMainButtons.Location = New System.Drawing.Point(6, 87)
        Me.grMainButtons.Name = "grMainButtons"
        Me.grMainButtons.Size = New System.Drawing.Size(587, 157)
        Me.grMainButtons.TabIndex = 51
        Me.grMainButtons.TabStop = False
        Me.grMainButtons.Text = "Shortcut Buttons"
        '
        'cbButton5
        '
        Me.cbButton5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbButton5.FormattingEnabled = True
        Me.cbButton5.Location = New System.Drawing.Point(197, 126)
        Me.cbButton5.Name = "cbButton5"
        Me.cbButton5.Size = New System.Drawing.Size(384, 21)
        Me.cbButton5.TabIndex = 70
        '
        'cbButton4
        '
        Me.cbButton4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbButton4.FormattingEnabled = True
        Me.cbButton4.Location = New System.Drawing.Point(197, 99)
        Me.cbButton4.Name = "cbButton4"
        Me.cbButton4.Size = New System.Drawing.Size(384, 21)
        Me.cbButton4.TabIndex = 60
        '
        'cbButton3
        '
        Me.cbButton3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbButton3.FormattingEnabled = True
        Me.cbButton3.Location = New System.Drawing.Point(197, 72)
        Me.cbButton3.Name = "cbButton3"
        Me.cbButton3.Size = New System.Drawing.Size(384, 21)
        Me.cbButton3.TabIndex = 50
        '
        'cbButton2
        '
        Me.cbButton2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbButton2.FormattingEnabled = True
        Me.cbButton2.Location = New System.Drawing.Point(197, 45)
        Me.cbButton2.Name = "cbButton2"
        Me.cbButton2.Size = New System.Drawing.Size(384, 21)
        Me.cbButton2.TabIndex = 40
        '
        'cbButton1
        '
        Me.cbButton1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbButton1.FormattingEnabled = True
        Me.cbButton1.Location = New System.Drawing.Point(197, 18)
        Me.cbButton1.Name = "cbButton1"
        Me.cbButton1.Size = New System.Drawing.Size(384, 21)
        Me.cbButton1.TabIndex = 30
        '
        'lbButton5
        '
        Me.lbButton5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbButton5.Location = New System.Drawing.Point(6, 124)
        Me.lbButton5.Name = "lbButton5"
        Me.lbButton5.Size = New System.Drawing.Size(185, 23)
        Me.lbButton5.TabIndex = 6
        Me.lbButton5.Text = "Button 5"
        Me.lbButton5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbButton4
        '
        Me.lbButton4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbButton4.Location = New System.Drawing.Point(6, 97)
        Me.lbButton4.Name = "lbButton4"
        Me.lbButton4.Size = New System.Drawing.Size(185, 23)
        Me.lbButton4.TabIndex = 5
        Me.lbButton4.Text = "Button 4"
        Me.lbButton4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbButton3
        '
        Me.lbButton3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbButton3.Location = New System.Drawing.Point(6, 70)
        Me.lbButton3.Name = "lbButton3"
        Me.lbButton3.Size = New System.Drawing.Size(185, 23)
        Me.lbButton3.TabIndex = 4
        Me.lbButton3.Text = "Button 3"
        Me.lbButton3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbButton2
        '
        Me.lbButton2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbButton2.Location = New System.Drawing.Point(6, 43)
        Me.lbButton2.Name = "lbButton2"
        Me.lbButton2.Size = New System.Drawing.Size(185, 23)
        Me.lbButton2.TabIndex = 3
        Me.lbButton2.Text = "Button 2"
        Me.lbButton2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbButton1
        '
        Me.lbButton1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbButton1.Location = New System.Drawing.Point(6, 16)
        Me.lbButton1.Name = "lbButton1"
        Me.lbButton1.Size = New System.Drawing.Size(185, 23)
        Me.lbButton1.TabIndex = 2
        Me.lbButton1.Text = "Button 1"
        Me.lbButton1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grPriority
        '
        Me.grPriority.Controls.Add(Me.nmDefaultPriority)
        Me.grPriority.Controls.Add(Me.lbDefaultPriority)
        Me.grPriority.Controls.Add(Me.nmReducePriority)
        Me.grPriority.Controls.Add(Me.lbOnPlayReduce)
        Me.grPriority.Location = New System.Drawing.Point(6, 6)
        Me.grPriority.Name = "grPriority"
        Me.grPriority.Size = New System.Drawing.Size(587, 75)
        Me.grPriority.TabIndex = 50
        Me.grPriority.TabStop = False
        Me.grPriority.Text = "Priority Settings"
        '
        'nmDefaultPriority
        '
        Me.nmDefaultPriority.DecimalPlaces = 1
        Me.nmDefaultPriority.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nmDefaultPriority.Location = New System.Drawing.Point(197, 44)
        Me.nmDefaultPriority.Name = "nmDefaultPriority"
        Me.nmDefaultPriority.Size = New System.Drawing.Size(57, 20)
        Me.nmDefaultPriority.TabIndex = 20
        Me.nmDefaultPriority.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'lbDefaultPriority
        '
        Me.lbDefaultPriority.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbDefaultPriority.Location = New System.Drawing.Point(6, 42)
        Me.lbDefaultPriority.Name = "lbDefaultPriority"
        Me.lbDefaultPriority.Size = New System.Drawing.Size(185, 23)
        Me.lbDefaultPriority.TabIndex = 31
        Me.lbDefaultPriority.Text = "Default song priority"
        Me.lbDefaultPriority.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nmReducePriority
        '
        Me.nmReducePriority.DecimalPlaces = 1
        Me.nmReducePriority.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nmReducePriority.Location = New System.Drawing.Point(197, 18)
        Me.nmReducePriority.Name = "nmReducePriority"
        Me.nmReducePriority.Size = New System.Drawing.Size(57, 20)
        Me.nmReducePriority.TabIndex = 10
        '
        'lbOnPlayReduce
        '
        Me.lbOnPlayReduce.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbOnPlayReduce.Location = New System.Drawing.Point(6, 16)
        Me.lbOnPlayReduce.Name = "lbOnPlayReduce"
        Me.lbOnPlayReduce.Size = New System.Drawing.Size(185, 23)
        Me.lbOnPlayReduce.TabIndex = 2
        Me.lbOnPlayReduce.Text = "On play reduce song priority by"
        Me.lbOnPlayReduce.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tabPlugins
        '
        Me.tabPlugins.Controls.Add(Me.butShow)
        Me.tabPlugins.Controls.Add(Me.butAbout)
        Me.tabPlugins.Controls.Add(Me.butDescription)
        Me.tabPlugins.Controls.Add(Me.butConfigure)
        Me.tabPlugins.Controls.Add(Me.lsPlugins)
        Me.tabPlugins.Location = New System.Drawing.Point(4, 22)
        Me.tabPlugins.Name = "tabPlugins"
        Me.tabPlugins.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPlugins.Size = New System.Drawing.Size(609, 356)
        Me.tabPlugins.TabIndex = 11
        Me.tabPlugins.Text = "Plugins"
        Me.tabPlugins.UseVisualStyleBackColor = True
        '
        'butShow
        '
        Me.butShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butShow.Location = New System.Drawing.Point(6, 323)
        Me.butShow.Name = "butShow"
        Me.butShow.Size = New System.Drawing.Size(100, 23)
        Me.butShow.TabIndex = 10
        Me.butShow.Text = "Show"
        Me.butShow.UseVisualStyleBackColor = True
        '
        'butAbout
        '
        Me.butAbout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butAbout.Location = New System.Drawing.Point(324, 323)
        Me.butAbout.Name = "butAbout"
        Me.butAbout.Size = New System.Drawing.Size(100, 23)
        Me.butAbout.TabIndex = 40
        Me.butAbout.Text = "About"
        Me.butAbout.UseVisualStyleBackColor = True
        '
        'butDescription
        '
        Me.butDescription.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butDescription.Location = New System.Drawing.Point(218, 323)
        Me.butDescription.Name = "butDescription"
        Me.butDescription.Size = New System.Drawing.Size(100, 23)
        Me.butDescription.TabIndex = 30
        Me.butDescription.Text = "Description"
        Me.butDescription.UseVisualStyleBackColor = True
        '
        'butConfigure
        '
        Me.butConfigure.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butConfigure.Location = New System.Drawing.Point(112, 323)
        Me.butConfigure.Name = "butConfigure"
        Me.butConfigure.Size = New System.Drawing.Size(100, 23)
        Me.butConfigure.TabIndex = 20
        Me.butConfigure.Text = "Configure"
        Me.butConfigure.UseVisualStyleBackColor = True
        '
        'lsPlugins
        '
        Me.lsPlugins.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lsPlugins.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lsPlugins.FormattingEnabled = True
        Me.lsPlugins.ItemHeight = 16
        Me.lsPlugins.Location = New System.Drawing.Point(6, 6)
        Me.lsPlugins.Name = "lsPlugins"
        Me.lsPlugins.Size = New System.Drawing.Size(597, 308)
        Me.lsPlugins.TabIndex = 1
        '
        'bCancelGenSet
        '
        Me.bCancelGenSet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bCancelGenSet.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancelGenSet.Location = New System.Drawing.Point(548, 445)
        Me.bCancelGenSet.Name = "bCancelGenSet"
        Me.bCancelGenSet.Size = New System.Drawing.Size(75, 25)
        Me.bCancelGenSet.TabIndex = 1000
        Me.bCancelGenSet.Text = "Cancel"
        Me.bCancelGenSet.UseVisualStyleBackColor = True
        '
        'bSaveGenSettings
        '
        Me.bSaveGenSettings.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bSaveGenSettings.Location = New System.Drawing.Point(467, 445)
        Me.bSaveGenSettings.Name = "bSaveGenSettings"
        Me.bSaveGenSettings.Size = New System.Drawing.Size(75, 25)
        Me.bSaveGenSettings.TabIndex = 500
        Me.bSaveGenSettings.Text = "Ok"
        Me.bSaveGenSettings.UseVisualStyleBackColor = True
        '
        'label38
        '
        Me.label38.Location = New System.Drawing.Point(217, 48)
        Me.label38.Name = "label38"
        Me.label38.Size = New System.Drawing.Size(196, 23)
        Me.label38.TabIndex = 39
        Me.label38.Text = "(working only when Auto DJ is active)"
        Me.label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label39
        '
        Me.label39.Location = New System.Drawing.Point(217, 48)
        Me.label39.Name = "label39"
        Me.label39.Size = New System.Drawing.Size(196, 23)
        Me.label39.TabIndex = 39
        Me.label39.Text = "(working only when Auto DJ is active)"
        Me.label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'colorDialog1
        '
        Me.colorDialog1.AnyColor = True
        '
        'textBox1
        '
        Me.textBox1.Location = New System.Drawing.Point(197, 45)
        Me.textBox1.Name = "textBox1"
        Me.textBox1.Size = New System.Drawing.Size(264, 20)
        Me.textBox1.TabIndex = 20
        '
        'label1
        '
        Me.label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.label1.Location = New System.Drawing.Point(6, 43)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(185, 23)
        Me.label1.TabIndex = 2
        Me.label1.Text = "Station Slogan"
        Me.label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'textBox2
        '
        Me.textBox2.Location = New System.Drawing.Point(197, 19)
        Me.textBox2.Name = "textBox2"
        Me.textBox2.Size = New System.Drawing.Size(264, 20)
        Me.textBox2.TabIndex = 10
        '
        'label2
        '
        Me.label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.label2.Location = New System.Drawing.Point(6, 17)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(185, 23)
        Me.label2.TabIndex = 0
        Me.label2.Text = "Station Name"
        Me.label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'topLabel
        '
        Me.topLabel.BackColor = System.Drawing.Color.Black
        Me.topLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.topLabel.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.topLabel.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.topLabel.Location = New System.Drawing.Point(0, 0)
        Me.topLabel.Name = "topLabel"
        Me.topLabel.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.topLabel.Size = New System.Drawing.Size(635, 40)
        Me.topLabel.TabIndex = 151
        Me.topLabel.Text = "DorneLio Options"
        Me.topLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'ckOneInstance
        '
        Me.ckOneInstance.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckOneInstance.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ckOneInstance.Location = New System.Drawing.Point(376, 228)
        Me.ckOneInstance.Name = "ckOneInstance"
        Me.ckOneInstance.Size = New System.Drawing.Size(206, 24)
        Me.ckOneInstance.TabIndex = 121
        Me.ckOneInstance.Text = "Allow Only One Instance"
        Me.ckOneInstance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckOneInstance.UseVisualStyleBackColor = True
        '
        'FormConfig
        '
        Me.AcceptButton = Me.bSaveGenSettings
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bCancelGenSet
        Me.ClientSize = New System.Drawing.Size(635, 481)
        Me.Controls.Add(Me.topLabel)
        Me.Controls.Add(Me.tabControl1)
        Me.Controls.Add(Me.bCancelGenSet)
        Me.Controls.Add(Me.bSaveGenSettings)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FormConfig"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DorneLio Configuration"
        Me.tabControl1.ResumeLayout(False)
        Me.tabGeneralSettings.ResumeLayout(False)
        Me.grOtherSettings.ResumeLayout(False)
        CType(Me.nmPreload, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmInputBuffer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmMixerBuffer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmBuffer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmSearchResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grLang.ResumeLayout(False)
        Me.grLang.PerformLayout()
        Me.tabSoundCards.ResumeLayout(False)
        Me.grInputSound.ResumeLayout(False)
        CType(Me.nmInputFadeOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmInputFadeIn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grMixing.ResumeLayout(False)
        CType(Me.nmVTVolume, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmSweeperSongVolume, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmOverlay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grSoundCards.ResumeLayout(False)
        Me.tabAutoDJ.ResumeLayout(False)
        Me.grSilenceRemover.ResumeLayout(False)
        CType(Me.selDbNext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.selDbOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.selDbIn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grSweeperSettings.ResumeLayout(False)
        CType(Me.nmSweeperIntro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grRotationRules.ResumeLayout(False)
        CType(Me.nmArtistRepeat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmTrackRepeat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grAutoDJMain.ResumeLayout(False)
        CType(Me.nmStopFadeOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.selFadeOutDur, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabStreamTitles.ResumeLayout(False)
        Me.grLineInTitle.ResumeLayout(False)
        Me.grLineInTitle.PerformLayout()
        Me.grMisc.ResumeLayout(False)
        CType(Me.nmHistoryDays, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grTitles.ResumeLayout(False)
        Me.grTitles.PerformLayout()
        Me.grRadioDetails.ResumeLayout(False)
        Me.grRadioDetails.PerformLayout()
        Me.tabMisc.ResumeLayout(False)
        Me.GrArtwork.ResumeLayout(False)
        Me.GrArtwork.PerformLayout()
        Me.grMainButtons.ResumeLayout(False)
        Me.grPriority.ResumeLayout(False)
        CType(Me.nmDefaultPriority, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmReducePriority, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPlugins.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
