<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SongEditorForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If components IsNot Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SongEditorForm))
        Me.panelWaveform = New System.Windows.Forms.Panel()
        Me.waveFormBox = New System.Windows.Forms.PictureBox()
        Me.trackBar1 = New System.Windows.Forms.TrackBar()
        Me.panelControls = New System.Windows.Forms.Panel()
        Me.panelBottom = New System.Windows.Forms.Panel()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.dtSongs = New System.Windows.Forms.DataGridView()
        Me.TimeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ArtistColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TitleColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AlbumColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.YearColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImageColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BrowseColumn = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DeleteColumn = New System.Windows.Forms.DataGridViewImageColumn()
        Me.MainToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ImportButton = New System.Windows.Forms.ToolStripButton()
        Me.SeparatorAfterImport = New System.Windows.Forms.ToolStripSeparator()
        Me.AddTitleButton = New System.Windows.Forms.ToolStripButton()
        Me.DeleteTitleButton = New System.Windows.Forms.ToolStripButton()
        Me.SeparatorAfterDelete = New System.Windows.Forms.ToolStripSeparator()
        Me.StopPreviewButton = New System.Windows.Forms.ToolStripButton()
        Me.PlayPreviewButton = New System.Windows.Forms.ToolStripButton()
        Me.ImportDialog = New System.Windows.Forms.OpenFileDialog()
        Me.panelWaveform.SuspendLayout()
        CType(Me.waveFormBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelControls.SuspendLayout()
        Me.panelBottom.SuspendLayout()
        CType(Me.dtSongs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelWaveform
        '
        Me.panelWaveform.AutoScroll = True
        Me.panelWaveform.Controls.Add(Me.waveFormBox)
        Me.panelWaveform.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelWaveform.Location = New System.Drawing.Point(0, 0)
        Me.panelWaveform.Name = "panelWaveform"
        Me.panelWaveform.Size = New System.Drawing.Size(1008, 118)
        Me.panelWaveform.TabIndex = 229
        '
        'waveFormBox
        '
        Me.waveFormBox.BackColor = System.Drawing.Color.White
        Me.waveFormBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.waveFormBox.Location = New System.Drawing.Point(0, 0)
        Me.waveFormBox.Name = "waveFormBox"
        Me.waveFormBox.Size = New System.Drawing.Size(1010, 100)
        Me.waveFormBox.TabIndex = 224
        Me.waveFormBox.TabStop = False
        '
        'trackBar1
        '
        Me.trackBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.trackBar1.Location = New System.Drawing.Point(0, 0)
        Me.trackBar1.Maximum = 5000
        Me.trackBar1.Minimum = 1010
        Me.trackBar1.Name = "trackBar1"
        Me.trackBar1.Size = New System.Drawing.Size(1008, 45)
        Me.trackBar1.TabIndex = 230
        Me.trackBar1.TickFrequency = 100
        Me.trackBar1.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.trackBar1.Value = 1010
        '
        'panelControls
        '
        Me.panelControls.Controls.Add(Me.trackBar1)
        Me.panelControls.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelControls.Location = New System.Drawing.Point(0, 118)
        Me.panelControls.Name = "panelControls"
        Me.panelControls.Size = New System.Drawing.Size(1008, 48)
        Me.panelControls.TabIndex = 231
        '
        'panelBottom
        '
        Me.panelBottom.Controls.Add(Me.SaveButton)
        Me.panelBottom.Controls.Add(Me.CloseButton)
        Me.panelBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelBottom.Location = New System.Drawing.Point(0, 679)
        Me.panelBottom.Name = "panelBottom"
        Me.panelBottom.Size = New System.Drawing.Size(1008, 50)
        Me.panelBottom.TabIndex = 232
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(840, 15)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(75, 23)
        Me.SaveButton.TabIndex = 1
        Me.SaveButton.Text = "SAVE"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'CloseButton
        '
        Me.CloseButton.Location = New System.Drawing.Point(921, 15)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(75, 23)
        Me.CloseButton.TabIndex = 0
        Me.CloseButton.Text = "CLOSE"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'dtSongs
        '
        Me.dtSongs.AllowDrop = True
        Me.dtSongs.AllowUserToAddRows = False
        Me.dtSongs.AllowUserToResizeColumns = False
        Me.dtSongs.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(223, 230, 232)
        Me.dtSongs.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dtSongs.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dtSongs.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.dtSongs.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.SlateGray
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(3)
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtSongs.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dtSongs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtSongs.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TimeColumn, Me.ArtistColumn, Me.TitleColumn, Me.AlbumColumn, Me.YearColumn, Me.ImageColumn, Me.BrowseColumn, Me.DeleteColumn})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.Padding = New System.Windows.Forms.Padding(3)
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtSongs.DefaultCellStyle = DataGridViewCellStyle3
        Me.dtSongs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtSongs.EnableHeadersVisualStyles = False
        Me.dtSongs.Location = New System.Drawing.Point(0, 191)
        Me.dtSongs.Margin = New System.Windows.Forms.Padding(2)
        Me.dtSongs.MultiSelect = False
        Me.dtSongs.Name = "dtSongs"
        Me.dtSongs.RowHeadersVisible = False
        Me.dtSongs.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dtSongs.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dtSongs.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtSongs.ShowEditingIcon = False
        Me.dtSongs.Size = New System.Drawing.Size(1008, 488)
        Me.dtSongs.TabIndex = 233
        '
        'TimeColumn
        '
        Me.TimeColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.TimeColumn.FillWeight = 10.0!
        Me.TimeColumn.HeaderText = "Time"
        Me.TimeColumn.Name = "TimeColumn"
        Me.TimeColumn.ReadOnly = True
        Me.TimeColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TimeColumn.Width = 43
        '
        'ArtistColumn
        '
        Me.ArtistColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ArtistColumn.HeaderText = "Artist"
        Me.ArtistColumn.Name = "ArtistColumn"
        Me.ArtistColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TitleColumn
        '
        Me.TitleColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.TitleColumn.HeaderText = "Title"
        Me.TitleColumn.Name = "TitleColumn"
        Me.TitleColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'AlbumColumn
        '
        Me.AlbumColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.AlbumColumn.HeaderText = "Album"
        Me.AlbumColumn.Name = "AlbumColumn"
        Me.AlbumColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'YearColumn
        '
        Me.YearColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.YearColumn.HeaderText = "Year"
        Me.YearColumn.Name = "YearColumn"
        Me.YearColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.YearColumn.Width = 46
        '
        'ImageColumn
        '
        Me.ImageColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ImageColumn.HeaderText = "Image"
        Me.ImageColumn.Name = "ImageColumn"
        Me.ImageColumn.ReadOnly = True
        Me.ImageColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'BrowseColumn
        '
        Me.BrowseColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.BrowseColumn.HeaderText = ""
        Me.BrowseColumn.Image = CType(ImageResources.Bitmap18, System.Drawing.Image)
        Me.BrowseColumn.Name = "BrowseColumn"
        Me.BrowseColumn.Width = 65
        '
        'DeleteColumn
        '
        Me.DeleteColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DeleteColumn.HeaderText = ""
        Me.DeleteColumn.Image = CType(ImageResources.Bitmap16, System.Drawing.Image)
        Me.DeleteColumn.Name = "DeleteColumn"
        Me.DeleteColumn.Width = 59
        '
        'MainToolStrip
        '
        Me.MainToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportButton, Me.SeparatorAfterImport, Me.AddTitleButton, Me.DeleteTitleButton, Me.SeparatorAfterDelete, Me.StopPreviewButton, Me.PlayPreviewButton})
        Me.MainToolStrip.Location = New System.Drawing.Point(0, 166)
        Me.MainToolStrip.Name = "MainToolStrip"
        Me.MainToolStrip.Size = New System.Drawing.Size(1008, 25)
        Me.MainToolStrip.TabIndex = 234
        Me.MainToolStrip.Text = "ToolStrip1"
        '
        'ImportButton
        '
        Me.ImportButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ImportButton.Image = CType(resources.GetObject("ImportButton.Image"), System.Drawing.Image)
        Me.ImportButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ImportButton.Name = "ImportButton"
        Me.ImportButton.Size = New System.Drawing.Size(23, 22)
        Me.ImportButton.Text = "ToolStripButton4"
        '
        'SeparatorAfterImport
        '
        Me.SeparatorAfterImport.Name = "SeparatorAfterImport"
        Me.SeparatorAfterImport.Size = New System.Drawing.Size(6, 25)
        '
        'AddTitleButton
        '
        Me.AddTitleButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AddTitleButton.Image = CType(ImageResources.Bitmap01, System.Drawing.Image)
        Me.AddTitleButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AddTitleButton.Name = "AddTitleButton"
        Me.AddTitleButton.Size = New System.Drawing.Size(23, 22)
        Me.AddTitleButton.Text = "ToolStripButton3"
        '
        'DeleteTitleButton
        '
        Me.DeleteTitleButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DeleteTitleButton.Image = CType(ImageResources.Bitmap11, System.Drawing.Image)
        Me.DeleteTitleButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DeleteTitleButton.Name = "DeleteTitleButton"
        Me.DeleteTitleButton.Size = New System.Drawing.Size(23, 22)
        Me.DeleteTitleButton.Text = "ToolStripButton1"
        '
        'SeparatorAfterDelete
        '
        Me.SeparatorAfterDelete.Name = "SeparatorAfterDelete"
        Me.SeparatorAfterDelete.Size = New System.Drawing.Size(6, 25)
        '
        'StopPreviewButton
        '
        Me.StopPreviewButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.StopPreviewButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.StopPreviewButton.Image = CType(ImageResources.Bitmap08, System.Drawing.Image)
        Me.StopPreviewButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.StopPreviewButton.Name = "StopPreviewButton"
        Me.StopPreviewButton.Size = New System.Drawing.Size(23, 22)
        Me.StopPreviewButton.Text = "ButStopPreview"
        '
        'PlayPreviewButton
        '
        Me.PlayPreviewButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.PlayPreviewButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PlayPreviewButton.Image = CType(ImageResources.Bitmap28, System.Drawing.Image)
        Me.PlayPreviewButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PlayPreviewButton.Name = "PlayPreviewButton"
        Me.PlayPreviewButton.Size = New System.Drawing.Size(23, 22)
        Me.PlayPreviewButton.Text = "ToolStripButton1"
        '
        'SongEditorForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.dtSongs)
        Me.Controls.Add(Me.MainToolStrip)
        Me.Controls.Add(Me.panelBottom)
        Me.Controls.Add(Me.panelControls)
        Me.Controls.Add(Me.panelWaveform)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "SongEditorForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import Marker"
        Me.panelWaveform.ResumeLayout(False)
        CType(Me.waveFormBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelControls.ResumeLayout(False)
        Me.panelControls.PerformLayout()
        Me.panelBottom.ResumeLayout(False)
        CType(Me.dtSongs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainToolStrip.ResumeLayout(False)
        Me.MainToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents panelWaveform As System.Windows.Forms.Panel
    Private WithEvents waveFormBox As System.Windows.Forms.PictureBox
    Private WithEvents trackBar1 As System.Windows.Forms.TrackBar
    Private WithEvents panelControls As System.Windows.Forms.Panel
    Private WithEvents panelBottom As System.Windows.Forms.Panel
    Private WithEvents dtSongs As System.Windows.Forms.DataGridView
    Friend WithEvents MainToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ImportButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SeparatorAfterImport As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AddTitleButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents DeleteTitleButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SeparatorAfterDelete As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PlayPreviewButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents StopPreviewButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents ImportDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TimeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ArtistColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TitleColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AlbumColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YearColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImageColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BrowseColumn As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents DeleteColumn As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents SaveButton As System.Windows.Forms.Button
End Class
