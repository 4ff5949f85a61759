Partial Public Class MainForm2
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim componentResources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm2))
        Me.SecondVuMeter = New VU_MeterLibrary.VuMeter()
        Me._playlistGrid = New System.Windows.Forms.DataGrid()
        Me.TrayNotifyIcon = New System.Windows.Forms.NotifyIcon(Me._components)
        Me.TrayMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.TrayMenuItemTwo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowNotificationMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.TrayMenuItemThree = New System.Windows.Forms.ToolStripMenuItem()
        Me.BottomPanel = New System.Windows.Forms.Panel()
        Me.RotationComboBox = New System.Windows.Forms.ComboBox()
        Me.SweeperCategoryComboBox = New System.Windows.Forms.ComboBox()
        Me.VuMeterSix = New VU_MeterLibrary.VuMeter()
        Me.VuMeterFive = New VU_MeterLibrary.VuMeter()
        Me.VuMeterFour = New VU_MeterLibrary.VuMeter()
        Me.VuMeterThree = New VU_MeterLibrary.VuMeter()
        Me.FirstVuMeter = New VU_MeterLibrary.VuMeter()
        Me._statusLabel = New System.Windows.Forms.Label()
        Me.DateLabel = New System.Windows.Forms.Label()
        Me.TopPanel = New System.Windows.Forms.Panel()
        Me.PrimarySplitter = New System.Windows.Forms.SplitContainer()
        Me.Zone3Panel = New MdiTabControl.TabControl()
        Me.SecondarySplitter = New System.Windows.Forms.SplitContainer()
        Me.Zone2Panel = New MdiTabControl.TabControl()
        Me.Zone4Panel = New MdiTabControl.TabControl()
        Me.MainSplitter = New System.Windows.Forms.SplitContainer()
        Me.EventTimer = New System.Windows.Forms.Timer(Me._components)
        Me.BottomTable = New System.Windows.Forms.TableLayoutPanel()
        Me.VuTable = New System.Windows.Forms.TableLayoutPanel()
        Me.RotationSweeperTable = New System.Windows.Forms.TableLayoutPanel()
        Me.OverlayVTLabel = New System.Windows.Forms.Label()
        Me.RotationLabel = New System.Windows.Forms.Label()
        Me.OverlayCancelPictureBox = New System.Windows.Forms.PictureBox()
        Me.SweeperCategoryLabel = New System.Windows.Forms.Label()
        Me.CancelVTPictureBox = New System.Windows.Forms.PictureBox()
        Me.TrackBar = New JCS.Components.NeroBar()
        Me.UiTimer = New System.Windows.Forms.Timer(Me._components)
        Me.MainTimer = New System.Windows.Forms.Timer(Me._components)
        Me.WatchdogTimer = New System.Windows.Forms.Timer(Me._components)
        Me.SecondTimer = New System.Windows.Forms.Timer(Me._components)
        Me.DebugContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.ClearMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackgroundPanel = New garraVan.Evritec.Forms.Controls.GradientPanel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me._components)
        Me.RecordButton = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.AlbumArtPictureBox = New System.Windows.Forms.PictureBox()
        Me.RestartButton = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.PlayButton = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.OutputLabel = New System.Windows.Forms.Label()
        Me.StopButton = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.LoopButton = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.AlbumYearLabel = New System.Windows.Forms.Label()
        Me.PlayingArtistLabel = New System.Windows.Forms.Label()
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox()
        Me.ClockLabel = New System.Windows.Forms.Label()
        Me.IntroTopLabel = New System.Windows.Forms.Label()
        Me.OutroTopLabel = New System.Windows.Forms.Label()
        Me.RemainingTopLabel = New System.Windows.Forms.Label()
        Me.RemainingLabel = New System.Windows.Forms.Label()
        Me.IntroLabel = New System.Windows.Forms.Label()
        Me.TimeLabel = New System.Windows.Forms.Label()
        Me.OutroLabel = New System.Windows.Forms.Label()
        Me.PlayingTitleLabel = New System.Windows.Forms.Label()
        CType(Me._playlistGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TrayMenu.SuspendLayout()
        Me.BottomPanel.SuspendLayout()
        CType(Me.PrimarySplitter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PrimarySplitter.Panel1.SuspendLayout()
        Me.PrimarySplitter.Panel2.SuspendLayout()
        Me.PrimarySplitter.SuspendLayout()
        CType(Me.SecondarySplitter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SecondarySplitter.Panel1.SuspendLayout()
        Me.SecondarySplitter.Panel2.SuspendLayout()
        Me.SecondarySplitter.SuspendLayout()
        CType(Me.MainSplitter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitter.Panel1.SuspendLayout()
        Me.MainSplitter.Panel2.SuspendLayout()
        Me.MainSplitter.SuspendLayout()
        Me.VuTable.SuspendLayout()
        Me.RotationSweeperTable.SuspendLayout()
        CType(Me.CancelVTPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OverlayCancelPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AlbumArtPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DebugContextMenu.SuspendLayout()
        Me.BackgroundPanel.SuspendLayout()
        Me.SuspendLayout()
        Me.SecondVuMeter.AnalogMeter = False
        Me.SecondVuMeter.BackColor = System.Drawing.Color.Black
        Me.SecondVuMeter.DialBackground = System.Drawing.Color.Black
        Me.SecondVuMeter.DialTextNegative = System.Drawing.Color.Red
        Me.SecondVuMeter.DialTextPositive = System.Drawing.Color.Black
        Me.SecondVuMeter.DialTextZero = System.Drawing.Color.DarkGreen
        Me.SecondVuMeter.Led1ColorOff = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.SecondVuMeter.Led1ColorOn = System.Drawing.Color.YellowGreen
        Me.SecondVuMeter.Led1Count = 32
        Me.SecondVuMeter.Led2ColorOff = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.SecondVuMeter.Led2ColorOn = System.Drawing.Color.SandyBrown
        Me.SecondVuMeter.Led2Count = 25
        Me.SecondVuMeter.Led3ColorOff = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.SecondVuMeter.Led3ColorOn = System.Drawing.Color.Red
        Me.SecondVuMeter.Led3Count = 20
        Me.SecondVuMeter.LedSize = New System.Drawing.Size(1, 5)
        Me.SecondVuMeter.LedSpace = 1
        Me.SecondVuMeter.Level = 0
        Me.SecondVuMeter.LevelMax = 100
        Me.SecondVuMeter.Location = New System.Drawing.Point(2, 9)
        Me.SecondVuMeter.MeterScale = VU_MeterLibrary.MeterScale.Log10
        Me.SecondVuMeter.Name = ""
        Me.SecondVuMeter.NeedleColor = System.Drawing.Color.Black
        Me.SecondVuMeter.PeakHold = True
        Me.SecondVuMeter.Peakms = 1000
        Me.SecondVuMeter.PeakNeedleColor = System.Drawing.Color.Red
        Me.SecondVuMeter.ShowDialOnly = False
        Me.SecondVuMeter.ShowLedPeak = False
        Me.SecondVuMeter.ShowTextInDial = True
        Me.SecondVuMeter.Size = New System.Drawing.Size(155, 7)
        Me.SecondVuMeter.TabIndex = 456
        Me.SecondVuMeter.TextInDial = New String() {"", "", "", "", "", ""}
        Me.ToolTip.SetToolTip(Me.SecondVuMeter, "")
        Me.SecondVuMeter.UseLedLight = False
        Me.SecondVuMeter.VerticalBar = False
        Me.SecondVuMeter.VuText = ""
        Me._playlistGrid.DataMember = ""
        Me._playlistGrid.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me._playlistGrid.Location = New System.Drawing.Point(0, 0)
        Me._playlistGrid.Name = ""
        Me._playlistGrid.Size = New System.Drawing.Size(130, 80)
        Me._playlistGrid.TabIndex = 0
        Me.FirstVuMeter.AnalogMeter = False
        Me.FirstVuMeter.BackColor = System.Drawing.Color.Black
        Me.FirstVuMeter.DialBackground = System.Drawing.Color.Black
        Me.FirstVuMeter.DialTextNegative = System.Drawing.Color.Red
        Me.FirstVuMeter.DialTextPositive = System.Drawing.Color.Black
        Me.FirstVuMeter.DialTextZero = System.Drawing.Color.DarkGreen
        Me.FirstVuMeter.Led1ColorOff = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.FirstVuMeter.Led1ColorOn = System.Drawing.Color.YellowGreen
        Me.FirstVuMeter.Led1Count = 32
        Me.FirstVuMeter.Led2ColorOff = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.FirstVuMeter.Led2ColorOn = System.Drawing.Color.SandyBrown
        Me.FirstVuMeter.Led2Count = 25
        Me.FirstVuMeter.Led3ColorOff = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.FirstVuMeter.Led3ColorOn = System.Drawing.Color.Red
        Me.FirstVuMeter.Led3Count = 20
        Me.FirstVuMeter.LedSize = New System.Drawing.Size(1, 5)
        Me.FirstVuMeter.LedSpace = 1
        Me.FirstVuMeter.Level = 0
        Me.FirstVuMeter.LevelMax = 100
        Me.FirstVuMeter.Location = New System.Drawing.Point(2, 3)
        Me.FirstVuMeter.MeterScale = VU_MeterLibrary.MeterScale.Log10
        Me.FirstVuMeter.Name = ""
        Me.FirstVuMeter.NeedleColor = System.Drawing.Color.Black
        Me.FirstVuMeter.PeakHold = True
        Me.FirstVuMeter.Peakms = 1000
        Me.FirstVuMeter.PeakNeedleColor = System.Drawing.Color.Red
        Me.FirstVuMeter.ShowDialOnly = False
        Me.FirstVuMeter.ShowLedPeak = False
        Me.FirstVuMeter.ShowTextInDial = False
        Me.FirstVuMeter.Size = New System.Drawing.Size(155, 7)
        Me.FirstVuMeter.TabIndex = 504
        Me.FirstVuMeter.TextInDial = New String() {"", "", "", "", "", ""}
        Me.ToolTip.SetToolTip(Me.FirstVuMeter, "")
        Me.FirstVuMeter.UseLedLight = False
        Me.FirstVuMeter.VerticalBar = False
        Me.FirstVuMeter.VuText = ""
        Me.TrayNotifyIcon.ContextMenuStrip = Me.TrayMenu
        Me.TrayNotifyIcon.Icon = CType(componentResources.GetObject(""), System.Drawing.Icon)
        Me.TrayNotifyIcon.Text = ""
        Me.TrayMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TrayMenuItemTwo, Me.ShowNotificationMenuItem, Me.ToolStripSeparator, Me.TrayMenuItemThree})
        Me.TrayMenu.Name = ""
        Me.TrayMenu.Size = New System.Drawing.Size(285, 76)
        Me.TrayMenuItemTwo.Name = ""
        Me.TrayMenuItemTwo.Size = New System.Drawing.Size(284, 22)
        Me.TrayMenuItemTwo.Text = ""
        Me.ShowNotificationMenuItem.Name = ""
        Me.ShowNotificationMenuItem.Size = New System.Drawing.Size(284, 22)
        Me.ShowNotificationMenuItem.Text = ""
        Me.ToolStripSeparator.Name = ""
        Me.ToolStripSeparator.Size = New System.Drawing.Size(281, 6)
        Me.TrayMenuItemThree.Name = ""
        Me.TrayMenuItemThree.Size = New System.Drawing.Size(284, 22)
        Me.TrayMenuItemThree.Text = ""
        Me.BottomPanel.BackColor = System.Drawing.Color.Transparent
        Me.BottomPanel.Controls.Add(Me.SweeperCategoryComboBox)
        Me.BottomPanel.Controls.Add(Me.SecondVuMeter)
        Me.BottomPanel.Controls.Add(Me.RotationComboBox)
        Me.BottomPanel.Controls.Add(Me.VuMeterSix)
        Me.BottomPanel.Controls.Add(Me.VuMeterFive)
        Me.BottomPanel.Controls.Add(Me.VuMeterFour)
        Me.BottomPanel.Controls.Add(Me.VuMeterThree)
        Me.BottomPanel.Controls.Add(Me.FirstVuMeter)
        Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BottomPanel.Location = New System.Drawing.Point(0, 0)
        Me.BottomPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.BottomPanel.Name = ""
        Me.BottomPanel.Size = New System.Drawing.Size(160, 43)
        Me.BottomPanel.TabIndex = 569
        Me.VuMeterSix.AnalogMeter = False
        Me.VuMeterSix.BackColor = System.Drawing.Color.Black
        Me.VuMeterSix.DialBackground = System.Drawing.Color.Black
        Me.VuMeterSix.DialTextNegative = System.Drawing.Color.Red
        Me.VuMeterSix.DialTextPositive = System.Drawing.Color.Black
        Me.VuMeterSix.DialTextZero = System.Drawing.Color.DarkGreen
        Me.VuMeterSix.Led1ColorOff = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.VuMeterSix.Led1ColorOn = System.Drawing.Color.YellowGreen
        Me.VuMeterSix.Led1Count = 32
        Me.VuMeterSix.Led2ColorOff = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.VuMeterSix.Led2ColorOn = System.Drawing.Color.SandyBrown
        Me.VuMeterSix.Led2Count = 25
        Me.VuMeterSix.Led3ColorOff = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.VuMeterSix.Led3ColorOn = System.Drawing.Color.Red
        Me.VuMeterSix.Led3Count = 20
        Me.VuMeterSix.LedSize = New System.Drawing.Size(1, 5)
        Me.VuMeterSix.LedSpace = 1
        Me.VuMeterSix.Level = 0
        Me.VuMeterSix.LevelMax = 100
        Me.VuMeterSix.Location = New System.Drawing.Point(2, 33)
        Me.VuMeterSix.MeterScale = VU_MeterLibrary.MeterScale.Log10
        Me.VuMeterSix.Name = ""
        Me.VuMeterSix.NeedleColor = System.Drawing.Color.Black
        Me.VuMeterSix.PeakHold = True
        Me.VuMeterSix.Peakms = 1000
        Me.VuMeterSix.PeakNeedleColor = System.Drawing.Color.Red
        Me.VuMeterSix.ShowDialOnly = False
        Me.VuMeterSix.ShowLedPeak = False
        Me.VuMeterSix.ShowTextInDial = True
        Me.VuMeterSix.Size = New System.Drawing.Size(155, 7)
        Me.VuMeterSix.TabIndex = 508
        Me.VuMeterSix.TextInDial = New String() {"", "", "", "", "", ""}
        Me.ToolTip.SetToolTip(Me.VuMeterSix, "")
        Me.VuMeterSix.UseLedLight = False
        Me.VuMeterSix.VerticalBar = False
        Me.VuMeterSix.VuText = ""
        Me.VuMeterFive.AnalogMeter = False
        Me.VuMeterFive.BackColor = System.Drawing.Color.Black
        Me.VuMeterFive.DialBackground = System.Drawing.Color.Black
        Me.VuMeterFive.DialTextNegative = System.Drawing.Color.Red
        Me.VuMeterFive.DialTextPositive = System.Drawing.Color.Black
        Me.VuMeterFive.DialTextZero = System.Drawing.Color.DarkGreen
        Me.VuMeterFive.Led1ColorOff = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.VuMeterFive.Led1ColorOn = System.Drawing.Color.YellowGreen
        Me.VuMeterFive.Led1Count = 32
        Me.VuMeterFive.Led2ColorOff = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.VuMeterFive.Led2ColorOn = System.Drawing.Color.SandyBrown
        Me.VuMeterFive.Led2Count = 25
        Me.VuMeterFive.Led3ColorOff = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.VuMeterFive.Led3ColorOn = System.Drawing.Color.Red
        Me.VuMeterFive.Led3Count = 20
        Me.VuMeterFive.LedSize = New System.Drawing.Size(1, 5)
        Me.VuMeterFive.LedSpace = 1
        Me.VuMeterFive.Level = 0
        Me.VuMeterFive.LevelMax = 100
        Me.VuMeterFive.Location = New System.Drawing.Point(2, 27)
        Me.VuMeterFive.MeterScale = VU_MeterLibrary.MeterScale.Log10
        Me.VuMeterFive.Name = ""
        Me.VuMeterFive.NeedleColor = System.Drawing.Color.Black
        Me.VuMeterFive.PeakHold = True
        Me.VuMeterFive.Peakms = 1000
        Me.VuMeterFive.PeakNeedleColor = System.Drawing.Color.Red
        Me.VuMeterFive.ShowDialOnly = False
        Me.VuMeterFive.ShowLedPeak = False
        Me.VuMeterFive.ShowTextInDial = True
        Me.VuMeterFive.Size = New System.Drawing.Size(155, 7)
        Me.VuMeterFive.TabIndex = 507
        Me.VuMeterFive.TextInDial = New String() {"", "", "", "", "", ""}
        Me.ToolTip.SetToolTip(Me.VuMeterFive, "")
        Me.VuMeterFive.UseLedLight = False
        Me.VuMeterFive.VerticalBar = False
        Me.VuMeterFive.VuText = ""
        Me.VuMeterFour.AnalogMeter = False
        Me.VuMeterFour.BackColor = System.Drawing.Color.Black
        Me.VuMeterFour.DialBackground = System.Drawing.Color.Black
        Me.VuMeterFour.DialTextNegative = System.Drawing.Color.Red
        Me.VuMeterFour.DialTextPositive = System.Drawing.Color.Black
        Me.VuMeterFour.DialTextZero = System.Drawing.Color.DarkGreen
        Me.VuMeterFour.Led1ColorOff = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.VuMeterFour.Led1ColorOn = System.Drawing.Color.YellowGreen
        Me.VuMeterFour.Led1Count = 32
        Me.VuMeterFour.Led2ColorOff = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.VuMeterFour.Led2ColorOn = System.Drawing.Color.SandyBrown
        Me.VuMeterFour.Led2Count = 25
        Me.VuMeterFour.Led3ColorOff = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.VuMeterFour.Led3ColorOn = System.Drawing.Color.Red
        Me.VuMeterFour.Led3Count = 20
        Me.VuMeterFour.LedSize = New System.Drawing.Size(1, 5)
        Me.VuMeterFour.LedSpace = 1
        Me.VuMeterFour.Level = 0
        Me.VuMeterFour.LevelMax = 100
        Me.VuMeterFour.Location = New System.Drawing.Point(2, 21)
        Me.VuMeterFour.MeterScale = VU_MeterLibrary.MeterScale.Log10
        Me.VuMeterFour.Name = ""
        Me.VuMeterFour.NeedleColor = System.Drawing.Color.Black
        Me.VuMeterFour.PeakHold = True
        Me.VuMeterFour.Peakms = 1000
        Me.VuMeterFour.PeakNeedleColor = System.Drawing.Color.Red
        Me.VuMeterFour.ShowDialOnly = False
        Me.VuMeterFour.ShowLedPeak = False
        Me.VuMeterFour.ShowTextInDial = True
        Me.VuMeterFour.Size = New System.Drawing.Size(155, 7)
        Me.VuMeterFour.TabIndex = 506
        Me.VuMeterFour.TextInDial = New String() {"", "", "", "", "", ""}
        Me.ToolTip.SetToolTip(Me.VuMeterFour, "")
        Me.VuMeterFour.UseLedLight = False
        Me.VuMeterFour.VerticalBar = False
        Me.VuMeterFour.VuText = ""
        Me.VuMeterThree.AnalogMeter = False
        Me.VuMeterThree.BackColor = System.Drawing.Color.Black
        Me.VuMeterThree.DialBackground = System.Drawing.Color.Black
        Me.VuMeterThree.DialTextNegative = System.Drawing.Color.Red
        Me.VuMeterThree.DialTextPositive = System.Drawing.Color.Black
        Me.VuMeterThree.DialTextZero = System.Drawing.Color.DarkGreen
        Me.VuMeterThree.Led1ColorOff = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.VuMeterThree.Led1ColorOn = System.Drawing.Color.YellowGreen
        Me.VuMeterThree.Led1Count = 32
        Me.VuMeterThree.Led2ColorOff = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.VuMeterThree.Led2ColorOn = System.Drawing.Color.SandyBrown
        Me.VuMeterThree.Led2Count = 25
        Me.VuMeterThree.Led3ColorOff = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.VuMeterThree.Led3ColorOn = System.Drawing.Color.Red
        Me.VuMeterThree.Led3Count = 20
        Me.VuMeterThree.LedSize = New System.Drawing.Size(1, 5)
        Me.VuMeterThree.LedSpace = 1
        Me.VuMeterThree.Level = 0
        Me.VuMeterThree.LevelMax = 100
        Me.VuMeterThree.Location = New System.Drawing.Point(2, 15)
        Me.VuMeterThree.MeterScale = VU_MeterLibrary.MeterScale.Log10
        Me.VuMeterThree.Name = ""
        Me.VuMeterThree.NeedleColor = System.Drawing.Color.Black
        Me.VuMeterThree.PeakHold = True
        Me.VuMeterThree.Peakms = 1000
        Me.VuMeterThree.PeakNeedleColor = System.Drawing.Color.Red
        Me.VuMeterThree.ShowDialOnly = False
        Me.VuMeterThree.ShowLedPeak = False
        Me.VuMeterThree.ShowTextInDial = True
        Me.VuMeterThree.Size = New System.Drawing.Size(155, 7)
        Me.VuMeterThree.TabIndex = 505
        Me.VuMeterThree.TextInDial = New String() {"", "", "", "", "", ""}
        Me.ToolTip.SetToolTip(Me.VuMeterThree, "")
        Me.VuMeterThree.UseLedLight = False
        Me.VuMeterThree.VerticalBar = False
        Me.VuMeterThree.VuText = ""
        Me.RotationComboBox.BackColor = System.Drawing.Color.FromArgb(32, 41, 47)
        Me.RotationComboBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RotationComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RotationComboBox.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RotationComboBox.ForeColor = System.Drawing.Color.YellowGreen
        Me.RotationComboBox.FormattingEnabled = True
        Me.RotationComboBox.Location = New System.Drawing.Point(96, 10)
        Me.RotationComboBox.Margin = New System.Windows.Forms.Padding(0)
        Me.RotationComboBox.Name = ""
        Me.RotationComboBox.Size = New System.Drawing.Size(50, 24)
        Me.RotationComboBox.TabIndex = 550
        Me.RotationComboBox.Visible = False
        Me.SweeperCategoryComboBox.BackColor = System.Drawing.Color.FromArgb(32, 41, 47)
        Me.SweeperCategoryComboBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SweeperCategoryComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SweeperCategoryComboBox.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SweeperCategoryComboBox.ForeColor = System.Drawing.Color.YellowGreen
        Me.SweeperCategoryComboBox.FormattingEnabled = True
        Me.SweeperCategoryComboBox.Location = New System.Drawing.Point(39, 10)
        Me.SweeperCategoryComboBox.Margin = New System.Windows.Forms.Padding(0)
        Me.SweeperCategoryComboBox.Name = ""
        Me.SweeperCategoryComboBox.Size = New System.Drawing.Size(50, 24)
        Me.SweeperCategoryComboBox.TabIndex = 549
        Me.SweeperCategoryComboBox.Visible = False
        Me._statusLabel.AccessibleName = ""
        Me._statusLabel.AutoEllipsis = True
        Me._statusLabel.BackColor = System.Drawing.Color.Transparent
        Me._statusLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me._statusLabel.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._statusLabel.ForeColor = System.Drawing.Color.GreenYellow
        Me._statusLabel.Location = New System.Drawing.Point(270, 0)
        Me._statusLabel.Margin = New System.Windows.Forms.Padding(0)
        Me._statusLabel.Name = ""
        Me._statusLabel.Size = New System.Drawing.Size(281, 21)
        Me._statusLabel.TabIndex = 558
        Me._statusLabel.Text = ""
        Me._statusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip.SetToolTip(Me._statusLabel, "")
        Me._statusLabel.UseMnemonic = False
        Me.EventTimer.Enabled = True
        Me.EventTimer.Interval = 1000
        Me.TopPanel.BackColor = System.Drawing.Color.FromArgb(32, 41, 47)
        Me.TopPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TopPanel.Location = New System.Drawing.Point(0, 0)
        Me.TopPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.TopPanel.Name = ""
        Me.TopPanel.Size = New System.Drawing.Size(643, 250)
        Me.TopPanel.TabIndex = 561
        Me.PrimarySplitter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PrimarySplitter.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.PrimarySplitter.Location = New System.Drawing.Point(0, 0)
        Me.PrimarySplitter.Margin = New System.Windows.Forms.Padding(0)
        Me.PrimarySplitter.Name = ""
        Me.PrimarySplitter.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.PrimarySplitter.Panel1.Controls.Add(Me.TopPanel)
        Me.PrimarySplitter.Panel1MinSize = 1
        Me.PrimarySplitter.Panel2.Controls.Add(Me.Zone3Panel)
        Me.PrimarySplitter.Panel2MinSize = 1
        Me.PrimarySplitter.Size = New System.Drawing.Size(643, 738)
        Me.PrimarySplitter.SplitterDistance = 250
        Me.PrimarySplitter.TabIndex = 601
        Me.Zone3Panel.BackColor = System.Drawing.Color.Black
        Me.Zone3Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Zone3Panel.ForeColor = System.Drawing.Color.Black
        Me.Zone3Panel.KeyTabEnabled = True
        Me.Zone3Panel.Location = New System.Drawing.Point(0, 0)
        Me.Zone3Panel.Margin = New System.Windows.Forms.Padding(0)
        Me.Zone3Panel.MenuRenderer = Nothing
        Me.Zone3Panel.Name = ""
        Me.Zone3Panel.Size = New System.Drawing.Size(643, 484)
        Me.Zone3Panel.TabCloseButtonImage = Nothing
        Me.Zone3Panel.TabCloseButtonImageDisabled = Nothing
        Me.Zone3Panel.TabCloseButtonImageHot = Nothing
        Me.Zone3Panel.TabIndex = 0
        Me.SecondarySplitter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SecondarySplitter.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SecondarySplitter.Location = New System.Drawing.Point(0, 0)
        Me.SecondarySplitter.Margin = New System.Windows.Forms.Padding(0)
        Me.SecondarySplitter.Name = ""
        Me.SecondarySplitter.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SecondarySplitter.Panel1.Controls.Add(Me.Zone2Panel)
        Me.SecondarySplitter.Panel1MinSize = 1
        Me.SecondarySplitter.Panel2.Controls.Add(Me.Zone4Panel)
        Me.SecondarySplitter.Panel2MinSize = 1
        Me.SecondarySplitter.Size = New System.Drawing.Size(616, 738)
        Me.SecondarySplitter.SplitterDistance = 688
        Me.SecondarySplitter.TabIndex = 602
        Me.Zone2Panel.BackColor = System.Drawing.Color.Black
        Me.Zone2Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Zone2Panel.ForeColor = System.Drawing.Color.Black
        Me.Zone2Panel.KeyTabEnabled = True
        Me.Zone2Panel.Location = New System.Drawing.Point(0, 0)
        Me.Zone2Panel.Margin = New System.Windows.Forms.Padding(0)
        Me.Zone2Panel.MenuRenderer = Nothing
        Me.Zone2Panel.Name = ""
        Me.Zone2Panel.Size = New System.Drawing.Size(616, 688)
        Me.Zone2Panel.TabCloseButtonImage = Nothing
        Me.Zone2Panel.TabCloseButtonImageDisabled = Nothing
        Me.Zone2Panel.TabCloseButtonImageHot = Nothing
        Me.Zone2Panel.TabIndex = 1
        Me.Zone4Panel.BackColor = System.Drawing.Color.Black
        Me.Zone4Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Zone4Panel.ForeColor = System.Drawing.Color.Black
        Me.Zone4Panel.KeyTabEnabled = True
        Me.Zone4Panel.Location = New System.Drawing.Point(0, 0)
        Me.Zone4Panel.Margin = New System.Windows.Forms.Padding(0)
        Me.Zone4Panel.MenuRenderer = Nothing
        Me.Zone4Panel.Name = ""
        Me.Zone4Panel.Size = New System.Drawing.Size(616, 46)
        Me.Zone4Panel.TabCloseButtonImage = Nothing
        Me.Zone4Panel.TabCloseButtonImageDisabled = Nothing
        Me.Zone4Panel.TabCloseButtonImageHot = Nothing
        Me.Zone4Panel.TabIndex = 1
        Me.MainSplitter.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.MainSplitter.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.MainSplitter.Location = New System.Drawing.Point(0, 132)
        Me.MainSplitter.Margin = New System.Windows.Forms.Padding(0)
        Me.MainSplitter.Name = ""
        Me.MainSplitter.Panel1.Controls.Add(Me.PrimarySplitter)
        Me.MainSplitter.Panel1MinSize = 100
        Me.MainSplitter.Panel2.Controls.Add(Me.SecondarySplitter)
        Me.MainSplitter.Size = New System.Drawing.Size(1263, 738)
        Me.MainSplitter.SplitterDistance = 643
        Me.MainSplitter.TabIndex = 603
        Me.BottomTable.BackColor = System.Drawing.Color.Transparent
        Me.BottomTable.ColumnCount = 1
        Me.BottomTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 1264.0!))
        Me.BottomTable.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomTable.Location = New System.Drawing.Point(0, 871)
        Me.BottomTable.Margin = New System.Windows.Forms.Padding(0)
        Me.BottomTable.Name = ""
        Me.BottomTable.RowCount = 1
        Me.BottomTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.BottomTable.Size = New System.Drawing.Size(1264, 50)
        Me.BottomTable.TabIndex = 604
        Me.VuTable.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.VuTable.BackColor = System.Drawing.Color.Transparent
        Me.VuTable.ColumnCount = 3
        Me.VuTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.VuTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.VuTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.VuTable.Controls.Add(Me.RotationSweeperTable, 1, 0)
        Me.VuTable.Controls.Add(Me.BottomPanel, 0, 0)
        Me.VuTable.Controls.Add(Me.DateLabel, 2, 0)
        Me.VuTable.Location = New System.Drawing.Point(0, 86)
        Me.VuTable.Name = ""
        Me.VuTable.RowCount = 1
        Me.VuTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.VuTable.Size = New System.Drawing.Size(1263, 43)
        Me.VuTable.TabIndex = 605
        Me.RotationSweeperTable.BackColor = System.Drawing.Color.Transparent
        Me.RotationSweeperTable.ColumnCount = 3
        Me.RotationSweeperTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 250.0!))
        Me.RotationSweeperTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.RotationSweeperTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.RotationSweeperTable.Controls.Add(Me.OverlayVTLabel, 2, 1)
        Me.RotationSweeperTable.Controls.Add(Me.RotationLabel, 0, 0)
        Me.RotationSweeperTable.Controls.Add(Me._statusLabel, 2, 0)
        Me.RotationSweeperTable.Controls.Add(Me.SweeperCategoryLabel, 0, 1)
        Me.RotationSweeperTable.Controls.Add(Me.CancelVTPictureBox, 1, 1)
        Me.RotationSweeperTable.Controls.Add(Me.OverlayCancelPictureBox, 1, 0)
        Me.RotationSweeperTable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RotationSweeperTable.Location = New System.Drawing.Point(160, 0)
        Me.RotationSweeperTable.Margin = New System.Windows.Forms.Padding(0)
        Me.RotationSweeperTable.Name = ""
        Me.RotationSweeperTable.RowCount = 2
        Me.RotationSweeperTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.RotationSweeperTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.RotationSweeperTable.Size = New System.Drawing.Size(551, 43)
        Me.RotationSweeperTable.TabIndex = 571
        Me.OverlayVTLabel.AccessibleName = ""
        Me.OverlayVTLabel.AutoEllipsis = True
        Me.OverlayVTLabel.BackColor = System.Drawing.Color.Transparent
        Me.OverlayVTLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OverlayVTLabel.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OverlayVTLabel.ForeColor = System.Drawing.Color.GreenYellow
        Me.OverlayVTLabel.Location = New System.Drawing.Point(270, 21)
        Me.OverlayVTLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.OverlayVTLabel.Name = ""
        Me.OverlayVTLabel.Size = New System.Drawing.Size(281, 22)
        Me.OverlayVTLabel.TabIndex = 572
        Me.OverlayVTLabel.Text = ""
        Me.OverlayVTLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip.SetToolTip(Me.OverlayVTLabel, "")
        Me.OverlayVTLabel.UseMnemonic = False
        Me.SweeperCategoryLabel.AccessibleName = ""
        Me.SweeperCategoryLabel.AutoEllipsis = True
        Me.SweeperCategoryLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SweeperCategoryLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SweeperCategoryLabel.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold)
        Me.SweeperCategoryLabel.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.SweeperCategoryLabel.Image = CType(componentResources.GetObject(""), System.Drawing.Image)
        Me.SweeperCategoryLabel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SweeperCategoryLabel.Location = New System.Drawing.Point(0, 21)
        Me.SweeperCategoryLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.SweeperCategoryLabel.Name = ""
        Me.SweeperCategoryLabel.Size = New System.Drawing.Size(250, 22)
        Me.SweeperCategoryLabel.TabIndex = 22
        Me.SweeperCategoryLabel.Text = ""
        Me.SweeperCategoryLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip.SetToolTip(Me.SweeperCategoryLabel, "")
        Me.RotationLabel.AccessibleName = ""
        Me.RotationLabel.AutoEllipsis = True
        Me.RotationLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RotationLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RotationLabel.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RotationLabel.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.RotationLabel.Image = CType(componentResources.GetObject(""), System.Drawing.Image)
        Me.RotationLabel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RotationLabel.Location = New System.Drawing.Point(0, 0)
        Me.RotationLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.RotationLabel.Name = ""
        Me.RotationLabel.Size = New System.Drawing.Size(250, 21)
        Me.RotationLabel.TabIndex = 23
        Me.RotationLabel.Text = ""
        Me.RotationLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip.SetToolTip(Me.RotationLabel, "")
        Me.OverlayCancelPictureBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OverlayCancelPictureBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OverlayCancelPictureBox.Image = CType(Resources.hmw, System.Drawing.Image)
        Me.OverlayCancelPictureBox.Location = New System.Drawing.Point(250, 0)
        Me.OverlayCancelPictureBox.Margin = New System.Windows.Forms.Padding(0)
        Me.OverlayCancelPictureBox.Name = ""
        Me.OverlayCancelPictureBox.Size = New System.Drawing.Size(20, 21)
        Me.OverlayCancelPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.OverlayCancelPictureBox.TabIndex = 570
        Me.OverlayCancelPictureBox.TabStop = False
        Me.ToolTip.SetToolTip(Me.OverlayCancelPictureBox, "")
        Me.WatchdogTimer.Enabled = True
        Me.WatchdogTimer.Interval = 300
        Me.CancelVTPictureBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CancelVTPictureBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CancelVTPictureBox.Image = CType(Resources.hmw, System.Drawing.Image)
        Me.CancelVTPictureBox.Location = New System.Drawing.Point(250, 21)
        Me.CancelVTPictureBox.Margin = New System.Windows.Forms.Padding(0)
        Me.CancelVTPictureBox.Name = ""
        Me.CancelVTPictureBox.Size = New System.Drawing.Size(20, 22)
        Me.CancelVTPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CancelVTPictureBox.TabIndex = 571
        Me.CancelVTPictureBox.TabStop = False
        Me.ToolTip.SetToolTip(Me.CancelVTPictureBox, "")
        Me.DateLabel.AutoEllipsis = True
        Me.DateLabel.BackColor = System.Drawing.Color.Transparent
        Me.DateLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateLabel.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateLabel.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.DateLabel.Location = New System.Drawing.Point(711, 0)
        Me.DateLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.DateLabel.Name = ""
        Me.DateLabel.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.DateLabel.Size = New System.Drawing.Size(552, 43)
        Me.DateLabel.TabIndex = 559
        Me.DateLabel.Text = ""
        Me.DateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.DateLabel.UseMnemonic = False
        Me.TrackBar.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TrackBar.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.TrackBar.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.TrackBar.BackColor = System.Drawing.Color.Black
        Me.TrackBar.ColorChangeMode = CType(1, JCS.Components.NeroBar.NeroBarColorChangeModes)
        Me.TrackBar.ColorThresholds = True
        Me.TrackBar.GlowMode = CType(1, JCS.Components.NeroBar.NeroBarGlowModes)
        Me.TrackBar.Location = New System.Drawing.Point(0, 75)
        Me.TrackBar.Margin = New System.Windows.Forms.Padding(1)
        Me.TrackBar.Name = ""
        Me.TrackBar.PercentageBasedOn = CType(3, JCS.Components.NeroBar.NeroBarPercentageCalculationModes)
        Me.TrackBar.Segment1Color = System.Drawing.Color.Gold
        Me.TrackBar.Segment2Color = System.Drawing.Color.LimeGreen
        Me.TrackBar.Segment3Color = System.Drawing.Color.Red
        Me.TrackBar.SegmentCount = CType(1, JCS.Components.NeroBar.NeroBarSegments)
        Me.TrackBar.Size = New System.Drawing.Size(1263, 10)
        Me.TrackBar.TabIndex = 564
        Me.TrackBar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.UiTimer.Enabled = True
        Me.UiTimer.Interval = 50
        Me.MainTimer.Enabled = True
        Me.MainTimer.Interval = 150
        Me.SecondTimer.Enabled = True
        Me.SecondTimer.Interval = 300
        Me.DebugContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClearMenuItem})
        Me.DebugContextMenu.Name = ""
        Me.DebugContextMenu.Size = New System.Drawing.Size(102, 26)
        Me.ClearMenuItem.Name = ""
        Me.ClearMenuItem.Size = New System.Drawing.Size(101, 22)
        Me.ClearMenuItem.Text = ""
        Me.BackgroundPanel.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.BackgroundPanel.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundPanel.BackColour1 = System.Drawing.Color.DimGray
        Me.BackgroundPanel.BackColour2 = System.Drawing.Color.FromArgb(20, 20, 20)
        Me.BackgroundPanel.Controls.Add(Me.OutputLabel)
        Me.BackgroundPanel.Controls.Add(Me.RecordButton)
        Me.BackgroundPanel.Controls.Add(Me.AlbumArtPictureBox)
        Me.BackgroundPanel.Controls.Add(Me.AlbumYearLabel)
        Me.BackgroundPanel.Controls.Add(Me.PlayingArtistLabel)
        Me.BackgroundPanel.Controls.Add(Me.OutroTopLabel)
        Me.BackgroundPanel.Controls.Add(Me.RemainingTopLabel)
        Me.BackgroundPanel.Controls.Add(Me.TimeLabel)
        Me.BackgroundPanel.Controls.Add(Me.IntroTopLabel)
        Me.BackgroundPanel.Controls.Add(Me.ClockLabel)
        Me.BackgroundPanel.Controls.Add(Me.LogoPictureBox)
        Me.BackgroundPanel.Controls.Add(Me.RemainingLabel)
        Me.BackgroundPanel.Controls.Add(Me.OutroLabel)
        Me.BackgroundPanel.Controls.Add(Me.IntroLabel)
        Me.BackgroundPanel.Controls.Add(Me.PlayingTitleLabel)
        Me.BackgroundPanel.Controls.Add(Me.RestartButton)
        Me.BackgroundPanel.Controls.Add(Me.LoopButton)
        Me.BackgroundPanel.Controls.Add(Me.StopButton)
        Me.BackgroundPanel.Controls.Add(Me.PlayButton)
        Me.BackgroundPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.BackgroundPanel.Location = New System.Drawing.Point(0, 0)
        Me.BackgroundPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.BackgroundPanel.Name = ""
        Me.BackgroundPanel.Size = New System.Drawing.Size(1263, 75)
        Me.BackgroundPanel.TabIndex = 552
        Me.AlbumYearLabel.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.AlbumYearLabel.AutoEllipsis = True
        Me.AlbumYearLabel.BackColor = System.Drawing.Color.Transparent
        Me.AlbumYearLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AlbumYearLabel.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlbumYearLabel.ForeColor = System.Drawing.Color.LightGray
        Me.AlbumYearLabel.Location = New System.Drawing.Point(307, 49)
        Me.AlbumYearLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.AlbumYearLabel.Name = ""
        Me.AlbumYearLabel.Size = New System.Drawing.Size(298, 18)
        Me.AlbumYearLabel.TabIndex = 606
        Me.AlbumYearLabel.Text = ""
        Me.AlbumYearLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AlbumYearLabel.UseMnemonic = False
        Me.PlayingArtistLabel.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.PlayingArtistLabel.AutoEllipsis = True
        Me.PlayingArtistLabel.BackColor = System.Drawing.Color.Transparent
        Me.PlayingArtistLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PlayingArtistLabel.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PlayingArtistLabel.ForeColor = System.Drawing.Color.GreenYellow
        Me.PlayingArtistLabel.Location = New System.Drawing.Point(307, 29)
        Me.PlayingArtistLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.PlayingArtistLabel.Name = ""
        Me.PlayingArtistLabel.Size = New System.Drawing.Size(298, 18)
        Me.PlayingArtistLabel.TabIndex = 556
        Me.PlayingArtistLabel.Text = ""
        Me.PlayingArtistLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.PlayingArtistLabel.UseMnemonic = False
        Me.PlayButton.AccessibleName = ""
        Me.PlayButton.BackColor1 = System.Drawing.Color.DimGray
        Me.PlayButton.BackColor2 = System.Drawing.Color.FromArgb(20, 20, 20)
        Me.PlayButton.BorderHover = True
        Me.PlayButton.BorderHoverColor = System.Drawing.Color.Black
        Me.PlayButton.BorderNormal = True
        Me.PlayButton.BorderNormalColor = System.Drawing.Color.Black
        Me.PlayButton.BorderSelectedColor = System.Drawing.Color.Black
        Me.PlayButton.ClickColor1 = System.Drawing.Color.FromArgb(68, 74, 81)
        Me.PlayButton.ClickColor2 = System.Drawing.Color.FromArgb(58, 64, 69)
        Me.PlayButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PlayButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.PlayButton.Font = New System.Drawing.Font("", 8.25!)
        Me.PlayButton.ForeColor = System.Drawing.Color.FromArgb(186, 197, 205)
        Me.PlayButton.HoverColor1 = System.Drawing.Color.Gray
        Me.PlayButton.HoverColor2 = System.Drawing.Color.Black
        Me.PlayButton.HoverForeColor = System.Drawing.Color.White
        Me.PlayButton.Image = CType(Resources.hor, System.Drawing.Image)
        Me.PlayButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.PlayButton.Location = New System.Drawing.Point(0, 0)
        Me.PlayButton.Margin = New System.Windows.Forms.Padding(0)
        Me.PlayButton.Name = ""
        Me.PlayButton.SelectedColor1 = System.Drawing.Color.Blue
        Me.PlayButton.SelectedColor2 = System.Drawing.Color.Blue
        Me.PlayButton.SelectedHoverColor1 = System.Drawing.Color.Blue
        Me.PlayButton.SelectedHoverColor2 = System.Drawing.Color.Blue
        Me.PlayButton.Size = New System.Drawing.Size(40, 76)
        Me.PlayButton.TabIndex = 509
        Me.ToolTip.SetToolTip(Me.PlayButton, "")
        Me.OutputLabel.BackColor = System.Drawing.Color.FromArgb(31, 35, 41)
        Me.OutputLabel.Font = New System.Drawing.Font("", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutputLabel.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.OutputLabel.Location = New System.Drawing.Point(270, 0)
        Me.OutputLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.OutputLabel.Name = ""
        Me.OutputLabel.Size = New System.Drawing.Size(35, 73)
        Me.OutputLabel.TabIndex = 609
        Me.OutputLabel.Text = ""
        Me.OutputLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.OutputLabel, "")
        Me.RecordButton.AccessibleName = ""
        Me.RecordButton.BackColor1 = System.Drawing.Color.DimGray
        Me.RecordButton.BackColor2 = System.Drawing.Color.FromArgb(20, 20, 20)
        Me.RecordButton.BorderHover = True
        Me.RecordButton.BorderHoverColor = System.Drawing.Color.Black
        Me.RecordButton.BorderNormal = True
        Me.RecordButton.BorderNormalColor = System.Drawing.Color.Black
        Me.RecordButton.BorderSelectedColor = System.Drawing.Color.Black
        Me.RecordButton.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.Toggle
        Me.RecordButton.ClickColor1 = System.Drawing.Color.FromArgb(68, 74, 81)
        Me.RecordButton.ClickColor2 = System.Drawing.Color.FromArgb(58, 64, 69)
        Me.RecordButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RecordButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.RecordButton.Font = New System.Drawing.Font("", 8.25!)
        Me.RecordButton.ForeColor = System.Drawing.Color.FromArgb(186, 197, 205)
        Me.RecordButton.HoverColor1 = System.Drawing.Color.Gray
        Me.RecordButton.HoverColor2 = System.Drawing.Color.Black
        Me.RecordButton.HoverForeColor = System.Drawing.Color.White
        Me.RecordButton.Image = CType(Resources.hpv, System.Drawing.Image)
        Me.RecordButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RecordButton.Location = New System.Drawing.Point(156, 0)
        Me.RecordButton.Margin = New System.Windows.Forms.Padding(0)
        Me.RecordButton.Name = ""
        Me.RecordButton.SelectedColor1 = System.Drawing.Color.IndianRed
        Me.RecordButton.SelectedColor2 = System.Drawing.Color.Maroon
        Me.RecordButton.SelectedHoverColor1 = System.Drawing.Color.Red
        Me.RecordButton.SelectedHoverColor2 = System.Drawing.Color.Maroon
        Me.RecordButton.Size = New System.Drawing.Size(40, 76)
        Me.RecordButton.TabIndex = 608
        Me.ToolTip.SetToolTip(Me.RecordButton, "")
        Me.RecordButton.ToolTipText = ""
        Me.AlbumArtPictureBox.AccessibleName = ""
        Me.AlbumArtPictureBox.BackColor = System.Drawing.Color.Black
        Me.AlbumArtPictureBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AlbumArtPictureBox.Location = New System.Drawing.Point(196, 0)
        Me.AlbumArtPictureBox.Margin = New System.Windows.Forms.Padding(0)
        Me.AlbumArtPictureBox.Name = ""
        Me.AlbumArtPictureBox.Size = New System.Drawing.Size(73, 73)
        Me.AlbumArtPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.AlbumArtPictureBox.TabIndex = 607
        Me.AlbumArtPictureBox.TabStop = False
        Me.ToolTip.SetToolTip(Me.AlbumArtPictureBox, "")
        Me.StopButton.AccessibleName = ""
        Me.StopButton.BackColor1 = System.Drawing.Color.DimGray
        Me.StopButton.BackColor2 = System.Drawing.Color.FromArgb(20, 20, 20)
        Me.StopButton.BorderHover = True
        Me.StopButton.BorderHoverColor = System.Drawing.Color.Black
        Me.StopButton.BorderNormal = True
        Me.StopButton.BorderNormalColor = System.Drawing.Color.Black
        Me.StopButton.BorderSelectedColor = System.Drawing.Color.Black
        Me.StopButton.ClickColor1 = System.Drawing.Color.FromArgb(68, 74, 81)
        Me.StopButton.ClickColor2 = System.Drawing.Color.FromArgb(58, 64, 69)
        Me.StopButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StopButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.StopButton.Font = New System.Drawing.Font("", 8.25!)
        Me.StopButton.ForeColor = System.Drawing.Color.FromArgb(186, 197, 205)
        Me.StopButton.HoverColor1 = System.Drawing.Color.Gray
        Me.StopButton.HoverColor2 = System.Drawing.Color.Black
        Me.StopButton.HoverForeColor = System.Drawing.Color.White
        Me.StopButton.Image = CType(Resources.hos, System.Drawing.Image)
        Me.StopButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.StopButton.Location = New System.Drawing.Point(39, 0)
        Me.StopButton.Margin = New System.Windows.Forms.Padding(0)
        Me.StopButton.Name = ""
        Me.StopButton.SelectedColor1 = System.Drawing.Color.Blue
        Me.StopButton.SelectedColor2 = System.Drawing.Color.Blue
        Me.StopButton.SelectedHoverColor1 = System.Drawing.Color.Blue
        Me.StopButton.SelectedHoverColor2 = System.Drawing.Color.Blue
        Me.StopButton.Size = New System.Drawing.Size(40, 76)
        Me.StopButton.TabIndex = 506
        Me.ToolTip.SetToolTip(Me.StopButton, "")
        Me.RestartButton.AccessibleName = ""
        Me.RestartButton.BackColor1 = System.Drawing.Color.DimGray
        Me.RestartButton.BackColor2 = System.Drawing.Color.FromArgb(20, 20, 20)
        Me.RestartButton.BorderHover = True
        Me.RestartButton.BorderHoverColor = System.Drawing.Color.Black
        Me.RestartButton.BorderNormal = True
        Me.RestartButton.BorderNormalColor = System.Drawing.Color.Black
        Me.RestartButton.BorderSelectedColor = System.Drawing.Color.Black
        Me.RestartButton.ClickColor1 = System.Drawing.Color.FromArgb(68, 74, 81)
        Me.RestartButton.ClickColor2 = System.Drawing.Color.FromArgb(58, 64, 69)
        Me.RestartButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RestartButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.RestartButton.Font = New System.Drawing.Font("", 8.25!)
        Me.RestartButton.ForeColor = System.Drawing.Color.FromArgb(186, 197, 205)
        Me.RestartButton.HoverColor1 = System.Drawing.Color.Gray
        Me.RestartButton.HoverColor2 = System.Drawing.Color.Black
        Me.RestartButton.HoverForeColor = System.Drawing.Color.White
        Me.RestartButton.Image = CType(componentResources.GetObject(""), System.Drawing.Image)
        Me.RestartButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RestartButton.Location = New System.Drawing.Point(78, 0)
        Me.RestartButton.Margin = New System.Windows.Forms.Padding(0)
        Me.RestartButton.Name = ""
        Me.RestartButton.SelectedColor1 = System.Drawing.Color.Blue
        Me.RestartButton.SelectedColor2 = System.Drawing.Color.Blue
        Me.RestartButton.SelectedHoverColor1 = System.Drawing.Color.Blue
        Me.RestartButton.SelectedHoverColor2 = System.Drawing.Color.Blue
        Me.RestartButton.Size = New System.Drawing.Size(40, 76)
        Me.RestartButton.TabIndex = 508
        Me.ToolTip.SetToolTip(Me.RestartButton, "")
        Me.LoopButton.AccessibleName = ""
        Me.LoopButton.BackColor1 = System.Drawing.Color.DimGray
        Me.LoopButton.BackColor2 = System.Drawing.Color.FromArgb(20, 20, 20)
        Me.LoopButton.BorderHover = True
        Me.LoopButton.BorderHoverColor = System.Drawing.Color.Black
        Me.LoopButton.BorderNormal = True
        Me.LoopButton.BorderNormalColor = System.Drawing.Color.Black
        Me.LoopButton.BorderSelectedColor = System.Drawing.Color.Black
        Me.LoopButton.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.Toggle
        Me.LoopButton.ClickColor1 = System.Drawing.Color.FromArgb(68, 74, 81)
        Me.LoopButton.ClickColor2 = System.Drawing.Color.FromArgb(58, 64, 69)
        Me.LoopButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LoopButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.LoopButton.Font = New System.Drawing.Font("", 8.25!)
        Me.LoopButton.ForeColor = System.Drawing.Color.FromArgb(186, 197, 205)
        Me.LoopButton.HoverColor1 = System.Drawing.Color.Gray
        Me.LoopButton.HoverColor2 = System.Drawing.Color.Black
        Me.LoopButton.HoverForeColor = System.Drawing.Color.White
        Me.LoopButton.Image = CType(componentResources.GetObject(""), System.Drawing.Image)
        Me.LoopButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LoopButton.Location = New System.Drawing.Point(117, 0)
        Me.LoopButton.Margin = New System.Windows.Forms.Padding(0)
        Me.LoopButton.Name = ""
        Me.LoopButton.SelectedColor1 = System.Drawing.Color.IndianRed
        Me.LoopButton.SelectedColor2 = System.Drawing.Color.Maroon
        Me.LoopButton.SelectedHoverColor1 = System.Drawing.Color.Red
        Me.LoopButton.SelectedHoverColor2 = System.Drawing.Color.Maroon
        Me.LoopButton.Size = New System.Drawing.Size(40, 76)
        Me.LoopButton.TabIndex = 605
        Me.ToolTip.SetToolTip(Me.LoopButton, "")
        Me.LogoPictureBox.AccessibleName = ""
        Me.LogoPictureBox.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.LogoPictureBox.BackColor = System.Drawing.Color.Transparent
        Me.LogoPictureBox.Location = New System.Drawing.Point(1063, 0)
        Me.LogoPictureBox.Margin = New System.Windows.Forms.Padding(0)
        Me.LogoPictureBox.Name = ""
        Me.LogoPictureBox.Size = New System.Drawing.Size(200, 73)
        Me.LogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.LogoPictureBox.TabIndex = 563
        Me.LogoPictureBox.TabStop = False
        Me.ToolTip.SetToolTip(Me.LogoPictureBox, "")
        Me.ClockLabel.AccessibleName = ""
        Me.ClockLabel.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.ClockLabel.BackColor = System.Drawing.Color.Transparent
        Me.ClockLabel.ForeColor = System.Drawing.Color.Gray
        Me.ClockLabel.Location = New System.Drawing.Point(913, 15)
        Me.ClockLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.ClockLabel.Name = ""
        Me.ClockLabel.Size = New System.Drawing.Size(150, 13)
        Me.ClockLabel.TabIndex = 562
        Me.ClockLabel.Text = ""
        Me.ClockLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.ClockLabel, "")
        Me.IntroTopLabel.AccessibleName = ""
        Me.IntroTopLabel.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.IntroTopLabel.BackColor = System.Drawing.Color.Transparent
        Me.IntroTopLabel.ForeColor = System.Drawing.Color.Gray
        Me.IntroTopLabel.Location = New System.Drawing.Point(609, 15)
        Me.IntroTopLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.IntroTopLabel.Name = ""
        Me.IntroTopLabel.Size = New System.Drawing.Size(80, 12)
        Me.IntroTopLabel.TabIndex = 559
        Me.IntroTopLabel.Text = ""
        Me.IntroTopLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.IntroTopLabel, "")
        Me.OutroTopLabel.AccessibleName = ""
        Me.OutroTopLabel.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.OutroTopLabel.BackColor = System.Drawing.Color.Transparent
        Me.OutroTopLabel.ForeColor = System.Drawing.Color.Gray
        Me.OutroTopLabel.Location = New System.Drawing.Point(689, 15)
        Me.OutroTopLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.OutroTopLabel.Name = ""
        Me.OutroTopLabel.Size = New System.Drawing.Size(110, 13)
        Me.OutroTopLabel.TabIndex = 558
        Me.OutroTopLabel.Text = ""
        Me.OutroTopLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.OutroTopLabel, "")
        Me.RemainingTopLabel.AccessibleName = ""
        Me.RemainingTopLabel.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.RemainingTopLabel.BackColor = System.Drawing.Color.Transparent
        Me.RemainingTopLabel.ForeColor = System.Drawing.Color.Gray
        Me.RemainingTopLabel.Location = New System.Drawing.Point(803, 15)
        Me.RemainingTopLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.RemainingTopLabel.Name = ""
        Me.RemainingTopLabel.Size = New System.Drawing.Size(110, 13)
        Me.RemainingTopLabel.TabIndex = 557
        Me.RemainingTopLabel.Text = ""
        Me.RemainingTopLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.RemainingTopLabel, "")
        Me.RemainingLabel.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.RemainingLabel.BackColor = System.Drawing.Color.Transparent
        Me.RemainingLabel.Font = New System.Drawing.Font("", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemainingLabel.ForeColor = System.Drawing.Color.White
        Me.RemainingLabel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.RemainingLabel.Location = New System.Drawing.Point(803, 32)
        Me.RemainingLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.RemainingLabel.Name = ""
        Me.RemainingLabel.Size = New System.Drawing.Size(110, 25)
        Me.RemainingLabel.TabIndex = 23
        Me.RemainingLabel.Text = ""
        Me.RemainingLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.RemainingLabel, "")
        Me.IntroLabel.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.IntroLabel.BackColor = System.Drawing.Color.Transparent
        Me.IntroLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.IntroLabel.Font = New System.Drawing.Font("", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IntroLabel.ForeColor = System.Drawing.Color.Red
        Me.IntroLabel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.IntroLabel.Location = New System.Drawing.Point(609, 32)
        Me.IntroLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.IntroLabel.Name = ""
        Me.IntroLabel.Size = New System.Drawing.Size(80, 25)
        Me.IntroLabel.TabIndex = 21
        Me.IntroLabel.Text = ""
        Me.IntroLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.IntroLabel, "")
        Me.TimeLabel.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.TimeLabel.BackColor = System.Drawing.Color.Transparent
        Me.TimeLabel.Font = New System.Drawing.Font("", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimeLabel.ForeColor = System.Drawing.Color.GreenYellow
        Me.TimeLabel.Location = New System.Drawing.Point(913, 32)
        Me.TimeLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.TimeLabel.Name = ""
        Me.TimeLabel.Size = New System.Drawing.Size(150, 25)
        Me.TimeLabel.TabIndex = 561
        Me.TimeLabel.Text = ""
        Me.TimeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.TimeLabel, "")
        Me.OutroLabel.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.OutroLabel.BackColor = System.Drawing.Color.Transparent
        Me.OutroLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OutroLabel.Font = New System.Drawing.Font("", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutroLabel.ForeColor = System.Drawing.Color.SandyBrown
        Me.OutroLabel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.OutroLabel.Location = New System.Drawing.Point(689, 32)
        Me.OutroLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.OutroLabel.Name = ""
        Me.OutroLabel.Size = New System.Drawing.Size(110, 25)
        Me.OutroLabel.TabIndex = 489
        Me.OutroLabel.Text = ""
        Me.OutroLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.OutroLabel, "")
        Me.PlayingTitleLabel.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.PlayingTitleLabel.AutoEllipsis = True
        Me.PlayingTitleLabel.BackColor = System.Drawing.Color.Transparent
        Me.PlayingTitleLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PlayingTitleLabel.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PlayingTitleLabel.ForeColor = System.Drawing.Color.GreenYellow
        Me.PlayingTitleLabel.Location = New System.Drawing.Point(305, 4)
        Me.PlayingTitleLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.PlayingTitleLabel.Name = ""
        Me.PlayingTitleLabel.Size = New System.Drawing.Size(300, 23)
        Me.PlayingTitleLabel.TabIndex = 51
        Me.PlayingTitleLabel.Text = ""
        Me.PlayingTitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.PlayingTitleLabel.UseMnemonic = False
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(60, 75, 85)
        Me.ClientSize = New System.Drawing.Size(1264, 921)
        Me.Controls.Add(Me.VuTable)
        Me.Controls.Add(Me.BottomTable)
        Me.Controls.Add(Me.TrackBar)
        Me.Controls.Add(Me.MainSplitter)
        Me.Controls.Add(Me.BackgroundPanel)
        Me.Icon = CType(componentResources.GetObject(""), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(1024, 700)
        Me.Name = ""
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        CType(Me._playlistGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TrayMenu.ResumeLayout(False)
        Me.BottomPanel.ResumeLayout(False)
        Me.PrimarySplitter.Panel1.ResumeLayout(False)
        Me.PrimarySplitter.Panel2.ResumeLayout(False)
        CType(Me.PrimarySplitter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PrimarySplitter.ResumeLayout(False)
        Me.SecondarySplitter.Panel1.ResumeLayout(False)
        Me.SecondarySplitter.Panel2.ResumeLayout(False)
        CType(Me.SecondarySplitter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SecondarySplitter.ResumeLayout(False)
        Me.MainSplitter.Panel1.ResumeLayout(False)
        Me.MainSplitter.Panel2.ResumeLayout(False)
        CType(Me.MainSplitter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplitter.ResumeLayout(False)
        Me.VuTable.ResumeLayout(False)
        Me.RotationSweeperTable.ResumeLayout(False)
        CType(Me.CancelVTPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OverlayCancelPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AlbumArtPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DebugContextMenu.ResumeLayout(False)
        Me.BackgroundPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub
End Class
