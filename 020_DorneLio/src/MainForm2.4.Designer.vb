Partial Public Class MainForm2
    Inherits System.Windows.Forms.Form

    Private Sub BuildLayout()
        Me._components = CreateContainer()
        Dim resources As System.ComponentModel.ComponentResourceManager = CreateResourceManager(GetTypeFromHandle(GetType(MainForm2).TypeHandle))
        Me.VuMeterTwo = CreateVuMeter()
        Me.LevelMeter4 = CreateVuMeter()
        Me.LevelMeter3 = CreateVuMeter()
        Me.LevelMeter6 = CreateVuMeter()
        Me.LevelMeter5 = CreateVuMeter()
        Me.VuMeterOne = CreateVuMeter()
        Me.SweeperCategoryBox2 = CreateComboBox()
        Me.BottomPanel = CreatePanel()
        Me.RotationCombo = CreateComboBox()
        Me.OverlayCancelPicture2 = CreatePictureBox()
        Me.WatchdogTimer2 = CreateTimer(Me._components)
        Me.UiTimer2 = CreateTimer(Me._components)
        Me.ToolTipHost = CreateToolTip(Me._components)
        Me.TrackGrid = CreateDataGrid()
        Me.DebugMenu2 = CreateContextMenuStrip(Me._components)
        Me.ClearMenuItem2 = CreateToolStripMenuItem()
        Me.BackgroundPanel = CreateGradientPanel()
        Me.YearLabel = CreateLabel()
        Me.IntroTopLabel2 = CreateLabel()
        Me.OutroTopLabel2 = CreateLabel()
        Me.RemainingTopLabel2 = CreateLabel()
        Me.TimeLabel2 = CreateLabel()
        Me.OutroLabel2 = CreateLabel()
        Me.LogoPictureBox2 = CreatePictureBox()
        Me.ClockLabel2 = CreateLabel()
        Me.IntroLabel2 = CreateLabel()
        Me.RemainingLabel2 = CreateLabel()
        Me.StopButton2 = CreateHoverGradientButton()
        Me.RestartButton2 = CreateHoverGradientButton()
        Me.LoopButton2 = CreateHoverGradientButton()
        Me.PlayButton2 = CreateHoverGradientButton()
        Me.RecordButton2 = CreateHoverGradientButton()
        Me.AlbumArtPictureBox = CreatePictureBox()
        Me.PlayingArtistLabel2 = CreateLabel()
        Me.PlayingTitleLabel2 = CreateLabel()
        Me.TrackBar2 = CreateNeroBar()
        Me.BottomTable2 = CreateTableLayoutPanel()
        Me.VuTable2 = CreateTableLayoutPanel()
        Me.RotationSweeperTable2 = CreateTableLayoutPanel()
        Me.SweeperCategoryLabel2 = CreateLabel()
        Me.RotationLabel2 = CreateLabel()
        Me.OverlayVTLabel = CreateLabel()
        Me.CancelVTPictureBox = CreatePictureBox()
        Me._statusLabel = CreateLabel()
        Me.DateLabel2 = CreateLabel()
        Me.OutputLabel2 = CreateLabel()
        Me.SecondTimer = CreateTimer(Me._components)
        Me.MainSplitter2 = CreateSplitContainer()
        Me.SecondSplitter = CreateSplitContainer()
        Me.FirstSplitter = CreateSplitContainer()
        Me.Zone3Tabs2 = CreateTabControl()
        Me.Zone2Tabs2 = CreateTabControl()
        Me.Zone4Tabs2 = CreateTabControl()
        Me.ContentPanel = CreatePanel()
        Me.PrimaryTimer2 = CreateTimer(Me._components)
        Me.EventTimer2 = CreateTimer(Me._components)
        Me.NotifyIcon = CreateNotifyIcon(Me._components)
        Me.TrayMenu2 = CreateContextMenuStrip(Me._components)
        Me.TrayMenuItemTwo = CreateToolStripMenuItem()
        Me.ShowTracyNotificationMenuItem = CreateToolStripMenuItem()
        Me.ToolStripSeparator = CreateToolStripSeparator()
        Me.TrayMenuItemThree = CreateToolStripMenuItem()
        BeginInitialization(Me.TrackGrid)
        SuspendControlLayout(Me.DebugMenu2)
        SuspendControlLayout(Me.TrayMenu2)
        SuspendControlLayout(Me.BottomPanel)
        SuspendControlLayout(Me.RotationSweeperTable2)
        BeginInitialization(Me.CancelVTPictureBox)
        BeginInitialization(Me.OverlayCancelPicture2)
        BeginInitialization(Me.AlbumArtPictureBox)
        BeginInitialization(Me.SecondSplitter)
        SuspendControlLayout(GetSplitterPanel1(Me.SecondSplitter))
        SuspendControlLayout(GetSplitterPanel2(Me.SecondSplitter))
        SuspendControlLayout(Me.SecondSplitter)
        BeginInitialization(Me.MainSplitter2)
        SuspendControlLayout(GetSplitterPanel1(Me.MainSplitter2))
        SuspendControlLayout(GetSplitterPanel2(Me.MainSplitter2))
        SuspendControlLayout(Me.MainSplitter2)
        SuspendControlLayout(Me.VuTable2)
        BeginInitialization(Me.FirstSplitter)
        SuspendControlLayout(GetSplitterPanel1(Me.FirstSplitter))
        SuspendControlLayout(GetSplitterPanel2(Me.FirstSplitter))
        SuspendControlLayout(Me.FirstSplitter)
        BeginInitialization(Me.LogoPictureBox2)
        SuspendControlLayout(Me.BackgroundPanel)
        PauseControlLayout(Me)
        '
        'TrackGrid
        '
        Me.TrackGrid.DataMember = ""
        Me.TrackGrid.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.TrackGrid.Location = New System.Drawing.Point(0, 0)
        Me.TrackGrid.Name = "NotifyMain"
        Me.TrackGrid.Size = New System.Drawing.Size(130, 80)
        Me.TrackGrid.TabIndex = 0
        '
        'VuMeterOne
        '
        Me.VuMeterOne.AnalogMeter = False
        Me.VuMeterOne.BackColor = System.Drawing.Color.Black
        Me.VuMeterOne.DialBackground = System.Drawing.Color.Black
        Me.VuMeterOne.DialTextNegative = System.Drawing.Color.Red
        Me.VuMeterOne.DialTextPositive = System.Drawing.Color.Black
        Me.VuMeterOne.DialTextZero = System.Drawing.Color.DarkGreen
        Me.VuMeterOne.Led1ColorOff = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.VuMeterOne.Led1ColorOn = System.Drawing.Color.YellowGreen
        Me.VuMeterOne.Led1Count = 32
        Me.VuMeterOne.Led2ColorOff = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.VuMeterOne.Led2ColorOn = System.Drawing.Color.SandyBrown
        Me.VuMeterOne.Led2Count = 25
        Me.VuMeterOne.Led3ColorOff = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.VuMeterOne.Led3ColorOn = System.Drawing.Color.Red
        Me.VuMeterOne.Led3Count = 20
        Me.VuMeterOne.LedSize = New System.Drawing.Size(1, 5)
        Me.VuMeterOne.LedSpace = 1
        Me.VuMeterOne.Level = 0
        Me.VuMeterOne.LevelMax = 100
        Me.VuMeterOne.Location = New System.Drawing.Point(2, 3)
        Me.VuMeterOne.MeterScale = CType(1, VU_MeterLibrary.MeterScale)
        Me.VuMeterOne.Name = ""
        Me.VuMeterOne.NeedleColor = System.Drawing.Color.Black
        Me.VuMeterOne.PeakHold = True
        Me.VuMeterOne.Peakms = 1000
        Me.VuMeterOne.PeakNeedleColor = System.Drawing.Color.Red
        Me.VuMeterOne.ShowDialOnly = False
        Me.VuMeterOne.ShowLedPeak = False
        Me.VuMeterOne.ShowTextInDial = False
        Me.VuMeterOne.Size = New System.Drawing.Size(155, 7)
        Me.VuMeterOne.TabIndex = 504
        Me.VuMeterOne.TextInDial = New String() {"", "-5", "-10", "-15", "-20", "-25"}
        Me.ToolTipHost.SetToolTip(Me.VuMeterOne, "")
        Me.VuMeterOne.UseLedLight = False
        Me.VuMeterOne.VerticalBar = False
        Me.VuMeterOne.VuText = "Lft"
        '
        'VuMeterTwo
        '
        SetAnalogMeter(Me.VuMeterTwo, False)
        SetBackColor(Me.VuMeterTwo, System.Drawing.Color.Black)
        SetDialBackground(Me.VuMeterTwo, System.Drawing.Color.Black)
        SetDialTextNegative(Me.VuMeterTwo, System.Drawing.Color.Red)
        SetDialTextPositive(Me.VuMeterTwo, System.Drawing.Color.Black)
        SetDialTextZero(Me.VuMeterTwo, System.Drawing.Color.DarkGreen)
        SetLed1ColorOff(Me.VuMeterTwo, System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer)))
        SetLed1ColorOn(Me.VuMeterTwo, System.Drawing.Color.YellowGreen)
        SetLed1Count(Me.VuMeterTwo, 32)
        SetLed2ColorOff(Me.VuMeterTwo, System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer)))
        SetLed2ColorOn(Me.VuMeterTwo, System.Drawing.Color.SandyBrown)
        SetLed2Count(Me.VuMeterTwo, 25)
        SetLed3ColorOff(Me.VuMeterTwo, System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer)))
        SetLed3ColorOn(Me.VuMeterTwo, System.Drawing.Color.Red)
        SetLed3Count(Me.VuMeterTwo, 20)
        Me.VuMeterTwo.LedSize = New System.Drawing.Size(1, 5)
        Me.VuMeterTwo.LedSpace = 1
        Me.VuMeterTwo.Level = 0
        Me.VuMeterTwo.LevelMax = 100
        Me.VuMeterTwo.Location = New System.Drawing.Point(2, 9)
        Me.VuMeterTwo.MeterScale = CType(1, VU_MeterLibrary.MeterScale)
        Me.VuMeterTwo.Name = "VuMeterLeft"
        Me.VuMeterTwo.NeedleColor = System.Drawing.Color.Black
        Me.VuMeterTwo.PeakHold = True
        Me.VuMeterTwo.Peakms = 1000
        Me.VuMeterTwo.PeakNeedleColor = System.Drawing.Color.Red
        Me.VuMeterTwo.ShowDialOnly = False
        Me.VuMeterTwo.ShowLedPeak = False
        Me.VuMeterTwo.ShowTextInDial = True
        Me.VuMeterTwo.Size = New System.Drawing.Size(155, 7)
        Me.VuMeterTwo.TabIndex = 456
        Me.VuMeterTwo.TextInDial = New String() {"0", "-5", "-10", "-15", "-20", "-25"}
        Me.ToolTipHost.SetToolTip(Me.VuMeterTwo, "Mic left")
        Me.VuMeterTwo.UseLedLight = False
        Me.VuMeterTwo.VerticalBar = False
        Me.VuMeterTwo.VuText = "Lft"
        '
        'RotationCombo
        '
        Me.RotationCombo.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.RotationCombo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RotationCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RotationCombo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RotationCombo.ForeColor = System.Drawing.Color.YellowGreen
        Me.RotationCombo.FormattingEnabled = True
        Me.RotationCombo.Location = New System.Drawing.Point(96, 10)
        Me.RotationCombo.Margin = New System.Windows.Forms.Padding(0)
        Me.RotationCombo.Name = "cmb_devices"
        Me.RotationCombo.Size = New System.Drawing.Size(50, 24)
        Me.RotationCombo.TabIndex = 550
        Me.RotationCombo.Visible = False
        '
        'LevelMeter6
        '
        Me.LevelMeter6.AnalogMeter = False
        Me.LevelMeter6.BackColor = System.Drawing.Color.Black
        Me.LevelMeter6.DialBackground = System.Drawing.Color.Black
        Me.LevelMeter6.DialTextNegative = System.Drawing.Color.Red
        Me.LevelMeter6.DialTextPositive = System.Drawing.Color.Black
        Me.LevelMeter6.DialTextZero = System.Drawing.Color.DarkGreen
        Me.LevelMeter6.Led1ColorOff = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LevelMeter6.Led1ColorOn = System.Drawing.Color.YellowGreen
        Me.LevelMeter6.Led1Count = 32
        Me.LevelMeter6.Led2ColorOff = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LevelMeter6.Led2ColorOn = System.Drawing.Color.SandyBrown
        Me.LevelMeter6.Led2Count = 25
        Me.LevelMeter6.Led3ColorOff = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LevelMeter6.Led3ColorOn = System.Drawing.Color.Red
        Me.LevelMeter6.Led3Count = 20
        Me.LevelMeter6.LedSize = New System.Drawing.Size(1, 5)
        Me.LevelMeter6.LedSpace = 1
        Me.LevelMeter6.Level = 0
        Me.LevelMeter6.LevelMax = 100
        Me.LevelMeter6.Location = New System.Drawing.Point(2, 33)
        Me.LevelMeter6.MeterScale = CType(1, VU_MeterLibrary.MeterScale)
        Me.LevelMeter6.Name = "vu_playerL"
        Me.LevelMeter6.NeedleColor = System.Drawing.Color.Black
        Me.LevelMeter6.PeakHold = True
        Me.LevelMeter6.Peakms = 1000
        Me.LevelMeter6.PeakNeedleColor = System.Drawing.Color.Red
        Me.LevelMeter6.ShowDialOnly = False
        Me.LevelMeter6.ShowLedPeak = False
        Me.LevelMeter6.ShowTextInDial = True
        Me.LevelMeter6.Size = New System.Drawing.Size(155, 7)
        Me.LevelMeter6.TabIndex = 508
        Me.LevelMeter6.TextInDial = New String() {"0", "-5", "-10", "-15", "-20", "-25"}
        Me.ToolTipHost.SetToolTip(Me.LevelMeter6, "Player left")
        Me.LevelMeter6.UseLedLight = False
        Me.LevelMeter6.VerticalBar = False
        Me.LevelMeter6.VuText = "L"
        '
        'LevelMeter5
        '
        Me.LevelMeter5.AnalogMeter = False
        Me.LevelMeter5.BackColor = System.Drawing.Color.Black
        Me.LevelMeter5.DialBackground = System.Drawing.Color.Black
        Me.LevelMeter5.DialTextNegative = System.Drawing.Color.Red
        Me.LevelMeter5.DialTextPositive = System.Drawing.Color.Black
        Me.LevelMeter5.DialTextZero = System.Drawing.Color.DarkGreen
        Me.LevelMeter5.Led1ColorOff = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LevelMeter5.Led1ColorOn = System.Drawing.Color.YellowGreen
        Me.LevelMeter5.Led1Count = 32
        Me.LevelMeter5.Led2ColorOff = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LevelMeter5.Led2ColorOn = System.Drawing.Color.SandyBrown
        Me.LevelMeter5.Led2Count = 25
        Me.LevelMeter5.Led3ColorOff = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LevelMeter5.Led3ColorOn = System.Drawing.Color.Red
        Me.LevelMeter5.Led3Count = 20
        Me.LevelMeter5.LedSize = New System.Drawing.Size(1, 5)
        Me.LevelMeter5.LedSpace = 1
        Me.LevelMeter5.Level = 0
        Me.LevelMeter5.LevelMax = 100
        Me.LevelMeter5.Location = New System.Drawing.Point(2, 27)
        Me.LevelMeter5.MeterScale = CType(1, VU_MeterLibrary.MeterScale)
        Me.LevelMeter5.Name = "vu_playerR"
        Me.LevelMeter5.NeedleColor = System.Drawing.Color.Black
        Me.LevelMeter5.PeakHold = True
        Me.LevelMeter5.Peakms = 1000
        Me.LevelMeter5.PeakNeedleColor = System.Drawing.Color.Red
        Me.LevelMeter5.ShowDialOnly = False
        Me.LevelMeter5.ShowLedPeak = False
        Me.LevelMeter5.ShowTextInDial = True
        Me.LevelMeter5.Size = New System.Drawing.Size(155, 7)
        Me.LevelMeter5.TabIndex = 507
        Me.LevelMeter5.TextInDial = New String() {"R_dB", "-5", "-10", "-15", "-20", "-25"}
        Me.ToolTipHost.SetToolTip(Me.LevelMeter5, "Player right")
        Me.LevelMeter5.UseLedLight = False
        Me.LevelMeter5.VerticalBar = False
        Me.LevelMeter5.VuText = "Lft"
        '
        'LevelMeter4
        '
        Me.LevelMeter4.AnalogMeter = False
        Me.LevelMeter4.BackColor = System.Drawing.Color.Black
        Me.LevelMeter4.DialBackground = System.Drawing.Color.Black
        Me.LevelMeter4.DialTextNegative = System.Drawing.Color.Red
        Me.LevelMeter4.DialTextPositive = System.Drawing.Color.Black
        Me.LevelMeter4.DialTextZero = System.Drawing.Color.DarkGreen
        Me.LevelMeter4.Led1ColorOff = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LevelMeter4.Led1ColorOn = System.Drawing.Color.YellowGreen
        Me.LevelMeter4.Led1Count = 32
        Me.LevelMeter4.Led2ColorOff = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LevelMeter4.Led2ColorOn = System.Drawing.Color.SandyBrown
        Me.LevelMeter4.Led2Count = 25
        Me.LevelMeter4.Led3ColorOff = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LevelMeter4.Led3ColorOn = System.Drawing.Color.Red
        Me.LevelMeter4.Led3Count = 20
        Me.LevelMeter4.LedSize = New System.Drawing.Size(1, 5)
        Me.LevelMeter4.LedSpace = 1
        Me.LevelMeter4.Level = 0
        Me.LevelMeter4.LevelMax = 100
        Me.LevelMeter4.Location = New System.Drawing.Point(2, 21)
        Me.LevelMeter4.MeterScale = CType(1, VU_MeterLibrary.MeterScale)
        Me.LevelMeter4.Name = ""
        Me.LevelMeter4.NeedleColor = System.Drawing.Color.Black
        Me.LevelMeter4.PeakHold = True
        Me.LevelMeter4.Peakms = 1000
        Me.LevelMeter4.PeakNeedleColor = System.Drawing.Color.Red
        Me.LevelMeter4.ShowDialOnly = False
        Me.LevelMeter4.ShowLedPeak = False
        Me.LevelMeter4.ShowTextInDial = True
        Me.LevelMeter4.Size = New System.Drawing.Size(155, 7)
        Me.LevelMeter4.TabIndex = 506
        Me.LevelMeter4.TextInDial = New String() {"0", "-5", "-10", "-15", "-20", "-25"}
        Me.ToolTipHost.SetToolTip(Me.LevelMeter4, "Mic left")
        Me.LevelMeter4.UseLedLight = False
        Me.LevelMeter4.VerticalBar = False
        Me.LevelMeter4.VuText = "Lft"
        '
        'LevelMeter3
        '
        Me.LevelMeter3.AnalogMeter = False
        Me.LevelMeter3.BackColor = System.Drawing.Color.Black
        Me.LevelMeter3.DialBackground = System.Drawing.Color.Black
        Me.LevelMeter3.DialTextNegative = System.Drawing.Color.Red
        Me.LevelMeter3.DialTextPositive = System.Drawing.Color.Black
        Me.LevelMeter3.DialTextZero = System.Drawing.Color.DarkGreen
        Me.LevelMeter3.Led1ColorOff = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LevelMeter3.Led1ColorOn = System.Drawing.Color.YellowGreen
        Me.LevelMeter3.Led1Count = 32
        Me.LevelMeter3.Led2ColorOff = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LevelMeter3.Led2ColorOn = System.Drawing.Color.SandyBrown
        Me.LevelMeter3.Led2Count = 25
        Me.LevelMeter3.Led3ColorOff = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LevelMeter3.Led3ColorOn = System.Drawing.Color.Red
        Me.LevelMeter3.Led3Count = 20
        Me.LevelMeter3.LedSize = New System.Drawing.Size(1, 5)
        Me.LevelMeter3.LedSpace = 1
        Me.LevelMeter3.Level = 0
        Me.LevelMeter3.LevelMax = 100
        Me.LevelMeter3.Location = New System.Drawing.Point(2, 15)
        Me.LevelMeter3.MeterScale = CType(1, VU_MeterLibrary.MeterScale)
        Me.LevelMeter3.Name = "vu_plugins"
        Me.LevelMeter3.NeedleColor = System.Drawing.Color.Black
        Me.LevelMeter3.PeakHold = True
        Me.LevelMeter3.Peakms = 1000
        Me.LevelMeter3.PeakNeedleColor = System.Drawing.Color.Red
        Me.LevelMeter3.ShowDialOnly = False
        Me.LevelMeter3.ShowLedPeak = False
        Me.LevelMeter3.ShowTextInDial = True
        Me.LevelMeter3.Size = New System.Drawing.Size(155, 7)
        Me.LevelMeter3.TabIndex = 505
        Me.LevelMeter3.TextInDial = New String() {"R_dB", "-5", "-10", "-15", "-20", "-25"}
        Me.ToolTipHost.SetToolTip(Me.LevelMeter3, "Player right")
        Me.LevelMeter3.UseLedLight = False
        Me.LevelMeter3.VerticalBar = False
        Me.LevelMeter3.VuText = "L"
        '
        'EventTimer2
        '
        Me.EventTimer2.Enabled = True
        Me.EventTimer2.Interval = 1000
        '
        'PrimaryTimer2
        '
        Me.PrimaryTimer2.Enabled = True
        Me.PrimaryTimer2.Interval = 150
        '
        'RecordButton2
        '
        Me.RecordButton2.AccessibleName = "btn_expand"
        Me.RecordButton2.BackColor1 = System.Drawing.Color.DimGray
        Me.RecordButton2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.RecordButton2.BorderHover = True
        Me.RecordButton2.BorderHoverColor = System.Drawing.Color.Black
        Me.RecordButton2.BorderNormal = True
        Me.RecordButton2.BorderNormalColor = System.Drawing.Color.Black
        Me.RecordButton2.BorderSelectedColor = System.Drawing.Color.Black
        Me.RecordButton2.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.ImageButton
        Me.RecordButton2.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.RecordButton2.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.RecordButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RecordButton2.DialogResult = System.Windows.Forms.DialogResult.None
        Me.RecordButton2.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.RecordButton2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.RecordButton2.HoverColor1 = System.Drawing.Color.Gray
        Me.RecordButton2.HoverColor2 = System.Drawing.Color.Black
        Me.RecordButton2.HoverForeColor = System.Drawing.Color.White
        Me.RecordButton2.Image = CType(ImageResources.Bitmap79, System.Drawing.Image)
        Me.RecordButton2.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RecordButton2.Location = New System.Drawing.Point(156, 0)
        Me.RecordButton2.Margin = New System.Windows.Forms.Padding(0)
        Me.RecordButton2.Name = "btn_expand"
        Me.RecordButton2.SelectedColor1 = System.Drawing.Color.IndianRed
        Me.RecordButton2.SelectedColor2 = System.Drawing.Color.Maroon
        Me.RecordButton2.SelectedHoverColor1 = System.Drawing.Color.Red
        Me.RecordButton2.SelectedHoverColor2 = System.Drawing.Color.Maroon
        Me.RecordButton2.Size = New System.Drawing.Size(40, 76)
        Me.RecordButton2.TabIndex = 608
        Me.RecordButton2.ToolTipText = ""
        Me.ToolTipHost.SetToolTip(Me.RecordButton2, "Importer / Exporter")
        '
        'WatchdogTimer2
        '
        Me.WatchdogTimer2.Enabled = True
        Me.WatchdogTimer2.Interval = 300
        '
        'UiTimer2
        '
        Me.UiTimer2.Enabled = True
        Me.UiTimer2.Interval = 50
        '
        'BackgroundPanel
        '
        Me.BackgroundPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BackgroundPanel.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundPanel.BackColour1 = System.Drawing.Color.DimGray
        Me.BackgroundPanel.BackColour2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.BackgroundPanel.Controls.Add(Me.OutputLabel2)
        Me.BackgroundPanel.Controls.Add(Me.ClockLabel2)
        Me.BackgroundPanel.Controls.Add(Me.RemainingLabel2)
        Me.BackgroundPanel.Controls.Add(Me.RecordButton2)
        Me.BackgroundPanel.Controls.Add(Me.AlbumArtPictureBox)
        Me.BackgroundPanel.Controls.Add(Me.OutroTopLabel2)
        Me.BackgroundPanel.Controls.Add(Me.RemainingTopLabel2)
        Me.BackgroundPanel.Controls.Add(Me.RestartButton2)
        Me.BackgroundPanel.Controls.Add(Me.LoopButton2)
        Me.BackgroundPanel.Controls.Add(Me.LogoPictureBox2)
        Me.BackgroundPanel.Controls.Add(Me.IntroTopLabel2)
        Me.BackgroundPanel.Controls.Add(Me.PlayButton2)
        Me.BackgroundPanel.Controls.Add(Me.OutroLabel2)
        Me.BackgroundPanel.Controls.Add(Me.IntroLabel2)
        Me.BackgroundPanel.Controls.Add(Me.PlayingTitleLabel2)
        Me.BackgroundPanel.Controls.Add(Me.PlayingArtistLabel2)
        Me.BackgroundPanel.Controls.Add(Me.TimeLabel2)
        Me.BackgroundPanel.Controls.Add(Me.StopButton2)
        Me.BackgroundPanel.Controls.Add(Me.YearLabel)
        Me.BackgroundPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.BackgroundPanel.Location = New System.Drawing.Point(0, 0)
        Me.BackgroundPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.BackgroundPanel.Name = "prnl_header"
        Me.BackgroundPanel.Size = New System.Drawing.Size(1263, 75)
        Me.BackgroundPanel.TabIndex = 552
        '
        'IntroTopLabel2
        '
        Me.IntroTopLabel2.AccessibleName = ""
        Me.IntroTopLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IntroTopLabel2.BackColor = System.Drawing.Color.Transparent
        Me.IntroTopLabel2.ForeColor = System.Drawing.Color.Gray
        Me.IntroTopLabel2.Location = New System.Drawing.Point(609, 15)
        Me.IntroTopLabel2.Margin = New System.Windows.Forms.Padding(0)
        Me.IntroTopLabel2.Name = "txt_counter"
        Me.IntroTopLabel2.Size = New System.Drawing.Size(80, 12)
        Me.IntroTopLabel2.TabIndex = 559
        Me.IntroTopLabel2.Text = ""
        Me.IntroTopLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipHost.SetToolTip(Me.IntroTopLabel2, "")
        '
        'OutroTopLabel2
        '
        Me.OutroTopLabel2.AccessibleName = "txt_media_name"
        Me.OutroTopLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OutroTopLabel2.BackColor = System.Drawing.Color.Transparent
        Me.OutroTopLabel2.ForeColor = System.Drawing.Color.Gray
        Me.OutroTopLabel2.Location = New System.Drawing.Point(689, 15)
        Me.OutroTopLabel2.Margin = New System.Windows.Forms.Padding(0)
        Me.OutroTopLabel2.Name = "txt_media_name"
        Me.OutroTopLabel2.Size = New System.Drawing.Size(110, 13)
        Me.OutroTopLabel2.TabIndex = 558
        Me.OutroTopLabel2.Text = ""
        Me.OutroTopLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipHost.SetToolTip(Me.OutroTopLabel2, "")
        '
        'RemainingTopLabel2
        '
        Me.RemainingTopLabel2.AccessibleName = "lbl_time"
        Me.RemainingTopLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RemainingTopLabel2.BackColor = System.Drawing.Color.Transparent
        Me.RemainingTopLabel2.ForeColor = System.Drawing.Color.Gray
        Me.RemainingTopLabel2.Location = New System.Drawing.Point(803, 15)
        Me.RemainingTopLabel2.Margin = New System.Windows.Forms.Padding(0)
        Me.RemainingTopLabel2.Name = "lbl_time"
        Me.RemainingTopLabel2.Size = New System.Drawing.Size(110, 13)
        Me.RemainingTopLabel2.TabIndex = 557
        Me.RemainingTopLabel2.Text = "ON AIR"
        Me.RemainingTopLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipHost.SetToolTip(Me.RemainingTopLabel2, "")
        '
        'ClockLabel2
        '
        Me.ClockLabel2.AccessibleName = "txt_time"
        Me.ClockLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ClockLabel2.BackColor = System.Drawing.Color.Transparent
        Me.ClockLabel2.ForeColor = System.Drawing.Color.Gray
        Me.ClockLabel2.Location = New System.Drawing.Point(913, 15)
        Me.ClockLabel2.Margin = New System.Windows.Forms.Padding(0)
        Me.ClockLabel2.Name = "txt_time"
        Me.ClockLabel2.Size = New System.Drawing.Size(150, 13)
        Me.ClockLabel2.TabIndex = 562
        Me.ClockLabel2.Text = ""
        Me.ClockLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipHost.SetToolTip(Me.ClockLabel2, "")
        '
        'OutputLabel2
        '
        Me.OutputLabel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.OutputLabel2.Font = New System.Drawing.Font("", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutputLabel2.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.OutputLabel2.Location = New System.Drawing.Point(270, 0)
        Me.OutputLabel2.Margin = New System.Windows.Forms.Padding(0)
        Me.OutputLabel2.Name = ""
        Me.OutputLabel2.Size = New System.Drawing.Size(35, 73)
        Me.OutputLabel2.TabIndex = 609
        Me.OutputLabel2.Text = ""
        Me.OutputLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipHost.SetToolTip(Me.OutputLabel2, "")
        '
        'SecondTimer
        '
        Me.SecondTimer.Enabled = True
        Me.SecondTimer.Interval = 300
        '
        'TimeLabel2
        '
        Me.TimeLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TimeLabel2.BackColor = System.Drawing.Color.Transparent
        Me.TimeLabel2.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimeLabel2.ForeColor = System.Drawing.Color.GreenYellow
        Me.TimeLabel2.Location = New System.Drawing.Point(913, 32)
        Me.TimeLabel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TimeLabel2.Name = "tmr_end"
        Me.TimeLabel2.Size = New System.Drawing.Size(150, 25)
        Me.TimeLabel2.TabIndex = 561
        Me.TimeLabel2.Text = "00:00:00"
        Me.TimeLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipHost.SetToolTip(Me.TimeLabel2, "")
        '
        'OutroLabel2
        '
        Me.OutroLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OutroLabel2.BackColor = System.Drawing.Color.Transparent
        Me.OutroLabel2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OutroLabel2.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutroLabel2.ForeColor = System.Drawing.Color.SandyBrown
        Me.OutroLabel2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.OutroLabel2.Location = New System.Drawing.Point(689, 32)
        Me.OutroLabel2.Margin = New System.Windows.Forms.Padding(0)
        Me.OutroLabel2.Name = "tmr_rem"
        Me.OutroLabel2.Size = New System.Drawing.Size(110, 25)
        Me.OutroLabel2.TabIndex = 489
        Me.OutroLabel2.Text = "00:00:00"
        Me.OutroLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipHost.SetToolTip(Me.OutroLabel2, "")
        '
        'IntroLabel2
        '
        Me.IntroLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IntroLabel2.BackColor = System.Drawing.Color.Transparent
        Me.IntroLabel2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.IntroLabel2.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IntroLabel2.ForeColor = System.Drawing.Color.Red
        Me.IntroLabel2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.IntroLabel2.Location = New System.Drawing.Point(609, 32)
        Me.IntroLabel2.Margin = New System.Windows.Forms.Padding(0)
        Me.IntroLabel2.Name = "counter"
        Me.IntroLabel2.Size = New System.Drawing.Size(80, 25)
        Me.IntroLabel2.TabIndex = 21
        Me.IntroLabel2.Text = ""
        Me.IntroLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipHost.SetToolTip(Me.IntroLabel2, "")
        '
        'RemainingLabel2
        '
        Me.RemainingLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RemainingLabel2.BackColor = System.Drawing.Color.Transparent
        Me.RemainingLabel2.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemainingLabel2.ForeColor = System.Drawing.Color.White
        Me.RemainingLabel2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.RemainingLabel2.Location = New System.Drawing.Point(803, 32)
        Me.RemainingLabel2.Margin = New System.Windows.Forms.Padding(0)
        Me.RemainingLabel2.Name = "tmr_start"
        Me.RemainingLabel2.Size = New System.Drawing.Size(110, 25)
        Me.RemainingLabel2.TabIndex = 23
        Me.RemainingLabel2.Text = "00:00:00"
        Me.RemainingLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipHost.SetToolTip(Me.RemainingLabel2, "")
        '
        'StopButton2
        '
        Me.StopButton2.AccessibleName = "btn_mute"
        Me.StopButton2.BackColor1 = System.Drawing.Color.DimGray
        Me.StopButton2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.StopButton2.BorderHover = True
        Me.StopButton2.BorderHoverColor = System.Drawing.Color.Black
        Me.StopButton2.BorderNormal = True
        Me.StopButton2.BorderNormalColor = System.Drawing.Color.Black
        Me.StopButton2.BorderSelectedColor = System.Drawing.Color.Black
        Me.StopButton2.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.StopButton2.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.StopButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StopButton2.DialogResult = System.Windows.Forms.DialogResult.None
        Me.StopButton2.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.StopButton2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.StopButton2.HoverColor1 = System.Drawing.Color.Gray
        Me.StopButton2.HoverColor2 = System.Drawing.Color.Black
        Me.StopButton2.HoverForeColor = System.Drawing.Color.White
        Me.StopButton2.Image = CType(ImageResources.Bitmap59, System.Drawing.Image)
        Me.StopButton2.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.StopButton2.Location = New System.Drawing.Point(39, 0)
        Me.StopButton2.Margin = New System.Windows.Forms.Padding(0)
        Me.StopButton2.Name = "btn_importer"
        Me.StopButton2.SelectedColor1 = System.Drawing.Color.Blue
        Me.StopButton2.SelectedColor2 = System.Drawing.Color.Blue
        Me.StopButton2.SelectedHoverColor1 = System.Drawing.Color.Blue
        Me.StopButton2.SelectedHoverColor2 = System.Drawing.Color.Blue
        Me.StopButton2.Size = New System.Drawing.Size(40, 76)
        Me.StopButton2.TabIndex = 506
        Me.ToolTipHost.SetToolTip(Me.StopButton2, "Importer / Exporter")
        '
        'AlbumArtPictureBox
        '
        Me.AlbumArtPictureBox.AccessibleName = "btn_equalizer"
        Me.AlbumArtPictureBox.BackColor = System.Drawing.Color.Black
        Me.AlbumArtPictureBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AlbumArtPictureBox.Location = New System.Drawing.Point(196, 0)
        Me.AlbumArtPictureBox.Margin = New System.Windows.Forms.Padding(0)
        Me.AlbumArtPictureBox.Name = "btn_equalizer"
        Me.AlbumArtPictureBox.Size = New System.Drawing.Size(73, 73)
        Me.AlbumArtPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.AlbumArtPictureBox.TabIndex = 607
        Me.AlbumArtPictureBox.TabStop = False
        Me.ToolTipHost.SetToolTip(Me.AlbumArtPictureBox, "Equalizer")
        '
        'RestartButton2
        '
        Me.RestartButton2.AccessibleName = "btn_youtubeitem"
        Me.RestartButton2.BackColor1 = System.Drawing.Color.DimGray
        Me.RestartButton2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.RestartButton2.BorderHover = True
        Me.RestartButton2.BorderHoverColor = System.Drawing.Color.Black
        Me.RestartButton2.BorderNormal = True
        Me.RestartButton2.BorderNormalColor = System.Drawing.Color.Black
        Me.RestartButton2.BorderSelectedColor = System.Drawing.Color.Black
        Me.RestartButton2.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.RestartButton2.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.RestartButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RestartButton2.DialogResult = System.Windows.Forms.DialogResult.None
        Me.RestartButton2.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.RestartButton2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.RestartButton2.HoverColor1 = System.Drawing.Color.Gray
        Me.RestartButton2.HoverColor2 = System.Drawing.Color.Black
        Me.RestartButton2.HoverForeColor = System.Drawing.Color.White
        Me.RestartButton2.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.RestartButton2.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RestartButton2.Location = New System.Drawing.Point(78, 0)
        Me.RestartButton2.Margin = New System.Windows.Forms.Padding(0)
        Me.RestartButton2.Name = "btn_youtubeitem"
        Me.RestartButton2.SelectedColor1 = System.Drawing.Color.Blue
        Me.RestartButton2.SelectedColor2 = System.Drawing.Color.Blue
        Me.RestartButton2.SelectedHoverColor1 = System.Drawing.Color.Blue
        Me.RestartButton2.SelectedHoverColor2 = System.Drawing.Color.Blue
        Me.RestartButton2.Size = New System.Drawing.Size(40, 76)
        Me.RestartButton2.TabIndex = 508
        Me.ToolTipHost.SetToolTip(Me.RestartButton2, "Add item from youtube")
        '
        'LoopButton2
        '
        Me.LoopButton2.AccessibleName = ""
        Me.LoopButton2.BackColor1 = System.Drawing.Color.DimGray
        Me.LoopButton2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.LoopButton2.BorderHover = True
        Me.LoopButton2.BorderHoverColor = System.Drawing.Color.Black
        Me.LoopButton2.BorderNormal = True
        Me.LoopButton2.BorderNormalColor = System.Drawing.Color.Black
        Me.LoopButton2.BorderSelectedColor = System.Drawing.Color.Black
        Me.LoopButton2.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.ImageButton
        Me.LoopButton2.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.LoopButton2.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.LoopButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LoopButton2.DialogResult = System.Windows.Forms.DialogResult.None
        Me.LoopButton2.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.LoopButton2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.LoopButton2.HoverColor1 = System.Drawing.Color.Gray
        Me.LoopButton2.HoverColor2 = System.Drawing.Color.Black
        Me.LoopButton2.HoverForeColor = System.Drawing.Color.White
        Me.LoopButton2.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.LoopButton2.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LoopButton2.Location = New System.Drawing.Point(117, 0)
        Me.LoopButton2.Margin = New System.Windows.Forms.Padding(0)
        Me.LoopButton2.Name = "btn_loadplaylist"
        Me.LoopButton2.SelectedColor1 = System.Drawing.Color.IndianRed
        Me.LoopButton2.SelectedColor2 = System.Drawing.Color.Maroon
        Me.LoopButton2.SelectedHoverColor1 = System.Drawing.Color.Red
        Me.LoopButton2.SelectedHoverColor2 = System.Drawing.Color.Maroon
        Me.LoopButton2.Size = New System.Drawing.Size(40, 76)
        Me.LoopButton2.TabIndex = 605
        Me.ToolTipHost.SetToolTip(Me.LoopButton2, "Importer / Exporter")
        '
        'LogoPictureBox2
        '
        Me.LogoPictureBox2.AccessibleName = "pbx_mute"
        Me.LogoPictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LogoPictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.LogoPictureBox2.Location = New System.Drawing.Point(1063, 0)
        Me.LogoPictureBox2.Margin = New System.Windows.Forms.Padding(0)
        Me.LogoPictureBox2.Name = "pbx_mute"
        Me.LogoPictureBox2.Size = New System.Drawing.Size(200, 73)
        Me.LogoPictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.LogoPictureBox2.TabIndex = 563
        Me.LogoPictureBox2.TabStop = False
        Me.ToolTipHost.SetToolTip(Me.LogoPictureBox2, "Mute speakers")
        '
        'PlayButton2
        '
        Me.PlayButton2.AccessibleName = "btn_import_playlist"
        Me.PlayButton2.BackColor1 = System.Drawing.Color.DimGray
        Me.PlayButton2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.PlayButton2.BorderHover = True
        Me.PlayButton2.BorderHoverColor = System.Drawing.Color.Black
        Me.PlayButton2.BorderNormal = True
        Me.PlayButton2.BorderNormalColor = System.Drawing.Color.Black
        Me.PlayButton2.BorderSelectedColor = System.Drawing.Color.Black
        Me.PlayButton2.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.PlayButton2.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.PlayButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PlayButton2.DialogResult = System.Windows.Forms.DialogResult.None
        Me.PlayButton2.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PlayButton2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.PlayButton2.HoverColor1 = System.Drawing.Color.Gray
        Me.PlayButton2.HoverColor2 = System.Drawing.Color.Black
        Me.PlayButton2.HoverForeColor = System.Drawing.Color.White
        Me.PlayButton2.Image = CType(ImageResources.Bitmap58, System.Drawing.Image)
        Me.PlayButton2.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.PlayButton2.Location = New System.Drawing.Point(0, 0)
        Me.PlayButton2.Margin = New System.Windows.Forms.Padding(0)
        Me.PlayButton2.Name = "btn_import_playlist"
        Me.PlayButton2.SelectedColor1 = System.Drawing.Color.Blue
        Me.PlayButton2.SelectedColor2 = System.Drawing.Color.Blue
        Me.PlayButton2.SelectedHoverColor1 = System.Drawing.Color.Blue
        Me.PlayButton2.SelectedHoverColor2 = System.Drawing.Color.Blue
        Me.PlayButton2.Size = New System.Drawing.Size(40, 76)
        Me.PlayButton2.TabIndex = 509
        Me.ToolTipHost.SetToolTip(Me.PlayButton2, "Importer / Exporter")
        '
        'PlayingArtistLabel2
        '
        Me.PlayingArtistLabel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PlayingArtistLabel2.AutoEllipsis = True
        Me.PlayingArtistLabel2.BackColor = System.Drawing.Color.Transparent
        Me.PlayingArtistLabel2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PlayingArtistLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PlayingArtistLabel2.ForeColor = System.Drawing.Color.GreenYellow
        Me.PlayingArtistLabel2.Location = New System.Drawing.Point(307, 29)
        Me.PlayingArtistLabel2.Margin = New System.Windows.Forms.Padding(0)
        Me.PlayingArtistLabel2.Name = "lbl_status"
        Me.PlayingArtistLabel2.Size = New System.Drawing.Size(298, 18)
        Me.PlayingArtistLabel2.TabIndex = 556
        Me.PlayingArtistLabel2.Text = "DJ Profile"
        Me.PlayingArtistLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.PlayingArtistLabel2.UseMnemonic = False
        '
        'PlayingTitleLabel2
        '
        Me.PlayingTitleLabel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PlayingTitleLabel2.AutoEllipsis = True
        Me.PlayingTitleLabel2.BackColor = System.Drawing.Color.Transparent
        Me.PlayingTitleLabel2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PlayingTitleLabel2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PlayingTitleLabel2.ForeColor = System.Drawing.Color.GreenYellow
        Me.PlayingTitleLabel2.Location = New System.Drawing.Point(305, 4)
        Me.PlayingTitleLabel2.Margin = New System.Windows.Forms.Padding(0)
        Me.PlayingTitleLabel2.Name = "btn_media_name"
        Me.PlayingTitleLabel2.Size = New System.Drawing.Size(300, 23)
        Me.PlayingTitleLabel2.TabIndex = 51
        Me.PlayingTitleLabel2.Text = "DJ Profile"
        Me.PlayingTitleLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.PlayingTitleLabel2.UseMnemonic = False
        '
        'YearLabel
        '
        Me.YearLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.YearLabel.AutoEllipsis = True
        Me.YearLabel.BackColor = System.Drawing.Color.Transparent
        Me.YearLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.YearLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YearLabel.ForeColor = System.Drawing.Color.LightGray
        Me.YearLabel.Location = New System.Drawing.Point(307, 49)
        Me.YearLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.YearLabel.Name = "txt_next_playback"
        Me.YearLabel.Size = New System.Drawing.Size(298, 18)
        Me.YearLabel.TabIndex = 606
        Me.YearLabel.Text = "DJ Profile"
        Me.YearLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.YearLabel.UseMnemonic = False
        '
        'VuTable2
        '
        Me.VuTable2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VuTable2.BackColor = System.Drawing.Color.Transparent
        Me.VuTable2.ColumnCount = 3
        Me.VuTable2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.VuTable2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.VuTable2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.VuTable2.Controls.Add(Me.RotationSweeperTable2, 1, 0)
        Me.VuTable2.Controls.Add(Me.BottomPanel, 0, 0)
        Me.VuTable2.Controls.Add(Me.DateLabel2, 2, 0)
        Me.VuTable2.Location = New System.Drawing.Point(0, 86)
        Me.VuTable2.Name = "tbl_group_media"
        Me.VuTable2.RowCount = 1
        Me.VuTable2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.VuTable2.Size = New System.Drawing.Size(1263, 43)
        Me.VuTable2.TabIndex = 605
        '
        'BottomPanel
        '
        Me.BottomPanel.BackColor = System.Drawing.Color.Transparent
        Me.BottomPanel.Controls.Add(Me.SweeperCategoryBox2)
        Me.BottomPanel.Controls.Add(Me.RotationCombo)
        Me.BottomPanel.Controls.Add(Me.LevelMeter3)
        Me.BottomPanel.Controls.Add(Me.LevelMeter6)
        Me.BottomPanel.Controls.Add(Me.LevelMeter5)
        Me.BottomPanel.Controls.Add(Me.LevelMeter4)
        Me.BottomPanel.Controls.Add(Me.VuMeterTwo)
        Me.BottomPanel.Controls.Add(Me.VuMeterOne)
        Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BottomPanel.Location = New System.Drawing.Point(0, 0)
        Me.BottomPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.BottomPanel.Name = "vagp_player"
        Me.BottomPanel.Size = New System.Drawing.Size(160, 43)
        Me.BottomPanel.TabIndex = 569
        '
        'SweeperCategoryBox2
        '
        Me.SweeperCategoryBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.SweeperCategoryBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SweeperCategoryBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SweeperCategoryBox2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SweeperCategoryBox2.ForeColor = System.Drawing.Color.YellowGreen
        Me.SweeperCategoryBox2.FormattingEnabled = True
        Me.SweeperCategoryBox2.Location = New System.Drawing.Point(39, 10)
        Me.SweeperCategoryBox2.Margin = New System.Windows.Forms.Padding(0)
        Me.SweeperCategoryBox2.Name = "cmb_devices"
        Me.SweeperCategoryBox2.Size = New System.Drawing.Size(50, 24)
        Me.SweeperCategoryBox2.TabIndex = 549
        Me.SweeperCategoryBox2.Visible = False
        '
        '_statusLabel
        '
        Me._statusLabel.AccessibleName = ""
        Me._statusLabel.AutoEllipsis = True
        Me._statusLabel.BackColor = System.Drawing.Color.Transparent
        Me._statusLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me._statusLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._statusLabel.ForeColor = System.Drawing.Color.GreenYellow
        Me._statusLabel.Location = New System.Drawing.Point(270, 0)
        Me._statusLabel.Margin = New System.Windows.Forms.Padding(0)
        Me._statusLabel.Name = ""
        Me._statusLabel.Size = New System.Drawing.Size(281, 21)
        Me._statusLabel.TabIndex = 558
        Me._statusLabel.Text = ""
        Me._statusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTipHost.SetToolTip(Me._statusLabel, "")
        Me._statusLabel.UseMnemonic = False
        '
        'DateLabel2
        '
        Me.DateLabel2.AutoEllipsis = True
        Me.DateLabel2.BackColor = System.Drawing.Color.Transparent
        Me.DateLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateLabel2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateLabel2.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.DateLabel2.Location = New System.Drawing.Point(711, 0)
        Me.DateLabel2.Margin = New System.Windows.Forms.Padding(0)
        Me.DateLabel2.Name = "lbl_header"
        Me.DateLabel2.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.DateLabel2.Size = New System.Drawing.Size(552, 43)
        Me.DateLabel2.TabIndex = 559
        Me.DateLabel2.Text = ""
        Me.DateLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.DateLabel2.UseMnemonic = False
        '
        'TrackBar2
        '
        Me.TrackBar2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TrackBar2.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.TrackBar2.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.TrackBar2.BackColor = System.Drawing.Color.Black
        Me.TrackBar2.ColorChangeMode = CType(1, JCS.Components.NeroBar.NeroBarColorChangeModes)
        Me.TrackBar2.ColorThresholds = True
        Me.TrackBar2.GlowMode = CType(1, JCS.Components.NeroBar.NeroBarGlowModes)
        Me.TrackBar2.Location = New System.Drawing.Point(0, 75)
        Me.TrackBar2.Margin = New System.Windows.Forms.Padding(1)
        Me.TrackBar2.Name = "stripe_time"
        Me.TrackBar2.PercentageBasedOn = CType(3, JCS.Components.NeroBar.NeroBarPercentageCalculationModes)
        Me.TrackBar2.Segment1Color = System.Drawing.Color.Gold
        Me.TrackBar2.Segment2Color = System.Drawing.Color.LimeGreen
        Me.TrackBar2.Segment3Color = System.Drawing.Color.Red
        Me.TrackBar2.SegmentCount = CType(1, JCS.Components.NeroBar.NeroBarSegments)
        Me.TrackBar2.Size = New System.Drawing.Size(1263, 10)
        Me.TrackBar2.TabIndex = 564
        Me.TrackBar2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RotationSweeperTable2
        '
        Me.RotationSweeperTable2.BackColor = System.Drawing.Color.Transparent
        Me.RotationSweeperTable2.ColumnCount = 3
        Me.RotationSweeperTable2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 250.0!))
        Me.RotationSweeperTable2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.RotationSweeperTable2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.RotationSweeperTable2.Controls.Add(Me.OverlayVTLabel, 2, 1)
        Me.RotationSweeperTable2.Controls.Add(Me.CancelVTPictureBox, 1, 1)
        Me.RotationSweeperTable2.Controls.Add(Me.SweeperCategoryLabel2, 0, 1)
        Me.RotationSweeperTable2.Controls.Add(Me.RotationLabel2, 0, 0)
        Me.RotationSweeperTable2.Controls.Add(Me._statusLabel, 2, 0)
        Me.RotationSweeperTable2.Controls.Add(Me.OverlayCancelPicture2, 1, 0)
        Me.RotationSweeperTable2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RotationSweeperTable2.Location = New System.Drawing.Point(160, 0)
        Me.RotationSweeperTable2.Margin = New System.Windows.Forms.Padding(0)
        Me.RotationSweeperTable2.Name = "tbl_main"
        Me.RotationSweeperTable2.RowCount = 2
        Me.RotationSweeperTable2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.RotationSweeperTable2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.RotationSweeperTable2.Size = New System.Drawing.Size(551, 43)
        Me.RotationSweeperTable2.TabIndex = 571
        '
        'OverlayVTLabel
        '
        Me.OverlayVTLabel.AccessibleName = ""
        Me.OverlayVTLabel.AutoEllipsis = True
        Me.OverlayVTLabel.BackColor = System.Drawing.Color.Transparent
        Me.OverlayVTLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OverlayVTLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OverlayVTLabel.ForeColor = System.Drawing.Color.GreenYellow
        Me.OverlayVTLabel.Location = New System.Drawing.Point(270, 21)
        Me.OverlayVTLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.OverlayVTLabel.Name = ""
        Me.OverlayVTLabel.Size = New System.Drawing.Size(281, 22)
        Me.OverlayVTLabel.TabIndex = 572
        Me.OverlayVTLabel.Text = ""
        Me.OverlayVTLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTipHost.SetToolTip(Me.OverlayVTLabel, "")
        Me.OverlayVTLabel.UseMnemonic = False
        '
        'CancelVTPictureBox
        '
        Me.CancelVTPictureBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CancelVTPictureBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CancelVTPictureBox.Image = CType(ImageResources.Bitmap11, System.Drawing.Image)
        Me.CancelVTPictureBox.Location = New System.Drawing.Point(250, 21)
        Me.CancelVTPictureBox.Margin = New System.Windows.Forms.Padding(0)
        Me.CancelVTPictureBox.Name = "closemedia"
        Me.CancelVTPictureBox.Size = New System.Drawing.Size(20, 22)
        Me.CancelVTPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CancelVTPictureBox.TabIndex = 571
        Me.CancelVTPictureBox.TabStop = False
        Me.ToolTipHost.SetToolTip(Me.CancelVTPictureBox, "Close media")
        '
        'SweeperCategoryLabel2
        '
        Me.SweeperCategoryLabel2.AccessibleName = ""
        Me.SweeperCategoryLabel2.AutoEllipsis = True
        Me.SweeperCategoryLabel2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SweeperCategoryLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SweeperCategoryLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.SweeperCategoryLabel2.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.SweeperCategoryLabel2.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.SweeperCategoryLabel2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SweeperCategoryLabel2.Location = New System.Drawing.Point(0, 21)
        Me.SweeperCategoryLabel2.Margin = New System.Windows.Forms.Padding(0)
        Me.SweeperCategoryLabel2.Name = ""
        Me.SweeperCategoryLabel2.Size = New System.Drawing.Size(250, 22)
        Me.SweeperCategoryLabel2.TabIndex = 22
        Me.SweeperCategoryLabel2.Text = ""
        Me.SweeperCategoryLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTipHost.SetToolTip(Me.SweeperCategoryLabel2, "")
        '
        'RotationLabel2
        '
        Me.RotationLabel2.AccessibleName = ""
        Me.RotationLabel2.AutoEllipsis = True
        Me.RotationLabel2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RotationLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RotationLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RotationLabel2.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.RotationLabel2.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.RotationLabel2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RotationLabel2.Location = New System.Drawing.Point(0, 0)
        Me.RotationLabel2.Margin = New System.Windows.Forms.Padding(0)
        Me.RotationLabel2.Name = "loadstatus"
        Me.RotationLabel2.Size = New System.Drawing.Size(250, 21)
        Me.RotationLabel2.TabIndex = 23
        Me.RotationLabel2.Text = ""
        Me.RotationLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTipHost.SetToolTip(Me.RotationLabel2, "Previewer current playback status")
        '
        'OverlayCancelPicture2
        '
        Me.OverlayCancelPicture2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OverlayCancelPicture2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OverlayCancelPicture2.Image = CType(ImageResources.Bitmap11, System.Drawing.Image)
        Me.OverlayCancelPicture2.Location = New System.Drawing.Point(250, 0)
        Me.OverlayCancelPicture2.Margin = New System.Windows.Forms.Padding(0)
        Me.OverlayCancelPicture2.Name = "btn_add"
        Me.OverlayCancelPicture2.Size = New System.Drawing.Size(20, 21)
        Me.OverlayCancelPicture2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.OverlayCancelPicture2.TabIndex = 570
        Me.OverlayCancelPicture2.TabStop = False
        Me.ToolTipHost.SetToolTip(Me.OverlayCancelPicture2, "")
        '
        'SecondSplitter
        '
        Me.SecondSplitter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SecondSplitter.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SecondSplitter.Location = New System.Drawing.Point(0, 0)
        Me.SecondSplitter.Margin = New System.Windows.Forms.Padding(0)
        Me.SecondSplitter.Name = "sc_info"
        Me.SecondSplitter.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SecondSplitter.Panel1
        '
        Me.SecondSplitter.Panel1.Controls.Add(Me.Zone2Tabs2)
        Me.SecondSplitter.Panel1MinSize = 1
        '
        'SecondSplitter.Panel2
        '
        Me.SecondSplitter.Panel2.Controls.Add(Me.Zone4Tabs2)
        Me.SecondSplitter.Panel2MinSize = 1
        Me.SecondSplitter.Size = New System.Drawing.Size(616, 738)
        Me.SecondSplitter.SplitterDistance = 688
        Me.SecondSplitter.TabIndex = 602
        '
        'Zone2Tabs2
        '
        Me.Zone2Tabs2.BackColor = System.Drawing.Color.Black
        Me.Zone2Tabs2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Zone2Tabs2.ForeColor = System.Drawing.Color.Black
        Me.Zone2Tabs2.KeyTabEnabled = True
        Me.Zone2Tabs2.Location = New System.Drawing.Point(0, 0)
        Me.Zone2Tabs2.Margin = New System.Windows.Forms.Padding(0)
        Me.Zone2Tabs2.MenuRenderer = Nothing
        Me.Zone2Tabs2.Name = "ctrl_search"
        Me.Zone2Tabs2.Size = New System.Drawing.Size(616, 688)
        Me.Zone2Tabs2.TabCloseButtonImage = Nothing
        Me.Zone2Tabs2.TabCloseButtonImageDisabled = Nothing
        Me.Zone2Tabs2.TabCloseButtonImageHot = Nothing
        Me.Zone2Tabs2.TabIndex = 1
        '
        'Zone4Tabs2
        '
        Me.Zone4Tabs2.BackColor = System.Drawing.Color.Black
        Me.Zone4Tabs2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Zone4Tabs2.ForeColor = System.Drawing.Color.Black
        Me.Zone4Tabs2.KeyTabEnabled = True
        Me.Zone4Tabs2.Location = New System.Drawing.Point(0, 0)
        Me.Zone4Tabs2.Margin = New System.Windows.Forms.Padding(0)
        Me.Zone4Tabs2.MenuRenderer = Nothing
        Me.Zone4Tabs2.Name = ""
        Me.Zone4Tabs2.Size = New System.Drawing.Size(616, 46)
        Me.Zone4Tabs2.TabCloseButtonImage = Nothing
        Me.Zone4Tabs2.TabCloseButtonImageDisabled = Nothing
        Me.Zone4Tabs2.TabCloseButtonImageHot = Nothing
        Me.Zone4Tabs2.TabIndex = 1
        '
        'MainSplitter2
        '
        Me.MainSplitter2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainSplitter2.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.MainSplitter2.Location = New System.Drawing.Point(0, 132)
        Me.MainSplitter2.Margin = New System.Windows.Forms.Padding(0)
        Me.MainSplitter2.Name = "sc_clocks"
        '
        'MainSplitter2.Panel1
        '
        Me.MainSplitter2.Panel1.Controls.Add(Me.FirstSplitter)
        Me.MainSplitter2.Panel1MinSize = 100
        '
        'MainSplitter2.Panel2
        '
        Me.MainSplitter2.Panel2.Controls.Add(Me.SecondSplitter)
        Me.MainSplitter2.Size = New System.Drawing.Size(1263, 738)
        Me.MainSplitter2.SplitterDistance = 643
        Me.MainSplitter2.TabIndex = 603
        '
        'BottomTable2
        '
        Me.BottomTable2.BackColor = System.Drawing.Color.Transparent
        Me.BottomTable2.ColumnCount = 1
        Me.BottomTable2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 1264.0!))
        Me.BottomTable2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomTable2.Location = New System.Drawing.Point(0, 871)
        Me.BottomTable2.Margin = New System.Windows.Forms.Padding(0)
        Me.BottomTable2.Name = "clock_table"
        Me.BottomTable2.RowCount = 1
        Me.BottomTable2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.BottomTable2.Size = New System.Drawing.Size(1264, 50)
        Me.BottomTable2.TabIndex = 604
        '
        'FirstSplitter
        '
        Me.FirstSplitter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FirstSplitter.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.FirstSplitter.Location = New System.Drawing.Point(0, 0)
        Me.FirstSplitter.Margin = New System.Windows.Forms.Padding(0)
        Me.FirstSplitter.Name = "sc_search"
        Me.FirstSplitter.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'FirstSplitter.Panel1
        '
        Me.FirstSplitter.Panel1.Controls.Add(Me.ContentPanel)
        Me.FirstSplitter.Panel1MinSize = 1
        '
        'FirstSplitter.Panel2
        '
        Me.FirstSplitter.Panel2.Controls.Add(Me.Zone3Tabs2)
        Me.FirstSplitter.Panel2MinSize = 1
        Me.FirstSplitter.Size = New System.Drawing.Size(643, 738)
        Me.FirstSplitter.SplitterDistance = 250
        Me.FirstSplitter.TabIndex = 601
        '
        'Zone3Tabs2
        '
        Me.Zone3Tabs2.BackColor = System.Drawing.Color.Black
        Me.Zone3Tabs2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Zone3Tabs2.ForeColor = System.Drawing.Color.Black
        Me.Zone3Tabs2.KeyTabEnabled = True
        Me.Zone3Tabs2.Location = New System.Drawing.Point(0, 0)
        Me.Zone3Tabs2.Margin = New System.Windows.Forms.Padding(0)
        Me.Zone3Tabs2.MenuRenderer = Nothing
        Me.Zone3Tabs2.Name = "ctr_searchbox"
        Me.Zone3Tabs2.Size = New System.Drawing.Size(643, 484)
        Me.Zone3Tabs2.TabCloseButtonImage = Nothing
        Me.Zone3Tabs2.TabCloseButtonImageDisabled = Nothing
        Me.Zone3Tabs2.TabCloseButtonImageHot = Nothing
        Me.Zone3Tabs2.TabIndex = 0
        '
        'ContentPanel
        '
        Me.ContentPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.ContentPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentPanel.Location = New System.Drawing.Point(0, 0)
        Me.ContentPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.ContentPanel.Name = "vp_search_form"
        Me.ContentPanel.Size = New System.Drawing.Size(643, 250)
        Me.ContentPanel.TabIndex = 561
        '
        'DebugMenu2
        '
        Me.DebugMenu2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClearMenuItem2})
        Me.DebugMenu2.Name = "cm_player"
        Me.DebugMenu2.Size = New System.Drawing.Size(102, 26)
        '
        'ClearMenuItem2
        '
        Me.ClearMenuItem2.Name = ""
        Me.ClearMenuItem2.Size = New System.Drawing.Size(101, 22)
        Me.ClearMenuItem2.Text = "Pause"
        '
        'NotifyIcon
        '
        Me.NotifyIcon.ContextMenuStrip = Me.TrayMenu2
        Me.NotifyIcon.Icon = CType(resources.GetObject(""), System.Drawing.Icon)
        Me.NotifyIcon.Text = ""
        '
        'TrayMenu2
        '
        Me.TrayMenu2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TrayMenuItemTwo, Me.ShowTracyNotificationMenuItem, Me.ToolStripSeparator, Me.TrayMenuItemThree})
        Me.TrayMenu2.Name = "cm_player"
        Me.TrayMenu2.Size = New System.Drawing.Size(285, 76)
        '
        'TrayMenuItemTwo
        '
        Me.TrayMenuItemTwo.Name = "ToolStripMenuItem1"
        Me.TrayMenuItemTwo.Size = New System.Drawing.Size(284, 22)
        Me.TrayMenuItemTwo.Text = "Pause"
        '
        'ShowTracyNotificationMenuItem
        '
        Me.ShowTracyNotificationMenuItem.Name = "les"
        Me.ShowTracyNotificationMenuItem.Size = New System.Drawing.Size(284, 22)
        Me.ShowTracyNotificationMenuItem.Text = ""
        '
        'ToolStripSeparator
        '
        Me.ToolStripSeparator.Name = "Sep1"
        Me.ToolStripSeparator.Size = New System.Drawing.Size(281, 6)
        '
        'TrayMenuItemThree
        '
        Me.TrayMenuItemThree.Name = "ToolStripSeparator1"
        Me.TrayMenuItemThree.Size = New System.Drawing.Size(284, 22)
        Me.TrayMenuItemThree.Text = "Exit Player"
        '
        'FormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1264, 921)
        Me.Controls.Add(Me.MainSplitter2)
        Me.Controls.Add(Me.BackgroundPanel)
        Me.Controls.Add(Me.VuTable2)
        Me.Controls.Add(Me.TrackBar2)
        Me.Controls.Add(Me.BottomTable2)
        Me.Icon = CType(resources.GetObject(""), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(1024, 700)
        Me.Name = "FormMain"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DorneLio"
        CType(Me.TrackGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TrayMenu2.ResumeLayout(False)
        Me.DebugMenu2.ResumeLayout(False)
        Me.BackgroundPanel.ResumeLayout(False)
        Me.BottomPanel.ResumeLayout(False)
        Me.FirstSplitter.Panel1.ResumeLayout(False)
        Me.FirstSplitter.Panel2.ResumeLayout(False)
        CType(Me.FirstSplitter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FirstSplitter.ResumeLayout(False)
        Me.RotationSweeperTable2.ResumeLayout(False)
        Me.SecondSplitter.Panel1.ResumeLayout(False)
        Me.SecondSplitter.Panel2.ResumeLayout(False)
        CType(Me.SecondSplitter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SecondSplitter.ResumeLayout(False)
        Me.MainSplitter2.Panel1.ResumeLayout(False)
        Me.MainSplitter2.Panel2.ResumeLayout(False)
        CType(Me.MainSplitter2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplitter2.ResumeLayout(False)
        Me.VuTable2.ResumeLayout(False)
        CType(Me.LogoPictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AlbumArtPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CancelVTPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OverlayCancelPicture2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
