Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormTagger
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormTagger))
        Me.topLabel = New System.Windows.Forms.Label()
        Me.progressBar1 = New System.Windows.Forms.ProgressBar()
        Me.grFields = New System.Windows.Forms.GroupBox()
        Me.contextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.selectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.selectNoneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.inverseSelectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ckOriginalArtist = New System.Windows.Forms.CheckBox()
        Me.ckISRC = New System.Windows.Forms.CheckBox()
        Me.ckPublisher = New System.Windows.Forms.CheckBox()
        Me.ckBpm = New System.Windows.Forms.CheckBox()
        Me.ckTrack = New System.Windows.Forms.CheckBox()
        Me.ckCue = New System.Windows.Forms.CheckBox()
        Me.ckDisc = New System.Windows.Forms.CheckBox()
        Me.ckYear = New System.Windows.Forms.CheckBox()
        Me.ckComments = New System.Windows.Forms.CheckBox()
        Me.ckCopyright = New System.Windows.Forms.CheckBox()
        Me.ckComposer = New System.Windows.Forms.CheckBox()
        Me.ckAlbum = New System.Windows.Forms.CheckBox()
        Me.ckTitle = New System.Windows.Forms.CheckBox()
        Me.ckArtist = New System.Windows.Forms.CheckBox()
        Me.lbStatus = New System.Windows.Forms.Label()
        Me.butTag2DB = New System.Windows.Forms.Button()
        Me.butDB2Tag = New System.Windows.Forms.Button()
        Me.butClose = New System.Windows.Forms.Button()
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.CKTrackImage = New System.Windows.Forms.CheckBox()
        Me.grFields.SuspendLayout
        Me.contextMenuStrip1.SuspendLayout
        Me.SuspendLayout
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
        Me.topLabel.Size = New System.Drawing.Size(537, 40)
        Me.topLabel.TabIndex = 0
        Me.topLabel.Text = "Tags Syncronization"
        Me.topLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'progressBar1
        '
        Me.progressBar1.Location = New System.Drawing.Point(12, 52)
        Me.progressBar1.Name = "progressBar1"
        Me.progressBar1.Size = New System.Drawing.Size(389, 15)
        Me.progressBar1.TabIndex = 1
        '
        'grFields
        '
        Me.grFields.AccessibleName = "fields"
        Me.grFields.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.grFields.ContextMenuStrip = Me.contextMenuStrip1
        Me.grFields.Controls.Add(Me.CKTrackImage)
        Me.grFields.Controls.Add(Me.ckOriginalArtist)
        Me.grFields.Controls.Add(Me.ckISRC)
        Me.grFields.Controls.Add(Me.ckPublisher)
        Me.grFields.Controls.Add(Me.ckBpm)
        Me.grFields.Controls.Add(Me.ckTrack)
        Me.grFields.Controls.Add(Me.ckCue)
        Me.grFields.Controls.Add(Me.ckDisc)
        Me.grFields.Controls.Add(Me.ckYear)
        Me.grFields.Controls.Add(Me.ckComments)
        Me.grFields.Controls.Add(Me.ckCopyright)
        Me.grFields.Controls.Add(Me.ckComposer)
        Me.grFields.Controls.Add(Me.ckAlbum)
        Me.grFields.Controls.Add(Me.ckTitle)
        Me.grFields.Controls.Add(Me.ckArtist)
        Me.grFields.Location = New System.Drawing.Point(12, 73)
        Me.grFields.Name = "grFields"
        Me.grFields.Size = New System.Drawing.Size(513, 155)
        Me.grFields.TabIndex = 536
        Me.grFields.TabStop = false
        Me.grFields.Text = "Target Fields"
        '
        'contextMenuStrip1
        '
        Me.contextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.selectAllToolStripMenuItem, Me.selectNoneToolStripMenuItem, Me.inverseSelectionToolStripMenuItem})
        Me.contextMenuStrip1.Name = "contextMenuStrip1"
        Me.contextMenuStrip1.Size = New System.Drawing.Size(163, 70)
        '
        'selectAllToolStripMenuItem
        '
        Me.selectAllToolStripMenuItem.Name = "selectAllToolStripMenuItem"
        Me.selectAllToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.selectAllToolStripMenuItem.Text = "Select All"
        '
        'selectNoneToolStripMenuItem
        '
        Me.selectNoneToolStripMenuItem.Name = "selectNoneToolStripMenuItem"
        Me.selectNoneToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.selectNoneToolStripMenuItem.Text = "Select None"
        '
        'inverseSelectionToolStripMenuItem
        '
        Me.inverseSelectionToolStripMenuItem.Name = "inverseSelectionToolStripMenuItem"
        Me.inverseSelectionToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.inverseSelectionToolStripMenuItem.Text = "Inverse Selection"
        '
        'ckOriginalArtist
        '
        Me.ckOriginalArtist.AccessibleName = "original artist"
        Me.ckOriginalArtist.Checked = true
        Me.ckOriginalArtist.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckOriginalArtist.Location = New System.Drawing.Point(6, 115)
        Me.ckOriginalArtist.Margin = New System.Windows.Forms.Padding(0)
        Me.ckOriginalArtist.Name = "ckOriginalArtist"
        Me.ckOriginalArtist.Size = New System.Drawing.Size(156, 24)
        Me.ckOriginalArtist.TabIndex = 13
        Me.ckOriginalArtist.Text = "Original Artist"
        Me.ckOriginalArtist.UseVisualStyleBackColor = true
        '
        'ckISRC
        '
        Me.ckISRC.AccessibleName = "isrc"
        Me.ckISRC.Checked = true
        Me.ckISRC.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckISRC.Location = New System.Drawing.Point(317, 67)
        Me.ckISRC.Margin = New System.Windows.Forms.Padding(0)
        Me.ckISRC.Name = "ckISRC"
        Me.ckISRC.Size = New System.Drawing.Size(151, 24)
        Me.ckISRC.TabIndex = 12
        Me.ckISRC.Text = "ISRC"
        Me.ckISRC.UseVisualStyleBackColor = true
        '
        'ckPublisher
        '
        Me.ckPublisher.AccessibleName = "publisher"
        Me.ckPublisher.Checked = true
        Me.ckPublisher.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckPublisher.Location = New System.Drawing.Point(162, 19)
        Me.ckPublisher.Margin = New System.Windows.Forms.Padding(0)
        Me.ckPublisher.Name = "ckPublisher"
        Me.ckPublisher.Size = New System.Drawing.Size(144, 24)
        Me.ckPublisher.TabIndex = 11
        Me.ckPublisher.Text = "Publisher"
        Me.ckPublisher.UseVisualStyleBackColor = true
        '
        'ckBpm
        '
        Me.ckBpm.AccessibleName = "bpm"
        Me.ckBpm.Checked = true
        Me.ckBpm.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckBpm.Location = New System.Drawing.Point(317, 43)
        Me.ckBpm.Margin = New System.Windows.Forms.Padding(0)
        Me.ckBpm.Name = "ckBpm"
        Me.ckBpm.Size = New System.Drawing.Size(151, 24)
        Me.ckBpm.TabIndex = 10
        Me.ckBpm.Text = "BPM"
        Me.ckBpm.UseVisualStyleBackColor = true
        '
        'ckTrack
        '
        Me.ckTrack.AccessibleName = "track number"
        Me.ckTrack.Checked = true
        Me.ckTrack.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckTrack.Location = New System.Drawing.Point(162, 91)
        Me.ckTrack.Margin = New System.Windows.Forms.Padding(0)
        Me.ckTrack.Name = "ckTrack"
        Me.ckTrack.Size = New System.Drawing.Size(155, 24)
        Me.ckTrack.TabIndex = 8
        Me.ckTrack.Text = "Track #"
        Me.ckTrack.UseVisualStyleBackColor = true
        '
        'ckCue
        '
        Me.ckCue.AccessibleName = "cue data"
        Me.ckCue.Location = New System.Drawing.Point(317, 91)
        Me.ckCue.Margin = New System.Windows.Forms.Padding(0)
        Me.ckCue.Name = "ckCue"
        Me.ckCue.Size = New System.Drawing.Size(151, 24)
        Me.ckCue.TabIndex = 9
        Me.ckCue.Text = "CUE Data"
        Me.ckCue.UseVisualStyleBackColor = true
        '
        'ckDisc
        '
        Me.ckDisc.AccessibleName = "disc number"
        Me.ckDisc.Checked = true
        Me.ckDisc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckDisc.Location = New System.Drawing.Point(162, 115)
        Me.ckDisc.Margin = New System.Windows.Forms.Padding(0)
        Me.ckDisc.Name = "ckDisc"
        Me.ckDisc.Size = New System.Drawing.Size(155, 24)
        Me.ckDisc.TabIndex = 7
        Me.ckDisc.Text = "Disc #"
        Me.ckDisc.UseVisualStyleBackColor = true
        '
        'ckYear
        '
        Me.ckYear.AccessibleName = "year"
        Me.ckYear.Checked = true
        Me.ckYear.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckYear.Location = New System.Drawing.Point(317, 19)
        Me.ckYear.Margin = New System.Windows.Forms.Padding(0)
        Me.ckYear.Name = "ckYear"
        Me.ckYear.Size = New System.Drawing.Size(151, 24)
        Me.ckYear.TabIndex = 6
        Me.ckYear.Text = "Year"
        Me.ckYear.UseVisualStyleBackColor = true
        '
        'ckComments
        '
        Me.ckComments.AccessibleName = "comments"
        Me.ckComments.Checked = true
        Me.ckComments.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckComments.Location = New System.Drawing.Point(162, 67)
        Me.ckComments.Margin = New System.Windows.Forms.Padding(0)
        Me.ckComments.Name = "ckComments"
        Me.ckComments.Size = New System.Drawing.Size(155, 24)
        Me.ckComments.TabIndex = 5
        Me.ckComments.Text = "Comments"
        Me.ckComments.UseVisualStyleBackColor = true
        '
        'ckCopyright
        '
        Me.ckCopyright.AccessibleName = "copyright"
        Me.ckCopyright.Checked = true
        Me.ckCopyright.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckCopyright.Location = New System.Drawing.Point(162, 43)
        Me.ckCopyright.Margin = New System.Windows.Forms.Padding(0)
        Me.ckCopyright.Name = "ckCopyright"
        Me.ckCopyright.Size = New System.Drawing.Size(155, 24)
        Me.ckCopyright.TabIndex = 4
        Me.ckCopyright.Text = "Copyright"
        Me.ckCopyright.UseVisualStyleBackColor = true
        '
        'ckComposer
        '
        Me.ckComposer.AccessibleName = "composer"
        Me.ckComposer.Checked = true
        Me.ckComposer.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckComposer.Location = New System.Drawing.Point(6, 91)
        Me.ckComposer.Margin = New System.Windows.Forms.Padding(0)
        Me.ckComposer.Name = "ckComposer"
        Me.ckComposer.Size = New System.Drawing.Size(156, 24)
        Me.ckComposer.TabIndex = 3
        Me.ckComposer.Text = "Composer"
        Me.ckComposer.UseVisualStyleBackColor = true
        '
        'ckAlbum
        '
        Me.ckAlbum.AccessibleName = "album"
        Me.ckAlbum.Checked = true
        Me.ckAlbum.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckAlbum.Location = New System.Drawing.Point(6, 67)
        Me.ckAlbum.Margin = New System.Windows.Forms.Padding(0)
        Me.ckAlbum.Name = "ckAlbum"
        Me.ckAlbum.Size = New System.Drawing.Size(156, 24)
        Me.ckAlbum.TabIndex = 2
        Me.ckAlbum.Text = "Album"
        Me.ckAlbum.UseVisualStyleBackColor = true
        '
        'ckTitle
        '
        Me.ckTitle.AccessibleName = "title"
        Me.ckTitle.Checked = true
        Me.ckTitle.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckTitle.Location = New System.Drawing.Point(6, 43)
        Me.ckTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.ckTitle.Name = "ckTitle"
        Me.ckTitle.Size = New System.Drawing.Size(156, 24)
        Me.ckTitle.TabIndex = 1
        Me.ckTitle.Text = "Title"
        Me.ckTitle.UseVisualStyleBackColor = true
        '
        'ckArtist
        '
        Me.ckArtist.AccessibleName = "artist"
        Me.ckArtist.Checked = true
        Me.ckArtist.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckArtist.Location = New System.Drawing.Point(6, 19)
        Me.ckArtist.Margin = New System.Windows.Forms.Padding(0)
        Me.ckArtist.Name = "ckArtist"
        Me.ckArtist.Size = New System.Drawing.Size(156, 24)
        Me.ckArtist.TabIndex = 0
        Me.ckArtist.Text = "Artist"
        Me.ckArtist.UseVisualStyleBackColor = true
        '
        'lbStatus
        '
        Me.lbStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lbStatus.AutoEllipsis = true
        Me.lbStatus.Location = New System.Drawing.Point(407, 52)
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.Size = New System.Drawing.Size(118, 15)
        Me.lbStatus.TabIndex = 537
        Me.lbStatus.Text = "0/0"
        Me.lbStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbStatus.UseMnemonic = false
        '
        'butTag2DB
        '
        Me.butTag2DB.AccessibleName = "id3 tags to database"
        Me.butTag2DB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.butTag2DB.Location = New System.Drawing.Point(168, 234)
        Me.butTag2DB.Name = "butTag2DB"
        Me.butTag2DB.Size = New System.Drawing.Size(150, 25)
        Me.butTag2DB.TabIndex = 539
        Me.butTag2DB.Text = "ID3Tag TO DB"
        Me.butTag2DB.UseVisualStyleBackColor = true
        '
        'butDB2Tag
        '
        Me.butDB2Tag.AccessibleName = "database to id3 tags"
        Me.butDB2Tag.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.butDB2Tag.Location = New System.Drawing.Point(12, 234)
        Me.butDB2Tag.Name = "butDB2Tag"
        Me.butDB2Tag.Size = New System.Drawing.Size(150, 25)
        Me.butDB2Tag.TabIndex = 538
        Me.butDB2Tag.Text = "DB TO ID3Tag"
        Me.butDB2Tag.UseVisualStyleBackColor = true
        '
        'butClose
        '
        Me.butClose.AccessibleName = "close"
        Me.butClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.butClose.Location = New System.Drawing.Point(425, 234)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(100, 25)
        Me.butClose.TabIndex = 540
        Me.butClose.Text = "Close"
        Me.butClose.UseVisualStyleBackColor = true
        '
        'timer1
        '
        Me.timer1.Interval = 500
        '
        'CKTrackImage
        '
        Me.CKTrackImage.AccessibleName = "cue data"
        Me.CKTrackImage.Location = New System.Drawing.Point(317, 115)
        Me.CKTrackImage.Margin = New System.Windows.Forms.Padding(0)
        Me.CKTrackImage.Name = "CKTrackImage"
        Me.CKTrackImage.Size = New System.Drawing.Size(151, 24)
        Me.CKTrackImage.TabIndex = 14
        Me.CKTrackImage.Text = "Track Image"
        Me.CKTrackImage.UseVisualStyleBackColor = true
        '
        'FormTagger
        '
        Me.AccessibleName = "tag sync options"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(537, 272)
        Me.Controls.Add(Me.butClose)
        Me.Controls.Add(Me.butTag2DB)
        Me.Controls.Add(Me.butDB2Tag)
        Me.Controls.Add(Me.lbStatus)
        Me.Controls.Add(Me.grFields)
        Me.Controls.Add(Me.progressBar1)
        Me.Controls.Add(Me.topLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "FormTagger"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tag Sync"
        Me.TopMost = true
        Me.grFields.ResumeLayout(false)
        Me.contextMenuStrip1.ResumeLayout(false)
        Me.ResumeLayout(false)
    End Sub
    Private topLabel As System.Windows.Forms.Label
    Private grFields As System.Windows.Forms.GroupBox
    Private WithEvents inverseSelectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents selectNoneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents selectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private contextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Private WithEvents timer1 As System.Windows.Forms.Timer
    Private WithEvents butClose As System.Windows.Forms.Button
    Private WithEvents butDB2Tag As System.Windows.Forms.Button
    Private WithEvents butTag2DB As System.Windows.Forms.Button
    Private lbStatus As System.Windows.Forms.Label
    Private ckArtist As System.Windows.Forms.CheckBox
    Private ckTitle As System.Windows.Forms.CheckBox
    Private ckAlbum As System.Windows.Forms.CheckBox
    Private ckComposer As System.Windows.Forms.CheckBox
    Private ckCopyright As System.Windows.Forms.CheckBox
    Private ckComments As System.Windows.Forms.CheckBox
    Private ckYear As System.Windows.Forms.CheckBox
    Private ckDisc As System.Windows.Forms.CheckBox
    Private ckTrack As System.Windows.Forms.CheckBox
    Private ckCue As System.Windows.Forms.CheckBox
    Private ckBpm As System.Windows.Forms.CheckBox
    Private progressBar1 As System.Windows.Forms.ProgressBar
    Private WithEvents ckPublisher As System.Windows.Forms.CheckBox
    Private WithEvents ckISRC As System.Windows.Forms.CheckBox
    Private WithEvents ckOriginalArtist As System.Windows.Forms.CheckBox
    Private WithEvents CKTrackImage As System.Windows.Forms.CheckBox
End Class
