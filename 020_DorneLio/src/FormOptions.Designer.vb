<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormOptions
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
        Me.butPlugins = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butOptions = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butRotations = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.grOptions = New System.Windows.Forms.GroupBox()
        Me.butShortcuts = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butCategories = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butImportFolder = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butImportTrack = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butClose = New System.Windows.Forms.Button()
        Me.topLabel = New System.Windows.Forms.Label()
        Me.butAbout = New System.Windows.Forms.Button()
        Me.butEvents = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.grOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'butPlugins
        '
        Me.butPlugins.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.butPlugins.BorderHover = True
        Me.butPlugins.BorderHoverColor = System.Drawing.Color.Black
        Me.butPlugins.BorderNormal = True
        Me.butPlugins.BorderNormalColor = System.Drawing.Color.Black
        Me.butPlugins.BorderSelectedColor = System.Drawing.Color.Black
        Me.butPlugins.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butPlugins.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butPlugins.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.butPlugins.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.butPlugins.Location = New System.Drawing.Point(234, 142)
        Me.butPlugins.Name = "butPlugins"
        Me.butPlugins.Size = New System.Drawing.Size(200, 35)
        Me.butPlugins.TabIndex = 520
        Me.butPlugins.Text = "PLUGINS"
        '
        'butOptions
        '
        Me.butOptions.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.butOptions.BorderHover = True
        Me.butOptions.BorderHoverColor = System.Drawing.Color.Black
        Me.butOptions.BorderNormal = True
        Me.butOptions.BorderNormalColor = System.Drawing.Color.Black
        Me.butOptions.BorderSelectedColor = System.Drawing.Color.Black
        Me.butOptions.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butOptions.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butOptions.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.butOptions.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.butOptions.Location = New System.Drawing.Point(28, 20)
        Me.butOptions.Name = "butOptions"
        Me.butOptions.Size = New System.Drawing.Size(200, 35)
        Me.butOptions.TabIndex = 524
        Me.butOptions.Text = "MAIN OPTIONS"
        '
        'butRotations
        '
        Me.butRotations.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.butRotations.BorderHover = True
        Me.butRotations.BorderHoverColor = System.Drawing.Color.Black
        Me.butRotations.BorderNormal = True
        Me.butRotations.BorderNormalColor = System.Drawing.Color.Black
        Me.butRotations.BorderSelectedColor = System.Drawing.Color.Black
        Me.butRotations.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butRotations.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butRotations.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.butRotations.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.butRotations.Location = New System.Drawing.Point(28, 61)
        Me.butRotations.Name = "butRotations"
        Me.butRotations.Size = New System.Drawing.Size(200, 35)
        Me.butRotations.TabIndex = 526
        Me.butRotations.Text = "SONG ROTATIONS"
        '
        'grOptions
        '
        Me.grOptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grOptions.Controls.Add(Me.butEvents)
        Me.grOptions.Controls.Add(Me.butShortcuts)
        Me.grOptions.Controls.Add(Me.butCategories)
        Me.grOptions.Controls.Add(Me.butImportFolder)
        Me.grOptions.Controls.Add(Me.butOptions)
        Me.grOptions.Controls.Add(Me.butImportTrack)
        Me.grOptions.Controls.Add(Me.butPlugins)
        Me.grOptions.Controls.Add(Me.butRotations)
        Me.grOptions.Location = New System.Drawing.Point(10, 50)
        Me.grOptions.Margin = New System.Windows.Forms.Padding(0)
        Me.grOptions.Name = "grOptions"
        Me.grOptions.Size = New System.Drawing.Size(462, 187)
        Me.grOptions.TabIndex = 527
        Me.grOptions.TabStop = False
        Me.grOptions.Text = "Set Options"
        '
        'butShortcuts
        '
        Me.butShortcuts.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.butShortcuts.BorderHover = True
        Me.butShortcuts.BorderHoverColor = System.Drawing.Color.Black
        Me.butShortcuts.BorderNormal = True
        Me.butShortcuts.BorderNormalColor = System.Drawing.Color.Black
        Me.butShortcuts.BorderSelectedColor = System.Drawing.Color.Black
        Me.butShortcuts.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butShortcuts.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butShortcuts.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.butShortcuts.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.butShortcuts.Location = New System.Drawing.Point(28, 142)
        Me.butShortcuts.Name = "butShortcuts"
        Me.butShortcuts.Size = New System.Drawing.Size(200, 35)
        Me.butShortcuts.TabIndex = 531
        Me.butShortcuts.Text = "SHORTCUTS"
        '
        'butCategories
        '
        Me.butCategories.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.butCategories.BorderHover = True
        Me.butCategories.BorderHoverColor = System.Drawing.Color.Black
        Me.butCategories.BorderNormal = True
        Me.butCategories.BorderNormalColor = System.Drawing.Color.Black
        Me.butCategories.BorderSelectedColor = System.Drawing.Color.Black
        Me.butCategories.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butCategories.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butCategories.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.butCategories.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.butCategories.Location = New System.Drawing.Point(234, 101)
        Me.butCategories.Name = "butCategories"
        Me.butCategories.Size = New System.Drawing.Size(200, 35)
        Me.butCategories.TabIndex = 530
        Me.butCategories.Text = "CATEGORIES"
        '
        'butImportFolder
        '
        Me.butImportFolder.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.butImportFolder.BorderHover = True
        Me.butImportFolder.BorderHoverColor = System.Drawing.Color.Black
        Me.butImportFolder.BorderNormal = True
        Me.butImportFolder.BorderNormalColor = System.Drawing.Color.Black
        Me.butImportFolder.BorderSelectedColor = System.Drawing.Color.Black
        Me.butImportFolder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butImportFolder.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butImportFolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.butImportFolder.ForeColor = System.Drawing.Color.Black
        Me.butImportFolder.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.butImportFolder.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.butImportFolder.Location = New System.Drawing.Point(234, 60)
        Me.butImportFolder.Name = "butImportFolder"
        Me.butImportFolder.Size = New System.Drawing.Size(200, 35)
        Me.butImportFolder.TabIndex = 528
        Me.butImportFolder.Text = "IMPORT FOLDER"
        '
        'butImportTrack
        '
        Me.butImportTrack.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.butImportTrack.BorderHover = True
        Me.butImportTrack.BorderHoverColor = System.Drawing.Color.Black
        Me.butImportTrack.BorderNormal = True
        Me.butImportTrack.BorderNormalColor = System.Drawing.Color.Black
        Me.butImportTrack.BorderSelectedColor = System.Drawing.Color.Black
        Me.butImportTrack.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butImportTrack.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butImportTrack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.butImportTrack.ForeColor = System.Drawing.Color.Black
        Me.butImportTrack.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.butImportTrack.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.butImportTrack.Location = New System.Drawing.Point(234, 19)
        Me.butImportTrack.Name = "butImportTrack"
        Me.butImportTrack.Size = New System.Drawing.Size(200, 35)
        Me.butImportTrack.TabIndex = 529
        Me.butImportTrack.Text = "IMPORT TRACK"
        '
        'butClose
        '
        Me.butClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butClose.Location = New System.Drawing.Point(372, 241)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(100, 25)
        Me.butClose.TabIndex = 528
        Me.butClose.Text = "Close"
        Me.butClose.UseVisualStyleBackColor = True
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
        Me.topLabel.Size = New System.Drawing.Size(486, 40)
        Me.topLabel.TabIndex = 572
        Me.topLabel.Text = "Options & Tools"
        Me.topLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.topLabel.UseMnemonic = False
        '
        'butAbout
        '
        Me.butAbout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butAbout.Location = New System.Drawing.Point(10, 241)
        Me.butAbout.Name = "butAbout"
        Me.butAbout.Size = New System.Drawing.Size(100, 25)
        Me.butAbout.TabIndex = 573
        Me.butAbout.Text = "About"
        Me.butAbout.UseVisualStyleBackColor = True
        '
        'butEvents
        '
        Me.butEvents.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.butEvents.BorderHover = True
        Me.butEvents.BorderHoverColor = System.Drawing.Color.Black
        Me.butEvents.BorderNormal = True
        Me.butEvents.BorderNormalColor = System.Drawing.Color.Black
        Me.butEvents.BorderSelectedColor = System.Drawing.Color.Black
        Me.butEvents.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butEvents.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butEvents.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.butEvents.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.butEvents.Location = New System.Drawing.Point(28, 101)
        Me.butEvents.Name = "butEvents"
        Me.butEvents.Size = New System.Drawing.Size(200, 35)
        Me.butEvents.TabIndex = 532
        Me.butEvents.Text = "EVENTS"
        '
        'FormOptions
        '
        Me.AcceptButton = Me.butAbout
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.butClose
        Me.ClientSize = New System.Drawing.Size(486, 273)
        Me.Controls.Add(Me.butAbout)
        Me.Controls.Add(Me.topLabel)
        Me.Controls.Add(Me.butClose)
        Me.Controls.Add(Me.grOptions)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = Global.DorneLio.My.Resources.ImageResources.configuration
        Me.MaximizeBox = False
        Me.Name = "FormOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Options"
        Me.grOptions.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents butImportFolder As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butImportTrack As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butAbout As System.Windows.Forms.Button
    Private WithEvents butCategories As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private grOptions As System.Windows.Forms.GroupBox
    Private WithEvents butRotations As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private topLabel As Label
    Private WithEvents butClose As System.Windows.Forms.Button
    Private WithEvents butOptions As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butPlugins As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butShortcuts As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butEvents As garraVan.Evritec.Forms.Controls.HoverGradientButton
End Class
