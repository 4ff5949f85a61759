Partial Class FormReports
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Designer variable used to keep track of non-visual components.
	''' </summary>
	Private components As System.ComponentModel.IContainer
	
	''' <summary>
	''' Disposes resources used by the form.
	''' </summary>
	''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If components IsNot Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	
	''' <summary>
	''' This method is required for Windows Forms designer support.
	''' Do not change the method contents inside the source code editor. The Forms designer might
	''' not be able to load this method if it was changed manually.
	''' </summary>
	Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormReports))
        Me.groupBox2 = New System.Windows.Forms.GroupBox()
        Me.dpStart = New System.Windows.Forms.DateTimePicker()
        Me.label6 = New System.Windows.Forms.Label()
        Me.dpEnd = New System.Windows.Forms.DateTimePicker()
        Me.label5 = New System.Windows.Forms.Label()
        Me.groupBox1 = New System.Windows.Forms.GroupBox()
        Me.cbsType = New System.Windows.Forms.ComboBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.label3 = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.label1 = New System.Windows.Forms.Label()
        Me.cbCategory = New System.Windows.Forms.ComboBox()
        Me.cbSubcategory = New System.Windows.Forms.ComboBox()
        Me.cbGenre = New System.Windows.Forms.ComboBox()
        Me.groupBox4 = New System.Windows.Forms.GroupBox()
        Me.cbOutFormat = New System.Windows.Forms.ComboBox()
        Me.label7 = New System.Windows.Forms.Label()
        Me.grFields = New System.Windows.Forms.GroupBox()
        Me.ckISRC = New System.Windows.Forms.CheckBox()
        Me.ckCopyright = New System.Windows.Forms.CheckBox()
        Me.ckArtist = New System.Windows.Forms.CheckBox()
        Me.ckPublisher = New System.Windows.Forms.CheckBox()
        Me.ckTitle = New System.Windows.Forms.CheckBox()
        Me.ckYear = New System.Windows.Forms.CheckBox()
        Me.ckDuration = New System.Windows.Forms.CheckBox()
        Me.ckComposer = New System.Windows.Forms.CheckBox()
        Me.ckAlbum = New System.Windows.Forms.CheckBox()
        Me.webPreview = New WebBrowser()
        Me.bSave = New System.Windows.Forms.Button()
        Me.bGenerate = New System.Windows.Forms.Button()
        Me.bCancel = New System.Windows.Forms.Button()
        Me.saveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.grMode = New System.Windows.Forms.GroupBox()
        Me.rdPlays = New System.Windows.Forms.RadioButton()
        Me.rdChrono = New System.Windows.Forms.RadioButton()
        Me.cbPeriod = New System.Windows.Forms.ComboBox()
        Me.groupBox5 = New System.Windows.Forms.GroupBox()
        Me.cbDays = New System.Windows.Forms.ComboBox()
        Me.txDeleteNumber = New System.Windows.Forms.TextBox()
        Me.label8 = New System.Windows.Forms.Label()
        Me.bClearReports = New System.Windows.Forms.Button()
        Me.groupBox2.SuspendLayout
        Me.groupBox1.SuspendLayout
        Me.groupBox4.SuspendLayout
        Me.grFields.SuspendLayout
        Me.grMode.SuspendLayout
        Me.groupBox5.SuspendLayout
        Me.SuspendLayout
        '
        'groupBox2
        '
        Me.groupBox2.Controls.Add(Me.dpStart)
        Me.groupBox2.Controls.Add(Me.label6)
        Me.groupBox2.Controls.Add(Me.dpEnd)
        Me.groupBox2.Controls.Add(Me.label5)
        Me.groupBox2.Location = New System.Drawing.Point(12, 12)
        Me.groupBox2.Name = "groupBox2"
        Me.groupBox2.Size = New System.Drawing.Size(261, 75)
        Me.groupBox2.TabIndex = 100
        Me.groupBox2.TabStop = false
        Me.groupBox2.Text = "Date/Time Filters"
        '
        'dpStart
        '
        Me.dpStart.Checked = false
        Me.dpStart.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.dpStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dpStart.Location = New System.Drawing.Point(83, 18)
        Me.dpStart.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.dpStart.Name = "dpStart"
        Me.dpStart.ShowCheckBox = true
        Me.dpStart.Size = New System.Drawing.Size(164, 20)
        Me.dpStart.TabIndex = 99
        '
        'label6
        '
        Me.label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.label6.Location = New System.Drawing.Point(6, 42)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(73, 22)
        Me.label6.TabIndex = 102
        Me.label6.Text = "To Date"
        Me.label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dpEnd
        '
        Me.dpEnd.Checked = false
        Me.dpEnd.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.dpEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dpEnd.Location = New System.Drawing.Point(83, 43)
        Me.dpEnd.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.dpEnd.Name = "dpEnd"
        Me.dpEnd.ShowCheckBox = true
        Me.dpEnd.Size = New System.Drawing.Size(164, 20)
        Me.dpEnd.TabIndex = 100
        '
        'label5
        '
        Me.label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.label5.Location = New System.Drawing.Point(6, 16)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(73, 22)
        Me.label5.TabIndex = 101
        Me.label5.Text = "From Date"
        Me.label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'groupBox1
        '
        Me.groupBox1.Controls.Add(Me.cbsType)
        Me.groupBox1.Controls.Add(Me.label4)
        Me.groupBox1.Controls.Add(Me.label3)
        Me.groupBox1.Controls.Add(Me.label2)
        Me.groupBox1.Controls.Add(Me.label1)
        Me.groupBox1.Controls.Add(Me.cbCategory)
        Me.groupBox1.Controls.Add(Me.cbSubcategory)
        Me.groupBox1.Controls.Add(Me.cbGenre)
        Me.groupBox1.Location = New System.Drawing.Point(12, 93)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Size = New System.Drawing.Size(261, 117)
        Me.groupBox1.TabIndex = 101
        Me.groupBox1.TabStop = false
        Me.groupBox1.Text = "Category Filters"
        '
        'cbsType
        '
        Me.cbsType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbsType.FormattingEnabled = true
        Me.cbsType.Items.AddRange(New Object() {"Any Track Type", "Music", "Jingle", "Sweeper", "Voiceover", "Commercial", "Internet Stream", "Other", "Variable Duration File"})
        Me.cbsType.Location = New System.Drawing.Point(83, 87)
        Me.cbsType.Margin = New System.Windows.Forms.Padding(1)
        Me.cbsType.Name = "cbsType"
        Me.cbsType.Size = New System.Drawing.Size(164, 21)
        Me.cbsType.TabIndex = 99
        '
        'label4
        '
        Me.label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.label4.Location = New System.Drawing.Point(6, 85)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(73, 22)
        Me.label4.TabIndex = 98
        Me.label4.Text = "Track Type"
        Me.label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label3
        '
        Me.label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.label3.Location = New System.Drawing.Point(6, 61)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(73, 22)
        Me.label3.TabIndex = 97
        Me.label3.Text = "Genre"
        Me.label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label2
        '
        Me.label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.label2.Location = New System.Drawing.Point(6, 39)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(73, 22)
        Me.label2.TabIndex = 96
        Me.label2.Text = "Subcategory"
        Me.label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label1
        '
        Me.label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.label1.Location = New System.Drawing.Point(6, 16)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(73, 22)
        Me.label1.TabIndex = 95
        Me.label1.Text = "Category"
        Me.label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbCategory
        '
        Me.cbCategory.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCategory.FormattingEnabled = true
        Me.cbCategory.Location = New System.Drawing.Point(83, 18)
        Me.cbCategory.Margin = New System.Windows.Forms.Padding(1)
        Me.cbCategory.Name = "cbCategory"
        Me.cbCategory.Size = New System.Drawing.Size(164, 21)
        Me.cbCategory.TabIndex = 91
        '
        'cbSubcategory
        '
        Me.cbSubcategory.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbSubcategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSubcategory.FormattingEnabled = true
        Me.cbSubcategory.Location = New System.Drawing.Point(83, 41)
        Me.cbSubcategory.Margin = New System.Windows.Forms.Padding(1)
        Me.cbSubcategory.MaxDropDownItems = 10
        Me.cbSubcategory.Name = "cbSubcategory"
        Me.cbSubcategory.Size = New System.Drawing.Size(164, 21)
        Me.cbSubcategory.TabIndex = 92
        '
        'cbGenre
        '
        Me.cbGenre.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbGenre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGenre.FormattingEnabled = true
        Me.cbGenre.ItemHeight = 13
        Me.cbGenre.Location = New System.Drawing.Point(83, 64)
        Me.cbGenre.Margin = New System.Windows.Forms.Padding(1)
        Me.cbGenre.MaxDropDownItems = 10
        Me.cbGenre.Name = "cbGenre"
        Me.cbGenre.Size = New System.Drawing.Size(164, 21)
        Me.cbGenre.TabIndex = 93
        '
        'groupBox4
        '
        Me.groupBox4.Controls.Add(Me.cbOutFormat)
        Me.groupBox4.Controls.Add(Me.label7)
        Me.groupBox4.Location = New System.Drawing.Point(12, 216)
        Me.groupBox4.Name = "groupBox4"
        Me.groupBox4.Size = New System.Drawing.Size(261, 51)
        Me.groupBox4.TabIndex = 107
        Me.groupBox4.TabStop = false
        Me.groupBox4.Text = "Output Format"
        '
        'cbOutFormat
        '
        Me.cbOutFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOutFormat.FormattingEnabled = true
        Me.cbOutFormat.Items.AddRange(New Object() {"HTML (Hypertext Markup Language)", "CSV (Comma Separated Values)"})
        Me.cbOutFormat.Location = New System.Drawing.Point(83, 17)
        Me.cbOutFormat.Margin = New System.Windows.Forms.Padding(1)
        Me.cbOutFormat.Name = "cbOutFormat"
        Me.cbOutFormat.Size = New System.Drawing.Size(164, 21)
        Me.cbOutFormat.TabIndex = 101
        '
        'label7
        '
        Me.label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.label7.Location = New System.Drawing.Point(6, 15)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(73, 22)
        Me.label7.TabIndex = 100
        Me.label7.Text = "Format"
        Me.label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grFields
        '
        Me.grFields.Controls.Add(Me.ckISRC)
        Me.grFields.Controls.Add(Me.ckCopyright)
        Me.grFields.Controls.Add(Me.ckArtist)
        Me.grFields.Controls.Add(Me.ckPublisher)
        Me.grFields.Controls.Add(Me.ckTitle)
        Me.grFields.Controls.Add(Me.ckYear)
        Me.grFields.Controls.Add(Me.ckDuration)
        Me.grFields.Controls.Add(Me.ckComposer)
        Me.grFields.Controls.Add(Me.ckAlbum)
        Me.grFields.Location = New System.Drawing.Point(12, 354)
        Me.grFields.Name = "grFields"
        Me.grFields.Size = New System.Drawing.Size(261, 142)
        Me.grFields.TabIndex = 108
        Me.grFields.TabStop = false
        Me.grFields.Text = "Fields to Include"
        '
        'ckISRC
        '
        Me.ckISRC.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ckISRC.Location = New System.Drawing.Point(10, 112)
        Me.ckISRC.Margin = New System.Windows.Forms.Padding(0)
        Me.ckISRC.Name = "ckISRC"
        Me.ckISRC.Size = New System.Drawing.Size(103, 24)
        Me.ckISRC.TabIndex = 106
        Me.ckISRC.Text = "IRSC"
        Me.ckISRC.UseVisualStyleBackColor = true
        '
        'ckCopyright
        '
        Me.ckCopyright.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ckCopyright.Location = New System.Drawing.Point(113, 88)
        Me.ckCopyright.Margin = New System.Windows.Forms.Padding(0)
        Me.ckCopyright.Name = "ckCopyright"
        Me.ckCopyright.Size = New System.Drawing.Size(103, 24)
        Me.ckCopyright.TabIndex = 105
        Me.ckCopyright.Text = "Copyright"
        Me.ckCopyright.UseVisualStyleBackColor = true
        '
        'ckArtist
        '
        Me.ckArtist.Checked = true
        Me.ckArtist.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckArtist.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ckArtist.Location = New System.Drawing.Point(10, 16)
        Me.ckArtist.Margin = New System.Windows.Forms.Padding(0)
        Me.ckArtist.Name = "ckArtist"
        Me.ckArtist.Size = New System.Drawing.Size(103, 24)
        Me.ckArtist.TabIndex = 0
        Me.ckArtist.Text = "Artist"
        Me.ckArtist.UseVisualStyleBackColor = true
        '
        'ckPublisher
        '
        Me.ckPublisher.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ckPublisher.Location = New System.Drawing.Point(10, 88)
        Me.ckPublisher.Margin = New System.Windows.Forms.Padding(0)
        Me.ckPublisher.Name = "ckPublisher"
        Me.ckPublisher.Size = New System.Drawing.Size(103, 24)
        Me.ckPublisher.TabIndex = 104
        Me.ckPublisher.Text = "Publisher"
        Me.ckPublisher.UseVisualStyleBackColor = true
        '
        'ckTitle
        '
        Me.ckTitle.Checked = true
        Me.ckTitle.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckTitle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ckTitle.Location = New System.Drawing.Point(113, 16)
        Me.ckTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.ckTitle.Name = "ckTitle"
        Me.ckTitle.Size = New System.Drawing.Size(103, 24)
        Me.ckTitle.TabIndex = 1
        Me.ckTitle.Text = "Title"
        Me.ckTitle.UseVisualStyleBackColor = true
        '
        'ckYear
        '
        Me.ckYear.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ckYear.Location = New System.Drawing.Point(113, 64)
        Me.ckYear.Margin = New System.Windows.Forms.Padding(0)
        Me.ckYear.Name = "ckYear"
        Me.ckYear.Size = New System.Drawing.Size(103, 24)
        Me.ckYear.TabIndex = 103
        Me.ckYear.Text = "Year"
        Me.ckYear.UseVisualStyleBackColor = true
        '
        'ckDuration
        '
        Me.ckDuration.Checked = true
        Me.ckDuration.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckDuration.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ckDuration.Location = New System.Drawing.Point(10, 40)
        Me.ckDuration.Margin = New System.Windows.Forms.Padding(0)
        Me.ckDuration.Name = "ckDuration"
        Me.ckDuration.Size = New System.Drawing.Size(103, 24)
        Me.ckDuration.TabIndex = 2
        Me.ckDuration.Text = "Duration"
        Me.ckDuration.UseVisualStyleBackColor = true
        '
        'ckComposer
        '
        Me.ckComposer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ckComposer.Location = New System.Drawing.Point(10, 64)
        Me.ckComposer.Margin = New System.Windows.Forms.Padding(0)
        Me.ckComposer.Name = "ckComposer"
        Me.ckComposer.Size = New System.Drawing.Size(103, 24)
        Me.ckComposer.TabIndex = 102
        Me.ckComposer.Text = "Composer"
        Me.ckComposer.UseVisualStyleBackColor = true
        '
        'ckAlbum
        '
        Me.ckAlbum.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ckAlbum.Location = New System.Drawing.Point(113, 40)
        Me.ckAlbum.Margin = New System.Windows.Forms.Padding(0)
        Me.ckAlbum.Name = "ckAlbum"
        Me.ckAlbum.Size = New System.Drawing.Size(103, 24)
        Me.ckAlbum.TabIndex = 101
        Me.ckAlbum.Text = "Album"
        Me.ckAlbum.UseVisualStyleBackColor = true
        '
        'webPreview
        '
        Me.webPreview.AllowNavigation = false
        Me.webPreview.AllowWebBrowserDrop = false
        Me.webPreview.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.webPreview.Location = New System.Drawing.Point(279, 12)
        Me.webPreview.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webPreview.Name = "webPreview"
        Me.webPreview.ScriptErrorsSuppressed = true
        Me.webPreview.Size = New System.Drawing.Size(717, 662)
        Me.webPreview.TabIndex = 109
        Me.webPreview.WebBrowserShortcutsEnabled = false
        '
        'bSave
        '
        Me.bSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.bSave.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bSave.Enabled = false
        Me.bSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.bSave.Location = New System.Drawing.Point(802, 693)
        Me.bSave.Name = "bSave"
        Me.bSave.Size = New System.Drawing.Size(100, 25)
        Me.bSave.TabIndex = 112
        Me.bSave.Text = "Save Report As"
        Me.bSave.UseVisualStyleBackColor = true
        '
        'bGenerate
        '
        Me.bGenerate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.bGenerate.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bGenerate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.bGenerate.Location = New System.Drawing.Point(696, 693)
        Me.bGenerate.Name = "bGenerate"
        Me.bGenerate.Size = New System.Drawing.Size(100, 25)
        Me.bGenerate.TabIndex = 111
        Me.bGenerate.Text = "Generate Report"
        Me.bGenerate.UseVisualStyleBackColor = true
        '
        'bCancel
        '
        Me.bCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.bCancel.Location = New System.Drawing.Point(908, 693)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(88, 25)
        Me.bCancel.TabIndex = 110
        Me.bCancel.Text = "Cancel"
        Me.bCancel.UseVisualStyleBackColor = true
        '
        'grMode
        '
        Me.grMode.Controls.Add(Me.cbPeriod)
        Me.grMode.Controls.Add(Me.rdPlays)
        Me.grMode.Controls.Add(Me.rdChrono)
        Me.grMode.Location = New System.Drawing.Point(12, 273)
        Me.grMode.Name = "grMode"
        Me.grMode.Size = New System.Drawing.Size(261, 75)
        Me.grMode.TabIndex = 108
        Me.grMode.TabStop = false
        Me.grMode.Text = "Report Mode"
        '
        'rdPlays
        '
        Me.rdPlays.Location = New System.Drawing.Point(9, 43)
        Me.rdPlays.Name = "rdPlays"
        Me.rdPlays.Size = New System.Drawing.Size(70, 18)
        Me.rdPlays.TabIndex = 1
        Me.rdPlays.Text = "Count"
        Me.rdPlays.UseVisualStyleBackColor = true
        '
        'rdChrono
        '
        Me.rdChrono.Checked = true
        Me.rdChrono.Location = New System.Drawing.Point(9, 19)
        Me.rdChrono.Name = "rdChrono"
        Me.rdChrono.Size = New System.Drawing.Size(238, 18)
        Me.rdChrono.TabIndex = 0
        Me.rdChrono.TabStop = true
        Me.rdChrono.Text = "Chronological"
        Me.rdChrono.UseVisualStyleBackColor = true
        '
        'cbPeriod
        '
        Me.cbPeriod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPeriod.Enabled = false
        Me.cbPeriod.FormattingEnabled = true
        Me.cbPeriod.Items.AddRange(New Object() {"By Week", "By Month"})
        Me.cbPeriod.Location = New System.Drawing.Point(83, 43)
        Me.cbPeriod.Margin = New System.Windows.Forms.Padding(1)
        Me.cbPeriod.Name = "cbPeriod"
        Me.cbPeriod.Size = New System.Drawing.Size(164, 21)
        Me.cbPeriod.TabIndex = 102
        '
        'groupBox5
        '
        Me.groupBox5.Controls.Add(Me.cbDays)
        Me.groupBox5.Controls.Add(Me.txDeleteNumber)
        Me.groupBox5.Controls.Add(Me.label8)
        Me.groupBox5.Controls.Add(Me.bClearReports)
        Me.groupBox5.Location = New System.Drawing.Point(12, 502)
        Me.groupBox5.Name = "groupBox5"
        Me.groupBox5.Size = New System.Drawing.Size(261, 75)
        Me.groupBox5.TabIndex = 113
        Me.groupBox5.TabStop = false
        Me.groupBox5.Text = "Clear Old Reports"
        '
        'cbDays
        '
        Me.cbDays.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDays.FormattingEnabled = true
        Me.cbDays.Items.AddRange(New Object() {"Months", "Days"})
        Me.cbDays.Location = New System.Drawing.Point(137, 18)
        Me.cbDays.Margin = New System.Windows.Forms.Padding(1)
        Me.cbDays.Name = "cbDays"
        Me.cbDays.Size = New System.Drawing.Size(110, 21)
        Me.cbDays.TabIndex = 2
        '
        'txDeleteNumber
        '
        Me.txDeleteNumber.Location = New System.Drawing.Point(83, 18)
        Me.txDeleteNumber.Name = "txDeleteNumber"
        Me.txDeleteNumber.Size = New System.Drawing.Size(50, 20)
        Me.txDeleteNumber.TabIndex = 1
        '
        'label8
        '
        Me.label8.Location = New System.Drawing.Point(6, 16)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(73, 22)
        Me.label8.TabIndex = 0
        Me.label8.Text = "Older Than"
        Me.label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bClearReports
        '
        Me.bClearReports.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bClearReports.Location = New System.Drawing.Point(147, 43)
        Me.bClearReports.Name = "bClearReports"
        Me.bClearReports.Size = New System.Drawing.Size(100, 25)
        Me.bClearReports.TabIndex = 3
        Me.bClearReports.Text = "Clear Reports"
        Me.bClearReports.UseVisualStyleBackColor = true
        '
        'FormReports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.groupBox5)
        Me.Controls.Add(Me.grMode)
        Me.Controls.Add(Me.bSave)
        Me.Controls.Add(Me.bGenerate)
        Me.Controls.Add(Me.bCancel)
        Me.Controls.Add(Me.webPreview)
        Me.Controls.Add(Me.grFields)
        Me.Controls.Add(Me.groupBox4)
        Me.Controls.Add(Me.groupBox1)
        Me.Controls.Add(Me.groupBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Name = "FormReports"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reports"
        Me.groupBox2.ResumeLayout(false)
        Me.groupBox1.ResumeLayout(false)
        Me.groupBox4.ResumeLayout(false)
        Me.grFields.ResumeLayout(false)
        Me.grMode.ResumeLayout(false)
        Me.groupBox5.ResumeLayout(false)
        Me.groupBox5.PerformLayout
        Me.ResumeLayout(false)
    End Sub
    Private WithEvents bCancel As System.Windows.Forms.Button
    Private WithEvents bGenerate As System.Windows.Forms.Button
    Private WithEvents bSave As System.Windows.Forms.Button
    Private webPreview As WebBrowser
    Private WithEvents ckAlbum As System.Windows.Forms.CheckBox
    Private WithEvents ckComposer As System.Windows.Forms.CheckBox
    Private WithEvents ckDuration As System.Windows.Forms.CheckBox
    Private WithEvents ckYear As System.Windows.Forms.CheckBox
    Private WithEvents ckTitle As System.Windows.Forms.CheckBox
    Private WithEvents ckPublisher As System.Windows.Forms.CheckBox
    Private WithEvents ckArtist As System.Windows.Forms.CheckBox
    Private WithEvents ckCopyright As System.Windows.Forms.CheckBox
    Private WithEvents ckISRC As System.Windows.Forms.CheckBox
    Private grFields As System.Windows.Forms.GroupBox
    Private label7 As System.Windows.Forms.Label
    Private WithEvents cbOutFormat As System.Windows.Forms.ComboBox
    Private groupBox4 As System.Windows.Forms.GroupBox
    Private WithEvents cbGenre As System.Windows.Forms.ComboBox
    Private WithEvents cbSubcategory As System.Windows.Forms.ComboBox
    Private WithEvents cbCategory As System.Windows.Forms.ComboBox
    Private label1 As System.Windows.Forms.Label
    Private label2 As System.Windows.Forms.Label
    Private label3 As System.Windows.Forms.Label
    Private label4 As System.Windows.Forms.Label
    Private WithEvents cbsType As System.Windows.Forms.ComboBox
    Private groupBox1 As System.Windows.Forms.GroupBox
    Private label5 As System.Windows.Forms.Label
    Private WithEvents dpEnd As System.Windows.Forms.DateTimePicker
    Private label6 As System.Windows.Forms.Label
    Private WithEvents dpStart As System.Windows.Forms.DateTimePicker
    Private groupBox2 As System.Windows.Forms.GroupBox
    Private WithEvents grMode As System.Windows.Forms.GroupBox
    Friend WithEvents rdPlays As System.Windows.Forms.RadioButton
    Friend WithEvents rdChrono As System.Windows.Forms.RadioButton
    Private WithEvents cbPeriod As System.Windows.Forms.ComboBox
    Private saveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Private WithEvents txDeleteNumber As System.Windows.Forms.TextBox
    Private cbDays As System.Windows.Forms.ComboBox
    Private label8 As System.Windows.Forms.Label
    Private groupBox5 As System.Windows.Forms.GroupBox
    Private WithEvents bClearReports As System.Windows.Forms.Button
End Class
