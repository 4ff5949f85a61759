<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSongRotations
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSongRotations))
        Me.butSaveRotationName = New System.Windows.Forms.Button()
        Me.dtClockWheel = New System.Windows.Forms.DataGridView()
        Me.cNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cCategory = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cGenreID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cSelType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cSweeper = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cSongRepeat = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.cCATID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cSbCatID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cGenID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cSelTypeID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cSwID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.data = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bCancelRotation = New System.Windows.Forms.Button()
        Me.bSaveRotation = New System.Windows.Forms.Button()
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.butRemove = New System.Windows.Forms.Button()
        Me.butAdd = New System.Windows.Forms.Button()
        Me.cbCategory = New System.Windows.Forms.ComboBox()
        Me.cbSubcategory = New System.Windows.Forms.ComboBox()
        Me.cbGenre = New System.Windows.Forms.ComboBox()
        Me.cbSelType = New System.Windows.Forms.ComboBox()
        Me.cbSweeper = New System.Windows.Forms.ComboBox()
        Me.butSave = New System.Windows.Forms.Button()
        Me.topLabel = New System.Windows.Forms.Label()
        Me.butNew = New System.Windows.Forms.Button()
        Me.grRotContent = New System.Windows.Forms.GroupBox()
        Me.butDuplicate = New System.Windows.Forms.Button()
        Me.rdTrackFromQuery = New System.Windows.Forms.RadioButton()
        Me.cbEvents = New System.Windows.Forms.ComboBox()
        Me.rdEvent = New System.Windows.Forms.RadioButton()
        Me.rdRequest = New System.Windows.Forms.RadioButton()
        Me.rdCategory = New System.Windows.Forms.RadioButton()
        Me.cbRotations = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.dtClockWheel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grRotContent.SuspendLayout()
        Me.SuspendLayout()
        '
        'butSaveRotationName
        '
        Me.butSaveRotationName.Image = Global.DorneLio.My.Resources.ImageResources._16x16save_alt
        Me.butSaveRotationName.Location = New System.Drawing.Point(56, 19)
        Me.butSaveRotationName.Margin = New System.Windows.Forms.Padding(0)
        Me.butSaveRotationName.Name = "butSaveRotationName"
        Me.butSaveRotationName.Size = New System.Drawing.Size(50, 47)
        Me.butSaveRotationName.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.butSaveRotationName, "Save or Delete Rotation")
        Me.butSaveRotationName.UseVisualStyleBackColor = True
        '
        'dtClockWheel
        '
        Me.dtClockWheel.AllowDrop = True
        Me.dtClockWheel.AllowUserToAddRows = False
        Me.dtClockWheel.AllowUserToResizeColumns = False
        Me.dtClockWheel.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.dtClockWheel.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dtClockWheel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtClockWheel.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dtClockWheel.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.dtClockWheel.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.SlateGray
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(3)
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtClockWheel.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dtClockWheel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtClockWheel.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cNo, Me.cCategory, Me.cID, Me.cGenreID, Me.cSelType, Me.cSweeper, Me.cSongRepeat, Me.cCATID, Me.cSbCatID, Me.cGenID, Me.cSelTypeID, Me.cSwID, Me.data})
        Me.dtClockWheel.EnableHeadersVisualStyles = False
        Me.dtClockWheel.GridColor = System.Drawing.Color.SteelBlue
        Me.dtClockWheel.Location = New System.Drawing.Point(6, 101)
        Me.dtClockWheel.MultiSelect = False
        Me.dtClockWheel.Name = "dtClockWheel"
        Me.dtClockWheel.RowHeadersVisible = False
        Me.dtClockWheel.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dtClockWheel.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dtClockWheel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtClockWheel.Size = New System.Drawing.Size(923, 305)
        Me.dtClockWheel.TabIndex = 13
        '
        'cNo
        '
        Me.cNo.HeaderText = "#"
        Me.cNo.Name = "cNo"
        Me.cNo.ReadOnly = True
        Me.cNo.Width = 35
        '
        'cCategory
        '
        Me.cCategory.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.cCategory.HeaderText = "Category"
        Me.cCategory.Name = "cCategory"
        Me.cCategory.ReadOnly = True
        Me.cCategory.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cCategory.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'cID
        '
        Me.cID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.cID.HeaderText = "Subcategory"
        Me.cID.Name = "cID"
        Me.cID.ReadOnly = True
        Me.cID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'cGenreID
        '
        Me.cGenreID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.cGenreID.HeaderText = "Genre"
        Me.cGenreID.Name = "cGenreID"
        Me.cGenreID.ReadOnly = True
        Me.cGenreID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cGenreID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'cSelType
        '
        Me.cSelType.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.cSelType.HeaderText = "Selection Type"
        Me.cSelType.Name = "cSelType"
        Me.cSelType.ReadOnly = True
        Me.cSelType.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cSelType.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'cSweeper
        '
        Me.cSweeper.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.cSweeper.HeaderText = "Sweeper"
        Me.cSweeper.Name = "cSweeper"
        Me.cSweeper.ReadOnly = True
        Me.cSweeper.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cSweeper.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'cSongRepeat
        '
        Me.cSongRepeat.FalseValue = "False"
        Me.cSongRepeat.HeaderText = "Repeat Rules"
        Me.cSongRepeat.Name = "cSongRepeat"
        Me.cSongRepeat.TrueValue = "True"
        '
        'cCATID
        '
        Me.cCATID.HeaderText = "CatID"
        Me.cCATID.Name = "cCATID"
        Me.cCATID.ReadOnly = True
        Me.cCATID.Visible = False
        '
        'cSbCatID
        '
        Me.cSbCatID.HeaderText = "SBCatID"
        Me.cSbCatID.Name = "cSbCatID"
        Me.cSbCatID.ReadOnly = True
        Me.cSbCatID.Visible = False
        '
        'cGenID
        '
        Me.cGenID.HeaderText = "GenID"
        Me.cGenID.Name = "cGenID"
        Me.cGenID.ReadOnly = True
        Me.cGenID.Visible = False
        '
        'cSelTypeID
        '
        Me.cSelTypeID.HeaderText = "SelTypeID"
        Me.cSelTypeID.Name = "cSelTypeID"
        Me.cSelTypeID.ReadOnly = True
        Me.cSelTypeID.Visible = False
        '
        'cSwID
        '
        Me.cSwID.HeaderText = "SwID"
        Me.cSwID.Name = "cSwID"
        Me.cSwID.ReadOnly = True
        Me.cSwID.Visible = False
        '
        'data
        '
        Me.data.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.data.HeaderText = "Data"
        Me.data.Name = "data"
        Me.data.ReadOnly = True
        Me.data.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'bCancelRotation
        '
        Me.bCancelRotation.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bCancelRotation.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancelRotation.Location = New System.Drawing.Point(884, 479)
        Me.bCancelRotation.Name = "bCancelRotation"
        Me.bCancelRotation.Size = New System.Drawing.Size(100, 25)
        Me.bCancelRotation.TabIndex = 21
        Me.bCancelRotation.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.bCancelRotation, "Cancel")
        Me.bCancelRotation.UseVisualStyleBackColor = True
        '
        'bSaveRotation
        '
        Me.bSaveRotation.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bSaveRotation.Location = New System.Drawing.Point(781, 479)
        Me.bSaveRotation.Name = "bSaveRotation"
        Me.bSaveRotation.Size = New System.Drawing.Size(100, 25)
        Me.bSaveRotation.TabIndex = 20
        Me.bSaveRotation.Text = "Ok"
        Me.ToolTip1.SetToolTip(Me.bSaveRotation, "Close and save")
        Me.bSaveRotation.UseVisualStyleBackColor = True
        '
        'timer1
        '
        Me.timer1.Enabled = True
        Me.timer1.Interval = 200
        '
        'butRemove
        '
        Me.butRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butRemove.Image = Global.DorneLio.My.Resources.ImageResources._16x16Remove
        Me.butRemove.Location = New System.Drawing.Point(932, 331)
        Me.butRemove.Margin = New System.Windows.Forms.Padding(0)
        Me.butRemove.Name = "butRemove"
        Me.butRemove.Size = New System.Drawing.Size(34, 75)
        Me.butRemove.TabIndex = 69
        Me.ToolTip1.SetToolTip(Me.butRemove, "Remove entry")
        Me.butRemove.UseVisualStyleBackColor = True
        '
        'butAdd
        '
        Me.butAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butAdd.Image = Global.DorneLio.My.Resources.ImageResources._16x16Add
        Me.butAdd.Location = New System.Drawing.Point(932, 254)
        Me.butAdd.Margin = New System.Windows.Forms.Padding(0)
        Me.butAdd.Name = "butAdd"
        Me.butAdd.Size = New System.Drawing.Size(34, 75)
        Me.butAdd.TabIndex = 68
        Me.ToolTip1.SetToolTip(Me.butAdd, "Add new entry")
        Me.butAdd.UseVisualStyleBackColor = True
        '
        'cbCategory
        '
        Me.cbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCategory.Enabled = False
        Me.cbCategory.FormattingEnabled = True
        Me.cbCategory.Location = New System.Drawing.Point(6, 74)
        Me.cbCategory.Margin = New System.Windows.Forms.Padding(1)
        Me.cbCategory.Name = "cbCategory"
        Me.cbCategory.Size = New System.Drawing.Size(180, 21)
        Me.cbCategory.TabIndex = 70
        Me.ToolTip1.SetToolTip(Me.cbCategory, "Category")
        '
        'cbSubcategory
        '
        Me.cbSubcategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSubcategory.Enabled = False
        Me.cbSubcategory.FormattingEnabled = True
        Me.cbSubcategory.Location = New System.Drawing.Point(188, 74)
        Me.cbSubcategory.Margin = New System.Windows.Forms.Padding(1)
        Me.cbSubcategory.Name = "cbSubcategory"
        Me.cbSubcategory.Size = New System.Drawing.Size(180, 21)
        Me.cbSubcategory.TabIndex = 71
        Me.ToolTip1.SetToolTip(Me.cbSubcategory, "Subcategory")
        '
        'cbGenre
        '
        Me.cbGenre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGenre.Enabled = False
        Me.cbGenre.FormattingEnabled = True
        Me.cbGenre.Location = New System.Drawing.Point(370, 74)
        Me.cbGenre.Margin = New System.Windows.Forms.Padding(1)
        Me.cbGenre.Name = "cbGenre"
        Me.cbGenre.Size = New System.Drawing.Size(180, 21)
        Me.cbGenre.TabIndex = 72
        Me.ToolTip1.SetToolTip(Me.cbGenre, "Genre")
        '
        'cbSelType
        '
        Me.cbSelType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSelType.Enabled = False
        Me.cbSelType.FormattingEnabled = True
        Me.cbSelType.Location = New System.Drawing.Point(552, 74)
        Me.cbSelType.Margin = New System.Windows.Forms.Padding(1)
        Me.cbSelType.Name = "cbSelType"
        Me.cbSelType.Size = New System.Drawing.Size(180, 21)
        Me.cbSelType.TabIndex = 73
        Me.ToolTip1.SetToolTip(Me.cbSelType, "Selection type")
        '
        'cbSweeper
        '
        Me.cbSweeper.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSweeper.FormattingEnabled = True
        Me.cbSweeper.Location = New System.Drawing.Point(734, 74)
        Me.cbSweeper.Margin = New System.Windows.Forms.Padding(1)
        Me.cbSweeper.Name = "cbSweeper"
        Me.cbSweeper.Size = New System.Drawing.Size(195, 21)
        Me.cbSweeper.TabIndex = 74
        Me.ToolTip1.SetToolTip(Me.cbSweeper, "Sweeper position")
        '
        'butSave
        '
        Me.butSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butSave.Enabled = False
        Me.butSave.Image = Global.DorneLio.My.Resources.ImageResources._16x16save_alt
        Me.butSave.Location = New System.Drawing.Point(932, 101)
        Me.butSave.Margin = New System.Windows.Forms.Padding(0)
        Me.butSave.Name = "butSave"
        Me.butSave.Size = New System.Drawing.Size(34, 75)
        Me.butSave.TabIndex = 75
        Me.ToolTip1.SetToolTip(Me.butSave, "Save modifications to category/genre")
        Me.butSave.UseVisualStyleBackColor = True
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
        Me.topLabel.Size = New System.Drawing.Size(994, 40)
        Me.topLabel.TabIndex = 573
        Me.topLabel.Text = "Song Rotations"
        Me.topLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.topLabel.UseMnemonic = False
        '
        'butNew
        '
        Me.butNew.Image = Global.DorneLio.My.Resources.ImageResources._16x16Calendar
        Me.butNew.Location = New System.Drawing.Point(6, 19)
        Me.butNew.Margin = New System.Windows.Forms.Padding(0)
        Me.butNew.Name = "butNew"
        Me.butNew.Size = New System.Drawing.Size(50, 47)
        Me.butNew.TabIndex = 577
        Me.ToolTip1.SetToolTip(Me.butNew, "New Rotation")
        Me.butNew.UseVisualStyleBackColor = True
        '
        'grRotContent
        '
        Me.grRotContent.Controls.Add(Me.butDuplicate)
        Me.grRotContent.Controls.Add(Me.rdTrackFromQuery)
        Me.grRotContent.Controls.Add(Me.cbEvents)
        Me.grRotContent.Controls.Add(Me.rdEvent)
        Me.grRotContent.Controls.Add(Me.butSaveRotationName)
        Me.grRotContent.Controls.Add(Me.butNew)
        Me.grRotContent.Controls.Add(Me.rdRequest)
        Me.grRotContent.Controls.Add(Me.rdCategory)
        Me.grRotContent.Controls.Add(Me.cbCategory)
        Me.grRotContent.Controls.Add(Me.cbSubcategory)
        Me.grRotContent.Controls.Add(Me.cbSweeper)
        Me.grRotContent.Controls.Add(Me.cbGenre)
        Me.grRotContent.Controls.Add(Me.cbSelType)
        Me.grRotContent.Controls.Add(Me.dtClockWheel)
        Me.grRotContent.Controls.Add(Me.butSave)
        Me.grRotContent.Controls.Add(Me.butRemove)
        Me.grRotContent.Controls.Add(Me.butAdd)
        Me.grRotContent.Location = New System.Drawing.Point(9, 55)
        Me.grRotContent.Name = "grRotContent"
        Me.grRotContent.Size = New System.Drawing.Size(973, 416)
        Me.grRotContent.TabIndex = 578
        Me.grRotContent.TabStop = False
        Me.grRotContent.Text = "Rotation Content"
        '
        'butDuplicate
        '
        Me.butDuplicate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butDuplicate.Image = CType(resources.GetObject("butDuplicate.Image"), System.Drawing.Image)
        Me.butDuplicate.Location = New System.Drawing.Point(932, 178)
        Me.butDuplicate.Margin = New System.Windows.Forms.Padding(0)
        Me.butDuplicate.Name = "butDuplicate"
        Me.butDuplicate.Size = New System.Drawing.Size(34, 75)
        Me.butDuplicate.TabIndex = 586
        Me.ToolTip1.SetToolTip(Me.butDuplicate, "Duplicate entry")
        Me.butDuplicate.UseVisualStyleBackColor = True
        '
        'rdTrackFromQuery
        '
        Me.rdTrackFromQuery.Location = New System.Drawing.Point(285, 46)
        Me.rdTrackFromQuery.Name = "rdTrackFromQuery"
        Me.rdTrackFromQuery.Size = New System.Drawing.Size(170, 24)
        Me.rdTrackFromQuery.TabIndex = 585
        Me.rdTrackFromQuery.Text = "Track From SQL Query"
        Me.ToolTip1.SetToolTip(Me.rdTrackFromQuery, "Track from SQL query")
        Me.rdTrackFromQuery.UseVisualStyleBackColor = True
        '
        'cbEvents
        '
        Me.cbEvents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEvents.Location = New System.Drawing.Point(461, 19)
        Me.cbEvents.Name = "cbEvents"
        Me.cbEvents.Size = New System.Drawing.Size(265, 21)
        Me.cbEvents.TabIndex = 584
        Me.ToolTip1.SetToolTip(Me.cbEvents, "Manual events list")
        '
        'rdEvent
        '
        Me.rdEvent.Location = New System.Drawing.Point(285, 16)
        Me.rdEvent.Name = "rdEvent"
        Me.rdEvent.Size = New System.Drawing.Size(170, 24)
        Me.rdEvent.TabIndex = 578
        Me.rdEvent.Text = "Manual Event"
        Me.ToolTip1.SetToolTip(Me.rdEvent, "Manual event")
        Me.rdEvent.UseVisualStyleBackColor = True
        '
        'rdRequest
        '
        Me.rdRequest.Location = New System.Drawing.Point(109, 46)
        Me.rdRequest.Name = "rdRequest"
        Me.rdRequest.Size = New System.Drawing.Size(170, 24)
        Me.rdRequest.TabIndex = 77
        Me.rdRequest.Text = "Track from Requests"
        Me.ToolTip1.SetToolTip(Me.rdRequest, "Track from requests")
        Me.rdRequest.UseVisualStyleBackColor = True
        '
        'rdCategory
        '
        Me.rdCategory.Location = New System.Drawing.Point(109, 16)
        Me.rdCategory.Name = "rdCategory"
        Me.rdCategory.Size = New System.Drawing.Size(170, 24)
        Me.rdCategory.TabIndex = 76
        Me.rdCategory.Text = "Track From Category"
        Me.ToolTip1.SetToolTip(Me.rdCategory, "Track from category")
        Me.rdCategory.UseVisualStyleBackColor = True
        '
        'cbRotations
        '
        Me.cbRotations.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRotations.Location = New System.Drawing.Point(732, 10)
        Me.cbRotations.Name = "cbRotations"
        Me.cbRotations.Size = New System.Drawing.Size(250, 21)
        Me.cbRotations.TabIndex = 583
        Me.ToolTip1.SetToolTip(Me.cbRotations, "Rotations list")
        '
        'FormSongRotations
        '
        Me.AcceptButton = Me.bSaveRotation
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bCancelRotation
        Me.ClientSize = New System.Drawing.Size(994, 516)
        Me.Controls.Add(Me.cbRotations)
        Me.Controls.Add(Me.grRotContent)
        Me.Controls.Add(Me.topLabel)
        Me.Controls.Add(Me.bCancelRotation)
        Me.Controls.Add(Me.bSaveRotation)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FormSongRotations"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Song Rotations"
        Me.TopMost = True
        CType(Me.dtClockWheel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grRotContent.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents cbRotations As System.Windows.Forms.ComboBox
    Private WithEvents rdCategory As System.Windows.Forms.RadioButton
    Private WithEvents rdRequest As System.Windows.Forms.RadioButton
    Private grRotContent As System.Windows.Forms.GroupBox
    Private WithEvents butSaveRotationName As System.Windows.Forms.Button
    Private WithEvents butNew As System.Windows.Forms.Button
    Private topLabel As System.Windows.Forms.Label
    Private WithEvents butSave As System.Windows.Forms.Button
    Private cbSweeper As System.Windows.Forms.ComboBox
    Private cbSelType As System.Windows.Forms.ComboBox
    Private cbGenre As System.Windows.Forms.ComboBox
    Private WithEvents cbSubcategory As System.Windows.Forms.ComboBox
    Private WithEvents cbCategory As System.Windows.Forms.ComboBox
    Private WithEvents dtClockWheel As System.Windows.Forms.DataGridView
    Private WithEvents butAdd As System.Windows.Forms.Button
    Private WithEvents butRemove As System.Windows.Forms.Button
    Private WithEvents timer1 As System.Windows.Forms.Timer
    Private WithEvents bSaveRotation As System.Windows.Forms.Button
    Private WithEvents bCancelRotation As System.Windows.Forms.Button
    Private WithEvents rdEvent As System.Windows.Forms.RadioButton
    Private WithEvents cbEvents As System.Windows.Forms.ComboBox
    Private WithEvents rdTrackFromQuery As System.Windows.Forms.RadioButton
    Friend WithEvents cNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cCategory As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cGenreID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cSelType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cSweeper As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cSongRepeat As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents cCATID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cSbCatID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cGenID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cSelTypeID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cSwID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents data As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Private WithEvents butDuplicate As System.Windows.Forms.Button
End Class
