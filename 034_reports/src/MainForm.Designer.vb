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
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
		Me.cbGenre = New System.Windows.Forms.ComboBox
		Me.cbSubcategory = New System.Windows.Forms.ComboBox
		Me.cbCategory = New System.Windows.Forms.ComboBox
		Me.groupBox1 = New System.Windows.Forms.GroupBox
		Me.cbsType = New System.Windows.Forms.ComboBox
		Me.label4 = New System.Windows.Forms.Label
		Me.label3 = New System.Windows.Forms.Label
		Me.label2 = New System.Windows.Forms.Label
		Me.label1 = New System.Windows.Forms.Label
		Me.dpStart = New System.Windows.Forms.DateTimePicker
		Me.dpEnd = New System.Windows.Forms.DateTimePicker
		Me.label5 = New System.Windows.Forms.Label
		Me.label6 = New System.Windows.Forms.Label
		Me.groupBox2 = New System.Windows.Forms.GroupBox
		Me.groupBox3 = New System.Windows.Forms.GroupBox
		Me.ckISRC = New System.Windows.Forms.CheckBox
		Me.ckCopyright = New System.Windows.Forms.CheckBox
		Me.ckArtist = New System.Windows.Forms.CheckBox
		Me.ckPublisher = New System.Windows.Forms.CheckBox
		Me.ckTitle = New System.Windows.Forms.CheckBox
		Me.ckYear = New System.Windows.Forms.CheckBox
		Me.ckDuration = New System.Windows.Forms.CheckBox
		Me.ckComposer = New System.Windows.Forms.CheckBox
		Me.ckAlbum = New System.Windows.Forms.CheckBox
		Me.bCancel = New System.Windows.Forms.Button
		Me.bGenerate = New System.Windows.Forms.Button
		Me.groupBox4 = New System.Windows.Forms.GroupBox
		Me.cbOutFormat = New System.Windows.Forms.ComboBox
		Me.label7 = New System.Windows.Forms.Label
		Me.webPreview = New System.Windows.Forms.WebBrowser
		Me.bSave = New System.Windows.Forms.Button
		Me.saveFileDialog1 = New System.Windows.Forms.SaveFileDialog
		Me.bClearReports = New System.Windows.Forms.Button
		Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.groupBox5 = New System.Windows.Forms.GroupBox
		Me.cbDays = New System.Windows.Forms.ComboBox
		Me.txDeleteNumber = New System.Windows.Forms.TextBox
		Me.label8 = New System.Windows.Forms.Label
		Me.groupBox1.SuspendLayout
		Me.groupBox2.SuspendLayout
		Me.groupBox3.SuspendLayout
		Me.groupBox4.SuspendLayout
		Me.groupBox5.SuspendLayout
		Me.SuspendLayout
		' 
		' cbGenre
		' 
		Me.cbGenre.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbGenre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbGenre.FormattingEnabled = true
		resources.ApplyResources(Me.cbGenre, "cbGenre")
		Me.cbGenre.Name = "cbGenre"
		' 
		' cbSubcategory
		' 
		Me.cbSubcategory.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbSubcategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbSubcategory.FormattingEnabled = true
		resources.ApplyResources(Me.cbSubcategory, "cbSubcategory")
		Me.cbSubcategory.Name = "cbSubcategory"
		' 
		' cbCategory
		' 
		Me.cbCategory.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbCategory.FormattingEnabled = true
		resources.ApplyResources(Me.cbCategory, "cbCategory")
		Me.cbCategory.Name = "cbCategory"
		AddHandler Me.cbCategory.SelectedIndexChanged, AddressOf Me.CbCategorySelectedIndexChanged
		' 
		' groupBox1
		' 
		Me.groupBox1.Controls.Add(Me.cbsType)
		Me.groupBox1.Controls.Add(Me.label4)
		Me.groupBox1.Controls.Add(Me.label3)
		Me.groupBox1.Controls.Add(Me.label2)
		Me.groupBox1.Controls.Add(Me.label1)
		Me.groupBox1.Controls.Add(Me.cbCategory)
		Me.groupBox1.Controls.Add(Me.cbSubcategory)
		Me.groupBox1.Controls.Add(Me.cbGenre)
		resources.ApplyResources(Me.groupBox1, "groupBox1")
		Me.groupBox1.Name = "groupBox1"
		Me.groupBox1.TabStop = false
		' 
		' cbsType
		' 
		Me.cbsType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbsType.FormattingEnabled = true
		Me.cbsType.Items.AddRange(New System.Object() {resources.GetString("cbsType.Items"), resources.GetString("cbsType.Items1"), resources.GetString("cbsType.Items2"), resources.GetString("cbsType.Items3"), resources.GetString("cbsType.Items4"), resources.GetString("cbsType.Items5"), resources.GetString("cbsType.Items6"), resources.GetString("cbsType.Items7")})
		resources.ApplyResources(Me.cbsType, "cbsType")
		Me.cbsType.Name = "cbsType"
		' 
		' label4
		' 
		resources.ApplyResources(Me.label4, "label4")
		Me.label4.Name = "label4"
		' 
		' label3
		' 
		resources.ApplyResources(Me.label3, "label3")
		Me.label3.Name = "label3"
		' 
		' label2
		' 
		resources.ApplyResources(Me.label2, "label2")
		Me.label2.Name = "label2"
		' 
		' label1
		' 
		resources.ApplyResources(Me.label1, "label1")
		Me.label1.Name = "label1"
		' 
		' dpStart
		' 
		Me.dpStart.Checked = false
		resources.ApplyResources(Me.dpStart, "dpStart")
		Me.dpStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
		Me.dpStart.MinDate = New System.DateTime(2000, 1, 1, 0, 0, 0, 0)
		Me.dpStart.Name = "dpStart"
		Me.dpStart.ShowCheckBox = true
		' 
		' dpEnd
		' 
		Me.dpEnd.Checked = false
		resources.ApplyResources(Me.dpEnd, "dpEnd")
		Me.dpEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
		Me.dpEnd.MinDate = New System.DateTime(2000, 1, 1, 0, 0, 0, 0)
		Me.dpEnd.Name = "dpEnd"
		Me.dpEnd.ShowCheckBox = true
		' 
		' label5
		' 
		resources.ApplyResources(Me.label5, "label5")
		Me.label5.Name = "label5"
		' 
		' label6
		' 
		resources.ApplyResources(Me.label6, "label6")
		Me.label6.Name = "label6"
		' 
		' groupBox2
		' 
		Me.groupBox2.Controls.Add(Me.dpStart)
		Me.groupBox2.Controls.Add(Me.label6)
		Me.groupBox2.Controls.Add(Me.dpEnd)
		Me.groupBox2.Controls.Add(Me.label5)
		resources.ApplyResources(Me.groupBox2, "groupBox2")
		Me.groupBox2.Name = "groupBox2"
		Me.groupBox2.TabStop = false
		' 
		' groupBox3
		' 
		Me.groupBox3.Controls.Add(Me.ckISRC)
		Me.groupBox3.Controls.Add(Me.ckCopyright)
		Me.groupBox3.Controls.Add(Me.ckArtist)
		Me.groupBox3.Controls.Add(Me.ckPublisher)
		Me.groupBox3.Controls.Add(Me.ckTitle)
		Me.groupBox3.Controls.Add(Me.ckYear)
		Me.groupBox3.Controls.Add(Me.ckDuration)
		Me.groupBox3.Controls.Add(Me.ckComposer)
		Me.groupBox3.Controls.Add(Me.ckAlbum)
		resources.ApplyResources(Me.groupBox3, "groupBox3")
		Me.groupBox3.Name = "groupBox3"
		Me.groupBox3.TabStop = false
		' 
		' ckISRC
		' 
		resources.ApplyResources(Me.ckISRC, "ckISRC")
		Me.ckISRC.Name = "ckISRC"
		Me.ckISRC.UseVisualStyleBackColor = true
		' 
		' ckCopyright
		' 
		resources.ApplyResources(Me.ckCopyright, "ckCopyright")
		Me.ckCopyright.Name = "ckCopyright"
		Me.ckCopyright.UseVisualStyleBackColor = true
		' 
		' ckArtist
		' 
		Me.ckArtist.Checked = true
		Me.ckArtist.CheckState = System.Windows.Forms.CheckState.Checked
		resources.ApplyResources(Me.ckArtist, "ckArtist")
		Me.ckArtist.Name = "ckArtist"
		Me.ckArtist.UseVisualStyleBackColor = true
		' 
		' ckPublisher
		' 
		resources.ApplyResources(Me.ckPublisher, "ckPublisher")
		Me.ckPublisher.Name = "ckPublisher"
		Me.ckPublisher.UseVisualStyleBackColor = true
		' 
		' ckTitle
		' 
		Me.ckTitle.Checked = true
		Me.ckTitle.CheckState = System.Windows.Forms.CheckState.Checked
		resources.ApplyResources(Me.ckTitle, "ckTitle")
		Me.ckTitle.Name = "ckTitle"
		Me.ckTitle.UseVisualStyleBackColor = true
		' 
		' ckYear
		' 
		resources.ApplyResources(Me.ckYear, "ckYear")
		Me.ckYear.Name = "ckYear"
		Me.ckYear.UseVisualStyleBackColor = true
		' 
		' ckDuration
		' 
		Me.ckDuration.Checked = true
		Me.ckDuration.CheckState = System.Windows.Forms.CheckState.Checked
		resources.ApplyResources(Me.ckDuration, "ckDuration")
		Me.ckDuration.Name = "ckDuration"
		Me.ckDuration.UseVisualStyleBackColor = true
		' 
		' ckComposer
		' 
		resources.ApplyResources(Me.ckComposer, "ckComposer")
		Me.ckComposer.Name = "ckComposer"
		Me.ckComposer.UseVisualStyleBackColor = true
		' 
		' ckAlbum
		' 
		resources.ApplyResources(Me.ckAlbum, "ckAlbum")
		Me.ckAlbum.Name = "ckAlbum"
		Me.ckAlbum.UseVisualStyleBackColor = true
		' 
		' bCancel
		' 
		resources.ApplyResources(Me.bCancel, "bCancel")
		Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.bCancel.Name = "bCancel"
		Me.bCancel.UseVisualStyleBackColor = true
		AddHandler Me.bCancel.Click, AddressOf Me.BCancelClick
		' 
		' bGenerate
		' 
		resources.ApplyResources(Me.bGenerate, "bGenerate")
		Me.bGenerate.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.bGenerate.Name = "bGenerate"
		Me.bGenerate.UseVisualStyleBackColor = true
		AddHandler Me.bGenerate.Click, AddressOf Me.BGenerateClick
		' 
		' groupBox4
		' 
		Me.groupBox4.Controls.Add(Me.cbOutFormat)
		Me.groupBox4.Controls.Add(Me.label7)
		resources.ApplyResources(Me.groupBox4, "groupBox4")
		Me.groupBox4.Name = "groupBox4"
		Me.groupBox4.TabStop = false
		' 
		' cbOutFormat
		' 
		Me.cbOutFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbOutFormat.FormattingEnabled = true
		Me.cbOutFormat.Items.AddRange(New System.Object() {resources.GetString("cbOutFormat.Items"), resources.GetString("cbOutFormat.Items1")})
		resources.ApplyResources(Me.cbOutFormat, "cbOutFormat")
		Me.cbOutFormat.Name = "cbOutFormat"
		' 
		' label7
		' 
		resources.ApplyResources(Me.label7, "label7")
		Me.label7.Name = "label7"
		' 
		' webPreview
		' 
		Me.webPreview.AllowNavigation = false
		Me.webPreview.AllowWebBrowserDrop = false
		resources.ApplyResources(Me.webPreview, "webPreview")
		Me.webPreview.MinimumSize = New System.Drawing.Size(20, 20)
		Me.webPreview.Name = "webPreview"
		Me.webPreview.ScriptErrorsSuppressed = true
		Me.webPreview.WebBrowserShortcutsEnabled = false
		' 
		' bSave
		' 
		resources.ApplyResources(Me.bSave, "bSave")
		Me.bSave.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.bSave.Name = "bSave"
		Me.bSave.UseVisualStyleBackColor = true
		AddHandler Me.bSave.Click, AddressOf Me.BSaveClick
		' 
		' bClearReports
		' 
		resources.ApplyResources(Me.bClearReports, "bClearReports")
		Me.bClearReports.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.bClearReports.Name = "bClearReports"
		Me.toolTip1.SetToolTip(Me.bClearReports, resources.GetString("bClearReports.ToolTip"))
		Me.bClearReports.UseVisualStyleBackColor = true
		AddHandler Me.bClearReports.Click, AddressOf Me.BClearReportsClick
		' 
		' groupBox5
		' 
		Me.groupBox5.Controls.Add(Me.cbDays)
		Me.groupBox5.Controls.Add(Me.txDeleteNumber)
		Me.groupBox5.Controls.Add(Me.label8)
		Me.groupBox5.Controls.Add(Me.bClearReports)
		resources.ApplyResources(Me.groupBox5, "groupBox5")
		Me.groupBox5.Name = "groupBox5"
		Me.groupBox5.TabStop = false
		' 
		' cbDays
		' 
		Me.cbDays.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbDays.FormattingEnabled = true
		Me.cbDays.Items.AddRange(New System.Object() {resources.GetString("cbDays.Items"), resources.GetString("cbDays.Items1")})
		resources.ApplyResources(Me.cbDays, "cbDays")
		Me.cbDays.Name = "cbDays"
		' 
		' txDeleteNumber
		' 
		resources.ApplyResources(Me.txDeleteNumber, "txDeleteNumber")
		Me.txDeleteNumber.Name = "txDeleteNumber"
		AddHandler Me.txDeleteNumber.KeyPress, AddressOf Me.TxDeleteNumberKeyPress
		' 
		' label8
		' 
		resources.ApplyResources(Me.label8, "label8")
		Me.label8.Name = "label8"
		' 
		' MainForm
		' 
		resources.ApplyResources(Me, "$this")
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.Controls.Add(Me.groupBox5)
		Me.Controls.Add(Me.bSave)
		Me.Controls.Add(Me.webPreview)
		Me.Controls.Add(Me.groupBox4)
		Me.Controls.Add(Me.bGenerate)
		Me.Controls.Add(Me.bCancel)
		Me.Controls.Add(Me.groupBox3)
		Me.Controls.Add(Me.groupBox2)
		Me.Controls.Add(Me.groupBox1)
		Me.Name = "MainForm"
		AddHandler Load, AddressOf Me.MainFormLoad
		Me.groupBox1.ResumeLayout(false)
		Me.groupBox2.ResumeLayout(false)
		Me.groupBox3.ResumeLayout(false)
		Me.groupBox4.ResumeLayout(false)
		Me.groupBox5.ResumeLayout(false)
		Me.groupBox5.PerformLayout
		Me.ResumeLayout(false)
	End Sub
	Private txDeleteNumber As System.Windows.Forms.TextBox
	Private cbDays As System.Windows.Forms.ComboBox
	Private label8 As System.Windows.Forms.Label
	Private groupBox5 As System.Windows.Forms.GroupBox
	Private toolTip1 As System.Windows.Forms.ToolTip
	Private bClearReports As System.Windows.Forms.Button
	Private saveFileDialog1 As System.Windows.Forms.SaveFileDialog
	Private bSave As System.Windows.Forms.Button
	Private webPreview As System.Windows.Forms.WebBrowser
	Private label7 As System.Windows.Forms.Label
	Private cbOutFormat As System.Windows.Forms.ComboBox
	Private groupBox4 As System.Windows.Forms.GroupBox
	Private ckISRC As System.Windows.Forms.CheckBox
	Private ckCopyright As System.Windows.Forms.CheckBox
	Private ckArtist As System.Windows.Forms.CheckBox
	Private ckPublisher As System.Windows.Forms.CheckBox
	Private ckTitle As System.Windows.Forms.CheckBox
	Private ckYear As System.Windows.Forms.CheckBox
	Private ckDuration As System.Windows.Forms.CheckBox
	Private ckComposer As System.Windows.Forms.CheckBox
	Private ckAlbum As System.Windows.Forms.CheckBox
	Private dpStart As System.Windows.Forms.DateTimePicker
	Private dpEnd As System.Windows.Forms.DateTimePicker
	Private bGenerate As System.Windows.Forms.Button
	Private bCancel As System.Windows.Forms.Button
	Private cbsType As System.Windows.Forms.ComboBox
	Private groupBox3 As System.Windows.Forms.GroupBox
	Private groupBox2 As System.Windows.Forms.GroupBox
	Private label6 As System.Windows.Forms.Label
	Private label5 As System.Windows.Forms.Label
	Private label1 As System.Windows.Forms.Label
	Private label2 As System.Windows.Forms.Label
	Private label3 As System.Windows.Forms.Label
	Private label4 As System.Windows.Forms.Label
	Private groupBox1 As System.Windows.Forms.GroupBox
	Private cbCategory As System.Windows.Forms.ComboBox
	Private cbSubcategory As System.Windows.Forms.ComboBox
	Private cbGenre As System.Windows.Forms.ComboBox
End Class
