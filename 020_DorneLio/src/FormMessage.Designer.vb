<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormMessage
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
        Me.pbAlbumArt = New System.Windows.Forms.PictureBox()
        Me.lbTitle = New System.Windows.Forms.Label()
        Me.lbArtist = New System.Windows.Forms.Label()
        Me.GradientPanel1 = New garraVan.Evritec.Forms.Controls.GradientPanel()
        CType(Me.pbAlbumArt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GradientPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pbAlbumArt
        '
        Me.pbAlbumArt.BackColor = System.Drawing.Color.Transparent
        Me.pbAlbumArt.Dock = System.Windows.Forms.DockStyle.Left
        Me.pbAlbumArt.Image = My.Resources.ImageResources.no_image
        Me.pbAlbumArt.Location = New System.Drawing.Point(1, 1)
        Me.pbAlbumArt.Margin = New System.Windows.Forms.Padding(0)
        Me.pbAlbumArt.Name = "pbAlbumArt"
        Me.pbAlbumArt.Size = New System.Drawing.Size(59, 59)
        Me.pbAlbumArt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbAlbumArt.TabIndex = 3
        Me.pbAlbumArt.TabStop = False
        '
        'lbTitle
        '
        Me.lbTitle.AutoSize = True
        Me.lbTitle.BackColor = System.Drawing.Color.Transparent
        Me.lbTitle.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTitle.ForeColor = System.Drawing.Color.White
        Me.lbTitle.Location = New System.Drawing.Point(59, 29)
        Me.lbTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.lbTitle.Name = "lbTitle"
        Me.lbTitle.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.lbTitle.Size = New System.Drawing.Size(162, 23)
        Me.lbTitle.TabIndex = 5
        Me.lbTitle.Text = "THIS IS THE TITLE"
        Me.lbTitle.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbTitle.UseMnemonic = False
        '
        'lbArtist
        '
        Me.lbArtist.AutoEllipsis = True
        Me.lbArtist.AutoSize = True
        Me.lbArtist.BackColor = System.Drawing.Color.Transparent
        Me.lbArtist.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbArtist.ForeColor = System.Drawing.Color.GreenYellow
        Me.lbArtist.Location = New System.Drawing.Point(60, 1)
        Me.lbArtist.Margin = New System.Windows.Forms.Padding(0)
        Me.lbArtist.Name = "lbArtist"
        Me.lbArtist.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.lbArtist.Size = New System.Drawing.Size(131, 20)
        Me.lbArtist.TabIndex = 4
        Me.lbArtist.Text = "THIS IS THE ARTIST"
        Me.lbArtist.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbArtist.UseMnemonic = False
        '
        'GradientPanel1
        '
        Me.GradientPanel1.AutoSize = True
        Me.GradientPanel1.BackColor = System.Drawing.SystemColors.Control
        Me.GradientPanel1.BackColour1 = System.Drawing.Color.Black
        Me.GradientPanel1.BackColour2 = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.GradientPanel1.Controls.Add(Me.pbAlbumArt)
        Me.GradientPanel1.Controls.Add(Me.lbTitle)
        Me.GradientPanel1.Controls.Add(Me.lbArtist)
        Me.GradientPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GradientPanel1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GradientPanel1.Location = New System.Drawing.Point(0, 0)
        Me.GradientPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.GradientPanel1.Name = "GradientPanel1"
        Me.GradientPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.GradientPanel1.Size = New System.Drawing.Size(232, 61)
        Me.GradientPanel1.TabIndex = 6
        '
        'FormMessage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(232, 61)
        Me.Controls.Add(Me.GradientPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FormMessage"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "FormMessage"
        Me.TopMost = True
        CType(Me.pbAlbumArt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GradientPanel1.ResumeLayout(False)
        Me.GradientPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents pbAlbumArt As System.Windows.Forms.PictureBox
    Private WithEvents lbArtist As System.Windows.Forms.Label
    Private WithEvents lbTitle As System.Windows.Forms.Label
    Private WithEvents GradientPanel1 As garraVan.Evritec.Forms.Controls.GradientPanel
End Class
