<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sPlayer2
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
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
        Me.components = New System.ComponentModel.Container
        Me.tblMain = New System.Windows.Forms.TableLayoutPanel
        Me.grPanel = New garraVan.Evritec.Forms.Controls.GradientPanel
        Me.butPlay = New garraVan.Evritec.Forms.Controls.HoverGradientButton
        Me.lbETA = New System.Windows.Forms.Label
        Me.lbArtist = New System.Windows.Forms.Label
        Me.lbTitle = New System.Windows.Forms.Label
        Me.lbSweeper = New System.Windows.Forms.Label
        Me.lbVoiceTrack = New System.Windows.Forms.Label
        Me.lbAlbum = New System.Windows.Forms.Label
        Me.lbYear = New System.Windows.Forms.Label
        Me.lbSubcategory = New System.Windows.Forms.Label
        Me.lbIntro = New System.Windows.Forms.Label
        Me.lbDuration = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tblMain.SuspendLayout()
        Me.grPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'tblMain
        '
        Me.tblMain.BackColor = System.Drawing.Color.Transparent
        Me.tblMain.ColumnCount = 5
        Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.tblMain.Controls.Add(Me.lbDuration, 4, 3)
        Me.tblMain.Controls.Add(Me.lbIntro, 3, 3)
        Me.tblMain.Controls.Add(Me.lbSubcategory, 3, 2)
        Me.tblMain.Controls.Add(Me.lbYear, 3, 1)
        Me.tblMain.Controls.Add(Me.butPlay, 0, 0)
        Me.tblMain.Controls.Add(Me.lbETA, 0, 3)
        Me.tblMain.Controls.Add(Me.lbArtist, 1, 0)
        Me.tblMain.Controls.Add(Me.lbAlbum, 3, 0)
        Me.tblMain.Controls.Add(Me.lbVoiceTrack, 1, 3)
        Me.tblMain.Controls.Add(Me.lbSweeper, 1, 2)
        Me.tblMain.Controls.Add(Me.lbTitle, 1, 1)
        Me.tblMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblMain.Location = New System.Drawing.Point(0, 0)
        Me.tblMain.Margin = New System.Windows.Forms.Padding(0)
        Me.tblMain.Name = "tblMain"
        Me.tblMain.RowCount = 4
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblMain.Size = New System.Drawing.Size(500, 75)
        Me.tblMain.TabIndex = 0
        '
        'grPanel
        '
        Me.grPanel.BackColor = System.Drawing.SystemColors.Control
        Me.grPanel.BackColour1 = System.Drawing.Color.DimGray
        Me.grPanel.BackColour2 = System.Drawing.Color.Black
        Me.grPanel.Controls.Add(Me.tblMain)
        Me.grPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.grPanel.Location = New System.Drawing.Point(0, 0)
        Me.grPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.grPanel.Name = "grPanel"
        Me.grPanel.Size = New System.Drawing.Size(500, 75)
        Me.grPanel.TabIndex = 1
        '
        'butPlay
        '
        Me.butPlay.BackColor1 = System.Drawing.Color.YellowGreen
        Me.butPlay.BackColor2 = System.Drawing.Color.DarkOliveGreen
        Me.butPlay.BorderHover = True
        Me.butPlay.BorderHoverColor = System.Drawing.Color.Black
        Me.butPlay.BorderNormal = True
        Me.butPlay.BorderNormalColor = System.Drawing.Color.Black
        Me.butPlay.BorderSelectedColor = System.Drawing.Color.Black
        Me.butPlay.ClickColor1 = System.Drawing.Color.Green
        Me.butPlay.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butPlay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butPlay.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butPlay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butPlay.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.butPlay.ForeColor = System.Drawing.Color.White
        Me.butPlay.HoverColor1 = System.Drawing.Color.OliveDrab
        Me.butPlay.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butPlay.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butPlay.Location = New System.Drawing.Point(0, 0)
        Me.butPlay.Margin = New System.Windows.Forms.Padding(0)
        Me.butPlay.Name = "butPlay"
        Me.tblMain.SetRowSpan(Me.butPlay, 3)
        Me.butPlay.Size = New System.Drawing.Size(60, 54)
        Me.butPlay.TabIndex = 1
        Me.butPlay.Text = "1"
        Me.butPlay.ToolTipText = "Play"
        '
        'lbETA
        '
        Me.lbETA.BackColor = System.Drawing.Color.Transparent
        Me.lbETA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbETA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbETA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbETA.ForeColor = System.Drawing.Color.GreenYellow
        Me.lbETA.Location = New System.Drawing.Point(0, 54)
        Me.lbETA.Margin = New System.Windows.Forms.Padding(0)
        Me.lbETA.Name = "lbETA"
        Me.lbETA.Size = New System.Drawing.Size(60, 21)
        Me.lbETA.TabIndex = 5
        Me.lbETA.Text = "00:00:00"
        Me.lbETA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lbETA, "Estimated time to be played")
        '
        'lbArtist
        '
        Me.lbArtist.AutoEllipsis = True
        Me.lbArtist.BackColor = System.Drawing.Color.Transparent
        Me.tblMain.SetColumnSpan(Me.lbArtist, 2)
        Me.lbArtist.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbArtist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbArtist.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbArtist.ForeColor = System.Drawing.Color.White
        Me.lbArtist.Location = New System.Drawing.Point(60, 0)
        Me.lbArtist.Margin = New System.Windows.Forms.Padding(0)
        Me.lbArtist.Name = "lbArtist"
        Me.lbArtist.Size = New System.Drawing.Size(310, 18)
        Me.lbArtist.TabIndex = 6
        Me.lbArtist.Text = "ARTIST LABEL"
        Me.lbArtist.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lbArtist, "Artist")
        Me.lbArtist.UseMnemonic = False
        '
        'lbTitle
        '
        Me.lbTitle.AutoEllipsis = True
        Me.lbTitle.BackColor = System.Drawing.Color.Transparent
        Me.tblMain.SetColumnSpan(Me.lbTitle, 2)
        Me.lbTitle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbTitle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbTitle.ForeColor = System.Drawing.Color.White
        Me.lbTitle.Location = New System.Drawing.Point(60, 18)
        Me.lbTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.lbTitle.Name = "lbTitle"
        Me.lbTitle.Size = New System.Drawing.Size(310, 18)
        Me.lbTitle.TabIndex = 16
        Me.lbTitle.Text = "TITLE LABEL"
        Me.lbTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lbTitle, "Title")
        Me.lbTitle.UseMnemonic = False
        '
        'lbSweeper
        '
        Me.lbSweeper.AutoEllipsis = True
        Me.lbSweeper.BackColor = System.Drawing.Color.Transparent
        Me.tblMain.SetColumnSpan(Me.lbSweeper, 2)
        Me.lbSweeper.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbSweeper.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbSweeper.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbSweeper.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.lbSweeper.Location = New System.Drawing.Point(60, 36)
        Me.lbSweeper.Margin = New System.Windows.Forms.Padding(0)
        Me.lbSweeper.Name = "lbSweeper"
        Me.lbSweeper.Size = New System.Drawing.Size(310, 18)
        Me.lbSweeper.TabIndex = 17
        Me.lbSweeper.Text = "SWEEPER LABEL"
        Me.lbSweeper.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lbSweeper, "Sweeper (click to change)")
        Me.lbSweeper.UseMnemonic = False
        '
        'lbVoiceTrack
        '
        Me.lbVoiceTrack.AutoEllipsis = True
        Me.lbVoiceTrack.BackColor = System.Drawing.Color.Transparent
        Me.tblMain.SetColumnSpan(Me.lbVoiceTrack, 2)
        Me.lbVoiceTrack.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbVoiceTrack.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbVoiceTrack.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbVoiceTrack.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.lbVoiceTrack.Location = New System.Drawing.Point(60, 54)
        Me.lbVoiceTrack.Margin = New System.Windows.Forms.Padding(0)
        Me.lbVoiceTrack.Name = "lbVoiceTrack"
        Me.lbVoiceTrack.Size = New System.Drawing.Size(310, 21)
        Me.lbVoiceTrack.TabIndex = 18
        Me.lbVoiceTrack.Text = "VOICETRACK LABEL"
        Me.lbVoiceTrack.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lbVoiceTrack, "Voicetrack (click to change)")
        Me.lbVoiceTrack.UseMnemonic = False
        '
        'lbAlbum
        '
        Me.lbAlbum.AutoEllipsis = True
        Me.lbAlbum.BackColor = System.Drawing.Color.Transparent
        Me.tblMain.SetColumnSpan(Me.lbAlbum, 2)
        Me.lbAlbum.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbAlbum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbAlbum.ForeColor = System.Drawing.Color.White
        Me.lbAlbum.Location = New System.Drawing.Point(370, 0)
        Me.lbAlbum.Margin = New System.Windows.Forms.Padding(0)
        Me.lbAlbum.Name = "lbAlbum"
        Me.lbAlbum.Size = New System.Drawing.Size(130, 16)
        Me.lbAlbum.TabIndex = 19
        Me.lbAlbum.Text = "ALBUM"
        Me.lbAlbum.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lbAlbum, "Album")
        Me.lbAlbum.UseMnemonic = False
        '
        'lbYear
        '
        Me.lbYear.AutoEllipsis = True
        Me.lbYear.BackColor = System.Drawing.Color.Transparent
        Me.tblMain.SetColumnSpan(Me.lbYear, 2)
        Me.lbYear.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbYear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbYear.ForeColor = System.Drawing.Color.White
        Me.lbYear.Location = New System.Drawing.Point(370, 18)
        Me.lbYear.Margin = New System.Windows.Forms.Padding(0)
        Me.lbYear.Name = "lbYear"
        Me.lbYear.Size = New System.Drawing.Size(130, 16)
        Me.lbYear.TabIndex = 20
        Me.lbYear.Text = "YEAR"
        Me.lbYear.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lbYear, "Year")
        Me.lbYear.UseMnemonic = False
        '
        'lbSubcategory
        '
        Me.lbSubcategory.AutoEllipsis = True
        Me.lbSubcategory.BackColor = System.Drawing.Color.Transparent
        Me.tblMain.SetColumnSpan(Me.lbSubcategory, 2)
        Me.lbSubcategory.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbSubcategory.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbSubcategory.ForeColor = System.Drawing.Color.White
        Me.lbSubcategory.Location = New System.Drawing.Point(370, 36)
        Me.lbSubcategory.Margin = New System.Windows.Forms.Padding(0)
        Me.lbSubcategory.Name = "lbSubcategory"
        Me.lbSubcategory.Size = New System.Drawing.Size(130, 16)
        Me.lbSubcategory.TabIndex = 21
        Me.lbSubcategory.Text = "SUBCATEGORY"
        Me.lbSubcategory.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lbSubcategory, "Subcategory")
        Me.lbSubcategory.UseMnemonic = False
        '
        'lbIntro
        '
        Me.lbIntro.BackColor = System.Drawing.Color.Transparent
        Me.lbIntro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbIntro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbIntro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbIntro.ForeColor = System.Drawing.Color.SandyBrown
        Me.lbIntro.Location = New System.Drawing.Point(370, 54)
        Me.lbIntro.Margin = New System.Windows.Forms.Padding(0)
        Me.lbIntro.Name = "lbIntro"
        Me.lbIntro.Size = New System.Drawing.Size(65, 21)
        Me.lbIntro.TabIndex = 22
        Me.lbIntro.Text = "00:00:00"
        Me.lbIntro.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lbIntro, "Intro")
        '
        'lbDuration
        '
        Me.lbDuration.BackColor = System.Drawing.Color.Transparent
        Me.lbDuration.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbDuration.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbDuration.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbDuration.ForeColor = System.Drawing.Color.White
        Me.lbDuration.Location = New System.Drawing.Point(435, 54)
        Me.lbDuration.Margin = New System.Windows.Forms.Padding(0)
        Me.lbDuration.Name = "lbDuration"
        Me.lbDuration.Size = New System.Drawing.Size(65, 21)
        Me.lbDuration.TabIndex = 23
        Me.lbDuration.Text = "00:00:00"
        Me.lbDuration.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lbDuration, "Duration")
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.Color.Black
        Me.ToolTip1.ForeColor = System.Drawing.Color.White
        '
        'sPlayer2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grPanel)
        Me.Name = "sPlayer2"
        Me.Size = New System.Drawing.Size(500, 75)
        Me.tblMain.ResumeLayout(False)
        Me.grPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents tblMain As System.Windows.Forms.TableLayoutPanel
    Private WithEvents grPanel As garraVan.Evritec.Forms.Controls.GradientPanel
    Private WithEvents butPlay As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents lbETA As System.Windows.Forms.Label
    Private WithEvents lbArtist As System.Windows.Forms.Label
    Private WithEvents lbTitle As System.Windows.Forms.Label
    Private WithEvents lbSweeper As System.Windows.Forms.Label
    Private WithEvents lbVoiceTrack As System.Windows.Forms.Label
    Private WithEvents lbAlbum As System.Windows.Forms.Label
    Private WithEvents lbYear As System.Windows.Forms.Label
    Private WithEvents lbSubcategory As System.Windows.Forms.Label
    Private WithEvents lbDuration As System.Windows.Forms.Label
    Private WithEvents lbIntro As System.Windows.Forms.Label
    Private WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
