Partial Class MainForm
	Inherits System.Windows.Forms.Form
	
	Private components As System.ComponentModel.IContainer
	
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub
	
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
		Me.groupBox3 = New System.Windows.Forms.GroupBox()
		Me.ckSSL = New System.Windows.Forms.CheckBox()
		Me.ckHide = New System.Windows.Forms.CheckBox()
		Me.txDbName = New System.Windows.Forms.TextBox()
		Me.lbDb = New System.Windows.Forms.Label()
		Me.txDbPass = New System.Windows.Forms.TextBox()
		Me.lbDbPass = New System.Windows.Forms.Label()
		Me.txDbUsername = New System.Windows.Forms.TextBox()
		Me.butCheckConnection = New System.Windows.Forms.Button()
		Me.lbDbUsername = New System.Windows.Forms.Label()
		Me.txDbServer = New System.Windows.Forms.TextBox()
		Me.lbDbServer = New System.Windows.Forms.Label()
		Me.butInstall = New System.Windows.Forms.Button()
		Me.logwind = New System.Windows.Forms.ListBox()
		Me.bSave = New System.Windows.Forms.Button()
		Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.butBackup = New System.Windows.Forms.Button()
		Me.butRestore = New System.Windows.Forms.Button()
		Me.butSelectUpdate = New System.Windows.Forms.Button()
		Me.butRepair = New System.Windows.Forms.Button()
		Me.openFileDialog1 = New System.Windows.Forms.OpenFileDialog()
		Me.butCancel = New System.Windows.Forms.Button()
		Me.RefreshTimer = New System.Windows.Forms.Timer(Me.components)
		Me.pBar = New System.Windows.Forms.ProgressBar()
		Me.TabControl1 = New System.Windows.Forms.TabControl()
		Me.TabPage1 = New System.Windows.Forms.TabPage()
		Me.AutoBackup = New System.Windows.Forms.TabPage()
		Me.grAutoBackup = New System.Windows.Forms.GroupBox()
		Me.butBackupBrowse = New System.Windows.Forms.Button()
		Me.txBackupLocation = New System.Windows.Forms.TextBox()
		Me.lbBackupLocation = New System.Windows.Forms.Label()
		Me.ckMinimize2Tray = New System.Windows.Forms.CheckBox()
		Me.AutoBackupHour = New System.Windows.Forms.NumericUpDown()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.ckAutoBackup = New System.Windows.Forms.CheckBox()
		Me.TabPage2 = New System.Windows.Forms.TabPage()
		Me.rdAuto = New System.Windows.Forms.RadioButton()
		Me.DataGridView1 = New System.Windows.Forms.DataGridView()
		Me.rdSelect = New System.Windows.Forms.RadioButton()
		Me.rdInsert = New System.Windows.Forms.RadioButton()
		Me.butRunQuery = New System.Windows.Forms.Button()
		Me.txQuery = New System.Windows.Forms.TextBox()
		Me.tabMaintenance = New System.Windows.Forms.TabPage()
		Me.grUpdate = New System.Windows.Forms.GroupBox()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.grOptimize = New System.Windows.Forms.GroupBox()
		Me.butOptimize = New System.Windows.Forms.Button()
		Me.lbOptimize = New System.Windows.Forms.Label()
		Me.grRepair = New System.Windows.Forms.GroupBox()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.lbDescription = New System.Windows.Forms.Label()
		Me.pnBottom = New System.Windows.Forms.Panel()
		Me.lbStatus = New System.Windows.Forms.Label()
		Me.pnTop = New System.Windows.Forms.Panel()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
		Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
		Me.BackupTimer = New System.Windows.Forms.Timer(Me.components)
		Me.bgWorker = New System.ComponentModel.BackgroundWorker()
		Me.groupBox3.SuspendLayout
		Me.TabControl1.SuspendLayout
		Me.TabPage1.SuspendLayout
		Me.AutoBackup.SuspendLayout
		Me.grAutoBackup.SuspendLayout
		CType(Me.AutoBackupHour,System.ComponentModel.ISupportInitialize).BeginInit
		Me.TabPage2.SuspendLayout
		CType(Me.DataGridView1,System.ComponentModel.ISupportInitialize).BeginInit
		Me.tabMaintenance.SuspendLayout
		Me.grUpdate.SuspendLayout
		Me.grOptimize.SuspendLayout
		Me.grRepair.SuspendLayout
		Me.pnBottom.SuspendLayout
		Me.pnTop.SuspendLayout
		Me.ContextMenuStrip1.SuspendLayout
		Me.SuspendLayout
		'
		'groupBox3
		'
		Me.groupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.groupBox3.Controls.Add(Me.ckHide)
		Me.groupBox3.Controls.Add(Me.ckSSL)
		Me.groupBox3.Controls.Add(Me.txDbName)
		Me.groupBox3.Controls.Add(Me.butCheckConnection)
		Me.groupBox3.Controls.Add(Me.lbDb)
		Me.groupBox3.Controls.Add(Me.txDbPass)
		Me.groupBox3.Controls.Add(Me.lbDbPass)
		Me.groupBox3.Controls.Add(Me.txDbUsername)
		Me.groupBox3.Controls.Add(Me.lbDbUsername)
		Me.groupBox3.Controls.Add(Me.txDbServer)
		Me.groupBox3.Controls.Add(Me.lbDbServer)
		Me.groupBox3.Location = New System.Drawing.Point(6, 6)
		Me.groupBox3.Name = "groupBox3"
		Me.groupBox3.Size = New System.Drawing.Size(681, 123)
		Me.groupBox3.TabIndex = 0
		Me.groupBox3.TabStop = false
		Me.groupBox3.Text = "SETTINGS"
		'
		'ckSSL
		'
		Me.ckSSL.AutoSize = true
		Me.ckSSL.Location = New System.Drawing.Point(486, 21)
		Me.ckSSL.Name = "ckSSL"
		Me.ckSSL.Size = New System.Drawing.Size(46, 17)
		Me.ckSSL.TabIndex = 10
		Me.ckSSL.Text = "SSL"
		Me.ckSSL.UseVisualStyleBackColor = true
		'
		'ckHide
		'
		Me.ckHide.AutoSize = true
		Me.ckHide.Location = New System.Drawing.Point(486, 99)
		Me.ckHide.Name = "ckHide"
		Me.ckHide.Size = New System.Drawing.Size(102, 17)
		Me.ckHide.TabIndex = 9
		Me.ckHide.Text = "Show Password"
		Me.ckHide.UseVisualStyleBackColor = true
		'
		'txDbName
		'
		Me.txDbName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.txDbName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txDbName.Location = New System.Drawing.Point(137, 45)
		Me.txDbName.Name = "txDbName"
		Me.txDbName.Size = New System.Drawing.Size(343, 20)
		Me.txDbName.TabIndex = 3
		Me.toolTip1.SetToolTip(Me.txDbName, "Enter the name of the MySQL database")
		'
		'lbDb
		'
		Me.lbDb.Location = New System.Drawing.Point(6, 43)
		Me.lbDb.Name = "lbDb"
		Me.lbDb.Size = New System.Drawing.Size(125, 23)
		Me.lbDb.TabIndex = 8
		Me.lbDb.Text = "MySQL Database:"
		Me.lbDb.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txDbPass
		'
		Me.txDbPass.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.txDbPass.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txDbPass.Location = New System.Drawing.Point(137, 97)
		Me.txDbPass.Name = "txDbPass"
		Me.txDbPass.Size = New System.Drawing.Size(343, 20)
		Me.txDbPass.TabIndex = 5
		Me.toolTip1.SetToolTip(Me.txDbPass, "Enter the password of the database")
		Me.txDbPass.UseSystemPasswordChar = true
		'
		'lbDbPass
		'
		Me.lbDbPass.Location = New System.Drawing.Point(6, 95)
		Me.lbDbPass.Name = "lbDbPass"
		Me.lbDbPass.Size = New System.Drawing.Size(125, 23)
		Me.lbDbPass.TabIndex = 4
		Me.lbDbPass.Text = "MySQL Password:"
		Me.lbDbPass.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txDbUsername
		'
		Me.txDbUsername.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.txDbUsername.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txDbUsername.Location = New System.Drawing.Point(137, 71)
		Me.txDbUsername.Name = "txDbUsername"
		Me.txDbUsername.Size = New System.Drawing.Size(343, 20)
		Me.txDbUsername.TabIndex = 4
		Me.toolTip1.SetToolTip(Me.txDbUsername, "Enter the user of MySQL database")
		'
		'butCheckConnection
		'
		Me.butCheckConnection.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.butCheckConnection.BackColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer))
		Me.butCheckConnection.Cursor = System.Windows.Forms.Cursors.Hand
		Me.butCheckConnection.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(0,Byte),Integer))
		Me.butCheckConnection.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.butCheckConnection.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.butCheckConnection.ForeColor = System.Drawing.Color.White
		Me.butCheckConnection.Location = New System.Drawing.Point(589, 19)
		Me.butCheckConnection.Margin = New System.Windows.Forms.Padding(1)
		Me.butCheckConnection.Name = "butCheckConnection"
		Me.butCheckConnection.Size = New System.Drawing.Size(87, 98)
		Me.butCheckConnection.TabIndex = 8
		Me.butCheckConnection.Text = "VALIDATE DETAILS"
		Me.toolTip1.SetToolTip(Me.butCheckConnection, "Validate settings")
		Me.butCheckConnection.UseVisualStyleBackColor = false
		'
		'lbDbUsername
		'
		Me.lbDbUsername.Location = New System.Drawing.Point(6, 69)
		Me.lbDbUsername.Name = "lbDbUsername"
		Me.lbDbUsername.Size = New System.Drawing.Size(125, 23)
		Me.lbDbUsername.TabIndex = 2
		Me.lbDbUsername.Text = "MySQL Username:"
		Me.lbDbUsername.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txDbServer
		'
		Me.txDbServer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.txDbServer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txDbServer.Location = New System.Drawing.Point(137, 19)
		Me.txDbServer.Name = "txDbServer"
		Me.txDbServer.Size = New System.Drawing.Size(343, 20)
		Me.txDbServer.TabIndex = 2
		Me.toolTip1.SetToolTip(Me.txDbServer, "Enter MySQL's server adress (IP or URL)")
		'
		'lbDbServer
		'
		Me.lbDbServer.Location = New System.Drawing.Point(6, 17)
		Me.lbDbServer.Name = "lbDbServer"
		Me.lbDbServer.Size = New System.Drawing.Size(125, 23)
		Me.lbDbServer.TabIndex = 0
		Me.lbDbServer.Text = "MySQL Server:"
		Me.lbDbServer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'butInstall
		'
		Me.butInstall.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.butInstall.BackColor = System.Drawing.Color.Green
		Me.butInstall.Cursor = System.Windows.Forms.Cursors.Hand
		Me.butInstall.Enabled = false
		Me.butInstall.FlatAppearance.BorderColor = System.Drawing.Color.Silver
		Me.butInstall.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.butInstall.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.butInstall.ForeColor = System.Drawing.Color.White
		Me.butInstall.Location = New System.Drawing.Point(439, 6)
		Me.butInstall.Margin = New System.Windows.Forms.Padding(1)
		Me.butInstall.Name = "butInstall"
		Me.butInstall.Size = New System.Drawing.Size(87, 88)
		Me.butInstall.TabIndex = 1
		Me.butInstall.Text = "INSTALL DATABASE"
		Me.toolTip1.SetToolTip(Me.butInstall, "Install the database for DorneLio")
		Me.butInstall.UseVisualStyleBackColor = false
		'
		'logwind
		'
		Me.logwind.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.logwind.FormattingEnabled = true
		Me.logwind.HorizontalScrollbar = true
		Me.logwind.Location = New System.Drawing.Point(6, 136)
		Me.logwind.Name = "logwind"
		Me.logwind.ScrollAlwaysVisible = true
		Me.logwind.Size = New System.Drawing.Size(681, 186)
		Me.logwind.TabIndex = 7
		Me.toolTip1.SetToolTip(Me.logwind, "Log window")
		'
		'bSave
		'
		Me.bSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.bSave.BackColor = System.Drawing.Color.SlateGray
		Me.bSave.FlatAppearance.BorderColor = System.Drawing.Color.Gray
		Me.bSave.ForeColor = System.Drawing.Color.White
		Me.bSave.Location = New System.Drawing.Point(622, 10)
		Me.bSave.Name = "bSave"
		Me.bSave.Size = New System.Drawing.Size(75, 25)
		Me.bSave.TabIndex = 6
		Me.bSave.Text = "OK"
		Me.toolTip1.SetToolTip(Me.bSave, "Only modify the connection details, without modifying the database")
		Me.bSave.UseVisualStyleBackColor = false
		'
		'butBackup
		'
		Me.butBackup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.butBackup.BackColor = System.Drawing.Color.FromArgb(CType(CType(35,Byte),Integer), CType(CType(31,Byte),Integer), CType(CType(122,Byte),Integer))
		Me.butBackup.Cursor = System.Windows.Forms.Cursors.Hand
		Me.butBackup.Enabled = false
		Me.butBackup.FlatAppearance.BorderColor = System.Drawing.Color.Silver
		Me.butBackup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.butBackup.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.butBackup.ForeColor = System.Drawing.Color.White
		Me.butBackup.Location = New System.Drawing.Point(528, 6)
		Me.butBackup.Margin = New System.Windows.Forms.Padding(1)
		Me.butBackup.Name = "butBackup"
		Me.butBackup.Size = New System.Drawing.Size(87, 88)
		Me.butBackup.TabIndex = 3
		Me.butBackup.Text = "BACKUP DATABASE"
		Me.toolTip1.SetToolTip(Me.butBackup, "Make a backup copy of DorneLio Database")
		Me.butBackup.UseVisualStyleBackColor = false
		'
		'butRestore
		'
		Me.butRestore.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.butRestore.BackColor = System.Drawing.Color.FromArgb(CType(CType(170,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
		Me.butRestore.Cursor = System.Windows.Forms.Cursors.Hand
		Me.butRestore.Enabled = false
		Me.butRestore.FlatAppearance.BorderColor = System.Drawing.Color.Silver
		Me.butRestore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.butRestore.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.butRestore.ForeColor = System.Drawing.Color.White
		Me.butRestore.Location = New System.Drawing.Point(617, 6)
		Me.butRestore.Margin = New System.Windows.Forms.Padding(1)
		Me.butRestore.Name = "butRestore"
		Me.butRestore.Size = New System.Drawing.Size(87, 88)
		Me.butRestore.TabIndex = 4
		Me.butRestore.Text = "RESTORE DATABASE"
		Me.toolTip1.SetToolTip(Me.butRestore, "Restore a copy of the DorneLio database")
		Me.butRestore.UseVisualStyleBackColor = false
		'
		'butSelectUpdate
		'
		Me.butSelectUpdate.Location = New System.Drawing.Point(249, 58)
		Me.butSelectUpdate.Name = "butSelectUpdate"
		Me.butSelectUpdate.Size = New System.Drawing.Size(164, 23)
		Me.butSelectUpdate.TabIndex = 3
		Me.butSelectUpdate.Text = "SELECT UPDATE FILE"
		Me.toolTip1.SetToolTip(Me.butSelectUpdate, "Please select the update file to your version. Ussually the update is located in SQ"& _ 
        "L folder.")
		Me.butSelectUpdate.UseVisualStyleBackColor = true
		'
		'butRepair
		'
		Me.butRepair.Location = New System.Drawing.Point(249, 59)
		Me.butRepair.Name = "butRepair"
		Me.butRepair.Size = New System.Drawing.Size(164, 23)
		Me.butRepair.TabIndex = 3
		Me.butRepair.Text = "REPAIR DATABASE"
		Me.toolTip1.SetToolTip(Me.butRepair, "If your database gets corrupted, you can try to repair it from here.")
		Me.butRepair.UseVisualStyleBackColor = true
		'
		'butCancel
		'
		Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.butCancel.BackColor = System.Drawing.Color.SlateGray
		Me.butCancel.Enabled = false
		Me.butCancel.FlatAppearance.BorderColor = System.Drawing.Color.Gray
		Me.butCancel.ForeColor = System.Drawing.Color.White
		Me.butCancel.Location = New System.Drawing.Point(467, 10)
		Me.butCancel.Name = "butCancel"
		Me.butCancel.Size = New System.Drawing.Size(149, 25)
		Me.butCancel.TabIndex = 9
		Me.butCancel.Text = "Cancel Curent Operation"
		Me.butCancel.UseVisualStyleBackColor = false
		'
		'RefreshTimer
		'
		Me.RefreshTimer.Interval = 10
		'
		'pBar
		'
		Me.pBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.pBar.Location = New System.Drawing.Point(7, 473)
		Me.pBar.Name = "pBar"
		Me.pBar.Size = New System.Drawing.Size(691, 15)
		Me.pBar.TabIndex = 10
		'
		'TabControl1
		'
		Me.TabControl1.Controls.Add(Me.TabPage1)
		Me.TabControl1.Controls.Add(Me.AutoBackup)
		Me.TabControl1.Controls.Add(Me.TabPage2)
		Me.TabControl1.Controls.Add(Me.tabMaintenance)
		Me.TabControl1.Location = New System.Drawing.Point(3, 104)
		Me.TabControl1.Name = "TabControl1"
		Me.TabControl1.SelectedIndex = 0
		Me.TabControl1.Size = New System.Drawing.Size(701, 364)
		Me.TabControl1.TabIndex = 11
		'
		'TabPage1
		'
		Me.TabPage1.Controls.Add(Me.logwind)
		Me.TabPage1.Controls.Add(Me.groupBox3)
		Me.TabPage1.Location = New System.Drawing.Point(4, 22)
		Me.TabPage1.Name = "TabPage1"
		Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage1.Size = New System.Drawing.Size(693, 338)
		Me.TabPage1.TabIndex = 0
		Me.TabPage1.Text = "Database Installation"
		Me.TabPage1.UseVisualStyleBackColor = true
		'
		'AutoBackup
		'
		Me.AutoBackup.Controls.Add(Me.grAutoBackup)
		Me.AutoBackup.Location = New System.Drawing.Point(4, 22)
		Me.AutoBackup.Name = "AutoBackup"
		Me.AutoBackup.Padding = New System.Windows.Forms.Padding(3)
		Me.AutoBackup.Size = New System.Drawing.Size(693, 338)
		Me.AutoBackup.TabIndex = 3
		Me.AutoBackup.Text = "Auto Backup"
		Me.AutoBackup.UseVisualStyleBackColor = true
		'
		'grAutoBackup
		'
		Me.grAutoBackup.Controls.Add(Me.butBackupBrowse)
		Me.grAutoBackup.Controls.Add(Me.txBackupLocation)
		Me.grAutoBackup.Controls.Add(Me.lbBackupLocation)
		Me.grAutoBackup.Controls.Add(Me.ckMinimize2Tray)
		Me.grAutoBackup.Controls.Add(Me.AutoBackupHour)
		Me.grAutoBackup.Controls.Add(Me.Label4)
		Me.grAutoBackup.Controls.Add(Me.ckAutoBackup)
		Me.grAutoBackup.Location = New System.Drawing.Point(6, 6)
		Me.grAutoBackup.Name = "grAutoBackup"
		Me.grAutoBackup.Size = New System.Drawing.Size(681, 140)
		Me.grAutoBackup.TabIndex = 2
		Me.grAutoBackup.TabStop = false
		Me.grAutoBackup.Text = "Optimize Database"
		'
		'butBackupBrowse
		'
		Me.butBackupBrowse.Location = New System.Drawing.Point(619, 106)
		Me.butBackupBrowse.Name = "butBackupBrowse"
		Me.butBackupBrowse.Size = New System.Drawing.Size(56, 23)
		Me.butBackupBrowse.TabIndex = 6
		Me.butBackupBrowse.Text = "..."
		Me.butBackupBrowse.UseVisualStyleBackColor = true
		'
		'txBackupLocation
		'
		Me.txBackupLocation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txBackupLocation.Location = New System.Drawing.Point(244, 108)
		Me.txBackupLocation.Name = "txBackupLocation"
		Me.txBackupLocation.Size = New System.Drawing.Size(369, 20)
		Me.txBackupLocation.TabIndex = 5
		'
		'lbBackupLocation
		'
		Me.lbBackupLocation.Location = New System.Drawing.Point(6, 105)
		Me.lbBackupLocation.Name = "lbBackupLocation"
		Me.lbBackupLocation.Size = New System.Drawing.Size(222, 23)
		Me.lbBackupLocation.TabIndex = 4
		Me.lbBackupLocation.Text = "Backup Location"
		Me.lbBackupLocation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'ckMinimize2Tray
		'
		Me.ckMinimize2Tray.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.ckMinimize2Tray.Location = New System.Drawing.Point(4, 78)
		Me.ckMinimize2Tray.Name = "ckMinimize2Tray"
		Me.ckMinimize2Tray.Size = New System.Drawing.Size(255, 24)
		Me.ckMinimize2Tray.TabIndex = 3
		Me.ckMinimize2Tray.Text = "Close To Tray"
		Me.ckMinimize2Tray.UseVisualStyleBackColor = true
		'
		'AutoBackupHour
		'
		Me.AutoBackupHour.Location = New System.Drawing.Point(244, 52)
		Me.AutoBackupHour.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
		Me.AutoBackupHour.Name = "AutoBackupHour"
		Me.AutoBackupHour.Size = New System.Drawing.Size(47, 20)
		Me.AutoBackupHour.TabIndex = 2
		Me.AutoBackupHour.Value = New Decimal(New Integer() {22, 0, 0, 0})
		'
		'Label4
		'
		Me.Label4.Location = New System.Drawing.Point(6, 49)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(222, 23)
		Me.Label4.TabIndex = 1
		Me.Label4.Text = "Backup Hour"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'ckAutoBackup
		'
		Me.ckAutoBackup.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.ckAutoBackup.Location = New System.Drawing.Point(6, 22)
		Me.ckAutoBackup.Name = "ckAutoBackup"
		Me.ckAutoBackup.Size = New System.Drawing.Size(253, 24)
		Me.ckAutoBackup.TabIndex = 0
		Me.ckAutoBackup.Text = "Enable Daily Auto Backup"
		Me.ckAutoBackup.UseVisualStyleBackColor = true
		'
		'TabPage2
		'
		Me.TabPage2.Controls.Add(Me.rdAuto)
		Me.TabPage2.Controls.Add(Me.DataGridView1)
		Me.TabPage2.Controls.Add(Me.rdSelect)
		Me.TabPage2.Controls.Add(Me.rdInsert)
		Me.TabPage2.Controls.Add(Me.butRunQuery)
		Me.TabPage2.Controls.Add(Me.txQuery)
		Me.TabPage2.Location = New System.Drawing.Point(4, 22)
		Me.TabPage2.Name = "TabPage2"
		Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage2.Size = New System.Drawing.Size(693, 338)
		Me.TabPage2.TabIndex = 1
		Me.TabPage2.Text = "Run SQL Query"
		Me.TabPage2.UseVisualStyleBackColor = true
		'
		'rdAuto
		'
		Me.rdAuto.AutoSize = true
		Me.rdAuto.Checked = true
		Me.rdAuto.Location = New System.Drawing.Point(6, 6)
		Me.rdAuto.Name = "rdAuto"
		Me.rdAuto.Size = New System.Drawing.Size(55, 17)
		Me.rdAuto.TabIndex = 17
		Me.rdAuto.TabStop = true
		Me.rdAuto.Text = "AUTO"
		Me.rdAuto.UseVisualStyleBackColor = true
		'
		'DataGridView1
		'
		Me.DataGridView1.AllowUserToAddRows = false
		Me.DataGridView1.AllowUserToDeleteRows = false
		Me.DataGridView1.AllowUserToResizeRows = false
		Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
		Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.DataGridView1.Location = New System.Drawing.Point(6, 126)
		Me.DataGridView1.MultiSelect = false
		Me.DataGridView1.Name = "DataGridView1"
		Me.DataGridView1.ReadOnly = true
		Me.DataGridView1.RowHeadersVisible = false
		Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
		Me.DataGridView1.Size = New System.Drawing.Size(681, 206)
		Me.DataGridView1.TabIndex = 16
		'
		'rdSelect
		'
		Me.rdSelect.AutoSize = true
		Me.rdSelect.Location = New System.Drawing.Point(138, 6)
		Me.rdSelect.Name = "rdSelect"
		Me.rdSelect.Size = New System.Drawing.Size(66, 17)
		Me.rdSelect.TabIndex = 15
		Me.rdSelect.Text = "SELECT"
		Me.rdSelect.UseVisualStyleBackColor = true
		'
		'rdInsert
		'
		Me.rdInsert.AutoSize = true
		Me.rdInsert.Location = New System.Drawing.Point(67, 6)
		Me.rdInsert.Name = "rdInsert"
		Me.rdInsert.Size = New System.Drawing.Size(65, 17)
		Me.rdInsert.TabIndex = 14
		Me.rdInsert.Text = "INSERT"
		Me.rdInsert.UseVisualStyleBackColor = true
		'
		'butRunQuery
		'
		Me.butRunQuery.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.butRunQuery.Location = New System.Drawing.Point(6, 97)
		Me.butRunQuery.Name = "butRunQuery"
		Me.butRunQuery.Size = New System.Drawing.Size(681, 23)
		Me.butRunQuery.TabIndex = 12
		Me.butRunQuery.Text = "RUN QUERY"
		Me.butRunQuery.UseVisualStyleBackColor = true
		'
		'txQuery
		'
		Me.txQuery.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.txQuery.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txQuery.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
		Me.txQuery.Location = New System.Drawing.Point(6, 29)
		Me.txQuery.Multiline = true
		Me.txQuery.Name = "txQuery"
		Me.txQuery.Size = New System.Drawing.Size(681, 62)
		Me.txQuery.TabIndex = 0
		'
		'tabMaintenance
		'
		Me.tabMaintenance.Controls.Add(Me.grUpdate)
		Me.tabMaintenance.Controls.Add(Me.grOptimize)
		Me.tabMaintenance.Controls.Add(Me.grRepair)
		Me.tabMaintenance.Location = New System.Drawing.Point(4, 22)
		Me.tabMaintenance.Name = "tabMaintenance"
		Me.tabMaintenance.Padding = New System.Windows.Forms.Padding(3)
		Me.tabMaintenance.Size = New System.Drawing.Size(693, 338)
		Me.tabMaintenance.TabIndex = 2
		Me.tabMaintenance.Text = "Database Utils"
		Me.tabMaintenance.UseVisualStyleBackColor = true
		'
		'grUpdate
		'
		Me.grUpdate.Controls.Add(Me.butSelectUpdate)
		Me.grUpdate.Controls.Add(Me.Label3)
		Me.grUpdate.Location = New System.Drawing.Point(6, 211)
		Me.grUpdate.Name = "grUpdate"
		Me.grUpdate.Size = New System.Drawing.Size(681, 88)
		Me.grUpdate.TabIndex = 4
		Me.grUpdate.TabStop = false
		Me.grUpdate.Text = "Database Update"
		'
		'Label3
		'
		Me.Label3.Location = New System.Drawing.Point(6, 16)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(657, 28)
		Me.Label3.TabIndex = 2
		Me.Label3.Text = "From here, you can update your database, when an update is available."&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Before updating a database, please make a backup!"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'grOptimize
		'
		Me.grOptimize.Controls.Add(Me.butOptimize)
		Me.grOptimize.Controls.Add(Me.lbOptimize)
		Me.grOptimize.Location = New System.Drawing.Point(6, 11)
		Me.grOptimize.Name = "grOptimize"
		Me.grOptimize.Size = New System.Drawing.Size(681, 100)
		Me.grOptimize.TabIndex = 1
		Me.grOptimize.TabStop = false
		Me.grOptimize.Text = "Optimize Database"
		'
		'butOptimize
		'
		Me.butOptimize.Location = New System.Drawing.Point(249, 64)
		Me.butOptimize.Name = "butOptimize"
		Me.butOptimize.Size = New System.Drawing.Size(164, 23)
		Me.butOptimize.TabIndex = 1
		Me.butOptimize.Text = "OPTIMIZE DATABASE"
		Me.butOptimize.UseVisualStyleBackColor = true
		'
		'lbOptimize
		'
		Me.lbOptimize.Location = New System.Drawing.Point(6, 23)
		Me.lbOptimize.Name = "lbOptimize"
		Me.lbOptimize.Size = New System.Drawing.Size(657, 34)
		Me.lbOptimize.TabIndex = 0
		Me.lbOptimize.Text = "When you delete large portions for data from your MySQL table, the database become"& _ 
    "s more fragmented. It is always a good idea to re-optimize your MySQL database."
		Me.lbOptimize.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'grRepair
		'
		Me.grRepair.Controls.Add(Me.butRepair)
		Me.grRepair.Controls.Add(Me.Label2)
		Me.grRepair.Location = New System.Drawing.Point(6, 117)
		Me.grRepair.Name = "grRepair"
		Me.grRepair.Size = New System.Drawing.Size(681, 88)
		Me.grRepair.TabIndex = 0
		Me.grRepair.TabStop = false
		Me.grRepair.Text = "Repair Database"
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(6, 26)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(657, 18)
		Me.Label2.TabIndex = 2
		Me.Label2.Text = "Database corruption can occur when on power loss, or inappropriate shut down."
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lbDescription
		'
		Me.lbDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lbDescription.ForeColor = System.Drawing.Color.White
		Me.lbDescription.Location = New System.Drawing.Point(2, 38)
		Me.lbDescription.Margin = New System.Windows.Forms.Padding(1)
		Me.lbDescription.Name = "lbDescription"
		Me.lbDescription.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
		Me.lbDescription.Size = New System.Drawing.Size(434, 62)
		Me.lbDescription.TabIndex = 0
		Me.lbDescription.Text = "Welcome to setup utility."&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Make sure that MySQL is alr"& _ 
    "eady installed and running!"
		'
		'pnBottom
		'
		Me.pnBottom.BackColor = System.Drawing.Color.Black
		Me.pnBottom.Controls.Add(Me.lbStatus)
		Me.pnBottom.Controls.Add(Me.bSave)
		Me.pnBottom.Controls.Add(Me.butCancel)
		Me.pnBottom.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.pnBottom.Location = New System.Drawing.Point(0, 492)
		Me.pnBottom.Margin = New System.Windows.Forms.Padding(0)
		Me.pnBottom.Name = "pnBottom"
		Me.pnBottom.Size = New System.Drawing.Size(709, 45)
		Me.pnBottom.TabIndex = 13
		'
		'lbStatus
		'
		Me.lbStatus.BackColor = System.Drawing.Color.Black
		Me.lbStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lbStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lbStatus.ForeColor = System.Drawing.Color.White
		Me.lbStatus.Location = New System.Drawing.Point(9, 12)
		Me.lbStatus.Name = "lbStatus"
		Me.lbStatus.Size = New System.Drawing.Size(232, 23)
		Me.lbStatus.TabIndex = 1
		Me.lbStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'pnTop
		'
		Me.pnTop.BackColor = System.Drawing.Color.Black
		Me.pnTop.Controls.Add(Me.Label1)
		Me.pnTop.Controls.Add(Me.butRestore)
		Me.pnTop.Controls.Add(Me.lbDescription)
		Me.pnTop.Controls.Add(Me.butInstall)
		Me.pnTop.Controls.Add(Me.butBackup)
		Me.pnTop.Dock = System.Windows.Forms.DockStyle.Top
		Me.pnTop.ForeColor = System.Drawing.Color.LightSteelBlue
		Me.pnTop.Location = New System.Drawing.Point(0, 0)
		Me.pnTop.Margin = New System.Windows.Forms.Padding(0)
		Me.pnTop.Name = "pnTop"
		Me.pnTop.Size = New System.Drawing.Size(709, 100)
		Me.pnTop.TabIndex = 14
		'
		'Label1
		'
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label1.Location = New System.Drawing.Point(2, 9)
		Me.Label1.Name = "Label1"
		Me.Label1.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
		Me.Label1.Size = New System.Drawing.Size(419, 26)
		Me.Label1.TabIndex = 5
		Me.Label1.Text = "DATABASE SETUP"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'NotifyIcon1
		'
		Me.NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
		Me.NotifyIcon1.BalloonTipText = "DorneLio Backup"
		Me.NotifyIcon1.BalloonTipTitle = "DorneLio Database Setup"
		Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
		Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"),System.Drawing.Icon)
		Me.NotifyIcon1.Text = "NotifyIcon1"
		Me.NotifyIcon1.Visible = true
		'
		'ContextMenuStrip1
		'
		Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
		Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
		Me.ContextMenuStrip1.Size = New System.Drawing.Size(93, 26)
		'
		'ExitToolStripMenuItem
		'
		Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
		Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(92, 22)
		Me.ExitToolStripMenuItem.Text = "Exit"
		'
		'BackupTimer
		'
		Me.BackupTimer.Enabled = true
		Me.BackupTimer.Interval = 1000
		'
		'bgWorker
		'
		Me.bgWorker.WorkerSupportsCancellation = true
		'
		'MainForm
		'
		Me.AcceptButton = Me.bSave
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(709, 537)
		Me.Controls.Add(Me.TabControl1)
		Me.Controls.Add(Me.pnTop)
		Me.Controls.Add(Me.pBar)
		Me.Controls.Add(Me.pnBottom)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
		Me.KeyPreview = true
		Me.MaximizeBox = false
		Me.Name = "MainForm"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Database Setup Utility"
		Me.groupBox3.ResumeLayout(false)
		Me.groupBox3.PerformLayout
		Me.TabControl1.ResumeLayout(false)
		Me.TabPage1.ResumeLayout(false)
		Me.AutoBackup.ResumeLayout(false)
		Me.grAutoBackup.ResumeLayout(false)
		Me.grAutoBackup.PerformLayout
		CType(Me.AutoBackupHour,System.ComponentModel.ISupportInitialize).EndInit
		Me.TabPage2.ResumeLayout(false)
		Me.TabPage2.PerformLayout
		CType(Me.DataGridView1,System.ComponentModel.ISupportInitialize).EndInit
		Me.tabMaintenance.ResumeLayout(false)
		Me.grUpdate.ResumeLayout(false)
		Me.grOptimize.ResumeLayout(false)
		Me.grRepair.ResumeLayout(false)
		Me.pnBottom.ResumeLayout(false)
		Me.pnTop.ResumeLayout(false)
		Me.ContextMenuStrip1.ResumeLayout(false)
		Me.ResumeLayout(false)
	End Sub
	Private WithEvents butInstall As System.Windows.Forms.Button
	Private WithEvents butCheckConnection As System.Windows.Forms.Button
	Private WithEvents butRestore As System.Windows.Forms.Button
	Private WithEvents butBackup As System.Windows.Forms.Button
	Private WithEvents openFileDialog1 As System.Windows.Forms.OpenFileDialog
	Private WithEvents bSave As System.Windows.Forms.Button
	Private toolTip1 As System.Windows.Forms.ToolTip
	Private logwind As System.Windows.Forms.ListBox
	Private lbDbServer As System.Windows.Forms.Label
	Private txDbServer As System.Windows.Forms.TextBox
	Private lbDbUsername As System.Windows.Forms.Label
	Private txDbUsername As System.Windows.Forms.TextBox
	Private lbDbPass As System.Windows.Forms.Label
	Private txDbPass As System.Windows.Forms.TextBox
	Private lbDb As System.Windows.Forms.Label
	Private WithEvents txDbName As System.Windows.Forms.TextBox
	Private groupBox3 As System.Windows.Forms.GroupBox
	Friend WithEvents pBar As System.Windows.Forms.ProgressBar
	Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
	Friend WithEvents pnBottom As System.Windows.Forms.Panel
	Friend WithEvents pnTop As System.Windows.Forms.Panel
	Private WithEvents ckHide As System.Windows.Forms.CheckBox
	Private WithEvents AutoBackup As System.Windows.Forms.TabPage
	Private WithEvents AutoBackupHour As System.Windows.Forms.NumericUpDown
	Private WithEvents Label4 As System.Windows.Forms.Label
	Private WithEvents ckAutoBackup As System.Windows.Forms.CheckBox
	Private WithEvents grAutoBackup As System.Windows.Forms.GroupBox
	Private WithEvents ckMinimize2Tray As System.Windows.Forms.CheckBox
	Private WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
	Private WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents butBackupBrowse As System.Windows.Forms.Button
	Private WithEvents txBackupLocation As System.Windows.Forms.TextBox
	Private WithEvents lbBackupLocation As System.Windows.Forms.Label
	Private WithEvents TabControl1 As System.Windows.Forms.TabControl
	Private WithEvents butCancel As System.Windows.Forms.Button
	Private WithEvents txQuery As System.Windows.Forms.TextBox
	Private WithEvents butRunQuery As System.Windows.Forms.Button
	Private WithEvents rdSelect As System.Windows.Forms.RadioButton
	Private WithEvents rdInsert As System.Windows.Forms.RadioButton
	Private WithEvents lbStatus As System.Windows.Forms.Label
	Private WithEvents rdAuto As System.Windows.Forms.RadioButton
	Private WithEvents grOptimize As System.Windows.Forms.GroupBox
	Private WithEvents butOptimize As System.Windows.Forms.Button
	Private WithEvents lbOptimize As System.Windows.Forms.Label
	Private WithEvents butRepair As System.Windows.Forms.Button
	Private WithEvents Label2 As System.Windows.Forms.Label
	Private WithEvents grUpdate As System.Windows.Forms.GroupBox
	Private WithEvents butSelectUpdate As System.Windows.Forms.Button
	Private WithEvents Label3 As System.Windows.Forms.Label
	Private WithEvents lbDescription As System.Windows.Forms.Label
	Private WithEvents Label1 As System.Windows.Forms.Label
	Private WithEvents RefreshTimer As System.Windows.Forms.Timer
	Private WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
	Private WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
	Private WithEvents DataGridView1 As System.Windows.Forms.DataGridView
	Private WithEvents grRepair As System.Windows.Forms.GroupBox
	Private WithEvents BackupTimer As System.Windows.Forms.Timer
	Private WithEvents TabPage2 As System.Windows.Forms.TabPage
	Private WithEvents tabMaintenance As System.Windows.Forms.TabPage
	Private WithEvents ckSSL As System.Windows.Forms.CheckBox
	Private WithEvents bgWorker As System.ComponentModel.BackgroundWorker
End Class
