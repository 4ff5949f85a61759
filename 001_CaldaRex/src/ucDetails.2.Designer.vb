<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucDetails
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pbAlbumArt = New System.Windows.Forms.PictureBox()
        Me.lbArtist = New System.Windows.Forms.Label()
        Me.lbTitle = New System.Windows.Forms.Label()
        Me.lbAlbum = New System.Windows.Forms.Label()
        Me.lbYear = New System.Windows.Forms.Label()
        Me.lbComposer = New System.Windows.Forms.Label()
        Me.lbPublisher = New System.Windows.Forms.Label()
        Me.lbCopyright = New System.Windows.Forms.Label()
        Me.lbtArtist = New System.Windows.Forms.Label()
        Me.lbtTitle = New System.Windows.Forms.Label()
        Me.lbtAlbum = New System.Windows.Forms.Label()
        Me.lbtComposer = New System.Windows.Forms.Label()
        Me.lbtPublisher = New System.Windows.Forms.Label()
        Me.lbtCopyright = New System.Windows.Forms.Label()
        Me.lbtYear = New System.Windows.Forms.Label()
        Me.lbtTrackCD = New System.Windows.Forms.Label()
        Me.lbTrack = New System.Windows.Forms.Label()
        Me.rcComments = New System.Windows.Forms.RichTextBox()
        CType(Me.pbAlbumArt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pbAlbumArt
        '
        Me.pbAlbumArt.BackColor = System.Drawing.Color.Transparent
        Me.pbAlbumArt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbAlbumArt.Image = My.Resources.no_image
        Me.pbAlbumArt.Location = New System.Drawing.Point(3, 3)
        Me.pbAlbumArt.Name = "pbAlbumArt"
        Me.pbAlbumArt.Size = New System.Drawing.Size(150, 150)
        Me.pbAlbumArt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbAlbumArt.TabIndex = 0
        Me.pbAlbumArt.TabStop = False
        '
        'lbArtist
        '
        Me.lbArtist.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbArtist.AutoEllipsis = True
        Me.lbArtist.BackColor = System.Drawing.Color.Transparent
        Me.lbArtist.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbArtist.ForeColor = System.Drawing.Color.White
        Me.lbArtist.Location = New System.Drawing.Point(263, 6)
        Me.lbArtist.Name = "lbArtist"
        Me.lbArtist.Size = New System.Drawing.Size(234, 18)
        Me.lbArtist.TabIndex = 1
        Me.lbArtist.Text = "-"
        Me.lbArtist.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbArtist.UseMnemonic = False
        '
        'lbTitle
        '
        Me.lbTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbTitle.AutoEllipsis = True
        Me.lbTitle.BackColor = System.Drawing.Color.Transparent
        Me.lbTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTitle.ForeColor = System.Drawing.Color.White
        Me.lbTitle.Location = New System.Drawing.Point(263, 24)
        Me.lbTitle.Name = "lbTitle"
        Me.lbTitle.Size = New System.Drawing.Size(234, 18)
        Me.lbTitle.TabIndex = 2
        Me.lbTitle.Text = "-"
        Me.lbTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbTitle.UseMnemonic = False
        '
        'lbAlbum
        '
        Me.lbAlbum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbAlbum.BackColor = System.Drawing.Color.Transparent
        Me.lbAlbum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbAlbum.ForeColor = System.Drawing.Color.White
        Me.lbAlbum.Location = New System.Drawing.Point(263, 42)
        Me.lbAlbum.Name = "lbAlbum"
        Me.lbAlbum.Size = New System.Drawing.Size(234, 18)
        Me.lbAlbum.TabIndex = 3
        Me.lbAlbum.Text = "-"
        Me.lbAlbum.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbAlbum.UseMnemonic = False
        '
        'lbYear
        '
        Me.lbYear.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbYear.AutoEllipsis = True
        Me.lbYear.BackColor = System.Drawing.Color.Transparent
        Me.lbYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbYear.ForeColor = System.Drawing.Color.White
        Me.lbYear.Location = New System.Drawing.Point(263, 114)
        Me.lbYear.Name = "lbYear"
        Me.lbYear.Size = New System.Drawing.Size(234, 18)
        Me.lbYear.TabIndex = 4
        Me.lbYear.Text = "-"
        Me.lbYear.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbYear.UseMnemonic = False
        '
        'lbComposer
        '
        Me.lbComposer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbComposer.AutoEllipsis = True
        Me.lbComposer.BackColor = System.Drawing.Color.Transparent
        Me.lbComposer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbComposer.ForeColor = System.Drawing.Color.White
        Me.lbComposer.Location = New System.Drawing.Point(263, 60)
        Me.lbComposer.Name = "lbComposer"
        Me.lbComposer.Size = New System.Drawing.Size(234, 18)
        Me.lbComposer.TabIndex = 5
        Me.lbComposer.Text = "-"
        Me.lbComposer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbComposer.UseMnemonic = False
        '
        'lbPublisher
        '
        Me.lbPublisher.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbPublisher.AutoEllipsis = True
        Me.lbPublisher.BackColor = System.Drawing.Color.Transparent
        Me.lbPublisher.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPublisher.ForeColor = System.Drawing.Color.White
        Me.lbPublisher.Location = New System.Drawing.Point(263, 78)
        Me.lbPublisher.Name = "lbPublisher"
        Me.lbPublisher.Size = New System.Drawing.Size(234, 18)
        Me.lbPublisher.TabIndex = 6
        Me.lbPublisher.Text = "-"
        Me.lbPublisher.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbPublisher.UseMnemonic = False
        '
        'lbCopyright
        '
        Me.lbCopyright.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbCopyright.AutoEllipsis = True
        Me.lbCopyright.BackColor = System.Drawing.Color.Transparent
        Me.lbCopyright.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCopyright.ForeColor = System.Drawing.Color.White
        Me.lbCopyright.Location = New System.Drawing.Point(263, 96)
        Me.lbCopyright.Name = "lbCopyright"
        Me.lbCopyright.Size = New System.Drawing.Size(234, 18)
        Me.lbCopyright.TabIndex = 7
        Me.lbCopyright.Text = "-"
        Me.lbCopyright.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbCopyright.UseMnemonic = False
        '
        'lbtArtist
        '
        Me.lbtArtist.AutoEllipsis = True
        Me.lbtArtist.BackColor = System.Drawing.Color.Transparent
        Me.lbtArtist.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbtArtist.ForeColor = System.Drawing.Color.White
        Me.lbtArtist.Location = New System.Drawing.Point(159, 6)
        Me.lbtArtist.Name = "lbtArtist"
        Me.lbtArtist.Size = New System.Drawing.Size(98, 18)
        Me.lbtArtist.TabIndex = 9
        Me.lbtArtist.Text = "Artist:"
        Me.lbtArtist.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbtArtist.UseMnemonic = False
        '
        'lbtTitle
        '
        Me.lbtTitle.AutoEllipsis = True
        Me.lbtTitle.BackColor = System.Drawing.Color.Transparent
        Me.lbtTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbtTitle.ForeColor = System.Drawing.Color.White
        Me.lbtTitle.Location = New System.Drawing.Point(159, 24)
        Me.lbtTitle.Name = "lbtTitle"
        Me.lbtTitle.Size = New System.Drawing.Size(98, 18)
        Me.lbtTitle.TabIndex = 10
        Me.lbtTitle.Text = "Title:"
        Me.lbtTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbtTitle.UseMnemonic = False
        '
        'lbtAlbum
        '
        Me.lbtAlbum.AutoEllipsis = True
        Me.lbtAlbum.BackColor = System.Drawing.Color.Transparent
        Me.lbtAlbum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbtAlbum.ForeColor = System.Drawing.Color.White
        Me.lbtAlbum.Location = New System.Drawing.Point(159, 42)
        Me.lbtAlbum.Name = "lbtAlbum"
        Me.lbtAlbum.Size = New System.Drawing.Size(98, 18)
        Me.lbtAlbum.TabIndex = 11
        Me.lbtAlbum.Text = "Album:"
        Me.lbtAlbum.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbtAlbum.UseMnemonic = False
        '
        'lbtComposer
        '
        Me.lbtComposer.AutoEllipsis = True
        Me.lbtComposer.BackColor = System.Drawing.Color.Transparent
        Me.lbtComposer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbtComposer.ForeColor = System.Drawing.Color.White
        Me.lbtComposer.Location = New System.Drawing.Point(159, 60)
        Me.lbtComposer.Name = "lbtComposer"
        Me.lbtComposer.Size = New System.Drawing.Size(98, 18)
        Me.lbtComposer.TabIndex = 12
        Me.lbtComposer.Text = "Composer:"
        Me.lbtComposer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbtComposer.UseMnemonic = False
        '
        'lbtPublisher
        '
        Me.lbtPublisher.AutoEllipsis = True
        Me.lbtPublisher.BackColor = System.Drawing.Color.Transparent
        Me.lbtPublisher.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbtPublisher.ForeColor = System.Drawing.Color.White
        Me.lbtPublisher.Location = New System.Drawing.Point(159, 78)
        Me.lbtPublisher.Name = "lbtPublisher"
        Me.lbtPublisher.Size = New System.Drawing.Size(98, 18)
        Me.lbtPublisher.TabIndex = 13
        Me.lbtPublisher.Text = "Publisher:"
        Me.lbtPublisher.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbtPublisher.UseMnemonic = False
        '
        'lbtCopyright
        '
        Me.lbtCopyright.AutoEllipsis = True
        Me.lbtCopyright.BackColor = System.Drawing.Color.Transparent
        Me.lbtCopyright.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbtCopyright.ForeColor = System.Drawing.Color.White
        Me.lbtCopyright.Location = New System.Drawing.Point(159, 96)
        Me.lbtCopyright.Name = "lbtCopyright"
        Me.lbtCopyright.Size = New System.Drawing.Size(98, 18)
        Me.lbtCopyright.TabIndex = 14
        Me.lbtCopyright.Text = "Copyright:"
        Me.lbtCopyright.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbtCopyright.UseMnemonic = False
        '
        'lbtYear
        '
        Me.lbtYear.AutoEllipsis = True
        Me.lbtYear.BackColor = System.Drawing.Color.Transparent
        Me.lbtYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbtYear.ForeColor = System.Drawing.Color.White
        Me.lbtYear.Location = New System.Drawing.Point(159, 114)
        Me.lbtYear.Name = "lbtYear"
        Me.lbtYear.Size = New System.Drawing.Size(98, 18)
        Me.lbtYear.TabIndex = 15
        Me.lbtYear.Text = "Year:"
        Me.lbtYear.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbtYear.UseMnemonic = False
        '
        'lbtTrackCD
        '
        Me.lbtTrackCD.AutoEllipsis = True
        Me.lbtTrackCD.BackColor = System.Drawing.Color.Transparent
        Me.lbtTrackCD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbtTrackCD.ForeColor = System.Drawing.Color.White
        Me.lbtTrackCD.Location = New System.Drawing.Point(159, 132)
        Me.lbtTrackCD.Name = "lbtTrackCD"
        Me.lbtTrackCD.Size = New System.Drawing.Size(98, 18)
        Me.lbtTrackCD.TabIndex = 17
        Me.lbtTrackCD.Text = "Track/CD:"
        Me.lbtTrackCD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbtTrackCD.UseMnemonic = False
        '
        'lbTrack
        '
        Me.lbTrack.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbTrack.AutoEllipsis = True
        Me.lbTrack.BackColor = System.Drawing.Color.Transparent
        Me.lbTrack.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTrack.ForeColor = System.Drawing.Color.White
        Me.lbTrack.Location = New System.Drawing.Point(263, 132)
        Me.lbTrack.Name = "lbTrack"
        Me.lbTrack.Size = New System.Drawing.Size(234, 18)
        Me.lbTrack.TabIndex = 18
        Me.lbTrack.Text = "-"
        Me.lbTrack.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbTrack.UseMnemonic = False
        '
        'rcComments
        '
        Me.rcComments.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rcComments.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.rcComments.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rcComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rcComments.ForeColor = System.Drawing.Color.White
        Me.rcComments.Location = New System.Drawing.Point(3, 159)
        Me.rcComments.Name = "rcComments"
        Me.rcComments.ReadOnly = True
        Me.rcComments.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rcComments.Size = New System.Drawing.Size(494, 88)
        Me.rcComments.TabIndex = 19
        Me.rcComments.Text = ""
        '
        'ucDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.Controls.Add(Me.rcComments)
        Me.Controls.Add(Me.lbTrack)
        Me.Controls.Add(Me.lbtTrackCD)
        Me.Controls.Add(Me.lbtYear)
        Me.Controls.Add(Me.pbAlbumArt)
        Me.Controls.Add(Me.lbtCopyright)
        Me.Controls.Add(Me.lbtArtist)
        Me.Controls.Add(Me.lbtPublisher)
        Me.Controls.Add(Me.lbComposer)
        Me.Controls.Add(Me.lbtComposer)
        Me.Controls.Add(Me.lbYear)
        Me.Controls.Add(Me.lbtAlbum)
        Me.Controls.Add(Me.lbPublisher)
        Me.Controls.Add(Me.lbtTitle)
        Me.Controls.Add(Me.lbAlbum)
        Me.Controls.Add(Me.lbCopyright)
        Me.Controls.Add(Me.lbArtist)
        Me.Controls.Add(Me.lbTitle)
        Me.Name = "ucDetails"
        Me.Size = New System.Drawing.Size(500, 250)
        CType(Me.pbAlbumArt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents lbArtist As System.Windows.Forms.Label
    Private WithEvents lbTitle As System.Windows.Forms.Label
    Private WithEvents lbAlbum As System.Windows.Forms.Label
    Private WithEvents lbYear As System.Windows.Forms.Label
    Private WithEvents lbComposer As System.Windows.Forms.Label
    Private WithEvents lbPublisher As System.Windows.Forms.Label
    Private WithEvents lbCopyright As System.Windows.Forms.Label
    Private WithEvents lbtYear As System.Windows.Forms.Label
    Private WithEvents lbtCopyright As System.Windows.Forms.Label
    Private WithEvents lbtPublisher As System.Windows.Forms.Label
    Private WithEvents lbtComposer As System.Windows.Forms.Label
    Private WithEvents lbtAlbum As System.Windows.Forms.Label
    Private WithEvents lbtTitle As System.Windows.Forms.Label
    Private WithEvents lbtArtist As System.Windows.Forms.Label
    Private WithEvents lbtTrackCD As System.Windows.Forms.Label
    Private WithEvents lbTrack As System.Windows.Forms.Label

End Class
