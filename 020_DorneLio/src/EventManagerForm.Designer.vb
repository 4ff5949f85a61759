Partial Class EventManagerForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.EventsContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.newEventToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.duplicateEventToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.EnableEventToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisableEventToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.deleteEventToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.butAddEvent = New System.Windows.Forms.Button()
        Me.butClose = New System.Windows.Forms.Button()
        Me.dtEvents = New System.Windows.Forms.DataGridView()
        Me.EventTimeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EventNameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EventEnabledColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.EventIdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.butRefreshz = New System.Windows.Forms.Button()
        Me.cbEventCategory = New System.Windows.Forms.ComboBox()
        Me.ButCategories = New System.Windows.Forms.Button()
        Me.butDelete = New System.Windows.Forms.Button()
        Me.txSearch = New System.Windows.Forms.TextBox()
        Me.ToolTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.dtpDay = New System.Windows.Forms.DateTimePicker()
        Me.tblFilters = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.DisplayEventsBox = New System.Windows.Forms.ComboBox()
        CType(Me.dtEvents, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EventsContextMenu.SuspendLayout()
        Me.tblFilters.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Black
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font(Go.dm(Of String)(1729260287UI), 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Margin = New System.Windows.Forms.Padding(0)
        Me.Label2.Name = Go.dl(Of String)(3323676871UI)
        Me.Label2.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label2.Size = New System.Drawing.Size(784, 40)
        Me.Label2.TabIndex = 532
        Me.Label2.Text = "aaa"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'EventsContextMenu
        '
        Me.EventsContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.newEventToolStripMenuItem, Me.duplicateEventToolStripMenuItem, Me.ToolStripSeparator2, Me.EnableEventToolStripMenuItem, Me.DisableEventToolStripMenuItem, Me.ToolStripSeparator1, Me.deleteEventToolStripMenuItem})
        Me.EventsContextMenu.Name = "aac"
        Me.EventsContextMenu.ShowImageMargin = False
        Me.EventsContextMenu.Size = New System.Drawing.Size(132, 126)
        '
        'newEventToolStripMenuItem
        '
        Me.newEventToolStripMenuItem.Name = "aad"
        Me.newEventToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.newEventToolStripMenuItem.Text = "aae"
        '
        'duplicateEventToolStripMenuItem
        '
        Me.duplicateEventToolStripMenuItem.Name = "aaf"
        Me.duplicateEventToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.duplicateEventToolStripMenuItem.Text = "aag"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "aah"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(128, 6)
        '
        'EnableEventToolStripMenuItem
        '
        Me.EnableEventToolStripMenuItem.Name = "aai"
        Me.EnableEventToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.EnableEventToolStripMenuItem.Text = "aaj"
        '
        'DisableEventToolStripMenuItem
        '
        Me.DisableEventToolStripMenuItem.Name = "aak"
        Me.DisableEventToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.DisableEventToolStripMenuItem.Text = "aal"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = Go.dm(Of String)(3573975388UI)
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(128, 6)
        '
        'deleteEventToolStripMenuItem
        '
        Me.deleteEventToolStripMenuItem.Name = "aam"
        Me.deleteEventToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.deleteEventToolStripMenuItem.Text = "aan"
        '
        'butAddEvent
        '
        Me.butAddEvent.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butAddEvent.Image = Resources.event_add
        Me.butAddEvent.Location = New System.Drawing.Point(267, 9)
        Me.butAddEvent.Margin = New System.Windows.Forms.Padding(1)
        Me.butAddEvent.Name = "aaq"
        Me.butAddEvent.Size = New System.Drawing.Size(100, 30)
        Me.butAddEvent.TabIndex = 60
        Me.ToolTips.SetToolTip(Me.butAddEvent, Go.dl(Of String)(2679691633UI))
        Me.butAddEvent.UseVisualStyleBackColor = True
        '
        'butClose
        '
        Me.butClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butClose.Location = New System.Drawing.Point(677, 9)
        Me.butClose.Name = "aao"
        Me.butClose.Size = New System.Drawing.Size(100, 30)
        Me.butClose.TabIndex = 100
        Me.butClose.Text = "aap"
        Me.ToolTips.SetToolTip(Me.butClose, Go.dp(Of String)(3214498522UI))
        Me.butClose.UseVisualStyleBackColor = True
        '
        'dtEvents
        '
        Me.dtEvents.AllowUserToAddRows = False
        Me.dtEvents.AllowUserToDeleteRows = False
        Me.dtEvents.AllowUserToResizeColumns = False
        Me.dtEvents.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(223, 230, 232)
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
        Me.dtEvents.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.EventTimeColumn, Me.EventNameColumn, Me.EventEnabledColumn, Me.EventIdColumn})
        Me.dtEvents.ContextMenuStrip = Me.EventsContextMenu
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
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
        Me.dtEvents.Name = "aas"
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
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Format = Go.dp(Of String)(2574305825UI)
        DataGridViewCellStyle4.NullValue = Nothing
        Me.EventTimeColumn.DefaultCellStyle = DataGridViewCellStyle4
        Me.EventTimeColumn.HeaderText = "aas"
        Me.EventTimeColumn.Name = "aat"
        Me.EventTimeColumn.ReadOnly = True
        Me.EventTimeColumn.Width = 150
        '
        'EventNameColumn
        '
        Me.EventNameColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.EventNameColumn.HeaderText = "aau"
        Me.EventNameColumn.Name = "aav"
        Me.EventNameColumn.ReadOnly = True
        '
        'EventEnabledColumn
        '
        Me.EventEnabledColumn.HeaderText = "aas"
        Me.EventEnabledColumn.Name = "aaw"
        Me.EventEnabledColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.EventEnabledColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.EventEnabledColumn.Width = 60
        '
        'EventIdColumn
        '
        Me.EventIdColumn.HeaderText = "aas"
        Me.EventIdColumn.Name = "aax"
        Me.EventIdColumn.ReadOnly = True
        Me.EventIdColumn.Visible = False
        '
        'butRefreshz
        '
        Me.butRefreshz.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butRefreshz.Image = Resources.output_add
        Me.butRefreshz.Location = New System.Drawing.Point(471, 9)
        Me.butRefreshz.Margin = New System.Windows.Forms.Padding(1)
        Me.butRefreshz.Name = "aaw"
        Me.butRefreshz.Size = New System.Drawing.Size(100, 30)
        Me.butRefreshz.TabIndex = 80
        Me.ToolTips.SetToolTip(Me.butRefreshz, Go.dm(Of String)(3120147907UI))
        Me.butRefreshz.UseVisualStyleBackColor = True
        '
        'cbEventCategory
        '
        Me.cbEventCategory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbEventCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEventCategory.FormattingEnabled = True
        Me.cbEventCategory.Location = New System.Drawing.Point(584, 0)
        Me.cbEventCategory.Margin = New System.Windows.Forms.Padding(0)
        Me.cbEventCategory.Name = "aax"
        Me.cbEventCategory.Size = New System.Drawing.Size(200, 21)
        Me.cbEventCategory.TabIndex = 30
        Me.ToolTips.SetToolTip(Me.cbEventCategory, Go.dn(Of String)(2055796590UI))
        '
        'ButCategories
        '
        Me.ButCategories.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButCategories.Location = New System.Drawing.Point(573, 9)
        Me.ButCategories.Margin = New System.Windows.Forms.Padding(1)
        Me.ButCategories.Name = "aaz"
        Me.ButCategories.Size = New System.Drawing.Size(100, 30)
        Me.ButCategories.TabIndex = 90
        Me.ButCategories.Text = "aab"
        Me.ToolTips.SetToolTip(Me.ButCategories, Go.dq(Of String)(4000434313UI))
        Me.ButCategories.UseVisualStyleBackColor = True
        '
        'butDelete
        '
        Me.butDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butDelete.Image = Resources.filesave
        Me.butDelete.Location = New System.Drawing.Point(369, 9)
        Me.butDelete.Margin = New System.Windows.Forms.Padding(1)
        Me.butDelete.Name = "aac"
        Me.butDelete.Size = New System.Drawing.Size(100, 30)
        Me.butDelete.TabIndex = 70
        Me.ToolTips.SetToolTip(Me.butDelete, Go.dq(Of String)(3077175218UI))
        Me.butDelete.UseVisualStyleBackColor = True
        '
        'txSearch
        '
        Me.txSearch.BackColor = System.Drawing.SystemColors.Window
        Me.txSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txSearch.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txSearch.Location = New System.Drawing.Point(0, 0)
        Me.txSearch.Margin = New System.Windows.Forms.Padding(0)
        Me.txSearch.Name = "aak"
        Me.txSearch.Size = New System.Drawing.Size(384, 22)
        Me.txSearch.TabIndex = 10
        Me.ToolTips.SetToolTip(Me.txSearch, Go.dp(Of String)(3808188456UI))
        '
        'dtpDay
        '
        Me.dtpDay.Checked = False
        Me.dtpDay.CustomFormat = ""
        Me.dtpDay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpDay.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDay.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDay.Location = New System.Drawing.Point(384, 0)
        Me.dtpDay.Margin = New System.Windows.Forms.Padding(0)
        Me.dtpDay.Name = "aaa"
        Me.dtpDay.ShowCheckBox = True
        Me.dtpDay.Size = New System.Drawing.Size(200, 22)
        Me.dtpDay.TabIndex = 20
        Me.ToolTips.SetToolTip(Me.dtpDay, Go.dq(Of String)(4138449922UI))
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
        Me.tblFilters.Name = "aaa"
        Me.tblFilters.RowCount = 1
        Me.tblFilters.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.tblFilters.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.tblFilters.Size = New System.Drawing.Size(784, 22)
        Me.tblFilters.TabIndex = 540
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.DisplayEventsBox)
        Me.Panel1.Controls.Add(Me.butAddEvent)
        Me.Panel1.Controls.Add(Me.butClose)
        Me.Panel1.Controls.Add(Me.butRefreshz)
        Me.Panel1.Controls.Add(Me.butDelete)
        Me.Panel1.Controls.Add(Me.ButCategories)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 514)
        Me.Panel1.Name = "aad"
        Me.Panel1.Size = New System.Drawing.Size(784, 47)
        Me.Panel1.TabIndex = 541
        '
        'DisplayEventsBox
        '
        Me.DisplayEventsBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DisplayEventsBox.FormattingEnabled = True
        Me.DisplayEventsBox.Items.AddRange(New Object() {"aaa", "aaa", "aaa"})
        Me.DisplayEventsBox.Location = New System.Drawing.Point(13, 14)
        Me.DisplayEventsBox.Name = "aaa"
        Me.DisplayEventsBox.Size = New System.Drawing.Size(239, 21)
        Me.DisplayEventsBox.TabIndex = 101
        '
        'EventManagerForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.dtEvents)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.tblFilters)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = Resources.AppIcon
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "aba"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "aab"
        CType(Me.dtEvents, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EventsContextMenu.ResumeLayout(False)
        Me.tblFilters.ResumeLayout(False)
        Me.tblFilters.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private Label2 As System.Windows.Forms.Label
    Private EventsContextMenu As System.Windows.Forms.ContextMenuStrip
    Private WithEvents deleteEventToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents duplicateEventToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents newEventToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents butClose As System.Windows.Forms.Button
    Private WithEvents butAddEvent As System.Windows.Forms.Button
    Private WithEvents dtEvents As System.Windows.Forms.DataGridView
    Private WithEvents butRefreshz As System.Windows.Forms.Button
    Private WithEvents cbEventCategory As System.Windows.Forms.ComboBox
    Private WithEvents ButCategories As System.Windows.Forms.Button
    Private WithEvents butDelete As System.Windows.Forms.Button
    Private WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents EnableEventToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents DisableEventToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents txSearch As System.Windows.Forms.TextBox
    Friend WithEvents ToolTips As System.Windows.Forms.ToolTip
    Private WithEvents dtpDay As System.Windows.Forms.DateTimePicker
    Private WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents tblFilters As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents EventTimeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EventNameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EventEnabledColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents EventIdColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DisplayEventsBox As System.Windows.Forms.ComboBox
End Class
