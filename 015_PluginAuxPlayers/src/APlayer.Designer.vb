Partial Class APlayer
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(APlayer))
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.lbRemainingTime = New System.Windows.Forms.Label()
        Me.cMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menOpenDBFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuOpenFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuClearPlayer = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbElapsedTime = New System.Windows.Forms.Label()
        Me.prBar = New JCS.Components.NeroBar()
        Me.ButLoop = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butADD = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.ButPlay = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.ButStop = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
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
        Me.panel1.Controls.Add(Me.ButLoop)
        Me.panel1.Controls.Add(Me.butADD)
        Me.panel1.Controls.Add(Me.ButPlay)
        Me.panel1.Controls.Add(Me.ButStop)
        Me.panel1.Controls.Add(Me.lbTitle)
        Me.panel1.Controls.Add(Me.lbTotalTime)
        Me.panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panel1.Location = New System.Drawing.Point(0, 0)
        Me.panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(600, 52)
        Me.panel1.TabIndex = 0
        '
        'lbRemainingTime
        '
        Me.lbRemainingTime.AccessibleName = "Remaining Time"
        Me.lbRemainingTime.AllowDrop = True
        Me.lbRemainingTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbRemainingTime.AutoEllipsis = True
        Me.lbRemainingTime.ContextMenuStrip = Me.cMenu
        Me.lbRemainingTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbRemainingTime.ForeColor = System.Drawing.Color.DarkOrange
        Me.lbRemainingTime.Location = New System.Drawing.Point(222, 34)
        Me.lbRemainingTime.Margin = New System.Windows.Forms.Padding(0)
        Me.lbRemainingTime.Name = "lbRemainingTime"
        Me.lbRemainingTime.Size = New System.Drawing.Size(70, 15)
        Me.lbRemainingTime.TabIndex = 80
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
        Me.lbElapsedTime.AccessibleName = "Elapsed time"
        Me.lbElapsedTime.AllowDrop = True
        Me.lbElapsedTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbElapsedTime.AutoEllipsis = True
        Me.lbElapsedTime.ContextMenuStrip = Me.cMenu
        Me.lbElapsedTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbElapsedTime.ForeColor = System.Drawing.Color.PeachPuff
        Me.lbElapsedTime.Location = New System.Drawing.Point(152, 34)
        Me.lbElapsedTime.Margin = New System.Windows.Forms.Padding(0)
        Me.lbElapsedTime.Name = "lbElapsedTime"
        Me.lbElapsedTime.Size = New System.Drawing.Size(70, 15)
        Me.lbElapsedTime.TabIndex = 70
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
        Me.prBar.GlowMode = JCS.Components.NeroBar.NeroBarGlowModes.SegmentSwitch
        Me.prBar.Location = New System.Drawing.Point(154, 2)
        Me.prBar.Name = "prBar"
        Me.prBar.PercentageBasedOn = JCS.Components.NeroBar.NeroBarPercentageCalculationModes.ProgressMaximum
        Me.prBar.Segment1Color = System.Drawing.Color.Gold
        Me.prBar.Segment2Color = System.Drawing.Color.LimeGreen
        Me.prBar.Segment3Color = System.Drawing.Color.Red
        Me.prBar.SegmentCount = JCS.Components.NeroBar.NeroBarSegments.SegmentsPlayer
        Me.prBar.Size = New System.Drawing.Size(393, 10)
        Me.prBar.TabIndex = 50
        Me.prBar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButLoop
        '
        Me.ButLoop.AccessibleName = "Loop Aux Player"
        Me.ButLoop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButLoop.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.ButLoop.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.ButLoop.BorderHover = True
        Me.ButLoop.BorderHoverColor = System.Drawing.Color.Black
        Me.ButLoop.BorderNormal = True
        Me.ButLoop.BorderNormalColor = System.Drawing.Color.Black
        Me.ButLoop.BorderSelectedColor = System.Drawing.Color.Black
        Me.ButLoop.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.Toggle
        Me.ButLoop.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.ButLoop.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.ButLoop.ContextMenuStrip = Me.cMenu
        Me.ButLoop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButLoop.DialogResult = System.Windows.Forms.DialogResult.None
        Me.ButLoop.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButLoop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ButLoop.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButLoop.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.ButLoop.Image = CType(resources.GetObject("ButLoop.Image"), System.Drawing.Image)
        Me.ButLoop.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ButLoop.Location = New System.Drawing.Point(101, 1)
        Me.ButLoop.Margin = New System.Windows.Forms.Padding(0)
        Me.ButLoop.Name = "ButLoop"
        Me.ButLoop.Size = New System.Drawing.Size(50, 50)
        Me.ButLoop.TabIndex = 40
        Me.ToolTip1.SetToolTip(Me.ButLoop, "Loop")
        '
        'butADD
        '
        Me.butADD.AccessibleDescription = "Load track into aux player"
        Me.butADD.AccessibleName = "Load Track"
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
        Me.butADD.Location = New System.Drawing.Point(550, 1)
        Me.butADD.Margin = New System.Windows.Forms.Padding(0)
        Me.butADD.Name = "butADD"
        Me.butADD.Size = New System.Drawing.Size(50, 50)
        Me.butADD.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.butADD, "Load track")
        '
        'ButPlay
        '
        Me.ButPlay.AccessibleName = "Play Aux Player"
        Me.ButPlay.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButPlay.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.ButPlay.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.ButPlay.BorderHover = True
        Me.ButPlay.BorderHoverColor = System.Drawing.Color.Black
        Me.ButPlay.BorderNormal = True
        Me.ButPlay.BorderNormalColor = System.Drawing.Color.Black
        Me.ButPlay.BorderSelectedColor = System.Drawing.Color.Black
        Me.ButPlay.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.ButPlay.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.ButPlay.ContextMenuStrip = Me.cMenu
        Me.ButPlay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButPlay.DialogResult = System.Windows.Forms.DialogResult.None
        Me.ButPlay.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButPlay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ButPlay.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButPlay.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.ButPlay.Image = CType(resources.GetObject("ButPlay.Image"), System.Drawing.Image)
        Me.ButPlay.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ButPlay.Location = New System.Drawing.Point(51, 1)
        Me.ButPlay.Margin = New System.Windows.Forms.Padding(0)
        Me.ButPlay.Name = "ButPlay"
        Me.ButPlay.Size = New System.Drawing.Size(50, 50)
        Me.ButPlay.TabIndex = 30
        Me.ToolTip1.SetToolTip(Me.ButPlay, "Play")
        '
        'ButStop
        '
        Me.ButStop.AccessibleDescription = "Stop Auxiliary Player"
        Me.ButStop.AccessibleName = "Stop Aux Player"
        Me.ButStop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButStop.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.ButStop.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.ButStop.BorderHover = True
        Me.ButStop.BorderHoverColor = System.Drawing.Color.Black
        Me.ButStop.BorderNormal = True
        Me.ButStop.BorderNormalColor = System.Drawing.Color.Black
        Me.ButStop.BorderSelectedColor = System.Drawing.Color.Black
        Me.ButStop.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.ButStop.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.ButStop.ContextMenuStrip = Me.cMenu
        Me.ButStop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButStop.DialogResult = System.Windows.Forms.DialogResult.None
        Me.ButStop.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButStop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ButStop.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButStop.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.ButStop.Image = CType(resources.GetObject("ButStop.Image"), System.Drawing.Image)
        Me.ButStop.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ButStop.Location = New System.Drawing.Point(1, 1)
        Me.ButStop.Margin = New System.Windows.Forms.Padding(0)
        Me.ButStop.Name = "ButStop"
        Me.ButStop.Size = New System.Drawing.Size(50, 50)
        Me.ButStop.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.ButStop, "Stop")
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
        Me.lbTitle.Size = New System.Drawing.Size(393, 15)
        Me.lbTitle.TabIndex = 60
        Me.lbTitle.Text = "AUX PLAYER"
        Me.lbTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbTitle.UseMnemonic = False
        '
        'lbTotalTime
        '
        Me.lbTotalTime.AccessibleName = "Duration"
        Me.lbTotalTime.AllowDrop = True
        Me.lbTotalTime.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbTotalTime.AutoEllipsis = True
        Me.lbTotalTime.ContextMenuStrip = Me.cMenu
        Me.lbTotalTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbTotalTime.ForeColor = System.Drawing.Color.Turquoise
        Me.lbTotalTime.Location = New System.Drawing.Point(292, 34)
        Me.lbTotalTime.Margin = New System.Windows.Forms.Padding(0)
        Me.lbTotalTime.Name = "lbTotalTime"
        Me.lbTotalTime.Size = New System.Drawing.Size(255, 15)
        Me.lbTotalTime.TabIndex = 90
        Me.lbTotalTime.Text = "00:00:00"
        Me.ToolTip1.SetToolTip(Me.lbTotalTime, "Total time")
        Me.lbTotalTime.UseMnemonic = False
        '
        'APlayer
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.panel1)
        Me.Name = "aPlayer"
        Me.Size = New System.Drawing.Size(600, 52)
        Me.panel1.ResumeLayout(False)
        Me.cMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents butADD As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents lbTotalTime As Label
    Private WithEvents prBar As JCS.Components.NeroBar
    Private WithEvents lbTitle As Label
    Private WithEvents ButLoop As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents ButPlay As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents ButStop As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents panel1 As Panel
    Private WithEvents OpenFileDialog1 As OpenFileDialog
    Private WithEvents cMenu As ContextMenuStrip
    Private WithEvents lbElapsedTime As Label
    Private WithEvents lbRemainingTime As Label
    Friend WithEvents ToolTip1 As ToolTip
    Private WithEvents menOpenDBFile As ToolStripMenuItem
    Private WithEvents menuOpenFile As ToolStripMenuItem
    Private WithEvents menuClearPlayer As ToolStripMenuItem
    Private WithEvents ToolStripSeparator1 As ToolStripSeparator
End Class
