<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormNowPlaying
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormNowPlaying))
        Me.tbl1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbTITLENOW = New System.Windows.Forms.Label()
        Me.lbRemaining = New System.Windows.Forms.Label()
        Me.lbElapsed = New System.Windows.Forms.Label()
        Me.lbOutro = New System.Windows.Forms.Label()
        Me.lbIntroTXT = New System.Windows.Forms.Label()
        Me.lbIntro = New System.Windows.Forms.Label()
        Me.lbTitle = New System.Windows.Forms.Label()
        Me.lbArtist = New System.Windows.Forms.Label()
        Me.lbOutroTXT = New System.Windows.Forms.Label()
        Me.lbElapsedTXT = New System.Windows.Forms.Label()
        Me.lbRemainingTXT = New System.Windows.Forms.Label()
        Me.tbl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbl1
        '
        Me.tbl1.ColumnCount = 4
        Me.tbl1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.81203!))
        Me.tbl1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.06265!))
        Me.tbl1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.06266!))
        Me.tbl1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.06266!))
        Me.tbl1.Controls.Add(Me.Label5, 0, 8)
        Me.tbl1.Controls.Add(Me.Label4, 0, 9)
        Me.tbl1.Controls.Add(Me.Label3, 0, 7)
        Me.tbl1.Controls.Add(Me.Label2, 0, 6)
        Me.tbl1.Controls.Add(Me.Label1, 0, 5)
        Me.tbl1.Controls.Add(Me.lbTITLENOW, 0, 0)
        Me.tbl1.Controls.Add(Me.lbRemaining, 3, 4)
        Me.tbl1.Controls.Add(Me.lbElapsed, 2, 4)
        Me.tbl1.Controls.Add(Me.lbOutro, 1, 4)
        Me.tbl1.Controls.Add(Me.lbIntroTXT, 0, 3)
        Me.tbl1.Controls.Add(Me.lbIntro, 0, 4)
        Me.tbl1.Controls.Add(Me.lbTitle, 0, 2)
        Me.tbl1.Controls.Add(Me.lbArtist, 0, 1)
        Me.tbl1.Controls.Add(Me.lbOutroTXT, 1, 3)
        Me.tbl1.Controls.Add(Me.lbElapsedTXT, 2, 3)
        Me.tbl1.Controls.Add(Me.lbRemainingTXT, 3, 3)
        Me.tbl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbl1.Location = New System.Drawing.Point(0, 0)
        Me.tbl1.Margin = New System.Windows.Forms.Padding(1)
        Me.tbl1.Name = "tbl1"
        Me.tbl1.RowCount = 10
        Me.tbl1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tbl1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28594!))
        Me.tbl1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28594!))
        Me.tbl1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tbl1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28576!))
        Me.tbl1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tbl1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28594!))
        Me.tbl1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28452!))
        Me.tbl1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28594!))
        Me.tbl1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28594!))
        Me.tbl1.Size = New System.Drawing.Size(624, 442)
        Me.tbl1.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoEllipsis = True
        Me.tbl1.SetColumnSpan(Me.Label5, 4)
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(0, 339)
        Me.Label5.Margin = New System.Windows.Forms.Padding(0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(624, 51)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "NEXT ARTIST - TITLE"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.UseMnemonic = False
        '
        'Label4
        '
        Me.Label4.AutoEllipsis = True
        Me.tbl1.SetColumnSpan(Me.Label4, 4)
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(0, 390)
        Me.Label4.Margin = New System.Windows.Forms.Padding(0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(624, 52)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "NEXT ARTIST - TITLE"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.UseMnemonic = False
        '
        'Label3
        '
        Me.Label3.AutoEllipsis = True
        Me.tbl1.SetColumnSpan(Me.Label3, 4)
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(0, 289)
        Me.Label3.Margin = New System.Windows.Forms.Padding(0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(624, 50)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "NEXT ARTIST - TITLE"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.UseMnemonic = False
        '
        'Label2
        '
        Me.Label2.AutoEllipsis = True
        Me.tbl1.SetColumnSpan(Me.Label2, 4)
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(0, 238)
        Me.Label2.Margin = New System.Windows.Forms.Padding(0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(624, 51)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "NEXT ARTIST - TITLE"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.UseMnemonic = False
        '
        'Label1
        '
        Me.Label1.AutoEllipsis = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(27, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.tbl1.SetColumnSpan(Me.Label1, 4)
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 208)
        Me.Label1.Margin = New System.Windows.Forms.Padding(0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(624, 30)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "NEXT"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label1.UseMnemonic = False
        '
        'lbTITLENOW
        '
        Me.lbTITLENOW.AutoEllipsis = True
        Me.lbTITLENOW.BackColor = System.Drawing.Color.FromArgb(CType(CType(27, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.tbl1.SetColumnSpan(Me.lbTITLENOW, 4)
        Me.lbTITLENOW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbTITLENOW.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTITLENOW.ForeColor = System.Drawing.Color.White
        Me.lbTITLENOW.Location = New System.Drawing.Point(0, 0)
        Me.lbTITLENOW.Margin = New System.Windows.Forms.Padding(0)
        Me.lbTITLENOW.Name = "lbTITLENOW"
        Me.lbTITLENOW.Size = New System.Drawing.Size(624, 30)
        Me.lbTITLENOW.TabIndex = 10
        Me.lbTITLENOW.Text = "NOW PLAYING"
        Me.lbTITLENOW.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbTITLENOW.UseMnemonic = False
        '
        'lbRemaining
        '
        Me.lbRemaining.AutoEllipsis = True
        Me.lbRemaining.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbRemaining.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbRemaining.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRemaining.ForeColor = System.Drawing.Color.GreenYellow
        Me.lbRemaining.Location = New System.Drawing.Point(467, 158)
        Me.lbRemaining.Margin = New System.Windows.Forms.Padding(1)
        Me.lbRemaining.Name = "lbRemaining"
        Me.lbRemaining.Size = New System.Drawing.Size(156, 49)
        Me.lbRemaining.TabIndex = 9
        Me.lbRemaining.Text = "00:00"
        Me.lbRemaining.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbRemaining.UseMnemonic = False
        '
        'lbElapsed
        '
        Me.lbElapsed.AutoEllipsis = True
        Me.lbElapsed.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbElapsed.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbElapsed.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbElapsed.ForeColor = System.Drawing.Color.GreenYellow
        Me.lbElapsed.Location = New System.Drawing.Point(311, 158)
        Me.lbElapsed.Margin = New System.Windows.Forms.Padding(1)
        Me.lbElapsed.Name = "lbElapsed"
        Me.lbElapsed.Size = New System.Drawing.Size(154, 49)
        Me.lbElapsed.TabIndex = 8
        Me.lbElapsed.Text = "00:00"
        Me.lbElapsed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbElapsed.UseMnemonic = False
        '
        'lbOutro
        '
        Me.lbOutro.AutoEllipsis = True
        Me.lbOutro.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbOutro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbOutro.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbOutro.ForeColor = System.Drawing.Color.GreenYellow
        Me.lbOutro.Location = New System.Drawing.Point(155, 158)
        Me.lbOutro.Margin = New System.Windows.Forms.Padding(1)
        Me.lbOutro.Name = "lbOutro"
        Me.lbOutro.Size = New System.Drawing.Size(154, 49)
        Me.lbOutro.TabIndex = 7
        Me.lbOutro.Text = "00:00"
        Me.lbOutro.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbOutro.UseMnemonic = False
        '
        'lbIntroTXT
        '
        Me.lbIntroTXT.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.lbIntroTXT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbIntroTXT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbIntroTXT.ForeColor = System.Drawing.Color.AliceBlue
        Me.lbIntroTXT.Location = New System.Drawing.Point(1, 133)
        Me.lbIntroTXT.Margin = New System.Windows.Forms.Padding(1)
        Me.lbIntroTXT.Name = "lbIntroTXT"
        Me.lbIntroTXT.Size = New System.Drawing.Size(152, 23)
        Me.lbIntroTXT.TabIndex = 3
        Me.lbIntroTXT.Text = "INTRO"
        Me.lbIntroTXT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbIntroTXT.UseMnemonic = False
        '
        'lbIntro
        '
        Me.lbIntro.AutoEllipsis = True
        Me.lbIntro.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbIntro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbIntro.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbIntro.ForeColor = System.Drawing.Color.GreenYellow
        Me.lbIntro.Location = New System.Drawing.Point(1, 158)
        Me.lbIntro.Margin = New System.Windows.Forms.Padding(1)
        Me.lbIntro.Name = "lbIntro"
        Me.lbIntro.Size = New System.Drawing.Size(152, 49)
        Me.lbIntro.TabIndex = 2
        Me.lbIntro.Text = "00:00"
        Me.lbIntro.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbIntro.UseMnemonic = False
        '
        'lbTitle
        '
        Me.lbTitle.AutoEllipsis = True
        Me.lbTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(33, Byte), Integer))
        Me.tbl1.SetColumnSpan(Me.lbTitle, 4)
        Me.lbTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTitle.ForeColor = System.Drawing.Color.Gold
        Me.lbTitle.Location = New System.Drawing.Point(0, 81)
        Me.lbTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.lbTitle.Name = "lbTitle"
        Me.lbTitle.Size = New System.Drawing.Size(624, 51)
        Me.lbTitle.TabIndex = 1
        Me.lbTitle.Text = "NOW PLAYING TITLE"
        Me.lbTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbTitle.UseMnemonic = False
        '
        'lbArtist
        '
        Me.lbArtist.AutoEllipsis = True
        Me.lbArtist.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(24, Byte), Integer), CType(CType(29, Byte), Integer))
        Me.tbl1.SetColumnSpan(Me.lbArtist, 4)
        Me.lbArtist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbArtist.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbArtist.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.lbArtist.Location = New System.Drawing.Point(0, 30)
        Me.lbArtist.Margin = New System.Windows.Forms.Padding(0)
        Me.lbArtist.Name = "lbArtist"
        Me.lbArtist.Size = New System.Drawing.Size(624, 51)
        Me.lbArtist.TabIndex = 0
        Me.lbArtist.Text = "NOW PLAYING ARTIST"
        Me.lbArtist.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbArtist.UseMnemonic = False
        '
        'lbOutroTXT
        '
        Me.lbOutroTXT.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.lbOutroTXT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbOutroTXT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbOutroTXT.ForeColor = System.Drawing.Color.AliceBlue
        Me.lbOutroTXT.Location = New System.Drawing.Point(155, 133)
        Me.lbOutroTXT.Margin = New System.Windows.Forms.Padding(1)
        Me.lbOutroTXT.Name = "lbOutroTXT"
        Me.lbOutroTXT.Size = New System.Drawing.Size(154, 23)
        Me.lbOutroTXT.TabIndex = 6
        Me.lbOutroTXT.Text = "OUTRO"
        Me.lbOutroTXT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbOutroTXT.UseMnemonic = False
        '
        'lbElapsedTXT
        '
        Me.lbElapsedTXT.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.lbElapsedTXT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbElapsedTXT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbElapsedTXT.ForeColor = System.Drawing.Color.AliceBlue
        Me.lbElapsedTXT.Location = New System.Drawing.Point(311, 133)
        Me.lbElapsedTXT.Margin = New System.Windows.Forms.Padding(1)
        Me.lbElapsedTXT.Name = "lbElapsedTXT"
        Me.lbElapsedTXT.Size = New System.Drawing.Size(154, 23)
        Me.lbElapsedTXT.TabIndex = 4
        Me.lbElapsedTXT.Text = "ELAPSED"
        Me.lbElapsedTXT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbElapsedTXT.UseMnemonic = False
        '
        'lbRemainingTXT
        '
        Me.lbRemainingTXT.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.lbRemainingTXT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbRemainingTXT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRemainingTXT.ForeColor = System.Drawing.Color.AliceBlue
        Me.lbRemainingTXT.Location = New System.Drawing.Point(467, 133)
        Me.lbRemainingTXT.Margin = New System.Windows.Forms.Padding(1)
        Me.lbRemainingTXT.Name = "lbRemainingTXT"
        Me.lbRemainingTXT.Size = New System.Drawing.Size(156, 23)
        Me.lbRemainingTXT.TabIndex = 5
        Me.lbRemainingTXT.Text = "REMAINING"
        Me.lbRemainingTXT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbRemainingTXT.UseMnemonic = False
        '
        'FormNowPlaying
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(624, 442)
        Me.Controls.Add(Me.tbl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormNowPlaying"
        Me.Text = "Now Playing"
        Me.tbl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents tbl1 As TableLayoutPanel
    Private WithEvents lbArtist As Label
    Private WithEvents lbTitle As Label
    Private WithEvents lbRemainingTXT As Label
    Private WithEvents lbElapsedTXT As Label
    Private WithEvents lbIntroTXT As Label
    Private WithEvents lbIntro As Label
    Private WithEvents lbOutroTXT As Label
    Private WithEvents lbRemaining As Label
    Private WithEvents lbElapsed As Label
    Private WithEvents lbOutro As Label
    Private WithEvents lbTITLENOW As Label
    Private WithEvents Label1 As Label
    Private WithEvents Label5 As Label
    Private WithEvents Label4 As Label
    Private WithEvents Label3 As Label
    Private WithEvents Label2 As Label
End Class
