Partial Public Class EventEditorForm
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me._componentsContainer = CreateComponentContainer()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = CreateCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = CreateCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = CreateCellStyle()
        Me._eventDetailsGroupBox = CreateGroupBox()
        Me.EventEnabledCheckBox = CreateCheckBox()
        Me.EventCategoryLabel = CreateLabel()
        Me.EventCategoryBox = CreateComboBox()
        Me.EventTypeLabel = CreateLabel()
        Me.EventTypeComboBox = CreateComboBox()
        Me._ignoredLabel = CreateLabel()
        Me.EventNameTextBox = CreateTextBox()
        Me.DatePicker = CreateDateTimePicker()
        Me.SundayCheckBox = CreateCheckBox()
        Me.ThursdayCheckBox = CreateCheckBox()
        Me.WednesdayCheckBox = CreateCheckBox()
        Me.TuesdayCheckBox = CreateCheckBox()
        Me.MondayCheckBox = CreateCheckBox()
        Me.FridayCheckBox = CreateCheckBox()
        Me._eventGroupBox = CreateGroupBox()
        Me.PrimaryContextMenu = CreateContextMenu(Me._componentsContainer)
        Me.CheckAllDaysMenuItem = CreateToolStripMenuItem()
        Me.UncheckAllDaysMenuItem = CreateToolStripMenuItem()
        Me.InverseHoursMenuItem = CreateToolStripMenuItem()
        Me.AddEventButton = CreateButton()
        Me._groupFirst = CreateGroupBox()
        Me.SecondaryContextMenu = CreateContextMenu(Me._componentsContainer)
        Me.CheckAllHoursMenuItem = CreateToolStripMenuItem()
        Me.UncheckAllHoursMenuItem = CreateToolStripMenuItem()
        Me.InverseDaysMenuItem = CreateToolStripMenuItem()
        Me._checkFlag24 = CreateCheckBox()
        Me._checkFlag23 = CreateCheckBox()
        Me._checkFlag22 = CreateCheckBox()
        Me._checkFlag21 = CreateCheckBox()
        Me._checkFlag20 = CreateCheckBox()
        Me._checkFlag19 = CreateCheckBox()
        Me._checkFlag18 = CreateCheckBox()
        Me._checkFlag17 = CreateCheckBox()
        Me._checkFlag16 = CreateCheckBox()
        Me._checkFlag15 = CreateCheckBox()
        Me._checkFlag14 = CreateCheckBox()
        Me._checkFlag13 = CreateCheckBox()
        Me._checkFlag12 = CreateCheckBox()
        Me._checkFlag10 = CreateCheckBox()
        Me._checkFlag11 = CreateCheckBox()
        Me._checkFlag08 = CreateCheckBox()
        Me._checkFlag09 = CreateCheckBox()
        Me._checkFlag06 = CreateCheckBox()
        Me._checkFlag07 = CreateCheckBox()
        Me._checkFlag03 = CreateCheckBox()
        Me._checkFlag04 = CreateCheckBox()
        Me._checkFlag05 = CreateCheckBox()
        Me._checkFlag01 = CreateCheckBox()
        Me._checkFlag02 = CreateCheckBox()
        Me._groupSchedule = CreateGroupBox()
        Me.SmartTimingBox = CreateCheckBox()
        Me.EventTimePicker = CreateDateTimePicker()
        Me.IgnoredHourLabel = CreateLabel()
        Me._hoursLabel2 = CreateLabel()
        Me.SaturdayCheckBox = CreateCheckBox()
        Me._groupActions = CreateGroupBox()
        Me.RemoveActionButton = CreateButton()
        Me.AddActionButton = CreateButton()
        Me.EventDataGrid = CreateDataGridView()
        Me._eventDateColumn = CreateTextBoxColumn()
        Me._columnValue = CreateTextBoxColumn()
        Me.ValidationErrorProvider = CreateErrorProvider(Me._componentsContainer)
        Me.DeleteEventButton = CreateButton()
        Me.CancelButton = CreateButton()
        Me.UpdateTimer = CreateTimer(Me._componentsContainer)
        Me._groupThird = CreateGroupBox()
        Me._hoursLabel3 = CreateLabel()
        Me._hoursLabel1 = CreateLabel()
        SuspendControlLayout(Me._eventDetailsGroupBox)
        SuspendControlLayout(Me._eventGroupBox)
        SuspendControlLayout(Me.PrimaryContextMenu)
        SuspendControlLayout(Me._groupThird)
        SuspendControlLayout(Me._groupSchedule)
        SuspendControlLayout(Me._groupActions)
        BeginComponentInit(Me.EventDataGrid)
        SuspendControlLayout(Me._groupFirst)
        BeginComponentInit(Me.ValidationErrorProvider)
        SuspendControlLayout(Me.SecondaryContextMenu)
        BeginControlLayout(Me)
        '
        '_eventDetailsGroupBox
        '
        SetAnchor(Me._eventDetailsGroupBox, (CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)))
        AddControl(GetControlCollection(Me._eventDetailsGroupBox), Me.EventCategoryLabel)
        AddControl(GetControlCollection(Me._eventDetailsGroupBox), Me.EventCategoryBox)
        AddControl(GetControlCollection(Me._eventDetailsGroupBox), Me.EventTypeLabel)
        AddControl(GetControlCollection(Me._eventDetailsGroupBox), Me.EventTypeComboBox)
        AddControl(GetControlCollection(Me._eventDetailsGroupBox), Me._ignoredLabel)
        AddControl(GetControlCollection(Me._eventDetailsGroupBox), Me.EventNameTextBox)
        AddControl(GetControlCollection(Me._eventDetailsGroupBox), Me.EventEnabledCheckBox)
        Me._eventDetailsGroupBox.Location = New System.Drawing.Point(8, 50)
        Me._eventDetailsGroupBox.Margin = New System.Windows.Forms.Padding(1)
        Me._eventDetailsGroupBox.Name = dp(Of String)(1064050159UI)
        Me._eventDetailsGroupBox.Size = New System.Drawing.Size(300, 175)
        Me._eventDetailsGroupBox.TabIndex = 14
        Me._eventDetailsGroupBox.TabStop = False
        Me._eventDetailsGroupBox.Text = dm(Of String)(1302159336UI)
        '
        'EventCategoryLabel
        '
        Me.EventCategoryLabel.AutoEllipsis = True
        Me.EventCategoryLabel.BackColor = System.Drawing.Color.Transparent
        Me.EventCategoryLabel.Location = New System.Drawing.Point(10, 103)
        Me.EventCategoryLabel.Name = dn(Of String)(2914908852UI)
        Me.EventCategoryLabel.Size = New System.Drawing.Size(272, 18)
        Me.EventCategoryLabel.TabIndex = 33
        Me.EventCategoryLabel.Text = dm(Of String)(2640762839UI)
        Me.EventCategoryLabel.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.EventCategoryLabel.UseMnemonic = False
        '
        'EventCategoryBox
        '
        Me.EventCategoryBox.Anchor = (CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me.EventCategoryBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EventCategoryBox.FormattingEnabled = True
        Me.EventCategoryBox.Location = New System.Drawing.Point(10, 124)
        Me.EventCategoryBox.Name = dn(Of String)(3441010621UI)
        Me.EventCategoryBox.Size = New System.Drawing.Size(272, 21)
        Me.EventCategoryBox.TabIndex = 34
        '
        'EventTypeLabel
        '
        Me.EventTypeLabel.AutoEllipsis = True
        Me.EventTypeLabel.BackColor = System.Drawing.Color.Transparent
        Me.EventTypeLabel.Location = New System.Drawing.Point(11, 58)
        Me.EventTypeLabel.Name = dn(Of String)(3236708949UI)
        Me.EventTypeLabel.Size = New System.Drawing.Size(272, 18)
        Me.EventTypeLabel.TabIndex = 31
        Me.EventTypeLabel.Text = dr(Of String)(2687142540UI)
        Me.EventTypeLabel.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.EventTypeLabel.UseMnemonic = False
        '
        'EventTypeComboBox
        '
        Me.EventTypeComboBox.Anchor = (CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me.EventTypeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EventTypeComboBox.FormattingEnabled = True
        Me.EventTypeComboBox.Items.AddRange(New Object() {dm(Of String)(2149704891UI), dp(Of String)(4276365863UI), dq(Of String)(2480844840UI), dq(Of String)(535226855UI), dn(Of String)(1426889601UI), dm(Of String)(3180016269UI), dr(Of String)(1795702401UI)})
        Me.EventTypeComboBox.Location = New System.Drawing.Point(11, 79)
        Me.EventTypeComboBox.Name = dm(Of String)(2275231193UI)
        Me.EventTypeComboBox.Size = New System.Drawing.Size(272, 21)
        Me.EventTypeComboBox.TabIndex = 32
        '
        '_ignoredLabel
        '
        Me._ignoredLabel.AutoEllipsis = True
        Me._ignoredLabel.Location = New System.Drawing.Point(11, 15)
        Me._ignoredLabel.Margin = New System.Windows.Forms.Padding(1)
        Me._ignoredLabel.Name = dq(Of String)(3133676808UI)
        Me._ignoredLabel.Size = New System.Drawing.Size(271, 18)
        Me._ignoredLabel.TabIndex = 4
        Me._ignoredLabel.Text = dp(Of String)(3079666509UI)
        Me._ignoredLabel.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me._ignoredLabel.UseMnemonic = False
        '
        'EventNameTextBox
        '
        Me.EventNameTextBox.Anchor = (CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me.EventNameTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EventNameTextBox.Location = New System.Drawing.Point(11, 34)
        Me.EventNameTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.EventNameTextBox.Name = dp(Of String)(862488524UI)
        Me.EventNameTextBox.Size = New System.Drawing.Size(272, 20)
        Me.EventNameTextBox.TabIndex = 5
        '
        'EventEnabledCheckBox
        '
        Me.EventEnabledCheckBox.Checked = True
        Me.EventEnabledCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EventEnabledCheckBox.Location = New System.Drawing.Point(11, 151)
        Me.EventEnabledCheckBox.Name = dr(Of String)(1406078710UI)
        Me.EventEnabledCheckBox.Size = New System.Drawing.Size(125, 18)
        Me.EventEnabledCheckBox.TabIndex = 16
        Me.EventEnabledCheckBox.Text = dn(Of String)(554224947UI)
        Me.EventEnabledCheckBox.UseVisualStyleBackColor = True
        '
        '_groupThird
        '
        Me._groupThird.Anchor = (CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me._groupThird.Controls.Add(Me._hoursLabel3)
        Me._groupThird.Controls.Add(Me.DatePicker)
        Me._groupThird.Location = New System.Drawing.Point(312, 50)
        Me._groupThird.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me._groupThird.Name = dn(Of String)(1181444324UI)
        Me._groupThird.Size = New System.Drawing.Size(323, 55)
        Me._groupThird.TabIndex = 26
        Me._groupThird.TabStop = False
        Me._groupThird.Text = dn(Of String)(3156871320UI)
        '
        '_hoursLabel3
        '
        Me._hoursLabel3.AutoEllipsis = True
        Me._hoursLabel3.Location = New System.Drawing.Point(6, 17)
        Me._hoursLabel3.Name = dp(Of String)(137420629UI)
        Me._hoursLabel3.Size = New System.Drawing.Size(96, 23)
        Me._hoursLabel3.TabIndex = 25
        Me._hoursLabel3.Text = dn(Of String)(3523297831UI)
        Me._hoursLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._hoursLabel3.UseMnemonic = False
        '
        'DatePicker
        '
        Me.DatePicker.CustomFormat = dn(Of String)(3325961777UI)
        Me.DatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DatePicker.Location = New System.Drawing.Point(108, 18)
        Me.DatePicker.Name = dq(Of String)(1467239828UI)
        Me.DatePicker.Size = New System.Drawing.Size(163, 20)
        Me.DatePicker.TabIndex = 9
        '
        '_eventGroupBox
        '
        Me._eventGroupBox.Anchor = (CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me._eventGroupBox.ContextMenuStrip = Me.PrimaryContextMenu
        Me._eventGroupBox.Controls.Add(Me.SundayCheckBox)
        Me._eventGroupBox.Controls.Add(Me.ThursdayCheckBox)
        Me._eventGroupBox.Controls.Add(Me.WednesdayCheckBox)
        Me._eventGroupBox.Controls.Add(Me.FridayCheckBox)
        Me._eventGroupBox.Controls.Add(Me.TuesdayCheckBox)
        Me._eventGroupBox.Controls.Add(Me.SaturdayCheckBox)
        Me._eventGroupBox.Controls.Add(Me.MondayCheckBox)
        Me._eventGroupBox.Location = New System.Drawing.Point(312, 108)
        Me._eventGroupBox.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me._eventGroupBox.Name = dq(Of String)(2356294519UI)
        Me._eventGroupBox.Size = New System.Drawing.Size(323, 73)
        Me._eventGroupBox.TabIndex = 24
        Me._eventGroupBox.TabStop = False
        Me._eventGroupBox.Text = dq(Of String)(4121525982UI)
        '
        'PrimaryContextMenu
        '
        Me.PrimaryContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CheckAllDaysMenuItem, Me.UncheckAllDaysMenuItem, Me.InverseHoursMenuItem})
        Me.PrimaryContextMenu.Name = dr(Of String)(1067998050UI)
        Me.PrimaryContextMenu.ShowImageMargin = False
        Me.PrimaryContextMenu.Size = New System.Drawing.Size(113, 70)
        '
        'CheckAllDaysMenuItem
        '
        Me.CheckAllDaysMenuItem.Name = dr(Of String)(637440412UI)
        Me.CheckAllDaysMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.CheckAllDaysMenuItem.Text = dm(Of String)(2585526539UI)
        '
        'UncheckAllDaysMenuItem
        '
        Me.UncheckAllDaysMenuItem.Name = dp(Of String)(4201522446UI)
        Me.UncheckAllDaysMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.UncheckAllDaysMenuItem.Text = dn(Of String)(2025863381UI)
        '
        'InverseHoursMenuItem
        '
        Me.InverseHoursMenuItem.Name = dm(Of String)(1509022900UI)
        Me.InverseHoursMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.InverseHoursMenuItem.Text = dp(Of String)(199195931UI)
        '
        'SaturdayCheckBox
        '
        Me.SaturdayCheckBox.AutoEllipsis = True
        Me.SaturdayCheckBox.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.SaturdayCheckBox.Location = New System.Drawing.Point(218, 18)
        Me.SaturdayCheckBox.Margin = New System.Windows.Forms.Padding(0)
        Me.SaturdayCheckBox.Name = dq(Of String)(1660504269UI)
        Me.SaturdayCheckBox.Size = New System.Drawing.Size(40, 30)
        Me.SaturdayCheckBox.TabIndex = 23
        Me.SaturdayCheckBox.Text = dn(Of String)(805602614UI)
        Me.SaturdayCheckBox.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.SaturdayCheckBox.UseMnemonic = False
        Me.SaturdayCheckBox.UseVisualStyleBackColor = True
        '
        'FridayCheckBox
        '
        Me.FridayCheckBox.AutoEllipsis = True
        Me.FridayCheckBox.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FridayCheckBox.Location = New System.Drawing.Point(178, 18)
        Me.FridayCheckBox.Margin = New System.Windows.Forms.Padding(0)
        Me.FridayCheckBox.Name = dp(Of String)(1418466242UI)
        Me.FridayCheckBox.Size = New System.Drawing.Size(40, 30)
        Me.FridayCheckBox.TabIndex = 22
        Me.FridayCheckBox.Text = dm(Of String)(2986203186UI)
        Me.FridayCheckBox.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FridayCheckBox.UseMnemonic = False
        Me.FridayCheckBox.UseVisualStyleBackColor = True
        '
        'ThursdayCheckBox
        '
        Me.ThursdayCheckBox.AutoEllipsis = True
        Me.ThursdayCheckBox.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ThursdayCheckBox.Location = New System.Drawing.Point(138, 18)
        Me.ThursdayCheckBox.Margin = New System.Windows.Forms.Padding(0)
        Me.ThursdayCheckBox.Name = dq(Of String)(174453811UI)
        Me.ThursdayCheckBox.Size = New System.Drawing.Size(40, 30)
        Me.ThursdayCheckBox.TabIndex = 21
        Me.ThursdayCheckBox.Text = dr(Of String)(1672900560UI)
        Me.ThursdayCheckBox.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ThursdayCheckBox.UseMnemonic = False
        Me.ThursdayCheckBox.UseVisualStyleBackColor = True
        '
        'WednesdayCheckBox
        '
        Me.WednesdayCheckBox.AutoEllipsis = True
        Me.WednesdayCheckBox.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.WednesdayCheckBox.Location = New System.Drawing.Point(98, 18)
        Me.WednesdayCheckBox.Margin = New System.Windows.Forms.Padding(0)
        Me.WednesdayCheckBox.Name = dr(Of String)(1929113326UI)
        Me.WednesdayCheckBox.Size = New System.Drawing.Size(40, 30)
        Me.WednesdayCheckBox.TabIndex = 20
        Me.WednesdayCheckBox.Text = dm(Of String)(3776509220UI)
        Me.WednesdayCheckBox.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.WednesdayCheckBox.UseMnemonic = False
        Me.WednesdayCheckBox.UseVisualStyleBackColor = True
        '
        'TuesdayCheckBox
        '
        Me.TuesdayCheckBox.AutoEllipsis = True
        Me.TuesdayCheckBox.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.TuesdayCheckBox.Location = New System.Drawing.Point(58, 18)
        Me.TuesdayCheckBox.Margin = New System.Windows.Forms.Padding(0)
        Me.TuesdayCheckBox.Name = dq(Of String)(646899257UI)
        Me.TuesdayCheckBox.Size = New System.Drawing.Size(40, 30)
        Me.TuesdayCheckBox.TabIndex = 19
        Me.TuesdayCheckBox.Text = dn(Of String)(3634863866UI)
        Me.TuesdayCheckBox.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.TuesdayCheckBox.UseMnemonic = False
        Me.TuesdayCheckBox.UseVisualStyleBackColor = True
        '
        'MondayCheckBox
        '
        Me.MondayCheckBox.AutoEllipsis = True
        Me.MondayCheckBox.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.MondayCheckBox.Location = New System.Drawing.Point(18, 18)
        Me.MondayCheckBox.Margin = New System.Windows.Forms.Padding(0)
        Me.MondayCheckBox.Name = dr(Of String)(3907556644UI)
        Me.MondayCheckBox.Size = New System.Drawing.Size(40, 30)
        Me.MondayCheckBox.TabIndex = 18
        Me.MondayCheckBox.Text = dm(Of String)(271847958UI)
        Me.MondayCheckBox.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.MondayCheckBox.UseMnemonic = False
        Me.MondayCheckBox.UseVisualStyleBackColor = True
        '
        'SundayCheckBox
        '
        Me.SundayCheckBox.AutoEllipsis = True
        Me.SundayCheckBox.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.SundayCheckBox.Location = New System.Drawing.Point(258, 18)
        Me.SundayCheckBox.Margin = New System.Windows.Forms.Padding(0)
        Me.SundayCheckBox.Name = dq(Of String)(466512735UI)
        Me.SundayCheckBox.Size = New System.Drawing.Size(40, 30)
        Me.SundayCheckBox.TabIndex = 17
        Me.SundayCheckBox.Text = dr(Of String)(986130156UI)
        Me.SundayCheckBox.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.SundayCheckBox.UseMnemonic = False
        Me.SundayCheckBox.UseVisualStyleBackColor = True
        '
        '_groupFirst
        '
        Me._groupFirst.Anchor = (CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me._groupFirst.ContextMenuStrip = Me.SecondaryContextMenu
        Me._groupFirst.Controls.Add(Me._checkFlag24)
        Me._groupFirst.Controls.Add(Me._checkFlag23)
        Me._groupFirst.Controls.Add(Me._checkFlag22)
        Me._groupFirst.Controls.Add(Me._checkFlag21)
        Me._groupFirst.Controls.Add(Me._checkFlag20)
        Me._groupFirst.Controls.Add(Me._checkFlag19)
        Me._groupFirst.Controls.Add(Me._checkFlag18)
        Me._groupFirst.Controls.Add(Me._checkFlag17)
        Me._groupFirst.Controls.Add(Me._checkFlag16)
        Me._groupFirst.Controls.Add(Me._checkFlag15)
        Me._groupFirst.Controls.Add(Me._checkFlag14)
        Me._groupFirst.Controls.Add(Me._checkFlag13)
        Me._groupFirst.Controls.Add(Me._checkFlag01)
        Me._groupFirst.Controls.Add(Me._checkFlag02)
        Me._groupFirst.Controls.Add(Me._checkFlag03)
        Me._groupFirst.Controls.Add(Me._checkFlag04)
        Me._groupFirst.Controls.Add(Me._checkFlag05)
        Me._groupFirst.Controls.Add(Me._checkFlag06)
        Me._groupFirst.Controls.Add(Me._checkFlag07)
        Me._groupFirst.Controls.Add(Me._checkFlag08)
        Me._groupFirst.Controls.Add(Me._checkFlag09)
        Me._groupFirst.Controls.Add(Me._checkFlag10)
        Me._groupFirst.Controls.Add(Me._checkFlag11)
        Me._groupFirst.Controls.Add(Me._checkFlag12)
        Me._groupFirst.Location = New System.Drawing.Point(312, 185)
        Me._groupFirst.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me._groupFirst.Name = dp(Of String)(375018995UI)
        Me._groupFirst.Size = New System.Drawing.Size(323, 110)
        Me._groupFirst.TabIndex = 525
        Me._groupFirst.TabStop = False
        Me._groupFirst.Text = dn(Of String)(3067618492UI)
        '
        'SecondaryContextMenu
        '
        Me.SecondaryContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CheckAllHoursMenuItem, Me.UncheckAllHoursMenuItem, Me.InverseDaysMenuItem})
        Me.SecondaryContextMenu.Name = dq(Of String)(3357021612UI)
        Me.SecondaryContextMenu.ShowImageMargin = False
        Me.SecondaryContextMenu.Size = New System.Drawing.Size(113, 70)
        '
        'CheckAllHoursMenuItem
        '
        Me.CheckAllHoursMenuItem.Name = dp(Of String)(560344901UI)
        Me.CheckAllHoursMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.CheckAllHoursMenuItem.Text = dr(Of String)(4245637304UI)
        '
        'UncheckAllHoursMenuItem
        '
        Me.UncheckAllHoursMenuItem.Name = dm(Of String)(3388942143UI)
        Me.UncheckAllHoursMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.UncheckAllHoursMenuItem.Text = dn(Of String)(2025863381UI)
        '
        'InverseDaysMenuItem
        '
        Me.InverseDaysMenuItem.Name = dq(Of String)(294966575UI)
        Me.InverseDaysMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.InverseDaysMenuItem.Text = dr(Of String)(1550098719UI)
        '
        '_checkFlag24
        '
        Me._checkFlag24.AutoEllipsis = True
        Me._checkFlag24.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._checkFlag24.Location = New System.Drawing.Point(294, 56)
        Me._checkFlag24.Margin = New System.Windows.Forms.Padding(1)
        Me._checkFlag24.Name = dq(Of String)(3060925131UI)
        Me._checkFlag24.Size = New System.Drawing.Size(24, 33)
        Me._checkFlag24.TabIndex = 23
        Me._checkFlag24.Text = dr(Of String)(3683078769UI)
        Me._checkFlag24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._checkFlag24.UseMnemonic = False
        Me._checkFlag24.UseVisualStyleBackColor = True
        '
        '_checkFlag23
        '
        Me._checkFlag23.AutoEllipsis = True
        Me._checkFlag23.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._checkFlag23.Location = New System.Drawing.Point(268, 56)
        Me._checkFlag23.Margin = New System.Windows.Forms.Padding(1)
        Me._checkFlag23.Name = dr(Of String)(2740095599UI)
        Me._checkFlag23.Size = New System.Drawing.Size(24, 33)
        Me._checkFlag23.TabIndex = 22
        Me._checkFlag23.Text = dq(Of String)(114580053UI)
        Me._checkFlag23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._checkFlag23.UseMnemonic = False
        Me._checkFlag23.UseVisualStyleBackColor = True
        '
        '_checkFlag22
        '
        Me._checkFlag22.AutoEllipsis = True
        Me._checkFlag22.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._checkFlag22.Location = New System.Drawing.Point(242, 56)
        Me._checkFlag22.Margin = New System.Windows.Forms.Padding(1)
        Me._checkFlag22.Name = dm(Of String)(3217223580UI)
        Me._checkFlag22.Size = New System.Drawing.Size(24, 33)
        Me._checkFlag22.TabIndex = 21
        Me._checkFlag22.Text = dn(Of String)(4122271611UI)
        Me._checkFlag22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._checkFlag22.UseMnemonic = False
        Me._checkFlag22.UseVisualStyleBackColor = True
        '
        '_checkFlag21
        '
        Me._checkFlag21.AutoEllipsis = True
        Me._checkFlag21.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._checkFlag21.Location = New System.Drawing.Point(216, 56)
        Me._checkFlag21.Margin = New System.Windows.Forms.Padding(1)
        Me._checkFlag21.Name = dm(Of String)(502868352UI)
        Me._checkFlag21.Size = New System.Drawing.Size(24, 33)
        Me._checkFlag21.TabIndex = 20
        Me._checkFlag21.Text = dr(Of String)(1622767557UI)
        Me._checkFlag21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._checkFlag21.UseMnemonic = False
        Me._checkFlag21.UseVisualStyleBackColor = True
        '
        '_checkFlag20
        '
        Me._checkFlag20.AutoEllipsis = True
        Me._checkFlag20.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._checkFlag20.Location = New System.Drawing.Point(190, 56)
        Me._checkFlag20.Margin = New System.Windows.Forms.Padding(1)
        Me._checkFlag20.Name = dp(Of String)(3805132063UI)
        Me._checkFlag20.Size = New System.Drawing.Size(24, 33)
        Me._checkFlag20.TabIndex = 19
        Me._checkFlag20.Text = dp(Of String)(3866907365UI)
        Me._checkFlag20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._checkFlag20.UseMnemonic = False
        Me._checkFlag20.UseVisualStyleBackColor = True
        '
        '_checkFlag19
        '
        Me._checkFlag19.AutoEllipsis = True
        Me._checkFlag19.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._checkFlag19.Location = New System.Drawing.Point(164, 56)
        Me._checkFlag19.Margin = New System.Windows.Forms.Padding(1)
        Me._checkFlag19.Name = dp(Of String)(2104727451UI)
        Me._checkFlag19.Size = New System.Drawing.Size(24, 33)
        Me._checkFlag19.TabIndex = 18
        Me._checkFlag19.Text = dn(Of String)(1624225655UI)
        Me._checkFlag19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._checkFlag19.UseMnemonic = False
        Me._checkFlag19.UseVisualStyleBackColor = True
        '
        '_checkFlag18
        '
        Me._checkFlag18.AutoEllipsis = True
        Me._checkFlag18.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._checkFlag18.Location = New System.Drawing.Point(138, 56)
        Me._checkFlag18.Margin = New System.Windows.Forms.Padding(1)
        Me._checkFlag18.Name = dq(Of String)(4160446707UI)
        Me._checkFlag18.Size = New System.Drawing.Size(24, 33)
        Me._checkFlag18.TabIndex = 17
        Me._checkFlag18.Text = dp(Of String)(2290053357UI)
        Me._checkFlag18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._checkFlag18.UseMnemonic = False
        Me._checkFlag18.UseVisualStyleBackColor = True
        '
        '_checkFlag17
        '
        Me._checkFlag17.AutoEllipsis = True
        Me._checkFlag17.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._checkFlag17.Location = New System.Drawing.Point(112, 56)
        Me._checkFlag17.Margin = New System.Windows.Forms.Padding(1)
        Me._checkFlag17.Name = dq(Of String)(2631437967UI)
        Me._checkFlag17.Size = New System.Drawing.Size(24, 33)
        Me._checkFlag17.TabIndex = 16
        Me._checkFlag17.Text = dq(Of String)(1866933597UI)
        Me._checkFlag17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._checkFlag17.UseMnemonic = False
        Me._checkFlag17.UseVisualStyleBackColor = True
        '
        '_checkFlag16
        '
        Me._checkFlag16.AutoEllipsis = True
        Me._checkFlag16.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._checkFlag16.Location = New System.Drawing.Point(86, 56)
        Me._checkFlag16.Margin = New System.Windows.Forms.Padding(1)
        Me._checkFlag16.Name = dr(Of String)(2576359811UI)
        Me._checkFlag16.Size = New System.Drawing.Size(24, 33)
        Me._checkFlag16.TabIndex = 15
        Me._checkFlag16.Text = dr(Of String)(85490961UI)
        Me._checkFlag16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._checkFlag16.UseMnemonic = False
        Me._checkFlag16.UseVisualStyleBackColor = True
        '
        '_checkFlag15
        '
        Me._checkFlag15.AutoEllipsis = True
        Me._checkFlag15.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._checkFlag15.Location = New System.Drawing.Point(60, 56)
        Me._checkFlag15.Margin = New System.Windows.Forms.Padding(1)
        Me._checkFlag15.Name = dr(Of String)(3437475087UI)
        Me._checkFlag15.Size = New System.Drawing.Size(24, 33)
        Me._checkFlag15.TabIndex = 14
        Me._checkFlag15.Text = dq(Of String)(2451051445UI)
        Me._checkFlag15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._checkFlag15.UseMnemonic = False
        Me._checkFlag15.UseVisualStyleBackColor = True
        '
        '_checkFlag14
        '
        Me._checkFlag14.AutoEllipsis = True
        Me._checkFlag14.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._checkFlag14.Location = New System.Drawing.Point(34, 56)
        Me._checkFlag14.Margin = New System.Windows.Forms.Padding(1)
        Me._checkFlag14.Name = dq(Of String)(1686547075UI)
        Me._checkFlag14.Size = New System.Drawing.Size(24, 33)
        Me._checkFlag14.TabIndex = 13
        Me._checkFlag14.Text = dp(Of String)(2784255773UI)
        Me._checkFlag14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._checkFlag14.UseMnemonic = False
        Me._checkFlag14.UseVisualStyleBackColor = True
        '
        '_checkFlag13
        '
        Me._checkFlag13.AutoEllipsis = True
        Me._checkFlag13.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._checkFlag13.Location = New System.Drawing.Point(8, 56)
        Me._checkFlag13.Margin = New System.Windows.Forms.Padding(1)
        Me._checkFlag13.Name = dp(Of String)(2351828659UI)
        Me._checkFlag13.Size = New System.Drawing.Size(24, 33)
        Me._checkFlag13.TabIndex = 12
        Me._checkFlag13.Text = dq(Of String)(3688001261UI)
        Me._checkFlag13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._checkFlag13.UseMnemonic = False
        Me._checkFlag13.UseVisualStyleBackColor = True
        '
        '_checkFlag01
        '
        Me._checkFlag01.AutoEllipsis = True
        Me._checkFlag01.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._checkFlag01.Location = New System.Drawing.Point(294, 21)
        Me._checkFlag01.Margin = New System.Windows.Forms.Padding(1)
        Me._checkFlag01.Name = dr(Of String)(4124245491UI)
        Me._checkFlag01.Size = New System.Drawing.Size(24, 33)
        Me._checkFlag01.TabIndex = 11
        Me._checkFlag01.Text = dp(Of String)(2537154565UI)
        Me._checkFlag01.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._checkFlag01.UseMnemonic = False
        Me._checkFlag01.UseVisualStyleBackColor = True
        '
        '_checkFlag02
        '
        Me._checkFlag02.AutoEllipsis = True
        Me._checkFlag02.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._checkFlag02.Location = New System.Drawing.Point(268, 21)
        Me._checkFlag02.Margin = New System.Windows.Forms.Padding(1)
        Me._checkFlag02.Name = dr(Of String)(3088785343UI)
        Me._checkFlag02.Size = New System.Drawing.Size(24, 33)
        Me._checkFlag02.TabIndex = 10
        Me._checkFlag02.Text = dp(Of String)(1178097921UI)
        Me._checkFlag02.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._checkFlag02.UseMnemonic = False
        Me._checkFlag02.UseVisualStyleBackColor = True
        '
        '_checkFlag03
        '
        Me._checkFlag03.AutoEllipsis = True
        Me._checkFlag03.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._checkFlag03.Location = New System.Drawing.Point(242, 21)
        Me._checkFlag03.Margin = New System.Windows.Forms.Padding(1)
        Me._checkFlag03.Name = dn(Of String)(3988392369UI)
        Me._checkFlag03.Size = New System.Drawing.Size(24, 33)
        Me._checkFlag03.TabIndex = 9
        Me._checkFlag03.Text = dp(Of String)(1301648525UI)
        Me._checkFlag03.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._checkFlag03.UseMnemonic = False
        Me._checkFlag03.UseVisualStyleBackColor = True
        '
        '_checkFlag04
        '
        Me._checkFlag04.AutoEllipsis = True
        Me._checkFlag04.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._checkFlag04.Location = New System.Drawing.Point(216, 21)
        Me._checkFlag04.Margin = New System.Windows.Forms.Padding(1)
        Me._checkFlag04.Name = dn(Of String)(1668852069UI)
        Me._checkFlag04.Size = New System.Drawing.Size(24, 33)
        Me._checkFlag04.TabIndex = 8
        Me._checkFlag04.Text = dr(Of String)(1971457301UI)
        Me._checkFlag04.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._checkFlag04.UseMnemonic = False
        Me._checkFlag04.UseVisualStyleBackColor = True
        '
        '_checkFlag05
        '
        Me._checkFlag05.AutoEllipsis = True
        Me._checkFlag05.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._checkFlag05.Location = New System.Drawing.Point(190, 21)
        Me._checkFlag05.Margin = New System.Windows.Forms.Padding(1)
        Me._checkFlag05.Name = dr(Of String)(3775555747UI)
        Me._checkFlag05.Size = New System.Drawing.Size(24, 33)
        Me._checkFlag05.TabIndex = 7
        Me._checkFlag05.Text = dn(Of String)(337025267UI)
        Me._checkFlag05.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._checkFlag05.UseMnemonic = False
        Me._checkFlag05.UseVisualStyleBackColor = True
        '
        '_checkFlag06
        '
        Me._checkFlag06.AutoEllipsis = True
        Me._checkFlag06.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._checkFlag06.Location = New System.Drawing.Point(164, 21)
        Me._checkFlag06.Margin = New System.Windows.Forms.Padding(1)
        Me._checkFlag06.Name = dm(Of String)(3904097832UI)
        Me._checkFlag06.Size = New System.Drawing.Size(24, 33)
        Me._checkFlag06.TabIndex = 6
        Me._checkFlag06.Text = dp(Of String)(1672300337UI)
        Me._checkFlag06.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._checkFlag06.UseMnemonic = False
        Me._checkFlag06.UseVisualStyleBackColor = True
        '
        '_checkFlag07
        '
        Me._checkFlag07.AutoEllipsis = True
        Me._checkFlag07.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._checkFlag07.Location = New System.Drawing.Point(138, 21)
        Me._checkFlag07.Margin = New System.Windows.Forms.Padding(1)
        Me._checkFlag07.Name = dn(Of String)(381651681UI)
        Me._checkFlag07.Size = New System.Drawing.Size(24, 33)
        Me._checkFlag07.TabIndex = 5
        Me._checkFlag07.Text = dn(Of String)(1369365179UI)
        Me._checkFlag07.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._checkFlag07.UseMnemonic = False
        Me._checkFlag07.UseVisualStyleBackColor = True
        '
        '_checkFlag08
        '
        Me._checkFlag08.AutoEllipsis = True
        Me._checkFlag08.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._checkFlag08.Location = New System.Drawing.Point(112, 21)
        Me._checkFlag08.Margin = New System.Windows.Forms.Padding(1)
        Me._checkFlag08.Name = dn(Of String)(2357078677UI)
        Me._checkFlag08.Size = New System.Drawing.Size(24, 33)
        Me._checkFlag08.TabIndex = 4
        Me._checkFlag08.Text = dp(Of String)(1425199129UI)
        Me._checkFlag08.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._checkFlag08.UseMnemonic = False
        Me._checkFlag08.UseVisualStyleBackColor = True
        '
        '_checkFlag09
        '
        Me._checkFlag09.AutoEllipsis = True
        Me._checkFlag09.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._checkFlag09.Location = New System.Drawing.Point(86, 21)
        Me._checkFlag09.Margin = New System.Windows.Forms.Padding(1)
        Me._checkFlag09.Name = dp(Of String)(1486974431UI)
        Me._checkFlag09.Size = New System.Drawing.Size(24, 33)
        Me._checkFlag09.TabIndex = 3
        Me._checkFlag09.Text = dn(Of String)(1025251875UI)
        Me._checkFlag09.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._checkFlag09.UseMnemonic = False
        Me._checkFlag09.UseVisualStyleBackColor = True
        '
        '_checkFlag10
        '
        Me._checkFlag10.AutoEllipsis = True
        Me._checkFlag10.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._checkFlag10.Location = New System.Drawing.Point(60, 21)
        Me._checkFlag10.Margin = New System.Windows.Forms.Padding(1)
        Me._checkFlag10.Name = dm(Of String)(1396606168UI)
        Me._checkFlag10.Size = New System.Drawing.Size(24, 33)
        Me._checkFlag10.TabIndex = 2
        Me._checkFlag10.Text = dq(Of String)(3619287141UI)
        Me._checkFlag10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._checkFlag10.UseMnemonic = False
        Me._checkFlag10.UseVisualStyleBackColor = True
        '
        '_checkFlag11
        '
        Me._checkFlag11.AutoEllipsis = True
        Me._checkFlag11.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._checkFlag11.Location = New System.Drawing.Point(34, 21)
        Me._checkFlag11.Margin = New System.Windows.Forms.Padding(1)
        Me._checkFlag11.Name = dp(Of String)(592816359UI)
        Me._checkFlag11.Size = New System.Drawing.Size(24, 33)
        Me._checkFlag11.TabIndex = 1
        Me._checkFlag11.Text = dp(Of String)(654591661UI)
        Me._checkFlag11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._checkFlag11.UseMnemonic = False
        Me._checkFlag11.UseVisualStyleBackColor = True
        '
        '_checkFlag12
        '
        Me._checkFlag12.AutoEllipsis = True
        Me._checkFlag12.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me._checkFlag12.Location = New System.Drawing.Point(8, 21)
        Me._checkFlag12.Margin = New System.Windows.Forms.Padding(1)
        Me._checkFlag12.Name = dr(Of String)(864738343UI)
        Me._checkFlag12.Size = New System.Drawing.Size(24, 33)
        Me._checkFlag12.TabIndex = 0
        Me._checkFlag12.Text = dr(Of String)(1707732590UI)
        Me._checkFlag12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._checkFlag12.UseMnemonic = False
        Me._checkFlag12.UseVisualStyleBackColor = True
        '
        '_hoursLabel1
        '
        Me._hoursLabel1.BackColor = System.Drawing.Color.Black
        Me._hoursLabel1.Dock = System.Windows.Forms.DockStyle.Top
        Me._hoursLabel1.Font = New System.Drawing.Font(dr(Of String)(687481054UI), 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me._hoursLabel1.ForeColor = System.Drawing.Color.LightSteelBlue
        Me._hoursLabel1.Location = New System.Drawing.Point(0, 0)
        Me._hoursLabel1.Name = dm(Of String)(2280268790UI)
        Me._hoursLabel1.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me._hoursLabel1.Size = New System.Drawing.Size(646, 40)
        Me._hoursLabel1.TabIndex = 533
        Me._hoursLabel1.Text = dm(Of String)(2186912202UI)
        Me._hoursLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_hoursLabel2
        '
        Me._hoursLabel2.AutoEllipsis = True
        Me._hoursLabel2.Location = New System.Drawing.Point(6, 16)
        Me._hoursLabel2.Name = dr(Of String)(1621357529UI)
        Me._hoursLabel2.Size = New System.Drawing.Size(87, 23)
        Me._hoursLabel2.TabIndex = 6
        Me._hoursLabel2.Text = dm(Of String)(2605617838UI)
        Me._hoursLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._hoursLabel2.UseMnemonic = False
        '
        '_groupSchedule
        '
        Me._groupSchedule.Anchor = (CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me._groupSchedule.Controls.Add(Me.SmartTimingBox)
        Me._groupSchedule.Controls.Add(Me.EventTimePicker)
        Me._groupSchedule.Controls.Add(Me.IgnoredHourLabel)
        Me._groupSchedule.Controls.Add(Me._hoursLabel2)
        Me._groupSchedule.Location = New System.Drawing.Point(8, 229)
        Me._groupSchedule.Name = dp(Of String)(878724253UI)
        Me._groupSchedule.Size = New System.Drawing.Size(300, 66)
        Me._groupSchedule.TabIndex = 27
        Me._groupSchedule.TabStop = False
        Me._groupSchedule.Text = dq(Of String)(1690584632UI)
        '
        'SmartTimingBox
        '
        Me.SmartTimingBox.Location = New System.Drawing.Point(9, 43)
        Me.SmartTimingBox.Name = dn(Of String)(4166898025UI)
        Me.SmartTimingBox.Size = New System.Drawing.Size(273, 18)
        Me.SmartTimingBox.TabIndex = 35
        Me.SmartTimingBox.Text = dn(Of String)(1570184042UI)
        Me.SmartTimingBox.UseVisualStyleBackColor = True
        '
        'EventTimePicker
        '
        Me.EventTimePicker.CustomFormat = dn(Of String)(3545611038UI)
        Me.EventTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.EventTimePicker.Location = New System.Drawing.Point(96, 17)
        Me.EventTimePicker.Margin = New System.Windows.Forms.Padding(0)
        Me.EventTimePicker.Name = dn(Of String)(2879697637UI)
        Me.EventTimePicker.ShowUpDown = True
        Me.EventTimePicker.Size = New System.Drawing.Size(74, 20)
        Me.EventTimePicker.TabIndex = 36
        '
        'IgnoredHourLabel
        '
        Me.IgnoredHourLabel.AutoEllipsis = True
        Me.IgnoredHourLabel.ForeColor = System.Drawing.Color.Red
        Me.IgnoredHourLabel.Location = New System.Drawing.Point(172, 16)
        Me.IgnoredHourLabel.Margin = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.IgnoredHourLabel.Name = dp(Of String)(3382207791UI)
        Me.IgnoredHourLabel.Size = New System.Drawing.Size(126, 23)
        Me.IgnoredHourLabel.TabIndex = 35
        Me.IgnoredHourLabel.Text = dp(Of String)(1821589512UI)
        Me.IgnoredHourLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.IgnoredHourLabel.UseMnemonic = False
        '
        '_groupActions
        '
        Me._groupActions.Anchor = (CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me._groupActions.Controls.Add(Me.RemoveActionButton)
        Me._groupActions.Controls.Add(Me.AddActionButton)
        Me._groupActions.Controls.Add(Me.EventDataGrid)
        Me._groupActions.Location = New System.Drawing.Point(8, 301)
        Me._groupActions.Name = dn(Of String)(3658210301UI)
        Me._groupActions.Size = New System.Drawing.Size(627, 236)
        Me._groupActions.TabIndex = 40
        Me._groupActions.TabStop = False
        Me._groupActions.Text = dp(Of String)(871991366UI)
        '
        'RemoveActionButton
        '
        Me.RemoveActionButton.Anchor = (CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me.RemoveActionButton.Image = CType(ImageResources.Bitmap32, System.Drawing.Image)
        Me.RemoveActionButton.Location = New System.Drawing.Point(587, 124)
        Me.RemoveActionButton.Margin = New System.Windows.Forms.Padding(0)
        Me.RemoveActionButton.Name = dr(Of String)(2021590304UI)
        Me.RemoveActionButton.Size = New System.Drawing.Size(34, 104)
        Me.RemoveActionButton.TabIndex = 34
        Me.RemoveActionButton.UseVisualStyleBackColor = True
        '
        'AddActionButton
        '
        Me.AddActionButton.Anchor = (CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me.AddActionButton.Image = CType(ImageResources.Bitmap01, System.Drawing.Image)
        Me.AddActionButton.Location = New System.Drawing.Point(587, 19)
        Me.AddActionButton.Margin = New System.Windows.Forms.Padding(0)
        Me.AddActionButton.Name = dn(Of String)(2080938222UI)
        Me.AddActionButton.Size = New System.Drawing.Size(34, 105)
        Me.AddActionButton.TabIndex = 33
        Me.AddActionButton.UseVisualStyleBackColor = True
        '
        'EventDataGrid
        '
        Me.EventDataGrid.AllowDrop = True
        Me.EventDataGrid.AllowUserToAddRows = False
        Me.EventDataGrid.AllowUserToResizeColumns = False
        Me.EventDataGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.EventDataGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.EventDataGrid.Anchor = (CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me.EventDataGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.EventDataGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.EventDataGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.SlateGray
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(3)
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.EventDataGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.EventDataGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.EventDataGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me._eventDateColumn, Me._columnValue})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font(dm(Of String)(531944601UI), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.Padding = New System.Windows.Forms.Padding(3)
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.EventDataGrid.DefaultCellStyle = DataGridViewCellStyle3
        Me.EventDataGrid.EnableHeadersVisualStyles = False
        Me.EventDataGrid.Location = New System.Drawing.Point(6, 19)
        Me.EventDataGrid.Margin = New System.Windows.Forms.Padding(2)
        Me.EventDataGrid.MultiSelect = False
        Me.EventDataGrid.Name = dn(Of String)(1248383945UI)
        Me.EventDataGrid.RowHeadersVisible = False
        Me.EventDataGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.EventDataGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.EventDataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.EventDataGrid.Size = New System.Drawing.Size(576, 208)
        Me.EventDataGrid.TabIndex = 32
        '
        '_eventDateColumn
        '
        Me._eventDateColumn.FillWeight = 10.0!
        Me._eventDateColumn.HeaderText = dq(Of String)(49903490UI)
        Me._eventDateColumn.Name = dm(Of String)(3732379269UI)
        Me._eventDateColumn.ReadOnly = True
        Me._eventDateColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me._eventDateColumn.Width = 35
        '
        '_columnValue
        '
        Me._columnValue.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me._columnValue.HeaderText = dp(Of String)(871991366UI)
        Me._columnValue.Name = dp(Of String)(2306289086UI)
        Me._columnValue.ReadOnly = True
        Me._columnValue.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'UpdateTimer
        '
        Me.UpdateTimer.Enabled = True
        Me.UpdateTimer.Interval = 300
        '
        'DeleteEventButton
        '
        Me.DeleteEventButton.Anchor = (CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles))
        Me.DeleteEventButton.Location = New System.Drawing.Point(8, 545)
        Me.DeleteEventButton.Name = dm(Of String)(3789618790UI)
        Me.DeleteEventButton.Size = New System.Drawing.Size(120, 25)
        Me.DeleteEventButton.TabIndex = 522
        Me.DeleteEventButton.Text = dn(Of String)(3593720261UI)
        Me.DeleteEventButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = (CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me.CancelButton.Location = New System.Drawing.Point(515, 545)
        Me.CancelButton.Name = dp(Of String)(4237559177UI)
        Me.CancelButton.Size = New System.Drawing.Size(120, 25)
        Me.CancelButton.TabIndex = 523
        Me.CancelButton.Text = dn(Of String)(3367105382UI)
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'AddEventButton
        '
        Me.AddEventButton.Anchor = (CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me.AddEventButton.Location = New System.Drawing.Point(389, 545)
        Me.AddEventButton.Name = dn(Of String)(4077645197UI)
        Me.AddEventButton.Size = New System.Drawing.Size(120, 25)
        Me.AddEventButton.TabIndex = 524
        Me.AddEventButton.Text = dn(Of String)(1758104897UI)
        Me.AddEventButton.UseVisualStyleBackColor = True
        '
        'ValidationErrorProvider
        '
        Me.ValidationErrorProvider.ContainerControl = Me
        '
        'EventEditorForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(646, 579)
        Me.Controls.Add(Me._hoursLabel1)
        Me.Controls.Add(Me._groupActions)
        Me.Controls.Add(Me._groupThird)
        Me.Controls.Add(Me._eventGroupBox)
        Me.Controls.Add(Me._eventDetailsGroupBox)
        Me.Controls.Add(Me._groupFirst)
        Me.Controls.Add(Me.AddEventButton)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.DeleteEventButton)
        Me.Controls.Add(Me._groupSchedule)
        Me.Icon = ImageResources.Icon04
        Me.MaximizeBox = False
        Me.Name = dm(Of String)(2535327836UI)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = dn(Of String)(3143973312UI)
        Me.TopMost = True 'Keep this window on top
        Me._eventDetailsGroupBox.ResumeLayout(False)
        Me._eventDetailsGroupBox.PerformLayout()
        Me._eventGroupBox.ResumeLayout(False)
        Me.PrimaryContextMenu.ResumeLayout(False)
        Me._groupThird.ResumeLayout(False)
        Me._groupSchedule.ResumeLayout(False)
        Me._groupActions.ResumeLayout(False)
        CType(Me.EventDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me._groupFirst.ResumeLayout(False)
        CType(Me.ValidationErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SecondaryContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub
End Class
