<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlList
    Inherits System.Windows.Forms.UserControl

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ControlList))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.butShuffle = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butFull = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butInsert = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butAssist = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butAutoDJ = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butReplace = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butClear = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butInput = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butLoadPlayList = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butSavePlayList = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.dtSearch = New System.Windows.Forms.DataGridView()
        Me.cPlay = New System.Windows.Forms.DataGridViewImageColumn()
        Me.cNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cArtist = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cTitle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cSweeper = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cVT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cIntro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cDuration = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cEta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cDelete = New System.Windows.Forms.DataGridViewImageColumn()
        Me.cID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.playlistTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.tableLayoutPanel1.SuspendLayout()
        CType(Me.dtSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tableLayoutPanel1
        '
        Me.tableLayoutPanel1.ColumnCount = 10
        Me.tableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66666!))
        Me.tableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66666!))
        Me.tableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66666!))
        Me.tableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66666!))
        Me.tableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66666!))
        Me.tableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 67.0!))
        Me.tableLayoutPanel1.Controls.Add(Me.butShuffle, 6, 0)
        Me.tableLayoutPanel1.Controls.Add(Me.butFull, 9, 0)
        Me.tableLayoutPanel1.Controls.Add(Me.butInsert, 2, 0)
        Me.tableLayoutPanel1.Controls.Add(Me.butAssist, 1, 0)
        Me.tableLayoutPanel1.Controls.Add(Me.butAutoDJ, 0, 0)
        Me.tableLayoutPanel1.Controls.Add(Me.butReplace, 3, 0)
        Me.tableLayoutPanel1.Controls.Add(Me.butClear, 4, 0)
        Me.tableLayoutPanel1.Controls.Add(Me.butInput, 5, 0)
        Me.tableLayoutPanel1.Controls.Add(Me.butLoadPlayList, 7, 0)
        Me.tableLayoutPanel1.Controls.Add(Me.butSavePlayList, 8, 0)
        Me.tableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tableLayoutPanel1.Location = New System.Drawing.Point(0, 450)
        Me.tableLayoutPanel1.Name = "tableLayoutPanel1"
        Me.tableLayoutPanel1.RowCount = 1
        Me.tableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tableLayoutPanel1.Size = New System.Drawing.Size(643, 50)
        Me.tableLayoutPanel1.TabIndex = 0
        '
        'butShuffle
        '
        Me.butShuffle.AccessibleName = "SHUFFLE"
        Me.butShuffle.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butShuffle.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butShuffle.BorderHover = True
        Me.butShuffle.BorderHoverColor = System.Drawing.Color.Black
        Me.butShuffle.BorderNormal = True
        Me.butShuffle.BorderNormalColor = System.Drawing.Color.Black
        Me.butShuffle.BorderSelectedColor = System.Drawing.Color.Black
        Me.butShuffle.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butShuffle.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butShuffle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butShuffle.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butShuffle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butShuffle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.butShuffle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butShuffle.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butShuffle.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butShuffle.Image = CType(resources.GetObject("butShuffle.Image"), System.Drawing.Image)
        Me.butShuffle.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butShuffle.Location = New System.Drawing.Point(421, 0)
        Me.butShuffle.Margin = New System.Windows.Forms.Padding(0)
        Me.butShuffle.Name = "butShuffle"
        Me.butShuffle.Size = New System.Drawing.Size(50, 50)
        Me.butShuffle.TabIndex = 593
        Me.playlistTips.SetToolTip(Me.butShuffle, "Shuffle playlist")
        Me.butShuffle.ToolTipText = "Shuffle playlist"
        '
        'butFull
        '
        Me.butFull.AccessibleName = "FULL SCREEN PLAYLIST"
        Me.butFull.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butFull.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butFull.BorderHover = True
        Me.butFull.BorderHoverColor = System.Drawing.Color.Black
        Me.butFull.BorderNormal = True
        Me.butFull.BorderNormalColor = System.Drawing.Color.Black
        Me.butFull.BorderSelectedColor = System.Drawing.Color.Black
        Me.butFull.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butFull.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butFull.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butFull.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butFull.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butFull.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.butFull.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butFull.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butFull.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butFull.Location = New System.Drawing.Point(571, 0)
        Me.butFull.Margin = New System.Windows.Forms.Padding(0)
        Me.butFull.Name = "butFull"
        Me.butFull.SelectedColor1 = System.Drawing.Color.DarkGreen
        Me.butFull.SelectedColor2 = System.Drawing.Color.ForestGreen
        Me.butFull.SelectedHoverColor1 = System.Drawing.Color.DarkGreen
        Me.butFull.SelectedHoverColor2 = System.Drawing.Color.YellowGreen
        Me.butFull.Size = New System.Drawing.Size(72, 50)
        Me.butFull.TabIndex = 591
        Me.butFull.Text = ">"
        Me.playlistTips.SetToolTip(Me.butFull, "Expand playlist")
        Me.butFull.ToolTipText = "Full screen playlist"
        '
        'butInsert
        '
        Me.butInsert.AccessibleDescription = "INSERT MODE"
        Me.butInsert.AccessibleName = "INSERT"
        Me.butInsert.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butInsert.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butInsert.BorderHover = True
        Me.butInsert.BorderHoverColor = System.Drawing.Color.Black
        Me.butInsert.BorderNormal = True
        Me.butInsert.BorderNormalColor = System.Drawing.Color.Black
        Me.butInsert.BorderSelectedColor = System.Drawing.Color.Black
        Me.butInsert.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.Radio
        Me.butInsert.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butInsert.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butInsert.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butInsert.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butInsert.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butInsert.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.butInsert.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butInsert.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butInsert.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butInsert.Location = New System.Drawing.Point(141, 0)
        Me.butInsert.Margin = New System.Windows.Forms.Padding(0)
        Me.butInsert.Name = "butInsert"
        Me.butInsert.OptionGroup = 55
        Me.butInsert.Selected = True
        Me.butInsert.SelectedColor1 = System.Drawing.Color.DarkSlateGray
        Me.butInsert.SelectedColor2 = System.Drawing.Color.CornflowerBlue
        Me.butInsert.SelectedHoverColor1 = System.Drawing.Color.DarkGreen
        Me.butInsert.SelectedHoverColor2 = System.Drawing.Color.YellowGreen
        Me.butInsert.Size = New System.Drawing.Size(70, 50)
        Me.butInsert.TabIndex = 587
        Me.butInsert.Text = "INSERT"
        Me.playlistTips.SetToolTip(Me.butInsert, "Insert dragged track")
        Me.butInsert.ToolTipText = "Insert mode"
        '
        'butAssist
        '
        Me.butAssist.AccessibleDescription = "Switch between playing the playlist automatically or manually"
        Me.butAssist.AccessibleName = "AUTOMATE/ASSISTED"
        Me.butAssist.BackColor1 = System.Drawing.Color.DarkGreen
        Me.butAssist.BackColor2 = System.Drawing.Color.ForestGreen
        Me.butAssist.BorderHover = True
        Me.butAssist.BorderHoverColor = System.Drawing.Color.Black
        Me.butAssist.BorderNormal = True
        Me.butAssist.BorderNormalColor = System.Drawing.Color.Black
        Me.butAssist.BorderSelectedColor = System.Drawing.Color.Black
        Me.butAssist.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.Toggle
        Me.butAssist.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butAssist.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butAssist.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butAssist.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butAssist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butAssist.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.butAssist.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butAssist.HoverColor1 = System.Drawing.Color.DarkGreen
        Me.butAssist.HoverColor2 = System.Drawing.Color.YellowGreen
        Me.butAssist.Location = New System.Drawing.Point(71, 0)
        Me.butAssist.Margin = New System.Windows.Forms.Padding(0)
        Me.butAssist.Name = "butAssist"
        Me.butAssist.Selected = True
        Me.butAssist.SelectedColor1 = System.Drawing.Color.Maroon
        Me.butAssist.SelectedColor2 = System.Drawing.Color.IndianRed
        Me.butAssist.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butAssist.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butAssist.Size = New System.Drawing.Size(70, 50)
        Me.butAssist.TabIndex = 586
        Me.butAssist.Text = "AUTOMATED"
        Me.playlistTips.SetToolTip(Me.butAssist, "Enable/Disable auto playlist advance")
        Me.butAssist.ToolTipText = "Manual or automatic playlist playback"
        '
        'butAutoDJ
        '
        Me.butAutoDJ.AccessibleDescription = "Switch between AutoDJ and Manual mode"
        Me.butAutoDJ.AccessibleName = "MANUAL/AUTODJ"
        Me.butAutoDJ.BackColor1 = System.Drawing.Color.Maroon
        Me.butAutoDJ.BackColor2 = System.Drawing.Color.IndianRed
        Me.butAutoDJ.BorderHover = True
        Me.butAutoDJ.BorderHoverColor = System.Drawing.Color.Black
        Me.butAutoDJ.BorderNormal = True
        Me.butAutoDJ.BorderNormalColor = System.Drawing.Color.Black
        Me.butAutoDJ.BorderSelectedColor = System.Drawing.Color.Black
        Me.butAutoDJ.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.Toggle
        Me.butAutoDJ.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butAutoDJ.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butAutoDJ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butAutoDJ.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butAutoDJ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butAutoDJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.butAutoDJ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butAutoDJ.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butAutoDJ.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butAutoDJ.Location = New System.Drawing.Point(0, 0)
        Me.butAutoDJ.Margin = New System.Windows.Forms.Padding(0)
        Me.butAutoDJ.Name = "butAutoDJ"
        Me.butAutoDJ.SelectedColor1 = System.Drawing.Color.DarkGreen
        Me.butAutoDJ.SelectedColor2 = System.Drawing.Color.ForestGreen
        Me.butAutoDJ.SelectedHoverColor1 = System.Drawing.Color.DarkGreen
        Me.butAutoDJ.SelectedHoverColor2 = System.Drawing.Color.YellowGreen
        Me.butAutoDJ.Size = New System.Drawing.Size(71, 50)
        Me.butAutoDJ.TabIndex = 580
        Me.butAutoDJ.Text = "MANUAL"
        Me.playlistTips.SetToolTip(Me.butAutoDJ, "Enable/Disable automatic playlist generation")
        Me.butAutoDJ.ToolTipText = "Enable or disable AutoDJ playlist generation"
        '
        'butReplace
        '
        Me.butReplace.AccessibleDescription = "REPLACE MODE"
        Me.butReplace.AccessibleName = "REPLACE"
        Me.butReplace.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butReplace.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butReplace.BorderHover = True
        Me.butReplace.BorderHoverColor = System.Drawing.Color.Black
        Me.butReplace.BorderNormal = True
        Me.butReplace.BorderNormalColor = System.Drawing.Color.Black
        Me.butReplace.BorderSelectedColor = System.Drawing.Color.Black
        Me.butReplace.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.Radio
        Me.butReplace.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butReplace.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butReplace.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butReplace.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butReplace.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butReplace.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.butReplace.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butReplace.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butReplace.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butReplace.Location = New System.Drawing.Point(211, 0)
        Me.butReplace.Margin = New System.Windows.Forms.Padding(0)
        Me.butReplace.Name = "butReplace"
        Me.butReplace.OptionGroup = 55
        Me.butReplace.SelectedColor1 = System.Drawing.Color.DarkSlateGray
        Me.butReplace.SelectedColor2 = System.Drawing.Color.CornflowerBlue
        Me.butReplace.SelectedHoverColor1 = System.Drawing.Color.DarkGreen
        Me.butReplace.SelectedHoverColor2 = System.Drawing.Color.YellowGreen
        Me.butReplace.Size = New System.Drawing.Size(70, 50)
        Me.butReplace.TabIndex = 588
        Me.butReplace.Text = "REPLACE"
        Me.playlistTips.SetToolTip(Me.butReplace, "Replace dragged track")
        Me.butReplace.ToolTipText = "Replace mode"
        '
        'butClear
        '
        Me.butClear.AccessibleName = "CLEAR PLAYLIST"
        Me.butClear.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butClear.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butClear.BorderHover = True
        Me.butClear.BorderHoverColor = System.Drawing.Color.Black
        Me.butClear.BorderNormal = True
        Me.butClear.BorderNormalColor = System.Drawing.Color.Black
        Me.butClear.BorderSelectedColor = System.Drawing.Color.Black
        Me.butClear.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butClear.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butClear.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butClear.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butClear.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butClear.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.butClear.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butClear.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butClear.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butClear.Location = New System.Drawing.Point(281, 0)
        Me.butClear.Margin = New System.Windows.Forms.Padding(0)
        Me.butClear.Name = "butClear"
        Me.butClear.SelectedColor1 = System.Drawing.Color.OrangeRed
        Me.butClear.SelectedColor2 = System.Drawing.Color.Coral
        Me.butClear.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butClear.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butClear.Size = New System.Drawing.Size(70, 50)
        Me.butClear.TabIndex = 589
        Me.butClear.Text = "CLEAR"
        Me.playlistTips.SetToolTip(Me.butClear, "Clear curent playlist")
        Me.butClear.ToolTipText = "Clear playlist"
        '
        'butInput
        '
        Me.butInput.AccessibleName = "INPUT"
        Me.butInput.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butInput.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butInput.BorderHover = True
        Me.butInput.BorderHoverColor = System.Drawing.Color.Black
        Me.butInput.BorderNormal = True
        Me.butInput.BorderNormalColor = System.Drawing.Color.Black
        Me.butInput.BorderSelectedColor = System.Drawing.Color.Black
        Me.butInput.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.Toggle
        Me.butInput.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butInput.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butInput.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butInput.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butInput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butInput.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.butInput.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butInput.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butInput.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butInput.Location = New System.Drawing.Point(351, 0)
        Me.butInput.Margin = New System.Windows.Forms.Padding(0)
        Me.butInput.Name = "butInput"
        Me.butInput.SelectedColor1 = System.Drawing.Color.DarkGreen
        Me.butInput.SelectedColor2 = System.Drawing.Color.ForestGreen
        Me.butInput.SelectedHoverColor1 = System.Drawing.Color.DarkGreen
        Me.butInput.SelectedHoverColor2 = System.Drawing.Color.YellowGreen
        Me.butInput.Size = New System.Drawing.Size(70, 50)
        Me.butInput.TabIndex = 590
        Me.butInput.Text = "INPUT"
        Me.playlistTips.SetToolTip(Me.butInput, "Enable/Disable soundcard input")
        Me.butInput.ToolTipText = "Enable/Disable audio input"
        '
        'butLoadPlayList
        '
        Me.butLoadPlayList.AccessibleName = "OPEN PLAYLIST"
        Me.butLoadPlayList.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butLoadPlayList.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butLoadPlayList.BorderHover = True
        Me.butLoadPlayList.BorderHoverColor = System.Drawing.Color.Black
        Me.butLoadPlayList.BorderNormal = True
        Me.butLoadPlayList.BorderNormalColor = System.Drawing.Color.Black
        Me.butLoadPlayList.BorderSelectedColor = System.Drawing.Color.Black
        Me.butLoadPlayList.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butLoadPlayList.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butLoadPlayList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butLoadPlayList.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butLoadPlayList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butLoadPlayList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.butLoadPlayList.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butLoadPlayList.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butLoadPlayList.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butLoadPlayList.Image = CType(resources.GetObject("butLoadPlayList.Image"), System.Drawing.Image)
        Me.butLoadPlayList.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butLoadPlayList.Location = New System.Drawing.Point(471, 0)
        Me.butLoadPlayList.Margin = New System.Windows.Forms.Padding(0)
        Me.butLoadPlayList.Name = "butLoadPlayList"
        Me.butLoadPlayList.Size = New System.Drawing.Size(50, 50)
        Me.butLoadPlayList.TabIndex = 591
        Me.playlistTips.SetToolTip(Me.butLoadPlayList, "Open playlist")
        Me.butLoadPlayList.ToolTipText = "Open playlist"
        '
        'butSavePlayList
        '
        Me.butSavePlayList.AccessibleName = "SAVE PLAYLIST"
        Me.butSavePlayList.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butSavePlayList.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butSavePlayList.BorderHover = True
        Me.butSavePlayList.BorderHoverColor = System.Drawing.Color.Black
        Me.butSavePlayList.BorderNormal = True
        Me.butSavePlayList.BorderNormalColor = System.Drawing.Color.Black
        Me.butSavePlayList.BorderSelectedColor = System.Drawing.Color.Black
        Me.butSavePlayList.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butSavePlayList.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butSavePlayList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butSavePlayList.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butSavePlayList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butSavePlayList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.butSavePlayList.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butSavePlayList.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butSavePlayList.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butSavePlayList.Image = CType(resources.GetObject("butSavePlayList.Image"), System.Drawing.Image)
        Me.butSavePlayList.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butSavePlayList.Location = New System.Drawing.Point(521, 0)
        Me.butSavePlayList.Margin = New System.Windows.Forms.Padding(0)
        Me.butSavePlayList.Name = "butSavePlayList"
        Me.butSavePlayList.Size = New System.Drawing.Size(50, 50)
        Me.butSavePlayList.TabIndex = 592
        Me.playlistTips.SetToolTip(Me.butSavePlayList, "Save playlist")
        Me.butSavePlayList.ToolTipText = "Save current playlist"
        '
        'dtSearch
        '
        Me.dtSearch.AccessibleName = "Panel Playlist"
        Me.dtSearch.AllowDrop = True
        Me.dtSearch.AllowUserToAddRows = False
        Me.dtSearch.AllowUserToDeleteRows = False
        Me.dtSearch.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(63, Byte), Integer))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.DarkOliveGreen
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        Me.dtSearch.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dtSearch.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.dtSearch.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dtSearch.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.dtSearch.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.SlateGray
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(3)
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dtSearch.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dtSearch.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dtSearch.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cPlay, Me.cNo, Me.cArtist, Me.cTitle, Me.cSweeper, Me.cVT, Me.cIntro, Me.cDuration, Me.cEta, Me.cDelete, Me.cID})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(73, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 9.75!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.DarkOliveGreen
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtSearch.DefaultCellStyle = DataGridViewCellStyle3
        Me.dtSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtSearch.EnableHeadersVisualStyles = False
        Me.dtSearch.GridColor = System.Drawing.Color.Black
        Me.dtSearch.Location = New System.Drawing.Point(0, 0)
        Me.dtSearch.Margin = New System.Windows.Forms.Padding(0)
        Me.dtSearch.MultiSelect = False
        Me.dtSearch.Name = "dtSearch"
        Me.dtSearch.RowHeadersVisible = False
        Me.dtSearch.RowTemplate.Height = 30
        Me.dtSearch.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dtSearch.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtSearch.ShowCellErrors = False
        Me.dtSearch.ShowEditingIcon = False
        Me.dtSearch.ShowRowErrors = False
        Me.dtSearch.Size = New System.Drawing.Size(643, 450)
        Me.dtSearch.TabIndex = 4
        Me.dtSearch.Tag = ""
        '
        'cPlay
        '
        Me.cPlay.HeaderText = "Play"
        Me.cPlay.Image = My.Resources.Resources._16x16Play
        Me.cPlay.MinimumWidth = 45
        Me.cPlay.Name = "cPlay"
        Me.cPlay.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cPlay.ToolTipText = "Start playing this track"
        Me.cPlay.Width = 45
        '
        'cNo
        '
        Me.cNo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cNo.HeaderText = "#"
        Me.cNo.Name = "cNo"
        Me.cNo.ReadOnly = True
        Me.cNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cNo.ToolTipText = "Number of track"
        Me.cNo.Width = 25
        '
        'cArtist
        '
        Me.cArtist.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.cArtist.HeaderText = "Artist"
        Me.cArtist.Name = "cArtist"
        Me.cArtist.ReadOnly = True
        Me.cArtist.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cArtist.ToolTipText = "Artist"
        '
        'cTitle
        '
        Me.cTitle.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.cTitle.HeaderText = "Title"
        Me.cTitle.Name = "cTitle"
        Me.cTitle.ReadOnly = True
        Me.cTitle.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cTitle.ToolTipText = "Title"
        '
        'cSweeper
        '
        Me.cSweeper.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.cSweeper.HeaderText = "Sweeper"
        Me.cSweeper.Name = "cSweeper"
        Me.cSweeper.ReadOnly = True
        Me.cSweeper.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cSweeper.ToolTipText = "Assigned sweeper name"
        '
        'cVT
        '
        Me.cVT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.cVT.HeaderText = "Voice Track"
        Me.cVT.Name = "cVT"
        Me.cVT.ReadOnly = True
        Me.cVT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cVT.ToolTipText = "Assigned VT name"
        '
        'cIntro
        '
        Me.cIntro.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cIntro.DefaultCellStyle = DataGridViewCellStyle4
        Me.cIntro.HeaderText = "Intro"
        Me.cIntro.Name = "cIntro"
        Me.cIntro.ReadOnly = True
        Me.cIntro.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cIntro.ToolTipText = "Intro duration"
        Me.cIntro.Width = 39
        '
        'cDuration
        '
        Me.cDuration.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cDuration.DefaultCellStyle = DataGridViewCellStyle5
        Me.cDuration.HeaderText = "Duration"
        Me.cDuration.Name = "cDuration"
        Me.cDuration.ReadOnly = True
        Me.cDuration.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cDuration.ToolTipText = "Track duration"
        Me.cDuration.Width = 58
        '
        'cEta
        '
        Me.cEta.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cEta.DefaultCellStyle = DataGridViewCellStyle6
        Me.cEta.HeaderText = "ETA"
        Me.cEta.Name = "cEta"
        Me.cEta.ReadOnly = True
        Me.cEta.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cEta.ToolTipText = "Esitimated time of arrival"
        Me.cEta.Width = 39
        '
        'cDelete
        '
        Me.cDelete.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cDelete.HeaderText = "Delete"
        Me.cDelete.Image = My.Resources.Resources._16x16Close
        Me.cDelete.Name = "cDelete"
        Me.cDelete.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cDelete.ToolTipText = "Delete from playlist"
        Me.cDelete.Width = 49
        '
        'cID
        '
        Me.cID.HeaderText = "ID"
        Me.cID.Name = "cID"
        Me.cID.ReadOnly = True
        Me.cID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cID.Visible = False
        '
        'timer1
        '
        Me.timer1.Enabled = True
        Me.timer1.Interval = 1000
        '
        'ControlList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.dtSearch)
        Me.Controls.Add(Me.tableLayoutPanel1)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "ControlList"
        Me.Size = New System.Drawing.Size(643, 500)
        Me.tableLayoutPanel1.ResumeLayout(False)
        CType(Me.dtSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents timer1 As System.Windows.Forms.Timer
    Private WithEvents butFull As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butSavePlayList As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butLoadPlayList As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butInput As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butClear As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butReplace As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butInsert As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butAssist As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butAutoDJ As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents dtSearch As DataGridView
    Private WithEvents tableLayoutPanel1 As TableLayoutPanel
    Private WithEvents playlistTips As ToolTip
    Private WithEvents butShuffle As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Friend WithEvents cPlay As DataGridViewImageColumn
    Friend WithEvents cNo As DataGridViewTextBoxColumn
    Friend WithEvents cArtist As DataGridViewTextBoxColumn
    Friend WithEvents cTitle As DataGridViewTextBoxColumn
    Friend WithEvents cSweeper As DataGridViewTextBoxColumn
    Friend WithEvents cVT As DataGridViewTextBoxColumn
    Friend WithEvents cIntro As DataGridViewTextBoxColumn
    Friend WithEvents cDuration As DataGridViewTextBoxColumn
    Friend WithEvents cEta As DataGridViewTextBoxColumn
    Friend WithEvents cDelete As DataGridViewImageColumn
    Friend WithEvents cID As DataGridViewTextBoxColumn
End Class
