<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class MainForm
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
    Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
    Me.grSorting = New System.Windows.Forms.GroupBox()
    Me.cbSortType = New System.Windows.Forms.ComboBox()
    Me.cbSortBy = New System.Windows.Forms.ComboBox()
    Me.grTemplate = New System.Windows.Forms.GroupBox()
    Me.cbReportFormat = New System.Windows.Forms.ComboBox()
    Me.lsTemplates = New System.Windows.Forms.ComboBox()
    Me.grTypes = New System.Windows.Forms.GroupBox()
    Me.ckRequests = New System.Windows.Forms.CheckBox()
    Me.ckVT = New System.Windows.Forms.CheckBox()
    Me.ckAllTracks = New System.Windows.Forms.CheckBox()
    Me.ckSweeper = New System.Windows.Forms.CheckBox()
    Me.ckCommercial = New System.Windows.Forms.CheckBox()
    Me.ckInternetStream = New System.Windows.Forms.CheckBox()
    Me.ckMusic = New System.Windows.Forms.CheckBox()
    Me.ckJingle = New System.Windows.Forms.CheckBox()
    Me.grDates = New System.Windows.Forms.GroupBox()
    Me.dpStart = New System.Windows.Forms.DateTimePicker()
    Me.lbToDate = New System.Windows.Forms.Label()
    Me.dpEnd = New System.Windows.Forms.DateTimePicker()
    Me.lbFromDate = New System.Windows.Forms.Label()
    Me.webPreview = New WebBrowser()
    Me.pBar = New System.Windows.Forms.ProgressBar()
    Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
    Me.butGenerateReport = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
    Me.butSave = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
    Me.butPrint = New System.Windows.Forms.ToolStripButton()
    Me.butHelp = New System.Windows.Forms.ToolStripButton()
    Me.wbPreload = New WebBrowser()
    Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
    Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
    Me.CKNumberItems = New System.Windows.Forms.CheckBox()
    CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SplitContainer1.Panel1.SuspendLayout()
    Me.SplitContainer1.Panel2.SuspendLayout()
    Me.SplitContainer1.SuspendLayout()
    Me.grSorting.SuspendLayout()
    Me.grTemplate.SuspendLayout()
    Me.grTypes.SuspendLayout()
    Me.grDates.SuspendLayout()
    Me.ToolStrip1.SuspendLayout()
    Me.SuspendLayout()
    '
    'SplitContainer1
    '
    Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
    Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
    Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(0)
    Me.SplitContainer1.Name = "SplitContainer1"
    '
    'SplitContainer1.Panel1
    '
    Me.SplitContainer1.Panel1.Controls.Add(Me.grSorting)
    Me.SplitContainer1.Panel1.Controls.Add(Me.grTemplate)
    Me.SplitContainer1.Panel1.Controls.Add(Me.grTypes)
    Me.SplitContainer1.Panel1.Controls.Add(Me.grDates)
    '
    'SplitContainer1.Panel2
    '
    Me.SplitContainer1.Panel2.Controls.Add(Me.webPreview)
    Me.SplitContainer1.Panel2.Controls.Add(Me.pBar)
    Me.SplitContainer1.Panel2.Controls.Add(Me.ToolStrip1)
    Me.SplitContainer1.Panel2.Controls.Add(Me.wbPreload)
    Me.SplitContainer1.Size = New System.Drawing.Size(1008, 729)
    Me.SplitContainer1.SplitterDistance = 283
    Me.SplitContainer1.TabIndex = 0
    '
    'grSorting
    '
    Me.grSorting.Controls.Add(Me.cbSortType)
    Me.grSorting.Controls.Add(Me.cbSortBy)
    Me.grSorting.Location = New System.Drawing.Point(11, 215)
    Me.grSorting.Name = "grSorting"
    Me.grSorting.Size = New System.Drawing.Size(261, 79)
    Me.grSorting.TabIndex = 111
    Me.grSorting.TabStop = False
    Me.grSorting.Text = "Sort By"
    '
    'cbSortType
    '
    Me.cbSortType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cbSortType.FormattingEnabled = True
    Me.cbSortType.Items.AddRange(New Object() {"Ascending", "Descending"})
    Me.cbSortType.Location = New System.Drawing.Point(10, 46)
    Me.cbSortType.Name = "cbSortType"
    Me.cbSortType.Size = New System.Drawing.Size(237, 21)
    Me.cbSortType.TabIndex = 1
    '
    'cbSortBy
    '
    Me.cbSortBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cbSortBy.FormattingEnabled = True
    Me.cbSortBy.Items.AddRange(New Object() {"Default"})
    Me.cbSortBy.Location = New System.Drawing.Point(10, 19)
    Me.cbSortBy.Name = "cbSortBy"
    Me.cbSortBy.Size = New System.Drawing.Size(237, 21)
    Me.cbSortBy.TabIndex = 0
    '
    'grTemplate
    '
    Me.grTemplate.Controls.Add(Me.CKNumberItems)
    Me.grTemplate.Controls.Add(Me.cbReportFormat)
    Me.grTemplate.Controls.Add(Me.lsTemplates)
    Me.grTemplate.Location = New System.Drawing.Point(11, 300)
    Me.grTemplate.Name = "grTemplate"
    Me.grTemplate.Size = New System.Drawing.Size(261, 97)
    Me.grTemplate.TabIndex = 110
    Me.grTemplate.TabStop = False
    Me.grTemplate.Text = "Report Template"
    '
    'cbReportFormat
    '
    Me.cbReportFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cbReportFormat.FormattingEnabled = True
    Me.cbReportFormat.Items.AddRange(New Object() {"HTML", "CSV", "TEXT - UTF8"})
    Me.cbReportFormat.Location = New System.Drawing.Point(10, 46)
    Me.cbReportFormat.Name = "cbReportFormat"
    Me.cbReportFormat.Size = New System.Drawing.Size(237, 21)
    Me.cbReportFormat.TabIndex = 1
    '
    'lsTemplates
    '
    Me.lsTemplates.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.lsTemplates.FormattingEnabled = True
    Me.lsTemplates.Location = New System.Drawing.Point(10, 19)
    Me.lsTemplates.Name = "lsTemplates"
    Me.lsTemplates.Size = New System.Drawing.Size(237, 21)
    Me.lsTemplates.TabIndex = 0
    '
    'grTypes
    '
    Me.grTypes.Controls.Add(Me.ckRequests)
    Me.grTypes.Controls.Add(Me.ckVT)
    Me.grTypes.Controls.Add(Me.ckAllTracks)
    Me.grTypes.Controls.Add(Me.ckSweeper)
    Me.grTypes.Controls.Add(Me.ckCommercial)
    Me.grTypes.Controls.Add(Me.ckInternetStream)
    Me.grTypes.Controls.Add(Me.ckMusic)
    Me.grTypes.Controls.Add(Me.ckJingle)
    Me.grTypes.Location = New System.Drawing.Point(11, 93)
    Me.grTypes.Name = "grTypes"
    Me.grTypes.Size = New System.Drawing.Size(261, 116)
    Me.grTypes.TabIndex = 109
    Me.grTypes.TabStop = False
    Me.grTypes.Text = "Track Types"
    '
    'ckRequests
    '
    Me.ckRequests.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.ckRequests.Location = New System.Drawing.Point(113, 88)
    Me.ckRequests.Margin = New System.Windows.Forms.Padding(0)
    Me.ckRequests.Name = "ckRequests"
    Me.ckRequests.Size = New System.Drawing.Size(103, 24)
    Me.ckRequests.TabIndex = 107
    Me.ckRequests.Text = "Requests"
    Me.ckRequests.UseVisualStyleBackColor = True
    '
    'ckVT
    '
    Me.ckVT.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.ckVT.Location = New System.Drawing.Point(113, 16)
    Me.ckVT.Margin = New System.Windows.Forms.Padding(0)
    Me.ckVT.Name = "ckVT"
    Me.ckVT.Size = New System.Drawing.Size(103, 24)
    Me.ckVT.TabIndex = 106
    Me.ckVT.Text = "Voicetracks"
    Me.ckVT.UseVisualStyleBackColor = True
    '
    'ckAllTracks
    '
    Me.ckAllTracks.Checked = True
    Me.ckAllTracks.CheckState = System.Windows.Forms.CheckState.Checked
    Me.ckAllTracks.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.ckAllTracks.Location = New System.Drawing.Point(10, 16)
    Me.ckAllTracks.Margin = New System.Windows.Forms.Padding(0)
    Me.ckAllTracks.Name = "ckAllTracks"
    Me.ckAllTracks.Size = New System.Drawing.Size(103, 24)
    Me.ckAllTracks.TabIndex = 0
    Me.ckAllTracks.Text = "All Tracks"
    Me.ckAllTracks.UseVisualStyleBackColor = True
    '
    'ckSweeper
    '
    Me.ckSweeper.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.ckSweeper.Location = New System.Drawing.Point(10, 88)
    Me.ckSweeper.Margin = New System.Windows.Forms.Padding(0)
    Me.ckSweeper.Name = "ckSweeper"
    Me.ckSweeper.Size = New System.Drawing.Size(103, 24)
    Me.ckSweeper.TabIndex = 104
    Me.ckSweeper.Text = "Sweepers"
    Me.ckSweeper.UseVisualStyleBackColor = True
    '
    'ckCommercial
    '
    Me.ckCommercial.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.ckCommercial.Location = New System.Drawing.Point(113, 40)
    Me.ckCommercial.Margin = New System.Windows.Forms.Padding(0)
    Me.ckCommercial.Name = "ckCommercial"
    Me.ckCommercial.Size = New System.Drawing.Size(103, 24)
    Me.ckCommercial.TabIndex = 1
    Me.ckCommercial.Text = "Commercials"
    Me.ckCommercial.UseVisualStyleBackColor = True
    '
    'ckInternetStream
    '
    Me.ckInternetStream.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.ckInternetStream.Location = New System.Drawing.Point(113, 64)
    Me.ckInternetStream.Margin = New System.Windows.Forms.Padding(0)
    Me.ckInternetStream.Name = "ckInternetStream"
    Me.ckInternetStream.Size = New System.Drawing.Size(103, 24)
    Me.ckInternetStream.TabIndex = 103
    Me.ckInternetStream.Text = "Internet Streams"
    Me.ckInternetStream.UseVisualStyleBackColor = True
    '
    'ckMusic
    '
    Me.ckMusic.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.ckMusic.Location = New System.Drawing.Point(10, 40)
    Me.ckMusic.Margin = New System.Windows.Forms.Padding(0)
    Me.ckMusic.Name = "ckMusic"
    Me.ckMusic.Size = New System.Drawing.Size(103, 24)
    Me.ckMusic.TabIndex = 2
    Me.ckMusic.Text = "Music"
    Me.ckMusic.UseVisualStyleBackColor = True
    '
    'ckJingle
    '
    Me.ckJingle.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.ckJingle.Location = New System.Drawing.Point(10, 64)
    Me.ckJingle.Margin = New System.Windows.Forms.Padding(0)
    Me.ckJingle.Name = "ckJingle"
    Me.ckJingle.Size = New System.Drawing.Size(103, 24)
    Me.ckJingle.TabIndex = 102
    Me.ckJingle.Text = "Jingles"
    Me.ckJingle.UseVisualStyleBackColor = True
    '
    'grDates
    '
    Me.grDates.Controls.Add(Me.dpStart)
    Me.grDates.Controls.Add(Me.lbToDate)
    Me.grDates.Controls.Add(Me.dpEnd)
    Me.grDates.Controls.Add(Me.lbFromDate)
    Me.grDates.Location = New System.Drawing.Point(11, 12)
    Me.grDates.Name = "grDates"
    Me.grDates.Size = New System.Drawing.Size(261, 75)
    Me.grDates.TabIndex = 101
    Me.grDates.TabStop = False
    Me.grDates.Text = "Date/Time Filters"
    '
    'dpStart
    '
    Me.dpStart.Checked = False
    Me.dpStart.CustomFormat = "yyyy-MM-dd"
    Me.dpStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.dpStart.Location = New System.Drawing.Point(83, 18)
    Me.dpStart.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
    Me.dpStart.Name = "dpStart"
    Me.dpStart.Size = New System.Drawing.Size(164, 20)
    Me.dpStart.TabIndex = 99
    '
    'lbToDate
    '
    Me.lbToDate.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.lbToDate.Location = New System.Drawing.Point(6, 42)
    Me.lbToDate.Name = "lbToDate"
    Me.lbToDate.Size = New System.Drawing.Size(73, 22)
    Me.lbToDate.TabIndex = 102
    Me.lbToDate.Text = "To Date"
    Me.lbToDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'dpEnd
    '
    Me.dpEnd.Checked = False
    Me.dpEnd.CustomFormat = "yyyy-MM-dd"
    Me.dpEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.dpEnd.Location = New System.Drawing.Point(83, 43)
    Me.dpEnd.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
    Me.dpEnd.Name = "dpEnd"
    Me.dpEnd.Size = New System.Drawing.Size(164, 20)
    Me.dpEnd.TabIndex = 100
    '
    'lbFromDate
    '
    Me.lbFromDate.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.lbFromDate.Location = New System.Drawing.Point(6, 16)
    Me.lbFromDate.Name = "lbFromDate"
    Me.lbFromDate.Size = New System.Drawing.Size(73, 22)
    Me.lbFromDate.TabIndex = 101
    Me.lbFromDate.Text = "From Date"
    Me.lbFromDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'webPreview
    '
    Me.webPreview.AllowNavigation = False
    Me.webPreview.AllowWebBrowserDrop = False
    Me.webPreview.Dock = System.Windows.Forms.DockStyle.Fill
    Me.webPreview.Location = New System.Drawing.Point(0, 48)
    Me.webPreview.Margin = New System.Windows.Forms.Padding(0)
    Me.webPreview.MinimumSize = New System.Drawing.Size(20, 20)
    Me.webPreview.Name = "webPreview"
    Me.webPreview.ScriptErrorsSuppressed = True
    Me.webPreview.Size = New System.Drawing.Size(721, 671)
    Me.webPreview.TabIndex = 110
    Me.webPreview.WebBrowserShortcutsEnabled = False
    '
    'pBar
    '
    Me.pBar.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.pBar.Location = New System.Drawing.Point(0, 719)
    Me.pBar.Margin = New System.Windows.Forms.Padding(0)
    Me.pBar.Name = "pBar"
    Me.pBar.Size = New System.Drawing.Size(721, 10)
    Me.pBar.TabIndex = 113
    '
    'ToolStrip1
    '
    Me.ToolStrip1.AutoSize = False
    Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
    Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.butGenerateReport, Me.ToolStripSeparator1, Me.butSave, Me.ToolStripSeparator2, Me.butPrint, Me.butHelp})
    Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
    Me.ToolStrip1.Name = "ToolStrip1"
    Me.ToolStrip1.Size = New System.Drawing.Size(721, 48)
    Me.ToolStrip1.TabIndex = 112
    Me.ToolStrip1.Text = "ToolStrip1"
    '
    'butGenerateReport
    '
    Me.butGenerateReport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.butGenerateReport.Image = CType(resources.GetObject("butGenerateReport.Image"), System.Drawing.Image)
    Me.butGenerateReport.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.butGenerateReport.Name = "butGenerateReport"
    Me.butGenerateReport.Size = New System.Drawing.Size(36, 45)
    Me.butGenerateReport.Text = "Generate Report"
    '
    'ToolStripSeparator1
    '
    Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
    Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 48)
    '
    'butSave
    '
    Me.butSave.AutoSize = False
    Me.butSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.butSave.Image = CType(resources.GetObject("butSave.Image"), System.Drawing.Image)
    Me.butSave.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.butSave.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.butSave.Name = "butSave"
    Me.butSave.Size = New System.Drawing.Size(35, 35)
    Me.butSave.Text = "Save Report"
    '
    'ToolStripSeparator2
    '
    Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
    Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 48)
    '
    'butPrint
    '
    Me.butPrint.AutoSize = False
    Me.butPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.butPrint.Image = CType(resources.GetObject("butPrint.Image"), System.Drawing.Image)
    Me.butPrint.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.butPrint.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.butPrint.Name = "butPrint"
    Me.butPrint.Size = New System.Drawing.Size(35, 35)
    Me.butPrint.Text = "Print Report"
    '
    'butHelp
    '
    Me.butHelp.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
    Me.butHelp.AutoSize = False
    Me.butHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.butHelp.Image = CType(resources.GetObject("butHelp.Image"), System.Drawing.Image)
    Me.butHelp.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.butHelp.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.butHelp.Name = "butHelp"
    Me.butHelp.Size = New System.Drawing.Size(35, 35)
    Me.butHelp.Text = "Help"
    '
    'wbPreload
    '
    Me.wbPreload.AllowNavigation = False
    Me.wbPreload.AllowWebBrowserDrop = False
    Me.wbPreload.Dock = System.Windows.Forms.DockStyle.Fill
    Me.wbPreload.IsWebBrowserContextMenuEnabled = False
    Me.wbPreload.Location = New System.Drawing.Point(0, 0)
    Me.wbPreload.Margin = New System.Windows.Forms.Padding(0)
    Me.wbPreload.MinimumSize = New System.Drawing.Size(20, 20)
    Me.wbPreload.Name = "wbPreload"
    Me.wbPreload.ScriptErrorsSuppressed = True
    Me.wbPreload.Size = New System.Drawing.Size(721, 729)
    Me.wbPreload.TabIndex = 111
    Me.wbPreload.Visible = False
    Me.wbPreload.WebBrowserShortcutsEnabled = False
    '
    'BackgroundWorker1
    '
    Me.BackgroundWorker1.WorkerReportsProgress = True
    Me.BackgroundWorker1.WorkerSupportsCancellation = True
    '
    'CKNumberItems
    '
    Me.CKNumberItems.AutoSize = True
    Me.CKNumberItems.Location = New System.Drawing.Point(10, 73)
    Me.CKNumberItems.Name = "CKNumberItems"
    Me.CKNumberItems.Size = New System.Drawing.Size(101, 17)
    Me.CKNumberItems.TabIndex = 2
    Me.CKNumberItems.Text = "Number Results"
    Me.CKNumberItems.UseVisualStyleBackColor = True
    '
    'MainForm
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(1008, 729)
    Me.Controls.Add(Me.SplitContainer1)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "MainForm"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "DorneLio Reports"
    Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
    Me.SplitContainer1.Panel1.ResumeLayout(False)
    Me.SplitContainer1.Panel2.ResumeLayout(False)
    CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SplitContainer1.ResumeLayout(False)
    Me.grSorting.ResumeLayout(False)
    Me.grTemplate.ResumeLayout(False)
    Me.grTemplate.PerformLayout()
    Me.grTypes.ResumeLayout(False)
    Me.grDates.ResumeLayout(False)
    Me.ToolStrip1.ResumeLayout(False)
    Me.ToolStrip1.PerformLayout()
    Me.ResumeLayout(False)

  End Sub

	Friend WithEvents SplitContainer1 As SplitContainer
  Private WithEvents grDates As GroupBox
  Private WithEvents dpStart As DateTimePicker
  Private WithEvents lbToDate As Label
  Private WithEvents dpEnd As DateTimePicker
	Private WithEvents lbFromDate As Label
  Private WithEvents grTypes As GroupBox
	Private WithEvents ckVT As CheckBox
	Private WithEvents ckAllTracks As CheckBox
	Private WithEvents ckSweeper As CheckBox
	Private WithEvents ckCommercial As CheckBox
	Private WithEvents ckInternetStream As CheckBox
	Private WithEvents ckMusic As CheckBox
  Private WithEvents ckJingle As CheckBox
  Private WithEvents grTemplate As GroupBox
	Private WithEvents webPreview As WebBrowser
  Private WithEvents lsTemplates As ComboBox
  Private WithEvents ckRequests As CheckBox
  Private WithEvents grSorting As GroupBox
  Private WithEvents cbSortBy As ComboBox
  Private WithEvents cbSortType As ComboBox
  Private WithEvents cbReportFormat As ComboBox
  Private WithEvents wbPreload As WebBrowser
  Private WithEvents ToolStrip1 As ToolStrip
  Private WithEvents butPrint As ToolStripButton
  Private WithEvents butHelp As ToolStripButton
  Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
  Private WithEvents butGenerateReport As ToolStripButton
  Private WithEvents butSave As ToolStripButton
  Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
  Private WithEvents SaveFileDialog1 As SaveFileDialog
  Private WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
  Private WithEvents pBar As ProgressBar
	Private WithEvents CKNumberItems As CheckBox
End Class
