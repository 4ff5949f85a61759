Partial Class MainForm
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Designer variable used to keep track of non-visual components.
	''' </summary>
	Private components As System.ComponentModel.IContainer
	
	''' <summary>
	''' Disposes resources used by the form.
	''' </summary>
	''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
	Protected Overrides Sub Dispose(disposing As Boolean)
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
		Dim dataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim dataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim dataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
		Me.dtTranslations = New System.Windows.Forms.DataGridView()
		Me.cNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.cKey = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.cEnglish = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.cTranslation = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.menuStrip1 = New System.Windows.Forms.MenuStrip()
		Me.fileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.openToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.saveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
		Me.exitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.cbLang = New System.Windows.Forms.ToolStripComboBox()
		Me.settingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.menuComposerMode = New System.Windows.Forms.ToolStripMenuItem()
		Me.alwaysOnTopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.aboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.statusStrip1 = New System.Windows.Forms.StatusStrip()
		Me.openFileDialog1 = New System.Windows.Forms.OpenFileDialog()
		Me.saveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
		Me.button1 = New System.Windows.Forms.Button()
		Me.button2 = New System.Windows.Forms.Button()
		Me.button3 = New System.Windows.Forms.Button()
		Me.txCulture = New System.Windows.Forms.TextBox()
		Me.label1 = New System.Windows.Forms.Label()
		Me.lbFilename = New System.Windows.Forms.ToolStripStatusLabel()
		CType(Me.dtTranslations,System.ComponentModel.ISupportInitialize).BeginInit
		Me.menuStrip1.SuspendLayout
		Me.statusStrip1.SuspendLayout
		Me.SuspendLayout
		'
		'dtTranslations
		'
		Me.dtTranslations.AllowUserToAddRows = false
		Me.dtTranslations.AllowUserToDeleteRows = false
		Me.dtTranslations.AllowUserToResizeColumns = false
		Me.dtTranslations.AllowUserToResizeRows = false
		dataGridViewCellStyle1.BackColor = System.Drawing.Color.LightCyan
		dataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.SteelBlue
		dataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
		Me.dtTranslations.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle1
		Me.dtTranslations.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top  _
		  Or System.Windows.Forms.AnchorStyles.Bottom)  _
		  Or System.Windows.Forms.AnchorStyles.Left)  _
		  Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.dtTranslations.BackgroundColor = System.Drawing.SystemColors.Window
		Me.dtTranslations.BorderStyle = System.Windows.Forms.BorderStyle.None
		dataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		dataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
		Me.dtTranslations.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle2
		Me.dtTranslations.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.dtTranslations.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cNo, Me.cKey, Me.cEnglish, Me.cTranslation})
		dataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		dataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
		dataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
		dataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
		dataGridViewCellStyle3.Padding = New System.Windows.Forms.Padding(3)
		dataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
		dataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		dataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
		Me.dtTranslations.DefaultCellStyle = dataGridViewCellStyle3
		Me.dtTranslations.Location = New System.Drawing.Point(0, 29)
		Me.dtTranslations.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
		Me.dtTranslations.MultiSelect = false
		Me.dtTranslations.Name = "dtTranslations"
		Me.dtTranslations.RowHeadersVisible = false
		' Rows of 24 px leave room for the text inside the 3 px cell padding (Mono draws no text that does not fit).
		Me.dtTranslations.RowTemplate.Height = 24
		Me.dtTranslations.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
		Me.dtTranslations.Size = New System.Drawing.Size(792, 486)
		Me.dtTranslations.TabIndex = 0
		'
		'cNo
		'
		Me.cNo.HeaderText = "#"
		Me.cNo.Name = "cNo"
		Me.cNo.ReadOnly = true
		Me.cNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.cNo.Width = 50
		'
		'cKey
		'
		Me.cKey.HeaderText = "Key"
		Me.cKey.Name = "cKey"
		Me.cKey.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.cKey.Width = 150
		'
		'cEnglish
		'
		Me.cEnglish.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
		Me.cEnglish.HeaderText = "Original"
		Me.cEnglish.Name = "cEnglish"
		Me.cEnglish.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		'
		'cTranslation
		'
		Me.cTranslation.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
		Me.cTranslation.HeaderText = "Translation"
		Me.cTranslation.Name = "cTranslation"
		Me.cTranslation.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		'
		'menuStrip1
		'
		Me.menuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.fileToolStripMenuItem, Me.cbLang, Me.settingsToolStripMenuItem, Me.aboutToolStripMenuItem})
		Me.menuStrip1.Location = New System.Drawing.Point(0, 0)
		Me.menuStrip1.Name = "menuStrip1"
		Me.menuStrip1.Size = New System.Drawing.Size(792, 27)
		Me.menuStrip1.TabIndex = 1
		Me.menuStrip1.Text = "menuStrip1"
		'
		'fileToolStripMenuItem
		'
		Me.fileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.openToolStripMenuItem, Me.saveToolStripMenuItem, Me.toolStripSeparator1, Me.exitToolStripMenuItem})
		Me.fileToolStripMenuItem.Name = "fileToolStripMenuItem"
		Me.fileToolStripMenuItem.Size = New System.Drawing.Size(37, 23)
		Me.fileToolStripMenuItem.Text = "File"
		'
		'openToolStripMenuItem
		'
		Me.openToolStripMenuItem.Name = "openToolStripMenuItem"
		Me.openToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
		Me.openToolStripMenuItem.Text = "Open"
		'
		'saveToolStripMenuItem
		'
		Me.saveToolStripMenuItem.Name = "saveToolStripMenuItem"
		Me.saveToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
		Me.saveToolStripMenuItem.Text = "Save as..."
		'
		'toolStripSeparator1
		'
		Me.toolStripSeparator1.Name = "toolStripSeparator1"
		Me.toolStripSeparator1.Size = New System.Drawing.Size(118, 6)
		'
		'exitToolStripMenuItem
		'
		Me.exitToolStripMenuItem.Name = "exitToolStripMenuItem"
		Me.exitToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
		Me.exitToolStripMenuItem.Text = "Exit"
		'
		'cbLang
		'
		Me.cbLang.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
		Me.cbLang.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbLang.FlatStyle = System.Windows.Forms.FlatStyle.Standard
		Me.cbLang.Name = "cbLang"
		Me.cbLang.Size = New System.Drawing.Size(250, 23)
		'
		'settingsToolStripMenuItem
		'
		Me.settingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuComposerMode, Me.alwaysOnTopToolStripMenuItem})
		Me.settingsToolStripMenuItem.Name = "settingsToolStripMenuItem"
		Me.settingsToolStripMenuItem.Size = New System.Drawing.Size(61, 23)
		Me.settingsToolStripMenuItem.Text = "Settings"
		'
		'menuComposerMode
		'
		Me.menuComposerMode.Name = "menuComposerMode"
		Me.menuComposerMode.Size = New System.Drawing.Size(163, 22)
		Me.menuComposerMode.Text = "Composer Mode"
		'
		'alwaysOnTopToolStripMenuItem
		'
		Me.alwaysOnTopToolStripMenuItem.Name = "alwaysOnTopToolStripMenuItem"
		Me.alwaysOnTopToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
		Me.alwaysOnTopToolStripMenuItem.Text = "Always On Top"
		'
		'aboutToolStripMenuItem
		'
		Me.aboutToolStripMenuItem.Name = "aboutToolStripMenuItem"
		Me.aboutToolStripMenuItem.Size = New System.Drawing.Size(52, 23)
		Me.aboutToolStripMenuItem.Text = "About"
		'
		'statusStrip1
		'
		Me.statusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lbFilename})
		Me.statusStrip1.Location = New System.Drawing.Point(0, 549)
		Me.statusStrip1.Name = "statusStrip1"
		Me.statusStrip1.Size = New System.Drawing.Size(792, 22)
		Me.statusStrip1.TabIndex = 2
		Me.statusStrip1.Text = "statusStrip1"
		'
		'button1
		'
		Me.button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom  _
		  Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.button1.Location = New System.Drawing.Point(549, 520)
		Me.button1.Name = "button1"
		Me.button1.Size = New System.Drawing.Size(97, 23)
		Me.button1.TabIndex = 3
		Me.button1.Text = "Add Row"
		Me.button1.UseVisualStyleBackColor = true
		'
		'button2
		'
		Me.button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom  _
		  Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.button2.Location = New System.Drawing.Point(652, 520)
		Me.button2.Name = "button2"
		Me.button2.Size = New System.Drawing.Size(128, 23)
		Me.button2.TabIndex = 4
		Me.button2.Text = "Delete Selected Row"
		Me.button2.UseVisualStyleBackColor = true
		'
		'button3
		'
		Me.button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom  _
		  Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
		Me.button3.Location = New System.Drawing.Point(12, 520)
		Me.button3.Name = "button3"
		Me.button3.Size = New System.Drawing.Size(132, 23)
		Me.button3.TabIndex = 5
		Me.button3.Text = "Copy From Original"
		Me.button3.UseVisualStyleBackColor = true
		'
		'txCulture
		'
		Me.txCulture.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom  _
		  Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
		Me.txCulture.BackColor = System.Drawing.SystemColors.Window
		Me.txCulture.Location = New System.Drawing.Point(253, 522)
		Me.txCulture.Name = "txCulture"
		Me.txCulture.ReadOnly = true
		Me.txCulture.Size = New System.Drawing.Size(100, 20)
		Me.txCulture.TabIndex = 6
		'
		'label1
		'
		Me.label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom  _
		  Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
		Me.label1.Location = New System.Drawing.Point(150, 520)
		Me.label1.Name = "label1"
		Me.label1.Size = New System.Drawing.Size(97, 23)
		Me.label1.TabIndex = 7
		Me.label1.Text = "Selected Culture"
		Me.label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lbFilename
		'
		Me.lbFilename.Name = "lbFilename"
		Me.lbFilename.Size = New System.Drawing.Size(22, 17)
		Me.lbFilename.Text = "---"
		'
		'MainForm
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(792, 571)
		Me.Controls.Add(Me.label1)
		Me.Controls.Add(Me.txCulture)
		Me.Controls.Add(Me.button3)
		Me.Controls.Add(Me.button2)
		Me.Controls.Add(Me.button1)
		Me.Controls.Add(Me.statusStrip1)
		Me.Controls.Add(Me.dtTranslations)
		Me.Controls.Add(Me.menuStrip1)
		Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
		Me.MainMenuStrip = Me.menuStrip1
		Me.Name = "MainForm"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "DorneLio Translator"
		CType(Me.dtTranslations,System.ComponentModel.ISupportInitialize).EndInit
		Me.menuStrip1.ResumeLayout(false)
		Me.menuStrip1.PerformLayout
		Me.statusStrip1.ResumeLayout(false)
		Me.statusStrip1.PerformLayout
		Me.ResumeLayout(false)
		Me.PerformLayout
	End Sub
	Private WithEvents txCulture As System.Windows.Forms.TextBox
	Private WithEvents alwaysOnTopToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents aboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents menuComposerMode As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents settingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents button3 As System.Windows.Forms.Button
	Private WithEvents button2 As System.Windows.Forms.Button
	Private WithEvents button1 As System.Windows.Forms.Button
	Private WithEvents cbLang As System.Windows.Forms.ToolStripComboBox
	Private toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
	Private WithEvents saveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private cKey As System.Windows.Forms.DataGridViewTextBoxColumn
	Private cNo As System.Windows.Forms.DataGridViewTextBoxColumn
	Private WithEvents dtTranslations As System.Windows.Forms.DataGridView
	Private WithEvents saveFileDialog1 As System.Windows.Forms.SaveFileDialog
	Private WithEvents openFileDialog1 As System.Windows.Forms.OpenFileDialog
	Private cTranslation As System.Windows.Forms.DataGridViewTextBoxColumn
	Private cEnglish As System.Windows.Forms.DataGridViewTextBoxColumn
	Private WithEvents statusStrip1 As System.Windows.Forms.StatusStrip
	Private WithEvents exitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents openToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents fileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents menuStrip1 As System.Windows.Forms.MenuStrip
	Private WithEvents lbFilename As System.Windows.Forms.ToolStripStatusLabel
	Private label1 As System.Windows.Forms.Label
End Class
