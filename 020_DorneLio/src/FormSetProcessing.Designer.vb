Partial Class FormSetProcessing
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Designer variable used to keep track of non-visual components.
	''' </summary>
	Private components As System.ComponentModel.IContainer
	
	''' <summary>
	''' Disposes resources used by the form.
	''' </summary>
	''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If components IsNot Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	
	''' <summary>
	''' This method is required for Windows Forms designer support.
	''' Do not change the method contents inside the source code editor. The Forms designer might
	''' not be able to load this method if it was changed manually.
	''' </summary>
	Private Sub InitializeComponent()
		Me.grEqualizer = New System.Windows.Forms.GroupBox()
		Me.lbdb10 = New System.Windows.Forms.Label()
		Me.lbdb9 = New System.Windows.Forms.Label()
		Me.lbdb8 = New System.Windows.Forms.Label()
		Me.lbdb7 = New System.Windows.Forms.Label()
		Me.lbdb6 = New System.Windows.Forms.Label()
		Me.lbdb5 = New System.Windows.Forms.Label()
		Me.lbdb4 = New System.Windows.Forms.Label()
		Me.lbdb3 = New System.Windows.Forms.Label()
		Me.lbdb2 = New System.Windows.Forms.Label()
		Me.lbdb1 = New System.Windows.Forms.Label()
		Me.lb0db = New System.Windows.Forms.Label()
		Me.lb15dbminus = New System.Windows.Forms.Label()
		Me.lb15db = New System.Windows.Forms.Label()
		Me.label47 = New System.Windows.Forms.Label()
		Me.label46 = New System.Windows.Forms.Label()
		Me.label45 = New System.Windows.Forms.Label()
		Me.label44 = New System.Windows.Forms.Label()
		Me.label43 = New System.Windows.Forms.Label()
		Me.label42 = New System.Windows.Forms.Label()
		Me.label41 = New System.Windows.Forms.Label()
		Me.label40 = New System.Windows.Forms.Label()
		Me.label2 = New System.Windows.Forms.Label()
		Me.eqBand10 = New System.Windows.Forms.TrackBar()
		Me.eqBand9 = New System.Windows.Forms.TrackBar()
		Me.eqBand8 = New System.Windows.Forms.TrackBar()
		Me.eqBand7 = New System.Windows.Forms.TrackBar()
		Me.ckEqualizer = New System.Windows.Forms.CheckBox()
		Me.eqBand6 = New System.Windows.Forms.TrackBar()
		Me.eqBand5 = New System.Windows.Forms.TrackBar()
		Me.eqBand4 = New System.Windows.Forms.TrackBar()
		Me.eqBand3 = New System.Windows.Forms.TrackBar()
		Me.eqBand2 = New System.Windows.Forms.TrackBar()
		Me.label14 = New System.Windows.Forms.Label()
		Me.eqBand1 = New System.Windows.Forms.TrackBar()
		Me.grProcessors = New System.Windows.Forms.GroupBox()
		Me.lbCompressorPreset = New System.Windows.Forms.Label()
		Me.fxCompressor = New System.Windows.Forms.ComboBox()
		Me.lbAgcPreset = New System.Windows.Forms.Label()
		Me.fxDamp = New System.Windows.Forms.ComboBox()
		Me.topLabel = New grpfrmRDJ.GradientLabel()
		Me.butSave = New System.Windows.Forms.Button()
		Me.butCancel = New System.Windows.Forms.Button()
		Me.grEqualizer.SuspendLayout
		CType(Me.eqBand10,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.eqBand9,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.eqBand8,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.eqBand7,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.eqBand6,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.eqBand5,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.eqBand4,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.eqBand3,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.eqBand2,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.eqBand1,System.ComponentModel.ISupportInitialize).BeginInit
		Me.grProcessors.SuspendLayout
		Me.SuspendLayout
		'
		'grEqualizer
		'
		Me.grEqualizer.Controls.Add(Me.lbdb10)
		Me.grEqualizer.Controls.Add(Me.lbdb9)
		Me.grEqualizer.Controls.Add(Me.lbdb8)
		Me.grEqualizer.Controls.Add(Me.lbdb7)
		Me.grEqualizer.Controls.Add(Me.lbdb6)
		Me.grEqualizer.Controls.Add(Me.lbdb5)
		Me.grEqualizer.Controls.Add(Me.lbdb4)
		Me.grEqualizer.Controls.Add(Me.lbdb3)
		Me.grEqualizer.Controls.Add(Me.lbdb2)
		Me.grEqualizer.Controls.Add(Me.lbdb1)
		Me.grEqualizer.Controls.Add(Me.lb0db)
		Me.grEqualizer.Controls.Add(Me.lb15dbminus)
		Me.grEqualizer.Controls.Add(Me.lb15db)
		Me.grEqualizer.Controls.Add(Me.label47)
		Me.grEqualizer.Controls.Add(Me.label46)
		Me.grEqualizer.Controls.Add(Me.label45)
		Me.grEqualizer.Controls.Add(Me.label44)
		Me.grEqualizer.Controls.Add(Me.label43)
		Me.grEqualizer.Controls.Add(Me.label42)
		Me.grEqualizer.Controls.Add(Me.label41)
		Me.grEqualizer.Controls.Add(Me.label40)
		Me.grEqualizer.Controls.Add(Me.label2)
		Me.grEqualizer.Controls.Add(Me.eqBand10)
		Me.grEqualizer.Controls.Add(Me.eqBand9)
		Me.grEqualizer.Controls.Add(Me.eqBand8)
		Me.grEqualizer.Controls.Add(Me.eqBand7)
		Me.grEqualizer.Controls.Add(Me.ckEqualizer)
		Me.grEqualizer.Controls.Add(Me.eqBand6)
		Me.grEqualizer.Controls.Add(Me.eqBand5)
		Me.grEqualizer.Controls.Add(Me.eqBand4)
		Me.grEqualizer.Controls.Add(Me.eqBand3)
		Me.grEqualizer.Controls.Add(Me.eqBand2)
		Me.grEqualizer.Controls.Add(Me.label14)
		Me.grEqualizer.Controls.Add(Me.eqBand1)
		Me.grEqualizer.Location = New System.Drawing.Point(6, 46)
		Me.grEqualizer.Name = "grEqualizer"
		Me.grEqualizer.Size = New System.Drawing.Size(587, 185)
		Me.grEqualizer.TabIndex = 3
		Me.grEqualizer.TabStop = false
		Me.grEqualizer.Text = "10 Band Equalizer"
		'
		'lbdb10
		'
		Me.lbdb10.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.lbdb10.Location = New System.Drawing.Point(517, 31)
		Me.lbdb10.Name = "lbdb10"
		Me.lbdb10.Size = New System.Drawing.Size(45, 23)
		Me.lbdb10.TabIndex = 82
		Me.lbdb10.Text = "db"
		Me.lbdb10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lbdb9
		'
		Me.lbdb9.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.lbdb9.Location = New System.Drawing.Point(466, 31)
		Me.lbdb9.Name = "lbdb9"
		Me.lbdb9.Size = New System.Drawing.Size(45, 23)
		Me.lbdb9.TabIndex = 81
		Me.lbdb9.Text = "db"
		Me.lbdb9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lbdb8
		'
		Me.lbdb8.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.lbdb8.Location = New System.Drawing.Point(415, 31)
		Me.lbdb8.Name = "lbdb8"
		Me.lbdb8.Size = New System.Drawing.Size(45, 23)
		Me.lbdb8.TabIndex = 80
		Me.lbdb8.Text = "db"
		Me.lbdb8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lbdb7
		'
		Me.lbdb7.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.lbdb7.Location = New System.Drawing.Point(364, 31)
		Me.lbdb7.Name = "lbdb7"
		Me.lbdb7.Size = New System.Drawing.Size(45, 23)
		Me.lbdb7.TabIndex = 79
		Me.lbdb7.Text = "db"
		Me.lbdb7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lbdb6
		'
		Me.lbdb6.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.lbdb6.Location = New System.Drawing.Point(313, 31)
		Me.lbdb6.Name = "lbdb6"
		Me.lbdb6.Size = New System.Drawing.Size(45, 23)
		Me.lbdb6.TabIndex = 78
		Me.lbdb6.Text = "db"
		Me.lbdb6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lbdb5
		'
		Me.lbdb5.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.lbdb5.Location = New System.Drawing.Point(262, 31)
		Me.lbdb5.Name = "lbdb5"
		Me.lbdb5.Size = New System.Drawing.Size(45, 23)
		Me.lbdb5.TabIndex = 77
		Me.lbdb5.Text = "db"
		Me.lbdb5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lbdb4
		'
		Me.lbdb4.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.lbdb4.Location = New System.Drawing.Point(211, 31)
		Me.lbdb4.Name = "lbdb4"
		Me.lbdb4.Size = New System.Drawing.Size(45, 23)
		Me.lbdb4.TabIndex = 76
		Me.lbdb4.Text = "db"
		Me.lbdb4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lbdb3
		'
		Me.lbdb3.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.lbdb3.Location = New System.Drawing.Point(160, 31)
		Me.lbdb3.Name = "lbdb3"
		Me.lbdb3.Size = New System.Drawing.Size(45, 23)
		Me.lbdb3.TabIndex = 75
		Me.lbdb3.Text = "db"
		Me.lbdb3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lbdb2
		'
		Me.lbdb2.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.lbdb2.Location = New System.Drawing.Point(109, 31)
		Me.lbdb2.Name = "lbdb2"
		Me.lbdb2.Size = New System.Drawing.Size(45, 23)
		Me.lbdb2.TabIndex = 74
		Me.lbdb2.Text = "db"
		Me.lbdb2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lbdb1
		'
		Me.lbdb1.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.lbdb1.Location = New System.Drawing.Point(58, 31)
		Me.lbdb1.Name = "lbdb1"
		Me.lbdb1.Size = New System.Drawing.Size(45, 23)
		Me.lbdb1.TabIndex = 73
		Me.lbdb1.Text = "db"
		Me.lbdb1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lb0db
		'
		Me.lb0db.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.lb0db.Location = New System.Drawing.Point(12, 98)
		Me.lb0db.Name = "lb0db"
		Me.lb0db.Size = New System.Drawing.Size(40, 23)
		Me.lb0db.TabIndex = 72
		Me.lb0db.Text = "0dB"
		Me.lb0db.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lb15dbminus
		'
		Me.lb15dbminus.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.lb15dbminus.Location = New System.Drawing.Point(12, 134)
		Me.lb15dbminus.Name = "lb15dbminus"
		Me.lb15dbminus.Size = New System.Drawing.Size(40, 23)
		Me.lb15dbminus.TabIndex = 71
		Me.lb15dbminus.Text = "-15dB"
		Me.lb15dbminus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lb15db
		'
		Me.lb15db.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.lb15db.Location = New System.Drawing.Point(12, 57)
		Me.lb15db.Name = "lb15db"
		Me.lb15db.Size = New System.Drawing.Size(40, 23)
		Me.lb15db.TabIndex = 70
		Me.lb15db.Text = "+15dB"
		Me.lb15db.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'label47
		'
		Me.label47.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.label47.Location = New System.Drawing.Point(517, 160)
		Me.label47.Name = "label47"
		Me.label47.Size = New System.Drawing.Size(45, 23)
		Me.label47.TabIndex = 69
		Me.label47.Text = "14.7k"
		Me.label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'label46
		'
		Me.label46.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.label46.Location = New System.Drawing.Point(466, 160)
		Me.label46.Name = "label46"
		Me.label46.Size = New System.Drawing.Size(45, 23)
		Me.label46.TabIndex = 68
		Me.label46.Text = "7.5k"
		Me.label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'label45
		'
		Me.label45.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.label45.Location = New System.Drawing.Point(415, 160)
		Me.label45.Name = "label45"
		Me.label45.Size = New System.Drawing.Size(45, 23)
		Me.label45.TabIndex = 67
		Me.label45.Text = "5.1k"
		Me.label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'label44
		'
		Me.label44.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.label44.Location = New System.Drawing.Point(364, 160)
		Me.label44.Name = "label44"
		Me.label44.Size = New System.Drawing.Size(45, 23)
		Me.label44.TabIndex = 66
		Me.label44.Text = "2.6k"
		Me.label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'label43
		'
		Me.label43.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.label43.Location = New System.Drawing.Point(313, 160)
		Me.label43.Name = "label43"
		Me.label43.Size = New System.Drawing.Size(45, 23)
		Me.label43.TabIndex = 65
		Me.label43.Text = "1.3k"
		Me.label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'label42
		'
		Me.label42.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.label42.Location = New System.Drawing.Point(262, 160)
		Me.label42.Name = "label42"
		Me.label42.Size = New System.Drawing.Size(45, 23)
		Me.label42.TabIndex = 64
		Me.label42.Text = "640"
		Me.label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'label41
		'
		Me.label41.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.label41.Location = New System.Drawing.Point(211, 160)
		Me.label41.Name = "label41"
		Me.label41.Size = New System.Drawing.Size(45, 23)
		Me.label41.TabIndex = 63
		Me.label41.Text = "320"
		Me.label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'label40
		'
		Me.label40.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.label40.Location = New System.Drawing.Point(160, 160)
		Me.label40.Name = "label40"
		Me.label40.Size = New System.Drawing.Size(45, 23)
		Me.label40.TabIndex = 62
		Me.label40.Text = "160"
		Me.label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'label2
		'
		Me.label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.label2.Location = New System.Drawing.Point(109, 160)
		Me.label2.Name = "label2"
		Me.label2.Size = New System.Drawing.Size(45, 23)
		Me.label2.TabIndex = 61
		Me.label2.Text = "80"
		Me.label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'eqBand10
		'
		Me.eqBand10.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.eqBand10.Location = New System.Drawing.Point(517, 57)
		Me.eqBand10.Maximum = 15
		Me.eqBand10.Minimum = -15
		Me.eqBand10.Name = "eqBand10"
		Me.eqBand10.Orientation = System.Windows.Forms.Orientation.Vertical
		Me.eqBand10.Size = New System.Drawing.Size(45, 100)
		Me.eqBand10.TabIndex = 12
		Me.eqBand10.TickFrequency = 5
		Me.eqBand10.TickStyle = System.Windows.Forms.TickStyle.Both
		AddHandler Me.eqBand10.Scroll, AddressOf Me.EQBand10Scroll
		'
		'eqBand9
		'
		Me.eqBand9.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.eqBand9.Location = New System.Drawing.Point(466, 57)
		Me.eqBand9.Maximum = 15
		Me.eqBand9.Minimum = -15
		Me.eqBand9.Name = "eqBand9"
		Me.eqBand9.Orientation = System.Windows.Forms.Orientation.Vertical
		Me.eqBand9.Size = New System.Drawing.Size(45, 100)
		Me.eqBand9.TabIndex = 11
		Me.eqBand9.TickFrequency = 5
		Me.eqBand9.TickStyle = System.Windows.Forms.TickStyle.Both
		AddHandler Me.eqBand9.Scroll, AddressOf Me.EQBand9Scroll
		'
		'eqBand8
		'
		Me.eqBand8.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.eqBand8.Location = New System.Drawing.Point(415, 57)
		Me.eqBand8.Maximum = 15
		Me.eqBand8.Minimum = -15
		Me.eqBand8.Name = "eqBand8"
		Me.eqBand8.Orientation = System.Windows.Forms.Orientation.Vertical
		Me.eqBand8.Size = New System.Drawing.Size(45, 100)
		Me.eqBand8.TabIndex = 10
		Me.eqBand8.TickFrequency = 5
		Me.eqBand8.TickStyle = System.Windows.Forms.TickStyle.Both
		AddHandler Me.eqBand8.Scroll, AddressOf Me.EQBand8Scroll
		'
		'eqBand7
		'
		Me.eqBand7.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.eqBand7.Location = New System.Drawing.Point(364, 57)
		Me.eqBand7.Maximum = 15
		Me.eqBand7.Minimum = -15
		Me.eqBand7.Name = "eqBand7"
		Me.eqBand7.Orientation = System.Windows.Forms.Orientation.Vertical
		Me.eqBand7.Size = New System.Drawing.Size(45, 100)
		Me.eqBand7.TabIndex = 9
		Me.eqBand7.TickFrequency = 5
		Me.eqBand7.TickStyle = System.Windows.Forms.TickStyle.Both
		AddHandler Me.eqBand7.Scroll, AddressOf Me.EQBand7Scroll
		'
		'ckEqualizer
		'
		Me.ckEqualizer.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.ckEqualizer.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.ckEqualizer.Location = New System.Drawing.Point(517, 9)
		Me.ckEqualizer.Name = "ckEqualizer"
		Me.ckEqualizer.Size = New System.Drawing.Size(64, 24)
		Me.ckEqualizer.TabIndex = 30
		Me.ckEqualizer.Text = "Enable"
		Me.ckEqualizer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.ckEqualizer.UseVisualStyleBackColor = true
		AddHandler Me.ckEqualizer.CheckedChanged, AddressOf Me.CKEqualizerCheckedChanged
		'
		'eqBand6
		'
		Me.eqBand6.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.eqBand6.Location = New System.Drawing.Point(313, 57)
		Me.eqBand6.Maximum = 15
		Me.eqBand6.Minimum = -15
		Me.eqBand6.Name = "eqBand6"
		Me.eqBand6.Orientation = System.Windows.Forms.Orientation.Vertical
		Me.eqBand6.Size = New System.Drawing.Size(45, 100)
		Me.eqBand6.TabIndex = 8
		Me.eqBand6.TickFrequency = 5
		Me.eqBand6.TickStyle = System.Windows.Forms.TickStyle.Both
		AddHandler Me.eqBand6.Scroll, AddressOf Me.EQBand6Scroll
		'
		'eqBand5
		'
		Me.eqBand5.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.eqBand5.Location = New System.Drawing.Point(262, 57)
		Me.eqBand5.Maximum = 15
		Me.eqBand5.Minimum = -15
		Me.eqBand5.Name = "eqBand5"
		Me.eqBand5.Orientation = System.Windows.Forms.Orientation.Vertical
		Me.eqBand5.Size = New System.Drawing.Size(45, 100)
		Me.eqBand5.TabIndex = 7
		Me.eqBand5.TickFrequency = 5
		Me.eqBand5.TickStyle = System.Windows.Forms.TickStyle.Both
		AddHandler Me.eqBand5.Scroll, AddressOf Me.EQBand5Scroll
		'
		'eqBand4
		'
		Me.eqBand4.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.eqBand4.Location = New System.Drawing.Point(211, 57)
		Me.eqBand4.Maximum = 15
		Me.eqBand4.Minimum = -15
		Me.eqBand4.Name = "eqBand4"
		Me.eqBand4.Orientation = System.Windows.Forms.Orientation.Vertical
		Me.eqBand4.Size = New System.Drawing.Size(45, 100)
		Me.eqBand4.TabIndex = 6
		Me.eqBand4.TickFrequency = 5
		Me.eqBand4.TickStyle = System.Windows.Forms.TickStyle.Both
		AddHandler Me.eqBand4.Scroll, AddressOf Me.EQBand4Scroll
		'
		'eqBand3
		'
		Me.eqBand3.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.eqBand3.Location = New System.Drawing.Point(160, 57)
		Me.eqBand3.Maximum = 15
		Me.eqBand3.Minimum = -15
		Me.eqBand3.Name = "eqBand3"
		Me.eqBand3.Orientation = System.Windows.Forms.Orientation.Vertical
		Me.eqBand3.Size = New System.Drawing.Size(45, 100)
		Me.eqBand3.TabIndex = 5
		Me.eqBand3.TickFrequency = 5
		Me.eqBand3.TickStyle = System.Windows.Forms.TickStyle.Both
		AddHandler Me.eqBand3.Scroll, AddressOf Me.EQBand3Scroll
		'
		'eqBand2
		'
		Me.eqBand2.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.eqBand2.Location = New System.Drawing.Point(109, 57)
		Me.eqBand2.Maximum = 15
		Me.eqBand2.Minimum = -15
		Me.eqBand2.Name = "eqBand2"
		Me.eqBand2.Orientation = System.Windows.Forms.Orientation.Vertical
		Me.eqBand2.Size = New System.Drawing.Size(45, 100)
		Me.eqBand2.TabIndex = 4
		Me.eqBand2.TickFrequency = 5
		Me.eqBand2.TickStyle = System.Windows.Forms.TickStyle.Both
		AddHandler Me.eqBand2.Scroll, AddressOf Me.EQBand2Scroll
		'
		'label14
		'
		Me.label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.label14.Location = New System.Drawing.Point(58, 160)
		Me.label14.Name = "label14"
		Me.label14.Size = New System.Drawing.Size(45, 23)
		Me.label14.TabIndex = 40
		Me.label14.Text = "40"
		Me.label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'eqBand1
		'
		Me.eqBand1.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.eqBand1.Location = New System.Drawing.Point(58, 57)
		Me.eqBand1.Maximum = 15
		Me.eqBand1.Minimum = -15
		Me.eqBand1.Name = "eqBand1"
		Me.eqBand1.Orientation = System.Windows.Forms.Orientation.Vertical
		Me.eqBand1.Size = New System.Drawing.Size(45, 100)
		Me.eqBand1.TabIndex = 3
		Me.eqBand1.TickFrequency = 5
		Me.eqBand1.TickStyle = System.Windows.Forms.TickStyle.Both
		AddHandler Me.eqBand1.Scroll, AddressOf Me.EQBand1Scroll
		'
		'grProcessors
		'
		Me.grProcessors.Controls.Add(Me.lbCompressorPreset)
		Me.grProcessors.Controls.Add(Me.fxCompressor)
		Me.grProcessors.Controls.Add(Me.lbAgcPreset)
		Me.grProcessors.Controls.Add(Me.fxDamp)
		Me.grProcessors.Location = New System.Drawing.Point(6, 237)
		Me.grProcessors.Name = "grProcessors"
		Me.grProcessors.Size = New System.Drawing.Size(587, 81)
		Me.grProcessors.TabIndex = 5
		Me.grProcessors.TabStop = false
		Me.grProcessors.Text = "Sound Processors"
		'
		'lbCompressorPreset
		'
		Me.lbCompressorPreset.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.lbCompressorPreset.Location = New System.Drawing.Point(6, 47)
		Me.lbCompressorPreset.Name = "lbCompressorPreset"
		Me.lbCompressorPreset.Size = New System.Drawing.Size(239, 23)
		Me.lbCompressorPreset.TabIndex = 53
		Me.lbCompressorPreset.Text = "Sound Compressor Preset"
		Me.lbCompressorPreset.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'fxCompressor
		'
		Me.fxCompressor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.fxCompressor.FormattingEnabled = true
		Me.fxCompressor.Items.AddRange(New Object() {"Disabled", "Default", "Hard", "Hard 2", "Hard Commercial", "Medium", "Soft", "Soft 2"})
		Me.fxCompressor.Location = New System.Drawing.Point(251, 49)
		Me.fxCompressor.Name = "fxCompressor"
		Me.fxCompressor.Size = New System.Drawing.Size(212, 21)
		Me.fxCompressor.TabIndex = 20
		AddHandler Me.fxCompressor.SelectedIndexChanged, AddressOf Me.FxCompressorSelectedIndexChanged
		'
		'lbAgcPreset
		'
		Me.lbAgcPreset.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.lbAgcPreset.Location = New System.Drawing.Point(6, 17)
		Me.lbAgcPreset.Name = "lbAgcPreset"
		Me.lbAgcPreset.Size = New System.Drawing.Size(239, 23)
		Me.lbAgcPreset.TabIndex = 51
		Me.lbAgcPreset.Text = "Automatic Gain Control (AGC) Preset"
		Me.lbAgcPreset.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'fxDamp
		'
		Me.fxDamp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.fxDamp.FormattingEnabled = true
		Me.fxDamp.Items.AddRange(New Object() {"Disabled", "Hard", "Medium", "Soft"})
		Me.fxDamp.Location = New System.Drawing.Point(251, 19)
		Me.fxDamp.Name = "fxDamp"
		Me.fxDamp.Size = New System.Drawing.Size(212, 21)
		Me.fxDamp.TabIndex = 10
		AddHandler Me.fxDamp.SelectedIndexChanged, AddressOf Me.FxDampSelectedIndexChanged
		'
		'topLabel
		'
		Me.topLabel.BackColor = System.Drawing.SystemColors.Window
		Me.topLabel.BackColour1 = System.Drawing.Color.DimGray
		Me.topLabel.BackColour2 = System.Drawing.Color.Black
		Me.topLabel.Dock = System.Windows.Forms.DockStyle.Top
		Me.topLabel.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold)
		Me.topLabel.ForeColor = System.Drawing.Color.LightSteelBlue
		Me.topLabel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
		Me.topLabel.Image = Global.DorneLio.DorneLio.ImageResources._32x32_equalizer
		Me.topLabel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.topLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.topLabel.Location = New System.Drawing.Point(0, 0)
		Me.topLabel.Name = "topLabel"
		Me.topLabel.Padding = New System.Windows.Forms.Padding(3, 0, 10, 0)
		Me.topLabel.Size = New System.Drawing.Size(600, 40)
		Me.topLabel.TabIndex = 526
		Me.topLabel.Text = "Audio Processing"
		Me.topLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'butSave
		'
		Me.butSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.butSave.Location = New System.Drawing.Point(389, 331)
		Me.butSave.Name = "butSave"
		Me.butSave.Size = New System.Drawing.Size(100, 25)
		Me.butSave.TabIndex = 529
		Me.butSave.Text = "Save"
		Me.butSave.UseVisualStyleBackColor = true
		AddHandler Me.butSave.Click, AddressOf Me.BSaveGenSettingsClick
		'
		'butCancel
		'
		Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.butCancel.Location = New System.Drawing.Point(493, 331)
		Me.butCancel.Name = "butCancel"
		Me.butCancel.Size = New System.Drawing.Size(100, 25)
		Me.butCancel.TabIndex = 530
		Me.butCancel.Text = "Cancel"
		Me.butCancel.UseVisualStyleBackColor = true
		AddHandler Me.butCancel.Click, AddressOf Me.BCancelGenSetClick
		'
		'FormSetProcessing
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(600, 368)
		Me.Controls.Add(Me.butCancel)
		Me.Controls.Add(Me.butSave)
		Me.Controls.Add(Me.topLabel)
		Me.Controls.Add(Me.grProcessors)
		Me.Controls.Add(Me.grEqualizer)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = Global.DorneLio.DorneLio.ImageResources.configuration
		Me.MaximizeBox = false
		Me.Name = "FormSetProcessing"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Audio Processing"
		AddHandler Load, AddressOf Me.FormSetProcessingLoad
		Me.grEqualizer.ResumeLayout(false)
		Me.grEqualizer.PerformLayout
		CType(Me.eqBand10,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.eqBand9,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.eqBand8,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.eqBand7,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.eqBand6,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.eqBand5,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.eqBand4,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.eqBand3,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.eqBand2,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.eqBand1,System.ComponentModel.ISupportInitialize).EndInit
		Me.grProcessors.ResumeLayout(false)
		Me.ResumeLayout(false)
	End Sub
	Private eqBand1 As System.Windows.Forms.TrackBar
	Private label14 As System.Windows.Forms.Label
	Private eqBand2 As System.Windows.Forms.TrackBar
	Private eqBand3 As System.Windows.Forms.TrackBar
	Private eqBand4 As System.Windows.Forms.TrackBar
	Private eqBand5 As System.Windows.Forms.TrackBar
	Private eqBand6 As System.Windows.Forms.TrackBar
	Private ckEqualizer As System.Windows.Forms.CheckBox
	Private eqBand7 As System.Windows.Forms.TrackBar
	Private eqBand8 As System.Windows.Forms.TrackBar
	Private eqBand9 As System.Windows.Forms.TrackBar
	Private eqBand10 As System.Windows.Forms.TrackBar
	Private label2 As System.Windows.Forms.Label
	Private label40 As System.Windows.Forms.Label
	Private label41 As System.Windows.Forms.Label
	Private label42 As System.Windows.Forms.Label
	Private label43 As System.Windows.Forms.Label
	Private label44 As System.Windows.Forms.Label
	Private label45 As System.Windows.Forms.Label
	Private label46 As System.Windows.Forms.Label
	Private label47 As System.Windows.Forms.Label
	Private lbdb1 As System.Windows.Forms.Label
	Private lbdb2 As System.Windows.Forms.Label
	Private lbdb3 As System.Windows.Forms.Label
	Private lbdb4 As System.Windows.Forms.Label
	Private lbdb5 As System.Windows.Forms.Label
	Private lbdb6 As System.Windows.Forms.Label
	Private lbdb7 As System.Windows.Forms.Label
	Private lbdb8 As System.Windows.Forms.Label
	Private lbdb9 As System.Windows.Forms.Label
	Private lbdb10 As System.Windows.Forms.Label
	Private fxDamp As System.Windows.Forms.ComboBox
	Private fxCompressor As System.Windows.Forms.ComboBox
	Private grEqualizer As System.Windows.Forms.GroupBox
	Private lb0db As System.Windows.Forms.Label
	Private lb15dbminus As System.Windows.Forms.Label
	Private lb15db As System.Windows.Forms.Label
	Private grProcessors As System.Windows.Forms.GroupBox
	Private lbCompressorPreset As System.Windows.Forms.Label
	Private lbAgcPreset As System.Windows.Forms.Label
	Private butCancel As System.Windows.Forms.Button
	Private butSave As System.Windows.Forms.Button
	Private topLabel As grpfrmRDJ.GradientLabel
End Class
