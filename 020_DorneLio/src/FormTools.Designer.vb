Partial Class FormTools
	Inherits System.Windows.Forms.Form
	
	'Form overrides dispose to clean up the component list.
	Protected Overrides Sub Dispose(disposing As Boolean)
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
	Private Sub InitializeComponent()
        Me.topLabel = New grpfrmRDJ.GradientLabel
        Me.butOptimizeDb = New Lybra.Forms.Controls.HoverGradientButton
        Me.butClearReports = New Lybra.Forms.Controls.HoverGradientButton
        Me.butResetPlayCounts = New Lybra.Forms.Controls.HoverGradientButton
        Me.butRelocateTracks = New Lybra.Forms.Controls.HoverGradientButton
        Me.butResetPriority = New Lybra.Forms.Controls.HoverGradientButton
        Me.butVerifyTracks = New Lybra.Forms.Controls.HoverGradientButton
        Me.grTools = New System.Windows.Forms.GroupBox
        Me.butReports = New Lybra.Forms.Controls.HoverGradientButton
        Me.bImportTrack = New Lybra.Forms.Controls.HoverGradientButton
        Me.bImportFolder = New Lybra.Forms.Controls.HoverGradientButton
        Me.butClose = New System.Windows.Forms.Button
        Me.grTracks = New System.Windows.Forms.GroupBox
        Me.grTools.SuspendLayout()
        Me.grTracks.SuspendLayout()
        Me.SuspendLayout()
        '
        'topLabel
        '
        Me.topLabel.BackColor = System.Drawing.SystemColors.Window
        Me.topLabel.BackColour1 = System.Drawing.Color.DimGray
        Me.topLabel.BackColour2 = System.Drawing.Color.Black
        Me.topLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.topLabel.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.topLabel.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.topLabel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.topLabel.Image = Global.DorneLio.DorneLio.ImageResources._32x32_tools
        Me.topLabel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.topLabel.Location = New System.Drawing.Point(0, 0)
        Me.topLabel.Name = "topLabel"
        Me.topLabel.Padding = New System.Windows.Forms.Padding(3, 0, 10, 0)
        Me.topLabel.Size = New System.Drawing.Size(528, 40)
        Me.topLabel.TabIndex = 66
        Me.topLabel.Text = "Tools"
        Me.topLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'butOptimizeDb
        '
        Me.butOptimizeDb.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.butOptimizeDb.BorderHover = True
        Me.butOptimizeDb.BorderHoverColor = System.Drawing.Color.Black
        Me.butOptimizeDb.BorderNormal = True
        Me.butOptimizeDb.BorderNormalColor = System.Drawing.Color.Black
        Me.butOptimizeDb.BorderSelectedColor = System.Drawing.Color.Black
        Me.butOptimizeDb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butOptimizeDb.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butOptimizeDb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.butOptimizeDb.ForeColor = System.Drawing.Color.Black
        Me.butOptimizeDb.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.butOptimizeDb.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.butOptimizeDb.Location = New System.Drawing.Point(7, 14)
        Me.butOptimizeDb.Margin = New System.Windows.Forms.Padding(1)
        Me.butOptimizeDb.Name = "butOptimizeDb"
        Me.butOptimizeDb.Size = New System.Drawing.Size(250, 35)
        Me.butOptimizeDb.TabIndex = 526
        Me.butOptimizeDb.Text = "OPTIMIZE DATABASE"
        AddHandler Me.butOptimizeDb.Click, AddressOf Me.ButOptimizeDBClick
        '
        'butClearReports
        '
        Me.butClearReports.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.butClearReports.BorderHover = True
        Me.butClearReports.BorderHoverColor = System.Drawing.Color.Black
        Me.butClearReports.BorderNormal = True
        Me.butClearReports.BorderNormalColor = System.Drawing.Color.Black
        Me.butClearReports.BorderSelectedColor = System.Drawing.Color.Black
        Me.butClearReports.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butClearReports.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butClearReports.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.butClearReports.ForeColor = System.Drawing.Color.Black
        Me.butClearReports.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.butClearReports.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.butClearReports.Location = New System.Drawing.Point(259, 51)
        Me.butClearReports.Margin = New System.Windows.Forms.Padding(1)
        Me.butClearReports.Name = "butClearReports"
        Me.butClearReports.Size = New System.Drawing.Size(250, 35)
        Me.butClearReports.TabIndex = 525
        Me.butClearReports.Text = "CLEAR REPORTS DATA"
        AddHandler Me.butClearReports.Click, AddressOf Me.ButClearReportsClick
        '
        'butResetPlayCounts
        '
        Me.butResetPlayCounts.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.butResetPlayCounts.BorderHover = True
        Me.butResetPlayCounts.BorderHoverColor = System.Drawing.Color.Black
        Me.butResetPlayCounts.BorderNormal = True
        Me.butResetPlayCounts.BorderNormalColor = System.Drawing.Color.Black
        Me.butResetPlayCounts.BorderSelectedColor = System.Drawing.Color.Black
        Me.butResetPlayCounts.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butResetPlayCounts.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butResetPlayCounts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.butResetPlayCounts.ForeColor = System.Drawing.Color.Black
        Me.butResetPlayCounts.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.butResetPlayCounts.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.butResetPlayCounts.Location = New System.Drawing.Point(7, 51)
        Me.butResetPlayCounts.Margin = New System.Windows.Forms.Padding(1)
        Me.butResetPlayCounts.Name = "butResetPlayCounts"
        Me.butResetPlayCounts.Size = New System.Drawing.Size(250, 35)
        Me.butResetPlayCounts.TabIndex = 523
        Me.butResetPlayCounts.Text = "RESET PLAY COUNTS"
        AddHandler Me.butResetPlayCounts.Click, AddressOf Me.ButResetPlayCountsClick
        '
        'butRelocateTracks
        '
        Me.butRelocateTracks.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.butRelocateTracks.BorderHover = True
        Me.butRelocateTracks.BorderHoverColor = System.Drawing.Color.Black
        Me.butRelocateTracks.BorderNormal = True
        Me.butRelocateTracks.BorderNormalColor = System.Drawing.Color.Black
        Me.butRelocateTracks.BorderSelectedColor = System.Drawing.Color.Black
        Me.butRelocateTracks.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butRelocateTracks.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butRelocateTracks.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.butRelocateTracks.ForeColor = System.Drawing.Color.Black
        Me.butRelocateTracks.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.butRelocateTracks.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.butRelocateTracks.Location = New System.Drawing.Point(259, 54)
        Me.butRelocateTracks.Margin = New System.Windows.Forms.Padding(1)
        Me.butRelocateTracks.Name = "butRelocateTracks"
        Me.butRelocateTracks.Size = New System.Drawing.Size(250, 35)
        Me.butRelocateTracks.TabIndex = 522
        Me.butRelocateTracks.Text = "RELOCATE TRACKS"
        AddHandler Me.butRelocateTracks.Click, AddressOf Me.ButRelocateTracksClick
        '
        'butResetPriority
        '
        Me.butResetPriority.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.butResetPriority.BorderHover = True
        Me.butResetPriority.BorderHoverColor = System.Drawing.Color.Black
        Me.butResetPriority.BorderNormal = True
        Me.butResetPriority.BorderNormalColor = System.Drawing.Color.Black
        Me.butResetPriority.BorderSelectedColor = System.Drawing.Color.Black
        Me.butResetPriority.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butResetPriority.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butResetPriority.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.butResetPriority.ForeColor = System.Drawing.Color.Black
        Me.butResetPriority.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.butResetPriority.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.butResetPriority.Location = New System.Drawing.Point(259, 14)
        Me.butResetPriority.Margin = New System.Windows.Forms.Padding(1)
        Me.butResetPriority.Name = "butResetPriority"
        Me.butResetPriority.Size = New System.Drawing.Size(250, 35)
        Me.butResetPriority.TabIndex = 521
        Me.butResetPriority.Text = "RESET PRIORITY"
        AddHandler Me.butResetPriority.Click, AddressOf Me.ButResetPriorityClick
        '
        'butVerifyTracks
        '
        Me.butVerifyTracks.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.butVerifyTracks.BorderHover = True
        Me.butVerifyTracks.BorderHoverColor = System.Drawing.Color.Black
        Me.butVerifyTracks.BorderNormal = True
        Me.butVerifyTracks.BorderNormalColor = System.Drawing.Color.Black
        Me.butVerifyTracks.BorderSelectedColor = System.Drawing.Color.Black
        Me.butVerifyTracks.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butVerifyTracks.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butVerifyTracks.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.butVerifyTracks.ForeColor = System.Drawing.Color.Black
        Me.butVerifyTracks.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.butVerifyTracks.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.butVerifyTracks.Location = New System.Drawing.Point(7, 54)
        Me.butVerifyTracks.Margin = New System.Windows.Forms.Padding(1)
        Me.butVerifyTracks.Name = "butVerifyTracks"
        Me.butVerifyTracks.Size = New System.Drawing.Size(250, 35)
        Me.butVerifyTracks.TabIndex = 520
        Me.butVerifyTracks.Text = "VERIFY TRACKS"
        AddHandler Me.butVerifyTracks.Click, AddressOf Me.ButVerifyTracksClick
        '
        'grTools
        '
        Me.grTools.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grTools.Controls.Add(Me.butClearReports)
        Me.grTools.Controls.Add(Me.butReports)
        Me.grTools.Controls.Add(Me.butOptimizeDb)
        Me.grTools.Controls.Add(Me.butResetPriority)
        Me.grTools.Controls.Add(Me.butResetPlayCounts)
        Me.grTools.Location = New System.Drawing.Point(6, 150)
        Me.grTools.Name = "grTools"
        Me.grTools.Padding = New System.Windows.Forms.Padding(0)
        Me.grTools.Size = New System.Drawing.Size(515, 129)
        Me.grTools.TabIndex = 528
        Me.grTools.TabStop = False
        Me.grTools.Text = "Operations"
        '
        'butReports
        '
        Me.butReports.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.butReports.BorderHover = True
        Me.butReports.BorderHoverColor = System.Drawing.Color.Black
        Me.butReports.BorderNormal = True
        Me.butReports.BorderNormalColor = System.Drawing.Color.Black
        Me.butReports.BorderSelectedColor = System.Drawing.Color.Black
        Me.butReports.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butReports.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butReports.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.butReports.ForeColor = System.Drawing.Color.Black
        Me.butReports.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.butReports.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.butReports.Location = New System.Drawing.Point(7, 88)
        Me.butReports.Margin = New System.Windows.Forms.Padding(1)
        Me.butReports.Name = "butReports"
        Me.butReports.Size = New System.Drawing.Size(250, 35)
        Me.butReports.TabIndex = 527
        Me.butReports.Text = "REPORTS"
        AddHandler Me.butReports.Click, AddressOf Me.ButReportsClick
        '
        'bImportTrack
        '
        Me.bImportTrack.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.bImportTrack.BorderHover = True
        Me.bImportTrack.BorderHoverColor = System.Drawing.Color.Black
        Me.bImportTrack.BorderNormal = True
        Me.bImportTrack.BorderNormalColor = System.Drawing.Color.Black
        Me.bImportTrack.BorderSelectedColor = System.Drawing.Color.Black
        Me.bImportTrack.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bImportTrack.DialogResult = System.Windows.Forms.DialogResult.None
        Me.bImportTrack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.bImportTrack.ForeColor = System.Drawing.Color.Black
        Me.bImportTrack.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.bImportTrack.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.bImportTrack.Location = New System.Drawing.Point(7, 17)
        Me.bImportTrack.Margin = New System.Windows.Forms.Padding(1)
        Me.bImportTrack.Name = "bImportTrack"
        Me.bImportTrack.Size = New System.Drawing.Size(250, 35)
        Me.bImportTrack.TabIndex = 529
        Me.bImportTrack.Text = "IMPORT TRACK"
        AddHandler Me.bImportTrack.Click, AddressOf Me.BImportTrackClick
        '
        'bImportFolder
        '
        Me.bImportFolder.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.bImportFolder.BorderHover = True
        Me.bImportFolder.BorderHoverColor = System.Drawing.Color.Black
        Me.bImportFolder.BorderNormal = True
        Me.bImportFolder.BorderNormalColor = System.Drawing.Color.Black
        Me.bImportFolder.BorderSelectedColor = System.Drawing.Color.Black
        Me.bImportFolder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bImportFolder.DialogResult = System.Windows.Forms.DialogResult.None
        Me.bImportFolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.bImportFolder.ForeColor = System.Drawing.Color.Black
        Me.bImportFolder.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.bImportFolder.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.bImportFolder.Location = New System.Drawing.Point(259, 17)
        Me.bImportFolder.Margin = New System.Windows.Forms.Padding(1)
        Me.bImportFolder.Name = "bImportFolder"
        Me.bImportFolder.Size = New System.Drawing.Size(250, 35)
        Me.bImportFolder.TabIndex = 528
        Me.bImportFolder.Text = "IMPORT FOLDER"
        AddHandler Me.bImportFolder.Click, AddressOf Me.BImportFolderClick
        '
        'butClose
        '
        Me.butClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butClose.Location = New System.Drawing.Point(422, 289)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(100, 25)
        Me.butClose.TabIndex = 529
        Me.butClose.Text = "Close"
        Me.butClose.UseVisualStyleBackColor = True
        AddHandler Me.butClose.Click, AddressOf Me.ButCloseClick
        '
        'grTracks
        '
        Me.grTracks.Controls.Add(Me.butRelocateTracks)
        Me.grTracks.Controls.Add(Me.bImportFolder)
        Me.grTracks.Controls.Add(Me.bImportTrack)
        Me.grTracks.Controls.Add(Me.butVerifyTracks)
        Me.grTracks.Location = New System.Drawing.Point(6, 47)
        Me.grTracks.Name = "grTracks"
        Me.grTracks.Size = New System.Drawing.Size(515, 97)
        Me.grTracks.TabIndex = 531
        Me.grTracks.TabStop = False
        Me.grTracks.Text = "Tracks"
        '
        'FormTools
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(528, 320)
        Me.Controls.Add(Me.grTracks)
        Me.Controls.Add(Me.butClose)
        Me.Controls.Add(Me.grTools)
        Me.Controls.Add(Me.topLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = Global.DorneLio.DorneLio.ImageResources.MainIcon
        Me.MaximizeBox = False
        Me.Name = "FormTools"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tools"
        AddHandler Load, AddressOf Me.FormToolsLoad
        Me.grTools.ResumeLayout(False)
        Me.grTracks.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private topLabel As grpfrmRDJ.GradientLabel
    Private butOptimizeDb As Lybra.Forms.Controls.HoverGradientButton
    Private butClearReports As Lybra.Forms.Controls.HoverGradientButton
    Private butResetPlayCounts As Lybra.Forms.Controls.HoverGradientButton
    Private butRelocateTracks As Lybra.Forms.Controls.HoverGradientButton
    Private butVerifyTracks As Lybra.Forms.Controls.HoverGradientButton
    Private butResetPriority As Lybra.Forms.Controls.HoverGradientButton
    Private grTools As System.Windows.Forms.GroupBox
    Private butClose As System.Windows.Forms.Button
    Private butReports As Lybra.Forms.Controls.HoverGradientButton
    Private bImportTrack As Lybra.Forms.Controls.HoverGradientButton
    Private bImportFolder As Lybra.Forms.Controls.HoverGradientButton
    Private grTracks As System.Windows.Forms.GroupBox
End Class
