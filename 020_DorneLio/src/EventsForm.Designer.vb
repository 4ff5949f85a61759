Partial Class EventsForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Protected Overrides Sub Dispose(
            ByVal disposing As Boolean)

        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If

        MyBase.Dispose(disposing)

    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()

        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dtEvents = New System.Windows.Forms.DataGridView()
        Me.EventTimeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EventNameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EventEnabledColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.EventIdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CustomSC = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.newEventToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.duplicateEventToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.EnableEventToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisableEventToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuscribirToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator()
        Me.deleteEventToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.butAddEvent = New System.Windows.Forms.Button()
        Me.butClose = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.butDelete = New System.Windows.Forms.Button()
        Me.butRefreshz = New System.Windows.Forms.Button()
        Me.ButCategories = New System.Windows.Forms.Button()
        Me.txSearch = New System.Windows.Forms.TextBox()
        Me.HelpToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.dtpDay = New System.Windows.Forms.DateTimePicker()
        Me.DisplayComboBox = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cbEventCategory = New System.Windows.Forms.ComboBox()
        Me.tblFilters = New System.Windows.Forms.TableLayoutPanel()
        CType(Me.dtEvents, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CustomSC.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.tblFilters.SuspendLayout()
        Me.SuspendLayout()
        '
        'dtEvents
        '
        Me.dtEvents.AllowUserToAddRows = False
        Me.dtEvents.AllowUserToDeleteRows = False
        Me.dtEvents.AllowUserToResizeColumns = False
        Me.dtEvents.AllowUserToResizeRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.dtEvents.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dtEvents.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dtEvents.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.SlateGray
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Padding = New System.Windows.Forms.Padding(3)
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtEvents.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dtEvents.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dtEvents.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtEvents.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.EventTimeColumn, Me.EventNameColumn, Me.EventEnabledColumn, Me.EventIdColumn})
        Me.dtEvents.ContextMenuStrip = Me.CustomSC
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.Padding = New System.Windows.Forms.Padding(3)
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtEvents.DefaultCellStyle = DataGridViewCellStyle1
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
        'EventTimeColumn
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Format = "N0"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.EventTimeColumn.DefaultCellStyle = DataGridViewCellStyle3
        Me.EventTimeColumn.HeaderText = "Time"
        Me.EventTimeColumn.Name = "cEventTime"
        Me.EventTimeColumn.ReadOnly = True
        Me.EventTimeColumn.Width = 150
        '
        'EventNameColumn
        '
        Me.EventNameColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.EventNameColumn.HeaderText = "Event Name"
        Me.EventNameColumn.Name = "EventName"
        Me.EventNameColumn.ReadOnly = True
        '
        'EventEnabledColumn
        '
        Me.EventEnabledColumn.HeaderText = "Enabled"
        Me.EventEnabledColumn.Name = "cEventEnabled"
        Me.EventEnabledColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.EventEnabledColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.EventEnabledColumn.Width = 60
        '
        'EventIdColumn
        '
        Me.EventIdColumn.HeaderText = "ID"
        Me.EventIdColumn.Name = "cEvID"
        Me.EventIdColumn.ReadOnly = True
        Me.EventIdColumn.Visible = False
        '
        'CustomSC
        '
        Me.CustomSC.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.newEventToolStripMenuItem, Me.duplicateEventToolStripMenuItem, Me.ToolStripSeparator2, Me.EnableEventToolStripMenuItem, Me.DisableEventToolStripMenuItem, Me.SuscribirToolStripMenuItem, Me.deleteEventToolStripMenuItem})
        Me.CustomSC.Name = "CustomSC"
        Me.CustomSC.ShowImageMargin = False
        Me.CustomSC.Size = New System.Drawing.Size(132, 126)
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
        'SuscribirToolStripMenuItem
        '
        Me.SuscribirToolStripMenuItem.Name = "SuscribirToolStripMenuItem"
        Me.SuscribirToolStripMenuItem.Size = New System.Drawing.Size(128, 6)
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
        Me.butAddEvent.Image = ImageResources.Bitmap01
        Me.butAddEvent.Location = New System.Drawing.Point(267, 9)
        Me.butAddEvent.Margin = New System.Windows.Forms.Padding(1)
        Me.butAddEvent.Name = "butAddEvent"
        Me.butAddEvent.Size = New System.Drawing.Size(100, 30)
        Me.butAddEvent.TabIndex = 60
        Me.HelpToolTip.SetToolTip(Me.butAddEvent, "Create a new event")
        Me.butAddEvent.UseVisualStyleBackColor = True
        '
        'butClose
        '
        Me.butClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butClose.Location = New System.Drawing.Point(677, 9)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(100, 30)
        Me.butClose.TabIndex = 100
        Me.butClose.Text = "Close"
        Me.HelpToolTip.SetToolTip(Me.butClose, "Close this windows")
        Me.butClose.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Black
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font("Arial Black", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Margin = New System.Windows.Forms.Padding(0)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label2.Size = New System.Drawing.Size(784, 40)
        Me.Label2.TabIndex = 532
        Me.Label2.Text = "Events Manager"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'butDelete
        '
        Me.butDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butDelete.Image = ImageResources.Bitmap11
        Me.butDelete.Location = New System.Drawing.Point(369, 9)
        Me.butDelete.Margin = New System.Windows.Forms.Padding(1)
        Me.butDelete.Name = "butDelete"
        Me.butDelete.Size = New System.Drawing.Size(100, 30)
        Me.butDelete.TabIndex = 70
        Me.HelpToolTip.SetToolTip(Me.butDelete, "Delete selected events")
        Me.butDelete.UseVisualStyleBackColor = True
        '
        'butRefreshz
        '
        Me.butRefreshz.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butRefreshz.Image = ImageResources.Bitmap31
        Me.butRefreshz.Location = New System.Drawing.Point(471, 9)
        Me.butRefreshz.Margin = New System.Windows.Forms.Padding(1)
        Me.butRefreshz.Name = "butRefreshz"
        Me.butRefreshz.Size = New System.Drawing.Size(100, 30)
        Me.butRefreshz.TabIndex = 80
        Me.HelpToolTip.SetToolTip(Me.butRefreshz, "Refresh events list")
        Me.butRefreshz.UseVisualStyleBackColor = True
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
        Me.HelpToolTip.SetToolTip(Me.ButCategories, "Events categories management")
        Me.ButCategories.UseVisualStyleBackColor = True
        '
        'txSearch
        '
        Me.txSearch.BackColor = System.Drawing.SystemColors.Window
        Me.txSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txSearch.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txSearch.Location = New System.Drawing.Point(0, 0)
        Me.txSearch.Margin = New System.Windows.Forms.Padding(0)
        Me.txSearch.Name = "txSearch"
        Me.txSearch.Size = New System.Drawing.Size(384, 22)
        Me.txSearch.TabIndex = 10
        Me.HelpToolTip.SetToolTip(Me.txSearch, "Search events by name")
        '
        'dtpDay
        '
        Me.dtpDay.CustomFormat = ""
        Me.dtpDay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpDay.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDay.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDay.Location = New System.Drawing.Point(384, 0)
        Me.dtpDay.Margin = New System.Windows.Forms.Padding(0)
        Me.dtpDay.Name = "dtpDay"
        Me.dtpDay.ShowCheckBox = True
        Me.dtpDay.Size = New System.Drawing.Size(200, 22)
        Me.dtpDay.TabIndex = 20
        Me.HelpToolTip.SetToolTip(Me.dtpDay, "Filter events by date")
        Me.dtpDay.Checked = False
        '
        'DisplayComboBox
        '
        Me.DisplayComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DisplayComboBox.FormattingEnabled = True
        Me.DisplayComboBox.Items.AddRange(New Object() {"Messages", "Events", "Prayers"})
        Me.DisplayComboBox.Location = New System.Drawing.Point(13, 14)
        Me.DisplayComboBox.Name = "cbDisplayEvents"
        Me.DisplayComboBox.Size = New System.Drawing.Size(239, 21)
        Me.DisplayComboBox.TabIndex = 101
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.DisplayComboBox)
        Me.Panel1.Controls.Add(Me.butClose)
        Me.Panel1.Controls.Add(Me.butAddEvent)
        Me.Panel1.Controls.Add(Me.butRefreshz)
        Me.Panel1.Controls.Add(Me.butDelete)
        Me.Panel1.Controls.Add(Me.ButCategories)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 514)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(784, 47)
        Me.Panel1.TabIndex = 541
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
        Me.HelpToolTip.SetToolTip(Me.cbEventCategory, "Filter events by category")
        '
        'tblFilters
        '
        Me.tblFilters.ColumnCount = 3
        Me.tblFilters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblFilters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.tblFilters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.tblFilters.Controls.Add(Me.dtpDay, 1, 0)
        Me.tblFilters.Controls.Add(Me.txSearch, 0, 0)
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
        'EventsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.dtEvents)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.tblFilters)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = ImageResources.Icon04
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "EventsForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Events Manager"
        CType(Me.dtEvents, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CustomSC.ResumeLayout(False)
        Me.tblFilters.ResumeLayout(False)
        Me.tblFilters.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private components As System.ComponentModel.IContainer
    Private Label2 As Label
    Private CustomSC As ContextMenuStrip
    Private WithEvents deleteEventToolStripMenuItem As ToolStripMenuItem
    Private SuscribirToolStripMenuItem As ToolStripSeparator
    Private WithEvents duplicateEventToolStripMenuItem As ToolStripMenuItem
    Private WithEvents newEventToolStripMenuItem As ToolStripMenuItem
    Private WithEvents butClose As Button
    Private WithEvents butAddEvent As Button
    Private WithEvents dtEvents As DataGridView
    Private WithEvents butRefreshz As Button
    Private WithEvents cbEventCategory As ComboBox
    Private WithEvents ButCategories As Button
    Private WithEvents butDelete As Button
    Private WithEvents ToolStripSeparator2 As ToolStripSeparator
    Private WithEvents EnableEventToolStripMenuItem As ToolStripMenuItem
    Private WithEvents DisableEventToolStripMenuItem As ToolStripMenuItem
    Private WithEvents txSearch As TextBox
    Friend WithEvents HelpToolTip As ToolTip
    Private WithEvents dtpDay As DateTimePicker
    Private WithEvents Panel1 As Panel
    Private WithEvents tblFilters As TableLayoutPanel
    Friend WithEvents EventTimeColumn As DataGridViewTextBoxColumn
    Friend WithEvents EventNameColumn As DataGridViewTextBoxColumn
    Friend WithEvents EventEnabledColumn As DataGridViewCheckBoxColumn
    Friend WithEvents EventIdColumn As DataGridViewTextBoxColumn
    Friend WithEvents DisplayComboBox As ComboBox
End Class
