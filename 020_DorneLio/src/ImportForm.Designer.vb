Partial Class ImportForm
    Inherits System.Windows.Forms.Form

    'Overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ImportForm))
        Me.backgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.gbCatVars = New System.Windows.Forms.GroupBox()
        Me.ckSubdirs = New System.Windows.Forms.CheckBox()
        Me.ckClearCategory = New System.Windows.Forms.CheckBox()
        Me.cbGenre = New System.Windows.Forms.ComboBox()
        Me.lbCurArtist = New System.Windows.Forms.Label()
        Me.ckEnabled = New System.Windows.Forms.CheckBox()
        Me.nPriority = New System.Windows.Forms.NumericUpDown()
        Me.ckAutoGenre = New System.Windows.Forms.CheckBox()
        Me.cmbPlayAction = New System.Windows.Forms.ComboBox()
        Me.lbLimitAction = New System.Windows.Forms.Label()
        Me.lbTitle = New System.Windows.Forms.Label()
        Me.lbStatus = New System.Windows.Forms.Label()
        Me.lbMarkAs = New System.Windows.Forms.Label()
        Me.lbStartSubcategory = New System.Windows.Forms.Label()
        Me.lbNextTitle = New System.Windows.Forms.Label()
        Me.lbGenre = New System.Windows.Forms.Label()
        Me.lbStartPriority = New System.Windows.Forms.Label()
        Me.cbCategory = New System.Windows.Forms.ComboBox()
        Me.lbTrackType = New System.Windows.Forms.Label()
        Me.cbSubcategory = New System.Windows.Forms.ComboBox()
        Me.cbsType = New System.Windows.Forms.ComboBox()
        Me.tPlayLimit = New System.Windows.Forms.TextBox()
        Me.bEditCateg = New System.Windows.Forms.Button()
        Me.lbCount = New System.Windows.Forms.Label()
        Me.txDir = New System.Windows.Forms.TextBox()
        Me.progressBar1 = New System.Windows.Forms.ProgressBar()
        Me.bImportDirectory = New System.Windows.Forms.Button()
        Me.bBrowse = New System.Windows.Forms.Button()
        Me.bCancel = New System.Windows.Forms.Button()
        Me.butLogs = New System.Windows.Forms.Button()
        Me.folderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.ckId3Data = New System.Windows.Forms.CheckBox()
        Me.ckAutoFades = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbCatMoveTo = New System.Windows.Forms.ComboBox()
        Me.cbSubcatMoveTo = New System.Windows.Forms.ComboBox()
        Me.dpStart = New System.Windows.Forms.DateTimePicker()
        Me.dpEnd = New System.Windows.Forms.DateTimePicker()
        Me.lbStartDate = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CKBSAnalyze = New System.Windows.Forms.CheckBox()
        Me.lbEndDate = New System.Windows.Forms.Label()
        Me.gbCatVars.SuspendLayout()
        CType(Me.nPriority, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'backgroundWorker1
        '
        Me.backgroundWorker1.WorkerReportsProgress = True
        Me.backgroundWorker1.WorkerSupportsCancellation = True
        '
        'gbCatVars
        '
        Me.gbCatVars.Controls.Add(Me.ckSubdirs)
        Me.gbCatVars.Controls.Add(Me.lbTrackType)
        Me.gbCatVars.Controls.Add(Me.cbCategory)
        Me.gbCatVars.Controls.Add(Me.bEditCateg)
        Me.gbCatVars.Controls.Add(Me.lbStartPriority)
        Me.gbCatVars.Controls.Add(Me.cbSubcategory)
        Me.gbCatVars.Controls.Add(Me.lbCurArtist)
        Me.gbCatVars.Controls.Add(Me.cbGenre)
        Me.gbCatVars.Controls.Add(Me.ckAutoGenre)
        Me.gbCatVars.Controls.Add(Me.lbMarkAs)
        Me.gbCatVars.Controls.Add(Me.cbsType)
        Me.gbCatVars.Controls.Add(Me.lbStartDate)
        Me.gbCatVars.Controls.Add(Me.dpStart)
        Me.gbCatVars.Controls.Add(Me.lbEndDate)
        Me.gbCatVars.Controls.Add(Me.dpEnd)
        Me.gbCatVars.Controls.Add(Me.lbStartSubcategory)
        Me.gbCatVars.Controls.Add(Me.nPriority)
        Me.gbCatVars.Controls.Add(Me.ckClearCategory)
        Me.gbCatVars.Controls.Add(Me.lbGenre)
        Me.gbCatVars.Controls.Add(Me.tPlayLimit)
        Me.gbCatVars.Controls.Add(Me.lbLimitAction)
        Me.gbCatVars.Controls.Add(Me.cmbPlayAction)
        Me.gbCatVars.Controls.Add(Me.Label1)
        Me.gbCatVars.Controls.Add(Me.cbCatMoveTo)
        Me.gbCatVars.Controls.Add(Me.Label2)
        Me.gbCatVars.Controls.Add(Me.cbSubcatMoveTo)
        Me.gbCatVars.Controls.Add(Me.CKBSAnalyze)
        Me.gbCatVars.Controls.Add(Me.ckAutoFades)
        Me.gbCatVars.Controls.Add(Me.ckEnabled)
        Me.gbCatVars.Controls.Add(Me.ckId3Data)
        Me.gbCatVars.Controls.Add(Me.lbNextTitle)
        Me.gbCatVars.Controls.Add(Me.lbCount)
        Me.gbCatVars.Location = New System.Drawing.Point(12, 75)
        Me.gbCatVars.Name = "gbCatVars"
        Me.gbCatVars.Size = New System.Drawing.Size(850, 261)
        Me.gbCatVars.TabIndex = 0
        Me.gbCatVars.TabStop = False
        Me.gbCatVars.Text = "Category Variables"
        '
        'ckSubdirs
        '
        Me.ckSubdirs.AutoEllipsis = True
        Me.ckSubdirs.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckSubdirs.Checked = True
        Me.ckSubdirs.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckSubdirs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckSubdirs.Location = New System.Drawing.Point(6, 19)
        Me.ckSubdirs.Name = "ckSubdirs"
        Me.ckSubdirs.Size = New System.Drawing.Size(143, 18)
        Me.ckSubdirs.TabIndex = 100
        Me.ckSubdirs.Text = "Import sub-directories"
        Me.ckSubdirs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckSubdirs.UseMnemonic = False
        Me.ckSubdirs.UseVisualStyleBackColor = True
        '
        'ckClearCategory
        '
        Me.ckClearCategory.AutoEllipsis = True
        Me.ckClearCategory.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckClearCategory.ForeColor = System.Drawing.Color.Maroon
        Me.ckClearCategory.Location = New System.Drawing.Point(6, 225)
        Me.ckClearCategory.Name = "ckClearCategory"
        Me.ckClearCategory.Size = New System.Drawing.Size(143, 18)
        Me.ckClearCategory.TabIndex = 150
        Me.ckClearCategory.Text = "Clear Category on Import"
        Me.ckClearCategory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckClearCategory.UseMnemonic = False
        Me.ckClearCategory.UseVisualStyleBackColor = True
        '
        'cbGenre
        '
        Me.cbGenre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGenre.FormattingEnabled = True
        Me.cbGenre.Location = New System.Drawing.Point(135, 96)
        Me.cbGenre.Name = "cbGenre"
        Me.cbGenre.Size = New System.Drawing.Size(250, 21)
        Me.cbGenre.TabIndex = 60
        '
        'lbCurArtist
        '
        Me.lbCurArtist.AutoEllipsis = True
        Me.lbCurArtist.Location = New System.Drawing.Point(6, 94)
        Me.lbCurArtist.Name = "lbCurArtist"
        Me.lbCurArtist.Size = New System.Drawing.Size(123, 23)
        Me.lbCurArtist.TabIndex = 37
        Me.lbCurArtist.Text = "Current Artist Name"
        Me.lbCurArtist.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbCurArtist.UseMnemonic = False
        '
        'ckEnabled
        '
        Me.ckEnabled.AutoEllipsis = True
        Me.ckEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckEnabled.Checked = True
        Me.ckEnabled.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckEnabled.Location = New System.Drawing.Point(589, 202)
        Me.ckEnabled.Name = "ckEnabled"
        Me.ckEnabled.Size = New System.Drawing.Size(255, 18)
        Me.ckEnabled.TabIndex = 120
        Me.ckEnabled.Text = "Enabled"
        Me.ckEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckEnabled.UseMnemonic = False
        Me.ckEnabled.UseVisualStyleBackColor = True
        '
        'nPriority
        '
        Me.nPriority.DecimalPlaces = 1
        Me.nPriority.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nPriority.Location = New System.Drawing.Point(135, 202)
        Me.nPriority.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nPriority.Name = "nPriority"
        Me.nPriority.Size = New System.Drawing.Size(57, 20)
        Me.nPriority.TabIndex = 110
        Me.nPriority.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'ckAutoGenre
        '
        Me.ckAutoGenre.AutoSize = True
        Me.ckAutoGenre.Location = New System.Drawing.Point(389, 98)
        Me.ckAutoGenre.Name = "ckAutoGenre"
        Me.ckAutoGenre.Size = New System.Drawing.Size(48, 17)
        Me.ckAutoGenre.TabIndex = 70
        Me.ckAutoGenre.Text = "Auto-detect Genre"
        Me.ckAutoGenre.UseMnemonic = False
        Me.ckAutoGenre.UseVisualStyleBackColor = True
        '
        'cmbPlayAction
        '
        Me.cmbPlayAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlayAction.FormattingEnabled = True
        Me.cmbPlayAction.Items.AddRange(New Object() {"Autodj", "Client", "Database", "Jingle"})
        Me.cmbPlayAction.Location = New System.Drawing.Point(733, 42)
        Me.cmbPlayAction.Name = "cmbPlayAction"
        Me.cmbPlayAction.Size = New System.Drawing.Size(111, 21)
        Me.cmbPlayAction.TabIndex = 100
        '
        'lbLimitAction
        '
        Me.lbLimitAction.AutoEllipsis = True
        Me.lbLimitAction.Location = New System.Drawing.Point(634, 40)
        Me.lbLimitAction.Margin = New System.Windows.Forms.Padding(0)
        Me.lbLimitAction.Name = "lbLimitAction"
        Me.lbLimitAction.Size = New System.Drawing.Size(96, 23)
        Me.lbLimitAction.TabIndex = 31
        Me.lbLimitAction.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbLimitAction.UseMnemonic = False
        '
        'lbTitle
        '
        Me.lbTitle.BackColor = System.Drawing.Color.Black
        Me.lbTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbTitle.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbTitle.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.lbTitle.Location = New System.Drawing.Point(0, 0)
        Me.lbTitle.Name = "lbTitle"
        Me.lbTitle.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lbTitle.Size = New System.Drawing.Size(887, 40)
        Me.lbTitle.TabIndex = 572
        Me.lbTitle.Text = "Multiple Track Import"
        Me.lbTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbTitle.UseMnemonic = False
        '
        'lbStatus
        '
        Me.lbStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbStatus.AutoEllipsis = True
        Me.lbStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbStatus.Location = New System.Drawing.Point(12, 357)
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.Size = New System.Drawing.Size(850, 23)
        Me.lbStatus.TabIndex = 573
        Me.lbStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbStatus.UseMnemonic = False
        '
        'lbMarkAs
        '
        Me.lbMarkAs.AutoEllipsis = True
        Me.lbMarkAs.Location = New System.Drawing.Point(6, 121)
        Me.lbMarkAs.Name = "lbMarkAs"
        Me.lbMarkAs.Size = New System.Drawing.Size(123, 23)
        Me.lbMarkAs.TabIndex = 43
        Me.lbMarkAs.Text = "Mark As:"
        Me.lbMarkAs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbMarkAs.UseMnemonic = False
        '
        'lbStartSubcategory
        '
        Me.lbStartSubcategory.AutoEllipsis = True
        Me.lbStartSubcategory.Location = New System.Drawing.Point(6, 199)
        Me.lbStartSubcategory.Name = "lbStartSubcategory"
        Me.lbStartSubcategory.Size = New System.Drawing.Size(123, 23)
        Me.lbStartSubcategory.TabIndex = 36
        Me.lbStartSubcategory.Text = "Start Subcategory"
        Me.lbStartSubcategory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbStartSubcategory.UseMnemonic = False
        '
        'lbNextTitle
        '
        Me.lbNextTitle.AutoEllipsis = True
        Me.lbNextTitle.Location = New System.Drawing.Point(155, 18)
        Me.lbNextTitle.Name = "lbNextTitle"
        Me.lbNextTitle.Size = New System.Drawing.Size(267, 18)
        Me.lbNextTitle.TabIndex = 20
        Me.lbNextTitle.Text = "Next Song Name"
        Me.lbNextTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbNextTitle.UseMnemonic = False
        '
        'lbGenre
        '
        Me.lbGenre.AutoEllipsis = True
        Me.lbGenre.Location = New System.Drawing.Point(445, 40)
        Me.lbGenre.Name = "lbGenre"
        Me.lbGenre.Size = New System.Drawing.Size(123, 23)
        Me.lbGenre.TabIndex = 29
        Me.lbGenre.Text = "Genre"
        Me.lbGenre.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbGenre.UseMnemonic = False
        '
        'lbStartPriority
        '
        Me.lbStartPriority.AutoEllipsis = True
        Me.lbStartPriority.Location = New System.Drawing.Point(6, 67)
        Me.lbStartPriority.Name = "lbStartPriority"
        Me.lbStartPriority.Size = New System.Drawing.Size(123, 23)
        Me.lbStartPriority.TabIndex = 27
        Me.lbStartPriority.Text = "Start Priority"
        Me.lbStartPriority.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbStartPriority.UseMnemonic = False
        '
        'cbCategory
        '
        Me.cbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCategory.FormattingEnabled = True
        Me.cbCategory.Location = New System.Drawing.Point(135, 42)
        Me.cbCategory.Name = "cbCategory"
        Me.cbCategory.Size = New System.Drawing.Size(250, 21)
        Me.cbCategory.TabIndex = 30
        '
        'lbTrackType
        '
        Me.lbTrackType.AutoEllipsis = True
        Me.lbTrackType.Location = New System.Drawing.Point(6, 40)
        Me.lbTrackType.Name = "lbTrackType"
        Me.lbTrackType.Size = New System.Drawing.Size(123, 23)
        Me.lbTrackType.TabIndex = 25
        Me.lbTrackType.Text = "Track Type"
        Me.lbTrackType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbTrackType.UseMnemonic = False
        '
        'cbSubcategory
        '
        Me.cbSubcategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSubcategory.FormattingEnabled = True
        Me.cbSubcategory.Location = New System.Drawing.Point(135, 69)
        Me.cbSubcategory.Name = "cbSubcategory"
        Me.cbSubcategory.Size = New System.Drawing.Size(250, 21)
        Me.cbSubcategory.TabIndex = 50
        '
        'cbsType
        '
        Me.cbsType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbsType.FormattingEnabled = True
        Me.cbsType.Location = New System.Drawing.Point(135, 123)
        Me.cbsType.Name = "cbsType"
        Me.cbsType.Size = New System.Drawing.Size(250, 21)
        Me.cbsType.TabIndex = 80
        '
        'tPlayLimit
        '
        Me.tPlayLimit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tPlayLimit.Location = New System.Drawing.Point(574, 42)
        Me.tPlayLimit.Name = "tPlayLimit"
        Me.tPlayLimit.Size = New System.Drawing.Size(57, 20)
        Me.tPlayLimit.TabIndex = 90
        Me.tPlayLimit.Text = "Client"
        '
        'bEditCateg
        '
        Me.bEditCateg.Image = CType(ImageResources.Bitmap15, System.Drawing.Image)
        Me.bEditCateg.Location = New System.Drawing.Point(389, 41)
        Me.bEditCateg.Name = "bEditCateg"
        Me.bEditCateg.Size = New System.Drawing.Size(50, 23)
        Me.bEditCateg.TabIndex = 40
        Me.bEditCateg.UseVisualStyleBackColor = True
        '
        'lbCount
        '
        Me.lbCount.AutoEllipsis = True
        Me.lbCount.AutoSize = True
        Me.lbCount.Location = New System.Drawing.Point(155, 227)
        Me.lbCount.Name = "lbCount"
        Me.lbCount.Size = New System.Drawing.Size(407, 13)
        Me.lbCount.TabIndex = 41
        Me.lbCount.Text = "{0} tracks of {1} were imported. {2} tracks of {3} were skipped."
        Me.lbCount.UseMnemonic = False
        '
        'txDir
        '
        Me.txDir.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txDir.Enabled = False
        Me.txDir.Location = New System.Drawing.Point(12, 48)
        Me.txDir.Margin = New System.Windows.Forms.Padding(1)
        Me.txDir.Name = "txDir"
        Me.txDir.Size = New System.Drawing.Size(791, 20)
        Me.txDir.TabIndex = 1
        '
        'progressBar1
        '
        Me.progressBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.progressBar1.Location = New System.Drawing.Point(12, 342)
        Me.progressBar1.Name = "progressBar1"
        Me.progressBar1.Size = New System.Drawing.Size(850, 12)
        Me.progressBar1.TabIndex = 39
        '
        'bImportDirectory
        '
        Me.bImportDirectory.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bImportDirectory.Image = CType(ImageResources.Bitmap24, System.Drawing.Image)
        Me.bImportDirectory.Location = New System.Drawing.Point(640, 389)
        Me.bImportDirectory.Name = "bImportDirectory"
        Me.bImportDirectory.Size = New System.Drawing.Size(156, 25)
        Me.bImportDirectory.TabIndex = 200
        Me.bImportDirectory.Text = "Set Selected Values To Directory"
        Me.bImportDirectory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bImportDirectory.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.bImportDirectory, "Select a folder on your computer that contain the audio files to import.")
        Me.bImportDirectory.UseVisualStyleBackColor = True
        '
        'bBrowse
        '
        Me.bBrowse.Image = CType(ImageResources.Bitmap18, System.Drawing.Image)
        Me.bBrowse.Location = New System.Drawing.Point(807, 46)
        Me.bBrowse.Name = "bBrowse"
        Me.bBrowse.Size = New System.Drawing.Size(49, 23)
        Me.bBrowse.TabIndex = 10
        Me.bBrowse.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bBrowse.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bBrowse.UseVisualStyleBackColor = True
        '
        'bCancel
        '
        Me.bCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bCancel.Location = New System.Drawing.Point(802, 389)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(72, 25)
        Me.bCancel.TabIndex = 210
        Me.bCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.bCancel, "The import will abort and the processing log will be shown.")
        Me.bCancel.UseVisualStyleBackColor = True
        '
        'butLogs
        '
        Me.butLogs.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butLogs.Image = CType(ImageResources.Bitmap15, System.Drawing.Image)
        Me.butLogs.Location = New System.Drawing.Point(12, 389)
        Me.butLogs.Name = "butLogs"
        Me.butLogs.Size = New System.Drawing.Size(41, 25)
        Me.butLogs.TabIndex = 574
        Me.butLogs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.butLogs, "Open a new windows with the processing logs of current import process.")
        Me.butLogs.UseVisualStyleBackColor = True
        '
        'folderBrowserDialog1
        '
        Me.folderBrowserDialog1.Description = "Select the folder for the audio files to import..."
        Me.folderBrowserDialog1.ShowNewFolderButton = False
        '
        'ckId3Data
        '
        Me.ckId3Data.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckId3Data.Location = New System.Drawing.Point(589, 226)
        Me.ckId3Data.Name = "ckId3Data"
        Me.ckId3Data.Size = New System.Drawing.Size(255, 17)
        Me.ckId3Data.TabIndex = 140
        Me.ckId3Data.Text = "Import data from ID3"
        Me.ckId3Data.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.ckId3Data, "Import metadata from the ID3 of the file.")
        Me.ckId3Data.UseMnemonic = False
        Me.ckId3Data.UseVisualStyleBackColor = True
        '
        'ckAutoFades
        '
        Me.ckAutoFades.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckAutoFades.Checked = True
        Me.ckAutoFades.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckAutoFades.Location = New System.Drawing.Point(589, 177)
        Me.ckAutoFades.Name = "ckAutoFades"
        Me.ckAutoFades.Size = New System.Drawing.Size(255, 17)
        Me.ckAutoFades.TabIndex = 130
        Me.ckAutoFades.Text = "Autodetect Intro/Outro"
        Me.ckAutoFades.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckAutoFades.UseMnemonic = False
        Me.ckAutoFades.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(445, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(123, 23)
        Me.Label1.TabIndex = 213
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbCatMoveTo
        '
        Me.cbCatMoveTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCatMoveTo.Enabled = False
        Me.cbCatMoveTo.FormattingEnabled = True
        Me.cbCatMoveTo.Location = New System.Drawing.Point(574, 69)
        Me.cbCatMoveTo.Name = "cbCatMoveTo"
        Me.cbCatMoveTo.Size = New System.Drawing.Size(270, 21)
        Me.cbCatMoveTo.TabIndex = 212
        '
        'cbSubcatMoveTo
        '
        Me.cbSubcatMoveTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSubcatMoveTo.Enabled = False
        Me.cbSubcatMoveTo.FormattingEnabled = True
        Me.cbSubcatMoveTo.Location = New System.Drawing.Point(574, 96)
        Me.cbSubcatMoveTo.Name = "cbSubcatMoveTo"
        Me.cbSubcatMoveTo.Size = New System.Drawing.Size(270, 21)
        Me.cbSubcatMoveTo.TabIndex = 214
        '
        'dpStart
        '
        Me.dpStart.Checked = False
        Me.dpStart.CustomFormat = "yyy-MM-dd"
        Me.dpStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dpStart.Location = New System.Drawing.Point(135, 150)
        Me.dpStart.Name = "dpStart"
        Me.dpStart.ShowCheckBox = True
        Me.dpStart.Size = New System.Drawing.Size(154, 20)
        Me.dpStart.TabIndex = 216
        '
        'dpEnd
        '
        Me.dpEnd.Checked = False
        Me.dpEnd.CustomFormat = "yyy-MM-dd"
        Me.dpEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dpEnd.Location = New System.Drawing.Point(135, 176)
        Me.dpEnd.Name = "dpEnd"
        Me.dpEnd.ShowCheckBox = True
        Me.dpEnd.Size = New System.Drawing.Size(154, 20)
        Me.dpEnd.TabIndex = 217
        '
        'lbStartDate
        '
        Me.lbStartDate.Location = New System.Drawing.Point(6, 149)
        Me.lbStartDate.Name = "lbStartDate"
        Me.lbStartDate.Size = New System.Drawing.Size(123, 23)
        Me.lbStartDate.TabIndex = 218
        Me.lbStartDate.Text = "Start Date"
        Me.lbStartDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(445, 94)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(123, 23)
        Me.Label2.TabIndex = 215
        Me.Label2.Text = "Start Priority"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CKBSAnalyze
        '
        Me.CKBSAnalyze.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CKBSAnalyze.Enabled = False
        Me.CKBSAnalyze.Location = New System.Drawing.Point(589, 154)
        Me.CKBSAnalyze.Name = "CKBSAnalyze"
        Me.CKBSAnalyze.Size = New System.Drawing.Size(255, 17)
        Me.CKBSAnalyze.TabIndex = 220
        Me.CKBSAnalyze.Text = "Analyze Loudness"
        Me.CKBSAnalyze.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CKBSAnalyze.UseMnemonic = False
        Me.CKBSAnalyze.UseVisualStyleBackColor = True
        '
        'lbEndDate
        '
        Me.lbEndDate.Location = New System.Drawing.Point(6, 175)
        Me.lbEndDate.Name = "lbEndDate"
        Me.lbEndDate.Size = New System.Drawing.Size(123, 23)
        Me.lbEndDate.TabIndex = 219
        Me.lbEndDate.Text = "End Date"
        Me.lbEndDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ImportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(887, 426)
        Me.Controls.Add(Me.butLogs)
        Me.Controls.Add(Me.bCancel)
        Me.Controls.Add(Me.lbStatus)
        Me.Controls.Add(Me.lbTitle)
        Me.Controls.Add(Me.progressBar1)
        Me.Controls.Add(Me.txDir)
        Me.Controls.Add(Me.bBrowse)
        Me.Controls.Add(Me.bImportDirectory)
        Me.Controls.Add(Me.gbCatVars)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "ImportForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.gbCatVars.ResumeLayout(False)
        Me.gbCatVars.PerformLayout()
        CType(Me.nPriority, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents backgroundWorker1 As System.ComponentModel.BackgroundWorker
    Private WithEvents ckAutoGenre As System.Windows.Forms.CheckBox
    Private lbLimitAction As System.Windows.Forms.Label
    Private lbGenre As System.Windows.Forms.Label
    Private lbStartSubcategory As System.Windows.Forms.Label
    Private lbCount As System.Windows.Forms.Label
    Private lbStartPriority As System.Windows.Forms.Label
    Private lbTrackType As System.Windows.Forms.Label
    Private lbCurArtist As System.Windows.Forms.Label
    Private lbMarkAs As System.Windows.Forms.Label
    Private lbNextTitle As System.Windows.Forms.Label
    Private gbCatVars As System.Windows.Forms.GroupBox
    Private lbTitle As System.Windows.Forms.Label
    Private WithEvents ckSubdirs As System.Windows.Forms.CheckBox
    Private WithEvents cbsType As System.Windows.Forms.ComboBox
    Private WithEvents bEditCateg As System.Windows.Forms.Button
    Private WithEvents ckClearCategory As System.Windows.Forms.CheckBox
    Private WithEvents bCancel As System.Windows.Forms.Button
    Private WithEvents cbGenre As System.Windows.Forms.ComboBox
    Private WithEvents progressBar1 As System.Windows.Forms.ProgressBar
    Private WithEvents txDir As System.Windows.Forms.TextBox
    Private WithEvents bBrowse As System.Windows.Forms.Button
    Private WithEvents bImportDirectory As System.Windows.Forms.Button
    Private WithEvents folderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Private WithEvents nPriority As System.Windows.Forms.NumericUpDown
    Private WithEvents ckEnabled As System.Windows.Forms.CheckBox
    Private WithEvents cbCategory As System.Windows.Forms.ComboBox
    Private WithEvents cbSubcategory As System.Windows.Forms.ComboBox
    Private WithEvents tPlayLimit As System.Windows.Forms.TextBox
    Private WithEvents cmbPlayAction As System.Windows.Forms.ComboBox
    Private WithEvents lbStatus As System.Windows.Forms.Label
    Private WithEvents ckAutoFades As System.Windows.Forms.CheckBox
    Private WithEvents ckId3Data As System.Windows.Forms.CheckBox
    Private WithEvents butLogs As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents cbSubcatMoveTo As System.Windows.Forms.ComboBox
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents cbCatMoveTo As System.Windows.Forms.ComboBox
    Private WithEvents lbEndDate As System.Windows.Forms.Label
    Private WithEvents dpStart As System.Windows.Forms.DateTimePicker
    Private WithEvents dpEnd As System.Windows.Forms.DateTimePicker
    Private WithEvents lbStartDate As System.Windows.Forms.Label
    Private WithEvents CKBSAnalyze As System.Windows.Forms.CheckBox
End Class
