Partial Class FormNewEvent
	Inherits System.Windows.Forms.Form
	
	Private components As System.ComponentModel.IContainer
	Private WithEvents InverseDays As ToolStripMenuItem
	Private WithEvents InverseHours As ToolStripMenuItem
	Private WithEvents CheckAllDays As ToolStripMenuItem
	Private WithEvents UncheckAllDays As ToolStripMenuItem
	Private WithEvents CheckAllHours As ToolStripMenuItem
	Private WithEvents UncheckAllHours As ToolStripMenuItem
	Private WithEvents contextMenuStrip2 As ContextMenuStrip
	Private WithEvents contextMenuStrip1 As ContextMenuStrip
	Private WithEvents butRemoveAction As Button
	Private WithEvents butAddAction As Button
	Private WithEvents lbHourIgnored As Label
	Private WithEvents cbEventType As ComboBox
	Private WithEvents lbEvType As Label
	Private grHours As GroupBox
	Private ck12 As CheckBox
	Private ck11 As CheckBox
	Private ck10 As CheckBox
	Private ck9 As CheckBox
	Private ck8 As CheckBox
	Private ck7 As CheckBox
	Private ck6 As CheckBox
	Private ck5 As CheckBox
	Private ck4 As CheckBox
	Private ck3 As CheckBox
	Private ck2 As CheckBox
	Private ck1 As CheckBox
	Private ck13 As CheckBox
	Private ck14 As CheckBox
	Private ck15 As CheckBox
	Private ck16 As CheckBox
	Private ck17 As CheckBox
	Private ck18 As CheckBox
	Private ck19 As CheckBox
	Private ck20 As CheckBox
	Private ck21 As CheckBox
	Private ck22 As CheckBox
	Private ck23 As CheckBox
	Private ck24 As CheckBox
	Private topLabel As Label
	Private lbEventTime As Label
	Private lbSelectDate As Label
	Private grTiming As GroupBox
	Private grActions As GroupBox
	Private grSelDate As GroupBox
	Private lbEventName As Label
	Private grDetails As GroupBox
	Private WithEvents txEventTime As DateTimePicker
	Private WithEvents timer1 As Timer
	Private cIn As DataGridViewTextBoxColumn
	Private cEvData As DataGridViewTextBoxColumn
	Private WithEvents lsEvData As DataGridView
	Private WithEvents bDeleteEvent As Button
	Private grDays As GroupBox
	Private WithEvents bCancel As Button
	Private WithEvents errorProvider1 As ErrorProvider
	Private WithEvents dtPicker As DateTimePicker
	Private WithEvents txEventName As TextBox
	Private WithEvents ckEventEnabled As CheckBox
	Private WithEvents ckDum As CheckBox
	Private WithEvents ckLun As CheckBox
	Private WithEvents ckMar As CheckBox
	Private WithEvents ckMie As CheckBox
	Private WithEvents ckJoi As CheckBox
	Private WithEvents ckVin As CheckBox
	Private WithEvents ckSam As CheckBox
	Private WithEvents bAddEvent As Button
	Private WithEvents lbEventCategory As Label
	Private WithEvents cbEventCategory As ComboBox
	'''<summary>
	'''Dispose dell'applicazione
	'''</summary>
	'''<remarks></remarks>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)

		If (disposing AndAlso (Not (components) Is Nothing)) Then
			components.Dispose
		End If
		MyBase.Dispose(disposing)
	End Sub
	
	'''<summary>
	'''Metodo da non modificare. Il contenuto non può essere modificato con l'editor di codice.
	'''</summary>
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim dataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim dataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim dataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Me.grDetails = New System.Windows.Forms.GroupBox
		Me.lbEventCategory = New System.Windows.Forms.Label
		Me.cbEventCategory = New System.Windows.Forms.ComboBox
		Me.lbEvType = New System.Windows.Forms.Label
		Me.cbEventType = New System.Windows.Forms.ComboBox
		Me.lbEventName = New System.Windows.Forms.Label
		Me.txEventName = New System.Windows.Forms.TextBox
		Me.ckEventEnabled = New System.Windows.Forms.CheckBox
		Me.lbEventTime = New System.Windows.Forms.Label
		Me.ckSam = New System.Windows.Forms.CheckBox
		Me.ckVin = New System.Windows.Forms.CheckBox
		Me.ckJoi = New System.Windows.Forms.CheckBox
		Me.ckMie = New System.Windows.Forms.CheckBox
		Me.ckMar = New System.Windows.Forms.CheckBox
		Me.ckLun = New System.Windows.Forms.CheckBox
		Me.ckDum = New System.Windows.Forms.CheckBox
		Me.dtPicker = New System.Windows.Forms.DateTimePicker
		Me.grDays = New System.Windows.Forms.GroupBox
		Me.contextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.CheckAllDays = New System.Windows.Forms.ToolStripMenuItem
		Me.UncheckAllDays = New System.Windows.Forms.ToolStripMenuItem
		Me.InverseHours = New System.Windows.Forms.ToolStripMenuItem
		Me.grSelDate = New System.Windows.Forms.GroupBox
		Me.lbSelectDate = New System.Windows.Forms.Label
		Me.errorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
		Me.grTiming = New System.Windows.Forms.GroupBox
		Me.txEventTime = New System.Windows.Forms.DateTimePicker
		Me.lbHourIgnored = New System.Windows.Forms.Label
		Me.grActions = New System.Windows.Forms.GroupBox
		Me.butRemoveAction = New System.Windows.Forms.Button
		Me.butAddAction = New System.Windows.Forms.Button
		Me.lsEvData = New System.Windows.Forms.DataGridView
		Me.cIn = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.cEvData = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.bDeleteEvent = New System.Windows.Forms.Button
		Me.bCancel = New System.Windows.Forms.Button
		Me.bAddEvent = New System.Windows.Forms.Button
		Me.grHours = New System.Windows.Forms.GroupBox
		Me.contextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.CheckAllHours = New System.Windows.Forms.ToolStripMenuItem
		Me.UncheckAllHours = New System.Windows.Forms.ToolStripMenuItem
		Me.InverseDays = New System.Windows.Forms.ToolStripMenuItem
		Me.ck24 = New System.Windows.Forms.CheckBox
		Me.ck23 = New System.Windows.Forms.CheckBox
		Me.ck22 = New System.Windows.Forms.CheckBox
		Me.ck21 = New System.Windows.Forms.CheckBox
		Me.ck20 = New System.Windows.Forms.CheckBox
		Me.ck19 = New System.Windows.Forms.CheckBox
		Me.ck18 = New System.Windows.Forms.CheckBox
		Me.ck17 = New System.Windows.Forms.CheckBox
		Me.ck16 = New System.Windows.Forms.CheckBox
		Me.ck15 = New System.Windows.Forms.CheckBox
		Me.ck14 = New System.Windows.Forms.CheckBox
		Me.ck13 = New System.Windows.Forms.CheckBox
		Me.ck12 = New System.Windows.Forms.CheckBox
		Me.ck11 = New System.Windows.Forms.CheckBox
		Me.ck10 = New System.Windows.Forms.CheckBox
		Me.ck9 = New System.Windows.Forms.CheckBox
		Me.ck8 = New System.Windows.Forms.CheckBox
		Me.ck7 = New System.Windows.Forms.CheckBox
		Me.ck6 = New System.Windows.Forms.CheckBox
		Me.ck5 = New System.Windows.Forms.CheckBox
		Me.ck4 = New System.Windows.Forms.CheckBox
		Me.ck3 = New System.Windows.Forms.CheckBox
		Me.ck2 = New System.Windows.Forms.CheckBox
		Me.ck1 = New System.Windows.Forms.CheckBox
		Me.topLabel = New System.Windows.Forms.Label
		Me.grDetails.SuspendLayout()
		Me.grDays.SuspendLayout()
		Me.contextMenuStrip1.SuspendLayout()
		Me.grSelDate.SuspendLayout()
		CType(Me.errorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.grTiming.SuspendLayout()
		Me.grActions.SuspendLayout()
		CType(Me.lsEvData, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.grHours.SuspendLayout()
		Me.contextMenuStrip2.SuspendLayout()
		Me.SuspendLayout()
		'
		'grDetails
		'
		Me.grDetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.grDetails.Controls.Add(Me.lbEventCategory)
		Me.grDetails.Controls.Add(Me.cbEventCategory)
		Me.grDetails.Controls.Add(Me.lbEvType)
		Me.grDetails.Controls.Add(Me.cbEventType)
		Me.grDetails.Controls.Add(Me.lbEventName)
		Me.grDetails.Controls.Add(Me.txEventName)
		Me.grDetails.Controls.Add(Me.ckEventEnabled)
		Me.grDetails.Location = New System.Drawing.Point(8, 50)
		Me.grDetails.Margin = New System.Windows.Forms.Padding(1)
		Me.grDetails.Name = "grDetails"
		Me.grDetails.Size = New System.Drawing.Size(300, 175)
		Me.grDetails.TabIndex = 14
		Me.grDetails.TabStop = false
		Me.grDetails.Text = "Details"
		'
		'lbEventCategory
		'
		Me.lbEventCategory.AutoEllipsis = true
		Me.lbEventCategory.BackColor = System.Drawing.Color.Transparent
		Me.lbEventCategory.Location = New System.Drawing.Point(10, 103)
		Me.lbEventCategory.Name = "lbEventCategory"
		Me.lbEventCategory.Size = New System.Drawing.Size(272, 18)
		Me.lbEventCategory.TabIndex = 33
		Me.lbEventCategory.Text = "Event Category"
		Me.lbEventCategory.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		Me.lbEventCategory.UseMnemonic = false
		'
		'cbEventCategory
		'
		Me.cbEventCategory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cbEventCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbEventCategory.FormattingEnabled = true
		Me.cbEventCategory.Location = New System.Drawing.Point(10, 124)
		Me.cbEventCategory.Name = "cbEventCategory"
		Me.cbEventCategory.Size = New System.Drawing.Size(272, 21)
		Me.cbEventCategory.TabIndex = 34
		'
		'lbEvType
		'
		Me.lbEvType.AutoEllipsis = true
		Me.lbEvType.BackColor = System.Drawing.Color.Transparent
		Me.lbEvType.Location = New System.Drawing.Point(11, 58)
		Me.lbEvType.Name = "lbEvType"
		Me.lbEvType.Size = New System.Drawing.Size(272, 18)
		Me.lbEvType.TabIndex = 31
		Me.lbEvType.Text = "Event Type"
		Me.lbEvType.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		Me.lbEvType.UseMnemonic = false
		'
		'cbEventType
		'
		Me.cbEventType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cbEventType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbEventType.FormattingEnabled = true
		Me.cbEventType.Items.AddRange(New Object() {"One Time Event", "Recurring by Day", "Recurring by Day and Hour", "Manual Event", "Startup Event"})
		Me.cbEventType.Location = New System.Drawing.Point(11, 79)
		Me.cbEventType.Name = "cbEventType"
		Me.cbEventType.Size = New System.Drawing.Size(272, 21)
		Me.cbEventType.TabIndex = 32
		'
		'lbEventName
		'
		Me.lbEventName.AutoEllipsis = true
		Me.lbEventName.Location = New System.Drawing.Point(11, 15)
		Me.lbEventName.Margin = New System.Windows.Forms.Padding(1)
		Me.lbEventName.Name = "lbEventName"
		Me.lbEventName.Size = New System.Drawing.Size(271, 18)
		Me.lbEventName.TabIndex = 4
		Me.lbEventName.Text = "Event Name"
		Me.lbEventName.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		Me.lbEventName.UseMnemonic = false
		'
		'txEventName
		'
		Me.txEventName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txEventName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txEventName.Location = New System.Drawing.Point(11, 34)
		Me.txEventName.Margin = New System.Windows.Forms.Padding(1)
		Me.txEventName.Name = "txEventName"
		Me.txEventName.Size = New System.Drawing.Size(272, 20)
		Me.txEventName.TabIndex = 5
		'
		'ckEventEnabled
		'
		Me.ckEventEnabled.Checked = true
		Me.ckEventEnabled.CheckState = System.Windows.Forms.CheckState.Checked
		Me.ckEventEnabled.Location = New System.Drawing.Point(11, 151)
		Me.ckEventEnabled.Name = "ckEventEnabled"
		Me.ckEventEnabled.Size = New System.Drawing.Size(125, 18)
		Me.ckEventEnabled.TabIndex = 16
		Me.ckEventEnabled.Text = "Enabled"
		Me.ckEventEnabled.UseVisualStyleBackColor = true
		'
		'lbEventTime
		'
		Me.lbEventTime.AutoEllipsis = true
		Me.lbEventTime.Location = New System.Drawing.Point(6, 16)
		Me.lbEventTime.Name = "lbEventTime"
		Me.lbEventTime.Size = New System.Drawing.Size(87, 23)
		Me.lbEventTime.TabIndex = 6
		Me.lbEventTime.Text = "Event Time"
		Me.lbEventTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.lbEventTime.UseMnemonic = false
		'
		'ckSam
		'
		Me.ckSam.AutoEllipsis = true
		Me.ckSam.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ckSam.Location = New System.Drawing.Point(218, 18)
		Me.ckSam.Margin = New System.Windows.Forms.Padding(0)
		Me.ckSam.Name = "ckSam"
		Me.ckSam.Size = New System.Drawing.Size(40, 30)
		Me.ckSam.TabIndex = 23
		Me.ckSam.Text = "SAT"
		Me.ckSam.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ckSam.UseMnemonic = false
		Me.ckSam.UseVisualStyleBackColor = true
		'
		'ckVin
		'
		Me.ckVin.AutoEllipsis = true
		Me.ckVin.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ckVin.Location = New System.Drawing.Point(178, 18)
		Me.ckVin.Margin = New System.Windows.Forms.Padding(0)
		Me.ckVin.Name = "ckVin"
		Me.ckVin.Size = New System.Drawing.Size(40, 30)
		Me.ckVin.TabIndex = 22
		Me.ckVin.Text = "FRI"
		Me.ckVin.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ckVin.UseMnemonic = false
		Me.ckVin.UseVisualStyleBackColor = true
		'
		'ckJoi
		'
		Me.ckJoi.AutoEllipsis = true
		Me.ckJoi.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ckJoi.Location = New System.Drawing.Point(138, 18)
		Me.ckJoi.Margin = New System.Windows.Forms.Padding(0)
		Me.ckJoi.Name = "ckJoi"
		Me.ckJoi.Size = New System.Drawing.Size(40, 30)
		Me.ckJoi.TabIndex = 21
		Me.ckJoi.Text = "THU"
		Me.ckJoi.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ckJoi.UseMnemonic = false
		Me.ckJoi.UseVisualStyleBackColor = true
		'
		'ckMie
		'
		Me.ckMie.AutoEllipsis = true
		Me.ckMie.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ckMie.Location = New System.Drawing.Point(98, 18)
		Me.ckMie.Margin = New System.Windows.Forms.Padding(0)
		Me.ckMie.Name = "ckMie"
		Me.ckMie.Size = New System.Drawing.Size(40, 30)
		Me.ckMie.TabIndex = 20
		Me.ckMie.Text = "WED"
		Me.ckMie.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ckMie.UseMnemonic = false
		Me.ckMie.UseVisualStyleBackColor = true
		'
		'ckMar
		'
		Me.ckMar.AutoEllipsis = true
		Me.ckMar.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ckMar.Location = New System.Drawing.Point(58, 18)
		Me.ckMar.Margin = New System.Windows.Forms.Padding(0)
		Me.ckMar.Name = "ckMar"
		Me.ckMar.Size = New System.Drawing.Size(40, 30)
		Me.ckMar.TabIndex = 19
		Me.ckMar.Text = "TUE"
		Me.ckMar.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ckMar.UseMnemonic = false
		Me.ckMar.UseVisualStyleBackColor = true
		'
		'ckLun
		'
		Me.ckLun.AutoEllipsis = true
		Me.ckLun.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ckLun.Location = New System.Drawing.Point(18, 18)
		Me.ckLun.Margin = New System.Windows.Forms.Padding(0)
		Me.ckLun.Name = "ckLun"
		Me.ckLun.Size = New System.Drawing.Size(40, 30)
		Me.ckLun.TabIndex = 18
		Me.ckLun.Text = "MON"
		Me.ckLun.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ckLun.UseMnemonic = false
		Me.ckLun.UseVisualStyleBackColor = true
		'
		'ckDum
		'
		Me.ckDum.AutoEllipsis = true
		Me.ckDum.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ckDum.Location = New System.Drawing.Point(258, 18)
		Me.ckDum.Margin = New System.Windows.Forms.Padding(0)
		Me.ckDum.Name = "ckDum"
		Me.ckDum.Size = New System.Drawing.Size(40, 30)
		Me.ckDum.TabIndex = 17
		Me.ckDum.Text = "SUN"
		Me.ckDum.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ckDum.UseMnemonic = false
		Me.ckDum.UseVisualStyleBackColor = true
		'
		'dtPicker
		'
		Me.dtPicker.Checked = false
		Me.dtPicker.CustomFormat = "yyyy-MM-dd"
		Me.dtPicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
		Me.dtPicker.Location = New System.Drawing.Point(108, 18)
		Me.dtPicker.Name = "dtPicker"
		Me.dtPicker.Size = New System.Drawing.Size(163, 20)
		Me.dtPicker.TabIndex = 9
		'
		'grDays
		'
		Me.grDays.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.grDays.ContextMenuStrip = Me.contextMenuStrip1
		Me.grDays.Controls.Add(Me.ckDum)
		Me.grDays.Controls.Add(Me.ckMar)
		Me.grDays.Controls.Add(Me.ckSam)
		Me.grDays.Controls.Add(Me.ckLun)
		Me.grDays.Controls.Add(Me.ckMie)
		Me.grDays.Controls.Add(Me.ckVin)
		Me.grDays.Controls.Add(Me.ckJoi)
		Me.grDays.Location = New System.Drawing.Point(312, 102)
		Me.grDays.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
		Me.grDays.Name = "grDays"
		Me.grDays.Size = New System.Drawing.Size(323, 69)
		Me.grDays.TabIndex = 24
		Me.grDays.TabStop = false
		Me.grDays.Text = "Day"
		'
		'contextMenuStrip1
		'
		Me.contextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CheckAllDays, Me.UncheckAllDays, Me.InverseHours})
		Me.contextMenuStrip1.Name = "contextMenuStrip1"
		Me.contextMenuStrip1.ShowImageMargin = false
		Me.contextMenuStrip1.Size = New System.Drawing.Size(113, 70)
		'
		'CheckAllDays
		'
		Me.CheckAllDays.Name = "CheckAllDays"
		Me.CheckAllDays.Size = New System.Drawing.Size(112, 22)
		Me.CheckAllDays.Text = "Check All"
		'
		'UncheckAllDays
		'
		Me.UncheckAllDays.Name = "UncheckAllDays"
		Me.UncheckAllDays.Size = New System.Drawing.Size(112, 22)
		Me.UncheckAllDays.Text = "Uncheck All"
		'
		'InverseHours
		'
		Me.InverseHours.Name = "InverseHours"
		Me.InverseHours.Size = New System.Drawing.Size(112, 22)
		Me.InverseHours.Text = "Inverse"
		'
		'grSelDate
		'
		Me.grSelDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.grSelDate.Controls.Add(Me.lbSelectDate)
		Me.grSelDate.Controls.Add(Me.dtPicker)
		Me.grSelDate.Location = New System.Drawing.Point(312, 50)
		Me.grSelDate.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
		Me.grSelDate.Name = "grSelDate"
		Me.grSelDate.Size = New System.Drawing.Size(323, 50)
		Me.grSelDate.TabIndex = 26
		Me.grSelDate.TabStop = false
		Me.grSelDate.Text = "Only on selected date"
		'
		'lbSelectDate
		'
		Me.lbSelectDate.AutoEllipsis = true
		Me.lbSelectDate.Location = New System.Drawing.Point(6, 17)
		Me.lbSelectDate.Name = "lbSelectDate"
		Me.lbSelectDate.Size = New System.Drawing.Size(96, 23)
		Me.lbSelectDate.TabIndex = 25
		Me.lbSelectDate.Text = "Select Date"
		Me.lbSelectDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.lbSelectDate.UseMnemonic = false
		'
		'errorProvider1
		'
		Me.errorProvider1.ContainerControl = Me
		'
		'grTiming
		'
		Me.grTiming.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.grTiming.Controls.Add(Me.txEventTime)
		Me.grTiming.Controls.Add(Me.lbHourIgnored)
		Me.grTiming.Controls.Add(Me.lbEventTime)
		Me.grTiming.Location = New System.Drawing.Point(8, 229)
		Me.grTiming.Name = "grTiming"
		Me.grTiming.Size = New System.Drawing.Size(300, 48)
		Me.grTiming.TabIndex = 27
		Me.grTiming.TabStop = false
		Me.grTiming.Text = "Timing"
		'
		'txEventTime
		'
		Me.txEventTime.CustomFormat = "HH:mm:ss"
		Me.txEventTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
		Me.txEventTime.Location = New System.Drawing.Point(96, 17)
		Me.txEventTime.Margin = New System.Windows.Forms.Padding(0)
		Me.txEventTime.Name = "txEventTime"
		Me.txEventTime.ShowUpDown = true
		Me.txEventTime.Size = New System.Drawing.Size(74, 20)
		Me.txEventTime.TabIndex = 36
		'
		'lbHourIgnored
		'
		Me.lbHourIgnored.AutoEllipsis = true
		Me.lbHourIgnored.ForeColor = System.Drawing.Color.Red
		Me.lbHourIgnored.Location = New System.Drawing.Point(172, 16)
		Me.lbHourIgnored.Margin = New System.Windows.Forms.Padding(2, 0, 0, 0)
		Me.lbHourIgnored.Name = "lbHourIgnored"
		Me.lbHourIgnored.Size = New System.Drawing.Size(126, 23)
		Me.lbHourIgnored.TabIndex = 35
		Me.lbHourIgnored.Text = "Hour will be ignored"
		Me.lbHourIgnored.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.lbHourIgnored.UseMnemonic = false
		'
		'grActions
		'
		Me.grActions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.grActions.Controls.Add(Me.butRemoveAction)
		Me.grActions.Controls.Add(Me.butAddAction)
		Me.grActions.Controls.Add(Me.lsEvData)
		Me.grActions.Location = New System.Drawing.Point(8, 283)
		Me.grActions.Name = "grActions"
		Me.grActions.Size = New System.Drawing.Size(627, 237)
		Me.grActions.TabIndex = 40
		Me.grActions.TabStop = false
		Me.grActions.Text = "Event Actions"
		'
		'butRemoveAction
		'
		Me.butRemoveAction.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.butRemoveAction.Image = My.Resources.ImageResources._16x16Remove
		Me.butRemoveAction.Location = New System.Drawing.Point(587, 124)
		Me.butRemoveAction.Margin = New System.Windows.Forms.Padding(0)
		Me.butRemoveAction.Name = "butRemoveAction"
		Me.butRemoveAction.Size = New System.Drawing.Size(34, 104)
		Me.butRemoveAction.TabIndex = 34
		Me.butRemoveAction.UseVisualStyleBackColor = true
		'
		'butAddAction
		'
		Me.butAddAction.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.butAddAction.Image = My.Resources.ImageResources._16x16Add
		Me.butAddAction.Location = New System.Drawing.Point(587, 19)
		Me.butAddAction.Margin = New System.Windows.Forms.Padding(0)
		Me.butAddAction.Name = "butAddAction"
		Me.butAddAction.Size = New System.Drawing.Size(34, 105)
		Me.butAddAction.TabIndex = 33
		Me.butAddAction.UseVisualStyleBackColor = true
		'
		'lsEvData
		'
		Me.lsEvData.AllowDrop = true
		Me.lsEvData.AllowUserToAddRows = false
		Me.lsEvData.AllowUserToResizeColumns = false
		Me.lsEvData.AllowUserToResizeRows = false
		dataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(223,Byte),Integer), CType(CType(230,Byte),Integer), CType(CType(232,Byte),Integer))
		Me.lsEvData.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle10
		Me.lsEvData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lsEvData.BackgroundColor = System.Drawing.SystemColors.Window
		Me.lsEvData.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
		Me.lsEvData.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
		dataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		dataGridViewCellStyle11.BackColor = System.Drawing.Color.SlateGray
		dataGridViewCellStyle11.ForeColor = System.Drawing.Color.White
		dataGridViewCellStyle11.Padding = New System.Windows.Forms.Padding(3)
		dataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
		Me.lsEvData.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle11
		Me.lsEvData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.lsEvData.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cIn, Me.cEvData})
		dataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		dataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
		dataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
		dataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
		dataGridViewCellStyle12.Padding = New System.Windows.Forms.Padding(3)
		dataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
		dataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		dataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
		Me.lsEvData.DefaultCellStyle = dataGridViewCellStyle12
		Me.lsEvData.EnableHeadersVisualStyles = false
		Me.lsEvData.Location = New System.Drawing.Point(6, 19)
		Me.lsEvData.Margin = New System.Windows.Forms.Padding(2)
		Me.lsEvData.MultiSelect = false
		Me.lsEvData.Name = "lsEvData"
		Me.lsEvData.RowHeadersVisible = false
		Me.lsEvData.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
		Me.lsEvData.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.lsEvData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
		Me.lsEvData.Size = New System.Drawing.Size(576, 209)
		Me.lsEvData.TabIndex = 32
		'
		'cIn
		'
		Me.cIn.FillWeight = 10!
		Me.cIn.HeaderText = "#"
		Me.cIn.Name = "cIn"
		Me.cIn.ReadOnly = true
		Me.cIn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.cIn.Width = 35
		'
		'cEvData
		'
		Me.cEvData.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
		Me.cEvData.HeaderText = "Event Actions"
		Me.cEvData.Name = "cEvData"
		Me.cEvData.ReadOnly = true
		Me.cEvData.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		'
		'timer1
		'
		Me.timer1.Enabled = true
		Me.timer1.Interval = 300
		'
		'bDeleteEvent
		'
		Me.bDeleteEvent.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.bDeleteEvent.Location = New System.Drawing.Point(8, 528)
		Me.bDeleteEvent.Name = "bDeleteEvent"
		Me.bDeleteEvent.Size = New System.Drawing.Size(120, 25)
		Me.bDeleteEvent.TabIndex = 522
		Me.bDeleteEvent.Text = "Delete Event"
		Me.bDeleteEvent.UseVisualStyleBackColor = true
		'
		'bCancel
		'
		Me.bCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.bCancel.Location = New System.Drawing.Point(515, 528)
		Me.bCancel.Name = "bCancel"
		Me.bCancel.Size = New System.Drawing.Size(120, 25)
		Me.bCancel.TabIndex = 523
		Me.bCancel.Text = "Cancel"
		Me.bCancel.UseVisualStyleBackColor = true
		'
		'bAddEvent
		'
		Me.bAddEvent.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.bAddEvent.Location = New System.Drawing.Point(389, 528)
		Me.bAddEvent.Name = "bAddEvent"
		Me.bAddEvent.Size = New System.Drawing.Size(120, 25)
		Me.bAddEvent.TabIndex = 524
		Me.bAddEvent.Text = "Add Event"
		Me.bAddEvent.UseVisualStyleBackColor = true
		'
		'grHours
		'
		Me.grHours.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.grHours.ContextMenuStrip = Me.contextMenuStrip2
		Me.grHours.Controls.Add(Me.ck24)
		Me.grHours.Controls.Add(Me.ck23)
		Me.grHours.Controls.Add(Me.ck22)
		Me.grHours.Controls.Add(Me.ck21)
		Me.grHours.Controls.Add(Me.ck20)
		Me.grHours.Controls.Add(Me.ck19)
		Me.grHours.Controls.Add(Me.ck18)
		Me.grHours.Controls.Add(Me.ck17)
		Me.grHours.Controls.Add(Me.ck16)
		Me.grHours.Controls.Add(Me.ck15)
		Me.grHours.Controls.Add(Me.ck14)
		Me.grHours.Controls.Add(Me.ck13)
		Me.grHours.Controls.Add(Me.ck12)
		Me.grHours.Controls.Add(Me.ck11)
		Me.grHours.Controls.Add(Me.ck10)
		Me.grHours.Controls.Add(Me.ck9)
		Me.grHours.Controls.Add(Me.ck8)
		Me.grHours.Controls.Add(Me.ck7)
		Me.grHours.Controls.Add(Me.ck6)
		Me.grHours.Controls.Add(Me.ck5)
		Me.grHours.Controls.Add(Me.ck4)
		Me.grHours.Controls.Add(Me.ck3)
		Me.grHours.Controls.Add(Me.ck2)
		Me.grHours.Controls.Add(Me.ck1)
		Me.grHours.Location = New System.Drawing.Point(312, 174)
		Me.grHours.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
		Me.grHours.Name = "grHours"
		Me.grHours.Size = New System.Drawing.Size(323, 103)
		Me.grHours.TabIndex = 525
		Me.grHours.TabStop = false
		Me.grHours.Text = "Hours"
		'
		'contextMenuStrip2
		'
		Me.contextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CheckAllHours, Me.UncheckAllHours, Me.InverseDays})
		Me.contextMenuStrip2.Name = "contextMenuStrip1"
		Me.contextMenuStrip2.ShowImageMargin = false
		Me.contextMenuStrip2.Size = New System.Drawing.Size(113, 70)
		'
		'CheckAllHours
		'
		Me.CheckAllHours.Name = "CheckAllHours"
		Me.CheckAllHours.Size = New System.Drawing.Size(112, 22)
		Me.CheckAllHours.Text = "Check All"
		'
		'UncheckAllHours
		'
		Me.UncheckAllHours.Name = "UncheckAllHours"
		Me.UncheckAllHours.Size = New System.Drawing.Size(112, 22)
		Me.UncheckAllHours.Text = "Uncheck All"
		'
		'InverseDays
		'
		Me.InverseDays.Name = "InverseDays"
		Me.InverseDays.Size = New System.Drawing.Size(112, 22)
		Me.InverseDays.Text = "Inverse"
		'
		'ck24
		'
		Me.ck24.AutoEllipsis = true
		Me.ck24.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ck24.Location = New System.Drawing.Point(294, 56)
		Me.ck24.Margin = New System.Windows.Forms.Padding(1)
		Me.ck24.Name = "ck24"
		Me.ck24.Size = New System.Drawing.Size(24, 33)
		Me.ck24.TabIndex = 23
		Me.ck24.Text = "0"
		Me.ck24.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ck24.UseMnemonic = false
		Me.ck24.UseVisualStyleBackColor = true
		'
		'ck23
		'
		Me.ck23.AutoEllipsis = true
		Me.ck23.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ck23.Location = New System.Drawing.Point(268, 56)
		Me.ck23.Margin = New System.Windows.Forms.Padding(1)
		Me.ck23.Name = "ck23"
		Me.ck23.Size = New System.Drawing.Size(24, 33)
		Me.ck23.TabIndex = 22
		Me.ck23.Text = "23"
		Me.ck23.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ck23.UseMnemonic = false
		Me.ck23.UseVisualStyleBackColor = true
		'
		'ck22
		'
		Me.ck22.AutoEllipsis = true
		Me.ck22.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ck22.Location = New System.Drawing.Point(242, 56)
		Me.ck22.Margin = New System.Windows.Forms.Padding(1)
		Me.ck22.Name = "ck22"
		Me.ck22.Size = New System.Drawing.Size(24, 33)
		Me.ck22.TabIndex = 21
		Me.ck22.Text = "22"
		Me.ck22.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ck22.UseMnemonic = false
		Me.ck22.UseVisualStyleBackColor = true
		'
		'ck21
		'
		Me.ck21.AutoEllipsis = true
		Me.ck21.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ck21.Location = New System.Drawing.Point(216, 56)
		Me.ck21.Margin = New System.Windows.Forms.Padding(1)
		Me.ck21.Name = "ck21"
		Me.ck21.Size = New System.Drawing.Size(24, 33)
		Me.ck21.TabIndex = 20
		Me.ck21.Text = "21"
		Me.ck21.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ck21.UseMnemonic = false
		Me.ck21.UseVisualStyleBackColor = true
		'
		'ck20
		'
		Me.ck20.AutoEllipsis = true
		Me.ck20.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ck20.Location = New System.Drawing.Point(190, 56)
		Me.ck20.Margin = New System.Windows.Forms.Padding(1)
		Me.ck20.Name = "ck20"
		Me.ck20.Size = New System.Drawing.Size(24, 33)
		Me.ck20.TabIndex = 19
		Me.ck20.Text = "20"
		Me.ck20.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ck20.UseMnemonic = false
		Me.ck20.UseVisualStyleBackColor = true
		'
		'ck19
		'
		Me.ck19.AutoEllipsis = true
		Me.ck19.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ck19.Location = New System.Drawing.Point(164, 56)
		Me.ck19.Margin = New System.Windows.Forms.Padding(1)
		Me.ck19.Name = "ck19"
		Me.ck19.Size = New System.Drawing.Size(24, 33)
		Me.ck19.TabIndex = 18
		Me.ck19.Text = "19"
		Me.ck19.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ck19.UseMnemonic = false
		Me.ck19.UseVisualStyleBackColor = true
		'
		'ck18
		'
		Me.ck18.AutoEllipsis = true
		Me.ck18.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ck18.Location = New System.Drawing.Point(138, 56)
		Me.ck18.Margin = New System.Windows.Forms.Padding(1)
		Me.ck18.Name = "ck18"
		Me.ck18.Size = New System.Drawing.Size(24, 33)
		Me.ck18.TabIndex = 17
		Me.ck18.Text = "18"
		Me.ck18.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ck18.UseMnemonic = false
		Me.ck18.UseVisualStyleBackColor = true
		'
		'ck17
		'
		Me.ck17.AutoEllipsis = true
		Me.ck17.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ck17.Location = New System.Drawing.Point(112, 56)
		Me.ck17.Margin = New System.Windows.Forms.Padding(1)
		Me.ck17.Name = "ck17"
		Me.ck17.Size = New System.Drawing.Size(24, 33)
		Me.ck17.TabIndex = 16
		Me.ck17.Text = "17"
		Me.ck17.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ck17.UseMnemonic = false
		Me.ck17.UseVisualStyleBackColor = true
		'
		'ck16
		'
		Me.ck16.AutoEllipsis = true
		Me.ck16.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ck16.Location = New System.Drawing.Point(86, 56)
		Me.ck16.Margin = New System.Windows.Forms.Padding(1)
		Me.ck16.Name = "ck16"
		Me.ck16.Size = New System.Drawing.Size(24, 33)
		Me.ck16.TabIndex = 15
		Me.ck16.Text = "16"
		Me.ck16.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ck16.UseMnemonic = false
		Me.ck16.UseVisualStyleBackColor = true
		'
		'ck15
		'
		Me.ck15.AutoEllipsis = true
		Me.ck15.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ck15.Location = New System.Drawing.Point(60, 56)
		Me.ck15.Margin = New System.Windows.Forms.Padding(1)
		Me.ck15.Name = "ck15"
		Me.ck15.Size = New System.Drawing.Size(24, 33)
		Me.ck15.TabIndex = 14
		Me.ck15.Text = "15"
		Me.ck15.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ck15.UseMnemonic = false
		Me.ck15.UseVisualStyleBackColor = true
		'
		'ck14
		'
		Me.ck14.AutoEllipsis = true
		Me.ck14.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ck14.Location = New System.Drawing.Point(34, 56)
		Me.ck14.Margin = New System.Windows.Forms.Padding(1)
		Me.ck14.Name = "ck14"
		Me.ck14.Size = New System.Drawing.Size(24, 33)
		Me.ck14.TabIndex = 13
		Me.ck14.Text = "14"
		Me.ck14.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ck14.UseMnemonic = false
		Me.ck14.UseVisualStyleBackColor = true
		'
		'ck13
		'
		Me.ck13.AutoEllipsis = true
		Me.ck13.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ck13.Location = New System.Drawing.Point(8, 56)
		Me.ck13.Margin = New System.Windows.Forms.Padding(1)
		Me.ck13.Name = "ck13"
		Me.ck13.Size = New System.Drawing.Size(24, 33)
		Me.ck13.TabIndex = 12
		Me.ck13.Text = "13"
		Me.ck13.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ck13.UseMnemonic = false
		Me.ck13.UseVisualStyleBackColor = true
		'
		'ck12
		'
		Me.ck12.AutoEllipsis = true
		Me.ck12.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ck12.Location = New System.Drawing.Point(294, 21)
		Me.ck12.Margin = New System.Windows.Forms.Padding(1)
		Me.ck12.Name = "ck12"
		Me.ck12.Size = New System.Drawing.Size(24, 33)
		Me.ck12.TabIndex = 11
		Me.ck12.Text = "12"
		Me.ck12.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ck12.UseMnemonic = false
		Me.ck12.UseVisualStyleBackColor = true
		'
		'ck11
		'
		Me.ck11.AutoEllipsis = true
		Me.ck11.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ck11.Location = New System.Drawing.Point(268, 21)
		Me.ck11.Margin = New System.Windows.Forms.Padding(1)
		Me.ck11.Name = "ck11"
		Me.ck11.Size = New System.Drawing.Size(24, 33)
		Me.ck11.TabIndex = 10
		Me.ck11.Text = "11"
		Me.ck11.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ck11.UseMnemonic = false
		Me.ck11.UseVisualStyleBackColor = true
		'
		'ck10
		'
		Me.ck10.AutoEllipsis = true
		Me.ck10.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ck10.Location = New System.Drawing.Point(242, 21)
		Me.ck10.Margin = New System.Windows.Forms.Padding(1)
		Me.ck10.Name = "ck10"
		Me.ck10.Size = New System.Drawing.Size(24, 33)
		Me.ck10.TabIndex = 9
		Me.ck10.Text = "10"
		Me.ck10.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ck10.UseMnemonic = false
		Me.ck10.UseVisualStyleBackColor = true
		'
		'ck9
		'
		Me.ck9.AutoEllipsis = true
		Me.ck9.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ck9.Location = New System.Drawing.Point(216, 21)
		Me.ck9.Margin = New System.Windows.Forms.Padding(1)
		Me.ck9.Name = "ck9"
		Me.ck9.Size = New System.Drawing.Size(24, 33)
		Me.ck9.TabIndex = 8
		Me.ck9.Text = "9"
		Me.ck9.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ck9.UseMnemonic = false
		Me.ck9.UseVisualStyleBackColor = true
		'
		'ck8
		'
		Me.ck8.AutoEllipsis = true
		Me.ck8.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ck8.Location = New System.Drawing.Point(190, 21)
		Me.ck8.Margin = New System.Windows.Forms.Padding(1)
		Me.ck8.Name = "ck8"
		Me.ck8.Size = New System.Drawing.Size(24, 33)
		Me.ck8.TabIndex = 7
		Me.ck8.Text = "8"
		Me.ck8.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ck8.UseMnemonic = false
		Me.ck8.UseVisualStyleBackColor = true
		'
		'ck7
		'
		Me.ck7.AutoEllipsis = true
		Me.ck7.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ck7.Location = New System.Drawing.Point(164, 21)
		Me.ck7.Margin = New System.Windows.Forms.Padding(1)
		Me.ck7.Name = "ck7"
		Me.ck7.Size = New System.Drawing.Size(24, 33)
		Me.ck7.TabIndex = 6
		Me.ck7.Text = "7"
		Me.ck7.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ck7.UseMnemonic = false
		Me.ck7.UseVisualStyleBackColor = true
		'
		'ck6
		'
		Me.ck6.AutoEllipsis = true
		Me.ck6.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ck6.Location = New System.Drawing.Point(138, 21)
		Me.ck6.Margin = New System.Windows.Forms.Padding(1)
		Me.ck6.Name = "ck6"
		Me.ck6.Size = New System.Drawing.Size(24, 33)
		Me.ck6.TabIndex = 5
		Me.ck6.Text = "6"
		Me.ck6.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ck6.UseMnemonic = false
		Me.ck6.UseVisualStyleBackColor = true
		'
		'ck5
		'
		Me.ck5.AutoEllipsis = true
		Me.ck5.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ck5.Location = New System.Drawing.Point(112, 21)
		Me.ck5.Margin = New System.Windows.Forms.Padding(1)
		Me.ck5.Name = "ck5"
		Me.ck5.Size = New System.Drawing.Size(24, 33)
		Me.ck5.TabIndex = 4
		Me.ck5.Text = "5"
		Me.ck5.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ck5.UseMnemonic = false
		Me.ck5.UseVisualStyleBackColor = true
		'
		'ck4
		'
		Me.ck4.AutoEllipsis = true
		Me.ck4.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ck4.Location = New System.Drawing.Point(86, 21)
		Me.ck4.Margin = New System.Windows.Forms.Padding(1)
		Me.ck4.Name = "ck4"
		Me.ck4.Size = New System.Drawing.Size(24, 33)
		Me.ck4.TabIndex = 3
		Me.ck4.Text = "4"
		Me.ck4.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ck4.UseMnemonic = false
		Me.ck4.UseVisualStyleBackColor = true
		'
		'ck3
		'
		Me.ck3.AutoEllipsis = true
		Me.ck3.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ck3.Location = New System.Drawing.Point(60, 21)
		Me.ck3.Margin = New System.Windows.Forms.Padding(1)
		Me.ck3.Name = "ck3"
		Me.ck3.Size = New System.Drawing.Size(24, 33)
		Me.ck3.TabIndex = 2
		Me.ck3.Text = "3"
		Me.ck3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ck3.UseMnemonic = false
		Me.ck3.UseVisualStyleBackColor = true
		'
		'ck2
		'
		Me.ck2.AutoEllipsis = true
		Me.ck2.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ck2.Location = New System.Drawing.Point(34, 21)
		Me.ck2.Margin = New System.Windows.Forms.Padding(1)
		Me.ck2.Name = "ck2"
		Me.ck2.Size = New System.Drawing.Size(24, 33)
		Me.ck2.TabIndex = 1
		Me.ck2.Text = "2"
		Me.ck2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ck2.UseMnemonic = false
		Me.ck2.UseVisualStyleBackColor = true
		'
		'ck1
		'
		Me.ck1.AutoEllipsis = true
		Me.ck1.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ck1.Location = New System.Drawing.Point(8, 21)
		Me.ck1.Margin = New System.Windows.Forms.Padding(1)
		Me.ck1.Name = "ck1"
		Me.ck1.Size = New System.Drawing.Size(24, 33)
		Me.ck1.TabIndex = 0
		Me.ck1.Text = "1"
		Me.ck1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ck1.UseMnemonic = false
		Me.ck1.UseVisualStyleBackColor = true
		'
		'topLabel
		'
		Me.topLabel.BackColor = System.Drawing.Color.Black
		Me.topLabel.Dock = System.Windows.Forms.DockStyle.Top
		Me.topLabel.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
		Me.topLabel.ForeColor = System.Drawing.Color.LightSteelBlue
		Me.topLabel.Location = New System.Drawing.Point(0, 0)
		Me.topLabel.Name = "topLabel"
		Me.topLabel.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
		Me.topLabel.Size = New System.Drawing.Size(646, 40)
		Me.topLabel.TabIndex = 533
		Me.topLabel.Text = "Event Options"
		Me.topLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'FormNewEvent
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(646, 562)
		Me.Controls.Add(Me.topLabel)
		Me.Controls.Add(Me.grDays)
		Me.Controls.Add(Me.grSelDate)
		Me.Controls.Add(Me.grActions)
		Me.Controls.Add(Me.grDetails)
		Me.Controls.Add(Me.grHours)
		Me.Controls.Add(Me.bAddEvent)
		Me.Controls.Add(Me.bCancel)
		Me.Controls.Add(Me.bDeleteEvent)
		Me.Controls.Add(Me.grTiming)
		Me.Icon = My.Resources.ImageResources.Events
		Me.MaximizeBox = false
		Me.Name = "FormNewEvent"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Events - Scheduler"
		Me.TopMost = true
		Me.grDetails.ResumeLayout(false)
		Me.grDetails.PerformLayout
		Me.grDays.ResumeLayout(false)
		Me.contextMenuStrip1.ResumeLayout(false)
		Me.grSelDate.ResumeLayout(false)
		CType(Me.errorProvider1, System.ComponentModel.ISupportInitialize).EndInit
		Me.grTiming.ResumeLayout(false)
		Me.grActions.ResumeLayout(false)
		CType(Me.lsEvData, System.ComponentModel.ISupportInitialize).EndInit
		Me.grHours.ResumeLayout(false)
		Me.contextMenuStrip2.ResumeLayout(false)
		Me.ResumeLayout(false)
	End Sub
End Class
