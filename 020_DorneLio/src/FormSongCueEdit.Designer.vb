Partial Class FormSongCueEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then

            _updateTimer.Dispose()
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
        Me.grOperations = New System.Windows.Forms.GroupBox()
        Me.lbEnd = New System.Windows.Forms.Label()
        Me.lbNext = New System.Windows.Forms.Label()
        Me.lbOutro = New System.Windows.Forms.Label()
        Me.lbHookOut = New System.Windows.Forms.Label()
        Me.lbHookIn = New System.Windows.Forms.Label()
        Me.lbLoopOut = New System.Windows.Forms.Label()
        Me.lbLoopIn = New System.Windows.Forms.Label()
        Me.lbIntro = New System.Windows.Forms.Label()
        Me.lbStart = New System.Windows.Forms.Label()
        Me.butDeleteMarker = New System.Windows.Forms.Button()
        Me.butAddMarker = New System.Windows.Forms.Button()
        Me.butAutoCue = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.bcueEND = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.bcueNEXT = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.bcueOUTRO = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.bcueHOUT = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.bcueHIN = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.bcueLOUT = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.bcueLIN = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.bcueINTRO = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.bcueSTART = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butLoop = New System.Windows.Forms.Button()
        Me.butStop = New System.Windows.Forms.Button()
        Me.butFfd = New System.Windows.Forms.Button()
        Me.butBack = New System.Windows.Forms.Button()
        Me.butPlay = New System.Windows.Forms.Button()
        Me.nmFadeIn = New System.Windows.Forms.NumericUpDown()
        Me.lbFadeIn = New System.Windows.Forms.Label()
        Me.nmFadeOut = New System.Windows.Forms.NumericUpDown()
        Me.lbFadeOut = New System.Windows.Forms.Label()
        Me.lbRemaining = New System.Windows.Forms.Label()
        Me.bSave = New System.Windows.Forms.Button()
        Me.bCancel = New System.Windows.Forms.Button()
        Me.TopLabel = New garraVan.Evritec.Forms.Controls.GradientLabel()
        Me.bPlay = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.bStop = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.waveFormBox = New System.Windows.Forms.PictureBox()
        Me.menuMarkers = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddMarkerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.STARTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.INTROToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LOOPINToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LOOPOUTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HOOKINToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HOOKOUTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OUTROToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NEXTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ENDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveMarkerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbTotalTime = New System.Windows.Forms.Label()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.trackBar1 = New System.Windows.Forms.TrackBar()
        Me.grFading = New System.Windows.Forms.GroupBox()
        Me.grCustomSettings = New System.Windows.Forms.GroupBox()
        Me.butDefault = New System.Windows.Forms.Button()
        Me.lbNextStartDB = New System.Windows.Forms.Label()
        Me.butCustSet = New System.Windows.Forms.Button()
        Me.lbNextStart = New System.Windows.Forms.Label()
        Me.butDefSet = New System.Windows.Forms.Button()
        Me.selDbNext = New System.Windows.Forms.NumericUpDown()
        Me.lbEndLevelDB = New System.Windows.Forms.Label()
        Me.lbStartLevelDB = New System.Windows.Forms.Label()
        Me.lbEndLevel = New System.Windows.Forms.Label()
        Me.selDbOut = New System.Windows.Forms.NumericUpDown()
        Me.selDbIn = New System.Windows.Forms.NumericUpDown()
        Me.lbStartLevelThr = New System.Windows.Forms.Label()
        Me.ckSaveWaform = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grOperations.SuspendLayout()
        CType(Me.nmFadeIn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmFadeOut, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopLabel.SuspendLayout()
        CType(Me.waveFormBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.menuMarkers.SuspendLayout()
        Me.panel1.SuspendLayout()
        CType(Me.trackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grFading.SuspendLayout()
        Me.grCustomSettings.SuspendLayout()
        CType(Me.selDbNext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.selDbOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.selDbIn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grOperations
        '
        Me.grOperations.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grOperations.Controls.Add(Me.lbEnd)
        Me.grOperations.Controls.Add(Me.lbNext)
        Me.grOperations.Controls.Add(Me.lbOutro)
        Me.grOperations.Controls.Add(Me.lbHookOut)
        Me.grOperations.Controls.Add(Me.lbHookIn)
        Me.grOperations.Controls.Add(Me.lbLoopOut)
        Me.grOperations.Controls.Add(Me.lbLoopIn)
        Me.grOperations.Controls.Add(Me.lbIntro)
        Me.grOperations.Controls.Add(Me.lbStart)
        Me.grOperations.Controls.Add(Me.butDeleteMarker)
        Me.grOperations.Controls.Add(Me.butAddMarker)
        Me.grOperations.Controls.Add(Me.butAutoCue)
        Me.grOperations.Controls.Add(Me.bcueEND)
        Me.grOperations.Controls.Add(Me.bcueNEXT)
        Me.grOperations.Controls.Add(Me.bcueOUTRO)
        Me.grOperations.Controls.Add(Me.bcueHOUT)
        Me.grOperations.Controls.Add(Me.bcueHIN)
        Me.grOperations.Controls.Add(Me.bcueLOUT)
        Me.grOperations.Controls.Add(Me.bcueLIN)
        Me.grOperations.Controls.Add(Me.bcueINTRO)
        Me.grOperations.Controls.Add(Me.bcueSTART)
        Me.grOperations.Controls.Add(Me.butLoop)
        Me.grOperations.Controls.Add(Me.butStop)
        Me.grOperations.Controls.Add(Me.butFfd)
        Me.grOperations.Controls.Add(Me.butBack)
        Me.grOperations.Controls.Add(Me.butPlay)
        Me.grOperations.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.grOperations.Location = New System.Drawing.Point(4, 364)
        Me.grOperations.Margin = New System.Windows.Forms.Padding(1)
        Me.grOperations.Name = "grOperations"
        Me.grOperations.Size = New System.Drawing.Size(1010, 142)
        Me.grOperations.TabIndex = 40
        Me.grOperations.TabStop = False
        Me.grOperations.Text = "OPERATIONS"
        '
        'lbEnd
        '
        Me.lbEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbEnd.Location = New System.Drawing.Point(746, 23)
        Me.lbEnd.Name = "lbEnd"
        Me.lbEnd.Size = New System.Drawing.Size(90, 20)
        Me.lbEnd.TabIndex = 552
        Me.lbEnd.Text = "00:00:00"
        Me.lbEnd.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbNext
        '
        Me.lbNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbNext.Location = New System.Drawing.Point(654, 23)
        Me.lbNext.Name = "lbNext"
        Me.lbNext.Size = New System.Drawing.Size(90, 20)
        Me.lbNext.TabIndex = 551
        Me.lbNext.Text = "00:00:00"
        Me.lbNext.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbOutro
        '
        Me.lbOutro.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbOutro.Location = New System.Drawing.Point(562, 23)
        Me.lbOutro.Name = "lbOutro"
        Me.lbOutro.Size = New System.Drawing.Size(90, 20)
        Me.lbOutro.TabIndex = 550
        Me.lbOutro.Text = "00:00:00"
        Me.lbOutro.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbHookOut
        '
        Me.lbHookOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbHookOut.Location = New System.Drawing.Point(470, 23)
        Me.lbHookOut.Name = "lbHookOut"
        Me.lbHookOut.Size = New System.Drawing.Size(90, 20)
        Me.lbHookOut.TabIndex = 549
        Me.lbHookOut.Text = "00:00:00"
        Me.lbHookOut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbHookIn
        '
        Me.lbHookIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbHookIn.Location = New System.Drawing.Point(378, 23)
        Me.lbHookIn.Name = "lbHookIn"
        Me.lbHookIn.Size = New System.Drawing.Size(90, 20)
        Me.lbHookIn.TabIndex = 548
        Me.lbHookIn.Text = "00:00:00"
        Me.lbHookIn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbLoopOut
        '
        Me.lbLoopOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbLoopOut.Location = New System.Drawing.Point(286, 23)
        Me.lbLoopOut.Name = "lbLoopOut"
        Me.lbLoopOut.Size = New System.Drawing.Size(90, 20)
        Me.lbLoopOut.TabIndex = 547
        Me.lbLoopOut.Text = "00:00:00"
        Me.lbLoopOut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbLoopIn
        '
        Me.lbLoopIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbLoopIn.Location = New System.Drawing.Point(194, 23)
        Me.lbLoopIn.Name = "lbLoopIn"
        Me.lbLoopIn.Size = New System.Drawing.Size(90, 20)
        Me.lbLoopIn.TabIndex = 546
        Me.lbLoopIn.Text = "00:00:00"
        Me.lbLoopIn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbIntro
        '
        Me.lbIntro.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbIntro.Location = New System.Drawing.Point(102, 23)
        Me.lbIntro.Name = "lbIntro"
        Me.lbIntro.Size = New System.Drawing.Size(90, 20)
        Me.lbIntro.TabIndex = 545
        Me.lbIntro.Text = "00:00:00"
        Me.lbIntro.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbStart
        '
        Me.lbStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbStart.Location = New System.Drawing.Point(10, 23)
        Me.lbStart.Name = "lbStart"
        Me.lbStart.Size = New System.Drawing.Size(90, 20)
        Me.lbStart.TabIndex = 544
        Me.lbStart.Text = "00:00:00"
        Me.lbStart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butDeleteMarker
        '
        Me.butDeleteMarker.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.butDeleteMarker.Image = My.Resources.ImageResources._16x16Close
        Me.butDeleteMarker.Location = New System.Drawing.Point(126, 79)
        Me.butDeleteMarker.Margin = New System.Windows.Forms.Padding(1)
        Me.butDeleteMarker.Name = "butDeleteMarker"
        Me.butDeleteMarker.Size = New System.Drawing.Size(115, 50)
        Me.butDeleteMarker.TabIndex = 543
        Me.ToolTip1.SetToolTip(Me.butDeleteMarker, "Remove selected marker")
        Me.butDeleteMarker.UseVisualStyleBackColor = True
        '
        'butAddMarker
        '
        Me.butAddMarker.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.butAddMarker.Image = My.Resources.ImageResources._16x16Down2
        Me.butAddMarker.Location = New System.Drawing.Point(9, 79)
        Me.butAddMarker.Margin = New System.Windows.Forms.Padding(1)
        Me.butAddMarker.Name = "butAddMarker"
        Me.butAddMarker.Size = New System.Drawing.Size(115, 50)
        Me.butAddMarker.TabIndex = 542
        Me.ToolTip1.SetToolTip(Me.butAddMarker, "Add Selected Marker")
        Me.butAddMarker.UseVisualStyleBackColor = True
        '
        'butAutoCue
        '
        Me.butAutoCue.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.butAutoCue.BorderHover = True
        Me.butAutoCue.BorderHoverColor = System.Drawing.Color.Black
        Me.butAutoCue.BorderNormal = True
        Me.butAutoCue.BorderNormalColor = System.Drawing.Color.Black
        Me.butAutoCue.BorderSelectedColor = System.Drawing.Color.Black
        Me.butAutoCue.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.ToggleButton
        Me.butAutoCue.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butAutoCue.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butAutoCue.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.butAutoCue.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.butAutoCue.Location = New System.Drawing.Point(838, 52)
        Me.butAutoCue.Margin = New System.Windows.Forms.Padding(1)
        Me.butAutoCue.Name = "butAutoCue"
        Me.butAutoCue.OptionGroup = 254
        Me.butAutoCue.Size = New System.Drawing.Size(162, 20)
        Me.butAutoCue.TabIndex = 541
        Me.butAutoCue.Text = "AUTO SELECT"
        '
        'bcueEND
        '
        Me.bcueEND.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.bcueEND.BorderHover = True
        Me.bcueEND.BorderHoverColor = System.Drawing.Color.Black
        Me.bcueEND.BorderNormal = True
        Me.bcueEND.BorderNormalColor = System.Drawing.Color.Black
        Me.bcueEND.BorderSelectedColor = System.Drawing.Color.Black
        Me.bcueEND.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.OptionButton
        Me.bcueEND.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bcueEND.DialogResult = System.Windows.Forms.DialogResult.None
        Me.bcueEND.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.bcueEND.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.bcueEND.Location = New System.Drawing.Point(746, 52)
        Me.bcueEND.Margin = New System.Windows.Forms.Padding(1)
        Me.bcueEND.Name = "bcueEND"
        Me.bcueEND.OptionGroup = 257
        Me.bcueEND.Size = New System.Drawing.Size(90, 20)
        Me.bcueEND.TabIndex = 540
        Me.bcueEND.Text = "END"
        '
        'bcueNEXT
        '
        Me.bcueNEXT.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.bcueNEXT.BorderHover = True
        Me.bcueNEXT.BorderHoverColor = System.Drawing.Color.Black
        Me.bcueNEXT.BorderNormal = True
        Me.bcueNEXT.BorderNormalColor = System.Drawing.Color.Black
        Me.bcueNEXT.BorderSelectedColor = System.Drawing.Color.Black
        Me.bcueNEXT.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.OptionButton
        Me.bcueNEXT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bcueNEXT.DialogResult = System.Windows.Forms.DialogResult.None
        Me.bcueNEXT.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.bcueNEXT.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.bcueNEXT.Location = New System.Drawing.Point(654, 52)
        Me.bcueNEXT.Margin = New System.Windows.Forms.Padding(1)
        Me.bcueNEXT.Name = "bcueNEXT"
        Me.bcueNEXT.OptionGroup = 257
        Me.bcueNEXT.Size = New System.Drawing.Size(90, 20)
        Me.bcueNEXT.TabIndex = 539
        Me.bcueNEXT.Text = "NEXT"
        '
        'bcueOUTRO
        '
        Me.bcueOUTRO.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.bcueOUTRO.BorderHover = True
        Me.bcueOUTRO.BorderHoverColor = System.Drawing.Color.Black
        Me.bcueOUTRO.BorderNormal = True
        Me.bcueOUTRO.BorderNormalColor = System.Drawing.Color.Black
        Me.bcueOUTRO.BorderSelectedColor = System.Drawing.Color.Black
        Me.bcueOUTRO.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.OptionButton
        Me.bcueOUTRO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bcueOUTRO.DialogResult = System.Windows.Forms.DialogResult.None
        Me.bcueOUTRO.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.bcueOUTRO.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.bcueOUTRO.Location = New System.Drawing.Point(562, 52)
        Me.bcueOUTRO.Margin = New System.Windows.Forms.Padding(1)
        Me.bcueOUTRO.Name = "bcueOUTRO"
        Me.bcueOUTRO.OptionGroup = 257
        Me.bcueOUTRO.Size = New System.Drawing.Size(90, 20)
        Me.bcueOUTRO.TabIndex = 538
        Me.bcueOUTRO.Text = "OUTRO"
        '
        'bcueHOUT
        '
        Me.bcueHOUT.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.bcueHOUT.BorderHover = True
        Me.bcueHOUT.BorderHoverColor = System.Drawing.Color.Black
        Me.bcueHOUT.BorderNormal = True
        Me.bcueHOUT.BorderNormalColor = System.Drawing.Color.Black
        Me.bcueHOUT.BorderSelectedColor = System.Drawing.Color.Black
        Me.bcueHOUT.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.OptionButton
        Me.bcueHOUT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bcueHOUT.DialogResult = System.Windows.Forms.DialogResult.None
        Me.bcueHOUT.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.bcueHOUT.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.bcueHOUT.Location = New System.Drawing.Point(470, 52)
        Me.bcueHOUT.Margin = New System.Windows.Forms.Padding(1)
        Me.bcueHOUT.Name = "bcueHOUT"
        Me.bcueHOUT.OptionGroup = 257
        Me.bcueHOUT.Size = New System.Drawing.Size(90, 20)
        Me.bcueHOUT.TabIndex = 537
        Me.bcueHOUT.Text = "HOOK OUT"
        '
        'bcueHIN
        '
        Me.bcueHIN.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.bcueHIN.BorderHover = True
        Me.bcueHIN.BorderHoverColor = System.Drawing.Color.Black
        Me.bcueHIN.BorderNormal = True
        Me.bcueHIN.BorderNormalColor = System.Drawing.Color.Black
        Me.bcueHIN.BorderSelectedColor = System.Drawing.Color.Black
        Me.bcueHIN.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.OptionButton
        Me.bcueHIN.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bcueHIN.DialogResult = System.Windows.Forms.DialogResult.None
        Me.bcueHIN.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.bcueHIN.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.bcueHIN.Location = New System.Drawing.Point(378, 52)
        Me.bcueHIN.Margin = New System.Windows.Forms.Padding(1)
        Me.bcueHIN.Name = "bcueHIN"
        Me.bcueHIN.OptionGroup = 257
        Me.bcueHIN.Size = New System.Drawing.Size(90, 20)
        Me.bcueHIN.TabIndex = 536
        Me.bcueHIN.Text = "HOOK IN"
        '
        'bcueLOUT
        '
        Me.bcueLOUT.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.bcueLOUT.BorderHover = True
        Me.bcueLOUT.BorderHoverColor = System.Drawing.Color.Black
        Me.bcueLOUT.BorderNormal = True
        Me.bcueLOUT.BorderNormalColor = System.Drawing.Color.Black
        Me.bcueLOUT.BorderSelectedColor = System.Drawing.Color.Black
        Me.bcueLOUT.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.OptionButton
        Me.bcueLOUT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bcueLOUT.DialogResult = System.Windows.Forms.DialogResult.None
        Me.bcueLOUT.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.bcueLOUT.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.bcueLOUT.Location = New System.Drawing.Point(286, 52)
        Me.bcueLOUT.Margin = New System.Windows.Forms.Padding(1)
        Me.bcueLOUT.Name = "bcueLOUT"
        Me.bcueLOUT.OptionGroup = 257
        Me.bcueLOUT.Size = New System.Drawing.Size(90, 20)
        Me.bcueLOUT.TabIndex = 535
        Me.bcueLOUT.Text = "LOOP OUT"
        '
        'bcueLIN
        '
        Me.bcueLIN.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.bcueLIN.BorderHover = True
        Me.bcueLIN.BorderHoverColor = System.Drawing.Color.Black
        Me.bcueLIN.BorderNormal = True
        Me.bcueLIN.BorderNormalColor = System.Drawing.Color.Black
        Me.bcueLIN.BorderSelectedColor = System.Drawing.Color.Black
        Me.bcueLIN.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.OptionButton
        Me.bcueLIN.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bcueLIN.DialogResult = System.Windows.Forms.DialogResult.None
        Me.bcueLIN.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.bcueLIN.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.bcueLIN.Location = New System.Drawing.Point(194, 52)
        Me.bcueLIN.Margin = New System.Windows.Forms.Padding(1)
        Me.bcueLIN.Name = "bcueLIN"
        Me.bcueLIN.OptionGroup = 257
        Me.bcueLIN.Size = New System.Drawing.Size(90, 20)
        Me.bcueLIN.TabIndex = 534
        Me.bcueLIN.Text = "LOOP IN"
        '
        'bcueINTRO
        '
        Me.bcueINTRO.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.bcueINTRO.BorderHover = True
        Me.bcueINTRO.BorderHoverColor = System.Drawing.Color.Black
        Me.bcueINTRO.BorderNormal = True
        Me.bcueINTRO.BorderNormalColor = System.Drawing.Color.Black
        Me.bcueINTRO.BorderSelectedColor = System.Drawing.Color.Black
        Me.bcueINTRO.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.OptionButton
        Me.bcueINTRO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bcueINTRO.DialogResult = System.Windows.Forms.DialogResult.None
        Me.bcueINTRO.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.bcueINTRO.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.bcueINTRO.Location = New System.Drawing.Point(102, 52)
        Me.bcueINTRO.Margin = New System.Windows.Forms.Padding(1)
        Me.bcueINTRO.Name = "bcueINTRO"
        Me.bcueINTRO.OptionGroup = 257
        Me.bcueINTRO.Size = New System.Drawing.Size(90, 20)
        Me.bcueINTRO.TabIndex = 533
        Me.bcueINTRO.Text = "INTRO"
        '
        'bcueSTART
        '
        Me.bcueSTART.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.bcueSTART.BorderHover = True
        Me.bcueSTART.BorderHoverColor = System.Drawing.Color.Black
        Me.bcueSTART.BorderNormal = True
        Me.bcueSTART.BorderNormalColor = System.Drawing.Color.Black
        Me.bcueSTART.BorderSelectedColor = System.Drawing.Color.Black
        Me.bcueSTART.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.OptionButton
        Me.bcueSTART.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bcueSTART.DialogResult = System.Windows.Forms.DialogResult.None
        Me.bcueSTART.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.bcueSTART.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.bcueSTART.Location = New System.Drawing.Point(10, 52)
        Me.bcueSTART.Margin = New System.Windows.Forms.Padding(1)
        Me.bcueSTART.Name = "bcueSTART"
        Me.bcueSTART.OptionGroup = 257
        Me.bcueSTART.Selected = True
        Me.bcueSTART.Size = New System.Drawing.Size(90, 20)
        Me.bcueSTART.TabIndex = 532
        Me.bcueSTART.Text = "START"
        '
        'butLoop
        '
        Me.butLoop.Image = My.Resources.ImageResources._24x24_blue_repeat
        Me.butLoop.Location = New System.Drawing.Point(699, 79)
        Me.butLoop.Margin = New System.Windows.Forms.Padding(1)
        Me.butLoop.Name = "butLoop"
        Me.butLoop.Size = New System.Drawing.Size(150, 50)
        Me.butLoop.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.butLoop, "Loop mode")
        Me.butLoop.UseVisualStyleBackColor = True
        '
        'butStop
        '
        Me.butStop.Image = My.Resources.ImageResources._16x16controlstop
        Me.butStop.Location = New System.Drawing.Point(547, 79)
        Me.butStop.Margin = New System.Windows.Forms.Padding(1)
        Me.butStop.Name = "butStop"
        Me.butStop.Size = New System.Drawing.Size(150, 50)
        Me.butStop.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.butStop, "Stop playing")
        Me.butStop.UseVisualStyleBackColor = True
        '
        'butFfd
        '
        Me.butFfd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.butFfd.Image = My.Resources.ImageResources._16x16Forward
        Me.butFfd.Location = New System.Drawing.Point(395, 79)
        Me.butFfd.Margin = New System.Windows.Forms.Padding(1)
        Me.butFfd.Name = "butFfd"
        Me.butFfd.Size = New System.Drawing.Size(150, 50)
        Me.butFfd.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.butFfd, "Move marker forward")
        Me.butFfd.UseVisualStyleBackColor = True
        '
        'butBack
        '
        Me.butBack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.butBack.Image = My.Resources.ImageResources._16x16Backward
        Me.butBack.Location = New System.Drawing.Point(243, 79)
        Me.butBack.Margin = New System.Windows.Forms.Padding(1)
        Me.butBack.Name = "butBack"
        Me.butBack.Size = New System.Drawing.Size(150, 50)
        Me.butBack.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.butBack, "Move marker backword")
        Me.butBack.UseVisualStyleBackColor = True
        '
        'butPlay
        '
        Me.butPlay.Image = My.Resources.ImageResources._16x16Play
        Me.butPlay.Location = New System.Drawing.Point(851, 79)
        Me.butPlay.Margin = New System.Windows.Forms.Padding(1)
        Me.butPlay.Name = "butPlay"
        Me.butPlay.Size = New System.Drawing.Size(150, 50)
        Me.butPlay.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.butPlay, "Play")
        Me.butPlay.UseVisualStyleBackColor = True
        '
        'nmFadeIn
        '
        Me.nmFadeIn.DecimalPlaces = 3
        Me.nmFadeIn.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nmFadeIn.Location = New System.Drawing.Point(178, 18)
        Me.nmFadeIn.Maximum = New Decimal(New Integer() {60000, 0, 0, 0})
        Me.nmFadeIn.Name = "nmFadeIn"
        Me.nmFadeIn.Size = New System.Drawing.Size(64, 20)
        Me.nmFadeIn.TabIndex = 1
        '
        'lbFadeIn
        '
        Me.lbFadeIn.Location = New System.Drawing.Point(6, 18)
        Me.lbFadeIn.Margin = New System.Windows.Forms.Padding(0)
        Me.lbFadeIn.Name = "lbFadeIn"
        Me.lbFadeIn.Size = New System.Drawing.Size(169, 17)
        Me.lbFadeIn.TabIndex = 0
        Me.lbFadeIn.Text = "Fade IN"
        Me.lbFadeIn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nmFadeOut
        '
        Me.nmFadeOut.DecimalPlaces = 3
        Me.nmFadeOut.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nmFadeOut.Location = New System.Drawing.Point(178, 44)
        Me.nmFadeOut.Maximum = New Decimal(New Integer() {60000, 0, 0, 0})
        Me.nmFadeOut.Name = "nmFadeOut"
        Me.nmFadeOut.Size = New System.Drawing.Size(64, 20)
        Me.nmFadeOut.TabIndex = 3
        '
        'lbFadeOut
        '
        Me.lbFadeOut.Location = New System.Drawing.Point(6, 44)
        Me.lbFadeOut.Margin = New System.Windows.Forms.Padding(0)
        Me.lbFadeOut.Name = "lbFadeOut"
        Me.lbFadeOut.Size = New System.Drawing.Size(169, 17)
        Me.lbFadeOut.TabIndex = 2
        Me.lbFadeOut.Text = "Fade OUT"
        Me.lbFadeOut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbRemaining
        '
        Me.lbRemaining.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbRemaining.BackColor = System.Drawing.Color.DimGray
        Me.lbRemaining.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbRemaining.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbRemaining.ForeColor = System.Drawing.Color.Silver
        Me.lbRemaining.Location = New System.Drawing.Point(912, 5)
        Me.lbRemaining.Name = "lbRemaining"
        Me.lbRemaining.Size = New System.Drawing.Size(103, 23)
        Me.lbRemaining.TabIndex = 48
        Me.lbRemaining.Text = "00:00:00"
        Me.lbRemaining.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bSave
        '
        Me.bSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bSave.BackColor = System.Drawing.SystemColors.Control
        Me.bSave.Location = New System.Drawing.Point(800, 627)
        Me.bSave.Name = "bSave"
        Me.bSave.Size = New System.Drawing.Size(105, 30)
        Me.bSave.TabIndex = 210
        Me.bSave.Text = "Save"
        Me.bSave.UseVisualStyleBackColor = True
        '
        'bCancel
        '
        Me.bCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bCancel.BackColor = System.Drawing.SystemColors.Control
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Location = New System.Drawing.Point(909, 627)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(105, 30)
        Me.bCancel.TabIndex = 220
        Me.bCancel.Text = "Cancel"
        Me.bCancel.UseVisualStyleBackColor = True
        '
        'TopLabel
        '
        Me.TopLabel.BackColor = System.Drawing.SystemColors.Control
        Me.TopLabel.BackColour1 = System.Drawing.Color.DimGray
        Me.TopLabel.BackColour2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.TopLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TopLabel.Controls.Add(Me.bPlay)
        Me.TopLabel.Controls.Add(Me.bStop)
        Me.TopLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopLabel.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TopLabel.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.TopLabel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.TopLabel.Location = New System.Drawing.Point(0, 0)
        Me.TopLabel.Name = "TopLabel"
        Me.TopLabel.Padding = New System.Windows.Forms.Padding(100, 0, 0, 10)
        Me.TopLabel.Size = New System.Drawing.Size(1018, 60)
        Me.TopLabel.TabIndex = 223
        Me.TopLabel.Text = "Track Editor"
        Me.TopLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TopLabel.UseMnemonic = False
        '
        'bPlay
        '
        Me.bPlay.BackColor1 = System.Drawing.Color.DimGray
        Me.bPlay.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.bPlay.BorderHover = True
        Me.bPlay.BorderHoverColor = System.Drawing.Color.Black
        Me.bPlay.BorderNormal = True
        Me.bPlay.BorderNormalColor = System.Drawing.Color.Black
        Me.bPlay.BorderSelectedColor = System.Drawing.Color.Black
        Me.bPlay.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.bPlay.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.bPlay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bPlay.DialogResult = System.Windows.Forms.DialogResult.None
        Me.bPlay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.bPlay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.bPlay.HoverColor1 = System.Drawing.Color.Gray
        Me.bPlay.HoverColor2 = System.Drawing.Color.Black
        Me.bPlay.HoverForeColor = System.Drawing.Color.White
        Me.bPlay.Image = My.Resources.ImageResources._31_24x24
        Me.bPlay.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bPlay.Location = New System.Drawing.Point(-1, -1)
        Me.bPlay.Margin = New System.Windows.Forms.Padding(0)
        Me.bPlay.Name = "bPlay"
        Me.bPlay.SelectedColor1 = System.Drawing.Color.Blue
        Me.bPlay.SelectedColor2 = System.Drawing.Color.Blue
        Me.bPlay.SelectedHoverColor1 = System.Drawing.Color.Blue
        Me.bPlay.SelectedHoverColor2 = System.Drawing.Color.Blue
        Me.bPlay.Size = New System.Drawing.Size(45, 60)
        Me.bPlay.TabIndex = 512
        '
        'bStop
        '
        Me.bStop.BackColor1 = System.Drawing.Color.DimGray
        Me.bStop.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.bStop.BorderHover = True
        Me.bStop.BorderHoverColor = System.Drawing.Color.Black
        Me.bStop.BorderNormal = True
        Me.bStop.BorderNormalColor = System.Drawing.Color.Black
        Me.bStop.BorderSelectedColor = System.Drawing.Color.Black
        Me.bStop.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.bStop.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.bStop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bStop.DialogResult = System.Windows.Forms.DialogResult.None
        Me.bStop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.bStop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.bStop.HoverColor1 = System.Drawing.Color.Gray
        Me.bStop.HoverColor2 = System.Drawing.Color.Black
        Me.bStop.HoverForeColor = System.Drawing.Color.White
        Me.bStop.Image = My.Resources.ImageResources._32_24x24
        Me.bStop.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bStop.Location = New System.Drawing.Point(43, -1)
        Me.bStop.Margin = New System.Windows.Forms.Padding(0)
        Me.bStop.Name = "bStop"
        Me.bStop.SelectedColor1 = System.Drawing.Color.Blue
        Me.bStop.SelectedColor2 = System.Drawing.Color.Blue
        Me.bStop.SelectedHoverColor1 = System.Drawing.Color.Blue
        Me.bStop.SelectedHoverColor2 = System.Drawing.Color.Blue
        Me.bStop.Size = New System.Drawing.Size(45, 60)
        Me.bStop.TabIndex = 510
        '
        'waveFormBox
        '
        Me.waveFormBox.BackColor = System.Drawing.Color.White
        Me.waveFormBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.waveFormBox.ContextMenuStrip = Me.menuMarkers
        Me.waveFormBox.Location = New System.Drawing.Point(0, 0)
        Me.waveFormBox.Name = "waveFormBox"
        Me.waveFormBox.Size = New System.Drawing.Size(1010, 232)
        Me.waveFormBox.TabIndex = 224
        Me.waveFormBox.TabStop = False
        '
        'menuMarkers
        '
        Me.menuMarkers.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddMarkerToolStripMenuItem, Me.RemoveMarkerToolStripMenuItem})
        Me.menuMarkers.Name = "menuMarkers"
        Me.menuMarkers.Size = New System.Drawing.Size(158, 48)
        '
        'AddMarkerToolStripMenuItem
        '
        Me.AddMarkerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.STARTToolStripMenuItem, Me.INTROToolStripMenuItem, Me.LOOPINToolStripMenuItem, Me.LOOPOUTToolStripMenuItem, Me.HOOKINToolStripMenuItem, Me.HOOKOUTToolStripMenuItem, Me.OUTROToolStripMenuItem, Me.NEXTToolStripMenuItem, Me.ENDToolStripMenuItem})
        Me.AddMarkerToolStripMenuItem.Name = "AddMarkerToolStripMenuItem"
        Me.AddMarkerToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.AddMarkerToolStripMenuItem.Text = "Add Marker"
        '
        'STARTToolStripMenuItem
        '
        Me.STARTToolStripMenuItem.Name = "STARTToolStripMenuItem"
        Me.STARTToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.STARTToolStripMenuItem.Text = "START"
        '
        'INTROToolStripMenuItem
        '
        Me.INTROToolStripMenuItem.Name = "INTROToolStripMenuItem"
        Me.INTROToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.INTROToolStripMenuItem.Text = "INTRO"
        '
        'LOOPINToolStripMenuItem
        '
        Me.LOOPINToolStripMenuItem.Name = "LOOPINToolStripMenuItem"
        Me.LOOPINToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.LOOPINToolStripMenuItem.Text = "LOOP IN"
        '
        'LOOPOUTToolStripMenuItem
        '
        Me.LOOPOUTToolStripMenuItem.Name = "LOOPOUTToolStripMenuItem"
        Me.LOOPOUTToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.LOOPOUTToolStripMenuItem.Text = "LOOP OUT"
        '
        'HOOKINToolStripMenuItem
        '
        Me.HOOKINToolStripMenuItem.Name = "HOOKINToolStripMenuItem"
        Me.HOOKINToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.HOOKINToolStripMenuItem.Text = "HOOK IN"
        '
        'HOOKOUTToolStripMenuItem
        '
        Me.HOOKOUTToolStripMenuItem.Name = "HOOKOUTToolStripMenuItem"
        Me.HOOKOUTToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.HOOKOUTToolStripMenuItem.Text = "HOOK OUT"
        '
        'OUTROToolStripMenuItem
        '
        Me.OUTROToolStripMenuItem.Name = "OUTROToolStripMenuItem"
        Me.OUTROToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.OUTROToolStripMenuItem.Text = "OUTRO"
        '
        'NEXTToolStripMenuItem
        '
        Me.NEXTToolStripMenuItem.Name = "NEXTToolStripMenuItem"
        Me.NEXTToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.NEXTToolStripMenuItem.Text = "NEXT START"
        '
        'ENDToolStripMenuItem
        '
        Me.ENDToolStripMenuItem.Name = "ENDToolStripMenuItem"
        Me.ENDToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.ENDToolStripMenuItem.Text = "END"
        '
        'RemoveMarkerToolStripMenuItem
        '
        Me.RemoveMarkerToolStripMenuItem.Name = "RemoveMarkerToolStripMenuItem"
        Me.RemoveMarkerToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.RemoveMarkerToolStripMenuItem.Text = "Remove Marker"
        '
        'lbTotalTime
        '
        Me.lbTotalTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbTotalTime.BackColor = System.Drawing.Color.DimGray
        Me.lbTotalTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbTotalTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbTotalTime.ForeColor = System.Drawing.Color.GreenYellow
        Me.lbTotalTime.Location = New System.Drawing.Point(912, 30)
        Me.lbTotalTime.Name = "lbTotalTime"
        Me.lbTotalTime.Size = New System.Drawing.Size(103, 23)
        Me.lbTotalTime.TabIndex = 225
        Me.lbTotalTime.Text = "00:00:00"
        Me.lbTotalTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panel1
        '
        Me.panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panel1.AutoScroll = True
        Me.panel1.Controls.Add(Me.waveFormBox)
        Me.panel1.Location = New System.Drawing.Point(4, 63)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(1010, 250)
        Me.panel1.TabIndex = 228
        '
        'trackBar1
        '
        Me.trackBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.trackBar1.Location = New System.Drawing.Point(4, 315)
        Me.trackBar1.Maximum = 5000
        Me.trackBar1.Minimum = 1010
        Me.trackBar1.Name = "trackBar1"
        Me.trackBar1.Size = New System.Drawing.Size(1010, 45)
        Me.trackBar1.TabIndex = 229
        Me.trackBar1.TickFrequency = 100
        Me.trackBar1.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.ToolTip1.SetToolTip(Me.trackBar1, "Zoom")
        Me.trackBar1.Value = 1010
        '
        'grFading
        '
        Me.grFading.Controls.Add(Me.lbFadeIn)
        Me.grFading.Controls.Add(Me.lbFadeOut)
        Me.grFading.Controls.Add(Me.nmFadeIn)
        Me.grFading.Controls.Add(Me.nmFadeOut)
        Me.grFading.Location = New System.Drawing.Point(4, 510)
        Me.grFading.Name = "grFading"
        Me.grFading.Size = New System.Drawing.Size(314, 77)
        Me.grFading.TabIndex = 230
        Me.grFading.TabStop = False
        Me.grFading.Text = "FADE SETTINGS"
        '
        'grCustomSettings
        '
        Me.grCustomSettings.Controls.Add(Me.butDefault)
        Me.grCustomSettings.Controls.Add(Me.lbNextStartDB)
        Me.grCustomSettings.Controls.Add(Me.butCustSet)
        Me.grCustomSettings.Controls.Add(Me.lbNextStart)
        Me.grCustomSettings.Controls.Add(Me.butDefSet)
        Me.grCustomSettings.Controls.Add(Me.selDbNext)
        Me.grCustomSettings.Controls.Add(Me.lbEndLevelDB)
        Me.grCustomSettings.Controls.Add(Me.lbStartLevelDB)
        Me.grCustomSettings.Controls.Add(Me.lbEndLevel)
        Me.grCustomSettings.Controls.Add(Me.selDbOut)
        Me.grCustomSettings.Controls.Add(Me.selDbIn)
        Me.grCustomSettings.Controls.Add(Me.lbStartLevelThr)
        Me.grCustomSettings.Location = New System.Drawing.Point(324, 510)
        Me.grCustomSettings.Name = "grCustomSettings"
        Me.grCustomSettings.Size = New System.Drawing.Size(690, 106)
        Me.grCustomSettings.TabIndex = 231
        Me.grCustomSettings.TabStop = False
        Me.grCustomSettings.Text = "CUSTOM SETTINGS"
        '
        'butDefault
        '
        Me.butDefault.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butDefault.Location = New System.Drawing.Point(346, 71)
        Me.butDefault.Margin = New System.Windows.Forms.Padding(1)
        Me.butDefault.Name = "butDefault"
        Me.butDefault.Size = New System.Drawing.Size(338, 25)
        Me.butDefault.TabIndex = 234
        Me.butDefault.Text = "SAVE AS DEFAULT"
        Me.butDefault.UseVisualStyleBackColor = True
        '
        'lbNextStartDB
        '
        Me.lbNextStartDB.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbNextStartDB.Location = New System.Drawing.Point(306, 46)
        Me.lbNextStartDB.Name = "lbNextStartDB"
        Me.lbNextStartDB.Size = New System.Drawing.Size(36, 18)
        Me.lbNextStartDB.TabIndex = 101
        Me.lbNextStartDB.Text = "db"
        Me.lbNextStartDB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'butCustSet
        '
        Me.butCustSet.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCustSet.Location = New System.Drawing.Point(346, 14)
        Me.butCustSet.Margin = New System.Windows.Forms.Padding(1)
        Me.butCustSet.Name = "butCustSet"
        Me.butCustSet.Size = New System.Drawing.Size(338, 25)
        Me.butCustSet.TabIndex = 233
        Me.butCustSet.Text = "APPLY CUSTOM SETTINGS"
        Me.butCustSet.UseVisualStyleBackColor = True
        '
        'lbNextStart
        '
        Me.lbNextStart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbNextStart.Location = New System.Drawing.Point(6, 44)
        Me.lbNextStart.Name = "lbNextStart"
        Me.lbNextStart.Size = New System.Drawing.Size(231, 23)
        Me.lbNextStart.TabIndex = 100
        Me.lbNextStart.Text = "Next Track Start threshold"
        Me.lbNextStart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'butDefSet
        '
        Me.butDefSet.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butDefSet.Location = New System.Drawing.Point(346, 44)
        Me.butDefSet.Margin = New System.Windows.Forms.Padding(1)
        Me.butDefSet.Name = "butDefSet"
        Me.butDefSet.Size = New System.Drawing.Size(338, 25)
        Me.butDefSet.TabIndex = 232
        Me.butDefSet.Text = "APPLY DEFAULT SETTINGS"
        Me.butDefSet.UseVisualStyleBackColor = True
        '
        'selDbNext
        '
        Me.selDbNext.Location = New System.Drawing.Point(243, 47)
        Me.selDbNext.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.selDbNext.Name = "selDbNext"
        Me.selDbNext.Size = New System.Drawing.Size(57, 20)
        Me.selDbNext.TabIndex = 102
        Me.selDbNext.Value = New Decimal(New Integer() {5, 0, 0, -2147483648})
        '
        'lbEndLevelDB
        '
        Me.lbEndLevelDB.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbEndLevelDB.Location = New System.Drawing.Point(306, 72)
        Me.lbEndLevelDB.Name = "lbEndLevelDB"
        Me.lbEndLevelDB.Size = New System.Drawing.Size(36, 18)
        Me.lbEndLevelDB.TabIndex = 97
        Me.lbEndLevelDB.Text = "db"
        Me.lbEndLevelDB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbStartLevelDB
        '
        Me.lbStartLevelDB.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbStartLevelDB.Location = New System.Drawing.Point(306, 20)
        Me.lbStartLevelDB.Name = "lbStartLevelDB"
        Me.lbStartLevelDB.Size = New System.Drawing.Size(36, 18)
        Me.lbStartLevelDB.TabIndex = 96
        Me.lbStartLevelDB.Text = "db"
        Me.lbStartLevelDB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbEndLevel
        '
        Me.lbEndLevel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbEndLevel.Location = New System.Drawing.Point(6, 70)
        Me.lbEndLevel.Name = "lbEndLevel"
        Me.lbEndLevel.Size = New System.Drawing.Size(231, 23)
        Me.lbEndLevel.TabIndex = 95
        Me.lbEndLevel.Text = "End level threshold"
        Me.lbEndLevel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'selDbOut
        '
        Me.selDbOut.Location = New System.Drawing.Point(243, 73)
        Me.selDbOut.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.selDbOut.Name = "selDbOut"
        Me.selDbOut.Size = New System.Drawing.Size(57, 20)
        Me.selDbOut.TabIndex = 99
        Me.selDbOut.Value = New Decimal(New Integer() {30, 0, 0, -2147483648})
        '
        'selDbIn
        '
        Me.selDbIn.Location = New System.Drawing.Point(243, 21)
        Me.selDbIn.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.selDbIn.Name = "selDbIn"
        Me.selDbIn.Size = New System.Drawing.Size(57, 20)
        Me.selDbIn.TabIndex = 98
        Me.selDbIn.Value = New Decimal(New Integer() {24, 0, 0, -2147483648})
        '
        'lbStartLevelThr
        '
        Me.lbStartLevelThr.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbStartLevelThr.Location = New System.Drawing.Point(6, 18)
        Me.lbStartLevelThr.Name = "lbStartLevelThr"
        Me.lbStartLevelThr.Size = New System.Drawing.Size(231, 23)
        Me.lbStartLevelThr.TabIndex = 94
        Me.lbStartLevelThr.Text = "Start level threshold"
        Me.lbStartLevelThr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ckSaveWaform
        '
        Me.ckSaveWaform.Location = New System.Drawing.Point(4, 593)
        Me.ckSaveWaform.Name = "ckSaveWaform"
        Me.ckSaveWaform.Size = New System.Drawing.Size(314, 24)
        Me.ckSaveWaform.TabIndex = 232
        Me.ckSaveWaform.Text = "Save Waveform Data with the audio file"
        Me.ckSaveWaform.UseVisualStyleBackColor = True
        '
        'FormSongCueEdit
        '
        Me.AcceptButton = Me.bSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bCancel
        Me.ClientSize = New System.Drawing.Size(1018, 664)
        Me.Controls.Add(Me.ckSaveWaform)
        Me.Controls.Add(Me.trackBar1)
        Me.Controls.Add(Me.grCustomSettings)
        Me.Controls.Add(Me.grFading)
        Me.Controls.Add(Me.panel1)
        Me.Controls.Add(Me.lbTotalTime)
        Me.Controls.Add(Me.lbRemaining)
        Me.Controls.Add(Me.TopLabel)
        Me.Controls.Add(Me.grOperations)
        Me.Controls.Add(Me.bSave)
        Me.Controls.Add(Me.bCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = My.Resources.ImageResources.importsong
        Me.MaximizeBox = False
        Me.Name = "FormSongCueEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Track Editor"
        Me.TopMost = True
        Me.grOperations.ResumeLayout(False)
        CType(Me.nmFadeIn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmFadeOut, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TopLabel.ResumeLayout(False)
        CType(Me.waveFormBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.menuMarkers.ResumeLayout(False)
        Me.panel1.ResumeLayout(False)
        CType(Me.trackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grFading.ResumeLayout(False)
        Me.grCustomSettings.ResumeLayout(False)
        CType(Me.selDbNext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.selDbOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.selDbIn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private lbFadeIn As Label
    Private lbFadeOut As Label
    Private WithEvents butStop As Button
    Private WithEvents butDefault As Button
    Private WithEvents butCustSet As Button
    Private WithEvents butDefSet As Button
    Private lbStartLevelThr As Label
    Private WithEvents selDbIn As NumericUpDown
    Private WithEvents selDbOut As NumericUpDown
    Private lbEndLevel As Label
    Private lbStartLevelDB As Label
    Private lbEndLevelDB As Label
    Private selDbNext As NumericUpDown
    Private lbNextStart As Label
    Private lbNextStartDB As Label
    Private grCustomSettings As GroupBox
    Private grFading As GroupBox
    Private WithEvents trackBar1 As TrackBar
    Private panel1 As Panel
    Private WithEvents nmFadeIn As NumericUpDown
    Private WithEvents nmFadeOut As NumericUpDown
    Private WithEvents butPlay As Button
    Private WithEvents butFfd As Button
    Private WithEvents butBack As Button
    Private grOperations As GroupBox
    Private TopLabel As garraVan.Evritec.Forms.Controls.GradientLabel
    Private lbTotalTime As Label
    Private WithEvents waveFormBox As PictureBox
    Private WithEvents bCancel As Button
    Private WithEvents bSave As Button
    Private WithEvents bPlay As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents bStop As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private lbRemaining As Label
    Private WithEvents butLoop As Button
    Private WithEvents menuMarkers As ContextMenuStrip
    Friend WithEvents AddMarkerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents INTROToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LOOPINToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LOOPOUTToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HOOKINToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HOOKOUTToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OUTROToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RemoveMarkerToolStripMenuItem As ToolStripMenuItem
    Private WithEvents ckSaveWaform As CheckBox
    Private WithEvents bcueSTART As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents bcueEND As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents bcueNEXT As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents bcueOUTRO As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents bcueHOUT As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents bcueHIN As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents bcueLOUT As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents bcueLIN As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents bcueINTRO As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butAutoCue As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Friend WithEvents STARTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NEXTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ENDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents butDeleteMarker As System.Windows.Forms.Button
    Private WithEvents butAddMarker As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Private WithEvents lbStart As System.Windows.Forms.Label
    Private WithEvents lbOutro As System.Windows.Forms.Label
    Private WithEvents lbHookOut As System.Windows.Forms.Label
    Private WithEvents lbHookIn As System.Windows.Forms.Label
    Private WithEvents lbLoopOut As System.Windows.Forms.Label
    Private WithEvents lbLoopIn As System.Windows.Forms.Label
    Private WithEvents lbIntro As System.Windows.Forms.Label
    Private WithEvents lbEnd As System.Windows.Forms.Label
    Private WithEvents lbNext As System.Windows.Forms.Label
End Class
