Imports garraVan

Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            components?.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.butPlugins = New Evritec.Forms.Controls.HoverGradientButton()
        Me.butEvents = New Evritec.Forms.Controls.HoverGradientButton()
        Me.Label5 = New Label()
        Me.butOptions = New Evritec.Forms.Controls.HoverGradientButton()
        Me.butPlaylists = New Evritec.Forms.Controls.HoverGradientButton()
        Me.butClose = New Evritec.Forms.Controls.HoverGradientButton()
        Me.butAbout = New Evritec.Forms.Controls.HoverGradientButton()
        Me.butCategories = New Evritec.Forms.Controls.HoverGradientButton()
        Me.butStyles = New Evritec.Forms.Controls.HoverGradientButton()
        Me.butRotations = New Evritec.Forms.Controls.HoverGradientButton()
        Me.TableLayoutPanel1 = New TableLayoutPanel()
        Me.butUsers = New Evritec.Forms.Controls.HoverGradientButton()
        Me.butImportFolder = New Evritec.Forms.Controls.HoverGradientButton()
        Me.butImportTrack = New Evritec.Forms.Controls.HoverGradientButton()
        Me.butShortcuts = New Evritec.Forms.Controls.HoverGradientButton()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 150.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 150.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 150.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 150.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 159.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 159.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.butPlugins, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.butImportTrack, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.butEvents, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.butStyles, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.butImportFolder, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.butOptions, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.butCategories, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.butClose, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.butUsers, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.butPlaylists, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.butAbout, 5, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.butShortcuts, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.butRotations, 1, 0)
        Me.TableLayoutPanel1.Dock = DockStyle.Fill
        Me.TableLayoutPanel1.Location = New Point(0, 40)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New Size(918, 250)
        Me.TableLayoutPanel1.TabIndex = 574
        '
        'butOptions
        '
        Me.butOptions.BackColor = Color.FromArgb(60, 75, 85)
        Me.butOptions.BackColor1 = Color.FromArgb(87, 95, 102)
        Me.butOptions.BackColor2 = Color.FromArgb(52, 62, 69)
        Me.butOptions.BorderHover = True
        Me.butOptions.BorderHoverColor = Color.Black
        Me.butOptions.BorderNormal = True
        Me.butOptions.BorderNormalColor = Color.Black
        Me.butOptions.BorderSelectedColor = Color.Black
        Me.butOptions.ClickColor1 = Color.FromArgb(68, 74, 81)
        Me.butOptions.ClickColor2 = Color.FromArgb(58, 64, 69)
        Me.butOptions.Cursor = Cursors.Hand
        Me.butOptions.DialogResult = DialogResult.None
        Me.butOptions.Dock = DockStyle.Fill
        Me.butOptions.Font = New Font("Segoe UI", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.butOptions.ForeColor = Color.FromArgb(186, 197, 205)
        Me.butOptions.HoverColor1 = Color.FromArgb(88, 96, 103)
        Me.butOptions.HoverColor2 = Color.FromArgb(98, 106, 115)
        Me.butOptions.Location = New Point(0, 0)
        Me.butOptions.Margin = New Padding(0)
        Me.butOptions.Name = "butOptions"
        Me.butOptions.Size = New Size(150, 100)
        Me.butOptions.TabIndex = 524
        Me.butOptions.Text = "Options"
        Me.butOptions.ToolTipActive = True
        Me.butOptions.ToolTipText = "Program options"
        '
        'butRotations
        '
        Me.butRotations.BackColor = Color.FromArgb(60, 75, 85)
        Me.butRotations.BackColor1 = Color.FromArgb(87, 95, 102)
        Me.butRotations.BackColor2 = Color.FromArgb(52, 62, 69)
        Me.butRotations.BorderHover = True
        Me.butRotations.BorderHoverColor = Color.Black
        Me.butRotations.BorderNormal = True
        Me.butRotations.BorderNormalColor = Color.Black
        Me.butRotations.BorderSelectedColor = Color.Black
        Me.butRotations.ClickColor1 = Color.FromArgb(68, 74, 81)
        Me.butRotations.ClickColor2 = Color.FromArgb(58, 64, 69)
        Me.butRotations.Cursor = Cursors.Hand
        Me.butRotations.DialogResult = DialogResult.None
        Me.butRotations.Dock = DockStyle.Fill
        Me.butRotations.Font = New Font("Segoe UI", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.butRotations.ForeColor = Color.FromArgb(186, 197, 205)
        Me.butRotations.HoverColor1 = Color.FromArgb(88, 96, 103)
        Me.butRotations.HoverColor2 = Color.FromArgb(98, 106, 115)
        Me.butRotations.Location = New Point(150, 0)
        Me.butRotations.Margin = New Padding(0)
        Me.butRotations.Name = "butRotations"
        Me.butRotations.Size = New Size(150, 100)
        Me.butRotations.TabIndex = 526
        Me.butRotations.Text = "Rotations"
        Me.butRotations.ToolTipActive = True
        Me.butRotations.ToolTipText = "Manage rotations"
        '
        'butEvents
        '
        Me.butEvents.BackColor = Color.FromArgb(60, 75, 85)
        Me.butEvents.BackColor1 = Color.FromArgb(87, 95, 102)
        Me.butEvents.BackColor2 = Color.FromArgb(52, 62, 69)
        Me.butEvents.BorderHover = True
        Me.butEvents.BorderHoverColor = Color.Black
        Me.butEvents.BorderNormal = True
        Me.butEvents.BorderNormalColor = Color.Black
        Me.butEvents.BorderSelectedColor = Color.Black
        Me.butEvents.ClickColor1 = Color.FromArgb(68, 74, 81)
        Me.butEvents.ClickColor2 = Color.FromArgb(58, 64, 69)
        Me.butEvents.Cursor = Cursors.Hand
        Me.butEvents.DialogResult = DialogResult.None
        Me.butEvents.Dock = DockStyle.Fill
        Me.butEvents.Font = New Font("Segoe UI", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.butEvents.ForeColor = Color.FromArgb(186, 197, 205)
        Me.butEvents.HoverColor1 = Color.FromArgb(88, 96, 103)
        Me.butEvents.HoverColor2 = Color.FromArgb(98, 106, 115)
        Me.butEvents.Location = New Point(300, 0)
        Me.butEvents.Margin = New Padding(0)
        Me.butEvents.Name = "butEvents"
        Me.butEvents.Size = New Size(150, 100)
        Me.butEvents.TabIndex = 532
        Me.butEvents.Text = "Events"
        Me.butEvents.ToolTipActive = True
        Me.butEvents.ToolTipText = "Manage events"
        '
        'butShortcuts
        '
        Me.butShortcuts.BackColor = Color.FromArgb(60, 75, 85)
        Me.butShortcuts.BackColor1 = Color.FromArgb(87, 95, 102)
        Me.butShortcuts.BackColor2 = Color.FromArgb(52, 62, 69)
        Me.butShortcuts.BorderHover = True
        Me.butShortcuts.BorderHoverColor = Color.Black
        Me.butShortcuts.BorderNormal = True
        Me.butShortcuts.BorderNormalColor = Color.Black
        Me.butShortcuts.BorderSelectedColor = Color.Black
        Me.butShortcuts.ClickColor1 = Color.FromArgb(68, 74, 81)
        Me.butShortcuts.ClickColor2 = Color.FromArgb(58, 64, 69)
        Me.butShortcuts.Cursor = Cursors.Hand
        Me.butShortcuts.DialogResult = DialogResult.None
        Me.butShortcuts.Dock = DockStyle.Fill
        Me.butShortcuts.Font = New Font("Segoe UI", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.butShortcuts.ForeColor = Color.FromArgb(186, 197, 205)
        Me.butShortcuts.HoverColor1 = Color.FromArgb(88, 96, 103)
        Me.butShortcuts.HoverColor2 = Color.FromArgb(98, 106, 115)
        Me.butShortcuts.Location = New Point(450, 0)
        Me.butShortcuts.Margin = New Padding(0)
        Me.butShortcuts.Name = "butShortcuts"
        Me.butShortcuts.Size = New Size(150, 100)
        Me.butShortcuts.TabIndex = 531
        Me.butShortcuts.Text = "Shortcuts"
        Me.butShortcuts.ToolTipActive = True
        Me.butShortcuts.ToolTipText = "Keyboard shortcuts"
        '
        'butUsers
        '
        Me.butUsers.BackColor = Color.FromArgb(60, 75, 85)
        Me.butUsers.BackColor1 = Color.FromArgb(87, 95, 102)
        Me.butUsers.BackColor2 = Color.FromArgb(52, 62, 69)
        Me.butUsers.BorderHover = True
        Me.butUsers.BorderHoverColor = Color.Black
        Me.butUsers.BorderNormal = True
        Me.butUsers.BorderNormalColor = Color.Black
        Me.butUsers.BorderSelectedColor = Color.Black
        Me.butUsers.ClickColor1 = Color.FromArgb(68, 74, 81)
        Me.butUsers.ClickColor2 = Color.FromArgb(58, 64, 69)
        Me.butUsers.Cursor = Cursors.Hand
        Me.butUsers.DialogResult = DialogResult.None
        Me.butUsers.Dock = DockStyle.Fill
        Me.butUsers.Font = New Font("Segoe UI", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.butUsers.ForeColor = Color.FromArgb(186, 197, 205)
        Me.butUsers.HoverColor1 = Color.FromArgb(88, 96, 103)
        Me.butUsers.HoverColor2 = Color.FromArgb(98, 106, 115)
        Me.butUsers.Location = New Point(600, 0)
        Me.butUsers.Margin = New Padding(0)
        Me.butUsers.Name = "butUsers"
        Me.butUsers.Size = New Size(159, 100)
        Me.butUsers.TabIndex = 533
        Me.butUsers.Text = "Users"
        Me.butUsers.ToolTipActive = True
        Me.butUsers.ToolTipText = "Manage users"
        '
        'butStyles
        '
        Me.butStyles.BackColor = Color.FromArgb(60, 75, 85)
        Me.butStyles.BackColor1 = Color.FromArgb(87, 95, 102)
        Me.butStyles.BackColor2 = Color.FromArgb(52, 62, 69)
        Me.butStyles.BorderHover = True
        Me.butStyles.BorderHoverColor = Color.Black
        Me.butStyles.BorderNormal = True
        Me.butStyles.BorderNormalColor = Color.Black
        Me.butStyles.BorderSelectedColor = Color.Black
        Me.butStyles.ClickColor1 = Color.FromArgb(68, 74, 81)
        Me.butStyles.ClickColor2 = Color.FromArgb(58, 64, 69)
        Me.butStyles.Cursor = Cursors.Hand
        Me.butStyles.DialogResult = DialogResult.None
        Me.butStyles.Dock = DockStyle.Fill
        Me.butStyles.Font = New Font("Segoe UI", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.butStyles.ForeColor = Color.FromArgb(186, 197, 205)
        Me.butStyles.HoverColor1 = Color.FromArgb(88, 96, 103)
        Me.butStyles.HoverColor2 = Color.FromArgb(98, 106, 115)
        Me.butStyles.Location = New Point(759, 0)
        Me.butStyles.Margin = New Padding(0)
        Me.butStyles.Name = "butStyles"
        Me.butStyles.Size = New Size(159, 100)
        Me.butStyles.TabIndex = 537
        Me.butStyles.Text = "Styles"
        Me.butStyles.ToolTipActive = True
        Me.butStyles.ToolTipText = "Color styles"
        '
        'butImportTrack
        '
        Me.butImportTrack.BackColor = Color.FromArgb(60, 75, 85)
        Me.butImportTrack.BackColor1 = Color.FromArgb(87, 95, 102)
        Me.butImportTrack.BackColor2 = Color.FromArgb(52, 62, 69)
        Me.butImportTrack.BorderHover = True
        Me.butImportTrack.BorderHoverColor = Color.Black
        Me.butImportTrack.BorderNormal = True
        Me.butImportTrack.BorderNormalColor = Color.Black
        Me.butImportTrack.BorderSelectedColor = Color.Black
        Me.butImportTrack.ClickColor1 = Color.FromArgb(68, 74, 81)
        Me.butImportTrack.ClickColor2 = Color.FromArgb(58, 64, 69)
        Me.butImportTrack.Cursor = Cursors.Hand
        Me.butImportTrack.DialogResult = DialogResult.None
        Me.butImportTrack.Dock = DockStyle.Fill
        Me.butImportTrack.Font = New Font("Segoe UI", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.butImportTrack.ForeColor = Color.FromArgb(186, 197, 205)
        Me.butImportTrack.HoverColor1 = Color.FromArgb(88, 96, 103)
        Me.butImportTrack.HoverColor2 = Color.FromArgb(98, 106, 115)
        Me.butImportTrack.Location = New Point(0, 100)
        Me.butImportTrack.Margin = New Padding(0)
        Me.butImportTrack.Name = "butImportTrack"
        Me.butImportTrack.Size = New Size(150, 100)
        Me.butImportTrack.TabIndex = 529
        Me.butImportTrack.Text = "Database Track"
        Me.butImportTrack.ToolTipActive = True
        Me.butImportTrack.ToolTipText = "Add a track to the database"
        '
        'butImportFolder
        '
        Me.butImportFolder.BackColor = Color.FromArgb(60, 75, 85)
        Me.butImportFolder.BackColor1 = Color.FromArgb(87, 95, 102)
        Me.butImportFolder.BackColor2 = Color.FromArgb(52, 62, 69)
        Me.butImportFolder.BorderHover = True
        Me.butImportFolder.BorderHoverColor = Color.Black
        Me.butImportFolder.BorderNormal = True
        Me.butImportFolder.BorderNormalColor = Color.Black
        Me.butImportFolder.BorderSelectedColor = Color.Black
        Me.butImportFolder.ClickColor1 = Color.FromArgb(68, 74, 81)
        Me.butImportFolder.ClickColor2 = Color.FromArgb(58, 64, 69)
        Me.butImportFolder.Cursor = Cursors.Hand
        Me.butImportFolder.DialogResult = DialogResult.None
        Me.butImportFolder.Dock = DockStyle.Fill
        Me.butImportFolder.Font = New Font("Segoe UI", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.butImportFolder.ForeColor = Color.FromArgb(186, 197, 205)
        Me.butImportFolder.HoverColor1 = Color.FromArgb(88, 96, 103)
        Me.butImportFolder.HoverColor2 = Color.FromArgb(98, 106, 115)
        Me.butImportFolder.Location = New Point(150, 100)
        Me.butImportFolder.Margin = New Padding(0)
        Me.butImportFolder.Name = "butImportFolder"
        Me.butImportFolder.Size = New Size(150, 100)
        Me.butImportFolder.TabIndex = 528
        Me.butImportFolder.Text = "Import Music"
        Me.butImportFolder.ToolTipActive = True
        Me.butImportFolder.ToolTipText = "Import music into the database"
        '
        'butCategories
        '
        Me.butCategories.BackColor = Color.FromArgb(60, 75, 85)
        Me.butCategories.BackColor1 = Color.FromArgb(87, 95, 102)
        Me.butCategories.BackColor2 = Color.FromArgb(52, 62, 69)
        Me.butCategories.BorderHover = True
        Me.butCategories.BorderHoverColor = Color.Black
        Me.butCategories.BorderNormal = True
        Me.butCategories.BorderNormalColor = Color.Black
        Me.butCategories.BorderSelectedColor = Color.Black
        Me.butCategories.ClickColor1 = Color.FromArgb(68, 74, 81)
        Me.butCategories.ClickColor2 = Color.FromArgb(58, 64, 69)
        Me.butCategories.Cursor = Cursors.Hand
        Me.butCategories.DialogResult = DialogResult.None
        Me.butCategories.Dock = DockStyle.Fill
        Me.butCategories.Font = New Font("Segoe UI", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.butCategories.ForeColor = Color.FromArgb(186, 197, 205)
        Me.butCategories.HoverColor1 = Color.FromArgb(88, 96, 103)
        Me.butCategories.HoverColor2 = Color.FromArgb(98, 106, 115)
        Me.butCategories.Location = New Point(300, 100)
        Me.butCategories.Margin = New Padding(0)
        Me.butCategories.Name = "butCategories"
        Me.butCategories.Size = New Size(150, 100)
        Me.butCategories.TabIndex = 530
        Me.butCategories.Text = "Categories"
        Me.butCategories.ToolTipActive = True
        Me.butCategories.ToolTipText = "Manage categories"
        '
        'butPlaylists
        '
        Me.butPlaylists.BackColor = Color.FromArgb(60, 75, 85)
        Me.butPlaylists.BackColor1 = Color.FromArgb(87, 95, 102)
        Me.butPlaylists.BackColor2 = Color.FromArgb(52, 62, 69)
        Me.butPlaylists.BorderHover = True
        Me.butPlaylists.BorderHoverColor = Color.Black
        Me.butPlaylists.BorderNormal = True
        Me.butPlaylists.BorderNormalColor = Color.Black
        Me.butPlaylists.BorderSelectedColor = Color.Black
        Me.butPlaylists.ClickColor1 = Color.FromArgb(68, 74, 81)
        Me.butPlaylists.ClickColor2 = Color.FromArgb(58, 64, 69)
        Me.butPlaylists.Cursor = Cursors.Hand
        Me.butPlaylists.DialogResult = DialogResult.None
        Me.butPlaylists.Dock = DockStyle.Fill
        Me.butPlaylists.Font = New Font("Segoe UI", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.butPlaylists.ForeColor = Color.FromArgb(186, 197, 205)
        Me.butPlaylists.HoverColor1 = Color.FromArgb(88, 96, 103)
        Me.butPlaylists.HoverColor2 = Color.FromArgb(98, 106, 115)
        Me.butPlaylists.Location = New Point(450, 100)
        Me.butPlaylists.Margin = New Padding(0)
        Me.butPlaylists.Name = "butPlaylists"
        Me.butPlaylists.Size = New Size(150, 100)
        Me.butPlaylists.TabIndex = 536
        Me.butPlaylists.Text = "Playlists"
        Me.butPlaylists.ToolTipActive = True
        Me.butPlaylists.ToolTipText = "Manage playlists"
        '
        'butPlugins
        '
        Me.butPlugins.BackColor = Color.FromArgb(60, 75, 85)
        Me.butPlugins.BackColor1 = Color.FromArgb(87, 95, 102)
        Me.butPlugins.BackColor2 = Color.FromArgb(52, 62, 69)
        Me.butPlugins.BorderHover = True
        Me.butPlugins.BorderHoverColor = Color.Black
        Me.butPlugins.BorderNormal = True
        Me.butPlugins.BorderNormalColor = Color.Black
        Me.butPlugins.BorderSelectedColor = Color.Black
        Me.butPlugins.ClickColor1 = Color.FromArgb(68, 74, 81)
        Me.butPlugins.ClickColor2 = Color.FromArgb(58, 64, 69)
        Me.butPlugins.Cursor = Cursors.Hand
        Me.butPlugins.DialogResult = DialogResult.None
        Me.butPlugins.Dock = DockStyle.Fill
        Me.butPlugins.Font = New Font("Segoe UI", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.butPlugins.ForeColor = Color.FromArgb(186, 197, 205)
        Me.butPlugins.HoverColor1 = Color.FromArgb(88, 96, 103)
        Me.butPlugins.HoverColor2 = Color.FromArgb(98, 106, 115)
        Me.butPlugins.Location = New Point(600, 100)
        Me.butPlugins.Margin = New Padding(0)
        Me.butPlugins.Name = "butPlugins"
        Me.butPlugins.Size = New Size(159, 100)
        Me.butPlugins.TabIndex = 520
        Me.butPlugins.Text = "Plugins"
        Me.butPlugins.ToolTipActive = True
        Me.butPlugins.ToolTipText = "Manage plugins"
        '
        'butAbout
        '
        Me.butAbout.BackColor = Color.FromArgb(60, 75, 85)
        Me.butAbout.BackColor1 = Color.FromArgb(87, 95, 102)
        Me.butAbout.BackColor2 = Color.FromArgb(52, 62, 69)
        Me.butAbout.BorderHover = True
        Me.butAbout.BorderHoverColor = Color.Black
        Me.butAbout.BorderNormal = True
        Me.butAbout.BorderNormalColor = Color.Black
        Me.butAbout.BorderSelectedColor = Color.Black
        Me.butAbout.ClickColor1 = Color.FromArgb(68, 74, 81)
        Me.butAbout.ClickColor2 = Color.FromArgb(58, 64, 69)
        Me.butAbout.Cursor = Cursors.Hand
        Me.butAbout.DialogResult = DialogResult.None
        Me.butAbout.Dock = DockStyle.Fill
        Me.butAbout.Font = New Font("Segoe UI", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.butAbout.ForeColor = Color.FromArgb(186, 197, 205)
        Me.butAbout.HoverColor1 = Color.FromArgb(88, 96, 103)
        Me.butAbout.HoverColor2 = Color.FromArgb(98, 106, 115)
        Me.butAbout.Location = New Point(759, 100)
        Me.butAbout.Margin = New Padding(0)
        Me.butAbout.Name = "butAbout"
        Me.butAbout.Size = New Size(159, 100)
        Me.butAbout.TabIndex = 534
        Me.butAbout.Text = "About"
        Me.butAbout.ToolTipActive = True
        Me.butAbout.ToolTipText = "About this program"
        '
        'butClose
        '
        Me.butClose.BackColor = Color.FromArgb(60, 75, 85)
        Me.butClose.BackColor1 = Color.FromArgb(87, 95, 102)
        Me.butClose.BackColor2 = Color.FromArgb(52, 62, 69)
        Me.butClose.BorderHover = True
        Me.butClose.BorderHoverColor = Color.Black
        Me.butClose.BorderNormal = True
        Me.butClose.BorderNormalColor = Color.Black
        Me.butClose.BorderSelectedColor = Color.Black
        Me.butClose.ClickColor1 = Color.FromArgb(68, 74, 81)
        Me.butClose.ClickColor2 = Color.FromArgb(58, 64, 69)
        Me.TableLayoutPanel1.SetColumnSpan(Me.butClose, 6)
        Me.butClose.Cursor = Cursors.Hand
        Me.butClose.DialogResult = DialogResult.None
        Me.butClose.Dock = DockStyle.Fill
        Me.butClose.Font = New Font("Segoe UI", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.butClose.ForeColor = Color.FromArgb(186, 197, 205)
        Me.butClose.HoverColor1 = Color.FromArgb(88, 96, 103)
        Me.butClose.HoverColor2 = Color.FromArgb(98, 106, 115)
        Me.butClose.Location = New Point(0, 200)
        Me.butClose.Margin = New Padding(0)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New Size(918, 50)
        Me.butClose.TabIndex = 535
        Me.butClose.Text = "Close"
        Me.butClose.ToolTipActive = True
        Me.butClose.ToolTipText = "Close this window"
        '
        'Label5
        '
        Me.Label5.BackColor = Color.Black
        Me.Label5.Dock = DockStyle.Top
        Me.Label5.Font = New Font("Segoe UI", 14.25!, FontStyle.Bold, GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.ForeColor = Color.LightSteelBlue
        Me.Label5.Location = New Point(0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Padding = New Padding(3, 0, 0, 0)
        Me.Label5.Size = New Size(918, 40)
        Me.Label5.TabIndex = 572
        Me.Label5.Text = "Global Options"
        Me.Label5.TextAlign = ContentAlignment.MiddleLeft
        Me.Label5.UseMnemonic = False
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = AutoScaleMode.Font
        Me.BackColor = Color.FromArgb(32, 41, 47)
        Me.ClientSize = New Size(918, 290)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Label5)
        Me.FormBorderStyle = FormBorderStyle.FixedToolWindow
        Me.Icon = Resources.hpj
        Me.MaximizeBox = False
        Me.Name = "MainForm"
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "Options"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents butImportFolder As Evritec.Forms.Controls.HoverGradientButton

    Private WithEvents butImportTrack As Evritec.Forms.Controls.HoverGradientButton

    Private WithEvents butCategories As Evritec.Forms.Controls.HoverGradientButton

    Private WithEvents butRotations As Evritec.Forms.Controls.HoverGradientButton

    Private Label5 As Label

    Private WithEvents butOptions As Evritec.Forms.Controls.HoverGradientButton

    Private WithEvents butPlugins As Evritec.Forms.Controls.HoverGradientButton

    Private WithEvents butShortcuts As Evritec.Forms.Controls.HoverGradientButton

    Private WithEvents butEvents As Evritec.Forms.Controls.HoverGradientButton

    Private WithEvents butUsers As Evritec.Forms.Controls.HoverGradientButton

    Private WithEvents butAbout As Evritec.Forms.Controls.HoverGradientButton

    Private WithEvents butClose As Evritec.Forms.Controls.HoverGradientButton

    Private WithEvents TableLayoutPanel1 As TableLayoutPanel

    Private WithEvents butPlaylists As Evritec.Forms.Controls.HoverGradientButton

    Private WithEvents butStyles As Evritec.Forms.Controls.HoverGradientButton
End Class
