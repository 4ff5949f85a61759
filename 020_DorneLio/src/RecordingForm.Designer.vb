<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class RecordingForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RecordingForm))
        Me.VURight = New VU_MeterLibrary.VuMeter()
        Me.VULeft = New VU_MeterLibrary.VuMeter()
        Me.lbDuration = New System.Windows.Forms.Label()
        Me.butPlay = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butStop = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butRecord = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.cbSoundCard = New System.Windows.Forms.ComboBox()
        Me.cbInput = New System.Windows.Forms.ComboBox()
        Me.butSave = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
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
        Me.VURight.Level = 0
        Me.VURight.LevelMax = 56000
        Me.VURight.LedSize = New System.Drawing.Size(10, 1)
        Me.VURight.LedSpace = 1
        Me.VURight.Location = New System.Drawing.Point(18, 6)
        Me.VURight.MeterScale = VU_MeterLibrary.MeterScale.Logarithmic
        Me.VURight.Name = "VURight"
        Me.VURight.NeedleColor = System.Drawing.Color.Black
        Me.VURight.PeakHold = True
        Me.VURight.PeakNeedleColor = System.Drawing.Color.Red
        Me.VURight.Peakms = 1000
        Me.VURight.ShowDialOnly = False
        Me.VURight.ShowLedPeak = False
        Me.VURight.ShowTextInDial = False
        Me.VURight.Size = New System.Drawing.Size(12, 141)
        Me.VURight.TabIndex = 505
        Me.VURight.TextInDial = New String() {"dB", "(1000Hz)", "+0dB = 0,775V", "(0dB = 0,775V)", "VU", "%"}
        Me.VURight.UseLedLight = False
        Me.VURight.VerticalBar = True
        Me.VURight.VuText = "R"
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
        Me.VULeft.Level = 0
        Me.VULeft.LevelMax = 56000
        Me.VULeft.LedSize = New System.Drawing.Size(10, 1)
        Me.VULeft.LedSpace = 1
        Me.VULeft.Location = New System.Drawing.Point(5, 6)
        Me.VULeft.MeterScale = VU_MeterLibrary.MeterScale.Logarithmic
        Me.VULeft.Name = "VULeft"
        Me.VULeft.NeedleColor = System.Drawing.Color.Black
        Me.VULeft.PeakHold = True
        Me.VULeft.PeakNeedleColor = System.Drawing.Color.Red
        Me.VULeft.Peakms = 1000
        Me.VULeft.ShowDialOnly = False
        Me.VULeft.ShowLedPeak = False
        Me.VULeft.ShowTextInDial = False
        Me.VULeft.Size = New System.Drawing.Size(12, 141)
        Me.VULeft.TabIndex = 506
        Me.VULeft.TextInDial = New String() {"dB", "(1000Hz)", "+0dB = 0,775V", "(0dB = 0,775V)", "VU", "%"}
        Me.VULeft.UseLedLight = False
        Me.VULeft.VerticalBar = True
        Me.VULeft.VuText = "L"
        '
        'lbDuration
        '
        Me.lbDuration.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbDuration.Font = New System.Drawing.Font("Gotham Black", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        'butPlay
        '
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
        Me.butPlay.Font = New System.Drawing.Font("Arial, Helvetica, sans-serif", 8.25!)
        Me.butPlay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butPlay.HoverColor1 = System.Drawing.Color.Gray
        Me.butPlay.HoverColor2 = System.Drawing.Color.Black
        Me.butPlay.HoverForeColor = System.Drawing.Color.White
        Me.butPlay.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.butPlay.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butPlay.Location = New System.Drawing.Point(109, 57)
        Me.butPlay.Margin = New System.Windows.Forms.Padding(0)
        Me.butPlay.Name = "butPlay"
        Me.butPlay.SelectedColor1 = System.Drawing.Color.Blue
        Me.butPlay.SelectedColor2 = System.Drawing.Color.Blue
        Me.butPlay.SelectedHoverColor1 = System.Drawing.Color.Blue
        Me.butPlay.SelectedHoverColor2 = System.Drawing.Color.Blue
        Me.butPlay.Size = New System.Drawing.Size(75, 49)
        Me.butPlay.TabIndex = 510
        '
        'butStop
        '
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
        Me.butStop.Font = New System.Drawing.Font("Arial, Helvetica, sans-serif", 8.25!)
        Me.butStop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butStop.HoverColor1 = System.Drawing.Color.Gray
        Me.butStop.HoverColor2 = System.Drawing.Color.Black
        Me.butStop.HoverForeColor = System.Drawing.Color.White
        Me.butStop.Image = CType(My.Resources.StopImage, System.Drawing.Image)
        Me.butStop.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butStop.Location = New System.Drawing.Point(34, 57)
        Me.butStop.Margin = New System.Windows.Forms.Padding(0)
        Me.butStop.Name = "butStop"
        Me.butStop.SelectedColor1 = System.Drawing.Color.Blue
        Me.butStop.SelectedColor2 = System.Drawing.Color.Blue
        Me.butStop.SelectedHoverColor1 = System.Drawing.Color.Blue
        Me.butStop.SelectedHoverColor2 = System.Drawing.Color.Blue
        Me.butStop.Size = New System.Drawing.Size(75, 49)
        Me.butStop.TabIndex = 511
        '
        'butRecord
        '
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
        Me.butRecord.Font = New System.Drawing.Font("Arial, Helvetica, sans-serif", 8.25!)
        Me.butRecord.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butRecord.HoverColor1 = System.Drawing.Color.Gray
        Me.butRecord.HoverColor2 = System.Drawing.Color.Black
        Me.butRecord.HoverForeColor = System.Drawing.Color.White
        Me.butRecord.Image = CType(My.Resources.RecordImage, System.Drawing.Image)
        Me.butRecord.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butRecord.Location = New System.Drawing.Point(184, 57)
        Me.butRecord.Margin = New System.Windows.Forms.Padding(0)
        Me.butRecord.Name = "butRecord"
        Me.butRecord.SelectedColor1 = System.Drawing.Color.Blue
        Me.butRecord.SelectedColor2 = System.Drawing.Color.Blue
        Me.butRecord.SelectedHoverColor1 = System.Drawing.Color.Blue
        Me.butRecord.SelectedHoverColor2 = System.Drawing.Color.Blue
        Me.butRecord.Size = New System.Drawing.Size(75, 49)
        Me.butRecord.TabIndex = 512
        '
        'cbSoundCard
        '
        Me.cbSoundCard.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSoundCard.FormattingEnabled = True
        Me.cbSoundCard.Location = New System.Drawing.Point(34, 6)
        Me.cbSoundCard.Name = "cbSoundCard"
        Me.cbSoundCard.Size = New System.Drawing.Size(300, 21)
        Me.cbSoundCard.TabIndex = 515
        '
        'cbInput
        '
        Me.cbInput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbInput.FormattingEnabled = True
        Me.cbInput.Location = New System.Drawing.Point(34, 33)
        Me.cbInput.Name = "cbInput"
        Me.cbInput.Size = New System.Drawing.Size(300, 21)
        Me.cbInput.TabIndex = 516
        '
        'butSave
        '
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
        Me.butSave.Font = New System.Drawing.Font("Arial, Helvetica, sans-serif", 8.25!)
        Me.butSave.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butSave.HoverColor1 = System.Drawing.Color.Gray
        Me.butSave.HoverColor2 = System.Drawing.Color.Black
        Me.butSave.HoverForeColor = System.Drawing.Color.White
        Me.butSave.Image = CType(My.Resources.SaveImage, System.Drawing.Image)
        Me.butSave.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butSave.Location = New System.Drawing.Point(259, 57)
        Me.butSave.Margin = New System.Windows.Forms.Padding(0)
        Me.butSave.Name = "butSave"
        Me.butSave.SelectedColor1 = System.Drawing.Color.Blue
        Me.butSave.SelectedColor2 = System.Drawing.Color.Blue
        Me.butSave.SelectedHoverColor1 = System.Drawing.Color.Blue
        Me.butSave.SelectedHoverColor2 = System.Drawing.Color.Blue
        Me.butSave.Size = New System.Drawing.Size(75, 49)
        Me.butSave.TabIndex = 517
        '
        'RecordingForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(339, 152)
        Me.Controls.Add(Me.VULeft)
        Me.Controls.Add(Me.VURight)
        Me.Controls.Add(Me.lbDuration)
        Me.Controls.Add(Me.butStop)
        Me.Controls.Add(Me.butPlay)
        Me.Controls.Add(Me.butSave)
        Me.Controls.Add(Me.butRecord)
        Me.Controls.Add(Me.cbInput)
        Me.Controls.Add(Me.cbSoundCard)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject(""), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "LoggerForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Record"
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
End Class
