Imports garraVan

Partial Class RotationManagerForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private Label3 As System.Windows.Forms.Label
    Private WithEvents dtClockWheel As System.Windows.Forms.DataGridView
    Private WithEvents bSaveRotation As System.Windows.Forms.Button
    Friend WithEvents ToolTipHelper As System.Windows.Forms.ToolTip
    Private WithEvents butNew As System.Windows.Forms.ToolStripButton
    Private WithEvents butSaveRotationAs As System.Windows.Forms.ToolStripButton
    Private WithEvents butAddRotationItem As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents FirstSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SecondSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ThirdSeparator As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Private WithEvents butAddManualEvent As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents butDuplicate As System.Windows.Forms.ToolStripButton
    Friend WithEvents FifthSeparator As System.Windows.Forms.ToolStripSeparator
    Private WithEvents PanelBottom As System.Windows.Forms.Panel
    Private WithEvents cbRotations As System.Windows.Forms.ToolStripComboBox
    Private WithEvents butDeleteRotation As System.Windows.Forms.ToolStripButton
    Friend WithEvents FourthSeparator As System.Windows.Forms.ToolStripSeparator
    Private WithEvents butSaveRotation As System.Windows.Forms.ToolStripButton
    Friend WithEvents NumberColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CategoryColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GenreIdColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SelectionTypeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SweeperColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SongRepeatColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents EditColumn As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents DeleteColumn As System.Windows.Forms.DataGridViewImageColumn
    Private WithEvents TrackFromCategoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TrackFromSQLQueryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TrackFromRequestsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RotationManagerForm))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtClockWheel = New System.Windows.Forms.DataGridView()
        Me.NumberColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CategoryColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GenreIdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SelectionTypeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SweeperColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SongRepeatColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.EditColumn = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DeleteColumn = New System.Windows.Forms.DataGridViewImageColumn()
        Me.bSaveRotation = New System.Windows.Forms.Button()
        Me.ToolTipHelper = New System.Windows.Forms.ToolTip(Me.components)
        Me.butNew = New System.Windows.Forms.ToolStripButton()
        Me.FirstSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.butSaveRotation = New System.Windows.Forms.ToolStripButton()
        Me.butSaveRotationAs = New System.Windows.Forms.ToolStripButton()
        Me.SecondSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.butDeleteRotation = New System.Windows.Forms.ToolStripButton()
        Me.FourthSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.butAddRotationItem = New System.Windows.Forms.ToolStripDropDownButton()
        Me.TrackFromCategoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrackFromSQLQueryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrackFromRequestsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.butAddManualEvent = New System.Windows.Forms.ToolStripMenuItem()
        Me.butDuplicate = New System.Windows.Forms.ToolStripButton()
        Me.FifthSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ThirdSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.cbRotations = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.PanelBottom = New System.Windows.Forms.Panel()
        CType(Me.dtClockWheel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.PanelBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Black
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Font = New System.Drawing.Font("Courier New", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label3.Size = New System.Drawing.Size(1008, 40)
        Me.Label3.TabIndex = 573
        Me.Label3.Text = "MANAGE ROTATION"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.UseMnemonic = False
        '
        'dtClockWheel
        '
        Me.dtClockWheel.AllowDrop = True
        Me.dtClockWheel.AllowUserToAddRows = False
        Me.dtClockWheel.AllowUserToDeleteRows = False
        Me.dtClockWheel.AllowUserToResizeColumns = False
        Me.dtClockWheel.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.dtClockWheel.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dtClockWheel.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dtClockWheel.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.dtClockWheel.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dtClockWheel.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NumberColumn, Me.CategoryColumn, Me.IdColumn, Me.GenreIdColumn, Me.SelectionTypeColumn, Me.SweeperColumn, Me.SongRepeatColumn, Me.EditColumn, Me.DeleteColumn})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.SlateGray
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(3)
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtClockWheel.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dtClockWheel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtClockWheel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtClockWheel.EnableHeadersVisualStyles = False
        Me.dtClockWheel.GridColor = System.Drawing.Color.SteelBlue
        Me.dtClockWheel.Location = New System.Drawing.Point(0, 85)
        Me.dtClockWheel.MultiSelect = False
        Me.dtClockWheel.Name = "dtClockWheel"
        Me.dtClockWheel.RowHeadersVisible = False
        Me.dtClockWheel.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dtClockWheel.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dtClockWheel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtClockWheel.Size = New System.Drawing.Size(1008, 273)
        Me.dtClockWheel.TabIndex = 13
        '
        'NumberColumn
        '
        Me.NumberColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.NumberColumn.HeaderText = "#"
        Me.NumberColumn.Name = "cNo"
        Me.NumberColumn.ReadOnly = True
        Me.NumberColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NumberColumn.Width = 24
        '
        'CategoryColumn
        '
        Me.CategoryColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.CategoryColumn.HeaderText = "Type"
        Me.CategoryColumn.Name = "cCategory"
        Me.CategoryColumn.ReadOnly = True
        Me.CategoryColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CategoryColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'IdColumn
        '
        Me.IdColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.IdColumn.HeaderText = "ID"
        Me.IdColumn.Name = "cID"
        Me.IdColumn.ReadOnly = True
        Me.IdColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'GenreIdColumn
        '
        Me.GenreIdColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.GenreIdColumn.HeaderText = "Details"
        Me.GenreIdColumn.Name = "cGenreID"
        Me.GenreIdColumn.ReadOnly = True
        Me.GenreIdColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'SelectionTypeColumn
        '
        Me.SelectionTypeColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.SelectionTypeColumn.HeaderText = "Playback"
        Me.SelectionTypeColumn.Name = "cSelType"
        Me.SelectionTypeColumn.ReadOnly = True
        Me.SelectionTypeColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'SweeperColumn
        '
        Me.SweeperColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.SweeperColumn.HeaderText = "Sweeper"
        Me.SweeperColumn.Name = "cSweeper"
        Me.SweeperColumn.ReadOnly = True
        Me.SweeperColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'SongRepeatColumn
        '
        Me.SongRepeatColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.SongRepeatColumn.HeaderText = "Prevent Repeat if In Rules Interval"
        Me.SongRepeatColumn.Name = "cSongRepeat"
        Me.SongRepeatColumn.ReadOnly = True
        Me.SongRepeatColumn.Width = 82
        '
        'EditColumn
        '
        Me.EditColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.EditColumn.HeaderText = ""
        Me.EditColumn.Image = ImageResources.Bitmap15
        Me.EditColumn.Name = "cEdit"
        Me.EditColumn.ReadOnly = True
        Me.EditColumn.ToolTipText = "Edit"
        Me.EditColumn.Width = 35
        '
        'DeleteColumn
        '
        Me.DeleteColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DeleteColumn.HeaderText = ""
        Me.DeleteColumn.Image = ImageResources.Bitmap32
        Me.DeleteColumn.Name = "cDelete"
        Me.DeleteColumn.ReadOnly = True
        Me.DeleteColumn.ToolTipText = "Delete"
        Me.DeleteColumn.Width = 48
        '
        'bSaveRotation
        '
        Me.bSaveRotation.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bSaveRotation.Location = New System.Drawing.Point(896, 16)
        Me.bSaveRotation.Name = "bSaveRotation"
        Me.bSaveRotation.Size = New System.Drawing.Size(100, 25)
        Me.bSaveRotation.TabIndex = 20
        Me.bSaveRotation.Text = "OK"
        Me.ToolTipHelper.SetToolTip(Me.bSaveRotation, "OK")
        Me.bSaveRotation.UseVisualStyleBackColor = True
        '
        'butNew
        '
        Me.butNew.AutoSize = False
        Me.butNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butNew.Image = CType(resources.GetObject("butNew.Image"), System.Drawing.Image)
        Me.butNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butNew.Name = "butNew"
        Me.butNew.Size = New System.Drawing.Size(42, 42)
        Me.butNew.Text = "Create new rotation..."
        '
        'FirstSeparator
        '
        Me.FirstSeparator.Name = "ToolStripSeparator2"
        Me.FirstSeparator.Size = New System.Drawing.Size(6, 45)
        '
        'butSaveRotation
        '
        Me.butSaveRotation.AutoSize = False
        Me.butSaveRotation.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butSaveRotation.Image = ImageResources.Bitmap36
        Me.butSaveRotation.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butSaveRotation.Name = "butSaveRotation"
        Me.butSaveRotation.Size = New System.Drawing.Size(42, 42)
        Me.butSaveRotation.Text = "Save"
        '
        'butSaveRotationAs
        '
        Me.butSaveRotationAs.AutoSize = False
        Me.butSaveRotationAs.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butSaveRotationAs.Image = CType(resources.GetObject("butSaveRotationAs.Image"), System.Drawing.Image)
        Me.butSaveRotationAs.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butSaveRotationAs.Name = "butSaveRotationAs"
        Me.butSaveRotationAs.Size = New System.Drawing.Size(42, 42)
        Me.butSaveRotationAs.Text = "Save as new rotation..."
        '
        'SecondSeparator
        '
        Me.SecondSeparator.Name = "ToolStripSeparator3"
        Me.SecondSeparator.Size = New System.Drawing.Size(6, 45)
        '
        'butDeleteRotation
        '
        Me.butDeleteRotation.AutoSize = False
        Me.butDeleteRotation.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butDeleteRotation.Image = ImageResources.Bitmap06
        Me.butDeleteRotation.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butDeleteRotation.Name = "butDeleteRotation"
        Me.butDeleteRotation.Size = New System.Drawing.Size(42, 42)
        Me.butDeleteRotation.Text = "Delete this rotation"
        '
        'FourthSeparator
        '
        Me.FourthSeparator.Name = "ToolStripSeparator4"
        Me.FourthSeparator.Size = New System.Drawing.Size(6, 45)
        '
        'butAddRotationItem
        '
        Me.butAddRotationItem.AutoSize = False
        Me.butAddRotationItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butAddRotationItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TrackFromCategoryToolStripMenuItem, Me.TrackFromSQLQueryToolStripMenuItem, Me.TrackFromRequestsToolStripMenuItem, Me.butAddManualEvent})
        Me.butAddRotationItem.Image = ImageResources.Bitmap01
        Me.butAddRotationItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butAddRotationItem.Name = "butAddRotationItem"
        Me.butAddRotationItem.Size = New System.Drawing.Size(42, 42)
        Me.butAddRotationItem.Text = "Add item from type"
        '
        'TrackFromCategoryToolStripMenuItem
        '
        Me.TrackFromCategoryToolStripMenuItem.Name = "TrackFromCategoryToolStripMenuItem"
        Me.TrackFromCategoryToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.TrackFromCategoryToolStripMenuItem.Text = "Track from reports"
        '
        'TrackFromSQLQueryToolStripMenuItem
        '
        Me.TrackFromSQLQueryToolStripMenuItem.Name = "TrackFromSQLQueryToolStripMenuItem"
        Me.TrackFromSQLQueryToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.TrackFromSQLQueryToolStripMenuItem.Text = "Track from SQL query"
        '
        'TrackFromRequestsToolStripMenuItem
        '
        Me.TrackFromRequestsToolStripMenuItem.Name = "TrackFromRequestsToolStripMenuItem"
        Me.TrackFromRequestsToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.TrackFromRequestsToolStripMenuItem.Text = "Track from requests"
        '
        'butAddManualEvent
        '
        Me.butAddManualEvent.Name = "butAddManualEvent"
        Me.butAddManualEvent.Size = New System.Drawing.Size(191, 22)
        Me.butAddManualEvent.Text = "Add manual event"
        '
        'ThirdSeparator
        '
        Me.ThirdSeparator.Name = "ToolStripSeparator1"
        Me.ThirdSeparator.Size = New System.Drawing.Size(6, 45)
        '
        'butDuplicate
        '
        Me.butDuplicate.AutoSize = False
        Me.butDuplicate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butDuplicate.Image = CType(resources.GetObject("butDuplicate.Image"), System.Drawing.Image)
        Me.butDuplicate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butDuplicate.Name = "butDuplicate"
        Me.butDuplicate.Size = New System.Drawing.Size(42, 42)
        Me.butDuplicate.Text = "Duplicate item"
        '
        'FifthSeparator
        '
        Me.FifthSeparator.Name = "ToolStripSeparator5"
        Me.FifthSeparator.Size = New System.Drawing.Size(6, 45)
        '
        'cbRotations
        '
        Me.cbRotations.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cbRotations.AutoSize = False
        Me.cbRotations.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRotations.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cbRotations.Name = "cbRotations"
        Me.cbRotations.Size = New System.Drawing.Size(250, 23)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.butNew, Me.FirstSeparator, Me.butSaveRotation, Me.butSaveRotationAs, Me.SecondSeparator, Me.butDeleteRotation, Me.FourthSeparator, Me.butAddRotationItem, Me.ThirdSeparator, Me.butDuplicate, Me.FifthSeparator, Me.cbRotations})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 40)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1008, 45)
        Me.ToolStrip1.TabIndex = 584
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'PanelBottom
        '
        Me.PanelBottom.Controls.Add(Me.bSaveRotation)
        Me.PanelBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBottom.Location = New System.Drawing.Point(0, 358)
        Me.PanelBottom.Name = "PanelBottom"
        Me.PanelBottom.Size = New System.Drawing.Size(1008, 53)
        Me.PanelBottom.TabIndex = 585
        '
        'RotationManagerForm
        '
        Me.AcceptButton = Me.bSaveRotation
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 411)
        Me.Controls.Add(Me.dtClockWheel)
        Me.Controls.Add(Me.PanelBottom)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Rotations"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Rotations"
        Me.TopMost = True
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.dtClockWheel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelBottom.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
