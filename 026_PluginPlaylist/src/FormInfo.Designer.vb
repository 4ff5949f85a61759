<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormInfo
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormInfo))
        Me.rcComments = New System.Windows.Forms.RichTextBox()
        Me.lbTrack = New System.Windows.Forms.Label()
        Me.lbtTrackCD = New System.Windows.Forms.Label()
        Me.lbtYear = New System.Windows.Forms.Label()
        Me.lbtCopyright = New System.Windows.Forms.Label()
        Me.lbtPublisher = New System.Windows.Forms.Label()
        Me.lbComposer = New System.Windows.Forms.Label()
        Me.lbtComposer = New System.Windows.Forms.Label()
        Me.lbYear = New System.Windows.Forms.Label()
        Me.lbtAlbum = New System.Windows.Forms.Label()
        Me.lbPublisher = New System.Windows.Forms.Label()
        Me.lbAlbum = New System.Windows.Forms.Label()
        Me.lbCopyright = New System.Windows.Forms.Label()
        Me.lbArtist = New System.Windows.Forms.Label()
        Me.lbTitle = New System.Windows.Forms.Label()
        Me.pbAlbumArt = New System.Windows.Forms.PictureBox()
        Me.butClose = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.lbTimesPlayed = New System.Windows.Forms.Label()
        Me.lbtCountPlayed = New System.Windows.Forms.Label()
        Me.lbtComments = New System.Windows.Forms.Label()
        CType(Me.pbAlbumArt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rcComments
        '
        Me.rcComments.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.rcComments.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rcComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rcComments.ForeColor = System.Drawing.Color.White
        Me.rcComments.Location = New System.Drawing.Point(12, 242)
        Me.rcComments.Name = "rcComments"
        Me.rcComments.ReadOnly = True
        Me.rcComments.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rcComments.Size = New System.Drawing.Size(646, 161)
        Me.rcComments.TabIndex = 37
        Me.rcComments.Text = ""
        '
        'lbTrack
        '
        Me.lbTrack.AutoEllipsis = True
        Me.lbTrack.BackColor = System.Drawing.Color.Transparent
        Me.lbTrack.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTrack.ForeColor = System.Drawing.Color.White
        Me.lbTrack.Location = New System.Drawing.Point(347, 192)
        Me.lbTrack.Margin = New System.Windows.Forms.Padding(1)
        Me.lbTrack.Name = "lbTrack"
        Me.lbTrack.Size = New System.Drawing.Size(310, 22)
        Me.lbTrack.TabIndex = 36
        Me.lbTrack.Text = "-"
        Me.lbTrack.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbtTrackCD
        '
        Me.lbtTrackCD.AutoEllipsis = True
        Me.lbtTrackCD.BackColor = System.Drawing.Color.Transparent
        Me.lbtTrackCD.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbtTrackCD.ForeColor = System.Drawing.Color.White
        Me.lbtTrackCD.Location = New System.Drawing.Point(215, 192)
        Me.lbtTrackCD.Margin = New System.Windows.Forms.Padding(1)
        Me.lbtTrackCD.Name = "lbtTrackCD"
        Me.lbtTrackCD.Size = New System.Drawing.Size(130, 22)
        Me.lbtTrackCD.TabIndex = 35
        Me.lbtTrackCD.Text = "Track/CD:"
        Me.lbtTrackCD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbtYear
        '
        Me.lbtYear.AutoEllipsis = True
        Me.lbtYear.BackColor = System.Drawing.Color.FromArgb(CType(CType(39, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(58, Byte), Integer))
        Me.lbtYear.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbtYear.ForeColor = System.Drawing.Color.White
        Me.lbtYear.Location = New System.Drawing.Point(215, 168)
        Me.lbtYear.Margin = New System.Windows.Forms.Padding(1)
        Me.lbtYear.Name = "lbtYear"
        Me.lbtYear.Size = New System.Drawing.Size(130, 22)
        Me.lbtYear.TabIndex = 34
        Me.lbtYear.Text = "Year:"
        Me.lbtYear.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbtCopyright
        '
        Me.lbtCopyright.AutoEllipsis = True
        Me.lbtCopyright.BackColor = System.Drawing.Color.Transparent
        Me.lbtCopyright.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbtCopyright.ForeColor = System.Drawing.Color.White
        Me.lbtCopyright.Location = New System.Drawing.Point(215, 144)
        Me.lbtCopyright.Margin = New System.Windows.Forms.Padding(1)
        Me.lbtCopyright.Name = "lbtCopyright"
        Me.lbtCopyright.Size = New System.Drawing.Size(130, 22)
        Me.lbtCopyright.TabIndex = 33
        Me.lbtCopyright.Text = "Copyright:"
        Me.lbtCopyright.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbtPublisher
        '
        Me.lbtPublisher.AutoEllipsis = True
        Me.lbtPublisher.BackColor = System.Drawing.Color.FromArgb(CType(CType(39, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(58, Byte), Integer))
        Me.lbtPublisher.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbtPublisher.ForeColor = System.Drawing.Color.White
        Me.lbtPublisher.Location = New System.Drawing.Point(215, 120)
        Me.lbtPublisher.Margin = New System.Windows.Forms.Padding(1)
        Me.lbtPublisher.Name = "lbtPublisher"
        Me.lbtPublisher.Size = New System.Drawing.Size(130, 22)
        Me.lbtPublisher.TabIndex = 32
        Me.lbtPublisher.Text = "Publisher:"
        Me.lbtPublisher.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbComposer
        '
        Me.lbComposer.AutoEllipsis = True
        Me.lbComposer.BackColor = System.Drawing.Color.Transparent
        Me.lbComposer.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbComposer.ForeColor = System.Drawing.Color.White
        Me.lbComposer.Location = New System.Drawing.Point(347, 96)
        Me.lbComposer.Margin = New System.Windows.Forms.Padding(1)
        Me.lbComposer.Name = "lbComposer"
        Me.lbComposer.Size = New System.Drawing.Size(310, 22)
        Me.lbComposer.TabIndex = 25
        Me.lbComposer.Text = "-"
        Me.lbComposer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbtComposer
        '
        Me.lbtComposer.AutoEllipsis = True
        Me.lbtComposer.BackColor = System.Drawing.Color.Transparent
        Me.lbtComposer.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbtComposer.ForeColor = System.Drawing.Color.White
        Me.lbtComposer.Location = New System.Drawing.Point(215, 96)
        Me.lbtComposer.Margin = New System.Windows.Forms.Padding(1)
        Me.lbtComposer.Name = "lbtComposer"
        Me.lbtComposer.Size = New System.Drawing.Size(130, 22)
        Me.lbtComposer.TabIndex = 31
        Me.lbtComposer.Text = "Composer:"
        Me.lbtComposer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbYear
        '
        Me.lbYear.AutoEllipsis = True
        Me.lbYear.BackColor = System.Drawing.Color.FromArgb(CType(CType(39, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(58, Byte), Integer))
        Me.lbYear.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbYear.ForeColor = System.Drawing.Color.White
        Me.lbYear.Location = New System.Drawing.Point(347, 168)
        Me.lbYear.Margin = New System.Windows.Forms.Padding(1)
        Me.lbYear.Name = "lbYear"
        Me.lbYear.Size = New System.Drawing.Size(310, 22)
        Me.lbYear.TabIndex = 24
        Me.lbYear.Text = "-"
        Me.lbYear.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbtAlbum
        '
        Me.lbtAlbum.AutoEllipsis = True
        Me.lbtAlbum.BackColor = System.Drawing.Color.FromArgb(CType(CType(39, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(58, Byte), Integer))
        Me.lbtAlbum.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbtAlbum.ForeColor = System.Drawing.Color.White
        Me.lbtAlbum.Location = New System.Drawing.Point(215, 72)
        Me.lbtAlbum.Margin = New System.Windows.Forms.Padding(1)
        Me.lbtAlbum.Name = "lbtAlbum"
        Me.lbtAlbum.Size = New System.Drawing.Size(130, 22)
        Me.lbtAlbum.TabIndex = 30
        Me.lbtAlbum.Text = "Album:"
        Me.lbtAlbum.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbPublisher
        '
        Me.lbPublisher.AutoEllipsis = True
        Me.lbPublisher.BackColor = System.Drawing.Color.FromArgb(CType(CType(39, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(58, Byte), Integer))
        Me.lbPublisher.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPublisher.ForeColor = System.Drawing.Color.White
        Me.lbPublisher.Location = New System.Drawing.Point(347, 120)
        Me.lbPublisher.Margin = New System.Windows.Forms.Padding(1)
        Me.lbPublisher.Name = "lbPublisher"
        Me.lbPublisher.Size = New System.Drawing.Size(310, 22)
        Me.lbPublisher.TabIndex = 26
        Me.lbPublisher.Text = "-"
        Me.lbPublisher.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbAlbum
        '
        Me.lbAlbum.BackColor = System.Drawing.Color.FromArgb(CType(CType(39, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(58, Byte), Integer))
        Me.lbAlbum.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbAlbum.ForeColor = System.Drawing.Color.White
        Me.lbAlbum.Location = New System.Drawing.Point(347, 72)
        Me.lbAlbum.Margin = New System.Windows.Forms.Padding(1)
        Me.lbAlbum.Name = "lbAlbum"
        Me.lbAlbum.Size = New System.Drawing.Size(310, 22)
        Me.lbAlbum.TabIndex = 23
        Me.lbAlbum.Text = "-"
        Me.lbAlbum.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbCopyright
        '
        Me.lbCopyright.AutoEllipsis = True
        Me.lbCopyright.BackColor = System.Drawing.Color.Transparent
        Me.lbCopyright.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCopyright.ForeColor = System.Drawing.Color.White
        Me.lbCopyright.Location = New System.Drawing.Point(347, 144)
        Me.lbCopyright.Margin = New System.Windows.Forms.Padding(1)
        Me.lbCopyright.Name = "lbCopyright"
        Me.lbCopyright.Size = New System.Drawing.Size(310, 22)
        Me.lbCopyright.TabIndex = 27
        Me.lbCopyright.Text = "-"
        Me.lbCopyright.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbArtist
        '
        Me.lbArtist.AutoEllipsis = True
        Me.lbArtist.BackColor = System.Drawing.Color.Transparent
        Me.lbArtist.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbArtist.ForeColor = System.Drawing.Color.White
        Me.lbArtist.Location = New System.Drawing.Point(216, 15)
        Me.lbArtist.Margin = New System.Windows.Forms.Padding(1)
        Me.lbArtist.Name = "lbArtist"
        Me.lbArtist.Size = New System.Drawing.Size(442, 22)
        Me.lbArtist.TabIndex = 21
        Me.lbArtist.Text = "GREAT LITTLE ARTIST"
        Me.lbArtist.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbTitle
        '
        Me.lbTitle.AutoEllipsis = True
        Me.lbTitle.BackColor = System.Drawing.Color.Transparent
        Me.lbTitle.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTitle.ForeColor = System.Drawing.Color.White
        Me.lbTitle.Location = New System.Drawing.Point(216, 41)
        Me.lbTitle.Margin = New System.Windows.Forms.Padding(1)
        Me.lbTitle.Name = "lbTitle"
        Me.lbTitle.Size = New System.Drawing.Size(442, 22)
        Me.lbTitle.TabIndex = 22
        Me.lbTitle.Text = "GREAT LITTLE TITLE"
        Me.lbTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pbAlbumArt
        '
        Me.pbAlbumArt.BackColor = System.Drawing.Color.Transparent
        Me.pbAlbumArt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbAlbumArt.Location = New System.Drawing.Point(12, 12)
        Me.pbAlbumArt.Name = "pbAlbumArt"
        Me.pbAlbumArt.Size = New System.Drawing.Size(200, 200)
        Me.pbAlbumArt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbAlbumArt.TabIndex = 20
        Me.pbAlbumArt.TabStop = False
        '
        'butClose
        '
        Me.butClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butClose.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butClose.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butClose.BorderHover = True
        Me.butClose.BorderHoverColor = System.Drawing.Color.Black
        Me.butClose.BorderNormal = True
        Me.butClose.BorderNormalColor = System.Drawing.Color.Black
        Me.butClose.BorderSelectedColor = System.Drawing.Color.Black
        Me.butClose.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butClose.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butClose.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butClose.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.butClose.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butClose.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butClose.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butClose.Location = New System.Drawing.Point(558, 406)
        Me.butClose.Margin = New System.Windows.Forms.Padding(0)
        Me.butClose.Name = "butClose"
        Me.butClose.SelectedColor1 = System.Drawing.Color.OrangeRed
        Me.butClose.SelectedColor2 = System.Drawing.Color.Coral
        Me.butClose.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butClose.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butClose.Size = New System.Drawing.Size(100, 35)
        Me.butClose.TabIndex = 579
        Me.butClose.Text = "OK"
        '
        'lbTimesPlayed
        '
        Me.lbTimesPlayed.AutoEllipsis = True
        Me.lbTimesPlayed.BackColor = System.Drawing.Color.FromArgb(CType(CType(39, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(58, Byte), Integer))
        Me.lbTimesPlayed.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTimesPlayed.ForeColor = System.Drawing.Color.White
        Me.lbTimesPlayed.Location = New System.Drawing.Point(347, 216)
        Me.lbTimesPlayed.Margin = New System.Windows.Forms.Padding(1)
        Me.lbTimesPlayed.Name = "lbTimesPlayed"
        Me.lbTimesPlayed.Size = New System.Drawing.Size(310, 22)
        Me.lbTimesPlayed.TabIndex = 581
        Me.lbTimesPlayed.Text = "-"
        Me.lbTimesPlayed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbtCountPlayed
        '
        Me.lbtCountPlayed.AutoEllipsis = True
        Me.lbtCountPlayed.BackColor = System.Drawing.Color.FromArgb(CType(CType(39, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(58, Byte), Integer))
        Me.lbtCountPlayed.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbtCountPlayed.ForeColor = System.Drawing.Color.White
        Me.lbtCountPlayed.Location = New System.Drawing.Point(215, 216)
        Me.lbtCountPlayed.Margin = New System.Windows.Forms.Padding(1)
        Me.lbtCountPlayed.Name = "lbtCountPlayed"
        Me.lbtCountPlayed.Size = New System.Drawing.Size(130, 22)
        Me.lbtCountPlayed.TabIndex = 580
        Me.lbtCountPlayed.Text = "Times Played:"
        Me.lbtCountPlayed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbtComments
        '
        Me.lbtComments.AutoEllipsis = True
        Me.lbtComments.BackColor = System.Drawing.Color.FromArgb(CType(CType(39, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(58, Byte), Integer))
        Me.lbtComments.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbtComments.ForeColor = System.Drawing.Color.White
        Me.lbtComments.Location = New System.Drawing.Point(12, 216)
        Me.lbtComments.Margin = New System.Windows.Forms.Padding(1)
        Me.lbtComments.Name = "lbtComments"
        Me.lbtComments.Size = New System.Drawing.Size(201, 22)
        Me.lbtComments.TabIndex = 582
        Me.lbtComments.Text = "Comments"
        Me.lbtComments.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FormInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(670, 454)
        Me.Controls.Add(Me.lbtComments)
        Me.Controls.Add(Me.lbTimesPlayed)
        Me.Controls.Add(Me.lbtCountPlayed)
        Me.Controls.Add(Me.butClose)
        Me.Controls.Add(Me.rcComments)
        Me.Controls.Add(Me.lbTrack)
        Me.Controls.Add(Me.lbtTrackCD)
        Me.Controls.Add(Me.lbtYear)
        Me.Controls.Add(Me.pbAlbumArt)
        Me.Controls.Add(Me.lbtCopyright)
        Me.Controls.Add(Me.lbtPublisher)
        Me.Controls.Add(Me.lbComposer)
        Me.Controls.Add(Me.lbtComposer)
        Me.Controls.Add(Me.lbYear)
        Me.Controls.Add(Me.lbtAlbum)
        Me.Controls.Add(Me.lbPublisher)
        Me.Controls.Add(Me.lbAlbum)
        Me.Controls.Add(Me.lbCopyright)
        Me.Controls.Add(Me.lbArtist)
        Me.Controls.Add(Me.lbTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FormInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Track Details"
        CType(Me.pbAlbumArt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents rcComments As System.Windows.Forms.RichTextBox
    Private WithEvents lbTrack As System.Windows.Forms.Label
    Private WithEvents lbtTrackCD As System.Windows.Forms.Label
    Private WithEvents lbtYear As System.Windows.Forms.Label
    Private WithEvents pbAlbumArt As System.Windows.Forms.PictureBox
    Private WithEvents lbtCopyright As System.Windows.Forms.Label
    Private WithEvents lbtPublisher As System.Windows.Forms.Label
    Private WithEvents lbComposer As System.Windows.Forms.Label
    Private WithEvents lbtComposer As System.Windows.Forms.Label
    Private WithEvents lbYear As System.Windows.Forms.Label
    Private WithEvents lbtAlbum As System.Windows.Forms.Label
    Private WithEvents lbPublisher As System.Windows.Forms.Label
    Private WithEvents lbAlbum As System.Windows.Forms.Label
    Private WithEvents lbCopyright As System.Windows.Forms.Label
    Private WithEvents lbArtist As System.Windows.Forms.Label
    Private WithEvents lbTitle As System.Windows.Forms.Label
    Private WithEvents butClose As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents lbTimesPlayed As System.Windows.Forms.Label
    Private WithEvents lbtCountPlayed As System.Windows.Forms.Label
    Private WithEvents lbtComments As System.Windows.Forms.Label
End Class
