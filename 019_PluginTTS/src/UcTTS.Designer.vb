Imports System.ComponentModel
Imports garraVan.Evritec.Forms.Controls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UcTTS
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.lbVolume = New System.Windows.Forms.Label()
        Me.nmVolume = New System.Windows.Forms.NumericUpDown()
        Me.lbRate = New System.Windows.Forms.Label()
        Me.nmRate = New System.Windows.Forms.NumericUpDown()
        Me.cbVoice = New System.Windows.Forms.ComboBox()
        Me.lbVoice = New System.Windows.Forms.Label()
        Me.ckSpeakComments = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.butDisable = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butStop = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butTime = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butSpeak = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.rcText = New System.Windows.Forms.TextBox()
        Me.pnlTop.SuspendLayout()
        CType(Me.nmVolume, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.lbVolume)
        Me.pnlTop.Controls.Add(Me.nmVolume)
        Me.pnlTop.Controls.Add(Me.lbRate)
        Me.pnlTop.Controls.Add(Me.nmRate)
        Me.pnlTop.Controls.Add(Me.cbVoice)
        Me.pnlTop.Controls.Add(Me.lbVoice)
        Me.pnlTop.Controls.Add(Me.ckSpeakComments)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(650, 31)
        Me.pnlTop.TabIndex = 0
        '
        'lbVolume
        '
        Me.lbVolume.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbVolume.ForeColor = System.Drawing.Color.White
        Me.lbVolume.Location = New System.Drawing.Point(215, 6)
        Me.lbVolume.Margin = New System.Windows.Forms.Padding(0)
        Me.lbVolume.Name = "lbVolume"
        Me.lbVolume.Size = New System.Drawing.Size(60, 18)
        Me.lbVolume.TabIndex = 7
        Me.lbVolume.Text = "Volume"
        Me.lbVolume.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nmVolume
        '
        Me.nmVolume.AccessibleName = "tts volume"
        Me.nmVolume.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nmVolume.Location = New System.Drawing.Point(275, 5)
        Me.nmVolume.Margin = New System.Windows.Forms.Padding(0)
        Me.nmVolume.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.nmVolume.Name = "nmVolume"
        Me.nmVolume.Size = New System.Drawing.Size(49, 20)
        Me.nmVolume.TabIndex = 5
        Me.nmVolume.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbRate
        '
        Me.lbRate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbRate.ForeColor = System.Drawing.Color.White
        Me.lbRate.Location = New System.Drawing.Point(324, 6)
        Me.lbRate.Margin = New System.Windows.Forms.Padding(0)
        Me.lbRate.Name = "lbRate"
        Me.lbRate.Size = New System.Drawing.Size(43, 18)
        Me.lbRate.TabIndex = 5
        Me.lbRate.Text = "Rate"
        Me.lbRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nmRate
        '
        Me.nmRate.AccessibleName = "tts rate"
        Me.nmRate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nmRate.Location = New System.Drawing.Point(367, 5)
        Me.nmRate.Margin = New System.Windows.Forms.Padding(0)
        Me.nmRate.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nmRate.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.nmRate.Name = "nmRate"
        Me.nmRate.Size = New System.Drawing.Size(34, 20)
        Me.nmRate.TabIndex = 10
        Me.nmRate.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'cbVoice
        '
        Me.cbVoice.AccessibleName = "voices list"
        Me.cbVoice.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbVoice.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.cbVoice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbVoice.ForeColor = System.Drawing.Color.White
        Me.cbVoice.FormattingEnabled = True
        Me.cbVoice.Location = New System.Drawing.Point(446, 4)
        Me.cbVoice.Margin = New System.Windows.Forms.Padding(0)
        Me.cbVoice.Name = "cbVoice"
        Me.cbVoice.Size = New System.Drawing.Size(201, 21)
        Me.cbVoice.TabIndex = 15
        '
        'lbVoice
        '
        Me.lbVoice.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbVoice.ForeColor = System.Drawing.Color.White
        Me.lbVoice.Location = New System.Drawing.Point(401, 6)
        Me.lbVoice.Margin = New System.Windows.Forms.Padding(0)
        Me.lbVoice.Name = "lbVoice"
        Me.lbVoice.Size = New System.Drawing.Size(45, 18)
        Me.lbVoice.TabIndex = 2
        Me.lbVoice.Text = "Voice"
        Me.lbVoice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ckSpeakComments
        '
        Me.ckSpeakComments.AccessibleName = "speak comments"
        Me.ckSpeakComments.ForeColor = System.Drawing.Color.White
        Me.ckSpeakComments.Location = New System.Drawing.Point(3, 6)
        Me.ckSpeakComments.Margin = New System.Windows.Forms.Padding(0)
        Me.ckSpeakComments.Name = "ckSpeakComments"
        Me.ckSpeakComments.Size = New System.Drawing.Size(240, 17)
        Me.ckSpeakComments.TabIndex = 0
        Me.ckSpeakComments.Text = "Speak Track Comments"
        Me.ckSpeakComments.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.butDisable)
        Me.Panel1.Controls.Add(Me.butStop)
        Me.Panel1.Controls.Add(Me.butTime)
        Me.Panel1.Controls.Add(Me.butSpeak)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.ForeColor = System.Drawing.Color.White
        Me.Panel1.Location = New System.Drawing.Point(0, 203)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(650, 50)
        Me.Panel1.TabIndex = 4
        '
        'butDisable
        '
        Me.butDisable.AccessibleName = "enable tts"
        Me.butDisable.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butDisable.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butDisable.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butDisable.BorderHover = True
        Me.butDisable.BorderHoverColor = System.Drawing.Color.Black
        Me.butDisable.BorderNormal = True
        Me.butDisable.BorderNormalColor = System.Drawing.Color.Black
        Me.butDisable.BorderSelectedColor = System.Drawing.Color.Black
        Me.butDisable.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.Distinct
        Me.butDisable.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butDisable.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butDisable.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butDisable.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butDisable.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.butDisable.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butDisable.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butDisable.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butDisable.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butDisable.Location = New System.Drawing.Point(550, 0)
        Me.butDisable.Margin = New System.Windows.Forms.Padding(0)
        Me.butDisable.Name = "butDisable"
        Me.butDisable.SelectedColor1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butDisable.SelectedColor2 = System.Drawing.Color.Maroon
        Me.butDisable.SelectedHoverColor1 = System.Drawing.Color.Red
        Me.butDisable.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butDisable.Size = New System.Drawing.Size(100, 48)
        Me.butDisable.TabIndex = 40
        Me.butDisable.Text = "ENABLED"
        '
        'butStop
        '
        Me.butStop.AccessibleName = "stop"
        Me.butStop.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butStop.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butStop.BorderHover = True
        Me.butStop.BorderHoverColor = System.Drawing.Color.Black
        Me.butStop.BorderNormal = True
        Me.butStop.BorderNormalColor = System.Drawing.Color.Black
        Me.butStop.BorderSelectedColor = System.Drawing.Color.Black
        Me.butStop.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butStop.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butStop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butStop.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butStop.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.butStop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butStop.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butStop.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butStop.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butStop.Location = New System.Drawing.Point(203, 0)
        Me.butStop.Margin = New System.Windows.Forms.Padding(0)
        Me.butStop.Name = "butStop"
        Me.butStop.Size = New System.Drawing.Size(100, 48)
        Me.butStop.TabIndex = 30
        Me.butStop.Text = "STOP"
        '
        'butTime
        '
        Me.butTime.AccessibleName = "say time"
        Me.butTime.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butTime.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butTime.BorderHover = True
        Me.butTime.BorderHoverColor = System.Drawing.Color.Black
        Me.butTime.BorderNormal = True
        Me.butTime.BorderNormalColor = System.Drawing.Color.Black
        Me.butTime.BorderSelectedColor = System.Drawing.Color.Black
        Me.butTime.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butTime.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butTime.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butTime.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butTime.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.butTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butTime.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butTime.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butTime.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butTime.Location = New System.Drawing.Point(103, 0)
        Me.butTime.Margin = New System.Windows.Forms.Padding(0)
        Me.butTime.Name = "butTime"
        Me.butTime.Size = New System.Drawing.Size(100, 48)
        Me.butTime.TabIndex = 25
        Me.butTime.Text = "SAY TIME"
        '
        'butSpeak
        '
        Me.butSpeak.AccessibleName = "say"
        Me.butSpeak.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butSpeak.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butSpeak.BorderHover = True
        Me.butSpeak.BorderHoverColor = System.Drawing.Color.Black
        Me.butSpeak.BorderNormal = True
        Me.butSpeak.BorderNormalColor = System.Drawing.Color.Black
        Me.butSpeak.BorderSelectedColor = System.Drawing.Color.Black
        Me.butSpeak.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butSpeak.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butSpeak.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butSpeak.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butSpeak.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.butSpeak.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butSpeak.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butSpeak.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butSpeak.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butSpeak.Location = New System.Drawing.Point(3, 0)
        Me.butSpeak.Margin = New System.Windows.Forms.Padding(0)
        Me.butSpeak.Name = "butSpeak"
        Me.butSpeak.Size = New System.Drawing.Size(100, 48)
        Me.butSpeak.TabIndex = 20
        Me.butSpeak.Text = "SAY"
        '
        'rcText
        '
        Me.rcText.AccessibleName = "text to speak"
        Me.rcText.BackColor = System.Drawing.Color.Black
        Me.rcText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rcText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rcText.ForeColor = System.Drawing.Color.White
        Me.rcText.Location = New System.Drawing.Point(0, 31)
        Me.rcText.Multiline = True
        Me.rcText.Name = "rcText"
        Me.rcText.Size = New System.Drawing.Size(650, 172)
        Me.rcText.TabIndex = 16
        '
        'UcTTS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.Controls.Add(Me.rcText)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlTop)
        Me.Name = "UcTTS"
        Me.Size = New System.Drawing.Size(650, 253)
        Me.pnlTop.ResumeLayout(False)
        CType(Me.nmVolume, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents pnlTop As Panel
    Private WithEvents cbVoice As ComboBox
    Private WithEvents lbVoice As Label
    Private WithEvents Panel1 As Panel
    Private WithEvents ckSpeakComments As CheckBox
    Private WithEvents rcText As TextBox
    Private WithEvents butStop As HoverGradientButton
    Private WithEvents butTime As HoverGradientButton
    Private WithEvents butSpeak As HoverGradientButton
    Private WithEvents butDisable As HoverGradientButton
    Private WithEvents lbRate As Label
    Private WithEvents nmRate As NumericUpDown
    Private WithEvents lbVolume As Label
    Private WithEvents nmVolume As NumericUpDown
End Class
