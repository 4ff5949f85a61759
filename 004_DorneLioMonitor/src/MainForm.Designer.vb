<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle1 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle2 = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.pnTop = New System.Windows.Forms.Panel()
        Me.txPort = New System.Windows.Forms.TextBox()
        Me.lbPort = New System.Windows.Forms.Label()
        Me.butConnect = New System.Windows.Forms.Button()
        Me.txPassword = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txHost = New System.Windows.Forms.TextBox()
        Me.lbHost = New System.Windows.Forms.Label()
        Me.dtNext = New System.Windows.Forms.DataGridView()
        Me.cArtist = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cTitle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cIntro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cDuration = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GradientPanel1 = New DorneLio_Monitor.Evritec.Forms.Controls.GradientPanel()
        Me.lbNowArtist = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lbIntroTime = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbDuration = New System.Windows.Forms.Label()
        Me.lbRemaining = New System.Windows.Forms.Label()
        Me.lbElapsed = New System.Windows.Forms.Label()
        Me.lbElapsedTime = New System.Windows.Forms.Label()
        Me.lbRemainingTime = New System.Windows.Forms.Label()
        Me.lbDurationTime = New System.Windows.Forms.Label()
        Me.lbNowTitle = New System.Windows.Forms.Label()
        Me.pnTop.SuspendLayout()
        CType(Me.dtNext, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GradientPanel1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnTop
        '
        Me.pnTop.Controls.Add(Me.txPort)
        Me.pnTop.Controls.Add(Me.lbPort)
        Me.pnTop.Controls.Add(Me.butConnect)
        Me.pnTop.Controls.Add(Me.txPassword)
        Me.pnTop.Controls.Add(Me.Label1)
        Me.pnTop.Controls.Add(Me.txHost)
        Me.pnTop.Controls.Add(Me.lbHost)
        Me.pnTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnTop.Location = New System.Drawing.Point(0, 0)
        Me.pnTop.Name = "pnTop"
        Me.pnTop.Size = New System.Drawing.Size(624, 41)
        Me.pnTop.TabIndex = 0
        '
        'txPort
        '
        Me.txPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txPort.BackColor = System.Drawing.Color.Black
        Me.txPort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txPort.ForeColor = System.Drawing.Color.Silver
        Me.txPort.Location = New System.Drawing.Point(296, 11)
        Me.txPort.Name = "txPort"
        Me.txPort.Size = New System.Drawing.Size(64, 20)
        Me.txPort.TabIndex = 6
        Me.txPort.Text = "7000"
        '
        'lbPort
        '
        Me.lbPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbPort.ForeColor = System.Drawing.Color.Gray
        Me.lbPort.Location = New System.Drawing.Point(244, 9)
        Me.lbPort.Name = "lbPort"
        Me.lbPort.Size = New System.Drawing.Size(46, 23)
        Me.lbPort.TabIndex = 5
        Me.lbPort.Text = "PORT"
        Me.lbPort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'butConnect
        '
        Me.butConnect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butConnect.Location = New System.Drawing.Point(537, 9)
        Me.butConnect.Name = "butConnect"
        Me.butConnect.Size = New System.Drawing.Size(75, 23)
        Me.butConnect.TabIndex = 4
        Me.butConnect.Text = "Connect"
        Me.butConnect.UseVisualStyleBackColor = True
        '
        'txPassword
        '
        Me.txPassword.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txPassword.BackColor = System.Drawing.Color.Black
        Me.txPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txPassword.ForeColor = System.Drawing.Color.Silver
        Me.txPassword.Location = New System.Drawing.Point(431, 11)
        Me.txPassword.Name = "txPassword"
        Me.txPassword.Size = New System.Drawing.Size(100, 20)
        Me.txPassword.TabIndex = 3
        Me.txPassword.Text = "changeme"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(366, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 23)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Password"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txHost
        '
        Me.txHost.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txHost.BackColor = System.Drawing.Color.Black
        Me.txHost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txHost.ForeColor = System.Drawing.Color.Silver
        Me.txHost.Location = New System.Drawing.Point(147, 11)
        Me.txHost.Name = "txHost"
        Me.txHost.Size = New System.Drawing.Size(91, 20)
        Me.txHost.TabIndex = 1
        Me.txHost.Text = "127.0.0.1"
        '
        'lbHost
        '
        Me.lbHost.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbHost.ForeColor = System.Drawing.Color.Gray
        Me.lbHost.Location = New System.Drawing.Point(95, 9)
        Me.lbHost.Name = "lbHost"
        Me.lbHost.Size = New System.Drawing.Size(46, 23)
        Me.lbHost.TabIndex = 0
        Me.lbHost.Text = "IP"
        Me.lbHost.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtNext
        '
        Me.dtNext.AllowUserToAddRows = False
        Me.dtNext.AllowUserToDeleteRows = False
        Me.dtNext.AllowUserToResizeRows = False
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.LightSlateGray
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.White
        Me.dtNext.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.dtNext.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.dtNext.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dtNext.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.dtNext.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtNext.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dtNext.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtNext.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cArtist, Me.cTitle, Me.cIntro, Me.cDuration})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SlateGray
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtNext.DefaultCellStyle = DataGridViewCellStyle1
        Me.dtNext.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtNext.GridColor = System.Drawing.Color.Black
        Me.dtNext.Location = New System.Drawing.Point(0, 117)
        Me.dtNext.Name = "dtNext"
        Me.dtNext.ReadOnly = True
        Me.dtNext.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dtNext.RowHeadersVisible = False
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtNext.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dtNext.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtNext.Size = New System.Drawing.Size(624, 325)
        Me.dtNext.TabIndex = 5
        '
        'cArtist
        '
        Me.cArtist.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.cArtist.HeaderText = "Artist"
        Me.cArtist.Name = "cArtist"
        Me.cArtist.ReadOnly = True
        '
        'cTitle
        '
        Me.cTitle.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.cTitle.HeaderText = "Title"
        Me.cTitle.Name = "cTitle"
        Me.cTitle.ReadOnly = True
        '
        'cIntro
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cIntro.DefaultCellStyle = DataGridViewCellStyle3
        Me.cIntro.HeaderText = "Intro"
        Me.cIntro.Name = "cIntro"
        Me.cIntro.ReadOnly = True
        '
        'cDuration
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cDuration.DefaultCellStyle = DataGridViewCellStyle4
        Me.cDuration.HeaderText = "Duration"
        Me.cDuration.Name = "cDuration"
        Me.cDuration.ReadOnly = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'GradientPanel1
        '
        Me.GradientPanel1.BackColor = System.Drawing.SystemColors.Control
        Me.GradientPanel1.BackColour1 = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GradientPanel1.BackColour2 = System.Drawing.Color.Black
        Me.GradientPanel1.Controls.Add(Me.lbNowArtist)
        Me.GradientPanel1.Controls.Add(Me.TableLayoutPanel1)
        Me.GradientPanel1.Controls.Add(Me.lbNowTitle)
        Me.GradientPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GradientPanel1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GradientPanel1.Location = New System.Drawing.Point(0, 41)
        Me.GradientPanel1.Name = "GradientPanel1"
        Me.GradientPanel1.Size = New System.Drawing.Size(624, 76)
        Me.GradientPanel1.TabIndex = 1
        '
        'lbNowArtist
        '
        Me.lbNowArtist.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbNowArtist.AutoEllipsis = True
        Me.lbNowArtist.BackColor = System.Drawing.Color.Transparent
        Me.lbNowArtist.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbNowArtist.ForeColor = System.Drawing.Color.GreenYellow
        Me.lbNowArtist.Location = New System.Drawing.Point(7, 44)
        Me.lbNowArtist.Margin = New System.Windows.Forms.Padding(0)
        Me.lbNowArtist.Name = "lbNowArtist"
        Me.lbNowArtist.Size = New System.Drawing.Size(231, 19)
        Me.lbNowArtist.TabIndex = 0
        Me.lbNowArtist.Text = "ARTIST"
        Me.lbNowArtist.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbNowArtist.UseMnemonic = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.CausesValidation = False
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.lbIntroTime, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lbDuration, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lbRemaining, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lbElapsed, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lbElapsedTime, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lbRemainingTime, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lbDurationTime, 1, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(247, 13)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(375, 49)
        Me.TableLayoutPanel1.TabIndex = 4
        '
        'lbIntroTime
        '
        Me.lbIntroTime.BackColor = System.Drawing.Color.Transparent
        Me.lbIntroTime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbIntroTime.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbIntroTime.ForeColor = System.Drawing.Color.GreenYellow
        Me.lbIntroTime.Location = New System.Drawing.Point(0, 19)
        Me.lbIntroTime.Margin = New System.Windows.Forms.Padding(0)
        Me.lbIntroTime.Name = "lbIntroTime"
        Me.lbIntroTime.Size = New System.Drawing.Size(93, 30)
        Me.lbIntroTime.TabIndex = 7
        Me.lbIntroTime.Text = "00:00:00"
        Me.lbIntroTime.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Location = New System.Drawing.Point(0, 0)
        Me.Label5.Margin = New System.Windows.Forms.Padding(0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 19)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "INTRO"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbDuration
        '
        Me.lbDuration.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbDuration.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDuration.ForeColor = System.Drawing.Color.Gray
        Me.lbDuration.Location = New System.Drawing.Point(93, 0)
        Me.lbDuration.Margin = New System.Windows.Forms.Padding(0)
        Me.lbDuration.Name = "lbDuration"
        Me.lbDuration.Size = New System.Drawing.Size(93, 19)
        Me.lbDuration.TabIndex = 5
        Me.lbDuration.Text = "DURATION"
        Me.lbDuration.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbRemaining
        '
        Me.lbRemaining.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbRemaining.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRemaining.ForeColor = System.Drawing.Color.Gray
        Me.lbRemaining.Location = New System.Drawing.Point(279, 0)
        Me.lbRemaining.Margin = New System.Windows.Forms.Padding(0)
        Me.lbRemaining.Name = "lbRemaining"
        Me.lbRemaining.Size = New System.Drawing.Size(96, 19)
        Me.lbRemaining.TabIndex = 5
        Me.lbRemaining.Text = "REMAINING"
        Me.lbRemaining.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbElapsed
        '
        Me.lbElapsed.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbElapsed.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbElapsed.ForeColor = System.Drawing.Color.Gray
        Me.lbElapsed.Location = New System.Drawing.Point(186, 0)
        Me.lbElapsed.Margin = New System.Windows.Forms.Padding(0)
        Me.lbElapsed.Name = "lbElapsed"
        Me.lbElapsed.Size = New System.Drawing.Size(93, 19)
        Me.lbElapsed.TabIndex = 5
        Me.lbElapsed.Text = "ELAPSED"
        Me.lbElapsed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbElapsedTime
        '
        Me.lbElapsedTime.BackColor = System.Drawing.Color.Transparent
        Me.lbElapsedTime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbElapsedTime.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbElapsedTime.ForeColor = System.Drawing.Color.GreenYellow
        Me.lbElapsedTime.Location = New System.Drawing.Point(186, 19)
        Me.lbElapsedTime.Margin = New System.Windows.Forms.Padding(0)
        Me.lbElapsedTime.Name = "lbElapsedTime"
        Me.lbElapsedTime.Size = New System.Drawing.Size(93, 30)
        Me.lbElapsedTime.TabIndex = 3
        Me.lbElapsedTime.Text = "00:00:00"
        Me.lbElapsedTime.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbRemainingTime
        '
        Me.lbRemainingTime.BackColor = System.Drawing.Color.Transparent
        Me.lbRemainingTime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbRemainingTime.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRemainingTime.ForeColor = System.Drawing.Color.GreenYellow
        Me.lbRemainingTime.Location = New System.Drawing.Point(279, 19)
        Me.lbRemainingTime.Margin = New System.Windows.Forms.Padding(0)
        Me.lbRemainingTime.Name = "lbRemainingTime"
        Me.lbRemainingTime.Size = New System.Drawing.Size(96, 30)
        Me.lbRemainingTime.TabIndex = 2
        Me.lbRemainingTime.Text = "00:00:00"
        Me.lbRemainingTime.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbDurationTime
        '
        Me.lbDurationTime.BackColor = System.Drawing.Color.Transparent
        Me.lbDurationTime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbDurationTime.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDurationTime.ForeColor = System.Drawing.Color.GreenYellow
        Me.lbDurationTime.Location = New System.Drawing.Point(93, 19)
        Me.lbDurationTime.Margin = New System.Windows.Forms.Padding(0)
        Me.lbDurationTime.Name = "lbDurationTime"
        Me.lbDurationTime.Size = New System.Drawing.Size(93, 30)
        Me.lbDurationTime.TabIndex = 6
        Me.lbDurationTime.Text = "00:00:00"
        Me.lbDurationTime.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbNowTitle
        '
        Me.lbNowTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbNowTitle.AutoEllipsis = True
        Me.lbNowTitle.BackColor = System.Drawing.Color.Transparent
        Me.lbNowTitle.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbNowTitle.ForeColor = System.Drawing.Color.GreenYellow
        Me.lbNowTitle.Location = New System.Drawing.Point(3, 11)
        Me.lbNowTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.lbNowTitle.Name = "lbNowTitle"
        Me.lbNowTitle.Size = New System.Drawing.Size(235, 26)
        Me.lbNowTitle.TabIndex = 1
        Me.lbNowTitle.Text = "TITLE"
        Me.lbNowTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbNowTitle.UseMnemonic = False
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(624, 442)
        Me.Controls.Add(Me.dtNext)
        Me.Controls.Add(Me.GradientPanel1)
        Me.Controls.Add(Me.pnTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DorneLio Monitor"
        Me.pnTop.ResumeLayout(False)
        Me.pnTop.PerformLayout()
        CType(Me.dtNext, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GradientPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents pnTop As System.Windows.Forms.Panel
    Private WithEvents butConnect As System.Windows.Forms.Button
    Private WithEvents txPassword As System.Windows.Forms.TextBox
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents txHost As System.Windows.Forms.TextBox
    Private WithEvents lbHost As System.Windows.Forms.Label
    Private WithEvents GradientPanel1 As DorneLio_Monitor.Evritec.Forms.Controls.GradientPanel
    Private WithEvents lbNowTitle As System.Windows.Forms.Label
    Private WithEvents lbNowArtist As System.Windows.Forms.Label
    Private WithEvents lbRemainingTime As System.Windows.Forms.Label
    Private WithEvents lbElapsedTime As System.Windows.Forms.Label
    Private WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents lbDuration As System.Windows.Forms.Label
    Private WithEvents lbRemaining As System.Windows.Forms.Label
    Private WithEvents lbElapsed As System.Windows.Forms.Label
    Private WithEvents lbDurationTime As System.Windows.Forms.Label
    Private WithEvents lbIntroTime As System.Windows.Forms.Label
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents dtNext As System.Windows.Forms.DataGridView
    Private WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents cArtist As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cTitle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cIntro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cDuration As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents txPort As System.Windows.Forms.TextBox
    Private WithEvents lbPort As System.Windows.Forms.Label

End Class
