Partial Class EventsForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dtEvents = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.newEventToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.duplicateEventToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.EnableEventToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisableEventToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.deleteEventToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.butAddEvent = New System.Windows.Forms.Button()
        Me.butClose = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ckUpcomingOnly = New System.Windows.Forms.CheckBox()
        Me.butRefreshz = New System.Windows.Forms.Button()
        Me.cbEventCategory = New System.Windows.Forms.ComboBox()
        Me.ButCategories = New System.Windows.Forms.Button()
        Me.butDelete = New System.Windows.Forms.Button()
        Me.txSearch = New System.Windows.Forms.TextBox()
        Me.HelpTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.dtpDay = New System.Windows.Forms.DateTimePicker()
        Me.tblFilters = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.EventTimeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EventNameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EnabledColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.EventIdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dtEvents, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.tblFilters.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dtEvents
        '
        Me.dtEvents.AllowUserToAddRows = False
        Me.dtEvents.AllowUserToDeleteRows = False
        Me.dtEvents.AllowUserToResizeColumns = False
        Me.dtEvents.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.dtEvents.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dtEvents.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dtEvents.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.dtEvents.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.SlateGray
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(3)
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtEvents.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dtEvents.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtEvents.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.EventTimeColumn, Me.EventNameColumn, Me.EnabledColumn, Me.EventIdColumn})
        Me.dtEvents.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.Padding = New System.Windows.Forms.Padding(3)
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtEvents.DefaultCellStyle = DataGridViewCellStyle3
        Me.dtEvents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtEvents.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dtEvents.EnableHeadersVisualStyles = False
        Me.dtEvents.Location = New System.Drawing.Point(0, 62)
        Me.dtEvents.Margin = New System.Windows.Forms.Padding(0)
        Me.dtEvents.MultiSelect = False
        Me.dtEvents.Name = "dtEvents"
        Me.dtEvents.RowHeadersVisible = False
        Me.dtEvents.RowTemplate.Height = 30
        Me.dtEvents.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dtEvents.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtEvents.ShowCellErrors = False
        Me.dtEvents.ShowEditingIcon = False
        Me.dtEvents.ShowRowErrors = False
        Me.dtEvents.Size = New System.Drawing.Size(784, 452)
        Me.dtEvents.TabIndex = 40
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.newEventToolStripMenuItem, Me.duplicateEventToolStripMenuItem, Me.ToolStripSeparator2, Me.EnableEventToolStripMenuItem, Me.DisableEventToolStripMenuItem, Me.ToolStripSeparator1, Me.deleteEventToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.ShowImageMargin = False
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(132, 126)
        '
        'newEventToolStripMenuItem
        '
        Me.newEventToolStripMenuItem.Name = "newEventToolStripMenuItem"
        Me.newEventToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.newEventToolStripMenuItem.Text = "New Event"
        '
        'duplicateEventToolStripMenuItem
        '
        Me.duplicateEventToolStripMenuItem.Name = "duplicateEventToolStripMenuItem"
        Me.duplicateEventToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.duplicateEventToolStripMenuItem.Text = "Duplicate Event"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(128, 6)
        '
        'EnableEventToolStripMenuItem
        '
        Me.EnableEventToolStripMenuItem.Name = "EnableEventToolStripMenuItem"
        Me.EnableEventToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.EnableEventToolStripMenuItem.Text = "Enable Event"
        '
        'DisableEventToolStripMenuItem
        '
        Me.DisableEventToolStripMenuItem.Name = "DisableEventToolStripMenuItem"
        Me.DisableEventToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.DisableEventToolStripMenuItem.Text = "Disable Event"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(128, 6)
        '
        'deleteEventToolStripMenuItem
        '
        Me.deleteEventToolStripMenuItem.Name = "deleteEventToolStripMenuItem"
        Me.deleteEventToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.deleteEventToolStripMenuItem.Text = "Delete Event"
        '
        'butAddEvent
        '
        Me.butAddEvent.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butAddEvent.Image = ImageResources._1362727350_add
        Me.butAddEvent.Location = New System.Drawing.Point(267, 9)
        Me.butAddEvent.Margin = New System.Windows.Forms.Padding(1)
        Me.butAddEvent.Name = "butAddEvent"
        Me.butAddEvent.Size = New System.Drawing.Size(100, 30)
        Me.butAddEvent.TabIndex = 60
        Me.HelpTips.SetToolTip(Me.butAddEvent, "Add Event")
        Me.butAddEvent.UseVisualStyleBackColor = True
        '
        'butClose
        '
        Me.butClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butClose.Location = New System.Drawing.Point(677, 9)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(100, 30)
        Me.butClose.TabIndex = 100
        Me.HelpTips.SetToolTip(Me.butClose, "Close window")
        Me.butClose.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Black
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Margin = New System.Windows.Forms.Padding(0)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label3.Size = New System.Drawing.Size(784, 40)
        Me.Label3.TabIndex = 532
        Me.Label3.Text = "Events"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ckUpcomingOnly
        '
        Me.ckUpcomingOnly.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ckUpcomingOnly.Location = New System.Drawing.Point(7, 11)
        Me.ckUpcomingOnly.Name = "ckUpcomingOnly"
        Me.ckUpcomingOnly.Size = New System.Drawing.Size(187, 24)
        Me.ckUpcomingOnly.TabIndex = 50
        Me.ckUpcomingOnly.Text = "Upcoming Events Only"
        Me.HelpTips.SetToolTip(Me.ckUpcomingOnly, "Show only the upcoming events")
        Me.ckUpcomingOnly.UseVisualStyleBackColor = True
        '
        'butRefreshz
        '
        Me.butRefreshz.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butRefreshz.Image = ImageResources._1363904543_refresh
        Me.butRefreshz.Location = New System.Drawing.Point(471, 9)
        Me.butRefreshz.Margin = New System.Windows.Forms.Padding(1)
        Me.butRefreshz.Name = "butRefreshz"
        Me.butRefreshz.Size = New System.Drawing.Size(100, 30)
        Me.butRefreshz.TabIndex = 80
        Me.HelpTips.SetToolTip(Me.butRefreshz, "Refresh events list")
        Me.butRefreshz.UseVisualStyleBackColor = True
        '
        'cbEventCategory
        '
        Me.cbEventCategory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbEventCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEventCategory.FormattingEnabled = True
        Me.cbEventCategory.Location = New System.Drawing.Point(584, 0)
        Me.cbEventCategory.Margin = New System.Windows.Forms.Padding(0)
        Me.cbEventCategory.Name = "cbEventCategory"
        Me.cbEventCategory.Size = New System.Drawing.Size(200, 21)
        Me.cbEventCategory.TabIndex = 30
        Me.HelpTips.SetToolTip(Me.cbEventCategory, "Events Category")
        '
        'ButCategories
        '
        Me.ButCategories.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButCategories.Location = New System.Drawing.Point(573, 9)
        Me.ButCategories.Margin = New System.Windows.Forms.Padding(1)
        Me.ButCategories.Name = "ButCategories"
        Me.ButCategories.Size = New System.Drawing.Size(100, 30)
        Me.ButCategories.TabIndex = 90
        Me.ButCategories.Text = "Categories"
        Me.HelpTips.SetToolTip(Me.ButCategories, "Manage events categories")
        Me.ButCategories.UseVisualStyleBackColor = True
        '
        'butDelete
        '
        Me.butDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butDelete.Image = ImageResources._1363409223_bullet_cross
        Me.butDelete.Location = New System.Drawing.Point(369, 9)
        Me.butDelete.Margin = New System.Windows.Forms.Padding(1)
        Me.butDelete.Name = "butDelete"
        Me.butDelete.Size = New System.Drawing.Size(100, 30)
        Me.butDelete.TabIndex = 70
        Me.HelpTips.SetToolTip(Me.butDelete, "Delete Event")
        Me.butDelete.UseVisualStyleBackColor = True
        '
        'txSearch
        '
        Me.txSearch.BackColor = System.Drawing.SystemColors.Window
        Me.txSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txSearch.Font = New System.Drawing.Font("Terminal", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txSearch.Location = New System.Drawing.Point(0, 0)
        Me.txSearch.Margin = New System.Windows.Forms.Padding(0)
        Me.txSearch.Name = "txSearch"
        Me.txSearch.Size = New System.Drawing.Size(384, 22)
        Me.txSearch.TabIndex = 10
        Me.HelpTips.SetToolTip(Me.txSearch, "Artist/Title Search")
        '
        'dtpDay
        '
        Me.dtpDay.Checked = False
        Me.dtpDay.CustomFormat = ""
        Me.dtpDay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDay.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDay.Location = New System.Drawing.Point(384, 0)
        Me.dtpDay.Margin = New System.Windows.Forms.Padding(0)
        Me.dtpDay.Name = "dtpDay"
        Me.dtpDay.ShowCheckBox = True
        Me.dtpDay.Size = New System.Drawing.Size(200, 22)
        Me.dtpDay.TabIndex = 20
        Me.HelpTips.SetToolTip(Me.dtpDay, "Events Start Date")
        '
        'tblFilters
        '
        Me.tblFilters.ColumnCount = 3
        Me.tblFilters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblFilters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.tblFilters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.tblFilters.Controls.Add(Me.txSearch, 0, 0)
        Me.tblFilters.Controls.Add(Me.dtpDay, 1, 0)
        Me.tblFilters.Controls.Add(Me.cbEventCategory, 2, 0)
        Me.tblFilters.Dock = System.Windows.Forms.DockStyle.Top
        Me.tblFilters.Location = New System.Drawing.Point(0, 40)
        Me.tblFilters.Margin = New System.Windows.Forms.Padding(0)
        Me.tblFilters.Name = "tblFilters"
        Me.tblFilters.RowCount = 1
        Me.tblFilters.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.tblFilters.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.tblFilters.Size = New System.Drawing.Size(784, 22)
        Me.tblFilters.TabIndex = 540
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.butClose)
        Me.Panel1.Controls.Add(Me.butAddEvent)
        Me.Panel1.Controls.Add(Me.butRefreshz)
        Me.Panel1.Controls.Add(Me.ckUpcomingOnly)
        Me.Panel1.Controls.Add(Me.butDelete)
        Me.Panel1.Controls.Add(Me.ButCategories)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 514)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(784, 47)
        Me.Panel1.TabIndex = 541
        '
        'EventTimeColumn
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Format = "t"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.EventTimeColumn.DefaultCellStyle = DataGridViewCellStyle4
        Me.EventTimeColumn.HeaderText = "Time"
        Me.EventTimeColumn.Name = "cEventTime"
        Me.EventTimeColumn.ReadOnly = True
        Me.EventTimeColumn.Width = 150
        '
        'EventNameColumn
        '
        Me.EventNameColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.EventNameColumn.HeaderText = "Event"
        Me.EventNameColumn.Name = "EventName"
        Me.EventNameColumn.ReadOnly = True
        '
        'EnabledColumn
        '
        Me.EnabledColumn.HeaderText = "Active"
        Me.EnabledColumn.Name = "cEventEnabled"
        Me.EnabledColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.EnabledColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.EnabledColumn.Width = 60
        '
        'EventIdColumn
        '
        Me.EventIdColumn.HeaderText = "ID"
        Me.EventIdColumn.Name = "cEvID"
        Me.EventIdColumn.ReadOnly = True
        Me.EventIdColumn.Visible = False
        '
        'EventsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.dtEvents)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.tblFilters)
        Me.Controls.Add(Me.Label3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = ImageResources.indicator14
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "TrackEventEditor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Track Category Events"
        CType(Me.dtEvents, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.tblFilters.ResumeLayout(False)
        Me.tblFilters.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents ckUpcomingOnly As CheckBox
    Private Label3 As Label
    Private ContextMenuStrip1 As ContextMenuStrip
    Private ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents HelpTips As ToolTip
    Friend WithEvents EnabledColumn As DataGridViewCheckBoxColumn
End Class
