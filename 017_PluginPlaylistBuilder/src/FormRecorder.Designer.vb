<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormRecorder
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormRecorder))
        Me.VURight = New VU_MeterLibrary.VuMeter()
        Me.VULeft = New VU_MeterLibrary.VuMeter()
        Me.lbDuration = New System.Windows.Forms.Label()
        Me.butRecord = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.cbSoundCard = New System.Windows.Forms.ComboBox()
        Me.cbInput = New System.Windows.Forms.ComboBox()
        Me.butSave = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butStop = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butPlay = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.butAGC = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.SuspendLayout()
        '
        'VURight
        '
        Me.VURight.AnalogMeter = False
        Me.VURight.BackColor = System.Drawing.Color.Black
        Me.VURight.DialBackground = System.Drawing.Color.Black
        Me.VURight.DialTextNegative = System.Drawing.Color.Red
        Me.VURight.DialTextPositive = System.Drawing.Color.Black
        Me.VURight.DialTextZero = System.Drawing.Color.DarkGreen
        Me.VURight.Led1ColorOff = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.VURight.Led1ColorOn = System.Drawing.Color.YellowGreen
        Me.VURight.Led1Count = 32
        Me.VURight.Led2ColorOff = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.VURight.Led2ColorOn = System.Drawing.Color.SandyBrown
        Me.VURight.Led2Count = 25
        Me.VURight.Led3ColorOff = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.VURight.Led3ColorOn = System.Drawing.Color.Red
        Me.VURight.Led3Count = 13
        Me.VURight.LedSize = New System.Drawing.Size(10, 1)
        Me.VURight.LedSpace = 1
        Me.VURight.Level = 0
        Me.VURight.LevelMax = 56000
        Me.VURight.Location = New System.Drawing.Point(18, 6)
        Me.VURight.MeterScale = VU_MeterLibrary.MeterScale.Logarithmic
        Me.VURight.Name = "VURight"
        Me.VURight.NeedleColor = System.Drawing.Color.Black
        Me.VURight.PeakHold = True
        Me.VURight.Peakms = 1000
        Me.VURight.PeakNeedleColor = System.Drawing.Color.Red
        Me.VURight.ShowDialOnly = False
        Me.VURight.ShowLedPeak = False
        Me.VURight.ShowTextInDial = False
        Me.VURight.Size = New System.Drawing.Size(12, 141)
        Me.VURight.TabIndex = 505
        Me.VURight.TextInDial = New String() {"-40", "-20", "-10", "-5", "0", "+6"}
        Me.VURight.UseLedLight = False
        Me.VURight.VerticalBar = True
        Me.VURight.VuText = "VU"
        '
        'VULeft
        '
        Me.VULeft.AnalogMeter = False
        Me.VULeft.BackColor = System.Drawing.Color.Black
        Me.VULeft.DialBackground = System.Drawing.Color.Black
        Me.VULeft.DialTextNegative = System.Drawing.Color.Red
        Me.VULeft.DialTextPositive = System.Drawing.Color.Black
        Me.VULeft.DialTextZero = System.Drawing.Color.DarkGreen
        Me.VULeft.Led1ColorOff = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.VULeft.Led1ColorOn = System.Drawing.Color.YellowGreen
        Me.VULeft.Led1Count = 32
        Me.VULeft.Led2ColorOff = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.VULeft.Led2ColorOn = System.Drawing.Color.SandyBrown
        Me.VULeft.Led2Count = 25
        Me.VULeft.Led3ColorOff = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.VULeft.Led3ColorOn = System.Drawing.Color.Red
        Me.VULeft.Led3Count = 13
        Me.VULeft.LedSize = New System.Drawing.Size(10, 1)
        Me.VULeft.LedSpace = 1
        Me.VULeft.Level = 0
        Me.VULeft.LevelMax = 56000
        Me.VULeft.Location = New System.Drawing.Point(5, 6)
        Me.VULeft.MeterScale = VU_MeterLibrary.MeterScale.Logarithmic
        Me.VULeft.Name = "VULeft"
        Me.VULeft.NeedleColor = System.Drawing.Color.Black
        Me.VULeft.PeakHold = True
        Me.VULeft.Peakms = 1000
        Me.VULeft.PeakNeedleColor = System.Drawing.Color.Red
        Me.VULeft.ShowDialOnly = False
        Me.VULeft.ShowLedPeak = False
        Me.VULeft.ShowTextInDial = False
        Me.VULeft.Size = New System.Drawing.Size(12, 141)
        Me.VULeft.TabIndex = 506
        Me.VULeft.TextInDial = New String() {"-40", "-20", "-10", "-5", "0", "+6"}
        Me.VULeft.UseLedLight = False
        Me.VULeft.VerticalBar = True
        Me.VULeft.VuText = "VU"
        '
        'lbDuration
        '
        Me.lbDuration.AccessibleName = "duration"
        Me.lbDuration.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbDuration.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDuration.ForeColor = System.Drawing.Color.GreenYellow
        Me.lbDuration.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbDuration.Location = New System.Drawing.Point(34, 107)
        Me.lbDuration.Margin = New System.Windows.Forms.Padding(0)
        Me.lbDuration.Name = "lbDuration"
        Me.lbDuration.Size = New System.Drawing.Size(300, 40)
        Me.lbDuration.TabIndex = 507
        Me.lbDuration.Text = "00:00:00"
        Me.lbDuration.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butRecord
        '
        Me.butRecord.AccessibleName = "record"
        Me.butRecord.BackColor1 = System.Drawing.Color.DimGray
        Me.butRecord.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butRecord.BorderHover = True
        Me.butRecord.BorderHoverColor = System.Drawing.Color.Black
        Me.butRecord.BorderNormal = True
        Me.butRecord.BorderNormalColor = System.Drawing.Color.Black
        Me.butRecord.BorderSelectedColor = System.Drawing.Color.Black
        Me.butRecord.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butRecord.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butRecord.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butRecord.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butRecord.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.butRecord.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butRecord.HoverColor1 = System.Drawing.Color.Gray
        Me.butRecord.HoverColor2 = System.Drawing.Color.Black
        Me.butRecord.HoverForeColor = System.Drawing.Color.White
        Me.butRecord.Image = CType(resources.GetObject("butRecord.Image"), System.Drawing.Image)
        Me.butRecord.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butRecord.Location = New System.Drawing.Point(154, 57)
        Me.butRecord.Margin = New System.Windows.Forms.Padding(0)
        Me.butRecord.Name = "butRecord"
        Me.butRecord.SelectedColor1 = System.Drawing.Color.Blue
        Me.butRecord.SelectedColor2 = System.Drawing.Color.Blue
        Me.butRecord.SelectedHoverColor1 = System.Drawing.Color.Blue
        Me.butRecord.SelectedHoverColor2 = System.Drawing.Color.Blue
        Me.butRecord.Size = New System.Drawing.Size(60, 49)
        Me.butRecord.TabIndex = 512
        '
        'cbSoundCard
        '
        Me.cbSoundCard.AccessibleName = "soundcards list"
        Me.cbSoundCard.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSoundCard.FormattingEnabled = True
        Me.cbSoundCard.Location = New System.Drawing.Point(34, 6)
        Me.cbSoundCard.Name = "cbSoundCard"
        Me.cbSoundCard.Size = New System.Drawing.Size(300, 21)
        Me.cbSoundCard.TabIndex = 515
        '
        'cbInput
        '
        Me.cbInput.AccessibleName = "inputs list"
        Me.cbInput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbInput.FormattingEnabled = True
        Me.cbInput.Location = New System.Drawing.Point(34, 33)
        Me.cbInput.Name = "cbInput"
        Me.cbInput.Size = New System.Drawing.Size(300, 21)
        Me.cbInput.TabIndex = 516
        '
        'butSave
        '
        Me.butSave.AccessibleName = "save"
        Me.butSave.BackColor1 = System.Drawing.Color.DimGray
        Me.butSave.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butSave.BorderHover = True
        Me.butSave.BorderHoverColor = System.Drawing.Color.Black
        Me.butSave.BorderNormal = True
        Me.butSave.BorderNormalColor = System.Drawing.Color.Black
        Me.butSave.BorderSelectedColor = System.Drawing.Color.Black
        Me.butSave.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butSave.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butSave.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butSave.Enabled = False
        Me.butSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.butSave.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butSave.HoverColor1 = System.Drawing.Color.Gray
        Me.butSave.HoverColor2 = System.Drawing.Color.Black
        Me.butSave.HoverForeColor = System.Drawing.Color.White
        Me.butSave.Image = My.Resources.Resources._16x16save_alt
        Me.butSave.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butSave.Location = New System.Drawing.Point(214, 57)
        Me.butSave.Margin = New System.Windows.Forms.Padding(0)
        Me.butSave.Name = "butSave"
        Me.butSave.SelectedColor1 = System.Drawing.Color.Blue
        Me.butSave.SelectedColor2 = System.Drawing.Color.Blue
        Me.butSave.SelectedHoverColor1 = System.Drawing.Color.Blue
        Me.butSave.SelectedHoverColor2 = System.Drawing.Color.Blue
        Me.butSave.Size = New System.Drawing.Size(60, 49)
        Me.butSave.TabIndex = 517
        '
        'butStop
        '
        Me.butStop.AccessibleName = "stop"
        Me.butStop.BackColor1 = System.Drawing.Color.DimGray
        Me.butStop.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butStop.BorderHover = True
        Me.butStop.BorderHoverColor = System.Drawing.Color.Black
        Me.butStop.BorderNormal = True
        Me.butStop.BorderNormalColor = System.Drawing.Color.Black
        Me.butStop.BorderSelectedColor = System.Drawing.Color.Black
        Me.butStop.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butStop.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butStop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butStop.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butStop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.butStop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butStop.HoverColor1 = System.Drawing.Color.Gray
        Me.butStop.HoverColor2 = System.Drawing.Color.Black
        Me.butStop.HoverForeColor = System.Drawing.Color.White
        Me.butStop.Image = My.Resources.Resources._16x16controlstop
        Me.butStop.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butStop.Location = New System.Drawing.Point(34, 57)
        Me.butStop.Margin = New System.Windows.Forms.Padding(0)
        Me.butStop.Name = "butStop"
        Me.butStop.SelectedColor1 = System.Drawing.Color.Blue
        Me.butStop.SelectedColor2 = System.Drawing.Color.Blue
        Me.butStop.SelectedHoverColor1 = System.Drawing.Color.Blue
        Me.butStop.SelectedHoverColor2 = System.Drawing.Color.Blue
        Me.butStop.Size = New System.Drawing.Size(60, 49)
        Me.butStop.TabIndex = 511
        '
        'butPlay
        '
        Me.butPlay.AccessibleName = "play"
        Me.butPlay.BackColor1 = System.Drawing.Color.DimGray
        Me.butPlay.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butPlay.BorderHover = True
        Me.butPlay.BorderHoverColor = System.Drawing.Color.Black
        Me.butPlay.BorderNormal = True
        Me.butPlay.BorderNormalColor = System.Drawing.Color.Black
        Me.butPlay.BorderSelectedColor = System.Drawing.Color.Black
        Me.butPlay.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butPlay.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butPlay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butPlay.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butPlay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.butPlay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butPlay.HoverColor1 = System.Drawing.Color.Gray
        Me.butPlay.HoverColor2 = System.Drawing.Color.Black
        Me.butPlay.HoverForeColor = System.Drawing.Color.White
        Me.butPlay.Image = CType(resources.GetObject("butPlay.Image"), System.Drawing.Image)
        Me.butPlay.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butPlay.Location = New System.Drawing.Point(94, 57)
        Me.butPlay.Margin = New System.Windows.Forms.Padding(0)
        Me.butPlay.Name = "butPlay"
        Me.butPlay.SelectedColor1 = System.Drawing.Color.Blue
        Me.butPlay.SelectedColor2 = System.Drawing.Color.Blue
        Me.butPlay.SelectedHoverColor1 = System.Drawing.Color.Blue
        Me.butPlay.SelectedHoverColor2 = System.Drawing.Color.Blue
        Me.butPlay.Size = New System.Drawing.Size(60, 49)
        Me.butPlay.TabIndex = 510
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 150
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'butAGC
        '
        Me.butAGC.AccessibleName = "automatic gain control"
        Me.butAGC.BackColor1 = System.Drawing.Color.DimGray
        Me.butAGC.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butAGC.BorderHover = True
        Me.butAGC.BorderHoverColor = System.Drawing.Color.Black
        Me.butAGC.BorderNormal = True
        Me.butAGC.BorderNormalColor = System.Drawing.Color.Black
        Me.butAGC.BorderSelectedColor = System.Drawing.Color.Black
        Me.butAGC.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.ToggleButton2Color
        Me.butAGC.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butAGC.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butAGC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butAGC.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butAGC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.butAGC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butAGC.HoverColor1 = System.Drawing.Color.Gray
        Me.butAGC.HoverColor2 = System.Drawing.Color.Black
        Me.butAGC.HoverForeColor = System.Drawing.Color.White
        Me.butAGC.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butAGC.Location = New System.Drawing.Point(274, 57)
        Me.butAGC.Margin = New System.Windows.Forms.Padding(0)
        Me.butAGC.Name = "butAGC"
        Me.butAGC.SelectedColor1 = System.Drawing.Color.Red
        Me.butAGC.SelectedColor2 = System.Drawing.Color.Maroon
        Me.butAGC.SelectedHoverColor1 = System.Drawing.Color.LightCoral
        Me.butAGC.SelectedHoverColor2 = System.Drawing.Color.Maroon
        Me.butAGC.Size = New System.Drawing.Size(60, 49)
        Me.butAGC.TabIndex = 518
        Me.butAGC.Text = "AGC"
        '
        'FormRecorder
        '
        Me.AccessibleName = "record form"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(339, 152)
        Me.Controls.Add(Me.butAGC)
        Me.Controls.Add(Me.butSave)
        Me.Controls.Add(Me.cbInput)
        Me.Controls.Add(Me.cbSoundCard)
        Me.Controls.Add(Me.butRecord)
        Me.Controls.Add(Me.butStop)
        Me.Controls.Add(Me.butPlay)
        Me.Controls.Add(Me.lbDuration)
        Me.Controls.Add(Me.VULeft)
        Me.Controls.Add(Me.VURight)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FormRecorder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Recorder"
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents VURight As VU_MeterLibrary.VuMeter
    Private WithEvents VULeft As VU_MeterLibrary.VuMeter
    Private WithEvents lbDuration As Label
    Private WithEvents butPlay As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butStop As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butRecord As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents cbSoundCard As ComboBox
    Private WithEvents cbInput As ComboBox
    Private WithEvents butSave As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents Timer1 As Timer
    Private WithEvents Timer2 As Timer
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Private WithEvents butAGC As garraVan.Evritec.Forms.Controls.HoverGradientButton
End Class
