Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.lbIntro = New System.Windows.Forms.Label()
        Me.lbRemaining = New System.Windows.Forms.Label()
        Me.lbPlayingTitle = New System.Windows.Forms.Label()
        Me.butStop = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butRestart = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butPlay = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butOptions = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butFullScreen = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.lbOutro = New System.Windows.Forms.Label()
        Me.vuMeter2 = New VU_MeterLibrary.VuMeter()
        Me.dataGrid1 = New System.Windows.Forms.DataGrid()
        Me.vuMeter1 = New VU_MeterLibrary.VuMeter()
        Me.ToolStripSweeper = New System.Windows.Forms.ComboBox()
        Me.topGradientPanel = New garraVan.Evritec.Forms.Controls.GradientPanel()
        Me.butLoop = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.pbLogo = New System.Windows.Forms.PictureBox()
        Me.lbClock = New System.Windows.Forms.Label()
        Me.lbIntroTop = New System.Windows.Forms.Label()
        Me.lbOutroTop = New System.Windows.Forms.Label()
        Me.lbRemainingTop = New System.Windows.Forms.Label()
        Me.lbTime = New System.Windows.Forms.Label()
        Me.lbPlayingArtist = New System.Windows.Forms.Label()
        Me.butPause = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.lbOverlayInfo = New System.Windows.Forms.Label()
        Me.lbDate = New System.Windows.Forms.Label()
        Me.trackBar = New JCS.Components.NeroBar()
        Me.notifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.trayMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.toolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.showInfoWindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.panelVU = New System.Windows.Forms.Panel()
        Me.EventTimer = New System.Windows.Forms.Timer(Me.components)
        Me.panelZone1 = New System.Windows.Forms.Panel()
        Me.butEventsList = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butEventPause = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butMenu1 = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butMenu2 = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butMenu3 = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butMenu4 = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butMenu5 = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.splitC1 = New System.Windows.Forms.SplitContainer()
        Me.panelZone3 = New MdiTabControl.TabControl()
        Me.splitC2 = New System.Windows.Forms.SplitContainer()
        Me.panelZone2 = New MdiTabControl.TabControl()
        Me.panelZone4 = New MdiTabControl.TabControl()
        Me.MainSplitter = New System.Windows.Forms.SplitContainer()
        Me.TableBottom = New System.Windows.Forms.TableLayoutPanel()
        Me.tblVU = New System.Windows.Forms.TableLayoutPanel()
        Me.panelSweeperCat = New System.Windows.Forms.Panel()
        Me.cbRotation = New System.Windows.Forms.ComboBox()
        Me.pbOverlayCancel = New System.Windows.Forms.PictureBox()
        Me.Timer_Watchdog = New System.Windows.Forms.Timer(Me.components)
        Me.TimerUI = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.DebugContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ClearToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.dataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.topGradientPanel.SuspendLayout()
        CType(Me.pbLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.trayMenu.SuspendLayout()
        Me.panelVU.SuspendLayout()
        Me.splitC1.Panel1.SuspendLayout()
        Me.splitC1.Panel2.SuspendLayout()
        Me.splitC1.SuspendLayout()
        Me.splitC2.Panel1.SuspendLayout()
        Me.splitC2.Panel2.SuspendLayout()
        Me.splitC2.SuspendLayout()
        Me.MainSplitter.Panel1.SuspendLayout()
        Me.MainSplitter.Panel2.SuspendLayout()
        Me.MainSplitter.SuspendLayout()
        Me.TableBottom.SuspendLayout()
        Me.tblVU.SuspendLayout()
        Me.panelSweeperCat.SuspendLayout()
        CType(Me.pbOverlayCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DebugContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbIntro
        '
        Me.lbIntro.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbIntro.BackColor = System.Drawing.Color.Transparent
        Me.lbIntro.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbIntro.ForeColor = System.Drawing.Color.Red
        Me.lbIntro.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbIntro.Location = New System.Drawing.Point(359, 33)
        Me.lbIntro.Margin = New System.Windows.Forms.Padding(0)
        Me.lbIntro.Name = "lbIntro"
        Me.lbIntro.Size = New System.Drawing.Size(80, 25)
        Me.lbIntro.TabIndex = 21
        Me.lbIntro.Text = "00:00"
        Me.lbIntro.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbRemaining
        '
        Me.lbRemaining.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbRemaining.BackColor = System.Drawing.Color.Transparent
        Me.lbRemaining.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRemaining.ForeColor = System.Drawing.Color.White
        Me.lbRemaining.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbRemaining.Location = New System.Drawing.Point(553, 32)
        Me.lbRemaining.Margin = New System.Windows.Forms.Padding(0)
        Me.lbRemaining.Name = "lbRemaining"
        Me.lbRemaining.Size = New System.Drawing.Size(110, 25)
        Me.lbRemaining.TabIndex = 23
        Me.lbRemaining.Text = "00:00:00"
        Me.lbRemaining.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbPlayingTitle
        '
        Me.lbPlayingTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbPlayingTitle.AutoEllipsis = True
        Me.lbPlayingTitle.BackColor = System.Drawing.Color.Transparent
        Me.lbPlayingTitle.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPlayingTitle.ForeColor = System.Drawing.Color.GreenYellow
        Me.lbPlayingTitle.Location = New System.Drawing.Point(196, 11)
        Me.lbPlayingTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.lbPlayingTitle.Name = "lbPlayingTitle"
        Me.lbPlayingTitle.Size = New System.Drawing.Size(163, 23)
        Me.lbPlayingTitle.TabIndex = 51
        Me.lbPlayingTitle.Text = "TITLE"
        Me.lbPlayingTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbPlayingTitle.UseMnemonic = False
        '
        'butStop
        '
        Me.butStop.BackColor1 = System.Drawing.Color.DimGray
        Me.butStop.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butStop.BorderHover = True
        Me.butStop.BorderHoverColor = System.Drawing.Color.Black
        Me.butStop.BorderNormal = True
        Me.butStop.BorderNormalColor = System.Drawing.Color.Black
        Me.butStop.BorderSelectedColor = System.Drawing.Color.Black
        Me.butStop.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butStop.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butStop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butStop.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butStop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.butStop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butStop.HoverColor1 = System.Drawing.Color.Gray
        Me.butStop.HoverColor2 = System.Drawing.Color.Black
        Me.butStop.HoverForeColor = System.Drawing.Color.White
        Me.butStop.Image = CType(resources.GetObject("butStop.Image"), System.Drawing.Image)
        Me.butStop.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butStop.Location = New System.Drawing.Point(117, 0)
        Me.butStop.Margin = New System.Windows.Forms.Padding(0)
        Me.butStop.Name = "butStop"
        Me.butStop.SelectedColor1 = System.Drawing.Color.Blue
        Me.butStop.SelectedColor2 = System.Drawing.Color.Blue
        Me.butStop.SelectedHoverColor1 = System.Drawing.Color.Blue
        Me.butStop.SelectedHoverColor2 = System.Drawing.Color.Blue
        Me.butStop.Size = New System.Drawing.Size(40, 73)
        Me.butStop.TabIndex = 506
        Me.ToolTip1.SetToolTip(Me.butStop, "Stop")
        '
        'butRestart
        '
        Me.butRestart.BackColor1 = System.Drawing.Color.DimGray
        Me.butRestart.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butRestart.BorderHover = True
        Me.butRestart.BorderHoverColor = System.Drawing.Color.Black
        Me.butRestart.BorderNormal = True
        Me.butRestart.BorderNormalColor = System.Drawing.Color.Black
        Me.butRestart.BorderSelectedColor = System.Drawing.Color.Black
        Me.butRestart.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butRestart.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butRestart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butRestart.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butRestart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.butRestart.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butRestart.HoverColor1 = System.Drawing.Color.Gray
        Me.butRestart.HoverColor2 = System.Drawing.Color.Black
        Me.butRestart.HoverForeColor = System.Drawing.Color.White
        Me.butRestart.Image = CType(resources.GetObject("butRestart.Image"), System.Drawing.Image)
        Me.butRestart.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butRestart.Location = New System.Drawing.Point(39, 0)
        Me.butRestart.Margin = New System.Windows.Forms.Padding(0)
        Me.butRestart.Name = "butRestart"
        Me.butRestart.SelectedColor1 = System.Drawing.Color.Blue
        Me.butRestart.SelectedColor2 = System.Drawing.Color.Blue
        Me.butRestart.SelectedHoverColor1 = System.Drawing.Color.Blue
        Me.butRestart.SelectedHoverColor2 = System.Drawing.Color.Blue
        Me.butRestart.Size = New System.Drawing.Size(40, 73)
        Me.butRestart.TabIndex = 508
        Me.ToolTip1.SetToolTip(Me.butRestart, "Restart")
        '
        'butPlay
        '
        Me.butPlay.BackColor1 = System.Drawing.Color.DimGray
        Me.butPlay.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butPlay.BorderHover = True
        Me.butPlay.BorderHoverColor = System.Drawing.Color.Black
        Me.butPlay.BorderNormal = True
        Me.butPlay.BorderNormalColor = System.Drawing.Color.Black
        Me.butPlay.BorderSelectedColor = System.Drawing.Color.Black
        Me.butPlay.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butPlay.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butPlay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butPlay.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butPlay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.butPlay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butPlay.HoverColor1 = System.Drawing.Color.Gray
        Me.butPlay.HoverColor2 = System.Drawing.Color.Black
        Me.butPlay.HoverForeColor = System.Drawing.Color.White
        Me.butPlay.Image = CType(resources.GetObject("butPlay.Image"), System.Drawing.Image)
        Me.butPlay.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butPlay.Location = New System.Drawing.Point(0, 0)
        Me.butPlay.Margin = New System.Windows.Forms.Padding(0)
        Me.butPlay.Name = "butPlay"
        Me.butPlay.SelectedColor1 = System.Drawing.Color.Blue
        Me.butPlay.SelectedColor2 = System.Drawing.Color.Blue
        Me.butPlay.SelectedHoverColor1 = System.Drawing.Color.Blue
        Me.butPlay.SelectedHoverColor2 = System.Drawing.Color.Blue
        Me.butPlay.Size = New System.Drawing.Size(40, 73)
        Me.butPlay.TabIndex = 509
        Me.ToolTip1.SetToolTip(Me.butPlay, "Play")
        '
        'butOptions
        '
        Me.butOptions.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butOptions.BackColor2 = System.Drawing.Color.Black
        Me.butOptions.BorderHover = True
        Me.butOptions.BorderHoverColor = System.Drawing.Color.Black
        Me.butOptions.BorderNormal = True
        Me.butOptions.BorderNormalColor = System.Drawing.Color.Black
        Me.butOptions.BorderSelectedColor = System.Drawing.Color.Black
        Me.butOptions.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butOptions.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butOptions.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butOptions.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butOptions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butOptions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.butOptions.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butOptions.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butOptions.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butOptions.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.butOptions.Location = New System.Drawing.Point(650, 0)
        Me.butOptions.Margin = New System.Windows.Forms.Padding(0)
        Me.butOptions.Name = "butOptions"
        Me.butOptions.SelectedColor1 = System.Drawing.Color.OrangeRed
        Me.butOptions.SelectedColor2 = System.Drawing.Color.Coral
        Me.butOptions.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butOptions.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butOptions.Size = New System.Drawing.Size(100, 50)
        Me.butOptions.TabIndex = 516
        Me.butOptions.Text = "OPTIONS"
        '
        'butFullScreen
        '
        Me.butFullScreen.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butFullScreen.BackColor2 = System.Drawing.Color.Black
        Me.butFullScreen.BorderHover = True
        Me.butFullScreen.BorderHoverColor = System.Drawing.Color.Black
        Me.butFullScreen.BorderNormal = True
        Me.butFullScreen.BorderNormalColor = System.Drawing.Color.Black
        Me.butFullScreen.BorderSelectedColor = System.Drawing.Color.Black
        Me.butFullScreen.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butFullScreen.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butFullScreen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butFullScreen.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butFullScreen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butFullScreen.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold)
        Me.butFullScreen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butFullScreen.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butFullScreen.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butFullScreen.Image = CType(resources.GetObject("butFullScreen.Image"), System.Drawing.Image)
        Me.butFullScreen.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butFullScreen.Location = New System.Drawing.Point(968, 0)
        Me.butFullScreen.Margin = New System.Windows.Forms.Padding(0)
        Me.butFullScreen.Name = "butFullScreen"
        Me.butFullScreen.SelectedColor1 = System.Drawing.Color.OrangeRed
        Me.butFullScreen.SelectedColor2 = System.Drawing.Color.Coral
        Me.butFullScreen.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butFullScreen.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butFullScreen.Size = New System.Drawing.Size(50, 50)
        Me.butFullScreen.TabIndex = 545
        Me.ToolTip1.SetToolTip(Me.butFullScreen, "Full screen")
        '
        'lbOutro
        '
        Me.lbOutro.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbOutro.BackColor = System.Drawing.Color.Transparent
        Me.lbOutro.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbOutro.ForeColor = System.Drawing.Color.SandyBrown
        Me.lbOutro.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbOutro.Location = New System.Drawing.Point(439, 32)
        Me.lbOutro.Margin = New System.Windows.Forms.Padding(0)
        Me.lbOutro.Name = "lbOutro"
        Me.lbOutro.Size = New System.Drawing.Size(110, 25)
        Me.lbOutro.TabIndex = 489
        Me.lbOutro.Text = "00:00:00"
        Me.lbOutro.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'vuMeter2
        '
        Me.vuMeter2.AnalogMeter = False
        Me.vuMeter2.BackColor = System.Drawing.Color.Black
        Me.vuMeter2.DialBackground = System.Drawing.Color.Black
        Me.vuMeter2.DialTextNegative = System.Drawing.Color.Red
        Me.vuMeter2.DialTextPositive = System.Drawing.Color.Black
        Me.vuMeter2.DialTextZero = System.Drawing.Color.DarkGreen
        Me.vuMeter2.Led1ColorOff = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.vuMeter2.Led1ColorOn = System.Drawing.Color.YellowGreen
        Me.vuMeter2.Led1Count = 32
        Me.vuMeter2.Led2ColorOff = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.vuMeter2.Led2ColorOn = System.Drawing.Color.SandyBrown
        Me.vuMeter2.Led2Count = 25
        Me.vuMeter2.Led3ColorOff = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.vuMeter2.Led3ColorOn = System.Drawing.Color.Red
        Me.vuMeter2.Led3Count = 20
        Me.vuMeter2.LedSize = New System.Drawing.Size(1, 15)
        Me.vuMeter2.LedSpace = CType(1, Short)
        Me.vuMeter2.Level = 0
        Me.vuMeter2.LevelMax = 56000
        Me.vuMeter2.Location = New System.Drawing.Point(2, 22)
        Me.vuMeter2.MeterScale = VU_MeterLibrary.MeterScale.LineGraph
        Me.vuMeter2.Name = "vuMeter2"
        Me.vuMeter2.NeedleColor = System.Drawing.Color.Black
        Me.vuMeter2.PeakHold = True
        Me.vuMeter2.Peakms = CType(1000, Short)
        Me.vuMeter2.PeakNeedleColor = System.Drawing.Color.Red
        Me.vuMeter2.ShowDialOnly = False
        Me.vuMeter2.ShowLedPeak = False
        Me.vuMeter2.ShowTextInDial = True
        Me.vuMeter2.Size = New System.Drawing.Size(155, 17)
        Me.vuMeter2.TabIndex = 456
        Me.vuMeter2.TextInDial = New String() {"-40", "-20", "-10", "-5", "0", "+6"}
        Me.vuMeter2.UseLedLight = False
        Me.vuMeter2.VerticalBar = False
        Me.vuMeter2.VuText = "VU"
        '
        'dataGrid1
        '
        Me.dataGrid1.DataMember = ""
        Me.dataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dataGrid1.Location = New System.Drawing.Point(0, 0)
        Me.dataGrid1.Name = "dataGrid1"
        Me.dataGrid1.Size = New System.Drawing.Size(130, 80)
        Me.dataGrid1.TabIndex = 0
        '
        'vuMeter1
        '
        Me.vuMeter1.AnalogMeter = False
        Me.vuMeter1.BackColor = System.Drawing.Color.Black
        Me.vuMeter1.DialBackground = System.Drawing.Color.Black
        Me.vuMeter1.DialTextNegative = System.Drawing.Color.Red
        Me.vuMeter1.DialTextPositive = System.Drawing.Color.Black
        Me.vuMeter1.DialTextZero = System.Drawing.Color.DarkGreen
        Me.vuMeter1.Led1ColorOff = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.vuMeter1.Led1ColorOn = System.Drawing.Color.YellowGreen
        Me.vuMeter1.Led1Count = 32
        Me.vuMeter1.Led2ColorOff = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.vuMeter1.Led2ColorOn = System.Drawing.Color.SandyBrown
        Me.vuMeter1.Led2Count = 25
        Me.vuMeter1.Led3ColorOff = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.vuMeter1.Led3ColorOn = System.Drawing.Color.Red
        Me.vuMeter1.Led3Count = 20
        Me.vuMeter1.LedSize = New System.Drawing.Size(1, 15)
        Me.vuMeter1.LedSpace = CType(1, Short)
        Me.vuMeter1.Level = 0
        Me.vuMeter1.LevelMax = 56000
        Me.vuMeter1.Location = New System.Drawing.Point(2, 4)
        Me.vuMeter1.MeterScale = VU_MeterLibrary.MeterScale.LineGraph
        Me.vuMeter1.Name = "vuMeter1"
        Me.vuMeter1.NeedleColor = System.Drawing.Color.Black
        Me.vuMeter1.PeakHold = True
        Me.vuMeter1.Peakms = CType(1000, Short)
        Me.vuMeter1.PeakNeedleColor = System.Drawing.Color.Red
        Me.vuMeter1.ShowDialOnly = False
        Me.vuMeter1.ShowLedPeak = False
        Me.vuMeter1.ShowTextInDial = False
        Me.vuMeter1.Size = New System.Drawing.Size(155, 17)
        Me.vuMeter1.TabIndex = 504
        Me.vuMeter1.TextInDial = New String() {"-40", "-20", "-10", "-5", "0", "+6"}
        Me.vuMeter1.UseLedLight = False
        Me.vuMeter1.VerticalBar = False
        Me.vuMeter1.VuText = "VU"
        '
        'ToolStripSweeper
        '
        Me.ToolStripSweeper.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ToolStripSweeper.Dock = System.Windows.Forms.DockStyle.Top
        Me.ToolStripSweeper.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ToolStripSweeper.FormattingEnabled = True
        Me.ToolStripSweeper.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripSweeper.Margin = New System.Windows.Forms.Padding(0)
        Me.ToolStripSweeper.Name = "ToolStripSweeper"
        Me.ToolStripSweeper.Size = New System.Drawing.Size(201, 21)
        Me.ToolStripSweeper.TabIndex = 549
        '
        'topGradientPanel
        '
        Me.topGradientPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.topGradientPanel.BackColor = System.Drawing.SystemColors.Control
        Me.topGradientPanel.BackColour1 = System.Drawing.Color.DimGray
        Me.topGradientPanel.BackColour2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.topGradientPanel.Controls.Add(Me.butLoop)
        Me.topGradientPanel.Controls.Add(Me.pbLogo)
        Me.topGradientPanel.Controls.Add(Me.lbClock)
        Me.topGradientPanel.Controls.Add(Me.lbIntroTop)
        Me.topGradientPanel.Controls.Add(Me.lbOutroTop)
        Me.topGradientPanel.Controls.Add(Me.lbRemainingTop)
        Me.topGradientPanel.Controls.Add(Me.lbTime)
        Me.topGradientPanel.Controls.Add(Me.lbPlayingArtist)
        Me.topGradientPanel.Controls.Add(Me.lbOutro)
        Me.topGradientPanel.Controls.Add(Me.lbIntro)
        Me.topGradientPanel.Controls.Add(Me.lbPlayingTitle)
        Me.topGradientPanel.Controls.Add(Me.lbRemaining)
        Me.topGradientPanel.Controls.Add(Me.butStop)
        Me.topGradientPanel.Controls.Add(Me.butPause)
        Me.topGradientPanel.Controls.Add(Me.butRestart)
        Me.topGradientPanel.Controls.Add(Me.butPlay)
        Me.topGradientPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.topGradientPanel.Location = New System.Drawing.Point(0, 0)
        Me.topGradientPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.topGradientPanel.Name = "topGradientPanel"
        Me.topGradientPanel.Size = New System.Drawing.Size(1017, 75)
        Me.topGradientPanel.TabIndex = 552
        '
        'butLoop
        '
        Me.butLoop.BackColor1 = System.Drawing.Color.DimGray
        Me.butLoop.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butLoop.BorderHover = True
        Me.butLoop.BorderHoverColor = System.Drawing.Color.Black
        Me.butLoop.BorderNormal = True
        Me.butLoop.BorderNormalColor = System.Drawing.Color.Black
        Me.butLoop.BorderSelectedColor = System.Drawing.Color.Black
        Me.butLoop.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.Toggle
        Me.butLoop.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butLoop.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butLoop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butLoop.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butLoop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.butLoop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butLoop.HoverColor1 = System.Drawing.Color.Gray
        Me.butLoop.HoverColor2 = System.Drawing.Color.Black
        Me.butLoop.HoverForeColor = System.Drawing.Color.White
        Me.butLoop.Image = CType(resources.GetObject("butLoop.Image"), System.Drawing.Image)
        Me.butLoop.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butLoop.Location = New System.Drawing.Point(156, 0)
        Me.butLoop.Margin = New System.Windows.Forms.Padding(0)
        Me.butLoop.Name = "butLoop"
        Me.butLoop.SelectedColor1 = System.Drawing.Color.IndianRed
        Me.butLoop.SelectedColor2 = System.Drawing.Color.Maroon
        Me.butLoop.SelectedHoverColor1 = System.Drawing.Color.Red
        Me.butLoop.SelectedHoverColor2 = System.Drawing.Color.Maroon
        Me.butLoop.Size = New System.Drawing.Size(40, 73)
        Me.butLoop.TabIndex = 605
        Me.ToolTip1.SetToolTip(Me.butLoop, "Loop")
        '
        'pbLogo
        '
        Me.pbLogo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbLogo.BackColor = System.Drawing.Color.Transparent
        Me.pbLogo.Location = New System.Drawing.Point(817, 0)
        Me.pbLogo.Margin = New System.Windows.Forms.Padding(0)
        Me.pbLogo.Name = "pbLogo"
        Me.pbLogo.Size = New System.Drawing.Size(200, 73)
        Me.pbLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbLogo.TabIndex = 563
        Me.pbLogo.TabStop = False
        '
        'lbClock
        '
        Me.lbClock.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbClock.BackColor = System.Drawing.Color.Transparent
        Me.lbClock.ForeColor = System.Drawing.Color.Gray
        Me.lbClock.Location = New System.Drawing.Point(668, 14)
        Me.lbClock.Margin = New System.Windows.Forms.Padding(0)
        Me.lbClock.Name = "lbClock"
        Me.lbClock.Size = New System.Drawing.Size(140, 13)
        Me.lbClock.TabIndex = 562
        Me.lbClock.Text = "CLOCK"
        Me.lbClock.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbIntroTop
        '
        Me.lbIntroTop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbIntroTop.BackColor = System.Drawing.Color.Transparent
        Me.lbIntroTop.ForeColor = System.Drawing.Color.Gray
        Me.lbIntroTop.Location = New System.Drawing.Point(359, 15)
        Me.lbIntroTop.Margin = New System.Windows.Forms.Padding(0)
        Me.lbIntroTop.Name = "lbIntroTop"
        Me.lbIntroTop.Size = New System.Drawing.Size(80, 12)
        Me.lbIntroTop.TabIndex = 559
        Me.lbIntroTop.Text = "INTRO"
        Me.lbIntroTop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbOutroTop
        '
        Me.lbOutroTop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbOutroTop.BackColor = System.Drawing.Color.Transparent
        Me.lbOutroTop.ForeColor = System.Drawing.Color.Gray
        Me.lbOutroTop.Location = New System.Drawing.Point(439, 15)
        Me.lbOutroTop.Margin = New System.Windows.Forms.Padding(0)
        Me.lbOutroTop.Name = "lbOutroTop"
        Me.lbOutroTop.Size = New System.Drawing.Size(110, 13)
        Me.lbOutroTop.TabIndex = 558
        Me.lbOutroTop.Text = "OUTRO"
        Me.lbOutroTop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbRemainingTop
        '
        Me.lbRemainingTop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbRemainingTop.BackColor = System.Drawing.Color.Transparent
        Me.lbRemainingTop.ForeColor = System.Drawing.Color.Gray
        Me.lbRemainingTop.Location = New System.Drawing.Point(553, 15)
        Me.lbRemainingTop.Margin = New System.Windows.Forms.Padding(0)
        Me.lbRemainingTop.Name = "lbRemainingTop"
        Me.lbRemainingTop.Size = New System.Drawing.Size(110, 13)
        Me.lbRemainingTop.TabIndex = 557
        Me.lbRemainingTop.Text = "REMAINING"
        Me.lbRemainingTop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbTime
        '
        Me.lbTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbTime.BackColor = System.Drawing.Color.Transparent
        Me.lbTime.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTime.ForeColor = System.Drawing.Color.GreenYellow
        Me.lbTime.Location = New System.Drawing.Point(663, 32)
        Me.lbTime.Margin = New System.Windows.Forms.Padding(0)
        Me.lbTime.Name = "lbTime"
        Me.lbTime.Size = New System.Drawing.Size(150, 25)
        Me.lbTime.TabIndex = 561
        Me.lbTime.Text = "21:33:33PM"
        Me.lbTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbPlayingArtist
        '
        Me.lbPlayingArtist.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbPlayingArtist.AutoEllipsis = True
        Me.lbPlayingArtist.BackColor = System.Drawing.Color.Transparent
        Me.lbPlayingArtist.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPlayingArtist.ForeColor = System.Drawing.Color.YellowGreen
        Me.lbPlayingArtist.Location = New System.Drawing.Point(196, 40)
        Me.lbPlayingArtist.Margin = New System.Windows.Forms.Padding(0)
        Me.lbPlayingArtist.Name = "lbPlayingArtist"
        Me.lbPlayingArtist.Size = New System.Drawing.Size(163, 18)
        Me.lbPlayingArtist.TabIndex = 556
        Me.lbPlayingArtist.Text = "ARTIST"
        Me.lbPlayingArtist.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbPlayingArtist.UseMnemonic = False
        '
        'butPause
        '
        Me.butPause.BackColor1 = System.Drawing.Color.DimGray
        Me.butPause.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butPause.BorderHover = True
        Me.butPause.BorderHoverColor = System.Drawing.Color.Black
        Me.butPause.BorderNormal = True
        Me.butPause.BorderNormalColor = System.Drawing.Color.Black
        Me.butPause.BorderSelectedColor = System.Drawing.Color.Black
        Me.butPause.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.Toggle
        Me.butPause.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butPause.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butPause.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butPause.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butPause.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.butPause.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butPause.HoverColor1 = System.Drawing.Color.Gray
        Me.butPause.HoverColor2 = System.Drawing.Color.Black
        Me.butPause.HoverForeColor = System.Drawing.Color.White
        Me.butPause.Image = CType(resources.GetObject("butPause.Image"), System.Drawing.Image)
        Me.butPause.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butPause.Location = New System.Drawing.Point(78, 0)
        Me.butPause.Margin = New System.Windows.Forms.Padding(0)
        Me.butPause.Name = "butPause"
        Me.butPause.SelectedColor1 = System.Drawing.Color.IndianRed
        Me.butPause.SelectedColor2 = System.Drawing.Color.Maroon
        Me.butPause.SelectedHoverColor1 = System.Drawing.Color.Red
        Me.butPause.SelectedHoverColor2 = System.Drawing.Color.Maroon
        Me.butPause.Size = New System.Drawing.Size(40, 73)
        Me.butPause.TabIndex = 604
        Me.ToolTip1.SetToolTip(Me.butPause, "Pause")
        '
        'lbOverlayInfo
        '
        Me.lbOverlayInfo.AutoEllipsis = True
        Me.lbOverlayInfo.BackColor = System.Drawing.Color.Transparent
        Me.lbOverlayInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbOverlayInfo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbOverlayInfo.ForeColor = System.Drawing.Color.GreenYellow
        Me.lbOverlayInfo.Location = New System.Drawing.Point(180, 0)
        Me.lbOverlayInfo.Margin = New System.Windows.Forms.Padding(0)
        Me.lbOverlayInfo.Name = "lbOverlayInfo"
        Me.lbOverlayInfo.Size = New System.Drawing.Size(318, 43)
        Me.lbOverlayInfo.TabIndex = 558
        Me.lbOverlayInfo.Text = "---"
        Me.lbOverlayInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbOverlayInfo.UseMnemonic = False
        '
        'lbDate
        '
        Me.lbDate.AutoEllipsis = True
        Me.lbDate.BackColor = System.Drawing.Color.Transparent
        Me.lbDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbDate.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDate.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.lbDate.Location = New System.Drawing.Point(498, 0)
        Me.lbDate.Margin = New System.Windows.Forms.Padding(0)
        Me.lbDate.Name = "lbDate"
        Me.lbDate.Size = New System.Drawing.Size(318, 43)
        Me.lbDate.TabIndex = 559
        Me.lbDate.Text = "Luni 20 Ianuarie 2012"
        Me.lbDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbDate.UseMnemonic = False
        '
        'trackBar
        '
        Me.trackBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.trackBar.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.trackBar.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.trackBar.BackColor = System.Drawing.Color.Black
        Me.trackBar.ColorChangeMode = JCS.Components.NeroBar.NeroBarColorChangeModes.Progressive
        Me.trackBar.ColorThresholds = True
        Me.trackBar.GlowMode = JCS.Components.NeroBar.NeroBarGlowModes.OneSegment
        Me.trackBar.Location = New System.Drawing.Point(0, 75)
        Me.trackBar.Margin = New System.Windows.Forms.Padding(1)
        Me.trackBar.Name = "trackBar"
        Me.trackBar.PercentageBasedOn = JCS.Components.NeroBar.NeroBarPercentageCalculationModes.Control
        Me.trackBar.Segment1Color = System.Drawing.Color.Gold
        Me.trackBar.Segment2Color = System.Drawing.Color.LimeGreen
        Me.trackBar.Segment3Color = System.Drawing.Color.Red
        Me.trackBar.SegmentCount = JCS.Components.NeroBar.NeroBarSegments.Two
        Me.trackBar.Size = New System.Drawing.Size(1017, 10)
        Me.trackBar.TabIndex = 564
        Me.trackBar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'notifyIcon1
        '
        Me.notifyIcon1.ContextMenuStrip = Me.trayMenu
        Me.notifyIcon1.Icon = CType(resources.GetObject("notifyIcon1.Icon"), System.Drawing.Icon)
        Me.notifyIcon1.Text = "DorneLio"
        '
        'trayMenu
        '
        Me.trayMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripMenuItem2, Me.showInfoWindowToolStripMenuItem, Me.toolStripMenuItem3})
        Me.trayMenu.Name = "trayMenu"
        Me.trayMenu.Size = New System.Drawing.Size(175, 70)
        '
        'toolStripMenuItem2
        '
        Me.toolStripMenuItem2.Name = "toolStripMenuItem2"
        Me.toolStripMenuItem2.Size = New System.Drawing.Size(174, 22)
        Me.toolStripMenuItem2.Text = "Mute"
        '
        'showInfoWindowToolStripMenuItem
        '
        Me.showInfoWindowToolStripMenuItem.Checked = True
        Me.showInfoWindowToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.showInfoWindowToolStripMenuItem.Name = "showInfoWindowToolStripMenuItem"
        Me.showInfoWindowToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.showInfoWindowToolStripMenuItem.Text = "Show Info Window"
        '
        'toolStripMenuItem3
        '
        Me.toolStripMenuItem3.Name = "toolStripMenuItem3"
        Me.toolStripMenuItem3.Size = New System.Drawing.Size(174, 22)
        Me.toolStripMenuItem3.Text = "Exit"
        '
        'panelVU
        '
        Me.panelVU.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.panelVU.Controls.Add(Me.vuMeter2)
        Me.panelVU.Controls.Add(Me.vuMeter1)
        Me.panelVU.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelVU.Location = New System.Drawing.Point(0, 0)
        Me.panelVU.Margin = New System.Windows.Forms.Padding(0)
        Me.panelVU.Name = "panelVU"
        Me.panelVU.Size = New System.Drawing.Size(160, 43)
        Me.panelVU.TabIndex = 569
        '
        'EventTimer
        '
        Me.EventTimer.Enabled = True
        Me.EventTimer.Interval = 1000
        '
        'panelZone1
        '
        Me.panelZone1.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.panelZone1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelZone1.Location = New System.Drawing.Point(0, 0)
        Me.panelZone1.Margin = New System.Windows.Forms.Padding(0)
        Me.panelZone1.Name = "panelZone1"
        Me.panelZone1.Size = New System.Drawing.Size(643, 433)
        Me.panelZone1.TabIndex = 561
        '
        'butEventsList
        '
        Me.butEventsList.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butEventsList.BackColor2 = System.Drawing.Color.Black
        Me.butEventsList.BorderHover = True
        Me.butEventsList.BorderHoverColor = System.Drawing.Color.Black
        Me.butEventsList.BorderNormal = True
        Me.butEventsList.BorderNormalColor = System.Drawing.Color.Black
        Me.butEventsList.BorderSelectedColor = System.Drawing.Color.Black
        Me.butEventsList.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.Toggle
        Me.butEventsList.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butEventsList.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butEventsList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butEventsList.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butEventsList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butEventsList.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.butEventsList.ForeColor = System.Drawing.Color.White
        Me.butEventsList.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butEventsList.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butEventsList.HoverForeColor = System.Drawing.Color.Black
        Me.butEventsList.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.butEventsList.Location = New System.Drawing.Point(750, 0)
        Me.butEventsList.Margin = New System.Windows.Forms.Padding(0)
        Me.butEventsList.Name = "butEventsList"
        Me.butEventsList.SelectedColor1 = System.Drawing.Color.OrangeRed
        Me.butEventsList.SelectedColor2 = System.Drawing.Color.Coral
        Me.butEventsList.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butEventsList.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butEventsList.Size = New System.Drawing.Size(168, 50)
        Me.butEventsList.TabIndex = 593
        Me.butEventsList.Text = "---"
        Me.ToolTip1.SetToolTip(Me.butEventsList, "Next events/Events list")
        '
        'butEventPause
        '
        Me.butEventPause.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butEventPause.BackColor2 = System.Drawing.Color.Black
        Me.butEventPause.BorderHover = True
        Me.butEventPause.BorderHoverColor = System.Drawing.Color.Black
        Me.butEventPause.BorderNormal = True
        Me.butEventPause.BorderNormalColor = System.Drawing.Color.Black
        Me.butEventPause.BorderSelectedColor = System.Drawing.Color.Black
        Me.butEventPause.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.Toggle
        Me.butEventPause.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butEventPause.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butEventPause.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butEventPause.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butEventPause.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butEventPause.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.butEventPause.ForeColor = System.Drawing.Color.White
        Me.butEventPause.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butEventPause.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butEventPause.HoverForeColor = System.Drawing.Color.Black
        Me.butEventPause.Image = CType(resources.GetObject("butEventPause.Image"), System.Drawing.Image)
        Me.butEventPause.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butEventPause.Location = New System.Drawing.Point(918, 0)
        Me.butEventPause.Margin = New System.Windows.Forms.Padding(0)
        Me.butEventPause.Name = "butEventPause"
        Me.butEventPause.SelectedColor1 = System.Drawing.Color.OrangeRed
        Me.butEventPause.SelectedColor2 = System.Drawing.Color.Coral
        Me.butEventPause.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butEventPause.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butEventPause.Size = New System.Drawing.Size(50, 50)
        Me.butEventPause.TabIndex = 594
        Me.ToolTip1.SetToolTip(Me.butEventPause, "Stop events")
        '
        'butMenu1
        '
        Me.butMenu1.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butMenu1.BackColor2 = System.Drawing.Color.Black
        Me.butMenu1.BorderHover = True
        Me.butMenu1.BorderHoverColor = System.Drawing.Color.Black
        Me.butMenu1.BorderNormal = True
        Me.butMenu1.BorderNormalColor = System.Drawing.Color.Black
        Me.butMenu1.BorderSelectedColor = System.Drawing.Color.Black
        Me.butMenu1.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butMenu1.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butMenu1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butMenu1.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butMenu1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butMenu1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.butMenu1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butMenu1.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butMenu1.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butMenu1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.butMenu1.Location = New System.Drawing.Point(0, 0)
        Me.butMenu1.Margin = New System.Windows.Forms.Padding(0)
        Me.butMenu1.Name = "butMenu1"
        Me.butMenu1.SelectedColor1 = System.Drawing.Color.OrangeRed
        Me.butMenu1.SelectedColor2 = System.Drawing.Color.Coral
        Me.butMenu1.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butMenu1.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butMenu1.Size = New System.Drawing.Size(130, 50)
        Me.butMenu1.TabIndex = 596
        Me.butMenu1.Text = "1"
        '
        'butMenu2
        '
        Me.butMenu2.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butMenu2.BackColor2 = System.Drawing.Color.Black
        Me.butMenu2.BorderHover = True
        Me.butMenu2.BorderHoverColor = System.Drawing.Color.Black
        Me.butMenu2.BorderNormal = True
        Me.butMenu2.BorderNormalColor = System.Drawing.Color.Black
        Me.butMenu2.BorderSelectedColor = System.Drawing.Color.Black
        Me.butMenu2.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butMenu2.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butMenu2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butMenu2.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butMenu2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butMenu2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butMenu2.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butMenu2.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butMenu2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.butMenu2.Location = New System.Drawing.Point(130, 0)
        Me.butMenu2.Margin = New System.Windows.Forms.Padding(0)
        Me.butMenu2.Name = "butMenu2"
        Me.butMenu2.SelectedColor1 = System.Drawing.Color.OrangeRed
        Me.butMenu2.SelectedColor2 = System.Drawing.Color.Coral
        Me.butMenu2.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butMenu2.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butMenu2.Size = New System.Drawing.Size(130, 50)
        Me.butMenu2.TabIndex = 597
        Me.butMenu2.Text = "2"
        '
        'butMenu3
        '
        Me.butMenu3.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butMenu3.BackColor2 = System.Drawing.Color.Black
        Me.butMenu3.BorderHover = True
        Me.butMenu3.BorderHoverColor = System.Drawing.Color.Black
        Me.butMenu3.BorderNormal = True
        Me.butMenu3.BorderNormalColor = System.Drawing.Color.Black
        Me.butMenu3.BorderSelectedColor = System.Drawing.Color.Black
        Me.butMenu3.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butMenu3.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butMenu3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butMenu3.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butMenu3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butMenu3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.butMenu3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butMenu3.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butMenu3.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butMenu3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.butMenu3.Location = New System.Drawing.Point(260, 0)
        Me.butMenu3.Margin = New System.Windows.Forms.Padding(0)
        Me.butMenu3.Name = "butMenu3"
        Me.butMenu3.SelectedColor1 = System.Drawing.Color.OrangeRed
        Me.butMenu3.SelectedColor2 = System.Drawing.Color.Coral
        Me.butMenu3.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butMenu3.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butMenu3.Size = New System.Drawing.Size(130, 50)
        Me.butMenu3.TabIndex = 598
        Me.butMenu3.Text = "3"
        '
        'butMenu4
        '
        Me.butMenu4.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butMenu4.BackColor2 = System.Drawing.Color.Black
        Me.butMenu4.BorderHover = True
        Me.butMenu4.BorderHoverColor = System.Drawing.Color.Black
        Me.butMenu4.BorderNormal = True
        Me.butMenu4.BorderNormalColor = System.Drawing.Color.Black
        Me.butMenu4.BorderSelectedColor = System.Drawing.Color.Black
        Me.butMenu4.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butMenu4.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butMenu4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butMenu4.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butMenu4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butMenu4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.butMenu4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butMenu4.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butMenu4.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butMenu4.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.butMenu4.Location = New System.Drawing.Point(390, 0)
        Me.butMenu4.Margin = New System.Windows.Forms.Padding(0)
        Me.butMenu4.Name = "butMenu4"
        Me.butMenu4.SelectedColor1 = System.Drawing.Color.OrangeRed
        Me.butMenu4.SelectedColor2 = System.Drawing.Color.Coral
        Me.butMenu4.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butMenu4.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butMenu4.Size = New System.Drawing.Size(130, 50)
        Me.butMenu4.TabIndex = 599
        Me.butMenu4.Text = "4"
        '
        'butMenu5
        '
        Me.butMenu5.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butMenu5.BackColor2 = System.Drawing.Color.Black
        Me.butMenu5.BorderHover = True
        Me.butMenu5.BorderHoverColor = System.Drawing.Color.Black
        Me.butMenu5.BorderNormal = True
        Me.butMenu5.BorderNormalColor = System.Drawing.Color.Black
        Me.butMenu5.BorderSelectedColor = System.Drawing.Color.Black
        Me.butMenu5.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butMenu5.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butMenu5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butMenu5.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butMenu5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butMenu5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.butMenu5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butMenu5.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butMenu5.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butMenu5.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.butMenu5.Location = New System.Drawing.Point(520, 0)
        Me.butMenu5.Margin = New System.Windows.Forms.Padding(0)
        Me.butMenu5.Name = "butMenu5"
        Me.butMenu5.SelectedColor1 = System.Drawing.Color.OrangeRed
        Me.butMenu5.SelectedColor2 = System.Drawing.Color.Coral
        Me.butMenu5.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butMenu5.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butMenu5.Size = New System.Drawing.Size(130, 50)
        Me.butMenu5.TabIndex = 600
        Me.butMenu5.Text = "5"
        '
        'splitC1
        '
        Me.splitC1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitC1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.splitC1.IsSplitterFixed = True
        Me.splitC1.Location = New System.Drawing.Point(0, 0)
        Me.splitC1.Margin = New System.Windows.Forms.Padding(0)
        Me.splitC1.Name = "splitC1"
        Me.splitC1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitC1.Panel1
        '
        Me.splitC1.Panel1.Controls.Add(Me.panelZone1)
        Me.splitC1.Panel1MinSize = 433
        '
        'splitC1.Panel2
        '
        Me.splitC1.Panel2.Controls.Add(Me.panelZone3)
        Me.splitC1.Size = New System.Drawing.Size(643, 489)
        Me.splitC1.SplitterDistance = 433
        Me.splitC1.SplitterWidth = 1
        Me.splitC1.TabIndex = 601
        '
        'panelZone3
        '
        Me.panelZone3.Alignment = MdiTabControl.TabControl.TabAlignment.Top
        Me.panelZone3.BackColor = System.Drawing.Color.Black
        Me.panelZone3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelZone3.ForeColor = System.Drawing.Color.Black
        Me.panelZone3.KeyTabEnabled = True
        Me.panelZone3.Location = New System.Drawing.Point(0, 0)
        Me.panelZone3.Margin = New System.Windows.Forms.Padding(0)
        Me.panelZone3.MenuRenderer = Nothing
        Me.panelZone3.Name = "panelZone3"
        Me.panelZone3.Size = New System.Drawing.Size(643, 55)
        Me.panelZone3.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.None
        Me.panelZone3.TabBorderEnhanceWeight = MdiTabControl.TabControl.Weight.Extra
        Me.panelZone3.TabCloseButtonImage = Nothing
        Me.panelZone3.TabCloseButtonImageDisabled = Nothing
        Me.panelZone3.TabCloseButtonImageHot = Nothing
        Me.panelZone3.TabIndex = 0
        Me.panelZone3.TabsDirection = MdiTabControl.TabControl.FlowDirection.LeftToRight
        '
        'splitC2
        '
        Me.splitC2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitC2.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.splitC2.Location = New System.Drawing.Point(0, 0)
        Me.splitC2.Margin = New System.Windows.Forms.Padding(0)
        Me.splitC2.Name = "splitC2"
        Me.splitC2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitC2.Panel1
        '
        Me.splitC2.Panel1.Controls.Add(Me.panelZone2)
        Me.splitC2.Panel1MinSize = 1
        '
        'splitC2.Panel2
        '
        Me.splitC2.Panel2.Controls.Add(Me.panelZone4)
        Me.splitC2.Panel2MinSize = 1
        Me.splitC2.Size = New System.Drawing.Size(370, 489)
        Me.splitC2.SplitterDistance = 439
        Me.splitC2.TabIndex = 602
        '
        'panelZone2
        '
        Me.panelZone2.Alignment = MdiTabControl.TabControl.TabAlignment.Top
        Me.panelZone2.BackColor = System.Drawing.Color.Black
        Me.panelZone2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelZone2.ForeColor = System.Drawing.Color.Black
        Me.panelZone2.KeyTabEnabled = True
        Me.panelZone2.Location = New System.Drawing.Point(0, 0)
        Me.panelZone2.Margin = New System.Windows.Forms.Padding(0)
        Me.panelZone2.MenuRenderer = Nothing
        Me.panelZone2.Name = "panelZone2"
        Me.panelZone2.Size = New System.Drawing.Size(370, 439)
        Me.panelZone2.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.None
        Me.panelZone2.TabBorderEnhanceWeight = MdiTabControl.TabControl.Weight.Extra
        Me.panelZone2.TabCloseButtonImage = Nothing
        Me.panelZone2.TabCloseButtonImageDisabled = Nothing
        Me.panelZone2.TabCloseButtonImageHot = Nothing
        Me.panelZone2.TabIndex = 1
        Me.panelZone2.TabsDirection = MdiTabControl.TabControl.FlowDirection.LeftToRight
        '
        'panelZone4
        '
        Me.panelZone4.Alignment = MdiTabControl.TabControl.TabAlignment.Top
        Me.panelZone4.BackColor = System.Drawing.Color.Black
        Me.panelZone4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelZone4.ForeColor = System.Drawing.Color.Black
        Me.panelZone4.KeyTabEnabled = True
        Me.panelZone4.Location = New System.Drawing.Point(0, 0)
        Me.panelZone4.Margin = New System.Windows.Forms.Padding(0)
        Me.panelZone4.MenuRenderer = Nothing
        Me.panelZone4.Name = "panelZone4"
        Me.panelZone4.Size = New System.Drawing.Size(370, 46)
        Me.panelZone4.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.None
        Me.panelZone4.TabBorderEnhanceWeight = MdiTabControl.TabControl.Weight.Extra
        Me.panelZone4.TabCloseButtonImage = Nothing
        Me.panelZone4.TabCloseButtonImageDisabled = Nothing
        Me.panelZone4.TabCloseButtonImageHot = Nothing
        Me.panelZone4.TabIndex = 1
        Me.panelZone4.TabsDirection = MdiTabControl.TabControl.FlowDirection.LeftToRight
        '
        'MainSplitter
        '
        Me.MainSplitter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.MainSplitter.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.MainSplitter.Location = New System.Drawing.Point(0, 132)
        Me.MainSplitter.Margin = New System.Windows.Forms.Padding(0)
        Me.MainSplitter.Name = "MainSplitter"
        '
        'MainSplitter.Panel1
        '
        Me.MainSplitter.Panel1.Controls.Add(Me.splitC1)
        Me.MainSplitter.Panel1MinSize = 100
        '
        'MainSplitter.Panel2
        '
        Me.MainSplitter.Panel2.Controls.Add(Me.splitC2)
        Me.MainSplitter.Size = New System.Drawing.Size(1017, 489)
        Me.MainSplitter.SplitterDistance = 643
        Me.MainSplitter.TabIndex = 603
        '
        'TableBottom
        '
        Me.TableBottom.ColumnCount = 9
        Me.TableBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        Me.TableBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        Me.TableBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        Me.TableBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        Me.TableBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        Me.TableBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableBottom.Controls.Add(Me.butMenu1, 0, 0)
        Me.TableBottom.Controls.Add(Me.butMenu2, 1, 0)
        Me.TableBottom.Controls.Add(Me.butMenu3, 2, 0)
        Me.TableBottom.Controls.Add(Me.butEventsList, 6, 0)
        Me.TableBottom.Controls.Add(Me.butMenu4, 3, 0)
        Me.TableBottom.Controls.Add(Me.butOptions, 5, 0)
        Me.TableBottom.Controls.Add(Me.butMenu5, 4, 0)
        Me.TableBottom.Controls.Add(Me.butEventPause, 7, 0)
        Me.TableBottom.Controls.Add(Me.butFullScreen, 8, 0)
        Me.TableBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TableBottom.Location = New System.Drawing.Point(0, 622)
        Me.TableBottom.Margin = New System.Windows.Forms.Padding(0)
        Me.TableBottom.Name = "TableBottom"
        Me.TableBottom.RowCount = 1
        Me.TableBottom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableBottom.Size = New System.Drawing.Size(1018, 50)
        Me.TableBottom.TabIndex = 604
        '
        'tblVU
        '
        Me.tblVU.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tblVU.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.tblVU.ColumnCount = 5
        Me.tblVU.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.tblVU.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tblVU.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblVU.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblVU.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.tblVU.Controls.Add(Me.panelSweeperCat, 4, 0)
        Me.tblVU.Controls.Add(Me.panelVU, 0, 0)
        Me.tblVU.Controls.Add(Me.lbDate, 3, 0)
        Me.tblVU.Controls.Add(Me.lbOverlayInfo, 2, 0)
        Me.tblVU.Controls.Add(Me.pbOverlayCancel, 1, 0)
        Me.tblVU.Location = New System.Drawing.Point(0, 86)
        Me.tblVU.Name = "tblVU"
        Me.tblVU.RowCount = 1
        Me.tblVU.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblVU.Size = New System.Drawing.Size(1017, 43)
        Me.tblVU.TabIndex = 605
        '
        'panelSweeperCat
        '
        Me.panelSweeperCat.Controls.Add(Me.cbRotation)
        Me.panelSweeperCat.Controls.Add(Me.ToolStripSweeper)
        Me.panelSweeperCat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelSweeperCat.Location = New System.Drawing.Point(816, 0)
        Me.panelSweeperCat.Margin = New System.Windows.Forms.Padding(0)
        Me.panelSweeperCat.Name = "panelSweeperCat"
        Me.panelSweeperCat.Size = New System.Drawing.Size(201, 43)
        Me.panelSweeperCat.TabIndex = 0
        '
        'cbRotation
        '
        Me.cbRotation.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbRotation.Dock = System.Windows.Forms.DockStyle.Top
        Me.cbRotation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRotation.FormattingEnabled = True
        Me.cbRotation.Location = New System.Drawing.Point(0, 21)
        Me.cbRotation.Margin = New System.Windows.Forms.Padding(0)
        Me.cbRotation.Name = "cbRotation"
        Me.cbRotation.Size = New System.Drawing.Size(201, 21)
        Me.cbRotation.TabIndex = 550
        '
        'pbOverlayCancel
        '
        Me.pbOverlayCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbOverlayCancel.Dock = System.Windows.Forms.DockStyle.Left
        Me.pbOverlayCancel.Image = My.Resources.ImageResources._16x16Delete2
        Me.pbOverlayCancel.Location = New System.Drawing.Point(160, 0)
        Me.pbOverlayCancel.Margin = New System.Windows.Forms.Padding(0)
        Me.pbOverlayCancel.Name = "pbOverlayCancel"
        Me.pbOverlayCancel.Size = New System.Drawing.Size(20, 43)
        Me.pbOverlayCancel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbOverlayCancel.TabIndex = 570
        Me.pbOverlayCancel.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbOverlayCancel, "Clear sweeper/VT")
        '
        'Timer_Watchdog
        '
        Me.Timer_Watchdog.Enabled = True
        Me.Timer_Watchdog.Interval = 300
        '
        'TimerUI
        '
        Me.TimerUI.Enabled = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 150
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 300
        '
        'DebugContextMenu
        '
        Me.DebugContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClearToolStripMenuItem})
        Me.DebugContextMenu.Name = "trayMenu"
        Me.DebugContextMenu.Size = New System.Drawing.Size(153, 48)
        '
        'ClearToolStripMenuItem
        '
        Me.ClearToolStripMenuItem.Name = "ClearToolStripMenuItem"
        Me.ClearToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ClearToolStripMenuItem.Text = "Clear"
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1018, 672)
        Me.Controls.Add(Me.tblVU)
        Me.Controls.Add(Me.TableBottom)
        Me.Controls.Add(Me.MainSplitter)
        Me.Controls.Add(Me.topGradientPanel)
        Me.Controls.Add(Me.trackBar)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(1024, 700)
        Me.Name = "MainForm"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DorneLio"
        CType(Me.dataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.topGradientPanel.ResumeLayout(False)
        CType(Me.pbLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.trayMenu.ResumeLayout(False)
        Me.panelVU.ResumeLayout(False)
        Me.splitC1.Panel1.ResumeLayout(False)
        Me.splitC1.Panel2.ResumeLayout(False)
        Me.splitC1.ResumeLayout(False)
        Me.splitC2.Panel1.ResumeLayout(False)
        Me.splitC2.Panel2.ResumeLayout(False)
        Me.splitC2.ResumeLayout(False)
        Me.MainSplitter.Panel1.ResumeLayout(False)
        Me.MainSplitter.Panel2.ResumeLayout(False)
        Me.MainSplitter.ResumeLayout(False)
        Me.TableBottom.ResumeLayout(False)
        Me.tblVU.ResumeLayout(False)
        Me.panelSweeperCat.ResumeLayout(False)
        CType(Me.pbOverlayCancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DebugContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
