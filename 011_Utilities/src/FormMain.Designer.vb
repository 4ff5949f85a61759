<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMain
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Private topLabel As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMain))
        Me.topLabel = New System.Windows.Forms.Label()
        Me.lbStatus = New System.Windows.Forms.Label()
        Me.butOptimize = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.But2 = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.ButVerifyImages = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butClose = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butAssociatedArtists = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butFixDuration = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butReports = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butTags = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butClearReports = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butRelocate = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butResetPlaycounts = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butVerifyTracks = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butResetPriority = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'topLabel
        '
        Me.topLabel.BackColor = System.Drawing.Color.Black
        Me.topLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.topLabel.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.topLabel.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.topLabel.Location = New System.Drawing.Point(0, 0)
        Me.topLabel.Name = "topLabel"
        Me.topLabel.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.topLabel.Size = New System.Drawing.Size(839, 40)
        Me.topLabel.TabIndex = 28
        Me.topLabel.Text = "DorneLio Utils"
        Me.topLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbStatus
        '
        Me.lbStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.TableLayoutPanel1.SetColumnSpan(Me.lbStatus, 4)
        Me.lbStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.lbStatus.Location = New System.Drawing.Point(0, 300)
        Me.lbStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.Size = New System.Drawing.Size(839, 20)
        Me.lbStatus.TabIndex = 30
        Me.lbStatus.Text = "-"
        Me.lbStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'butOptimize
        '
        Me.butOptimize.AccessibleDescription = "Optimize Database"
        Me.butOptimize.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.butOptimize.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butOptimize.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butOptimize.BorderHover = True
        Me.butOptimize.BorderHoverColor = System.Drawing.Color.Black
        Me.butOptimize.BorderNormal = True
        Me.butOptimize.BorderNormalColor = System.Drawing.Color.Black
        Me.butOptimize.BorderSelectedColor = System.Drawing.Color.Black
        Me.butOptimize.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butOptimize.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butOptimize.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butOptimize.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butOptimize.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butOptimize.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butOptimize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butOptimize.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butOptimize.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butOptimize.Location = New System.Drawing.Point(0, 0)
        Me.butOptimize.Margin = New System.Windows.Forms.Padding(0)
        Me.butOptimize.Name = "butOptimize"
        Me.butOptimize.Size = New System.Drawing.Size(209, 100)
        Me.butOptimize.TabIndex = 525
        Me.butOptimize.Text = "OPTIMIZE DATABASE"
        Me.butOptimize.ToolTipActive = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.But2, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.ButVerifyImages, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.butClose, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.lbStatus, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.butAssociatedArtists, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.butFixDuration, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.butReports, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.butTags, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.butClearReports, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.butRelocate, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.butResetPlaycounts, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.butVerifyTracks, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.butResetPriority, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.butOptimize, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 40)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(839, 372)
        Me.TableLayoutPanel1.TabIndex = 526
        '
        'But2
        '
        Me.But2.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.But2.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.But2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.But2.BorderHover = True
        Me.But2.BorderHoverColor = System.Drawing.Color.Black
        Me.But2.BorderNormal = True
        Me.But2.BorderNormalColor = System.Drawing.Color.Black
        Me.But2.BorderSelectedColor = System.Drawing.Color.Black
        Me.But2.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.But2.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.But2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But2.DialogResult = System.Windows.Forms.DialogResult.None
        Me.But2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.But2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.But2.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.But2.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.But2.Location = New System.Drawing.Point(627, 100)
        Me.But2.Margin = New System.Windows.Forms.Padding(0)
        Me.But2.Name = "But2"
        Me.But2.Size = New System.Drawing.Size(212, 100)
        Me.But2.TabIndex = 538
        Me.But2.Text = "-"
        Me.But2.ToolTipActive = True
        '
        'ButVerifyImages
        '
        Me.ButVerifyImages.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.ButVerifyImages.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.ButVerifyImages.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.ButVerifyImages.BorderHover = True
        Me.ButVerifyImages.BorderHoverColor = System.Drawing.Color.Black
        Me.ButVerifyImages.BorderNormal = True
        Me.ButVerifyImages.BorderNormalColor = System.Drawing.Color.Black
        Me.ButVerifyImages.BorderSelectedColor = System.Drawing.Color.Black
        Me.ButVerifyImages.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.ButVerifyImages.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.ButVerifyImages.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButVerifyImages.DialogResult = System.Windows.Forms.DialogResult.None
        Me.ButVerifyImages.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButVerifyImages.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButVerifyImages.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ButVerifyImages.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ButVerifyImages.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.ButVerifyImages.Location = New System.Drawing.Point(627, 0)
        Me.ButVerifyImages.Margin = New System.Windows.Forms.Padding(0)
        Me.ButVerifyImages.Name = "ButVerifyImages"
        Me.ButVerifyImages.Size = New System.Drawing.Size(212, 100)
        Me.ButVerifyImages.TabIndex = 537
        Me.ButVerifyImages.Text = "VERIFY TRACK IMAGES"
        Me.ButVerifyImages.ToolTipActive = True
        '
        'butClose
        '
        Me.butClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.butClose.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butClose.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butClose.BorderHover = True
        Me.butClose.BorderHoverColor = System.Drawing.Color.Black
        Me.butClose.BorderNormal = True
        Me.butClose.BorderNormalColor = System.Drawing.Color.Black
        Me.butClose.BorderSelectedColor = System.Drawing.Color.Black
        Me.butClose.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butClose.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.TableLayoutPanel1.SetColumnSpan(Me.butClose, 4)
        Me.butClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butClose.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butClose.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butClose.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butClose.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butClose.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butClose.Location = New System.Drawing.Point(0, 320)
        Me.butClose.Margin = New System.Windows.Forms.Padding(0)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(839, 52)
        Me.butClose.TabIndex = 536
        Me.butClose.Text = "CLOSE"
        Me.butClose.ToolTipActive = True
        Me.butClose.ToolTipText = "Close Window"
        '
        'butAssociatedArtists
        '
        Me.butAssociatedArtists.AccessibleDescription = "Update associated artists"
        Me.butAssociatedArtists.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.butAssociatedArtists.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butAssociatedArtists.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butAssociatedArtists.BorderHover = True
        Me.butAssociatedArtists.BorderHoverColor = System.Drawing.Color.Black
        Me.butAssociatedArtists.BorderNormal = True
        Me.butAssociatedArtists.BorderNormalColor = System.Drawing.Color.Black
        Me.butAssociatedArtists.BorderSelectedColor = System.Drawing.Color.Black
        Me.butAssociatedArtists.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butAssociatedArtists.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butAssociatedArtists.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butAssociatedArtists.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butAssociatedArtists.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butAssociatedArtists.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butAssociatedArtists.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butAssociatedArtists.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butAssociatedArtists.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butAssociatedArtists.Location = New System.Drawing.Point(418, 100)
        Me.butAssociatedArtists.Margin = New System.Windows.Forms.Padding(0)
        Me.butAssociatedArtists.Name = "butAssociatedArtists"
        Me.butAssociatedArtists.Size = New System.Drawing.Size(209, 100)
        Me.butAssociatedArtists.TabIndex = 534
        Me.butAssociatedArtists.Text = "UPDATE ASSOCIATED ARTISTS"
        Me.butAssociatedArtists.ToolTipActive = True
        '
        'butFixDuration
        '
        Me.butFixDuration.AccessibleDescription = "Update tracks duration"
        Me.butFixDuration.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.butFixDuration.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butFixDuration.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butFixDuration.BorderHover = True
        Me.butFixDuration.BorderHoverColor = System.Drawing.Color.Black
        Me.butFixDuration.BorderNormal = True
        Me.butFixDuration.BorderNormalColor = System.Drawing.Color.Black
        Me.butFixDuration.BorderSelectedColor = System.Drawing.Color.Black
        Me.butFixDuration.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butFixDuration.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butFixDuration.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butFixDuration.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butFixDuration.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butFixDuration.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butFixDuration.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butFixDuration.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butFixDuration.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butFixDuration.Location = New System.Drawing.Point(209, 100)
        Me.butFixDuration.Margin = New System.Windows.Forms.Padding(0)
        Me.butFixDuration.Name = "butFixDuration"
        Me.butFixDuration.Size = New System.Drawing.Size(209, 100)
        Me.butFixDuration.TabIndex = 533
        Me.butFixDuration.Text = "UPDATE TRACKS DURATION"
        Me.butFixDuration.ToolTipActive = True
        '
        'butReports
        '
        Me.butReports.AccessibleDescription = "Open reports"
        Me.butReports.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.butReports.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butReports.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butReports.BorderHover = True
        Me.butReports.BorderHoverColor = System.Drawing.Color.Black
        Me.butReports.BorderNormal = True
        Me.butReports.BorderNormalColor = System.Drawing.Color.Black
        Me.butReports.BorderSelectedColor = System.Drawing.Color.Black
        Me.butReports.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butReports.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butReports.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butReports.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butReports.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butReports.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butReports.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butReports.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butReports.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butReports.Location = New System.Drawing.Point(0, 200)
        Me.butReports.Margin = New System.Windows.Forms.Padding(0)
        Me.butReports.Name = "butReports"
        Me.butReports.Size = New System.Drawing.Size(209, 100)
        Me.butReports.TabIndex = 532
        Me.butReports.Text = "REPORTS"
        Me.butReports.ToolTipActive = True
        '
        'butTags
        '
        Me.butTags.AccessibleDescription = "Sync the file tags"
        Me.butTags.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.butTags.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butTags.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butTags.BorderHover = True
        Me.butTags.BorderHoverColor = System.Drawing.Color.Black
        Me.butTags.BorderNormal = True
        Me.butTags.BorderNormalColor = System.Drawing.Color.Black
        Me.butTags.BorderSelectedColor = System.Drawing.Color.Black
        Me.butTags.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butTags.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butTags.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butTags.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butTags.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butTags.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butTags.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butTags.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butTags.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butTags.Location = New System.Drawing.Point(0, 100)
        Me.butTags.Margin = New System.Windows.Forms.Padding(0)
        Me.butTags.Name = "butTags"
        Me.butTags.Size = New System.Drawing.Size(209, 100)
        Me.butTags.TabIndex = 531
        Me.butTags.Text = "SYNC TAGS"
        Me.butTags.ToolTipActive = True
        '
        'butClearReports
        '
        Me.butClearReports.AccessibleDescription = "Clear existing reports"
        Me.butClearReports.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.butClearReports.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butClearReports.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butClearReports.BorderHover = True
        Me.butClearReports.BorderHoverColor = System.Drawing.Color.Black
        Me.butClearReports.BorderNormal = True
        Me.butClearReports.BorderNormalColor = System.Drawing.Color.Black
        Me.butClearReports.BorderSelectedColor = System.Drawing.Color.Black
        Me.butClearReports.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butClearReports.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butClearReports.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butClearReports.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butClearReports.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butClearReports.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butClearReports.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butClearReports.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butClearReports.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butClearReports.Location = New System.Drawing.Point(209, 200)
        Me.butClearReports.Margin = New System.Windows.Forms.Padding(0)
        Me.butClearReports.Name = "butClearReports"
        Me.butClearReports.Size = New System.Drawing.Size(209, 100)
        Me.butClearReports.TabIndex = 530
        Me.butClearReports.Text = "CLEAR REPORTS"
        Me.butClearReports.ToolTipActive = True
        '
        'butRelocate
        '
        Me.butRelocate.AccessibleDescription = "Relocate missing tracks"
        Me.butRelocate.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.butRelocate.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butRelocate.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butRelocate.BorderHover = True
        Me.butRelocate.BorderHoverColor = System.Drawing.Color.Black
        Me.butRelocate.BorderNormal = True
        Me.butRelocate.BorderNormalColor = System.Drawing.Color.Black
        Me.butRelocate.BorderSelectedColor = System.Drawing.Color.Black
        Me.butRelocate.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butRelocate.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butRelocate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butRelocate.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butRelocate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butRelocate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butRelocate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butRelocate.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butRelocate.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butRelocate.Location = New System.Drawing.Point(418, 0)
        Me.butRelocate.Margin = New System.Windows.Forms.Padding(0)
        Me.butRelocate.Name = "butRelocate"
        Me.butRelocate.Size = New System.Drawing.Size(209, 100)
        Me.butRelocate.TabIndex = 529
        Me.butRelocate.Text = "RELOCATE MISSING TRACKS"
        Me.butRelocate.ToolTipActive = True
        '
        'butResetPlaycounts
        '
        Me.butResetPlaycounts.AccessibleDescription = "Reset playcounts"
        Me.butResetPlaycounts.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.butResetPlaycounts.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butResetPlaycounts.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butResetPlaycounts.BorderHover = True
        Me.butResetPlaycounts.BorderHoverColor = System.Drawing.Color.Black
        Me.butResetPlaycounts.BorderNormal = True
        Me.butResetPlaycounts.BorderNormalColor = System.Drawing.Color.Black
        Me.butResetPlaycounts.BorderSelectedColor = System.Drawing.Color.Black
        Me.butResetPlaycounts.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butResetPlaycounts.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butResetPlaycounts.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butResetPlaycounts.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butResetPlaycounts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butResetPlaycounts.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butResetPlaycounts.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butResetPlaycounts.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butResetPlaycounts.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butResetPlaycounts.Location = New System.Drawing.Point(627, 200)
        Me.butResetPlaycounts.Margin = New System.Windows.Forms.Padding(0)
        Me.butResetPlaycounts.Name = "butResetPlaycounts"
        Me.butResetPlaycounts.Size = New System.Drawing.Size(212, 100)
        Me.butResetPlaycounts.TabIndex = 528
        Me.butResetPlaycounts.Text = "RESET PLAYCOUNTS"
        Me.butResetPlaycounts.ToolTipActive = True
        '
        'butVerifyTracks
        '
        Me.butVerifyTracks.AccessibleDescription = "Verifi tracks"
        Me.butVerifyTracks.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.butVerifyTracks.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butVerifyTracks.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butVerifyTracks.BorderHover = True
        Me.butVerifyTracks.BorderHoverColor = System.Drawing.Color.Black
        Me.butVerifyTracks.BorderNormal = True
        Me.butVerifyTracks.BorderNormalColor = System.Drawing.Color.Black
        Me.butVerifyTracks.BorderSelectedColor = System.Drawing.Color.Black
        Me.butVerifyTracks.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butVerifyTracks.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butVerifyTracks.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butVerifyTracks.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butVerifyTracks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butVerifyTracks.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butVerifyTracks.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butVerifyTracks.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butVerifyTracks.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butVerifyTracks.Location = New System.Drawing.Point(209, 0)
        Me.butVerifyTracks.Margin = New System.Windows.Forms.Padding(0)
        Me.butVerifyTracks.Name = "butVerifyTracks"
        Me.butVerifyTracks.Size = New System.Drawing.Size(209, 100)
        Me.butVerifyTracks.TabIndex = 527
        Me.butVerifyTracks.Text = "VERIFY TRACKS"
        Me.butVerifyTracks.ToolTipActive = True
        '
        'butResetPriority
        '
        Me.butResetPriority.AccessibleDescription = "Reset Priority"
        Me.butResetPriority.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.butResetPriority.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butResetPriority.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butResetPriority.BorderHover = True
        Me.butResetPriority.BorderHoverColor = System.Drawing.Color.Black
        Me.butResetPriority.BorderNormal = True
        Me.butResetPriority.BorderNormalColor = System.Drawing.Color.Black
        Me.butResetPriority.BorderSelectedColor = System.Drawing.Color.Black
        Me.butResetPriority.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butResetPriority.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butResetPriority.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butResetPriority.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butResetPriority.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butResetPriority.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butResetPriority.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butResetPriority.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butResetPriority.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butResetPriority.Location = New System.Drawing.Point(418, 200)
        Me.butResetPriority.Margin = New System.Windows.Forms.Padding(0)
        Me.butResetPriority.Name = "butResetPriority"
        Me.butResetPriority.Size = New System.Drawing.Size(209, 100)
        Me.butResetPriority.TabIndex = 526
        Me.butResetPriority.Text = "RESET PRIORITY"
        Me.butResetPriority.ToolTipActive = True
        '
        'FormMain
        '
        Me.AccessibleName = "utils list"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(839, 412)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.topLabel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FormMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Utilities"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents lbStatus As System.Windows.Forms.Label
    Private WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents butClose As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butAssociatedArtists As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butFixDuration As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butReports As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butTags As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butClearReports As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butRelocate As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butResetPlaycounts As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butVerifyTracks As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butResetPriority As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butOptimize As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents But2 As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents ButVerifyImages As garraVan.Evritec.Forms.Controls.HoverGradientButton
End Class
