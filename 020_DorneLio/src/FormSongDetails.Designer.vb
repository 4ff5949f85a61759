<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSongDetails
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSongDetails))
        Me.tabControl1 = New System.Windows.Forms.TabControl()
        Me.tabSettings = New System.Windows.Forms.TabPage()
        Me.ckOverlay = New System.Windows.Forms.CheckBox()
        Me.ckPrecision = New System.Windows.Forms.CheckBox()
        Me.butCheck = New System.Windows.Forms.Button()
        Me.lbPath = New System.Windows.Forms.Label()
        Me.txPath = New System.Windows.Forms.TextBox()
        Me.txPlayLimit = New System.Windows.Forms.TextBox()
        Me.lbCategory = New System.Windows.Forms.Label()
        Me.cbCategory = New System.Windows.Forms.ComboBox()
        Me.nPriority = New System.Windows.Forms.NumericUpDown()
        Me.lbEndDate = New System.Windows.Forms.Label()
        Me.lbTrackType = New System.Windows.Forms.Label()
        Me.dpStart = New System.Windows.Forms.DateTimePicker()
        Me.lbPriority = New System.Windows.Forms.Label()
        Me.dpEnd = New System.Windows.Forms.DateTimePicker()
        Me.cbsType = New System.Windows.Forms.ComboBox()
        Me.lbGenre = New System.Windows.Forms.Label()
        Me.cmbPlayAction = New System.Windows.Forms.ComboBox()
        Me.lbStartDate = New System.Windows.Forms.Label()
        Me.cbSubcategory = New System.Windows.Forms.ComboBox()
        Me.ckEnabled = New System.Windows.Forms.CheckBox()
        Me.lbPlayTimes = New System.Windows.Forms.Label()
        Me.lbSubcategory = New System.Windows.Forms.Label()
        Me.cbGenre = New System.Windows.Forms.ComboBox()
        Me.lbTimesAndThen = New System.Windows.Forms.Label()
        Me.tabDetails = New System.Windows.Forms.TabPage()
        Me.txOriginalArtist = New System.Windows.Forms.TextBox()
        Me.lbOriginalArtist = New System.Windows.Forms.Label()
        Me.txArtist = New System.Windows.Forms.TextBox()
        Me.lbBPM = New System.Windows.Forms.Label()
        Me.lbDisc = New System.Windows.Forms.Label()
        Me.txBpm = New System.Windows.Forms.TextBox()
        Me.txTrackno = New System.Windows.Forms.TextBox()
        Me.txDisc = New System.Windows.Forms.TextBox()
        Me.txYear = New System.Windows.Forms.TextBox()
        Me.lbTrack = New System.Windows.Forms.Label()
        Me.lbPublisher = New System.Windows.Forms.Label()
        Me.lbYear = New System.Windows.Forms.Label()
        Me.txCopyright = New System.Windows.Forms.TextBox()
        Me.txPublisher = New System.Windows.Forms.TextBox()
        Me.lbArtist2 = New System.Windows.Forms.Label()
        Me.txComposer = New System.Windows.Forms.TextBox()
        Me.lbCopyright = New System.Windows.Forms.Label()
        Me.txTitle = New System.Windows.Forms.TextBox()
        Me.lbComposer = New System.Windows.Forms.Label()
        Me.lbTitle2 = New System.Windows.Forms.Label()
        Me.lbAlbum = New System.Windows.Forms.Label()
        Me.txAlbum = New System.Windows.Forms.TextBox()
        Me.tabSweepers = New System.Windows.Forms.TabPage()
        Me.butRemove = New System.Windows.Forms.Button()
        Me.butAdd = New System.Windows.Forms.Button()
        Me.grActiveSweepers = New System.Windows.Forms.GroupBox()
        Me.lsActiveSweepers = New System.Windows.Forms.ListBox()
        Me.grAvailableSweepers = New System.Windows.Forms.GroupBox()
        Me.lsSweepers = New System.Windows.Forms.ListBox()
        Me.cbSweepers = New System.Windows.Forms.ComboBox()
        Me.tabComments = New System.Windows.Forms.TabPage()
        Me.rcComments = New System.Windows.Forms.RichTextBox()
        Me.tStripComments = New System.Windows.Forms.ToolStrip()
        Me.tsCopy = New System.Windows.Forms.ToolStripButton()
        Me.tsCut = New System.Windows.Forms.ToolStripButton()
        Me.tsPaste = New System.Windows.Forms.ToolStripButton()
        Me.tabAlbum_art = New System.Windows.Forms.TabPage()
        Me.txAlbumArt = New System.Windows.Forms.TextBox()
        Me.pbAlbumArt = New System.Windows.Forms.PictureBox()
        Me.tabOthers = New System.Windows.Forms.TabPage()
        Me.butStartTypes = New System.Windows.Forms.Button()
        Me.butLanguages = New System.Windows.Forms.Button()
        Me.butGenders = New System.Windows.Forms.Button()
        Me.butMoods = New System.Windows.Forms.Button()
        Me.cbEndType = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbStartType = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbISRC = New System.Windows.Forms.Label()
        Me.txIsrc = New System.Windows.Forms.TextBox()
        Me.txBuyLink = New System.Windows.Forms.TextBox()
        Me.lbBuyLink = New System.Windows.Forms.Label()
        Me.cbMood = New System.Windows.Forms.ComboBox()
        Me.cbGender = New System.Windows.Forms.ComboBox()
        Me.cbNationality = New System.Windows.Forms.ComboBox()
        Me.cbRating = New System.Windows.Forms.ComboBox()
        Me.lbMood = New System.Windows.Forms.Label()
        Me.lbRating = New System.Windows.Forms.Label()
        Me.lbGender = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.bCancel = New System.Windows.Forms.Button()
        Me.butSave = New System.Windows.Forms.Button()
        Me.butCue = New System.Windows.Forms.Button()
        Me.GradientLabel1 = New garraVan.Evritec.Forms.Controls.GradientLabel()
        Me.lbArtist = New System.Windows.Forms.Label()
        Me.lbTrackTitle = New System.Windows.Forms.Label()
        Me.bBrowse = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.bPlay = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.bStop = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.lbRemaining = New System.Windows.Forms.Label()
        Me.openFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.lbTotalTime = New System.Windows.Forms.Label()
        Me.butFWD = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.butSaveID3 = New System.Windows.Forms.Button()
        Me.butReloadID3 = New System.Windows.Forms.Button()
        Me.tabControl1.SuspendLayout()
        Me.tabSettings.SuspendLayout()
        CType(Me.nPriority, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDetails.SuspendLayout()
        Me.tabSweepers.SuspendLayout()
        Me.grActiveSweepers.SuspendLayout()
        Me.grAvailableSweepers.SuspendLayout()
        Me.tabComments.SuspendLayout()
        Me.tStripComments.SuspendLayout()
        Me.tabAlbum_art.SuspendLayout()
        CType(Me.pbAlbumArt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabOthers.SuspendLayout()
        Me.GradientLabel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabControl1
        '
        Me.tabControl1.Controls.Add(Me.tabSettings)
        Me.tabControl1.Controls.Add(Me.tabDetails)
        Me.tabControl1.Controls.Add(Me.tabSweepers)
        Me.tabControl1.Controls.Add(Me.tabComments)
        Me.tabControl1.Controls.Add(Me.tabAlbum_art)
        Me.tabControl1.Controls.Add(Me.tabOthers)
        Me.tabControl1.Location = New System.Drawing.Point(12, 72)
        Me.tabControl1.Name = "tabControl1"
        Me.tabControl1.SelectedIndex = 0
        Me.tabControl1.Size = New System.Drawing.Size(562, 306)
        Me.tabControl1.TabIndex = 118
        '
        'tabSettings
        '
        Me.tabSettings.Controls.Add(Me.ckOverlay)
        Me.tabSettings.Controls.Add(Me.ckPrecision)
        Me.tabSettings.Controls.Add(Me.butCheck)
        Me.tabSettings.Controls.Add(Me.lbPath)
        Me.tabSettings.Controls.Add(Me.txPath)
        Me.tabSettings.Controls.Add(Me.txPlayLimit)
        Me.tabSettings.Controls.Add(Me.lbCategory)
        Me.tabSettings.Controls.Add(Me.cbCategory)
        Me.tabSettings.Controls.Add(Me.nPriority)
        Me.tabSettings.Controls.Add(Me.lbEndDate)
        Me.tabSettings.Controls.Add(Me.lbTrackType)
        Me.tabSettings.Controls.Add(Me.dpStart)
        Me.tabSettings.Controls.Add(Me.lbPriority)
        Me.tabSettings.Controls.Add(Me.dpEnd)
        Me.tabSettings.Controls.Add(Me.cbsType)
        Me.tabSettings.Controls.Add(Me.lbGenre)
        Me.tabSettings.Controls.Add(Me.cmbPlayAction)
        Me.tabSettings.Controls.Add(Me.lbStartDate)
        Me.tabSettings.Controls.Add(Me.cbSubcategory)
        Me.tabSettings.Controls.Add(Me.ckEnabled)
        Me.tabSettings.Controls.Add(Me.lbPlayTimes)
        Me.tabSettings.Controls.Add(Me.lbSubcategory)
        Me.tabSettings.Controls.Add(Me.cbGenre)
        Me.tabSettings.Controls.Add(Me.lbTimesAndThen)
        Me.tabSettings.Location = New System.Drawing.Point(4, 22)
        Me.tabSettings.Name = "tabSettings"
        Me.tabSettings.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSettings.Size = New System.Drawing.Size(554, 280)
        Me.tabSettings.TabIndex = 2
        Me.tabSettings.Text = "Settings"
        Me.tabSettings.UseVisualStyleBackColor = True
        '
        'ckOverlay
        '
        Me.ckOverlay.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckOverlay.Location = New System.Drawing.Point(278, 198)
        Me.ckOverlay.Name = "ckOverlay"
        Me.ckOverlay.Size = New System.Drawing.Size(245, 18)
        Me.ckOverlay.TabIndex = 205
        Me.ckOverlay.Text = "Play As Overlay"
        Me.ckOverlay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckOverlay.UseVisualStyleBackColor = True
        '
        'ckPrecision
        '
        Me.ckPrecision.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckPrecision.Checked = True
        Me.ckPrecision.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckPrecision.Location = New System.Drawing.Point(277, 174)
        Me.ckPrecision.Name = "ckPrecision"
        Me.ckPrecision.Size = New System.Drawing.Size(245, 18)
        Me.ckPrecision.TabIndex = 204
        Me.ckPrecision.Text = "High Precision Cue Points"
        Me.ckPrecision.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckPrecision.UseVisualStyleBackColor = True
        '
        'butCheck
        '
        Me.butCheck.Image = My.Resources.ImageResources._16x16Check
        Me.butCheck.Location = New System.Drawing.Point(525, 11)
        Me.butCheck.Margin = New System.Windows.Forms.Padding(0)
        Me.butCheck.Name = "butCheck"
        Me.butCheck.Size = New System.Drawing.Size(23, 23)
        Me.butCheck.TabIndex = 203
        Me.butCheck.UseVisualStyleBackColor = True
        '
        'lbPath
        '
        Me.lbPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbPath.Location = New System.Drawing.Point(38, 11)
        Me.lbPath.Name = "lbPath"
        Me.lbPath.Size = New System.Drawing.Size(73, 23)
        Me.lbPath.TabIndex = 202
        Me.lbPath.Text = "Path/URL"
        Me.lbPath.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txPath
        '
        Me.txPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txPath.BackColor = System.Drawing.SystemColors.Window
        Me.txPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txPath.Location = New System.Drawing.Point(117, 13)
        Me.txPath.Name = "txPath"
        Me.txPath.ReadOnly = True
        Me.txPath.Size = New System.Drawing.Size(405, 20)
        Me.txPath.TabIndex = 10
        '
        'txPlayLimit
        '
        Me.txPlayLimit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txPlayLimit.Location = New System.Drawing.Point(117, 147)
        Me.txPlayLimit.MaxLength = 11
        Me.txPlayLimit.Name = "txPlayLimit"
        Me.txPlayLimit.Size = New System.Drawing.Size(51, 20)
        Me.txPlayLimit.TabIndex = 60
        '
        'lbCategory
        '
        Me.lbCategory.Location = New System.Drawing.Point(6, 37)
        Me.lbCategory.Name = "lbCategory"
        Me.lbCategory.Size = New System.Drawing.Size(105, 23)
        Me.lbCategory.TabIndex = 41
        Me.lbCategory.Text = "Category"
        Me.lbCategory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbCategory
        '
        Me.cbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCategory.FormattingEnabled = True
        Me.cbCategory.Location = New System.Drawing.Point(117, 39)
        Me.cbCategory.Name = "cbCategory"
        Me.cbCategory.Size = New System.Drawing.Size(405, 21)
        Me.cbCategory.TabIndex = 20
        '
        'nPriority
        '
        Me.nPriority.DecimalPlaces = 1
        Me.nPriority.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nPriority.Location = New System.Drawing.Point(117, 225)
        Me.nPriority.Name = "nPriority"
        Me.nPriority.Size = New System.Drawing.Size(51, 20)
        Me.nPriority.TabIndex = 100
        Me.nPriority.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'lbEndDate
        '
        Me.lbEndDate.Location = New System.Drawing.Point(19, 198)
        Me.lbEndDate.Name = "lbEndDate"
        Me.lbEndDate.Size = New System.Drawing.Size(92, 23)
        Me.lbEndDate.TabIndex = 120
        Me.lbEndDate.Text = "End Date"
        Me.lbEndDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbTrackType
        '
        Me.lbTrackType.Location = New System.Drawing.Point(6, 118)
        Me.lbTrackType.Name = "lbTrackType"
        Me.lbTrackType.Size = New System.Drawing.Size(105, 23)
        Me.lbTrackType.TabIndex = 19
        Me.lbTrackType.Text = "Track Type"
        Me.lbTrackType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dpStart
        '
        Me.dpStart.Checked = False
        Me.dpStart.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.dpStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dpStart.Location = New System.Drawing.Point(117, 173)
        Me.dpStart.Name = "dpStart"
        Me.dpStart.ShowCheckBox = True
        Me.dpStart.Size = New System.Drawing.Size(154, 20)
        Me.dpStart.TabIndex = 80
        '
        'lbPriority
        '
        Me.lbPriority.Location = New System.Drawing.Point(6, 223)
        Me.lbPriority.Name = "lbPriority"
        Me.lbPriority.Size = New System.Drawing.Size(105, 20)
        Me.lbPriority.TabIndex = 128
        Me.lbPriority.Text = "Priority"
        Me.lbPriority.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dpEnd
        '
        Me.dpEnd.Checked = False
        Me.dpEnd.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.dpEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dpEnd.Location = New System.Drawing.Point(117, 199)
        Me.dpEnd.Name = "dpEnd"
        Me.dpEnd.ShowCheckBox = True
        Me.dpEnd.Size = New System.Drawing.Size(154, 20)
        Me.dpEnd.TabIndex = 90
        '
        'cbsType
        '
        Me.cbsType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbsType.FormattingEnabled = True
        Me.cbsType.Location = New System.Drawing.Point(117, 120)
        Me.cbsType.Name = "cbsType"
        Me.cbsType.Size = New System.Drawing.Size(405, 21)
        Me.cbsType.TabIndex = 50
        '
        'lbGenre
        '
        Me.lbGenre.Location = New System.Drawing.Point(6, 91)
        Me.lbGenre.Name = "lbGenre"
        Me.lbGenre.Size = New System.Drawing.Size(105, 23)
        Me.lbGenre.TabIndex = 49
        Me.lbGenre.Text = "Genre"
        Me.lbGenre.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbPlayAction
        '
        Me.cmbPlayAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlayAction.FormattingEnabled = True
        Me.cmbPlayAction.Items.AddRange(New Object() {"Nothing", "Disable", "Delete"})
        Me.cmbPlayAction.Location = New System.Drawing.Point(274, 147)
        Me.cmbPlayAction.Name = "cmbPlayAction"
        Me.cmbPlayAction.Size = New System.Drawing.Size(248, 21)
        Me.cmbPlayAction.TabIndex = 70
        '
        'lbStartDate
        '
        Me.lbStartDate.Location = New System.Drawing.Point(6, 172)
        Me.lbStartDate.Name = "lbStartDate"
        Me.lbStartDate.Size = New System.Drawing.Size(105, 23)
        Me.lbStartDate.TabIndex = 119
        Me.lbStartDate.Text = "Start Date"
        Me.lbStartDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbSubcategory
        '
        Me.cbSubcategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSubcategory.FormattingEnabled = True
        Me.cbSubcategory.Location = New System.Drawing.Point(117, 66)
        Me.cbSubcategory.Name = "cbSubcategory"
        Me.cbSubcategory.Size = New System.Drawing.Size(405, 21)
        Me.cbSubcategory.TabIndex = 30
        '
        'ckEnabled
        '
        Me.ckEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckEnabled.Checked = True
        Me.ckEnabled.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckEnabled.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ckEnabled.ForeColor = System.Drawing.Color.Maroon
        Me.ckEnabled.Location = New System.Drawing.Point(6, 251)
        Me.ckEnabled.Name = "ckEnabled"
        Me.ckEnabled.Size = New System.Drawing.Size(125, 18)
        Me.ckEnabled.TabIndex = 110
        Me.ckEnabled.Text = "Enabled Track"
        Me.ckEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckEnabled.UseVisualStyleBackColor = True
        '
        'lbPlayTimes
        '
        Me.lbPlayTimes.Location = New System.Drawing.Point(6, 145)
        Me.lbPlayTimes.Name = "lbPlayTimes"
        Me.lbPlayTimes.Size = New System.Drawing.Size(105, 23)
        Me.lbPlayTimes.TabIndex = 123
        Me.lbPlayTimes.Text = "Play this file"
        Me.lbPlayTimes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbSubcategory
        '
        Me.lbSubcategory.Location = New System.Drawing.Point(6, 64)
        Me.lbSubcategory.Name = "lbSubcategory"
        Me.lbSubcategory.Size = New System.Drawing.Size(105, 23)
        Me.lbSubcategory.TabIndex = 43
        Me.lbSubcategory.Text = "Subcategory"
        Me.lbSubcategory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbGenre
        '
        Me.cbGenre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGenre.FormattingEnabled = True
        Me.cbGenre.Location = New System.Drawing.Point(117, 93)
        Me.cbGenre.Name = "cbGenre"
        Me.cbGenre.Size = New System.Drawing.Size(405, 21)
        Me.cbGenre.TabIndex = 40
        '
        'lbTimesAndThen
        '
        Me.lbTimesAndThen.Location = New System.Drawing.Point(171, 147)
        Me.lbTimesAndThen.Margin = New System.Windows.Forms.Padding(0)
        Me.lbTimesAndThen.Name = "lbTimesAndThen"
        Me.lbTimesAndThen.Size = New System.Drawing.Size(100, 21)
        Me.lbTimesAndThen.TabIndex = 124
        Me.lbTimesAndThen.Text = "times, and then"
        Me.lbTimesAndThen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tabDetails
        '
        Me.tabDetails.Controls.Add(Me.txOriginalArtist)
        Me.tabDetails.Controls.Add(Me.lbOriginalArtist)
        Me.tabDetails.Controls.Add(Me.txArtist)
        Me.tabDetails.Controls.Add(Me.lbBPM)
        Me.tabDetails.Controls.Add(Me.lbDisc)
        Me.tabDetails.Controls.Add(Me.txBpm)
        Me.tabDetails.Controls.Add(Me.txTrackno)
        Me.tabDetails.Controls.Add(Me.txDisc)
        Me.tabDetails.Controls.Add(Me.txYear)
        Me.tabDetails.Controls.Add(Me.lbTrack)
        Me.tabDetails.Controls.Add(Me.lbPublisher)
        Me.tabDetails.Controls.Add(Me.lbYear)
        Me.tabDetails.Controls.Add(Me.txCopyright)
        Me.tabDetails.Controls.Add(Me.txPublisher)
        Me.tabDetails.Controls.Add(Me.lbArtist2)
        Me.tabDetails.Controls.Add(Me.txComposer)
        Me.tabDetails.Controls.Add(Me.lbCopyright)
        Me.tabDetails.Controls.Add(Me.txTitle)
        Me.tabDetails.Controls.Add(Me.lbComposer)
        Me.tabDetails.Controls.Add(Me.lbTitle2)
        Me.tabDetails.Controls.Add(Me.lbAlbum)
        Me.tabDetails.Controls.Add(Me.txAlbum)
        Me.tabDetails.Location = New System.Drawing.Point(4, 22)
        Me.tabDetails.Name = "tabDetails"
        Me.tabDetails.Size = New System.Drawing.Size(554, 280)
        Me.tabDetails.TabIndex = 0
        Me.tabDetails.Text = "Details"
        Me.tabDetails.UseVisualStyleBackColor = True
        '
        'txOriginalArtist
        '
        Me.txOriginalArtist.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txOriginalArtist.Location = New System.Drawing.Point(117, 117)
        Me.txOriginalArtist.MaxLength = 100
        Me.txOriginalArtist.Name = "txOriginalArtist"
        Me.txOriginalArtist.Size = New System.Drawing.Size(350, 20)
        Me.txOriginalArtist.TabIndex = 50
        '
        'lbOriginalArtist
        '
        Me.lbOriginalArtist.Location = New System.Drawing.Point(11, 118)
        Me.lbOriginalArtist.Name = "lbOriginalArtist"
        Me.lbOriginalArtist.Size = New System.Drawing.Size(100, 20)
        Me.lbOriginalArtist.TabIndex = 120
        Me.lbOriginalArtist.Text = "Original Artist"
        Me.lbOriginalArtist.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txArtist
        '
        Me.txArtist.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txArtist.Location = New System.Drawing.Point(117, 13)
        Me.txArtist.MaxLength = 200
        Me.txArtist.Name = "txArtist"
        Me.txArtist.Size = New System.Drawing.Size(350, 20)
        Me.txArtist.TabIndex = 10
        '
        'lbBPM
        '
        Me.lbBPM.Location = New System.Drawing.Point(11, 222)
        Me.lbBPM.Name = "lbBPM"
        Me.lbBPM.Size = New System.Drawing.Size(103, 21)
        Me.lbBPM.TabIndex = 118
        Me.lbBPM.Text = "BPM"
        Me.lbBPM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbDisc
        '
        Me.lbDisc.Location = New System.Drawing.Point(190, 196)
        Me.lbDisc.Name = "lbDisc"
        Me.lbDisc.Size = New System.Drawing.Size(207, 21)
        Me.lbDisc.TabIndex = 105
        Me.lbDisc.Text = "Disc #"
        Me.lbDisc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txBpm
        '
        Me.txBpm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txBpm.Location = New System.Drawing.Point(117, 222)
        Me.txBpm.MaxLength = 3
        Me.txBpm.Name = "txBpm"
        Me.txBpm.Size = New System.Drawing.Size(67, 20)
        Me.txBpm.TabIndex = 100
        '
        'txTrackno
        '
        Me.txTrackno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txTrackno.Location = New System.Drawing.Point(400, 222)
        Me.txTrackno.MaxLength = 3
        Me.txTrackno.Name = "txTrackno"
        Me.txTrackno.Size = New System.Drawing.Size(67, 20)
        Me.txTrackno.TabIndex = 120
        '
        'txDisc
        '
        Me.txDisc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txDisc.Location = New System.Drawing.Point(400, 196)
        Me.txDisc.MaxLength = 3
        Me.txDisc.Name = "txDisc"
        Me.txDisc.Size = New System.Drawing.Size(67, 20)
        Me.txDisc.TabIndex = 110
        '
        'txYear
        '
        Me.txYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txYear.Location = New System.Drawing.Point(117, 196)
        Me.txYear.MaxLength = 4
        Me.txYear.Name = "txYear"
        Me.txYear.Size = New System.Drawing.Size(67, 20)
        Me.txYear.TabIndex = 90
        '
        'lbTrack
        '
        Me.lbTrack.Location = New System.Drawing.Point(289, 222)
        Me.lbTrack.Name = "lbTrack"
        Me.lbTrack.Size = New System.Drawing.Size(108, 21)
        Me.lbTrack.TabIndex = 116
        Me.lbTrack.Text = "Track #"
        Me.lbTrack.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbPublisher
        '
        Me.lbPublisher.Location = New System.Drawing.Point(11, 144)
        Me.lbPublisher.Name = "lbPublisher"
        Me.lbPublisher.Size = New System.Drawing.Size(103, 20)
        Me.lbPublisher.TabIndex = 107
        Me.lbPublisher.Text = "Publisher"
        Me.lbPublisher.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbYear
        '
        Me.lbYear.Location = New System.Drawing.Point(11, 196)
        Me.lbYear.Name = "lbYear"
        Me.lbYear.Size = New System.Drawing.Size(103, 21)
        Me.lbYear.TabIndex = 103
        Me.lbYear.Text = "Year"
        Me.lbYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txCopyright
        '
        Me.txCopyright.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txCopyright.Location = New System.Drawing.Point(117, 170)
        Me.txCopyright.MaxLength = 100
        Me.txCopyright.Name = "txCopyright"
        Me.txCopyright.Size = New System.Drawing.Size(350, 20)
        Me.txCopyright.TabIndex = 70
        '
        'txPublisher
        '
        Me.txPublisher.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txPublisher.Location = New System.Drawing.Point(117, 144)
        Me.txPublisher.MaxLength = 150
        Me.txPublisher.Name = "txPublisher"
        Me.txPublisher.Size = New System.Drawing.Size(350, 20)
        Me.txPublisher.TabIndex = 60
        '
        'lbArtist2
        '
        Me.lbArtist2.Location = New System.Drawing.Point(11, 11)
        Me.lbArtist2.Name = "lbArtist2"
        Me.lbArtist2.Size = New System.Drawing.Size(100, 23)
        Me.lbArtist2.TabIndex = 0
        Me.lbArtist2.Text = "Artist"
        Me.lbArtist2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txComposer
        '
        Me.txComposer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txComposer.Location = New System.Drawing.Point(117, 91)
        Me.txComposer.MaxLength = 100
        Me.txComposer.Name = "txComposer"
        Me.txComposer.Size = New System.Drawing.Size(350, 20)
        Me.txComposer.TabIndex = 40
        '
        'lbCopyright
        '
        Me.lbCopyright.Location = New System.Drawing.Point(11, 170)
        Me.lbCopyright.Name = "lbCopyright"
        Me.lbCopyright.Size = New System.Drawing.Size(103, 20)
        Me.lbCopyright.TabIndex = 114
        Me.lbCopyright.Text = "Copyright"
        Me.lbCopyright.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txTitle
        '
        Me.txTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txTitle.Location = New System.Drawing.Point(117, 39)
        Me.txTitle.MaxLength = 200
        Me.txTitle.Name = "txTitle"
        Me.txTitle.Size = New System.Drawing.Size(350, 20)
        Me.txTitle.TabIndex = 20
        '
        'lbComposer
        '
        Me.lbComposer.Location = New System.Drawing.Point(11, 88)
        Me.lbComposer.Name = "lbComposer"
        Me.lbComposer.Size = New System.Drawing.Size(100, 23)
        Me.lbComposer.TabIndex = 101
        Me.lbComposer.Text = "Composer"
        Me.lbComposer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbTitle2
        '
        Me.lbTitle2.Location = New System.Drawing.Point(11, 37)
        Me.lbTitle2.Name = "lbTitle2"
        Me.lbTitle2.Size = New System.Drawing.Size(100, 23)
        Me.lbTitle2.TabIndex = 3
        Me.lbTitle2.Text = "Title"
        Me.lbTitle2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbAlbum
        '
        Me.lbAlbum.Location = New System.Drawing.Point(11, 63)
        Me.lbAlbum.Name = "lbAlbum"
        Me.lbAlbum.Size = New System.Drawing.Size(100, 23)
        Me.lbAlbum.TabIndex = 13
        Me.lbAlbum.Text = "Album"
        Me.lbAlbum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txAlbum
        '
        Me.txAlbum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txAlbum.Location = New System.Drawing.Point(117, 65)
        Me.txAlbum.MaxLength = 100
        Me.txAlbum.Name = "txAlbum"
        Me.txAlbum.Size = New System.Drawing.Size(350, 20)
        Me.txAlbum.TabIndex = 30
        '
        'tabSweepers
        '
        Me.tabSweepers.Controls.Add(Me.butRemove)
        Me.tabSweepers.Controls.Add(Me.butAdd)
        Me.tabSweepers.Controls.Add(Me.grActiveSweepers)
        Me.tabSweepers.Controls.Add(Me.grAvailableSweepers)
        Me.tabSweepers.Location = New System.Drawing.Point(4, 22)
        Me.tabSweepers.Name = "tabSweepers"
        Me.tabSweepers.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSweepers.Size = New System.Drawing.Size(554, 280)
        Me.tabSweepers.TabIndex = 3
        Me.tabSweepers.Text = "Sweepers"
        Me.tabSweepers.UseVisualStyleBackColor = True
        '
        'butRemove
        '
        Me.butRemove.Image = My.Resources.ImageResources._16x16Remove
        Me.butRemove.Location = New System.Drawing.Point(262, 143)
        Me.butRemove.Name = "butRemove"
        Me.butRemove.Size = New System.Drawing.Size(33, 100)
        Me.butRemove.TabIndex = 4
        Me.butRemove.UseVisualStyleBackColor = True
        '
        'butAdd
        '
        Me.butAdd.Image = My.Resources.ImageResources._16x16Add
        Me.butAdd.Location = New System.Drawing.Point(262, 37)
        Me.butAdd.Name = "butAdd"
        Me.butAdd.Size = New System.Drawing.Size(33, 100)
        Me.butAdd.TabIndex = 3
        Me.butAdd.UseVisualStyleBackColor = True
        '
        'grActiveSweepers
        '
        Me.grActiveSweepers.Controls.Add(Me.lsActiveSweepers)
        Me.grActiveSweepers.Location = New System.Drawing.Point(301, 6)
        Me.grActiveSweepers.Name = "grActiveSweepers"
        Me.grActiveSweepers.Size = New System.Drawing.Size(250, 268)
        Me.grActiveSweepers.TabIndex = 2
        Me.grActiveSweepers.TabStop = False
        Me.grActiveSweepers.Text = "Active Sweepers"
        '
        'lsActiveSweepers
        '
        Me.lsActiveSweepers.FormattingEnabled = True
        Me.lsActiveSweepers.Location = New System.Drawing.Point(6, 20)
        Me.lsActiveSweepers.Name = "lsActiveSweepers"
        Me.lsActiveSweepers.Size = New System.Drawing.Size(238, 238)
        Me.lsActiveSweepers.TabIndex = 1
        '
        'grAvailableSweepers
        '
        Me.grAvailableSweepers.Controls.Add(Me.lsSweepers)
        Me.grAvailableSweepers.Controls.Add(Me.cbSweepers)
        Me.grAvailableSweepers.Location = New System.Drawing.Point(6, 6)
        Me.grAvailableSweepers.Name = "grAvailableSweepers"
        Me.grAvailableSweepers.Size = New System.Drawing.Size(250, 268)
        Me.grAvailableSweepers.TabIndex = 0
        Me.grAvailableSweepers.TabStop = False
        Me.grAvailableSweepers.Text = "Available Sweepers"
        '
        'lsSweepers
        '
        Me.lsSweepers.FormattingEnabled = True
        Me.lsSweepers.Location = New System.Drawing.Point(6, 46)
        Me.lsSweepers.Name = "lsSweepers"
        Me.lsSweepers.Size = New System.Drawing.Size(238, 212)
        Me.lsSweepers.TabIndex = 1
        '
        'cbSweepers
        '
        Me.cbSweepers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSweepers.FormattingEnabled = True
        Me.cbSweepers.Location = New System.Drawing.Point(6, 19)
        Me.cbSweepers.Name = "cbSweepers"
        Me.cbSweepers.Size = New System.Drawing.Size(238, 21)
        Me.cbSweepers.TabIndex = 0
        '
        'tabComments
        '
        Me.tabComments.Controls.Add(Me.rcComments)
        Me.tabComments.Controls.Add(Me.tStripComments)
        Me.tabComments.Location = New System.Drawing.Point(4, 22)
        Me.tabComments.Name = "tabComments"
        Me.tabComments.Size = New System.Drawing.Size(554, 280)
        Me.tabComments.TabIndex = 1
        Me.tabComments.Text = "Comments"
        Me.tabComments.UseVisualStyleBackColor = True
        '
        'rcComments
        '
        Me.rcComments.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rcComments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rcComments.Location = New System.Drawing.Point(0, 25)
        Me.rcComments.Name = "rcComments"
        Me.rcComments.Size = New System.Drawing.Size(554, 255)
        Me.rcComments.TabIndex = 0
        Me.rcComments.Text = ""
        '
        'tStripComments
        '
        Me.tStripComments.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tStripComments.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsCopy, Me.tsCut, Me.tsPaste})
        Me.tStripComments.Location = New System.Drawing.Point(0, 0)
        Me.tStripComments.Name = "tStripComments"
        Me.tStripComments.Size = New System.Drawing.Size(554, 25)
        Me.tStripComments.TabIndex = 1
        Me.tStripComments.Text = "ToolStrip1"
        '
        'tsCopy
        '
        Me.tsCopy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsCopy.Image = CType(resources.GetObject("tsCopy.Image"), System.Drawing.Image)
        Me.tsCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsCopy.Name = "tsCopy"
        Me.tsCopy.Size = New System.Drawing.Size(23, 22)
        Me.tsCopy.Text = "Copy"
        '
        'tsCut
        '
        Me.tsCut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsCut.Image = CType(resources.GetObject("tsCut.Image"), System.Drawing.Image)
        Me.tsCut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsCut.Name = "tsCut"
        Me.tsCut.Size = New System.Drawing.Size(23, 22)
        Me.tsCut.Text = "Cut"
        '
        'tsPaste
        '
        Me.tsPaste.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsPaste.Image = CType(resources.GetObject("tsPaste.Image"), System.Drawing.Image)
        Me.tsPaste.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsPaste.Name = "tsPaste"
        Me.tsPaste.Size = New System.Drawing.Size(23, 22)
        Me.tsPaste.Text = "Paste"
        '
        'tabAlbum_art
        '
        Me.tabAlbum_art.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabAlbum_art.Controls.Add(Me.txAlbumArt)
        Me.tabAlbum_art.Controls.Add(Me.pbAlbumArt)
        Me.tabAlbum_art.Location = New System.Drawing.Point(4, 22)
        Me.tabAlbum_art.Name = "tabAlbum_art"
        Me.tabAlbum_art.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAlbum_art.Size = New System.Drawing.Size(554, 280)
        Me.tabAlbum_art.TabIndex = 4
        Me.tabAlbum_art.Text = "Album Art"
        Me.tabAlbum_art.UseVisualStyleBackColor = True
        '
        'txAlbumArt
        '
        Me.txAlbumArt.BackColor = System.Drawing.SystemColors.Window
        Me.txAlbumArt.Location = New System.Drawing.Point(6, 252)
        Me.txAlbumArt.Name = "txAlbumArt"
        Me.txAlbumArt.ReadOnly = True
        Me.txAlbumArt.Size = New System.Drawing.Size(540, 20)
        Me.txAlbumArt.TabIndex = 1
        '
        'pbAlbumArt
        '
        Me.pbAlbumArt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbAlbumArt.Location = New System.Drawing.Point(150, 6)
        Me.pbAlbumArt.Name = "pbAlbumArt"
        Me.pbAlbumArt.Size = New System.Drawing.Size(240, 240)
        Me.pbAlbumArt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbAlbumArt.TabIndex = 0
        Me.pbAlbumArt.TabStop = False
        '
        'tabOthers
        '
        Me.tabOthers.Controls.Add(Me.butStartTypes)
        Me.tabOthers.Controls.Add(Me.butLanguages)
        Me.tabOthers.Controls.Add(Me.butGenders)
        Me.tabOthers.Controls.Add(Me.butMoods)
        Me.tabOthers.Controls.Add(Me.cbEndType)
        Me.tabOthers.Controls.Add(Me.Label2)
        Me.tabOthers.Controls.Add(Me.cbStartType)
        Me.tabOthers.Controls.Add(Me.Label1)
        Me.tabOthers.Controls.Add(Me.lbISRC)
        Me.tabOthers.Controls.Add(Me.txIsrc)
        Me.tabOthers.Controls.Add(Me.txBuyLink)
        Me.tabOthers.Controls.Add(Me.lbBuyLink)
        Me.tabOthers.Controls.Add(Me.cbMood)
        Me.tabOthers.Controls.Add(Me.cbGender)
        Me.tabOthers.Controls.Add(Me.cbNationality)
        Me.tabOthers.Controls.Add(Me.cbRating)
        Me.tabOthers.Controls.Add(Me.lbMood)
        Me.tabOthers.Controls.Add(Me.lbRating)
        Me.tabOthers.Controls.Add(Me.lbGender)
        Me.tabOthers.Controls.Add(Me.Label12)
        Me.tabOthers.Location = New System.Drawing.Point(4, 22)
        Me.tabOthers.Name = "tabOthers"
        Me.tabOthers.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOthers.Size = New System.Drawing.Size(554, 280)
        Me.tabOthers.TabIndex = 5
        Me.tabOthers.Text = "Others"
        Me.tabOthers.UseVisualStyleBackColor = True
        '
        'butStartTypes
        '
        Me.butStartTypes.Image = My.Resources.ImageResources._16x16Import2
        Me.butStartTypes.Location = New System.Drawing.Point(470, 92)
        Me.butStartTypes.Margin = New System.Windows.Forms.Padding(0)
        Me.butStartTypes.Name = "butStartTypes"
        Me.butStartTypes.Size = New System.Drawing.Size(23, 23)
        Me.butStartTypes.TabIndex = 207
        Me.butStartTypes.UseVisualStyleBackColor = True
        '
        'butLanguages
        '
        Me.butLanguages.Image = My.Resources.ImageResources._16x16Import2
        Me.butLanguages.Location = New System.Drawing.Point(470, 65)
        Me.butLanguages.Margin = New System.Windows.Forms.Padding(0)
        Me.butLanguages.Name = "butLanguages"
        Me.butLanguages.Size = New System.Drawing.Size(23, 23)
        Me.butLanguages.TabIndex = 206
        Me.butLanguages.UseVisualStyleBackColor = True
        '
        'butGenders
        '
        Me.butGenders.Image = My.Resources.ImageResources._16x16Import2
        Me.butGenders.Location = New System.Drawing.Point(470, 38)
        Me.butGenders.Margin = New System.Windows.Forms.Padding(0)
        Me.butGenders.Name = "butGenders"
        Me.butGenders.Size = New System.Drawing.Size(23, 23)
        Me.butGenders.TabIndex = 205
        Me.butGenders.UseVisualStyleBackColor = True
        '
        'butMoods
        '
        Me.butMoods.Image = My.Resources.ImageResources._16x16Import2
        Me.butMoods.Location = New System.Drawing.Point(470, 11)
        Me.butMoods.Margin = New System.Windows.Forms.Padding(0)
        Me.butMoods.Name = "butMoods"
        Me.butMoods.Size = New System.Drawing.Size(23, 23)
        Me.butMoods.TabIndex = 204
        Me.butMoods.UseVisualStyleBackColor = True
        '
        'cbEndType
        '
        Me.cbEndType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cbEndType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEndType.Enabled = False
        Me.cbEndType.FormattingEnabled = True
        Me.cbEndType.Items.AddRange(New Object() {"Hard", "Soft", "Fade", "Voice"})
        Me.cbEndType.Location = New System.Drawing.Point(117, 121)
        Me.cbEndType.Name = "cbEndType"
        Me.cbEndType.Size = New System.Drawing.Size(350, 21)
        Me.cbEndType.TabIndex = 146
        '
        'Label2
        '
        Me.Label2.Enabled = False
        Me.Label2.Location = New System.Drawing.Point(11, 119)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 23)
        Me.Label2.TabIndex = 145
        Me.Label2.Text = "End Type"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbStartType
        '
        Me.cbStartType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cbStartType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbStartType.Enabled = False
        Me.cbStartType.FormattingEnabled = True
        Me.cbStartType.Items.AddRange(New Object() {"Hard", "Soft", "Fade", "Voice"})
        Me.cbStartType.Location = New System.Drawing.Point(117, 94)
        Me.cbStartType.Name = "cbStartType"
        Me.cbStartType.Size = New System.Drawing.Size(350, 21)
        Me.cbStartType.TabIndex = 144
        '
        'Label1
        '
        Me.Label1.Enabled = False
        Me.Label1.Location = New System.Drawing.Point(11, 92)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 23)
        Me.Label1.TabIndex = 143
        Me.Label1.Text = "Start Type"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbISRC
        '
        Me.lbISRC.Enabled = False
        Me.lbISRC.Location = New System.Drawing.Point(11, 172)
        Me.lbISRC.Name = "lbISRC"
        Me.lbISRC.Size = New System.Drawing.Size(103, 20)
        Me.lbISRC.TabIndex = 142
        Me.lbISRC.Text = "ISRC"
        Me.lbISRC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txIsrc
        '
        Me.txIsrc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txIsrc.Enabled = False
        Me.txIsrc.Location = New System.Drawing.Point(117, 174)
        Me.txIsrc.MaxLength = 250
        Me.txIsrc.Name = "txIsrc"
        Me.txIsrc.Size = New System.Drawing.Size(350, 20)
        Me.txIsrc.TabIndex = 141
        '
        'txBuyLink
        '
        Me.txBuyLink.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txBuyLink.Enabled = False
        Me.txBuyLink.Location = New System.Drawing.Point(117, 148)
        Me.txBuyLink.MaxLength = 200
        Me.txBuyLink.Name = "txBuyLink"
        Me.txBuyLink.Size = New System.Drawing.Size(350, 20)
        Me.txBuyLink.TabIndex = 140
        '
        'lbBuyLink
        '
        Me.lbBuyLink.Enabled = False
        Me.lbBuyLink.Location = New System.Drawing.Point(11, 145)
        Me.lbBuyLink.Name = "lbBuyLink"
        Me.lbBuyLink.Size = New System.Drawing.Size(100, 23)
        Me.lbBuyLink.TabIndex = 139
        Me.lbBuyLink.Text = "Buy Link"
        Me.lbBuyLink.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbMood
        '
        Me.cbMood.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cbMood.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMood.Enabled = False
        Me.cbMood.FormattingEnabled = True
        Me.cbMood.Items.AddRange(New Object() {"Accepted", "Accomplished", "Aggravated", "Alone", "Amused", "Angry", "Annoyed", "Anxious", "Apathetic", "Ashamed", "Awake", "Bewildered", "Bitchy", "Bittersweet", "Blah", "Blank", "Blissful", "Bored", "Bouncy", "Calm", "Cheerful", "Chipper", "Cold", "Complacent", "Confused", "Content", "Cranky", "Crappy", "Crazy", "Crushed", "Curious", "Cynical", "Dark", "Depressed", "Determined", "Devious", "Dirty", "Disappointed", "Discontent", "Ditzy", "Dorky", "Drained", "Drunk", "Ecstatic", "Energetic", "Enraged", "Enthralled", "Envious", "Exanimate", "Excited", "Exhausted", "Flirty", "Frustrated", "Full", "Geeky", "Giddy", "Giggly", "Gloomy", "Good", "Grateful", "Groggy", "Grumpy", "Guilty", "Happy", "High", "Hopeful", "Hot", "Hungry", "Hyper", "Impressed", "Indescribable", "Indifferent", "Infuriated", "Irate", "Irritated", "Jealous", "Jubilant", "Lazy", "Lethargic", "Listless", "Lonely", "Loved", "Mad", "Melancholy", "Mellow", "Mischievous", "Moody", "Morose", "Naughty", "Nerdy", "Not Specified", "Numb", "Okay", "Optimistic", "Peaceful", "Pessimistic", "Pissed off", "Pleased", "Predatory", "Quixotic", "Recumbent", "Refreshed", "Rejected", "Rejuvenated", "Relaxed", "Relieved", "Restless", "Rushed", "Sad", "Satisfied", "Shocked", "Sick", "Silly", "Sleepy", "Smart", "Stressed", "Surprised", "Sympathetic", "Thankful", "Tired", "Touched", "Uncomfortable", "Weird"})
        Me.cbMood.Location = New System.Drawing.Point(117, 13)
        Me.cbMood.Name = "cbMood"
        Me.cbMood.Size = New System.Drawing.Size(350, 21)
        Me.cbMood.TabIndex = 138
        '
        'cbGender
        '
        Me.cbGender.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cbGender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGender.Enabled = False
        Me.cbGender.FormattingEnabled = True
        Me.cbGender.Items.AddRange(New Object() {"Male", "Female", "Mixt"})
        Me.cbGender.Location = New System.Drawing.Point(117, 40)
        Me.cbGender.Name = "cbGender"
        Me.cbGender.Size = New System.Drawing.Size(350, 21)
        Me.cbGender.TabIndex = 137
        '
        'cbNationality
        '
        Me.cbNationality.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cbNationality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbNationality.Enabled = False
        Me.cbNationality.FormattingEnabled = True
        Me.cbNationality.Location = New System.Drawing.Point(117, 67)
        Me.cbNationality.Name = "cbNationality"
        Me.cbNationality.Size = New System.Drawing.Size(350, 21)
        Me.cbNationality.TabIndex = 136
        '
        'cbRating
        '
        Me.cbRating.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRating.Enabled = False
        Me.cbRating.FormattingEnabled = True
        Me.cbRating.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cbRating.Location = New System.Drawing.Point(117, 200)
        Me.cbRating.Name = "cbRating"
        Me.cbRating.Size = New System.Drawing.Size(78, 21)
        Me.cbRating.TabIndex = 135
        '
        'lbMood
        '
        Me.lbMood.Enabled = False
        Me.lbMood.Location = New System.Drawing.Point(11, 11)
        Me.lbMood.Name = "lbMood"
        Me.lbMood.Size = New System.Drawing.Size(100, 23)
        Me.lbMood.TabIndex = 121
        Me.lbMood.Text = "Mood"
        Me.lbMood.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbRating
        '
        Me.lbRating.Enabled = False
        Me.lbRating.Location = New System.Drawing.Point(11, 198)
        Me.lbRating.Name = "lbRating"
        Me.lbRating.Size = New System.Drawing.Size(100, 23)
        Me.lbRating.TabIndex = 134
        Me.lbRating.Text = "Rating"
        Me.lbRating.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbGender
        '
        Me.lbGender.Enabled = False
        Me.lbGender.Location = New System.Drawing.Point(11, 38)
        Me.lbGender.Name = "lbGender"
        Me.lbGender.Size = New System.Drawing.Size(100, 23)
        Me.lbGender.TabIndex = 122
        Me.lbGender.Text = "Gender"
        Me.lbGender.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Enabled = False
        Me.Label12.Location = New System.Drawing.Point(11, 65)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(100, 23)
        Me.Label12.TabIndex = 124
        Me.Label12.Text = "Language"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bCancel
        '
        Me.bCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bCancel.BackColor = System.Drawing.SystemColors.Control
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Location = New System.Drawing.Point(470, 385)
        Me.bCancel.Margin = New System.Windows.Forms.Padding(1)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(100, 30)
        Me.bCancel.TabIndex = 60
        Me.bCancel.Text = "Close"
        Me.bCancel.UseVisualStyleBackColor = True
        '
        'butSave
        '
        Me.butSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butSave.BackColor = System.Drawing.SystemColors.Control
        Me.butSave.Location = New System.Drawing.Point(368, 385)
        Me.butSave.Margin = New System.Windows.Forms.Padding(1)
        Me.butSave.Name = "butSave"
        Me.butSave.Size = New System.Drawing.Size(100, 30)
        Me.butSave.TabIndex = 50
        Me.butSave.Text = "Save"
        Me.butSave.UseVisualStyleBackColor = True
        '
        'butCue
        '
        Me.butCue.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butCue.BackColor = System.Drawing.SystemColors.Control
        Me.butCue.Enabled = False
        Me.butCue.Location = New System.Drawing.Point(12, 385)
        Me.butCue.Margin = New System.Windows.Forms.Padding(1)
        Me.butCue.Name = "butCue"
        Me.butCue.Size = New System.Drawing.Size(110, 30)
        Me.butCue.TabIndex = 40
        Me.butCue.Text = "CUE Editor"
        Me.butCue.UseVisualStyleBackColor = True
        '
        'GradientLabel1
        '
        Me.GradientLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.GradientLabel1.BackColour1 = System.Drawing.Color.DimGray
        Me.GradientLabel1.BackColour2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.GradientLabel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GradientLabel1.Controls.Add(Me.lbArtist)
        Me.GradientLabel1.Controls.Add(Me.lbTrackTitle)
        Me.GradientLabel1.Controls.Add(Me.bBrowse)
        Me.GradientLabel1.Controls.Add(Me.bPlay)
        Me.GradientLabel1.Controls.Add(Me.bStop)
        Me.GradientLabel1.Controls.Add(Me.lbRemaining)
        Me.GradientLabel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GradientLabel1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GradientLabel1.Location = New System.Drawing.Point(0, 0)
        Me.GradientLabel1.Name = "GradientLabel1"
        Me.GradientLabel1.Size = New System.Drawing.Size(583, 60)
        Me.GradientLabel1.TabIndex = 224
        '
        'lbArtist
        '
        Me.lbArtist.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbArtist.AutoEllipsis = True
        Me.lbArtist.BackColor = System.Drawing.Color.Transparent
        Me.lbArtist.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbArtist.ForeColor = System.Drawing.Color.White
        Me.lbArtist.Location = New System.Drawing.Point(135, 5)
        Me.lbArtist.Name = "lbArtist"
        Me.lbArtist.Size = New System.Drawing.Size(292, 20)
        Me.lbArtist.TabIndex = 54
        Me.lbArtist.Text = "Artist"
        Me.lbArtist.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbArtist.UseMnemonic = False
        '
        'lbTrackTitle
        '
        Me.lbTrackTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbTrackTitle.AutoEllipsis = True
        Me.lbTrackTitle.BackColor = System.Drawing.Color.Transparent
        Me.lbTrackTitle.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbTrackTitle.ForeColor = System.Drawing.Color.GreenYellow
        Me.lbTrackTitle.Location = New System.Drawing.Point(135, 27)
        Me.lbTrackTitle.Name = "lbTrackTitle"
        Me.lbTrackTitle.Size = New System.Drawing.Size(292, 20)
        Me.lbTrackTitle.TabIndex = 49
        Me.lbTrackTitle.Text = "Title"
        Me.lbTrackTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbTrackTitle.UseMnemonic = False
        '
        'bBrowse
        '
        Me.bBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bBrowse.BackColor1 = System.Drawing.Color.DimGray
        Me.bBrowse.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.bBrowse.BorderHover = True
        Me.bBrowse.BorderHoverColor = System.Drawing.Color.Black
        Me.bBrowse.BorderNormal = True
        Me.bBrowse.BorderNormalColor = System.Drawing.Color.Black
        Me.bBrowse.BorderSelectedColor = System.Drawing.Color.Black
        Me.bBrowse.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.bBrowse.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.bBrowse.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bBrowse.DialogResult = System.Windows.Forms.DialogResult.None
        Me.bBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.bBrowse.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.bBrowse.HoverColor1 = System.Drawing.Color.Gray
        Me.bBrowse.HoverColor2 = System.Drawing.Color.Black
        Me.bBrowse.HoverForeColor = System.Drawing.Color.White
        Me.bBrowse.Image = My.Resources.ImageResources._25_24x24
        Me.bBrowse.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bBrowse.Location = New System.Drawing.Point(537, -1)
        Me.bBrowse.Margin = New System.Windows.Forms.Padding(0)
        Me.bBrowse.Name = "bBrowse"
        Me.bBrowse.SelectedColor1 = System.Drawing.Color.Blue
        Me.bBrowse.SelectedColor2 = System.Drawing.Color.Blue
        Me.bBrowse.SelectedHoverColor1 = System.Drawing.Color.Blue
        Me.bBrowse.SelectedHoverColor2 = System.Drawing.Color.Blue
        Me.bBrowse.Size = New System.Drawing.Size(45, 60)
        Me.bBrowse.TabIndex = 30
        '
        'bPlay
        '
        Me.bPlay.BackColor1 = System.Drawing.Color.DimGray
        Me.bPlay.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.bPlay.BorderHover = True
        Me.bPlay.BorderHoverColor = System.Drawing.Color.Black
        Me.bPlay.BorderNormal = True
        Me.bPlay.BorderNormalColor = System.Drawing.Color.Black
        Me.bPlay.BorderSelectedColor = System.Drawing.Color.Black
        Me.bPlay.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.bPlay.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.bPlay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bPlay.DialogResult = System.Windows.Forms.DialogResult.None
        Me.bPlay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.bPlay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.bPlay.HoverColor1 = System.Drawing.Color.Gray
        Me.bPlay.HoverColor2 = System.Drawing.Color.Black
        Me.bPlay.HoverForeColor = System.Drawing.Color.White
        Me.bPlay.Image = My.Resources.ImageResources._31_24x24
        Me.bPlay.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bPlay.Location = New System.Drawing.Point(-1, -1)
        Me.bPlay.Margin = New System.Windows.Forms.Padding(0)
        Me.bPlay.Name = "bPlay"
        Me.bPlay.SelectedColor1 = System.Drawing.Color.Blue
        Me.bPlay.SelectedColor2 = System.Drawing.Color.Blue
        Me.bPlay.SelectedHoverColor1 = System.Drawing.Color.Blue
        Me.bPlay.SelectedHoverColor2 = System.Drawing.Color.Blue
        Me.bPlay.Size = New System.Drawing.Size(45, 60)
        Me.bPlay.TabIndex = 10
        '
        'bStop
        '
        Me.bStop.BackColor1 = System.Drawing.Color.DimGray
        Me.bStop.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.bStop.BorderHover = True
        Me.bStop.BorderHoverColor = System.Drawing.Color.Black
        Me.bStop.BorderNormal = True
        Me.bStop.BorderNormalColor = System.Drawing.Color.Black
        Me.bStop.BorderSelectedColor = System.Drawing.Color.Black
        Me.bStop.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.bStop.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.bStop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bStop.DialogResult = System.Windows.Forms.DialogResult.None
        Me.bStop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.bStop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.bStop.HoverColor1 = System.Drawing.Color.Gray
        Me.bStop.HoverColor2 = System.Drawing.Color.Black
        Me.bStop.HoverForeColor = System.Drawing.Color.White
        Me.bStop.Image = My.Resources.ImageResources._32_24x24
        Me.bStop.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bStop.Location = New System.Drawing.Point(87, -1)
        Me.bStop.Margin = New System.Windows.Forms.Padding(0)
        Me.bStop.Name = "bStop"
        Me.bStop.SelectedColor1 = System.Drawing.Color.Blue
        Me.bStop.SelectedColor2 = System.Drawing.Color.Blue
        Me.bStop.SelectedHoverColor1 = System.Drawing.Color.Blue
        Me.bStop.SelectedHoverColor2 = System.Drawing.Color.Blue
        Me.bStop.Size = New System.Drawing.Size(45, 60)
        Me.bStop.TabIndex = 20
        '
        'lbRemaining
        '
        Me.lbRemaining.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbRemaining.BackColor = System.Drawing.Color.DimGray
        Me.lbRemaining.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbRemaining.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbRemaining.ForeColor = System.Drawing.Color.Silver
        Me.lbRemaining.Location = New System.Drawing.Point(432, 3)
        Me.lbRemaining.Name = "lbRemaining"
        Me.lbRemaining.Size = New System.Drawing.Size(103, 23)
        Me.lbRemaining.TabIndex = 48
        Me.lbRemaining.Text = "00:00:00"
        Me.lbRemaining.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'openFileDialog1
        '
        Me.openFileDialog1.Title = "Select File"
        '
        'lbTotalTime
        '
        Me.lbTotalTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbTotalTime.BackColor = System.Drawing.Color.DimGray
        Me.lbTotalTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbTotalTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbTotalTime.ForeColor = System.Drawing.Color.GreenYellow
        Me.lbTotalTime.Location = New System.Drawing.Point(433, 29)
        Me.lbTotalTime.Name = "lbTotalTime"
        Me.lbTotalTime.Size = New System.Drawing.Size(103, 23)
        Me.lbTotalTime.TabIndex = 225
        Me.lbTotalTime.Text = "00:00:00"
        Me.lbTotalTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butFWD
        '
        Me.butFWD.BackColor1 = System.Drawing.Color.DimGray
        Me.butFWD.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butFWD.BorderHover = True
        Me.butFWD.BorderHoverColor = System.Drawing.Color.Black
        Me.butFWD.BorderNormal = True
        Me.butFWD.BorderNormalColor = System.Drawing.Color.Black
        Me.butFWD.BorderSelectedColor = System.Drawing.Color.Black
        Me.butFWD.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butFWD.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butFWD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butFWD.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butFWD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.butFWD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butFWD.HoverColor1 = System.Drawing.Color.Gray
        Me.butFWD.HoverColor2 = System.Drawing.Color.Black
        Me.butFWD.HoverForeColor = System.Drawing.Color.White
        Me.butFWD.Image = My.Resources.ImageResources._29_24x24
        Me.butFWD.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butFWD.Location = New System.Drawing.Point(44, 0)
        Me.butFWD.Margin = New System.Windows.Forms.Padding(0)
        Me.butFWD.Name = "butFWD"
        Me.butFWD.SelectedColor1 = System.Drawing.Color.Blue
        Me.butFWD.SelectedColor2 = System.Drawing.Color.Blue
        Me.butFWD.SelectedHoverColor1 = System.Drawing.Color.Blue
        Me.butFWD.SelectedHoverColor2 = System.Drawing.Color.Blue
        Me.butFWD.Size = New System.Drawing.Size(45, 60)
        Me.butFWD.TabIndex = 226
        '
        'butSaveID3
        '
        Me.butSaveID3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butSaveID3.BackColor = System.Drawing.SystemColors.Control
        Me.butSaveID3.Enabled = False
        Me.butSaveID3.Location = New System.Drawing.Point(124, 385)
        Me.butSaveID3.Margin = New System.Windows.Forms.Padding(1)
        Me.butSaveID3.Name = "butSaveID3"
        Me.butSaveID3.Size = New System.Drawing.Size(110, 30)
        Me.butSaveID3.TabIndex = 227
        Me.butSaveID3.Text = "ID3 Save"
        Me.butSaveID3.UseVisualStyleBackColor = True
        '
        'butReloadID3
        '
        Me.butReloadID3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butReloadID3.BackColor = System.Drawing.SystemColors.Control
        Me.butReloadID3.Enabled = False
        Me.butReloadID3.Location = New System.Drawing.Point(236, 385)
        Me.butReloadID3.Margin = New System.Windows.Forms.Padding(1)
        Me.butReloadID3.Name = "butReloadID3"
        Me.butReloadID3.Size = New System.Drawing.Size(110, 30)
        Me.butReloadID3.TabIndex = 228
        Me.butReloadID3.Text = "Read ID3"
        Me.butReloadID3.UseVisualStyleBackColor = True
        '
        'FormSongDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bCancel
        Me.ClientSize = New System.Drawing.Size(583, 424)
        Me.Controls.Add(Me.butReloadID3)
        Me.Controls.Add(Me.butSaveID3)
        Me.Controls.Add(Me.butFWD)
        Me.Controls.Add(Me.lbTotalTime)
        Me.Controls.Add(Me.GradientLabel1)
        Me.Controls.Add(Me.butCue)
        Me.Controls.Add(Me.butSave)
        Me.Controls.Add(Me.bCancel)
        Me.Controls.Add(Me.tabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = My.Resources.ImageResources.importsong
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FormSongDetails"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Song Details"
        Me.tabControl1.ResumeLayout(False)
        Me.tabSettings.ResumeLayout(False)
        Me.tabSettings.PerformLayout()
        CType(Me.nPriority, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDetails.ResumeLayout(False)
        Me.tabDetails.PerformLayout()
        Me.tabSweepers.ResumeLayout(False)
        Me.grActiveSweepers.ResumeLayout(False)
        Me.grAvailableSweepers.ResumeLayout(False)
        Me.tabComments.ResumeLayout(False)
        Me.tabComments.PerformLayout()
        Me.tStripComments.ResumeLayout(False)
        Me.tStripComments.PerformLayout()
        Me.tabAlbum_art.ResumeLayout(False)
        Me.tabAlbum_art.PerformLayout()
        CType(Me.pbAlbumArt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabOthers.ResumeLayout(False)
        Me.tabOthers.PerformLayout()
        Me.GradientLabel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private grAvailableSweepers As System.Windows.Forms.GroupBox
    Private grActiveSweepers As System.Windows.Forms.GroupBox
    Private WithEvents txAlbumArt As System.Windows.Forms.TextBox
    Private WithEvents pbAlbumArt As System.Windows.Forms.PictureBox
    Private tabAlbum_art As System.Windows.Forms.TabPage
    Private WithEvents butAdd As System.Windows.Forms.Button
    Private WithEvents butRemove As System.Windows.Forms.Button
    Private WithEvents lsActiveSweepers As System.Windows.Forms.ListBox
    Private WithEvents cbSweepers As System.Windows.Forms.ComboBox
    Private WithEvents lsSweepers As System.Windows.Forms.ListBox
    Private tabSweepers As System.Windows.Forms.TabPage
    Private lbOriginalArtist As System.Windows.Forms.Label
    Private lbBPM As System.Windows.Forms.Label
    Private lbTrack As System.Windows.Forms.Label
    Private lbArtist2 As System.Windows.Forms.Label
    Private lbCopyright As System.Windows.Forms.Label
    Private lbTitle2 As System.Windows.Forms.Label
    Private lbAlbum As System.Windows.Forms.Label
    Private lbComposer As System.Windows.Forms.Label
    Private lbPublisher As System.Windows.Forms.Label
    Private lbDisc As System.Windows.Forms.Label
    Private lbCategory As System.Windows.Forms.Label
    Private lbEndDate As System.Windows.Forms.Label
    Private lbTrackType As System.Windows.Forms.Label
    Private lbPriority As System.Windows.Forms.Label
    Private lbGenre As System.Windows.Forms.Label
    Private lbStartDate As System.Windows.Forms.Label
    Private lbPlayTimes As System.Windows.Forms.Label
    Private lbSubcategory As System.Windows.Forms.Label
    Private lbTimesAndThen As System.Windows.Forms.Label
    Private lbPath As System.Windows.Forms.Label
    Private WithEvents butCheck As System.Windows.Forms.Button
    Private WithEvents butFWD As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private lbTotalTime As System.Windows.Forms.Label
    Private openFileDialog1 As System.Windows.Forms.OpenFileDialog
    Private lbTrackTitle As System.Windows.Forms.Label
    Private lbArtist As System.Windows.Forms.Label
    Private lbRemaining As System.Windows.Forms.Label
    Private WithEvents bStop As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents bPlay As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents bBrowse As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private GradientLabel1 As garraVan.Evritec.Forms.Controls.GradientLabel
    Private txPath As System.Windows.Forms.TextBox
    Private WithEvents butCue As System.Windows.Forms.Button
    Private WithEvents butSave As System.Windows.Forms.Button
    Private cbGenre As System.Windows.Forms.ComboBox
    Private ckEnabled As System.Windows.Forms.CheckBox
    Private cbSubcategory As System.Windows.Forms.ComboBox
    Private WithEvents cmbPlayAction As System.Windows.Forms.ComboBox
    Private WithEvents cbsType As System.Windows.Forms.ComboBox
    Private WithEvents dpEnd As System.Windows.Forms.DateTimePicker
    Private WithEvents dpStart As System.Windows.Forms.DateTimePicker
    Private nPriority As System.Windows.Forms.NumericUpDown
    Private WithEvents cbCategory As System.Windows.Forms.ComboBox
    Private WithEvents txPlayLimit As System.Windows.Forms.TextBox
    Private tabSettings As System.Windows.Forms.TabPage
    Private tabDetails As System.Windows.Forms.TabPage
    Private tabComments As System.Windows.Forms.TabPage
    Private WithEvents bCancel As System.Windows.Forms.Button
    Private rcComments As System.Windows.Forms.RichTextBox
    Private tabControl1 As System.Windows.Forms.TabControl
    Private WithEvents txTrackno As System.Windows.Forms.TextBox
    Private WithEvents txYear As System.Windows.Forms.TextBox
    Private WithEvents lbYear As System.Windows.Forms.Label
    Private txPublisher As System.Windows.Forms.TextBox
    Private txComposer As System.Windows.Forms.TextBox
    Private WithEvents txAlbum As System.Windows.Forms.TextBox
    Private WithEvents txTitle As System.Windows.Forms.TextBox
    Private txCopyright As System.Windows.Forms.TextBox
    Private WithEvents txArtist As System.Windows.Forms.TextBox
    Private WithEvents txDisc As System.Windows.Forms.TextBox
    Private WithEvents txBpm As System.Windows.Forms.TextBox
    Private txOriginalArtist As System.Windows.Forms.TextBox
    Private WithEvents ckPrecision As System.Windows.Forms.CheckBox
    Private WithEvents ckOverlay As System.Windows.Forms.CheckBox
    Private WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Private WithEvents lbMood As System.Windows.Forms.Label
    Private WithEvents lbRating As System.Windows.Forms.Label
    Private WithEvents lbGender As System.Windows.Forms.Label
    Private WithEvents Label12 As System.Windows.Forms.Label
    Private WithEvents tabOthers As System.Windows.Forms.TabPage
    Private WithEvents cbNationality As System.Windows.Forms.ComboBox
    Private WithEvents cbGender As System.Windows.Forms.ComboBox
    Private WithEvents cbMood As System.Windows.Forms.ComboBox
    Private WithEvents cbRating As System.Windows.Forms.ComboBox
    Private WithEvents txBuyLink As System.Windows.Forms.TextBox
    Private WithEvents lbBuyLink As System.Windows.Forms.Label
    Private WithEvents lbISRC As System.Windows.Forms.Label
    Private WithEvents txIsrc As System.Windows.Forms.TextBox
    Private WithEvents butSaveID3 As System.Windows.Forms.Button
    Private WithEvents butReloadID3 As System.Windows.Forms.Button
    Private WithEvents tStripComments As System.Windows.Forms.ToolStrip
    Private WithEvents tsCopy As System.Windows.Forms.ToolStripButton
    Private WithEvents tsCut As System.Windows.Forms.ToolStripButton
    Private WithEvents tsPaste As System.Windows.Forms.ToolStripButton
    Private WithEvents cbEndType As System.Windows.Forms.ComboBox
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents cbStartType As System.Windows.Forms.ComboBox
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents butMoods As System.Windows.Forms.Button
    Private WithEvents butStartTypes As System.Windows.Forms.Button
    Private WithEvents butLanguages As System.Windows.Forms.Button
    Private WithEvents butGenders As System.Windows.Forms.Button
End Class
