<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TrackImportForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TrackImportForm))
        Me.backgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.ckAutoGenre = New System.Windows.Forms.CheckBox()
        Me.lbLabel1 = New System.Windows.Forms.Label()
        Me.lbPlayLimit = New System.Windows.Forms.Label()
        Me.lbBold1 = New System.Windows.Forms.Label()
        Me.lbBold2 = New System.Windows.Forms.Label()
        Me.lbSubcategory = New System.Windows.Forms.Label()
        Me.lbCategory = New System.Windows.Forms.Label()
        Me.lbGenre = New System.Windows.Forms.Label()
        Me.lbLabel2 = New System.Windows.Forms.Label()
        Me.lbTitle = New System.Windows.Forms.Label()
        Me.grpDefaultOptions = New System.Windows.Forms.GroupBox()
        Me.lbTrackOptions = New System.Windows.Forms.Label()
        Me.ckSubdirs = New System.Windows.Forms.CheckBox()
        Me.cbsType = New System.Windows.Forms.ComboBox()
        Me.bEditCateg = New System.Windows.Forms.Button()
        Me.ckClearCategory = New System.Windows.Forms.CheckBox()
        Me.bCancel = New System.Windows.Forms.Button()
        Me.cbGenre = New System.Windows.Forms.ComboBox()
        Me.progressBar1 = New System.Windows.Forms.ProgressBar()
        Me.txDir = New System.Windows.Forms.TextBox()
        Me.bBrowse = New System.Windows.Forms.Button()
        Me.bImportDirectory = New System.Windows.Forms.Button()
        Me.folderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.nPriority = New System.Windows.Forms.NumericUpDown()
        Me.ckEnabled = New System.Windows.Forms.CheckBox()
        Me.cbCategory = New System.Windows.Forms.ComboBox()
        Me.cbSubcategory = New System.Windows.Forms.ComboBox()
        Me.tPlayLimit = New System.Windows.Forms.TextBox()
        Me.cmbPlayAction = New System.Windows.Forms.ComboBox()
        Me.lbStatus = New System.Windows.Forms.Label()
        Me.ckAutoFades = New System.Windows.Forms.CheckBox()
        Me.ckId3Data = New System.Windows.Forms.CheckBox()
        Me.butLogs = New System.Windows.Forms.Button()
        Me.HelpTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbSubcatMoveTo = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbCatMoveTo = New System.Windows.Forms.ComboBox()
        Me.lbEndDate = New System.Windows.Forms.Label()
        Me.dpStart = New System.Windows.Forms.DateTimePicker()
        Me.dpEnd = New System.Windows.Forms.DateTimePicker()
        Me.lbStartDate = New System.Windows.Forms.Label()
        Me.CKBSAnalyze = New System.Windows.Forms.CheckBox()
        Me.grpDefaultOptions.SuspendLayout()
        CType(Me.nPriority, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'backgroundWorker1
        '
        Me.backgroundWorker1.WorkerReportsProgress = True
        Me.backgroundWorker1.WorkerSupportsCancellation = True
        '
        'ckAutoGenre
        '
        Me.ckAutoGenre.AutoSize = True
        Me.ckAutoGenre.Location = New System.Drawing.Point(389, 98)
        Me.ckAutoGenre.Name = "ckAutoGenre"
        Me.ckAutoGenre.Size = New System.Drawing.Size(48, 17)
        Me.ckAutoGenre.TabIndex = 70
        Me.ckAutoGenre.Text = "Auto-Genre"
        Me.ckAutoGenre.UseMnemonic = False
        Me.ckAutoGenre.UseVisualStyleBackColor = True
        '
        'lbLabel1
        '
        Me.lbLabel1.AutoEllipsis = True
        Me.lbLabel1.Location = New System.Drawing.Point(634, 40)
        Me.lbLabel1.Margin = New System.Windows.Forms.Padding(0)
        Me.lbLabel1.Name = "lbLabel1"
        Me.lbLabel1.Size = New System.Drawing.Size(96, 23)
        Me.lbLabel1.TabIndex = 31
        Me.lbLabel1.Text = "Description"
        Me.lbLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbLabel1.UseMnemonic = False
        '
        'lbPlayLimit
        '
        Me.lbPlayLimit.AutoEllipsis = True
        Me.lbPlayLimit.Location = New System.Drawing.Point(445, 40)
        Me.lbPlayLimit.Name = "lbPlayLimit"
        Me.lbPlayLimit.Size = New System.Drawing.Size(123, 23)
        Me.lbPlayLimit.TabIndex = 29
        Me.lbPlayLimit.Text = "Play limit"
        Me.lbPlayLimit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbPlayLimit.UseMnemonic = False
        '
        'lbBold1
        '
        Me.lbBold1.AutoEllipsis = True
        Me.lbBold1.Location = New System.Drawing.Point(6, 199)
        Me.lbBold1.Name = "lbBold1"
        Me.lbBold1.Size = New System.Drawing.Size(123, 23)
        Me.lbBold1.TabIndex = 36
        Me.lbBold1.Text = "Playlist"
        Me.lbBold1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbBold1.UseMnemonic = False
        '
        'lbBold2
        '
        Me.lbBold2.AutoEllipsis = True
        Me.lbBold2.AutoSize = True
        Me.lbBold2.Location = New System.Drawing.Point(155, 227)
        Me.lbBold2.Name = "lbBold2"
        Me.lbBold2.Size = New System.Drawing.Size(407, 13)
        Me.lbBold2.TabIndex = 41
        Me.lbBold2.Text = "-"
        Me.lbBold2.UseMnemonic = False
        '
        'lbSubcategory
        '
        Me.lbSubcategory.AutoEllipsis = True
        Me.lbSubcategory.Location = New System.Drawing.Point(6, 67)
        Me.lbSubcategory.Name = "lbSubcategory"
        Me.lbSubcategory.Size = New System.Drawing.Size(123, 23)
        Me.lbSubcategory.TabIndex = 27
        Me.lbSubcategory.Text = "Subcategory"
        Me.lbSubcategory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbSubcategory.UseMnemonic = False
        '
        'lbCategory
        '
        Me.lbCategory.AutoEllipsis = True
        Me.lbCategory.Location = New System.Drawing.Point(6, 40)
        Me.lbCategory.Name = "lbCategory"
        Me.lbCategory.Size = New System.Drawing.Size(123, 23)
        Me.lbCategory.TabIndex = 25
        Me.lbCategory.Text = "Category"
        Me.lbCategory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbCategory.UseMnemonic = False
        '
        'lbGenre
        '
        Me.lbGenre.AutoEllipsis = True
        Me.lbGenre.Location = New System.Drawing.Point(6, 94)
        Me.lbGenre.Name = "lbGenre"
        Me.lbGenre.Size = New System.Drawing.Size(123, 23)
        Me.lbGenre.TabIndex = 37
        Me.lbGenre.Text = "Genre"
        Me.lbGenre.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbGenre.UseMnemonic = False
        '
        'lbLabel2
        '
        Me.lbLabel2.AutoEllipsis = True
        Me.lbLabel2.Location = New System.Drawing.Point(6, 121)
        Me.lbLabel2.Name = "lbLabel2"
        Me.lbLabel2.Size = New System.Drawing.Size(123, 23)
        Me.lbLabel2.TabIndex = 43
        Me.lbLabel2.Text = "Timecodes"
        Me.lbLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbLabel2.UseMnemonic = False
        '
        'lbTitle
        '
        Me.lbTitle.AutoEllipsis = True
        Me.lbTitle.Location = New System.Drawing.Point(155, 18)
        Me.lbTitle.Name = "lbTitle"
        Me.lbTitle.Size = New System.Drawing.Size(267, 18)
        Me.lbTitle.TabIndex = 20
        Me.lbTitle.Text = "Click Start to begin importing audio files.."
        Me.lbTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbTitle.UseMnemonic = False
        '
        'grpDefaultOptions
        '
        Me.grpDefaultOptions.Controls.Add(Me.lbLabel1)
        Me.grpDefaultOptions.Controls.Add(Me.ckAutoGenre)
        Me.grpDefaultOptions.Controls.Add(Me.lbTitle)
        Me.grpDefaultOptions.Controls.Add(Me.ckSubdirs)
        Me.grpDefaultOptions.Controls.Add(Me.cbsType)
        Me.grpDefaultOptions.Controls.Add(Me.lbLabel2)
        Me.grpDefaultOptions.Controls.Add(Me.tPlayLimit)
        Me.grpDefaultOptions.Controls.Add(Me.cbGenre)
        Me.grpDefaultOptions.Controls.Add(Me.lbStartDate)
        Me.grpDefaultOptions.Controls.Add(Me.Label2)
        Me.grpDefaultOptions.Controls.Add(Me.lbPlayLimit)
        Me.grpDefaultOptions.Controls.Add(Me.cbSubcatMoveTo)
        Me.grpDefaultOptions.Controls.Add(Me.Label1)
        Me.grpDefaultOptions.Controls.Add(Me.cbSubcategory)
        Me.grpDefaultOptions.Controls.Add(Me.bEditCateg)
        Me.grpDefaultOptions.Controls.Add(Me.nPriority)
        Me.grpDefaultOptions.Controls.Add(Me.dpEnd)
        Me.grpDefaultOptions.Controls.Add(Me.ckEnabled)
        Me.grpDefaultOptions.Controls.Add(Me.lbSubcategory)
        Me.grpDefaultOptions.Controls.Add(Me.cmbPlayAction)
        Me.grpDefaultOptions.Controls.Add(Me.CKBSAnalyze)
        Me.grpDefaultOptions.Controls.Add(Me.lbEndDate)
        Me.grpDefaultOptions.Controls.Add(Me.dpStart)
        Me.grpDefaultOptions.Controls.Add(Me.cbCatMoveTo)
        Me.grpDefaultOptions.Controls.Add(Me.ckId3Data)
        Me.grpDefaultOptions.Controls.Add(Me.cbCategory)
        Me.grpDefaultOptions.Controls.Add(Me.lbCategory)
        Me.grpDefaultOptions.Controls.Add(Me.ckClearCategory)
        Me.grpDefaultOptions.Controls.Add(Me.ckAutoFades)
        Me.grpDefaultOptions.Controls.Add(Me.lbGenre)
        Me.grpDefaultOptions.Controls.Add(Me.lbBold1)
        Me.grpDefaultOptions.Controls.Add(Me.lbBold2)
        Me.grpDefaultOptions.Location = New System.Drawing.Point(12, 75)
        Me.grpDefaultOptions.Name = "grpDefaultOptions"
        Me.grpDefaultOptions.Size = New System.Drawing.Size(850, 261)
        Me.grpDefaultOptions.TabIndex = 0
        Me.grpDefaultOptions.TabStop = False
        Me.grpDefaultOptions.Text = ""
        '
        'lbTrackOptions
        '
        Me.lbTrackOptions.BackColor = System.Drawing.Color.Black
        Me.lbTrackOptions.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbTrackOptions.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbTrackOptions.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.lbTrackOptions.Location = New System.Drawing.Point(0, 0)
        Me.lbTrackOptions.Name = "lbTrackOptions"
        Me.lbTrackOptions.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lbTrackOptions.Size = New System.Drawing.Size(887, 40)
        Me.lbTrackOptions.TabIndex = 572
        Me.lbTrackOptions.Text = "Click Start to begin importing tracks.."
        Me.lbTrackOptions.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbTrackOptions.UseMnemonic = False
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
        Me.ckSubdirs.Text = ""
        Me.ckSubdirs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckSubdirs.UseMnemonic = False
        Me.ckSubdirs.UseVisualStyleBackColor = True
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
        'bEditCateg
        '
        Me.bEditCateg.Image = CType(My.Resources.EditDocument, System.Drawing.Image)
        Me.bEditCateg.Location = New System.Drawing.Point(389, 41)
        Me.bEditCateg.Name = "bEditCateg"
        Me.bEditCateg.Size = New System.Drawing.Size(50, 23)
        Me.bEditCateg.TabIndex = 40
        Me.bEditCateg.UseVisualStyleBackColor = True
        '
        'ckClearCategory
        '
        Me.ckClearCategory.AutoEllipsis = True
        Me.ckClearCategory.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckClearCategory.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ckClearCategory.ForeColor = System.Drawing.Color.Maroon
        Me.ckClearCategory.Location = New System.Drawing.Point(6, 225)
        Me.ckClearCategory.Name = "ckClearCategory"
        Me.ckClearCategory.Size = New System.Drawing.Size(143, 18)
        Me.ckClearCategory.TabIndex = 150
        Me.ckClearCategory.Text = "Clear category"
        Me.ckClearCategory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckClearCategory.UseMnemonic = False
        Me.ckClearCategory.UseVisualStyleBackColor = True
        '
        'bCancel
        '
        Me.bCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bCancel.Location = New System.Drawing.Point(802, 389)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(72, 25)
        Me.bCancel.TabIndex = 210
        Me.bCancel.Text = "CANCEL"
        Me.HelpTips.SetToolTip(Me.bCancel, "")
        Me.bCancel.UseVisualStyleBackColor = True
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
        'progressBar1
        '
        Me.progressBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.progressBar1.Location = New System.Drawing.Point(12, 342)
        Me.progressBar1.Name = "progressBar1"
        Me.progressBar1.Size = New System.Drawing.Size(850, 12)
        Me.progressBar1.TabIndex = 39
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
        'bBrowse
        '
        Me.bBrowse.Image = CType(My.Resources.FolderOpen, System.Drawing.Image)
        Me.bBrowse.Location = New System.Drawing.Point(807, 46)
        Me.bBrowse.Name = "bBrowse"
        Me.bBrowse.Size = New System.Drawing.Size(49, 23)
        Me.bBrowse.TabIndex = 10
        Me.bBrowse.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bBrowse.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bBrowse.UseVisualStyleBackColor = True
        '
        'bImportDirectory
        '
        Me.bImportDirectory.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bImportDirectory.Image = CType(My.Resources.ImportAudio, System.Drawing.Image)
        Me.bImportDirectory.Location = New System.Drawing.Point(640, 389)
        Me.bImportDirectory.Name = "bImportDirectory"
        Me.bImportDirectory.Size = New System.Drawing.Size(156, 25)
        Me.bImportDirectory.TabIndex = 200
        Me.bImportDirectory.Text = "Start"
        Me.bImportDirectory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bImportDirectory.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.HelpTips.SetToolTip(Me.bImportDirectory, "Start importing audio" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Select the directory to " &
        "import to the database.")
        Me.bImportDirectory.UseVisualStyleBackColor = True
        '
        'folderBrowserDialog1
        '
        Me.folderBrowserDialog1.Description = ""
        Me.folderBrowserDialog1.ShowNewFolderButton = False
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
        'ckEnabled
        '
        Me.ckEnabled.AutoEllipsis = True
        Me.ckEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckEnabled.Checked = True
        Me.ckEnabled.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckEnabled.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ckEnabled.Location = New System.Drawing.Point(589, 202)
        Me.ckEnabled.Name = "ckEnabled"
        Me.ckEnabled.Size = New System.Drawing.Size(255, 18)
        Me.ckEnabled.TabIndex = 120
        Me.ckEnabled.Text = "Enabled"
        Me.ckEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckEnabled.UseMnemonic = False
        Me.ckEnabled.UseVisualStyleBackColor = True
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
        'cbSubcategory
        '
        Me.cbSubcategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSubcategory.FormattingEnabled = True
        Me.cbSubcategory.Location = New System.Drawing.Point(135, 69)
        Me.cbSubcategory.Name = "cbSubcategory"
        Me.cbSubcategory.Size = New System.Drawing.Size(250, 21)
        Me.cbSubcategory.TabIndex = 50
        '
        'tPlayLimit
        '
        Me.tPlayLimit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tPlayLimit.Location = New System.Drawing.Point(574, 42)
        Me.tPlayLimit.Name = "tPlayLimit"
        Me.tPlayLimit.Size = New System.Drawing.Size(57, 20)
        Me.tPlayLimit.TabIndex = 90
        Me.tPlayLimit.Text = "null"
        '
        'cmbPlayAction
        '
        Me.cmbPlayAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlayAction.FormattingEnabled = True
        Me.cmbPlayAction.Items.AddRange(New Object() {"Re-Cycle", "Mark played", "Keep playing", "Dead air"})
        Me.cmbPlayAction.Location = New System.Drawing.Point(733, 42)
        Me.cmbPlayAction.Name = "cmbPlayAction"
        Me.cmbPlayAction.Size = New System.Drawing.Size(111, 21)
        Me.cmbPlayAction.TabIndex = 100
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
        'ckAutoFades
        '
        Me.ckAutoFades.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckAutoFades.Checked = True
        Me.ckAutoFades.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckAutoFades.Location = New System.Drawing.Point(589, 177)
        Me.ckAutoFades.Name = "ckAutoFades"
        Me.ckAutoFades.Size = New System.Drawing.Size(255, 17)
        Me.ckAutoFades.TabIndex = 130
        Me.ckAutoFades.Text = "Auto-fade from manager"
        Me.ckAutoFades.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.HelpTips.SetToolTip(Me.ckAutoFades, "")
        Me.ckAutoFades.UseMnemonic = False
        Me.ckAutoFades.UseVisualStyleBackColor = True
        '
        'ckId3Data
        '
        Me.ckId3Data.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckId3Data.Location = New System.Drawing.Point(589, 226)
        Me.ckId3Data.Name = "ckId3Data"
        Me.ckId3Data.Size = New System.Drawing.Size(255, 17)
        Me.ckId3Data.TabIndex = 140
        Me.ckId3Data.Text = "Extract ID3 tags data"
        Me.ckId3Data.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.HelpTips.SetToolTip(Me.ckId3Data, "")
        Me.ckId3Data.UseMnemonic = False
        Me.ckId3Data.UseVisualStyleBackColor = True
        '
        'butLogs
        '
        Me.butLogs.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butLogs.Image = CType(My.Resources.EditDocument, System.Drawing.Image)
        Me.butLogs.Location = New System.Drawing.Point(12, 389)
        Me.butLogs.Name = "butLogs"
        Me.butLogs.Size = New System.Drawing.Size(41, 25)
        Me.butLogs.TabIndex = 574
        Me.butLogs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.HelpTips.SetToolTip(Me.butLogs, "See log files")
        Me.butLogs.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(445, 94)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(123, 23)
        Me.Label2.TabIndex = 215
        Me.Label2.Text = "Move to subcategory"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.HelpTips.SetToolTip(Me.cbSubcatMoveTo, "Once played, move file to selected subcategory")
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(445, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(123, 23)
        Me.Label1.TabIndex = 213
        Me.Label1.Text = "Move to category"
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
        Me.HelpTips.SetToolTip(Me.cbCatMoveTo, "Once played, move file to selected category")
        '
        'lbEndDate
        '
        Me.lbEndDate.Location = New System.Drawing.Point(6, 175)
        Me.lbEndDate.Name = "lbEndDate"
        Me.lbEndDate.Size = New System.Drawing.Size(123, 23)
        Me.lbEndDate.TabIndex = 219
        Me.lbEndDate.Text = "Until:"
        Me.lbEndDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dpStart
        '
        Me.dpStart.Checked = False
        Me.dpStart.CustomFormat = "ddd, MMM d, yyyy hh:mm tt"
        Me.dpStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dpStart.Location = New System.Drawing.Point(135, 150)
        Me.dpStart.Name = "dpStart"
        Me.dpStart.ShowCheckBox = True
        Me.dpStart.Size = New System.Drawing.Size(154, 20)
        Me.dpStart.TabIndex = 216
        Me.HelpTips.SetToolTip(Me.dpStart, "")
        '
        'dpEnd
        '
        Me.dpEnd.Checked = False
        Me.dpEnd.CustomFormat = "ddd, MMM d, yyyy hh:mm tt"
        Me.dpEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dpEnd.Location = New System.Drawing.Point(135, 176)
        Me.dpEnd.Name = "dpEnd"
        Me.dpEnd.ShowCheckBox = True
        Me.dpEnd.Size = New System.Drawing.Size(154, 20)
        Me.dpEnd.TabIndex = 217
        Me.HelpTips.SetToolTip(Me.dpEnd, "")
        '
        'lbStartDate
        '
        Me.lbStartDate.Location = New System.Drawing.Point(6, 149)
        Me.lbStartDate.Name = "lbStartDate"
        Me.lbStartDate.Size = New System.Drawing.Size(123, 23)
        Me.lbStartDate.TabIndex = 218
        Me.lbStartDate.Text = "Start date:"
        Me.lbStartDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CKBSAnalyze
        '
        Me.CKBSAnalyze.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CKBSAnalyze.Location = New System.Drawing.Point(589, 154)
        Me.CKBSAnalyze.Name = "CKBSAnalyze"
        Me.CKBSAnalyze.Size = New System.Drawing.Size(255, 17)
        Me.CKBSAnalyze.TabIndex = 220
        Me.CKBSAnalyze.Text = "Clean database before analysis"
        Me.CKBSAnalyze.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.HelpTips.SetToolTip(Me.CKBSAnalyze, "")
        Me.CKBSAnalyze.UseMnemonic = False
        Me.CKBSAnalyze.UseVisualStyleBackColor = True
        '
        'TrackImportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(887, 426)
        Me.Controls.Add(Me.lbStatus)
        Me.Controls.Add(Me.bBrowse)
        Me.Controls.Add(Me.lbTrackOptions)
        Me.Controls.Add(Me.bCancel)
        Me.Controls.Add(Me.butLogs)
        Me.Controls.Add(Me.progressBar1)
        Me.Controls.Add(Me.txDir)
        Me.Controls.Add(Me.bImportDirectory)
        Me.Controls.Add(Me.grpDefaultOptions)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "TrackImportForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.grpDefaultOptions.ResumeLayout(False)
        Me.grpDefaultOptions.PerformLayout()
        CType(Me.nPriority, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents backgroundWorker1 As System.ComponentModel.BackgroundWorker
    Private WithEvents ckAutoGenre As CheckBox
    Private lbLabel1 As Label
    Private lbPlayLimit As Label
    Private lbBold1 As Label
    Private lbBold2 As Label
    Private lbSubcategory As Label
    Private lbCategory As Label
    Private lbGenre As Label
    Private lbLabel2 As Label
    Private lbTitle As Label
    Private grpDefaultOptions As GroupBox
    Private lbTrackOptions As Label
    Private WithEvents ckSubdirs As CheckBox
    Private WithEvents cbsType As ComboBox
    Private WithEvents bEditCateg As Button
    Private WithEvents ckClearCategory As CheckBox
    Private WithEvents bCancel As Button
    Private WithEvents cbGenre As ComboBox
    Private WithEvents progressBar1 As ProgressBar
    Private WithEvents txDir As TextBox
    Private WithEvents bBrowse As Button
    Private WithEvents bImportDirectory As Button
    Private WithEvents folderBrowserDialog1 As FolderBrowserDialog
    Private WithEvents nPriority As NumericUpDown
    Private WithEvents ckEnabled As CheckBox
    Private WithEvents cbCategory As ComboBox
    Private WithEvents cbSubcategory As ComboBox
    Private WithEvents tPlayLimit As TextBox
    Private WithEvents cmbPlayAction As ComboBox
    Private WithEvents lbStatus As Label
    Private WithEvents ckAutoFades As CheckBox
    Private WithEvents ckId3Data As CheckBox
    Private WithEvents butLogs As Button
    Friend WithEvents HelpTips As ToolTip
    Private WithEvents Label2 As Label
    Private WithEvents cbSubcatMoveTo As ComboBox
    Private WithEvents Label1 As Label
    Private WithEvents cbCatMoveTo As ComboBox
    Private WithEvents lbEndDate As Label
    Private WithEvents dpStart As DateTimePicker
    Private WithEvents dpEnd As DateTimePicker
    Private WithEvents lbStartDate As Label
    Private WithEvents CKBSAnalyze As CheckBox
End Class
