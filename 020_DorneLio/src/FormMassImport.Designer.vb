<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMassImport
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMassImport))
        Me.grContainer = New System.Windows.Forms.GroupBox()
        Me.ckId3Data = New System.Windows.Forms.CheckBox()
        Me.ckAutoFades = New System.Windows.Forms.CheckBox()
        Me.ckAutoGenre = New System.Windows.Forms.CheckBox()
        Me.lbSubdirs = New System.Windows.Forms.Label()
        Me.ckSubdirs = New System.Windows.Forms.CheckBox()
        Me.cbsType = New System.Windows.Forms.ComboBox()
        Me.lbTrackType = New System.Windows.Forms.Label()
        Me.bEditCateg = New System.Windows.Forms.Button()
        Me.lbClearInfo = New System.Windows.Forms.Label()
        Me.ckClearCategory = New System.Windows.Forms.CheckBox()
        Me.cbGenre = New System.Windows.Forms.ComboBox()
        Me.lbGenre = New System.Windows.Forms.Label()
        Me.lbPriority = New System.Windows.Forms.Label()
        Me.ckEnabled = New System.Windows.Forms.CheckBox()
        Me.nPriority = New System.Windows.Forms.NumericUpDown()
        Me.cmbPlayAction = New System.Windows.Forms.ComboBox()
        Me.lbTimesAndThen = New System.Windows.Forms.Label()
        Me.tPlayLimit = New System.Windows.Forms.TextBox()
        Me.lbPlayFiles = New System.Windows.Forms.Label()
        Me.cbSubcategory = New System.Windows.Forms.ComboBox()
        Me.lbSubcategory = New System.Windows.Forms.Label()
        Me.cbCategory = New System.Windows.Forms.ComboBox()
        Me.lbCategory = New System.Windows.Forms.Label()
        Me.folderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.bImportDirectory = New System.Windows.Forms.Button()
        Me.bBrowse = New System.Windows.Forms.Button()
        Me.txDir = New System.Windows.Forms.TextBox()
        Me.progressBar1 = New System.Windows.Forms.ProgressBar()
        Me.bCancel = New System.Windows.Forms.Button()
        Me.backgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.topLabel = New System.Windows.Forms.Label()
        Me.lbStatus = New System.Windows.Forms.Label()
        Me.butLogs = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ckAllowDuplicates = New System.Windows.Forms.CheckBox()
        Me.grContainer.SuspendLayout()
        CType(Me.nPriority, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grContainer
        '
        Me.grContainer.Controls.Add(Me.ckAllowDuplicates)
        Me.grContainer.Controls.Add(Me.ckId3Data)
        Me.grContainer.Controls.Add(Me.ckAutoFades)
        Me.grContainer.Controls.Add(Me.ckAutoGenre)
        Me.grContainer.Controls.Add(Me.lbSubdirs)
        Me.grContainer.Controls.Add(Me.ckSubdirs)
        Me.grContainer.Controls.Add(Me.cbsType)
        Me.grContainer.Controls.Add(Me.lbTrackType)
        Me.grContainer.Controls.Add(Me.bEditCateg)
        Me.grContainer.Controls.Add(Me.lbClearInfo)
        Me.grContainer.Controls.Add(Me.ckClearCategory)
        Me.grContainer.Controls.Add(Me.cbGenre)
        Me.grContainer.Controls.Add(Me.lbGenre)
        Me.grContainer.Controls.Add(Me.lbPriority)
        Me.grContainer.Controls.Add(Me.ckEnabled)
        Me.grContainer.Controls.Add(Me.nPriority)
        Me.grContainer.Controls.Add(Me.cmbPlayAction)
        Me.grContainer.Controls.Add(Me.lbTimesAndThen)
        Me.grContainer.Controls.Add(Me.tPlayLimit)
        Me.grContainer.Controls.Add(Me.lbPlayFiles)
        Me.grContainer.Controls.Add(Me.cbSubcategory)
        Me.grContainer.Controls.Add(Me.lbSubcategory)
        Me.grContainer.Controls.Add(Me.cbCategory)
        Me.grContainer.Controls.Add(Me.lbCategory)
        Me.grContainer.Location = New System.Drawing.Point(12, 75)
        Me.grContainer.Name = "grContainer"
        Me.grContainer.Size = New System.Drawing.Size(534, 327)
        Me.grContainer.TabIndex = 0
        Me.grContainer.TabStop = False
        Me.grContainer.Text = "Import Settings"
        '
        'ckId3Data
        '
        Me.ckId3Data.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckId3Data.Location = New System.Drawing.Point(9, 225)
        Me.ckId3Data.Name = "ckId3Data"
        Me.ckId3Data.Size = New System.Drawing.Size(140, 17)
        Me.ckId3Data.TabIndex = 140
        Me.ckId3Data.Text = "Use ID3 CUE data"
        Me.ckId3Data.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.ckId3Data, "Use ID3 stored CUE data if present")
        Me.ckId3Data.UseMnemonic = False
        Me.ckId3Data.UseVisualStyleBackColor = True
        '
        'ckAutoFades
        '
        Me.ckAutoFades.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckAutoFades.Checked = True
        Me.ckAutoFades.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckAutoFades.Location = New System.Drawing.Point(9, 202)
        Me.ckAutoFades.Name = "ckAutoFades"
        Me.ckAutoFades.Size = New System.Drawing.Size(140, 17)
        Me.ckAutoFades.TabIndex = 130
        Me.ckAutoFades.Text = "Auto Fades"
        Me.ckAutoFades.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.ckAutoFades, "Add fades")
        Me.ckAutoFades.UseMnemonic = False
        Me.ckAutoFades.UseVisualStyleBackColor = True
        '
        'ckAutoGenre
        '
        Me.ckAutoGenre.AutoSize = True
        Me.ckAutoGenre.Location = New System.Drawing.Point(477, 98)
        Me.ckAutoGenre.Name = "ckAutoGenre"
        Me.ckAutoGenre.Size = New System.Drawing.Size(48, 17)
        Me.ckAutoGenre.TabIndex = 70
        Me.ckAutoGenre.Text = "Auto"
        Me.ckAutoGenre.UseMnemonic = False
        Me.ckAutoGenre.UseVisualStyleBackColor = True
        '
        'lbSubdirs
        '
        Me.lbSubdirs.AutoEllipsis = True
        Me.lbSubdirs.Location = New System.Drawing.Point(155, 18)
        Me.lbSubdirs.Name = "lbSubdirs"
        Me.lbSubdirs.Size = New System.Drawing.Size(267, 18)
        Me.lbSubdirs.TabIndex = 20
        Me.lbSubdirs.Text = "(Will search in sub-folders too.)"
        Me.lbSubdirs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbSubdirs.UseMnemonic = False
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
        Me.ckSubdirs.Text = "Complete Scan"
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
        Me.cbsType.Size = New System.Drawing.Size(336, 21)
        Me.cbsType.TabIndex = 80
        '
        'lbTrackType
        '
        Me.lbTrackType.AutoEllipsis = True
        Me.lbTrackType.Location = New System.Drawing.Point(6, 121)
        Me.lbTrackType.Name = "lbTrackType"
        Me.lbTrackType.Size = New System.Drawing.Size(123, 23)
        Me.lbTrackType.TabIndex = 43
        Me.lbTrackType.Text = "Track Type"
        Me.lbTrackType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbTrackType.UseMnemonic = False
        '
        'bEditCateg
        '
        Me.bEditCateg.Image = My.Resources.ImageResources._16x16Edit
        Me.bEditCateg.Location = New System.Drawing.Point(472, 40)
        Me.bEditCateg.Name = "bEditCateg"
        Me.bEditCateg.Size = New System.Drawing.Size(50, 23)
        Me.bEditCateg.TabIndex = 40
        Me.bEditCateg.UseVisualStyleBackColor = True
        '
        'lbClearInfo
        '
        Me.lbClearInfo.AutoEllipsis = True
        Me.lbClearInfo.Location = New System.Drawing.Point(155, 273)
        Me.lbClearInfo.Name = "lbClearInfo"
        Me.lbClearInfo.Size = New System.Drawing.Size(360, 33)
        Me.lbClearInfo.TabIndex = 41
        Me.lbClearInfo.Text = "(If selected, will clear all songs from selected sub-category before importing new" &
    " files!)"
        Me.lbClearInfo.UseMnemonic = False
        '
        'ckClearCategory
        '
        Me.ckClearCategory.AutoEllipsis = True
        Me.ckClearCategory.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckClearCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ckClearCategory.ForeColor = System.Drawing.Color.Maroon
        Me.ckClearCategory.Location = New System.Drawing.Point(6, 271)
        Me.ckClearCategory.Name = "ckClearCategory"
        Me.ckClearCategory.Size = New System.Drawing.Size(143, 18)
        Me.ckClearCategory.TabIndex = 150
        Me.ckClearCategory.Text = "Clear Subcat."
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
        Me.cbGenre.Size = New System.Drawing.Size(336, 21)
        Me.cbGenre.TabIndex = 60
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
        'lbPriority
        '
        Me.lbPriority.AutoEllipsis = True
        Me.lbPriority.Location = New System.Drawing.Point(6, 173)
        Me.lbPriority.Name = "lbPriority"
        Me.lbPriority.Size = New System.Drawing.Size(123, 23)
        Me.lbPriority.TabIndex = 36
        Me.lbPriority.Text = "Priority"
        Me.lbPriority.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbPriority.UseMnemonic = False
        '
        'ckEnabled
        '
        Me.ckEnabled.AutoEllipsis = True
        Me.ckEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckEnabled.Checked = True
        Me.ckEnabled.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckEnabled.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ckEnabled.Location = New System.Drawing.Point(198, 177)
        Me.ckEnabled.Name = "ckEnabled"
        Me.ckEnabled.Size = New System.Drawing.Size(273, 18)
        Me.ckEnabled.TabIndex = 120
        Me.ckEnabled.Text = "Enable Imported Tracks"
        Me.ckEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckEnabled.UseMnemonic = False
        Me.ckEnabled.UseVisualStyleBackColor = True
        '
        'nPriority
        '
        Me.nPriority.DecimalPlaces = 1
        Me.nPriority.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nPriority.Location = New System.Drawing.Point(135, 176)
        Me.nPriority.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nPriority.Name = "nPriority"
        Me.nPriority.Size = New System.Drawing.Size(57, 20)
        Me.nPriority.TabIndex = 110
        Me.nPriority.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'cmbPlayAction
        '
        Me.cmbPlayAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlayAction.FormattingEnabled = True
        Me.cmbPlayAction.Items.AddRange(New Object() {"Nothing", "Disable", "Delete"})
        Me.cmbPlayAction.Location = New System.Drawing.Point(294, 150)
        Me.cmbPlayAction.Name = "cmbPlayAction"
        Me.cmbPlayAction.Size = New System.Drawing.Size(177, 21)
        Me.cmbPlayAction.TabIndex = 100
        '
        'lbTimesAndThen
        '
        Me.lbTimesAndThen.AutoEllipsis = True
        Me.lbTimesAndThen.Location = New System.Drawing.Point(195, 148)
        Me.lbTimesAndThen.Margin = New System.Windows.Forms.Padding(0)
        Me.lbTimesAndThen.Name = "lbTimesAndThen"
        Me.lbTimesAndThen.Size = New System.Drawing.Size(96, 23)
        Me.lbTimesAndThen.TabIndex = 31
        Me.lbTimesAndThen.Text = "times, and then:"
        Me.lbTimesAndThen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbTimesAndThen.UseMnemonic = False
        '
        'tPlayLimit
        '
        Me.tPlayLimit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tPlayLimit.Location = New System.Drawing.Point(135, 150)
        Me.tPlayLimit.Name = "tPlayLimit"
        Me.tPlayLimit.Size = New System.Drawing.Size(57, 20)
        Me.tPlayLimit.TabIndex = 90
        Me.tPlayLimit.Text = "0"
        '
        'lbPlayFiles
        '
        Me.lbPlayFiles.AutoEllipsis = True
        Me.lbPlayFiles.Location = New System.Drawing.Point(6, 148)
        Me.lbPlayFiles.Name = "lbPlayFiles"
        Me.lbPlayFiles.Size = New System.Drawing.Size(123, 23)
        Me.lbPlayFiles.TabIndex = 29
        Me.lbPlayFiles.Text = "Play files"
        Me.lbPlayFiles.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbPlayFiles.UseMnemonic = False
        '
        'cbSubcategory
        '
        Me.cbSubcategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSubcategory.FormattingEnabled = True
        Me.cbSubcategory.Location = New System.Drawing.Point(135, 69)
        Me.cbSubcategory.Name = "cbSubcategory"
        Me.cbSubcategory.Size = New System.Drawing.Size(336, 21)
        Me.cbSubcategory.TabIndex = 50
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
        'cbCategory
        '
        Me.cbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCategory.FormattingEnabled = True
        Me.cbCategory.Location = New System.Drawing.Point(135, 42)
        Me.cbCategory.Name = "cbCategory"
        Me.cbCategory.Size = New System.Drawing.Size(336, 21)
        Me.cbCategory.TabIndex = 30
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
        'folderBrowserDialog1
        '
        Me.folderBrowserDialog1.Description = "Select Folder to Import"
        Me.folderBrowserDialog1.ShowNewFolderButton = False
        '
        'bImportDirectory
        '
        Me.bImportDirectory.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bImportDirectory.Image = My.Resources.ImageResources._16x16Import
        Me.bImportDirectory.Location = New System.Drawing.Point(313, 455)
        Me.bImportDirectory.Name = "bImportDirectory"
        Me.bImportDirectory.Size = New System.Drawing.Size(156, 25)
        Me.bImportDirectory.TabIndex = 200
        Me.bImportDirectory.Text = "Import Directory"
        Me.bImportDirectory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bImportDirectory.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.bImportDirectory, "Start Importing files")
        Me.bImportDirectory.UseVisualStyleBackColor = True
        '
        'bBrowse
        '
        Me.bBrowse.Image = My.Resources.ImageResources._16x16Folder
        Me.bBrowse.Location = New System.Drawing.Point(497, 46)
        Me.bBrowse.Name = "bBrowse"
        Me.bBrowse.Size = New System.Drawing.Size(49, 23)
        Me.bBrowse.TabIndex = 10
        Me.bBrowse.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bBrowse.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bBrowse.UseVisualStyleBackColor = True
        '
        'txDir
        '
        Me.txDir.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txDir.Enabled = False
        Me.txDir.Location = New System.Drawing.Point(12, 48)
        Me.txDir.Margin = New System.Windows.Forms.Padding(1)
        Me.txDir.Name = "txDir"
        Me.txDir.Size = New System.Drawing.Size(481, 20)
        Me.txDir.TabIndex = 1
        '
        'progressBar1
        '
        Me.progressBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.progressBar1.Location = New System.Drawing.Point(12, 408)
        Me.progressBar1.Name = "progressBar1"
        Me.progressBar1.Size = New System.Drawing.Size(533, 12)
        Me.progressBar1.TabIndex = 39
        '
        'bCancel
        '
        Me.bCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bCancel.Location = New System.Drawing.Point(475, 455)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(72, 25)
        Me.bCancel.TabIndex = 210
        Me.bCancel.Text = "Close"
        Me.ToolTip1.SetToolTip(Me.bCancel, "Close")
        Me.bCancel.UseVisualStyleBackColor = True
        '
        'backgroundWorker1
        '
        Me.backgroundWorker1.WorkerReportsProgress = True
        Me.backgroundWorker1.WorkerSupportsCancellation = True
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
        Me.topLabel.Size = New System.Drawing.Size(560, 40)
        Me.topLabel.TabIndex = 572
        Me.topLabel.Text = "Folder Import"
        Me.topLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.topLabel.UseMnemonic = False
        '
        'lbStatus
        '
        Me.lbStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbStatus.AutoEllipsis = True
        Me.lbStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbStatus.Location = New System.Drawing.Point(12, 423)
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.Size = New System.Drawing.Size(533, 23)
        Me.lbStatus.TabIndex = 573
        Me.lbStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbStatus.UseMnemonic = False
        '
        'butLogs
        '
        Me.butLogs.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butLogs.Image = My.Resources.ImageResources._16x16Edit
        Me.butLogs.Location = New System.Drawing.Point(12, 455)
        Me.butLogs.Name = "butLogs"
        Me.butLogs.Size = New System.Drawing.Size(41, 25)
        Me.butLogs.TabIndex = 574
        Me.butLogs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.butLogs, "View Log file")
        Me.butLogs.UseVisualStyleBackColor = True
        '
        'ckAllowDuplicates
        '
        Me.ckAllowDuplicates.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckAllowDuplicates.Location = New System.Drawing.Point(9, 248)
        Me.ckAllowDuplicates.Name = "ckAllowDuplicates"
        Me.ckAllowDuplicates.Size = New System.Drawing.Size(140, 17)
        Me.ckAllowDuplicates.TabIndex = 151
        Me.ckAllowDuplicates.Text = "Allow Duplicates"
        Me.ckAllowDuplicates.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.ckAllowDuplicates, "Use ID3 stored CUE data if present")
        Me.ckAllowDuplicates.UseMnemonic = False
        Me.ckAllowDuplicates.UseVisualStyleBackColor = True
        '
        'FormMassImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 492)
        Me.Controls.Add(Me.butLogs)
        Me.Controls.Add(Me.lbStatus)
        Me.Controls.Add(Me.topLabel)
        Me.Controls.Add(Me.bCancel)
        Me.Controls.Add(Me.progressBar1)
        Me.Controls.Add(Me.txDir)
        Me.Controls.Add(Me.bBrowse)
        Me.Controls.Add(Me.bImportDirectory)
        Me.Controls.Add(Me.grContainer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FormMassImport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DorneLio - Mass Import"
        Me.grContainer.ResumeLayout(False)
        Me.grContainer.PerformLayout()
        CType(Me.nPriority, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents backgroundWorker1 As System.ComponentModel.BackgroundWorker
    Private WithEvents ckAutoGenre As System.Windows.Forms.CheckBox
    Private lbTimesAndThen As System.Windows.Forms.Label
    Private lbPlayFiles As System.Windows.Forms.Label
    Private lbPriority As System.Windows.Forms.Label
    Private lbClearInfo As System.Windows.Forms.Label
    Private lbSubcategory As System.Windows.Forms.Label
    Private lbCategory As System.Windows.Forms.Label
    Private lbGenre As System.Windows.Forms.Label
    Private lbTrackType As System.Windows.Forms.Label
    Private lbSubdirs As System.Windows.Forms.Label
    Private grContainer As System.Windows.Forms.GroupBox
    Private topLabel As System.Windows.Forms.Label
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
    Private WithEvents ckAllowDuplicates As System.Windows.Forms.CheckBox
End Class
