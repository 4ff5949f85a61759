<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEventsList
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle3 = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dtEvents = New System.Windows.Forms.DataGridView()
        Me.cEventTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EventName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cEventEnabled = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.cEvID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.contextEventsMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.newEventToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.duplicateEventToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.deleteEventToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.butAddEvent = New System.Windows.Forms.Button()
        Me.butClose = New System.Windows.Forms.Button()
        Me.topLabel = New System.Windows.Forms.Label()
        Me.ckUpcomingOnly = New System.Windows.Forms.CheckBox()
        Me.butRefreshz = New System.Windows.Forms.Button()
        Me.cbEventCategory = New System.Windows.Forms.ComboBox()
        Me.ButCategories = New System.Windows.Forms.Button()
        Me.butDelete = New System.Windows.Forms.Button()
        CType(Me.dtEvents, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.contextEventsMenu.SuspendLayout()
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
        Me.dtEvents.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.dtEvents.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cEventTime, Me.EventName, Me.cEventEnabled, Me.cEvID})
        Me.dtEvents.ContextMenuStrip = Me.contextEventsMenu
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.Padding = New System.Windows.Forms.Padding(3)
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtEvents.DefaultCellStyle = DataGridViewCellStyle4
        Me.dtEvents.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dtEvents.EnableHeadersVisualStyles = False
        Me.dtEvents.Location = New System.Drawing.Point(0, 40)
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
        Me.dtEvents.Size = New System.Drawing.Size(794, 487)
        Me.dtEvents.TabIndex = 63
        '
        'cEventTime
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cEventTime.DefaultCellStyle = DataGridViewCellStyle3
        Me.cEventTime.HeaderText = "Event Time"
        Me.cEventTime.Name = "cEventTime"
        Me.cEventTime.ReadOnly = True
        Me.cEventTime.Width = 150
        '
        'EventName
        '
        Me.EventName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.EventName.HeaderText = "Event Name"
        Me.EventName.Name = "EventName"
        Me.EventName.ReadOnly = True
        '
        'cEventEnabled
        '
        Me.cEventEnabled.HeaderText = "Enabled"
        Me.cEventEnabled.Name = "cEventEnabled"
        Me.cEventEnabled.ReadOnly = True
        Me.cEventEnabled.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cEventEnabled.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.cEventEnabled.Width = 60
        '
        'cEvID
        '
        Me.cEvID.HeaderText = "EventID"
        Me.cEvID.Name = "cEvID"
        Me.cEvID.ReadOnly = True
        Me.cEvID.Visible = False
        '
        'contextEventsMenu
        '
        Me.contextEventsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.newEventToolStripMenuItem, Me.duplicateEventToolStripMenuItem, Me.toolStripSeparator1, Me.deleteEventToolStripMenuItem})
        Me.contextEventsMenu.Name = "contextMenu"
        Me.contextEventsMenu.ShowImageMargin = False
        Me.contextEventsMenu.Size = New System.Drawing.Size(132, 76)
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
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(128, 6)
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
        Me.butAddEvent.Image = My.Resources.ImageResources._16x16Add
        Me.butAddEvent.Location = New System.Drawing.Point(276, 535)
        Me.butAddEvent.Margin = New System.Windows.Forms.Padding(1)
        Me.butAddEvent.Name = "butAddEvent"
        Me.butAddEvent.Size = New System.Drawing.Size(100, 30)
        Me.butAddEvent.TabIndex = 519
        Me.butAddEvent.UseVisualStyleBackColor = True
        '
        'butClose
        '
        Me.butClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butClose.Location = New System.Drawing.Point(686, 535)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(100, 30)
        Me.butClose.TabIndex = 520
        Me.butClose.Text = "Close"
        Me.butClose.UseVisualStyleBackColor = True
        '
        'topLabel
        '
        Me.topLabel.BackColor = System.Drawing.Color.Black
        Me.topLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.topLabel.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.topLabel.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.topLabel.Location = New System.Drawing.Point(0, 0)
        Me.topLabel.Name = "topLabel"
        Me.topLabel.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.topLabel.Size = New System.Drawing.Size(794, 40)
        Me.topLabel.TabIndex = 532
        Me.topLabel.Text = "Events List"
        Me.topLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ckUpcomingOnly
        '
        Me.ckUpcomingOnly.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ckUpcomingOnly.Location = New System.Drawing.Point(12, 539)
        Me.ckUpcomingOnly.Name = "ckUpcomingOnly"
        Me.ckUpcomingOnly.Size = New System.Drawing.Size(187, 24)
        Me.ckUpcomingOnly.TabIndex = 533
        Me.ckUpcomingOnly.Text = "Upcoming List Only"
        Me.ckUpcomingOnly.UseVisualStyleBackColor = True
        '
        'butRefreshz
        '
        Me.butRefreshz.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butRefreshz.Image = My.Resources.ImageResources._16x16Refresh
        Me.butRefreshz.Location = New System.Drawing.Point(480, 535)
        Me.butRefreshz.Margin = New System.Windows.Forms.Padding(1)
        Me.butRefreshz.Name = "butRefreshz"
        Me.butRefreshz.Size = New System.Drawing.Size(100, 30)
        Me.butRefreshz.TabIndex = 534
        Me.butRefreshz.UseVisualStyleBackColor = True
        '
        'cbEventCategory
        '
        Me.cbEventCategory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbEventCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEventCategory.FormattingEnabled = True
        Me.cbEventCategory.Location = New System.Drawing.Point(510, 10)
        Me.cbEventCategory.Name = "cbEventCategory"
        Me.cbEventCategory.Size = New System.Drawing.Size(272, 21)
        Me.cbEventCategory.TabIndex = 535
        '
        'ButCategories
        '
        Me.ButCategories.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButCategories.Location = New System.Drawing.Point(582, 535)
        Me.ButCategories.Margin = New System.Windows.Forms.Padding(1)
        Me.ButCategories.Name = "ButCategories"
        Me.ButCategories.Size = New System.Drawing.Size(100, 30)
        Me.ButCategories.TabIndex = 536
        Me.ButCategories.Text = "Categories"
        Me.ButCategories.UseVisualStyleBackColor = True
        '
        'butDelete
        '
        Me.butDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butDelete.Image = My.Resources.ImageResources._16x16Delete2
        Me.butDelete.Location = New System.Drawing.Point(378, 535)
        Me.butDelete.Margin = New System.Windows.Forms.Padding(1)
        Me.butDelete.Name = "butDelete"
        Me.butDelete.Size = New System.Drawing.Size(100, 30)
        Me.butDelete.TabIndex = 537
        Me.butDelete.UseVisualStyleBackColor = True
        '
        'FormEventsList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(794, 572)
        Me.Controls.Add(Me.butDelete)
        Me.Controls.Add(Me.ButCategories)
        Me.Controls.Add(Me.cbEventCategory)
        Me.Controls.Add(Me.topLabel)
        Me.Controls.Add(Me.butRefreshz)
        Me.Controls.Add(Me.butClose)
        Me.Controls.Add(Me.ckUpcomingOnly)
        Me.Controls.Add(Me.butAddEvent)
        Me.Controls.Add(Me.dtEvents)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = My.Resources.ImageResources.Events
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FormEventsList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DorneLio - Events"
        CType(Me.dtEvents, System.ComponentModel.ISupportInitialize).EndInit()
        Me.contextEventsMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents ckUpcomingOnly As System.Windows.Forms.CheckBox
    Private topLabel As System.Windows.Forms.Label
    Private contextEventsMenu As System.Windows.Forms.ContextMenuStrip
    Private WithEvents deleteEventToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents duplicateEventToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents newEventToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents butClose As System.Windows.Forms.Button
    Private WithEvents butAddEvent As System.Windows.Forms.Button
    Private cEvID As System.Windows.Forms.DataGridViewTextBoxColumn
    Private cEventEnabled As System.Windows.Forms.DataGridViewCheckBoxColumn
    Private EventName As System.Windows.Forms.DataGridViewTextBoxColumn
    Private cEventTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents dtEvents As System.Windows.Forms.DataGridView
    Private WithEvents butRefreshz As System.Windows.Forms.Button
    Private WithEvents cbEventCategory As System.Windows.Forms.ComboBox
    Private WithEvents ButCategories As System.Windows.Forms.Button
    Private WithEvents butDelete As System.Windows.Forms.Button
End Class
