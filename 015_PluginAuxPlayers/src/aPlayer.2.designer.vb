Imports garraVan.Evritec.Forms.Controls

Partial Class aPlayer
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(aPlayer))
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.lbRemainingTime = New System.Windows.Forms.Label()
        Me.cMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menOpenDBFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuOpenFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuClearPlayer = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbElapsedTime = New System.Windows.Forms.Label()
        Me.prBar = New JCS.Components.NeroBar()
        Me.butLoop = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butADD = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butPlay = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butStop = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.lbTitle = New System.Windows.Forms.Label()
        Me.lbTotalTime = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.panel1.SuspendLayout()
        Me.cMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'panel1
        '
        Me.panel1.AllowDrop = True
        Me.panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.panel1.Controls.Add(Me.lbRemainingTime)
        Me.panel1.Controls.Add(Me.lbElapsedTime)
        Me.panel1.Controls.Add(Me.prBar)
        Me.panel1.Controls.Add(Me.butLoop)
        Me.panel1.Controls.Add(Me.butADD)
        Me.panel1.Controls.Add(Me.butPlay)
        Me.panel1.Controls.Add(Me.butStop)
        Me.panel1.Controls.Add(Me.lbTitle)
        Me.panel1.Controls.Add(Me.lbTotalTime)
        Me.panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panel1.Location = New System.Drawing.Point(0, 0)
        Me.panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(500, 52)
        Me.panel1.TabIndex = 0
        '
        'lbRemainingTime
        '
        Me.lbRemainingTime.AllowDrop = True
        Me.lbRemainingTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbRemainingTime.AutoEllipsis = True
        Me.lbRemainingTime.ContextMenuStrip = Me.cMenu
        Me.lbRemainingTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbRemainingTime.ForeColor = System.Drawing.Color.DarkOrange
        Me.lbRemainingTime.Location = New System.Drawing.Point(224, 34)
        Me.lbRemainingTime.Margin = New System.Windows.Forms.Padding(0)
        Me.lbRemainingTime.Name = "lbRemainingTime"
        Me.lbRemainingTime.Size = New System.Drawing.Size(70, 15)
        Me.lbRemainingTime.TabIndex = 14
        Me.lbRemainingTime.Text = "00:00:00"
        Me.ToolTip1.SetToolTip(Me.lbRemainingTime, "Remaining time")
        Me.lbRemainingTime.UseMnemonic = False
        '
        'cMenu
        '
        Me.cMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menOpenDBFile, Me.menuOpenFile, Me.ToolStripSeparator1, Me.menuClearPlayer})
        Me.cMenu.Name = "cMenu"
        Me.cMenu.Size = New System.Drawing.Size(207, 76)
        '
        'menOpenDBFile
        '
        Me.menOpenDBFile.Image = My.Resources.Resources.file_down
        Me.menOpenDBFile.Name = "menOpenDBFile"
        Me.menOpenDBFile.Size = New System.Drawing.Size(206, 22)
        Me.menOpenDBFile.Text = "Open File From Database"
        '
        'menuOpenFile
        '
        Me.menuOpenFile.Image = My.Resources.Resources.file
        Me.menuOpenFile.Name = "menuOpenFile"
        Me.menuOpenFile.Size = New System.Drawing.Size(206, 22)
        Me.menuOpenFile.Text = "Open File"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(203, 6)
        '
        'menuClearPlayer
        '
        Me.menuClearPlayer.Name = "menuClearPlayer"
        Me.menuClearPlayer.Size = New System.Drawing.Size(206, 22)
        Me.menuClearPlayer.Text = "Clear Player"
        '
        'lbElapsedTime
        '
        Me.lbElapsedTime.AllowDrop = True
        Me.lbElapsedTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbElapsedTime.AutoEllipsis = True
        Me.lbElapsedTime.ContextMenuStrip = Me.cMenu
        Me.lbElapsedTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbElapsedTime.ForeColor = System.Drawing.Color.PeachPuff
        Me.lbElapsedTime.Location = New System.Drawing.Point(154, 34)
        Me.lbElapsedTime.Margin = New System.Windows.Forms.Padding(0)
        Me.lbElapsedTime.Name = "lbElapsedTime"
        Me.lbElapsedTime.Size = New System.Drawing.Size(70, 15)
        Me.lbElapsedTime.TabIndex = 13
        Me.lbElapsedTime.Text = "00:00:00"
        Me.ToolTip1.SetToolTip(Me.lbElapsedTime, "Elapsed time")
        Me.lbElapsedTime.UseMnemonic = False
        '
        'prBar
        '
        Me.prBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.prBar.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.prBar.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.prBar.BackColor = System.Drawing.Color.Transparent
        Me.prBar.ColorThresholds = True
        Me.prBar.GlowMode = JCS.Components.NeroBar.NeroBarGlowModes.Glow
        Me.prBar.Location = New System.Drawing.Point(154, 2)
        Me.prBar.Name = "prBar"
        Me.prBar.PercentageBasedOn = JCS.Components.NeroBar.NeroBarPercentageCalculationModes.MaxValue
        Me.prBar.Segment1Color = System.Drawing.Color.Gold
        Me.prBar.Segment2Color = System.Drawing.Color.LimeGreen
        Me.prBar.Segment3Color = System.Drawing.Color.Red
        Me.prBar.SegmentCount = JCS.Components.NeroBar.NeroBarSegments.Single
        Me.prBar.Size = New System.Drawing.Size(293, 10)
        Me.prBar.TabIndex = 11
        Me.prBar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butLoop
        '
        Me.butLoop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butLoop.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butLoop.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butLoop.BorderHover = True
        Me.butLoop.BorderHoverColor = System.Drawing.Color.Black
        Me.butLoop.BorderNormal = True
        Me.butLoop.BorderNormalColor = System.Drawing.Color.Black
        Me.butLoop.BorderSelectedColor = System.Drawing.Color.Black
        Me.butLoop.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.CheckButton
        Me.butLoop.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butLoop.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butLoop.ContextMenuStrip = Me.cMenu
        Me.butLoop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butLoop.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butLoop.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.butLoop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butLoop.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butLoop.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butLoop.Image = CType(resources.GetObject("butLoop.Image"), System.Drawing.Image)
        Me.butLoop.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butLoop.Location = New System.Drawing.Point(101, 1)
        Me.butLoop.Margin = New System.Windows.Forms.Padding(0)
        Me.butLoop.Name = "butLoop"
        Me.butLoop.Size = New System.Drawing.Size(50, 50)
        Me.butLoop.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.butLoop, "Loop")
        '
        'butADD
        '
        Me.butADD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butADD.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butADD.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butADD.BorderHover = True
        Me.butADD.BorderHoverColor = System.Drawing.Color.Black
        Me.butADD.BorderNormal = True
        Me.butADD.BorderNormalColor = System.Drawing.Color.Black
        Me.butADD.BorderSelectedColor = System.Drawing.Color.Black
        Me.butADD.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butADD.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butADD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butADD.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butADD.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.butADD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butADD.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butADD.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butADD.Image = CType(resources.GetObject("butADD.Image"), System.Drawing.Image)
        Me.butADD.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butADD.Location = New System.Drawing.Point(450, 1)
        Me.butADD.Margin = New System.Windows.Forms.Padding(0)
        Me.butADD.Name = "butADD"
        Me.butADD.Size = New System.Drawing.Size(50, 50)
        Me.butADD.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.butADD, "Load track")
        '
        'butPlay
        '
        Me.butPlay.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butPlay.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butPlay.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butPlay.BorderHover = True
        Me.butPlay.BorderHoverColor = System.Drawing.Color.Black
        Me.butPlay.BorderNormal = True
        Me.butPlay.BorderNormalColor = System.Drawing.Color.Black
        Me.butPlay.BorderSelectedColor = System.Drawing.Color.Black
        Me.butPlay.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butPlay.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butPlay.ContextMenuStrip = Me.cMenu
        Me.butPlay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butPlay.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butPlay.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.butPlay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butPlay.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butPlay.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butPlay.Image = CType(resources.GetObject("butPlay.Image"), System.Drawing.Image)
        Me.butPlay.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butPlay.Location = New System.Drawing.Point(51, 1)
        Me.butPlay.Margin = New System.Windows.Forms.Padding(0)
        Me.butPlay.Name = "butPlay"
        Me.butPlay.Size = New System.Drawing.Size(50, 50)
        Me.butPlay.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.butPlay, "Play")
        '
        'butStop
        '
        Me.butStop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butStop.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butStop.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butStop.BorderHover = True
        Me.butStop.BorderHoverColor = System.Drawing.Color.Black
        Me.butStop.BorderNormal = True
        Me.butStop.BorderNormalColor = System.Drawing.Color.Black
        Me.butStop.BorderSelectedColor = System.Drawing.Color.Black
        Me.butStop.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butStop.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butStop.ContextMenuStrip = Me.cMenu
        Me.butStop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butStop.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butStop.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.butStop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butStop.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butStop.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butStop.Image = CType(resources.GetObject("butStop.Image"), System.Drawing.Image)
        Me.butStop.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butStop.Location = New System.Drawing.Point(1, 1)
        Me.butStop.Margin = New System.Windows.Forms.Padding(0)
        Me.butStop.Name = "butStop"
        Me.butStop.Size = New System.Drawing.Size(50, 50)
        Me.butStop.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.butStop, "Stop")
        '
        'lbTitle
        '
        Me.lbTitle.AllowDrop = True
        Me.lbTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbTitle.AutoEllipsis = True
        Me.lbTitle.BackColor = System.Drawing.Color.Transparent
        Me.lbTitle.ContextMenuStrip = Me.cMenu
        Me.lbTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbTitle.ForeColor = System.Drawing.Color.GreenYellow
        Me.lbTitle.Location = New System.Drawing.Point(154, 15)
        Me.lbTitle.Name = "lbTitle"
        Me.lbTitle.Size = New System.Drawing.Size(293, 15)
        Me.lbTitle.TabIndex = 10
        Me.lbTitle.Text = "AUX PLAYER"
        Me.lbTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbTitle.UseMnemonic = False
        '
        'lbTotalTime
        '
        Me.lbTotalTime.AllowDrop = True
        Me.lbTotalTime.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbTotalTime.AutoEllipsis = True
        Me.lbTotalTime.ContextMenuStrip = Me.cMenu
        Me.lbTotalTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbTotalTime.ForeColor = System.Drawing.Color.Turquoise
        Me.lbTotalTime.Location = New System.Drawing.Point(294, 34)
        Me.lbTotalTime.Margin = New System.Windows.Forms.Padding(0)
        Me.lbTotalTime.Name = "lbTotalTime"
        Me.lbTotalTime.Size = New System.Drawing.Size(153, 15)
        Me.lbTotalTime.TabIndex = 12
        Me.lbTotalTime.Text = "00:00:00"
        Me.ToolTip1.SetToolTip(Me.lbTotalTime, "Total time")
        Me.lbTotalTime.UseMnemonic = False
        '
        'OpenFileDialog1
        '
        '
        'aPlayer
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.panel1)
        Me.Name = "aPlayer"
        Me.Size = New System.Drawing.Size(500, 52)
        Me.panel1.ResumeLayout(False)
        Me.cMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
