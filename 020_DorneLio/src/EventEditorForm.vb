Imports System.ComponentModel

Partial Public Class EventEditorForm
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As DataGridViewCellStyle
        _components = New ComponentModel.Container()
        DataGridViewCellStyle1 = New DataGridViewCellStyle()
        DataGridViewCellStyle2 = New DataGridViewCellStyle()
        DataGridViewCellStyle3 = New DataGridViewCellStyle()
        HourIgnoredLabel = New Label()
        EventTypeComboBox = New ComboBox()
        _categoryLabel = New Label()
        EventNameBox = New TextBox()
        _hoursLabel = New Label()
        ToggleGroup = New GroupBox()
        DatePicker = New DateTimePicker()
        _timeLabel1 = New Label()
        _categoryGroupBox = New GroupBox()
        EventEnabledCheckBox = New CheckBox()
        EventCategoryLabel = New Label()
        EventCategoryComboBox = New ComboBox()
        EventTypeLabel = New Label()
        TertiaryGroup = New GroupBox()
        SundayCheckBox = New CheckBox()
        MondayCheckBox = New CheckBox()
        TuesdayCheckBox = New CheckBox()
        WednesdayCheckBox = New CheckBox()
        ThursdayCheckBox = New CheckBox()
        FridayCheckBox = New CheckBox()
        SaturdayCheckBox = New CheckBox()
        PrimaryMenuStrip = New ContextMenuStrip(_components)
        CheckAllDaysItem = New ToolStripMenuItem()
        UncheckAllDaysItem = New ToolStripMenuItem()
        InverseHoursItem = New ToolStripMenuItem()
        _hoursGroupBox = New GroupBox()
        SmartTimingCheckBox = New CheckBox()
        _descriptionLabel = New Label()
        EventTimePicker = New DateTimePicker()
        _daysGroupBox = New GroupBox()
        AddActionButton = New Button()
        EventDataGrid = New DataGridView()
        _nameColumn = New DataGridViewTextBoxColumn()
        _gridTextColumn = New DataGridViewTextBoxColumn()
        RemoveActionButton = New Button()
        RefreshTimer = New Timer(_components)
        InputErrorProvider = New ErrorProvider(_components)
        DeleteEventButton = New Button()
        CancelButton = New Button()
        AddEventButton = New Button()
        PrimaryGroup = New GroupBox()
        SecondaryMenuStrip = New ContextMenuStrip(_components)
        CheckAllHoursItem = New ToolStripMenuItem()
        UncheckAllHoursItem = New ToolStripMenuItem()
        InverseDaysItem = New ToolStripMenuItem()
        PageOption01 = New CheckBox()
        PageOption02 = New CheckBox()
        PageOption03 = New CheckBox()
        PageOption04 = New CheckBox()
        PageOption05 = New CheckBox()
        PageOption06 = New CheckBox()
        PageOption07 = New CheckBox()
        PageOption08 = New CheckBox()
        PageOption09 = New CheckBox()
        PageOption10 = New CheckBox()
        PageOption11 = New CheckBox()
        PageOption12 = New CheckBox()
        PageOption13 = New CheckBox()
        PageOption14 = New CheckBox()
        PageOption15 = New CheckBox()
        PageOption16 = New CheckBox()
        PageOption17 = New CheckBox()
        PageOption18 = New CheckBox()
        PageOption19 = New CheckBox()
        PageOption20 = New CheckBox()
        PageOption21 = New CheckBox()
        PageOption22 = New CheckBox()
        PageOption23 = New CheckBox()
        PageOption24 = New CheckBox()
        _categoryGroupBox.SuspendLayout()
        TertiaryGroup.SuspendLayout()
        PrimaryMenuStrip.SuspendLayout()
        _hoursGroupBox.SuspendLayout()
        _daysGroupBox.SuspendLayout()
        CType(EventDataGrid, ISupportInitialize).BeginInit()
        ToggleGroup.SuspendLayout()
        CType(InputErrorProvider, ISupportInitialize).BeginInit()
        PrimaryGroup.SuspendLayout()
        SecondaryMenuStrip.SuspendLayout()
        Me.SuspendLayout()
        ' 
        ' HourIgnoredLabel
        ' 
        HourIgnoredLabel.AutoEllipsis = True
        HourIgnoredLabel.ForeColor = Color.Red
        HourIgnoredLabel.Location = New Point(172, 16)
        HourIgnoredLabel.Margin = New Padding(2, 0, 0, 0)
        HourIgnoredLabel.Name = "hsv"
        HourIgnoredLabel.Size = New Size(126, 23)
        HourIgnoredLabel.TabIndex = 35
        HourIgnoredLabel.Text = "(Sync'd)"
        HourIgnoredLabel.TextAlign = ContentAlignment.MiddleLeft
        HourIgnoredLabel.UseMnemonic = False
        ' 
        ' EventTypeComboBox
        ' 
        EventTypeComboBox.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        EventTypeComboBox.DropDownStyle = ComboBoxStyle.DropDownList
        EventTypeComboBox.FormattingEnabled = True
        EventTypeComboBox.Items.AddRange(New Object() {"Document", "Email", "Event", "Fax", "File", "Phone", "Show Note"})
        EventTypeComboBox.Location = New Point(11, 79)
        EventTypeComboBox.Name = "hsw"
        EventTypeComboBox.Size = New Size(272, 21)
        EventTypeComboBox.TabIndex = 32
        ' 
        ' _categoryLabel
        ' 
        _categoryLabel.AutoEllipsis = True
        _categoryLabel.Location = New Point(11, 15)
        _categoryLabel.Margin = New Padding(1)
        _categoryLabel.Name = ""
        _categoryLabel.Size = New Size(271, 18)
        _categoryLabel.TabIndex = 4
        _categoryLabel.Text = ""
        _categoryLabel.TextAlign = ContentAlignment.BottomLeft
        _categoryLabel.UseMnemonic = False
        ' 
        ' EventNameBox
        ' 
        EventNameBox.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        EventNameBox.BorderStyle = BorderStyle.FixedSingle
        EventNameBox.Location = New Point(11, 34)
        EventNameBox.Margin = New Padding(1)
        EventNameBox.Name = "htf"
        EventNameBox.Size = New Size(272, 20)
        EventNameBox.TabIndex = 5
        ' 
        ' _hoursLabel
        ' 
        _hoursLabel.AutoEllipsis = True
        _hoursLabel.Location = New Point(6, 17)
        _hoursLabel.Name = "aig"
        _hoursLabel.Size = New Size(96, 23)
        _hoursLabel.TabIndex = 25
        _hoursLabel.Text = "Current Queue"
        _hoursLabel.TextAlign = ContentAlignment.MiddleRight
        _hoursLabel.UseMnemonic = False
        ' 
        ' ToggleGroup
        ' 
        ToggleGroup.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        ToggleGroup.Controls.Add(_hoursLabel)
        ToggleGroup.Controls.Add(DatePicker)
        ToggleGroup.Location = New Point(312, 50)
        ToggleGroup.Margin = New Padding(3, 0, 3, 0)
        ToggleGroup.Name = "aij"
        ToggleGroup.Size = New Size(323, 55)
        ToggleGroup.TabIndex = 26
        ToggleGroup.TabStop = False
        ToggleGroup.Text = "Logs"
        ' 
        ' DatePicker
        ' 
        DatePicker.CustomFormat = ""
        DatePicker.Format = DateTimePickerFormat.Custom
        DatePicker.Location = New Point(108, 18)
        DatePicker.Name = ""
        DatePicker.Size = New Size(163, 20)
        DatePicker.TabIndex = 9
        ' 
        ' _timeLabel1
        ' 
        _timeLabel1.BackColor = Color.Black
        _timeLabel1.Dock = DockStyle.Top
        _timeLabel1.Font = New Font("Trebuchet MS", 14.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        _timeLabel1.ForeColor = Color.LightSteelBlue
        _timeLabel1.Location = New Point(0, 0)
        _timeLabel1.Name = "aie"
        _timeLabel1.Padding = New Padding(3, 0, 0, 0)
        _timeLabel1.Size = New Size(646, 40)
        _timeLabel1.TabIndex = 533
        _timeLabel1.Text = "New Rotation"
        _timeLabel1.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' _categoryGroupBox
        ' 
        _categoryGroupBox.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        _categoryGroupBox.Controls.Add(EventEnabledCheckBox)
        _categoryGroupBox.Controls.Add(EventCategoryComboBox)
        _categoryGroupBox.Controls.Add(EventTypeLabel)
        _categoryGroupBox.Controls.Add(EventCategoryLabel)
        _categoryGroupBox.Controls.Add(EventTypeComboBox)
        _categoryGroupBox.Controls.Add(_categoryLabel)
        _categoryGroupBox.Controls.Add(EventNameBox)
        _categoryGroupBox.Location = New Point(8, 50)
        _categoryGroupBox.Margin = New Padding(1)
        _categoryGroupBox.Name = ""
        _categoryGroupBox.Size = New Size(300, 175)
        _categoryGroupBox.TabIndex = 14
        _categoryGroupBox.TabStop = False
        _categoryGroupBox.Text = ""
        ' 
        ' EventEnabledCheckBox
        ' 
        EventEnabledCheckBox.Checked = True
        EventEnabledCheckBox.CheckState = CheckState.Checked
        EventEnabledCheckBox.Location = New Point(11, 151)
        EventEnabledCheckBox.Name = ""
        EventEnabledCheckBox.Size = New Size(125, 18)
        EventEnabledCheckBox.TabIndex = 16
        EventEnabledCheckBox.Text = ""
        EventEnabledCheckBox.UseVisualStyleBackColor = True
        ' 
        ' EventCategoryLabel
        ' 
        EventCategoryLabel.AutoEllipsis = True
        EventCategoryLabel.BackColor = Color.Transparent
        EventCategoryLabel.Location = New Point(10, 103)
        EventCategoryLabel.Name = ""
        EventCategoryLabel.Size = New Size(272, 18)
        EventCategoryLabel.TabIndex = 33
        EventCategoryLabel.Text = ""
        EventCategoryLabel.TextAlign = ContentAlignment.BottomLeft
        EventCategoryLabel.UseMnemonic = False
        ' 
        ' EventCategoryComboBox
        ' 
        EventCategoryComboBox.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        EventCategoryComboBox.DropDownStyle = ComboBoxStyle.DropDownList
        EventCategoryComboBox.FormattingEnabled = True
        EventCategoryComboBox.Location = New Point(10, 124)
        EventCategoryComboBox.Name = ""
        EventCategoryComboBox.Size = New Size(272, 21)
        EventCategoryComboBox.TabIndex = 34
        ' 
        ' EventTypeLabel
        ' 
        EventTypeLabel.AutoEllipsis = True
        EventTypeLabel.BackColor = Color.Transparent
        EventTypeLabel.Location = New Point(11, 58)
        EventTypeLabel.Name = ""
        EventTypeLabel.Size = New Size(272, 18)
        EventTypeLabel.TabIndex = 31
        EventTypeLabel.Text = ""
        EventTypeLabel.TextAlign = ContentAlignment.BottomLeft
        EventTypeLabel.UseMnemonic = False
        ' 
        ' TertiaryGroup
        ' 
        TertiaryGroup.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        TertiaryGroup.ContextMenuStrip = PrimaryMenuStrip
        TertiaryGroup.Controls.Add(SundayCheckBox)
        TertiaryGroup.Controls.Add(TuesdayCheckBox)
        TertiaryGroup.Controls.Add(SaturdayCheckBox)
        TertiaryGroup.Controls.Add(MondayCheckBox)
        TertiaryGroup.Controls.Add(WednesdayCheckBox)
        TertiaryGroup.Controls.Add(FridayCheckBox)
        TertiaryGroup.Controls.Add(ThursdayCheckBox)
        TertiaryGroup.Location = New Point(312, 108)
        TertiaryGroup.Margin = New Padding(3, 0, 3, 0)
        TertiaryGroup.Name = ""
        TertiaryGroup.Size = New Size(323, 73)
        TertiaryGroup.TabIndex = 24
        TertiaryGroup.TabStop = False
        TertiaryGroup.Text = ""
        ' 
        ' SundayCheckBox
        ' 
        SundayCheckBox.AutoEllipsis = True
        SundayCheckBox.CheckAlign = ContentAlignment.BottomCenter
        SundayCheckBox.Location = New Point(258, 18)
        SundayCheckBox.Margin = New Padding(0)
        SundayCheckBox.Name = ""
        SundayCheckBox.Size = New Size(40, 30)
        SundayCheckBox.TabIndex = 17
        SundayCheckBox.Text = ""
        SundayCheckBox.TextAlign = ContentAlignment.TopCenter
        SundayCheckBox.UseMnemonic = False
        SundayCheckBox.UseVisualStyleBackColor = True
        ' 
        ' MondayCheckBox
        ' 
        MondayCheckBox.AutoEllipsis = True
        MondayCheckBox.CheckAlign = ContentAlignment.BottomCenter
        MondayCheckBox.Location = New Point(18, 18)
        MondayCheckBox.Margin = New Padding(0)
        MondayCheckBox.Name = ""
        MondayCheckBox.Size = New Size(40, 30)
        MondayCheckBox.TabIndex = 18
        MondayCheckBox.Text = ""
        MondayCheckBox.TextAlign = ContentAlignment.TopCenter
        MondayCheckBox.UseMnemonic = False
        MondayCheckBox.UseVisualStyleBackColor = True
        ' 
        ' TuesdayCheckBox
        ' 
        TuesdayCheckBox.AutoEllipsis = True
        TuesdayCheckBox.CheckAlign = ContentAlignment.BottomCenter
        TuesdayCheckBox.Location = New Point(58, 18)
        TuesdayCheckBox.Margin = New Padding(0)
        TuesdayCheckBox.Name = ""
        TuesdayCheckBox.Size = New Size(40, 30)
        TuesdayCheckBox.TabIndex = 19
        TuesdayCheckBox.Text = ""
        TuesdayCheckBox.TextAlign = ContentAlignment.TopCenter
        TuesdayCheckBox.UseMnemonic = False
        TuesdayCheckBox.UseVisualStyleBackColor = True
        ' 
        ' WednesdayCheckBox
        ' 
        WednesdayCheckBox.AutoEllipsis = True
        WednesdayCheckBox.CheckAlign = ContentAlignment.BottomCenter
        WednesdayCheckBox.Location = New Point(98, 18)
        WednesdayCheckBox.Margin = New Padding(0)
        WednesdayCheckBox.Name = ""
        WednesdayCheckBox.Size = New Size(40, 30)
        WednesdayCheckBox.TabIndex = 20
        WednesdayCheckBox.Text = ""
        WednesdayCheckBox.TextAlign = ContentAlignment.TopCenter
        WednesdayCheckBox.UseMnemonic = False
        WednesdayCheckBox.UseVisualStyleBackColor = True
        ' 
        ' ThursdayCheckBox
        ' 
        ThursdayCheckBox.AutoEllipsis = True
        ThursdayCheckBox.CheckAlign = ContentAlignment.BottomCenter
        ThursdayCheckBox.Location = New Point(138, 18)
        ThursdayCheckBox.Margin = New Padding(0)
        ThursdayCheckBox.Name = ""
        ThursdayCheckBox.Size = New Size(40, 30)
        ThursdayCheckBox.TabIndex = 21
        ThursdayCheckBox.Text = ""
        ThursdayCheckBox.TextAlign = ContentAlignment.TopCenter
        ThursdayCheckBox.UseMnemonic = False
        ThursdayCheckBox.UseVisualStyleBackColor = True
        ' 
        ' FridayCheckBox
        ' 
        FridayCheckBox.AutoEllipsis = True
        FridayCheckBox.CheckAlign = ContentAlignment.BottomCenter
        FridayCheckBox.Location = New Point(178, 18)
        FridayCheckBox.Margin = New Padding(0)
        FridayCheckBox.Name = ""
        FridayCheckBox.Size = New Size(40, 30)
        FridayCheckBox.TabIndex = 22
        FridayCheckBox.Text = ""
        FridayCheckBox.TextAlign = ContentAlignment.TopCenter
        FridayCheckBox.UseMnemonic = False
        FridayCheckBox.UseVisualStyleBackColor = True
        ' 
        ' SaturdayCheckBox
        ' 
        SaturdayCheckBox.AutoEllipsis = True
        SaturdayCheckBox.CheckAlign = ContentAlignment.BottomCenter
        SaturdayCheckBox.Location = New Point(218, 18)
        SaturdayCheckBox.Margin = New Padding(0)
        SaturdayCheckBox.Name = ""
        SaturdayCheckBox.Size = New Size(40, 30)
        SaturdayCheckBox.TabIndex = 23
        SaturdayCheckBox.Text = ""
        SaturdayCheckBox.TextAlign = ContentAlignment.TopCenter
        SaturdayCheckBox.UseMnemonic = False
        SaturdayCheckBox.UseVisualStyleBackColor = True
        ' 
        ' PrimaryMenuStrip
        ' 
        PrimaryMenuStrip.Items.AddRange(New ToolStripItem() {CheckAllDaysItem, UncheckAllDaysItem, InverseHoursItem})
        PrimaryMenuStrip.Name = ""
        PrimaryMenuStrip.ShowImageMargin = False
        PrimaryMenuStrip.Size = New Size(113, 70)
        ' 
        ' CheckAllDaysItem
        ' 
        CheckAllDaysItem.Name = ""
        CheckAllDaysItem.Size = New Size(112, 22)
        CheckAllDaysItem.Text = ""
        ' 
        ' UncheckAllDaysItem
        ' 
        UncheckAllDaysItem.Name = ""
        UncheckAllDaysItem.Size = New Size(112, 22)
        UncheckAllDaysItem.Text = ""
        ' 
        ' InverseHoursItem
        ' 
        InverseHoursItem.Name = ""
        InverseHoursItem.Size = New Size(112, 22)
        InverseHoursItem.Text = ""
        ' 
        ' _hoursGroupBox
        ' 
        _hoursGroupBox.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        _hoursGroupBox.Controls.Add(HourIgnoredLabel)
        _hoursGroupBox.Controls.Add(SmartTimingCheckBox)
        _hoursGroupBox.Controls.Add(_descriptionLabel)
        _hoursGroupBox.Controls.Add(EventTimePicker)
        _hoursGroupBox.Location = New Point(8, 229)
        _hoursGroupBox.Name = ""
        _hoursGroupBox.Size = New Size(300, 66)
        _hoursGroupBox.TabIndex = 27
        _hoursGroupBox.TabStop = False
        _hoursGroupBox.Text = ""
        ' 
        ' SmartTimingCheckBox
        ' 
        SmartTimingCheckBox.Location = New Point(9, 43)
        SmartTimingCheckBox.Name = ""
        SmartTimingCheckBox.Size = New Size(273, 18)
        SmartTimingCheckBox.TabIndex = 35
        SmartTimingCheckBox.Text = ""
        SmartTimingCheckBox.UseVisualStyleBackColor = True
        ' 
        ' _descriptionLabel
        ' 
        _descriptionLabel.AutoEllipsis = True
        _descriptionLabel.Location = New Point(6, 16)
        _descriptionLabel.Name = ""
        _descriptionLabel.Size = New Size(87, 23)
        _descriptionLabel.TabIndex = 6
        _descriptionLabel.Text = ""
        _descriptionLabel.TextAlign = ContentAlignment.MiddleLeft
        _descriptionLabel.UseMnemonic = False
        ' 
        ' EventTimePicker
        ' 
        EventTimePicker.CustomFormat = ""
        EventTimePicker.Format = DateTimePickerFormat.Custom
        EventTimePicker.Location = New Point(96, 17)
        EventTimePicker.Margin = New Padding(0)
        EventTimePicker.Name = ""
        EventTimePicker.ShowUpDown = True
        EventTimePicker.Size = New Size(74, 20)
        EventTimePicker.TabIndex = 36
        ' 
        ' _daysGroupBox
        ' 
        _daysGroupBox.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        _daysGroupBox.Controls.Add(AddActionButton)
        _daysGroupBox.Controls.Add(EventDataGrid)
        _daysGroupBox.Controls.Add(RemoveActionButton)
        _daysGroupBox.Location = New Point(8, 301)
        _daysGroupBox.Name = ""
        _daysGroupBox.Size = New Size(627, 236)
        _daysGroupBox.TabIndex = 40
        _daysGroupBox.TabStop = False
        _daysGroupBox.Text = ""
        ' 
        ' AddActionButton
        ' 
        AddActionButton.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        AddActionButton.Image = Resources.AddIcon
        AddActionButton.Location = New Point(587, 19)
        AddActionButton.Margin = New Padding(0)
        AddActionButton.Name = ""
        AddActionButton.Size = New Size(34, 105)
        AddActionButton.TabIndex = 33
        AddActionButton.UseVisualStyleBackColor = True
        ' 
        ' EventDataGrid
        ' 
        EventDataGrid.AllowDrop = True
        EventDataGrid.AllowUserToAddRows = False
        EventDataGrid.AllowUserToResizeColumns = False
        EventDataGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = Color.FromArgb(223, 230, 232)
        EventDataGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        EventDataGrid.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        EventDataGrid.BackgroundColor = SystemColors.Window
        EventDataGrid.CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal
        EventDataGrid.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = Color.SlateGray
        DataGridViewCellStyle2.ForeColor = Color.White
        DataGridViewCellStyle2.Padding = New Padding(3)
        DataGridViewCellStyle2.WrapMode = DataGridViewTriState.True
        EventDataGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        EventDataGrid.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        EventDataGrid.Columns.AddRange(New DataGridViewColumn() {_nameColumn, _gridTextColumn})
        DataGridViewCellStyle3.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = SystemColors.Window
        DataGridViewCellStyle3.Font = New Font("", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        DataGridViewCellStyle3.ForeColor = SystemColors.ControlText
        DataGridViewCellStyle3.Padding = New Padding(3)
        DataGridViewCellStyle3.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = DataGridViewTriState.False
        EventDataGrid.DefaultCellStyle = DataGridViewCellStyle3
        EventDataGrid.EnableHeadersVisualStyles = False
        EventDataGrid.Location = New Point(6, 19)
        EventDataGrid.Margin = New Padding(2)
        EventDataGrid.MultiSelect = False
        EventDataGrid.Name = ""
        EventDataGrid.RowHeadersVisible = False
        EventDataGrid.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
        EventDataGrid.ScrollBars = ScrollBars.Vertical
        EventDataGrid.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        EventDataGrid.Size = New Size(576, 208)
        EventDataGrid.TabIndex = 32
        ' 
        ' _nameColumn
        ' 
        _nameColumn.FillWeight = 10.0F
        _nameColumn.HeaderText = ""
        _nameColumn.Name = ""
        _nameColumn.ReadOnly = True
        _nameColumn.SortMode = DataGridViewColumnSortMode.NotSortable
        _nameColumn.Width = 35
        ' 
        ' _gridTextColumn
        ' 
        _gridTextColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        _gridTextColumn.HeaderText = ""
        _gridTextColumn.Name = ""
        _gridTextColumn.ReadOnly = True
        _gridTextColumn.SortMode = DataGridViewColumnSortMode.NotSortable
        ' 
        ' RemoveActionButton
        ' 
        RemoveActionButton.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        RemoveActionButton.Image = Resources.RemoveIcon
        RemoveActionButton.Location = New Point(587, 124)
        RemoveActionButton.Margin = New Padding(0)
        RemoveActionButton.Name = ""
        RemoveActionButton.Size = New Size(34, 104)
        RemoveActionButton.TabIndex = 34
        RemoveActionButton.UseVisualStyleBackColor = True
        ' 
        ' RefreshTimer
        ' 
        RefreshTimer.Enabled = True
        RefreshTimer.Interval = 300
        ' 
        ' InputErrorProvider
        ' 
        InputErrorProvider.ContainerControl = Me
        ' 
        ' DeleteEventButton
        ' 
        DeleteEventButton.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        DeleteEventButton.Location = New Point(8, 545)
        DeleteEventButton.Name = ""
        DeleteEventButton.Size = New Size(120, 25)
        DeleteEventButton.TabIndex = 522
        DeleteEventButton.Text = ""
        DeleteEventButton.UseVisualStyleBackColor = True
        ' 
        ' CancelButton
        ' 
        CancelButton.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        CancelButton.Location = New Point(515, 545)
        CancelButton.Name = ""
        CancelButton.Size = New Size(120, 25)
        CancelButton.TabIndex = 523
        CancelButton.Text = ""
        CancelButton.UseVisualStyleBackColor = True
        ' 
        ' AddEventButton
        ' 
        AddEventButton.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        AddEventButton.Location = New Point(389, 545)
        AddEventButton.Name = ""
        AddEventButton.Size = New Size(120, 25)
        AddEventButton.TabIndex = 524
        AddEventButton.Text = ""
        AddEventButton.UseVisualStyleBackColor = True
        ' 
        ' PrimaryGroup
        ' 
        PrimaryGroup.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        PrimaryGroup.ContextMenuStrip = SecondaryMenuStrip
        PrimaryGroup.Controls.Add(PageOption24)
        PrimaryGroup.Controls.Add(PageOption23)
        PrimaryGroup.Controls.Add(PageOption22)
        PrimaryGroup.Controls.Add(PageOption21)
        PrimaryGroup.Controls.Add(PageOption20)
        PrimaryGroup.Controls.Add(PageOption19)
        PrimaryGroup.Controls.Add(PageOption18)
        PrimaryGroup.Controls.Add(PageOption17)
        PrimaryGroup.Controls.Add(PageOption16)
        PrimaryGroup.Controls.Add(PageOption15)
        PrimaryGroup.Controls.Add(PageOption14)
        PrimaryGroup.Controls.Add(PageOption13)
        PrimaryGroup.Controls.Add(PageOption01)
        PrimaryGroup.Controls.Add(PageOption02)
        PrimaryGroup.Controls.Add(PageOption03)
        PrimaryGroup.Controls.Add(PageOption04)
        PrimaryGroup.Controls.Add(PageOption05)
        PrimaryGroup.Controls.Add(PageOption06)
        PrimaryGroup.Controls.Add(PageOption07)
        PrimaryGroup.Controls.Add(PageOption08)
        PrimaryGroup.Controls.Add(PageOption09)
        PrimaryGroup.Controls.Add(PageOption10)
        PrimaryGroup.Controls.Add(PageOption11)
        PrimaryGroup.Controls.Add(PageOption12)
        PrimaryGroup.Location = New Point(312, 185)
        PrimaryGroup.Margin = New Padding(3, 0, 3, 0)
        PrimaryGroup.Name = ""
        PrimaryGroup.Size = New Size(323, 110)
        PrimaryGroup.TabIndex = 525
        PrimaryGroup.TabStop = False
        PrimaryGroup.Text = ""
        ' 
        ' SecondaryMenuStrip
        ' 
        SecondaryMenuStrip.Items.AddRange(New ToolStripItem() {CheckAllHoursItem, UncheckAllHoursItem, InverseDaysItem})
        SecondaryMenuStrip.Name = ""
        SecondaryMenuStrip.ShowImageMargin = False
        SecondaryMenuStrip.Size = New Size(113, 70)
        ' 
        ' CheckAllHoursItem
        ' 
        CheckAllHoursItem.Name = ""
        CheckAllHoursItem.Size = New Size(112, 22)
        CheckAllHoursItem.Text = ""
        ' 
        ' UncheckAllHoursItem
        ' 
        UncheckAllHoursItem.Name = ""
        UncheckAllHoursItem.Size = New Size(112, 22)
        UncheckAllHoursItem.Text = ""
        ' 
        ' InverseDaysItem
        ' 
        InverseDaysItem.Name = ""
        InverseDaysItem.Size = New Size(112, 22)
        InverseDaysItem.Text = ""
        ' 
        ' PageOption01
        ' 
        PageOption01.AutoEllipsis = True
        PageOption01.CheckAlign = ContentAlignment.BottomCenter
        PageOption01.Location = New Point(294, 21)
        PageOption01.Margin = New Padding(1)
        PageOption01.Name = ""
        PageOption01.Size = New Size(24, 33)
        PageOption01.TabIndex = 11
        PageOption01.Text = ""
        PageOption01.TextAlign = ContentAlignment.TopCenter
        PageOption01.UseMnemonic = False
        PageOption01.UseVisualStyleBackColor = True
        ' 
        ' PageOption02
        ' 
        PageOption02.AutoEllipsis = True
        PageOption02.CheckAlign = ContentAlignment.BottomCenter
        PageOption02.Location = New Point(268, 21)
        PageOption02.Margin = New Padding(1)
        PageOption02.Name = ""
        PageOption02.Size = New Size(24, 33)
        PageOption02.TabIndex = 10
        PageOption02.Text = ""
        PageOption02.TextAlign = ContentAlignment.TopCenter
        PageOption02.UseMnemonic = False
        PageOption02.UseVisualStyleBackColor = True
        ' 
        ' PageOption03
        ' 
        PageOption03.AutoEllipsis = True
        PageOption03.CheckAlign = ContentAlignment.BottomCenter
        PageOption03.Location = New Point(242, 21)
        PageOption03.Margin = New Padding(1)
        PageOption03.Name = ""
        PageOption03.Size = New Size(24, 33)
        PageOption03.TabIndex = 9
        PageOption03.Text = ""
        PageOption03.TextAlign = ContentAlignment.TopCenter
        PageOption03.UseMnemonic = False
        PageOption03.UseVisualStyleBackColor = True
        ' 
        ' PageOption04
        ' 
        PageOption04.AutoEllipsis = True
        PageOption04.CheckAlign = ContentAlignment.BottomCenter
        PageOption04.Location = New Point(216, 21)
        PageOption04.Margin = New Padding(1)
        PageOption04.Name = ""
        PageOption04.Size = New Size(24, 33)
        PageOption04.TabIndex = 8
        PageOption04.Text = ""
        PageOption04.TextAlign = ContentAlignment.TopCenter
        PageOption04.UseMnemonic = False
        PageOption04.UseVisualStyleBackColor = True
        ' 
        ' PageOption05
        ' 
        PageOption05.AutoEllipsis = True
        PageOption05.CheckAlign = ContentAlignment.BottomCenter
        PageOption05.Location = New Point(190, 21)
        PageOption05.Margin = New Padding(1)
        PageOption05.Name = ""
        PageOption05.Size = New Size(24, 33)
        PageOption05.TabIndex = 7
        PageOption05.Text = ""
        PageOption05.TextAlign = ContentAlignment.TopCenter
        PageOption05.UseMnemonic = False
        PageOption05.UseVisualStyleBackColor = True
        ' 
        ' PageOption06
        ' 
        PageOption06.AutoEllipsis = True
        PageOption06.CheckAlign = ContentAlignment.BottomCenter
        PageOption06.Location = New Point(164, 21)
        PageOption06.Margin = New Padding(1)
        PageOption06.Name = ""
        PageOption06.Size = New Size(24, 33)
        PageOption06.TabIndex = 6
        PageOption06.Text = ""
        PageOption06.TextAlign = ContentAlignment.TopCenter
        PageOption06.UseMnemonic = False
        PageOption06.UseVisualStyleBackColor = True
        ' 
        ' PageOption07
        ' 
        PageOption07.AutoEllipsis = True
        PageOption07.CheckAlign = ContentAlignment.BottomCenter
        PageOption07.Location = New Point(138, 21)
        PageOption07.Margin = New Padding(1)
        PageOption07.Name = ""
        PageOption07.Size = New Size(24, 33)
        PageOption07.TabIndex = 5
        PageOption07.Text = ""
        PageOption07.TextAlign = ContentAlignment.TopCenter
        PageOption07.UseMnemonic = False
        PageOption07.UseVisualStyleBackColor = True
        ' 
        ' PageOption08
        ' 
        PageOption08.AutoEllipsis = True
        PageOption08.CheckAlign = ContentAlignment.BottomCenter
        PageOption08.Location = New Point(112, 21)
        PageOption08.Margin = New Padding(1)
        PageOption08.Name = ""
        PageOption08.Size = New Size(24, 33)
        PageOption08.TabIndex = 4
        PageOption08.Text = ""
        PageOption08.TextAlign = ContentAlignment.TopCenter
        PageOption08.UseMnemonic = False
        PageOption08.UseVisualStyleBackColor = True
        ' 
        ' PageOption09
        ' 
        PageOption09.AutoEllipsis = True
        PageOption09.CheckAlign = ContentAlignment.BottomCenter
        PageOption09.Location = New Point(86, 21)
        PageOption09.Margin = New Padding(1)
        PageOption09.Name = ""
        PageOption09.Size = New Size(24, 33)
        PageOption09.TabIndex = 3
        PageOption09.Text = ""
        PageOption09.TextAlign = ContentAlignment.TopCenter
        PageOption09.UseMnemonic = False
        PageOption09.UseVisualStyleBackColor = True
        ' 
        ' PageOption10
        ' 
        PageOption10.AutoEllipsis = True
        PageOption10.CheckAlign = ContentAlignment.BottomCenter
        PageOption10.Location = New Point(60, 21)
        PageOption10.Margin = New Padding(1)
        PageOption10.Name = ""
        PageOption10.Size = New Size(24, 33)
        PageOption10.TabIndex = 2
        PageOption10.Text = ""
        PageOption10.TextAlign = ContentAlignment.TopCenter
        PageOption10.UseMnemonic = False
        PageOption10.UseVisualStyleBackColor = True
        ' 
        ' PageOption11
        ' 
        PageOption11.AutoEllipsis = True
        PageOption11.CheckAlign = ContentAlignment.BottomCenter
        PageOption11.Location = New Point(34, 21)
        PageOption11.Margin = New Padding(1)
        PageOption11.Name = ""
        PageOption11.Size = New Size(24, 33)
        PageOption11.TabIndex = 1
        PageOption11.Text = ""
        PageOption11.TextAlign = ContentAlignment.TopCenter
        PageOption11.UseMnemonic = False
        PageOption11.UseVisualStyleBackColor = True
        ' 
        ' PageOption12
        ' 
        PageOption12.AutoEllipsis = True
        PageOption12.CheckAlign = ContentAlignment.BottomCenter
        PageOption12.Location = New Point(8, 21)
        PageOption12.Margin = New Padding(1)
        PageOption12.Name = ""
        PageOption12.Size = New Size(24, 33)
        PageOption12.TabIndex = 0
        PageOption12.Text = ""
        PageOption12.TextAlign = ContentAlignment.TopCenter
        PageOption12.UseMnemonic = False
        PageOption12.UseVisualStyleBackColor = True
        ' 
        ' PageOption13
        ' 
        PageOption13.AutoEllipsis = True
        PageOption13.CheckAlign = ContentAlignment.BottomCenter
        PageOption13.Location = New Point(8, 56)
        PageOption13.Margin = New Padding(1)
        PageOption13.Name = ""
        PageOption13.Size = New Size(24, 33)
        PageOption13.TabIndex = 12
        PageOption13.Text = ""
        PageOption13.TextAlign = ContentAlignment.TopCenter
        PageOption13.UseMnemonic = False
        PageOption13.UseVisualStyleBackColor = True
        ' 
        ' PageOption14
        ' 
        PageOption14.AutoEllipsis = True
        PageOption14.CheckAlign = ContentAlignment.BottomCenter
        PageOption14.Location = New Point(34, 56)
        PageOption14.Margin = New Padding(1)
        PageOption14.Name = ""
        PageOption14.Size = New Size(24, 33)
        PageOption14.TabIndex = 13
        PageOption14.Text = ""
        PageOption14.TextAlign = ContentAlignment.TopCenter
        PageOption14.UseMnemonic = False
        PageOption14.UseVisualStyleBackColor = True
        ' 
        ' PageOption15
        ' 
        PageOption15.AutoEllipsis = True
        PageOption15.CheckAlign = ContentAlignment.BottomCenter
        PageOption15.Location = New Point(60, 56)
        PageOption15.Margin = New Padding(1)
        PageOption15.Name = ""
        PageOption15.Size = New Size(24, 33)
        PageOption15.TabIndex = 14
        PageOption15.Text = ""
        PageOption15.TextAlign = ContentAlignment.TopCenter
        PageOption15.UseMnemonic = False
        PageOption15.UseVisualStyleBackColor = True
        ' 
        ' PageOption16
        ' 
        PageOption16.AutoEllipsis = True
        PageOption16.CheckAlign = ContentAlignment.BottomCenter
        PageOption16.Location = New Point(86, 56)
        PageOption16.Margin = New Padding(1)
        PageOption16.Name = ""
        PageOption16.Size = New Size(24, 33)
        PageOption16.TabIndex = 15
        PageOption16.Text = ""
        PageOption16.TextAlign = ContentAlignment.TopCenter
        PageOption16.UseMnemonic = False
        PageOption16.UseVisualStyleBackColor = True
        ' 
        ' PageOption17
        ' 
        PageOption17.AutoEllipsis = True
        PageOption17.CheckAlign = ContentAlignment.BottomCenter
        PageOption17.Location = New Point(112, 56)
        PageOption17.Margin = New Padding(1)
        PageOption17.Name = ""
        PageOption17.Size = New Size(24, 33)
        PageOption17.TabIndex = 16
        PageOption17.Text = ""
        PageOption17.TextAlign = ContentAlignment.TopCenter
        PageOption17.UseMnemonic = False
        PageOption17.UseVisualStyleBackColor = True
        ' 
        ' PageOption18
        ' 
        PageOption18.AutoEllipsis = True
        PageOption18.CheckAlign = ContentAlignment.BottomCenter
        PageOption18.Location = New Point(138, 56)
        PageOption18.Margin = New Padding(1)
        PageOption18.Name = ""
        PageOption18.Size = New Size(24, 33)
        PageOption18.TabIndex = 17
        PageOption18.Text = ""
        PageOption18.TextAlign = ContentAlignment.TopCenter
        PageOption18.UseMnemonic = False
        PageOption18.UseVisualStyleBackColor = True
        ' 
        ' PageOption19
        ' 
        PageOption19.AutoEllipsis = True
        PageOption19.CheckAlign = ContentAlignment.BottomCenter
        PageOption19.Location = New Point(164, 56)
        PageOption19.Margin = New Padding(1)
        PageOption19.Name = ""
        PageOption19.Size = New Size(24, 33)
        PageOption19.TabIndex = 18
        PageOption19.Text = ""
        PageOption19.TextAlign = ContentAlignment.TopCenter
        PageOption19.UseMnemonic = False
        PageOption19.UseVisualStyleBackColor = True
        ' 
        ' PageOption20
        ' 
        PageOption20.AutoEllipsis = True
        PageOption20.CheckAlign = ContentAlignment.BottomCenter
        PageOption20.Location = New Point(190, 56)
        PageOption20.Margin = New Padding(1)
        PageOption20.Name = ""
        PageOption20.Size = New Size(24, 33)
        PageOption20.TabIndex = 19
        PageOption20.Text = ""
        PageOption20.TextAlign = ContentAlignment.TopCenter
        PageOption20.UseMnemonic = False
        PageOption20.UseVisualStyleBackColor = True
        ' 
        ' PageOption21
        ' 
        PageOption21.AutoEllipsis = True
        PageOption21.CheckAlign = ContentAlignment.BottomCenter
        PageOption21.Location = New Point(216, 56)
        PageOption21.Margin = New Padding(1)
        PageOption21.Name = ""
        PageOption21.Size = New Size(24, 33)
        PageOption21.TabIndex = 20
        PageOption21.Text = ""
        PageOption21.TextAlign = ContentAlignment.TopCenter
        PageOption21.UseMnemonic = False
        PageOption21.UseVisualStyleBackColor = True
        ' 
        ' PageOption22
        ' 
        PageOption22.AutoEllipsis = True
        PageOption22.CheckAlign = ContentAlignment.BottomCenter
        PageOption22.Location = New Point(242, 56)
        PageOption22.Margin = New Padding(1)
        PageOption22.Name = ""
        PageOption22.Size = New Size(24, 33)
        PageOption22.TabIndex = 21
        PageOption22.Text = ""
        PageOption22.TextAlign = ContentAlignment.TopCenter
        PageOption22.UseMnemonic = False
        PageOption22.UseVisualStyleBackColor = True
        ' 
        ' PageOption23
        ' 
        PageOption23.AutoEllipsis = True
        PageOption23.CheckAlign = ContentAlignment.BottomCenter
        PageOption23.Location = New Point(268, 56)
        PageOption23.Margin = New Padding(1)
        PageOption23.Name = ""
        PageOption23.Size = New Size(24, 33)
        PageOption23.TabIndex = 22
        PageOption23.Text = ""
        PageOption23.TextAlign = ContentAlignment.TopCenter
        PageOption23.UseMnemonic = False
        PageOption23.UseVisualStyleBackColor = True
        ' 
        ' PageOption24
        ' 
        PageOption24.AutoEllipsis = True
        PageOption24.CheckAlign = ContentAlignment.BottomCenter
        PageOption24.Location = New Point(294, 56)
        PageOption24.Margin = New Padding(1)
        PageOption24.Name = ""
        PageOption24.Size = New Size(24, 33)
        PageOption24.TabIndex = 23
        PageOption24.Text = ""
        PageOption24.TextAlign = ContentAlignment.TopCenter
        PageOption24.UseMnemonic = False
        PageOption24.UseVisualStyleBackColor = True
        ' 
        ' EventEditorForm
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        Me.ClientSize = New Size(646, 579)
        Me.Controls.Add(_timeLabel1)
        Me.Controls.Add(ToggleGroup)
        Me.Controls.Add(PrimaryGroup)
        Me.Controls.Add(TertiaryGroup)
        Me.Controls.Add(_hoursGroupBox)
        Me.Controls.Add(_daysGroupBox)
        Me.Controls.Add(_categoryGroupBox)
        Me.Controls.Add(AddEventButton)
        Me.Controls.Add(CancelButton)
        Me.Controls.Add(DeleteEventButton)
        Me.Icon = Resources.FormIcon
        Me.MaximizeBox = False
        Me.Name = "x"
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "Rotation Editor"
        Me.TopMost = True
        _categoryGroupBox.ResumeLayout(False)
        _categoryGroupBox.PerformLayout()
        TertiaryGroup.ResumeLayout(False)
        PrimaryMenuStrip.ResumeLayout(False)
        _hoursGroupBox.ResumeLayout(False)
        _daysGroupBox.ResumeLayout(False)
        CType(EventDataGrid, ISupportInitialize).EndInit()
        ToggleGroup.ResumeLayout(False)
        CType(InputErrorProvider, ISupportInitialize).EndInit()
        PrimaryGroup.ResumeLayout(False)
        SecondaryMenuStrip.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
