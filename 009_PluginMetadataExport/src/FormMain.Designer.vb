Partial Class FormMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()

        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMain))
        Me.grToFile = New System.Windows.Forms.GroupBox()
        Me.butOpenFileTemplate = New System.Windows.Forms.Button()
        Me.lbFileTemplate = New System.Windows.Forms.Label()
        Me.txFileTemplate = New System.Windows.Forms.TextBox()
        Me.butTarget = New System.Windows.Forms.Button()
        Me.ckFile = New System.Windows.Forms.CheckBox()
        Me.lbTargetFile = New System.Windows.Forms.Label()
        Me.txPath = New System.Windows.Forms.TextBox()
        Me.topLabel = New System.Windows.Forms.Label()
        Me.grToWeb = New System.Windows.Forms.GroupBox()
        Me.cbWebMethod = New System.Windows.Forms.ComboBox()
        Me.lbWebMethodExport = New System.Windows.Forms.Label()
        Me.txCustomData = New System.Windows.Forms.TextBox()
        Me.lbCustomPost = New System.Windows.Forms.Label()
        Me.txWebPass = New System.Windows.Forms.TextBox()
        Me.lbPassword = New System.Windows.Forms.Label()
        Me.ckWeb = New System.Windows.Forms.CheckBox()
        Me.txTarget = New System.Windows.Forms.TextBox()
        Me.lbURL = New System.Windows.Forms.Label()
        Me.grSerial = New System.Windows.Forms.GroupBox()
        Me.butOpenTemplate = New System.Windows.Forms.Button()
        Me.nmSerialDatabits = New System.Windows.Forms.NumericUpDown()
        Me.lbDataBits = New System.Windows.Forms.Label()
        Me.lbTemplate = New System.Windows.Forms.Label()
        Me.cbSerialHandshake = New System.Windows.Forms.ComboBox()
        Me.lbHandshake = New System.Windows.Forms.Label()
        Me.ckEnableSerial = New System.Windows.Forms.CheckBox()
        Me.cbSerialStopBits = New System.Windows.Forms.ComboBox()
        Me.txSerialTemplatePath = New System.Windows.Forms.TextBox()
        Me.lbStopBits = New System.Windows.Forms.Label()
        Me.cbSerialParity = New System.Windows.Forms.ComboBox()
        Me.lbParity = New System.Windows.Forms.Label()
        Me.cbSerialBaudRate = New System.Windows.Forms.ComboBox()
        Me.lbBaud = New System.Windows.Forms.Label()
        Me.ckSerialRTS = New System.Windows.Forms.CheckBox()
        Me.ckSerialDtr = New System.Windows.Forms.CheckBox()
        Me.cbSerial = New System.Windows.Forms.ComboBox()
        Me.lbSerialPort = New System.Windows.Forms.Label()
        Me.saveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.openFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.butSave = New System.Windows.Forms.Button()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabCustomTitle = New System.Windows.Forms.TabPage()
        Me.grEncoding = New System.Windows.Forms.GroupBox()
        Me.cbEncoding = New System.Windows.Forms.ComboBox()
        Me.grCustomTitle = New System.Windows.Forms.GroupBox()
        Me.butUpdateCustomTitle = New System.Windows.Forms.Button()
        Me.lbTitle = New System.Windows.Forms.Label()
        Me.txCustomTitle = New System.Windows.Forms.TextBox()
        Me.TabFileExport = New System.Windows.Forms.TabPage()
        Me.TabWebExport = New System.Windows.Forms.TabPage()
        Me.ckActivateWebExport = New System.Windows.Forms.CheckBox()
        Me.butWebSave = New System.Windows.Forms.Button()
        Me.butWebEdit = New System.Windows.Forms.Button()
        Me.butWebRemove = New System.Windows.Forms.Button()
        Me.butWebAdd = New System.Windows.Forms.Button()
        Me.dtWeb = New System.Windows.Forms.DataGridView()
        Me.cURL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cPass = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cCustomData = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cMethod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.TabStreamServer = New System.Windows.Forms.TabPage()
        Me.ckStreamServerActive = New System.Windows.Forms.CheckBox()
        Me.dtStreamingServers = New System.Windows.Forms.DataGridView()
        Me.cStreamServerURL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cStreamingServerCustomDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cStreamServerType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cStreamServerEnabled = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ButStreamServerSave = New System.Windows.Forms.Button()
        Me.ButStreamServerEdit = New System.Windows.Forms.Button()
        Me.ButStreamServerRemove = New System.Windows.Forms.Button()
        Me.ButStreamServerAdd = New System.Windows.Forms.Button()
        Me.grStreamServer = New System.Windows.Forms.GroupBox()
        Me.TxStreamServerMountPoint = New System.Windows.Forms.TextBox()
        Me.lbStreamingServerMountPoint = New System.Windows.Forms.Label()
        Me.TxStreamingServerCustomData = New System.Windows.Forms.TextBox()
        Me.lbStreamingServerCustomDta = New System.Windows.Forms.Label()
        Me.cbStreamServerType = New System.Windows.Forms.ComboBox()
        Me.lbStreamServerType = New System.Windows.Forms.Label()
        Me.txStreamServerUser = New System.Windows.Forms.TextBox()
        Me.lbStreamServerUser = New System.Windows.Forms.Label()
        Me.txStreamServerPassword = New System.Windows.Forms.TextBox()
        Me.lbStreamServerPassword = New System.Windows.Forms.Label()
        Me.ckStreamServerEnabled = New System.Windows.Forms.CheckBox()
        Me.txStreamServerAddress = New System.Windows.Forms.TextBox()
        Me.lbStreamServer = New System.Windows.Forms.Label()
        Me.TabNetwork = New System.Windows.Forms.TabPage()
        Me.ckActivateNetworkExport = New System.Windows.Forms.CheckBox()
        Me.butSaveNetwork = New System.Windows.Forms.Button()
        Me.butEditNetwork = New System.Windows.Forms.Button()
        Me.butRemoveNetwork = New System.Windows.Forms.Button()
        Me.butAddNetwork = New System.Windows.Forms.Button()
        Me.grNetwork = New System.Windows.Forms.GroupBox()
        Me.lbNetIP = New System.Windows.Forms.Label()
        Me.txNetIp = New System.Windows.Forms.TextBox()
        Me.butNetTemplateBrowse = New System.Windows.Forms.Button()
        Me.lbNetTemplate = New System.Windows.Forms.Label()
        Me.nmNetPort = New System.Windows.Forms.NumericUpDown()
        Me.txNetTemplate = New System.Windows.Forms.TextBox()
        Me.lbNtPort = New System.Windows.Forms.Label()
        Me.cbNetProtocol = New System.Windows.Forms.ComboBox()
        Me.ckNetEnable = New System.Windows.Forms.CheckBox()
        Me.lbNetProtocol = New System.Windows.Forms.Label()
        Me.dtNetwork = New System.Windows.Forms.DataGridView()
        Me.cTemplate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cProtocol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cAddress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cPort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cEnabled = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.TabSerialExport = New System.Windows.Forms.TabPage()
        Me.CkSerialEnable = New System.Windows.Forms.CheckBox()
        Me.ButSaveSerial = New System.Windows.Forms.Button()
        Me.ButEditSerial = New System.Windows.Forms.Button()
        Me.ButRemoveSerial = New System.Windows.Forms.Button()
        Me.ButAddSerial = New System.Windows.Forms.Button()
        Me.DTSerial = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.TabFilters = New System.Windows.Forms.TabPage()
        Me.grFilters = New System.Windows.Forms.GroupBox()
        Me.ckTrackTypes = New System.Windows.Forms.CheckedListBox()
        Me.contextMenuTypes = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectNoneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grToFile.SuspendLayout()
        Me.grToWeb.SuspendLayout()
        Me.grSerial.SuspendLayout()
        CType(Me.nmSerialDatabits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabCustomTitle.SuspendLayout()
        Me.grEncoding.SuspendLayout()
        Me.grCustomTitle.SuspendLayout()
        Me.TabFileExport.SuspendLayout()
        Me.TabWebExport.SuspendLayout()
        CType(Me.dtWeb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabStreamServer.SuspendLayout()
        CType(Me.dtStreamingServers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grStreamServer.SuspendLayout()
        Me.TabNetwork.SuspendLayout()
        Me.grNetwork.SuspendLayout()
        CType(Me.nmNetPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtNetwork, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabSerialExport.SuspendLayout()
        CType(Me.DTSerial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabFilters.SuspendLayout()
        Me.grFilters.SuspendLayout()
        Me.contextMenuTypes.SuspendLayout()
        Me.SuspendLayout()
        '
        'grToFile
        '
        Me.grToFile.Controls.Add(Me.butOpenFileTemplate)
        Me.grToFile.Controls.Add(Me.lbFileTemplate)
        Me.grToFile.Controls.Add(Me.txFileTemplate)
        Me.grToFile.Controls.Add(Me.butTarget)
        Me.grToFile.Controls.Add(Me.ckFile)
        Me.grToFile.Controls.Add(Me.lbTargetFile)
        Me.grToFile.Controls.Add(Me.txPath)
        Me.grToFile.Location = New System.Drawing.Point(6, 6)
        Me.grToFile.Name = "grToFile"
        Me.grToFile.Size = New System.Drawing.Size(740, 101)
        Me.grToFile.TabIndex = 1
        Me.grToFile.TabStop = False
        Me.grToFile.Text = "Export to file"
        '
        'butOpenFileTemplate
        '
        Me.butOpenFileTemplate.AccessibleName = "template file browse"
        Me.butOpenFileTemplate.Image = CType(resources.GetObject("butOpenFileTemplate.Image"), System.Drawing.Image)
        Me.butOpenFileTemplate.Location = New System.Drawing.Point(702, 47)
        Me.butOpenFileTemplate.Name = "butOpenFileTemplate"
        Me.butOpenFileTemplate.Size = New System.Drawing.Size(32, 23)
        Me.butOpenFileTemplate.TabIndex = 25
        Me.butOpenFileTemplate.UseVisualStyleBackColor = True
        '
        'lbFileTemplate
        '
        Me.lbFileTemplate.Location = New System.Drawing.Point(6, 48)
        Me.lbFileTemplate.Name = "lbFileTemplate"
        Me.lbFileTemplate.Size = New System.Drawing.Size(133, 18)
        Me.lbFileTemplate.TabIndex = 27
        Me.lbFileTemplate.Text = "Template File"
        Me.lbFileTemplate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txFileTemplate
        '
        Me.txFileTemplate.AccessibleName = "template file"
        Me.txFileTemplate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txFileTemplate.Location = New System.Drawing.Point(145, 48)
        Me.txFileTemplate.Name = "txFileTemplate"
        Me.txFileTemplate.Size = New System.Drawing.Size(550, 20)
        Me.txFileTemplate.TabIndex = 20
        '
        'butTarget
        '
        Me.butTarget.AccessibleName = "target file browse"
        Me.butTarget.Image = CType(resources.GetObject("butTarget.Image"), System.Drawing.Image)
        Me.butTarget.Location = New System.Drawing.Point(702, 21)
        Me.butTarget.Name = "butTarget"
        Me.butTarget.Size = New System.Drawing.Size(32, 23)
        Me.butTarget.TabIndex = 10
        Me.butTarget.UseVisualStyleBackColor = True
        '
        'ckFile
        '
        Me.ckFile.AccessibleName = "enable file export"
        Me.ckFile.Location = New System.Drawing.Point(145, 74)
        Me.ckFile.Name = "ckFile"
        Me.ckFile.Size = New System.Drawing.Size(551, 20)
        Me.ckFile.TabIndex = 30
        Me.ckFile.Text = "Enable"
        Me.ckFile.UseVisualStyleBackColor = True
        '
        'lbTargetFile
        '
        Me.lbTargetFile.Location = New System.Drawing.Point(6, 21)
        Me.lbTargetFile.Name = "lbTargetFile"
        Me.lbTargetFile.Size = New System.Drawing.Size(133, 18)
        Me.lbTargetFile.TabIndex = 3
        Me.lbTargetFile.Text = "Target File"
        Me.lbTargetFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txPath
        '
        Me.txPath.AccessibleName = "target file"
        Me.txPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txPath.Location = New System.Drawing.Point(145, 22)
        Me.txPath.Name = "txPath"
        Me.txPath.ReadOnly = True
        Me.txPath.Size = New System.Drawing.Size(550, 20)
        Me.txPath.TabIndex = 1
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
        Me.topLabel.Size = New System.Drawing.Size(784, 40)
        Me.topLabel.TabIndex = 7
        Me.topLabel.Text = "Now Playing Exporter"
        Me.topLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grToWeb
        '
        Me.grToWeb.Controls.Add(Me.cbWebMethod)
        Me.grToWeb.Controls.Add(Me.lbWebMethodExport)
        Me.grToWeb.Controls.Add(Me.txCustomData)
        Me.grToWeb.Controls.Add(Me.lbCustomPost)
        Me.grToWeb.Controls.Add(Me.txWebPass)
        Me.grToWeb.Controls.Add(Me.lbPassword)
        Me.grToWeb.Controls.Add(Me.ckWeb)
        Me.grToWeb.Controls.Add(Me.txTarget)
        Me.grToWeb.Controls.Add(Me.lbURL)
        Me.grToWeb.Location = New System.Drawing.Point(6, 6)
        Me.grToWeb.Name = "grToWeb"
        Me.grToWeb.Size = New System.Drawing.Size(740, 130)
        Me.grToWeb.TabIndex = 2
        Me.grToWeb.TabStop = False
        Me.grToWeb.Text = "Export to Web"
        '
        'cbWebMethod
        '
        Me.cbWebMethod.AccessibleName = "web export method"
        Me.cbWebMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbWebMethod.FormattingEnabled = True
        Me.cbWebMethod.Items.AddRange(New Object() {"POST", "GET", "GET (CUSTOM)"})
        Me.cbWebMethod.Location = New System.Drawing.Point(145, 100)
        Me.cbWebMethod.Name = "cbWebMethod"
        Me.cbWebMethod.Size = New System.Drawing.Size(140, 21)
        Me.cbWebMethod.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.cbWebMethod, "Method")
        '
        'lbWebMethodExport
        '
        Me.lbWebMethodExport.Location = New System.Drawing.Point(6, 100)
        Me.lbWebMethodExport.Name = "lbWebMethodExport"
        Me.lbWebMethodExport.Size = New System.Drawing.Size(133, 18)
        Me.lbWebMethodExport.TabIndex = 8
        Me.lbWebMethodExport.Text = "Method"
        Me.lbWebMethodExport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txCustomData
        '
        Me.txCustomData.AccessibleName = "custom data"
        Me.txCustomData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txCustomData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txCustomData.Location = New System.Drawing.Point(145, 74)
        Me.txCustomData.Name = "txCustomData"
        Me.txCustomData.Size = New System.Drawing.Size(589, 20)
        Me.txCustomData.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.txCustomData, "Custom Data")
        '
        'lbCustomPost
        '
        Me.lbCustomPost.Location = New System.Drawing.Point(6, 73)
        Me.lbCustomPost.Name = "lbCustomPost"
        Me.lbCustomPost.Size = New System.Drawing.Size(133, 18)
        Me.lbCustomPost.TabIndex = 6
        Me.lbCustomPost.Text = "Custom Data"
        Me.lbCustomPost.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txWebPass
        '
        Me.txWebPass.AccessibleName = "web export password"
        Me.txWebPass.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txWebPass.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txWebPass.Location = New System.Drawing.Point(145, 48)
        Me.txWebPass.Name = "txWebPass"
        Me.txWebPass.Size = New System.Drawing.Size(589, 20)
        Me.txWebPass.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txWebPass, "Password")
        '
        'lbPassword
        '
        Me.lbPassword.Location = New System.Drawing.Point(6, 47)
        Me.lbPassword.Name = "lbPassword"
        Me.lbPassword.Size = New System.Drawing.Size(133, 18)
        Me.lbPassword.TabIndex = 4
        Me.lbPassword.Text = "Password"
        Me.lbPassword.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ckWeb
        '
        Me.ckWeb.AccessibleName = "enable item"
        Me.ckWeb.Location = New System.Drawing.Point(291, 101)
        Me.ckWeb.Name = "ckWeb"
        Me.ckWeb.Size = New System.Drawing.Size(443, 20)
        Me.ckWeb.TabIndex = 20
        Me.ckWeb.Text = "Enable"
        Me.ToolTip1.SetToolTip(Me.ckWeb, "Enable item")
        Me.ckWeb.UseVisualStyleBackColor = True
        '
        'txTarget
        '
        Me.txTarget.AccessibleName = "web export URL"
        Me.txTarget.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txTarget.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txTarget.Location = New System.Drawing.Point(145, 22)
        Me.txTarget.Name = "txTarget"
        Me.txTarget.Size = New System.Drawing.Size(589, 20)
        Me.txTarget.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txTarget, "URL Address")
        '
        'lbURL
        '
        Me.lbURL.Location = New System.Drawing.Point(6, 21)
        Me.lbURL.Name = "lbURL"
        Me.lbURL.Size = New System.Drawing.Size(133, 18)
        Me.lbURL.TabIndex = 0
        Me.lbURL.Text = "URL"
        Me.lbURL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grSerial
        '
        Me.grSerial.Controls.Add(Me.butOpenTemplate)
        Me.grSerial.Controls.Add(Me.nmSerialDatabits)
        Me.grSerial.Controls.Add(Me.lbDataBits)
        Me.grSerial.Controls.Add(Me.lbTemplate)
        Me.grSerial.Controls.Add(Me.cbSerialHandshake)
        Me.grSerial.Controls.Add(Me.lbHandshake)
        Me.grSerial.Controls.Add(Me.ckEnableSerial)
        Me.grSerial.Controls.Add(Me.cbSerialStopBits)
        Me.grSerial.Controls.Add(Me.txSerialTemplatePath)
        Me.grSerial.Controls.Add(Me.lbStopBits)
        Me.grSerial.Controls.Add(Me.cbSerialParity)
        Me.grSerial.Controls.Add(Me.lbParity)
        Me.grSerial.Controls.Add(Me.cbSerialBaudRate)
        Me.grSerial.Controls.Add(Me.lbBaud)
        Me.grSerial.Controls.Add(Me.ckSerialRTS)
        Me.grSerial.Controls.Add(Me.ckSerialDtr)
        Me.grSerial.Controls.Add(Me.cbSerial)
        Me.grSerial.Controls.Add(Me.lbSerialPort)
        Me.grSerial.Location = New System.Drawing.Point(6, 6)
        Me.grSerial.Name = "grSerial"
        Me.grSerial.Size = New System.Drawing.Size(740, 153)
        Me.grSerial.TabIndex = 3
        Me.grSerial.TabStop = False
        Me.grSerial.Text = "Export to Serial"
        '
        'butOpenTemplate
        '
        Me.butOpenTemplate.AccessibleName = "browse for template"
        Me.butOpenTemplate.Image = CType(resources.GetObject("butOpenTemplate.Image"), System.Drawing.Image)
        Me.butOpenTemplate.Location = New System.Drawing.Point(346, 49)
        Me.butOpenTemplate.Name = "butOpenTemplate"
        Me.butOpenTemplate.Size = New System.Drawing.Size(37, 22)
        Me.butOpenTemplate.TabIndex = 10
        Me.butOpenTemplate.UseVisualStyleBackColor = True
        '
        'nmSerialDatabits
        '
        Me.nmSerialDatabits.AccessibleName = "data bits"
        Me.nmSerialDatabits.Location = New System.Drawing.Point(533, 78)
        Me.nmSerialDatabits.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.nmSerialDatabits.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmSerialDatabits.Name = "nmSerialDatabits"
        Me.nmSerialDatabits.Size = New System.Drawing.Size(60, 20)
        Me.nmSerialDatabits.TabIndex = 70
        Me.nmSerialDatabits.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'lbDataBits
        '
        Me.lbDataBits.Location = New System.Drawing.Point(387, 77)
        Me.lbDataBits.Name = "lbDataBits"
        Me.lbDataBits.Size = New System.Drawing.Size(140, 18)
        Me.lbDataBits.TabIndex = 19
        Me.lbDataBits.Text = "Data Bits"
        Me.lbDataBits.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbTemplate
        '
        Me.lbTemplate.Location = New System.Drawing.Point(6, 49)
        Me.lbTemplate.Name = "lbTemplate"
        Me.lbTemplate.Size = New System.Drawing.Size(133, 18)
        Me.lbTemplate.TabIndex = 21
        Me.lbTemplate.Text = "Template File"
        Me.lbTemplate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbSerialHandshake
        '
        Me.cbSerialHandshake.AccessibleName = "handshake"
        Me.cbSerialHandshake.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbSerialHandshake.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSerialHandshake.FormattingEnabled = True
        Me.cbSerialHandshake.Items.AddRange(New Object() {"None", "RequestToSend", "RequestToSendXOnXOff", "XOnXOff"})
        Me.cbSerialHandshake.Location = New System.Drawing.Point(145, 75)
        Me.cbSerialHandshake.Name = "cbSerialHandshake"
        Me.cbSerialHandshake.Size = New System.Drawing.Size(200, 21)
        Me.cbSerialHandshake.TabIndex = 40
        '
        'lbHandshake
        '
        Me.lbHandshake.Location = New System.Drawing.Point(6, 75)
        Me.lbHandshake.Name = "lbHandshake"
        Me.lbHandshake.Size = New System.Drawing.Size(133, 18)
        Me.lbHandshake.TabIndex = 17
        Me.lbHandshake.Text = "Handshake"
        Me.lbHandshake.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ckEnableSerial
        '
        Me.ckEnableSerial.AccessibleName = "enable serial export"
        Me.ckEnableSerial.Location = New System.Drawing.Point(145, 127)
        Me.ckEnableSerial.Name = "ckEnableSerial"
        Me.ckEnableSerial.Size = New System.Drawing.Size(200, 20)
        Me.ckEnableSerial.TabIndex = 100
        Me.ckEnableSerial.Text = "Enable"
        Me.ckEnableSerial.UseVisualStyleBackColor = True
        '
        'cbSerialStopBits
        '
        Me.cbSerialStopBits.AccessibleName = "stop bits"
        Me.cbSerialStopBits.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbSerialStopBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSerialStopBits.FormattingEnabled = True
        Me.cbSerialStopBits.Items.AddRange(New Object() {"None", "1", "1.5", "2"})
        Me.cbSerialStopBits.Location = New System.Drawing.Point(145, 102)
        Me.cbSerialStopBits.Name = "cbSerialStopBits"
        Me.cbSerialStopBits.Size = New System.Drawing.Size(200, 21)
        Me.cbSerialStopBits.TabIndex = 60
        '
        'txSerialTemplatePath
        '
        Me.txSerialTemplatePath.AccessibleName = "template file"
        Me.txSerialTemplatePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txSerialTemplatePath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txSerialTemplatePath.Location = New System.Drawing.Point(145, 50)
        Me.txSerialTemplatePath.Name = "txSerialTemplatePath"
        Me.txSerialTemplatePath.ReadOnly = True
        Me.txSerialTemplatePath.Size = New System.Drawing.Size(200, 20)
        Me.txSerialTemplatePath.TabIndex = 1
        '
        'lbStopBits
        '
        Me.lbStopBits.Location = New System.Drawing.Point(6, 102)
        Me.lbStopBits.Name = "lbStopBits"
        Me.lbStopBits.Size = New System.Drawing.Size(133, 18)
        Me.lbStopBits.TabIndex = 15
        Me.lbStopBits.Text = "Stop Bits"
        Me.lbStopBits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbSerialParity
        '
        Me.cbSerialParity.AccessibleName = "parity"
        Me.cbSerialParity.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbSerialParity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSerialParity.FormattingEnabled = True
        Me.cbSerialParity.Items.AddRange(New Object() {"None", "Even", "Odd", "Space", "Mark"})
        Me.cbSerialParity.Location = New System.Drawing.Point(533, 50)
        Me.cbSerialParity.Name = "cbSerialParity"
        Me.cbSerialParity.Size = New System.Drawing.Size(200, 21)
        Me.cbSerialParity.TabIndex = 50
        '
        'lbParity
        '
        Me.lbParity.Location = New System.Drawing.Point(387, 50)
        Me.lbParity.Name = "lbParity"
        Me.lbParity.Size = New System.Drawing.Size(140, 18)
        Me.lbParity.TabIndex = 13
        Me.lbParity.Text = "Parity"
        Me.lbParity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbSerialBaudRate
        '
        Me.cbSerialBaudRate.AccessibleName = "baud rate"
        Me.cbSerialBaudRate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbSerialBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSerialBaudRate.FormattingEnabled = True
        Me.cbSerialBaudRate.Items.AddRange(New Object() {"2400", "4800", "9600", "19200", "38400", "57600", "115200", "230400"})
        Me.cbSerialBaudRate.Location = New System.Drawing.Point(533, 23)
        Me.cbSerialBaudRate.Name = "cbSerialBaudRate"
        Me.cbSerialBaudRate.Size = New System.Drawing.Size(200, 21)
        Me.cbSerialBaudRate.TabIndex = 30
        '
        'lbBaud
        '
        Me.lbBaud.Location = New System.Drawing.Point(387, 23)
        Me.lbBaud.Name = "lbBaud"
        Me.lbBaud.Size = New System.Drawing.Size(140, 18)
        Me.lbBaud.TabIndex = 11
        Me.lbBaud.Text = "Baud Rate"
        Me.lbBaud.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ckSerialRTS
        '
        Me.ckSerialRTS.AccessibleName = "rts enable"
        Me.ckSerialRTS.Location = New System.Drawing.Point(533, 104)
        Me.ckSerialRTS.Name = "ckSerialRTS"
        Me.ckSerialRTS.Size = New System.Drawing.Size(200, 18)
        Me.ckSerialRTS.TabIndex = 90
        Me.ckSerialRTS.Text = "RTS Enable"
        Me.ckSerialRTS.UseVisualStyleBackColor = True
        '
        'ckSerialDtr
        '
        Me.ckSerialDtr.AccessibleName = "dtr enable"
        Me.ckSerialDtr.Location = New System.Drawing.Point(533, 128)
        Me.ckSerialDtr.Name = "ckSerialDtr"
        Me.ckSerialDtr.Size = New System.Drawing.Size(200, 18)
        Me.ckSerialDtr.TabIndex = 80
        Me.ckSerialDtr.Text = "DTR Enable"
        Me.ckSerialDtr.UseVisualStyleBackColor = True
        '
        'cbSerial
        '
        Me.cbSerial.AccessibleName = "serial port"
        Me.cbSerial.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbSerial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSerial.FormattingEnabled = True
        Me.cbSerial.Location = New System.Drawing.Point(145, 23)
        Me.cbSerial.Name = "cbSerial"
        Me.cbSerial.Size = New System.Drawing.Size(200, 21)
        Me.cbSerial.TabIndex = 20
        '
        'lbSerialPort
        '
        Me.lbSerialPort.Location = New System.Drawing.Point(6, 23)
        Me.lbSerialPort.Name = "lbSerialPort"
        Me.lbSerialPort.Size = New System.Drawing.Size(133, 18)
        Me.lbSerialPort.TabIndex = 0
        Me.lbSerialPort.Text = "Serial Port"
        Me.lbSerialPort.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'openFileDialog1
        '
        Me.openFileDialog1.Title = "Select File"
        '
        'butSave
        '
        Me.butSave.AccessibleName = "save and close"
        Me.butSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butSave.Location = New System.Drawing.Point(555, 414)
        Me.butSave.Name = "butSave"
        Me.butSave.Size = New System.Drawing.Size(105, 25)
        Me.butSave.TabIndex = 1000
        Me.butSave.Text = "Save"
        Me.butSave.UseVisualStyleBackColor = True
        '
        'butCancel
        '
        Me.butCancel.AccessibleName = "cancel"
        Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.Location = New System.Drawing.Point(667, 414)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(105, 25)
        Me.butCancel.TabIndex = 2000
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.AccessibleName = ""
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabCustomTitle)
        Me.TabControl1.Controls.Add(Me.TabFileExport)
        Me.TabControl1.Controls.Add(Me.TabWebExport)
        Me.TabControl1.Controls.Add(Me.TabStreamServer)
        Me.TabControl1.Controls.Add(Me.TabNetwork)
        Me.TabControl1.Controls.Add(Me.TabSerialExport)
        Me.TabControl1.Controls.Add(Me.TabFilters)
        Me.TabControl1.Location = New System.Drawing.Point(12, 54)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(760, 354)
        Me.TabControl1.TabIndex = 10
        '
        'TabCustomTitle
        '
        Me.TabCustomTitle.AccessibleName = "custom title tab"
        Me.TabCustomTitle.Controls.Add(Me.grEncoding)
        Me.TabCustomTitle.Controls.Add(Me.grCustomTitle)
        Me.TabCustomTitle.Location = New System.Drawing.Point(4, 22)
        Me.TabCustomTitle.Name = "TabCustomTitle"
        Me.TabCustomTitle.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCustomTitle.Size = New System.Drawing.Size(752, 328)
        Me.TabCustomTitle.TabIndex = 0
        Me.TabCustomTitle.Text = "Custom Title"
        Me.TabCustomTitle.UseVisualStyleBackColor = True
        '
        'grEncoding
        '
        Me.grEncoding.Controls.Add(Me.cbEncoding)
        Me.grEncoding.Location = New System.Drawing.Point(6, 112)
        Me.grEncoding.Name = "grEncoding"
        Me.grEncoding.Size = New System.Drawing.Size(740, 53)
        Me.grEncoding.TabIndex = 1
        Me.grEncoding.TabStop = False
        Me.grEncoding.Text = "Text Encoding"
        '
        'cbEncoding
        '
        Me.cbEncoding.AccessibleName = "text encoding"
        Me.cbEncoding.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbEncoding.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEncoding.FormattingEnabled = True
        Me.cbEncoding.Items.AddRange(New Object() {"Computer Default", "ASCII", "Big Endian Unicode", "Unicode", "UTF7", "UTF8", "UTF32"})
        Me.cbEncoding.Location = New System.Drawing.Point(9, 19)
        Me.cbEncoding.Name = "cbEncoding"
        Me.cbEncoding.Size = New System.Drawing.Size(725, 21)
        Me.cbEncoding.TabIndex = 40
        '
        'grCustomTitle
        '
        Me.grCustomTitle.Controls.Add(Me.butUpdateCustomTitle)
        Me.grCustomTitle.Controls.Add(Me.lbTitle)
        Me.grCustomTitle.Controls.Add(Me.txCustomTitle)
        Me.grCustomTitle.Location = New System.Drawing.Point(6, 6)
        Me.grCustomTitle.Name = "grCustomTitle"
        Me.grCustomTitle.Size = New System.Drawing.Size(740, 100)
        Me.grCustomTitle.TabIndex = 0
        Me.grCustomTitle.TabStop = False
        Me.grCustomTitle.Text = "Custom Title"
        '
        'butUpdateCustomTitle
        '
        Me.butUpdateCustomTitle.AccessibleName = "update title"
        Me.butUpdateCustomTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butUpdateCustomTitle.Location = New System.Drawing.Point(9, 68)
        Me.butUpdateCustomTitle.Name = "butUpdateCustomTitle"
        Me.butUpdateCustomTitle.Size = New System.Drawing.Size(725, 23)
        Me.butUpdateCustomTitle.TabIndex = 30
        Me.butUpdateCustomTitle.Text = "Update Title"
        Me.butUpdateCustomTitle.UseVisualStyleBackColor = True
        '
        'lbTitle
        '
        Me.lbTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbTitle.Location = New System.Drawing.Point(9, 21)
        Me.lbTitle.Name = "lbTitle"
        Me.lbTitle.Size = New System.Drawing.Size(725, 18)
        Me.lbTitle.TabIndex = 32
        Me.lbTitle.Text = "New Title (No text for auto title)"
        Me.lbTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txCustomTitle
        '
        Me.txCustomTitle.AccessibleDescription = "blank for auto title"
        Me.txCustomTitle.AccessibleName = "new title"
        Me.txCustomTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txCustomTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txCustomTitle.Location = New System.Drawing.Point(9, 42)
        Me.txCustomTitle.Name = "txCustomTitle"
        Me.txCustomTitle.Size = New System.Drawing.Size(725, 20)
        Me.txCustomTitle.TabIndex = 20
        '
        'TabFileExport
        '
        Me.TabFileExport.AccessibleName = "File export tab"
        Me.TabFileExport.Controls.Add(Me.grToFile)
        Me.TabFileExport.Location = New System.Drawing.Point(4, 22)
        Me.TabFileExport.Name = "TabFileExport"
        Me.TabFileExport.Padding = New System.Windows.Forms.Padding(3)
        Me.TabFileExport.Size = New System.Drawing.Size(752, 328)
        Me.TabFileExport.TabIndex = 1
        Me.TabFileExport.Text = "File Export"
        Me.TabFileExport.UseVisualStyleBackColor = True
        '
        'TabWebExport
        '
        Me.TabWebExport.AccessibleName = "web export tab"
        Me.TabWebExport.Controls.Add(Me.ckActivateWebExport)
        Me.TabWebExport.Controls.Add(Me.butWebSave)
        Me.TabWebExport.Controls.Add(Me.butWebEdit)
        Me.TabWebExport.Controls.Add(Me.butWebRemove)
        Me.TabWebExport.Controls.Add(Me.butWebAdd)
        Me.TabWebExport.Controls.Add(Me.dtWeb)
        Me.TabWebExport.Controls.Add(Me.grToWeb)
        Me.TabWebExport.Location = New System.Drawing.Point(4, 22)
        Me.TabWebExport.Name = "TabWebExport"
        Me.TabWebExport.Padding = New System.Windows.Forms.Padding(3)
        Me.TabWebExport.Size = New System.Drawing.Size(752, 328)
        Me.TabWebExport.TabIndex = 2
        Me.TabWebExport.Text = "Web Export"
        Me.TabWebExport.UseVisualStyleBackColor = True
        '
        'ckActivateWebExport
        '
        Me.ckActivateWebExport.AccessibleDescription = "enable web export"
        Me.ckActivateWebExport.AccessibleName = "enable"
        Me.ckActivateWebExport.Location = New System.Drawing.Point(6, 306)
        Me.ckActivateWebExport.Name = "ckActivateWebExport"
        Me.ckActivateWebExport.Size = New System.Drawing.Size(295, 20)
        Me.ckActivateWebExport.TabIndex = 60
        Me.ckActivateWebExport.Text = "Active"
        Me.ToolTip1.SetToolTip(Me.ckActivateWebExport, "Activate Web Export")
        Me.ckActivateWebExport.UseVisualStyleBackColor = True
        '
        'butWebSave
        '
        Me.butWebSave.AccessibleDescription = "web export save item"
        Me.butWebSave.AccessibleName = "save"
        Me.butWebSave.Enabled = False
        Me.butWebSave.Image = CType(resources.GetObject("butWebSave.Image"), System.Drawing.Image)
        Me.butWebSave.Location = New System.Drawing.Point(162, 140)
        Me.butWebSave.Margin = New System.Windows.Forms.Padding(1)
        Me.butWebSave.Name = "butWebSave"
        Me.butWebSave.Size = New System.Drawing.Size(50, 30)
        Me.butWebSave.TabIndex = 50
        Me.ToolTip1.SetToolTip(Me.butWebSave, "Save Item")
        Me.butWebSave.UseVisualStyleBackColor = True
        '
        'butWebEdit
        '
        Me.butWebEdit.AccessibleDescription = "web export modify item"
        Me.butWebEdit.AccessibleName = "modify"
        Me.butWebEdit.Enabled = False
        Me.butWebEdit.Image = CType(resources.GetObject("butWebEdit.Image"), System.Drawing.Image)
        Me.butWebEdit.Location = New System.Drawing.Point(110, 140)
        Me.butWebEdit.Margin = New System.Windows.Forms.Padding(1)
        Me.butWebEdit.Name = "butWebEdit"
        Me.butWebEdit.Size = New System.Drawing.Size(50, 30)
        Me.butWebEdit.TabIndex = 45
        Me.ToolTip1.SetToolTip(Me.butWebEdit, "Edit Item")
        Me.butWebEdit.UseVisualStyleBackColor = True
        '
        'butWebRemove
        '
        Me.butWebRemove.AccessibleDescription = "web export delete item"
        Me.butWebRemove.AccessibleName = "delete"
        Me.butWebRemove.Image = CType(resources.GetObject("butWebRemove.Image"), System.Drawing.Image)
        Me.butWebRemove.Location = New System.Drawing.Point(58, 140)
        Me.butWebRemove.Margin = New System.Windows.Forms.Padding(1)
        Me.butWebRemove.Name = "butWebRemove"
        Me.butWebRemove.Size = New System.Drawing.Size(50, 30)
        Me.butWebRemove.TabIndex = 40
        Me.ToolTip1.SetToolTip(Me.butWebRemove, "Delete Item")
        Me.butWebRemove.UseVisualStyleBackColor = True
        '
        'butWebAdd
        '
        Me.butWebAdd.AccessibleDescription = "web export add item"
        Me.butWebAdd.AccessibleName = "add"
        Me.butWebAdd.Image = CType(resources.GetObject("butWebAdd.Image"), System.Drawing.Image)
        Me.butWebAdd.Location = New System.Drawing.Point(6, 140)
        Me.butWebAdd.Margin = New System.Windows.Forms.Padding(1)
        Me.butWebAdd.Name = "butWebAdd"
        Me.butWebAdd.Size = New System.Drawing.Size(50, 30)
        Me.butWebAdd.TabIndex = 35
        Me.ToolTip1.SetToolTip(Me.butWebAdd, "Add Item")
        Me.butWebAdd.UseVisualStyleBackColor = True
        '
        'dtWeb
        '
        Me.dtWeb.AccessibleName = "web export list"
        Me.dtWeb.AllowUserToAddRows = False
        Me.dtWeb.AllowUserToDeleteRows = False
        Me.dtWeb.AllowUserToResizeRows = False
        Me.dtWeb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtWeb.BackgroundColor = System.Drawing.Color.White
        Me.dtWeb.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.dtWeb.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtWeb.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cURL, Me.cPass, Me.cCustomData, Me.cMethod, Me.DataGridViewCheckBoxColumn1})
        Me.dtWeb.Location = New System.Drawing.Point(6, 174)
        Me.dtWeb.MultiSelect = False
        Me.dtWeb.Name = "dtWeb"
        Me.dtWeb.RowHeadersVisible = False
        Me.dtWeb.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtWeb.Size = New System.Drawing.Size(740, 130)
        Me.dtWeb.TabIndex = 55
        '
        'cURL
        '
        Me.cURL.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.cURL.HeaderText = "URL"
        Me.cURL.Name = "cURL"
        Me.cURL.ReadOnly = True
        '
        'cPass
        '
        Me.cPass.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cPass.HeaderText = "Password"
        Me.cPass.Name = "cPass"
        Me.cPass.ReadOnly = True
        Me.cPass.Width = 78
        '
        'cCustomData
        '
        Me.cCustomData.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cCustomData.HeaderText = "Custom Data"
        Me.cCustomData.Name = "cCustomData"
        Me.cCustomData.ReadOnly = True
        Me.cCustomData.Width = 93
        '
        'cMethod
        '
        Me.cMethod.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cMethod.HeaderText = "Method"
        Me.cMethod.Name = "cMethod"
        Me.cMethod.ReadOnly = True
        Me.cMethod.Width = 68
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewCheckBoxColumn1.HeaderText = "Enabled"
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.ReadOnly = True
        Me.DataGridViewCheckBoxColumn1.Width = 52
        '
        'TabStreamServer
        '
        Me.TabStreamServer.Controls.Add(Me.ckStreamServerActive)
        Me.TabStreamServer.Controls.Add(Me.dtStreamingServers)
        Me.TabStreamServer.Controls.Add(Me.ButStreamServerSave)
        Me.TabStreamServer.Controls.Add(Me.ButStreamServerEdit)
        Me.TabStreamServer.Controls.Add(Me.ButStreamServerRemove)
        Me.TabStreamServer.Controls.Add(Me.ButStreamServerAdd)
        Me.TabStreamServer.Controls.Add(Me.grStreamServer)
        Me.TabStreamServer.Location = New System.Drawing.Point(4, 22)
        Me.TabStreamServer.Name = "TabStreamServer"
        Me.TabStreamServer.Padding = New System.Windows.Forms.Padding(3)
        Me.TabStreamServer.Size = New System.Drawing.Size(752, 328)
        Me.TabStreamServer.TabIndex = 6
        Me.TabStreamServer.Text = "Streaming Servers"
        Me.TabStreamServer.UseVisualStyleBackColor = True
        '
        'ckStreamServerActive
        '
        Me.ckStreamServerActive.AccessibleDescription = "enable streaming server export"
        Me.ckStreamServerActive.AccessibleName = "enable"
        Me.ckStreamServerActive.Location = New System.Drawing.Point(6, 306)
        Me.ckStreamServerActive.Name = "ckStreamServerActive"
        Me.ckStreamServerActive.Size = New System.Drawing.Size(295, 20)
        Me.ckStreamServerActive.TabIndex = 120
        Me.ckStreamServerActive.Text = "Active"
        Me.ToolTip1.SetToolTip(Me.ckStreamServerActive, "Activate Streaming Server Export")
        Me.ckStreamServerActive.UseVisualStyleBackColor = True
        '
        'dtStreamingServers
        '
        Me.dtStreamingServers.AccessibleName = "streaming servers export list"
        Me.dtStreamingServers.AllowUserToAddRows = False
        Me.dtStreamingServers.AllowUserToDeleteRows = False
        Me.dtStreamingServers.AllowUserToResizeRows = False
        Me.dtStreamingServers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtStreamingServers.BackgroundColor = System.Drawing.Color.White
        Me.dtStreamingServers.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.dtStreamingServers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtStreamingServers.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cStreamServerURL, Me.cStreamingServerCustomDate, Me.cStreamServerType, Me.cStreamServerEnabled})
        Me.dtStreamingServers.Location = New System.Drawing.Point(6, 223)
        Me.dtStreamingServers.MultiSelect = False
        Me.dtStreamingServers.Name = "dtStreamingServers"
        Me.dtStreamingServers.RowHeadersVisible = False
        Me.dtStreamingServers.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtStreamingServers.Size = New System.Drawing.Size(740, 81)
        Me.dtStreamingServers.TabIndex = 110
        Me.ToolTip1.SetToolTip(Me.dtStreamingServers, "Streaming servers list")
        '
        'cStreamServerURL
        '
        Me.cStreamServerURL.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.cStreamServerURL.HeaderText = "URL"
        Me.cStreamServerURL.Name = "cStreamServerURL"
        Me.cStreamServerURL.ReadOnly = True
        '
        'cStreamingServerCustomDate
        '
        Me.cStreamingServerCustomDate.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.cStreamingServerCustomDate.HeaderText = "Custom Data"
        Me.cStreamingServerCustomDate.Name = "cStreamingServerCustomDate"
        Me.cStreamingServerCustomDate.ReadOnly = True
        '
        'cStreamServerType
        '
        Me.cStreamServerType.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cStreamServerType.HeaderText = "Server Type"
        Me.cStreamServerType.Name = "cStreamServerType"
        Me.cStreamServerType.ReadOnly = True
        Me.cStreamServerType.Width = 90
        '
        'cStreamServerEnabled
        '
        Me.cStreamServerEnabled.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cStreamServerEnabled.HeaderText = "Enabled"
        Me.cStreamServerEnabled.Name = "cStreamServerEnabled"
        Me.cStreamServerEnabled.ReadOnly = True
        Me.cStreamServerEnabled.Width = 52
        '
        'ButStreamServerSave
        '
        Me.ButStreamServerSave.AccessibleDescription = "streaming server export save item"
        Me.ButStreamServerSave.AccessibleName = "save"
        Me.ButStreamServerSave.Enabled = False
        Me.ButStreamServerSave.Image = CType(resources.GetObject("ButStreamServerSave.Image"), System.Drawing.Image)
        Me.ButStreamServerSave.Location = New System.Drawing.Point(162, 189)
        Me.ButStreamServerSave.Margin = New System.Windows.Forms.Padding(1)
        Me.ButStreamServerSave.Name = "ButStreamServerSave"
        Me.ButStreamServerSave.Size = New System.Drawing.Size(50, 30)
        Me.ButStreamServerSave.TabIndex = 100
        Me.ToolTip1.SetToolTip(Me.ButStreamServerSave, "Save Item")
        Me.ButStreamServerSave.UseVisualStyleBackColor = True
        '
        'ButStreamServerEdit
        '
        Me.ButStreamServerEdit.AccessibleDescription = "streaming server export modify item"
        Me.ButStreamServerEdit.AccessibleName = "modify"
        Me.ButStreamServerEdit.Enabled = False
        Me.ButStreamServerEdit.Image = CType(resources.GetObject("ButStreamServerEdit.Image"), System.Drawing.Image)
        Me.ButStreamServerEdit.Location = New System.Drawing.Point(110, 189)
        Me.ButStreamServerEdit.Margin = New System.Windows.Forms.Padding(1)
        Me.ButStreamServerEdit.Name = "ButStreamServerEdit"
        Me.ButStreamServerEdit.Size = New System.Drawing.Size(50, 30)
        Me.ButStreamServerEdit.TabIndex = 90
        Me.ToolTip1.SetToolTip(Me.ButStreamServerEdit, "Edit Item")
        Me.ButStreamServerEdit.UseVisualStyleBackColor = True
        '
        'ButStreamServerRemove
        '
        Me.ButStreamServerRemove.AccessibleDescription = "streaming server export delete item"
        Me.ButStreamServerRemove.AccessibleName = "delete"
        Me.ButStreamServerRemove.Enabled = False
        Me.ButStreamServerRemove.Image = CType(resources.GetObject("ButStreamServerRemove.Image"), System.Drawing.Image)
        Me.ButStreamServerRemove.Location = New System.Drawing.Point(58, 189)
        Me.ButStreamServerRemove.Margin = New System.Windows.Forms.Padding(1)
        Me.ButStreamServerRemove.Name = "ButStreamServerRemove"
        Me.ButStreamServerRemove.Size = New System.Drawing.Size(50, 30)
        Me.ButStreamServerRemove.TabIndex = 80
        Me.ToolTip1.SetToolTip(Me.ButStreamServerRemove, "Delete Item")
        Me.ButStreamServerRemove.UseVisualStyleBackColor = True
        '
        'ButStreamServerAdd
        '
        Me.ButStreamServerAdd.AccessibleDescription = "streaming server export add item"
        Me.ButStreamServerAdd.AccessibleName = "add"
        Me.ButStreamServerAdd.Enabled = False
        Me.ButStreamServerAdd.Image = CType(resources.GetObject("ButStreamServerAdd.Image"), System.Drawing.Image)
        Me.ButStreamServerAdd.Location = New System.Drawing.Point(6, 189)
        Me.ButStreamServerAdd.Margin = New System.Windows.Forms.Padding(1)
        Me.ButStreamServerAdd.Name = "ButStreamServerAdd"
        Me.ButStreamServerAdd.Size = New System.Drawing.Size(50, 30)
        Me.ButStreamServerAdd.TabIndex = 70
        Me.ToolTip1.SetToolTip(Me.ButStreamServerAdd, "Add Item")
        Me.ButStreamServerAdd.UseVisualStyleBackColor = True
        '
        'grStreamServer
        '
        Me.grStreamServer.Controls.Add(Me.TxStreamServerMountPoint)
        Me.grStreamServer.Controls.Add(Me.lbStreamingServerMountPoint)
        Me.grStreamServer.Controls.Add(Me.TxStreamingServerCustomData)
        Me.grStreamServer.Controls.Add(Me.lbStreamingServerCustomDta)
        Me.grStreamServer.Controls.Add(Me.cbStreamServerType)
        Me.grStreamServer.Controls.Add(Me.lbStreamServerType)
        Me.grStreamServer.Controls.Add(Me.txStreamServerUser)
        Me.grStreamServer.Controls.Add(Me.lbStreamServerUser)
        Me.grStreamServer.Controls.Add(Me.txStreamServerPassword)
        Me.grStreamServer.Controls.Add(Me.lbStreamServerPassword)
        Me.grStreamServer.Controls.Add(Me.ckStreamServerEnabled)
        Me.grStreamServer.Controls.Add(Me.txStreamServerAddress)
        Me.grStreamServer.Controls.Add(Me.lbStreamServer)
        Me.grStreamServer.Location = New System.Drawing.Point(6, 6)
        Me.grStreamServer.Name = "grStreamServer"
        Me.grStreamServer.Size = New System.Drawing.Size(740, 179)
        Me.grStreamServer.TabIndex = 3
        Me.grStreamServer.TabStop = False
        Me.grStreamServer.Text = "Streaming Server Options"
        '
        'TxStreamServerMountPoint
        '
        Me.TxStreamServerMountPoint.AccessibleName = "web export password"
        Me.TxStreamServerMountPoint.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxStreamServerMountPoint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxStreamServerMountPoint.Location = New System.Drawing.Point(145, 100)
        Me.TxStreamServerMountPoint.Name = "TxStreamServerMountPoint"
        Me.TxStreamServerMountPoint.Size = New System.Drawing.Size(589, 20)
        Me.TxStreamServerMountPoint.TabIndex = 30
        Me.ToolTip1.SetToolTip(Me.TxStreamServerMountPoint, "Password")
        '
        'lbStreamingServerMountPoint
        '
        Me.lbStreamingServerMountPoint.Location = New System.Drawing.Point(6, 99)
        Me.lbStreamingServerMountPoint.Name = "lbStreamingServerMountPoint"
        Me.lbStreamingServerMountPoint.Size = New System.Drawing.Size(133, 18)
        Me.lbStreamingServerMountPoint.TabIndex = 42
        Me.lbStreamingServerMountPoint.Text = "Mount Point"
        Me.lbStreamingServerMountPoint.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxStreamingServerCustomData
        '
        Me.TxStreamingServerCustomData.AccessibleName = "web export password"
        Me.TxStreamingServerCustomData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxStreamingServerCustomData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxStreamingServerCustomData.Location = New System.Drawing.Point(145, 126)
        Me.TxStreamingServerCustomData.Name = "TxStreamingServerCustomData"
        Me.TxStreamingServerCustomData.Size = New System.Drawing.Size(589, 20)
        Me.TxStreamingServerCustomData.TabIndex = 40
        Me.ToolTip1.SetToolTip(Me.TxStreamingServerCustomData, "Password")
        '
        'lbStreamingServerCustomDta
        '
        Me.lbStreamingServerCustomDta.Location = New System.Drawing.Point(6, 125)
        Me.lbStreamingServerCustomDta.Name = "lbStreamingServerCustomDta"
        Me.lbStreamingServerCustomDta.Size = New System.Drawing.Size(133, 18)
        Me.lbStreamingServerCustomDta.TabIndex = 41
        Me.lbStreamingServerCustomDta.Text = "Custom Data"
        Me.lbStreamingServerCustomDta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbStreamServerType
        '
        Me.cbStreamServerType.AccessibleName = "web export method"
        Me.cbStreamServerType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbStreamServerType.FormattingEnabled = True
        Me.cbStreamServerType.Items.AddRange(New Object() {"Icecast v2", "Shoutcast v2", "Tunein"})
        Me.cbStreamServerType.Location = New System.Drawing.Point(145, 152)
        Me.cbStreamServerType.Name = "cbStreamServerType"
        Me.cbStreamServerType.Size = New System.Drawing.Size(140, 21)
        Me.cbStreamServerType.TabIndex = 50
        Me.ToolTip1.SetToolTip(Me.cbStreamServerType, "Server Type")
        '
        'lbStreamServerType
        '
        Me.lbStreamServerType.Location = New System.Drawing.Point(6, 152)
        Me.lbStreamServerType.Name = "lbStreamServerType"
        Me.lbStreamServerType.Size = New System.Drawing.Size(133, 18)
        Me.lbStreamServerType.TabIndex = 8
        Me.lbStreamServerType.Text = "Server Type"
        Me.lbStreamServerType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txStreamServerUser
        '
        Me.txStreamServerUser.AccessibleName = "custom data"
        Me.txStreamServerUser.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txStreamServerUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txStreamServerUser.Location = New System.Drawing.Point(145, 48)
        Me.txStreamServerUser.Name = "txStreamServerUser"
        Me.txStreamServerUser.Size = New System.Drawing.Size(589, 20)
        Me.txStreamServerUser.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.txStreamServerUser, "Username if required")
        '
        'lbStreamServerUser
        '
        Me.lbStreamServerUser.Location = New System.Drawing.Point(6, 47)
        Me.lbStreamServerUser.Name = "lbStreamServerUser"
        Me.lbStreamServerUser.Size = New System.Drawing.Size(133, 18)
        Me.lbStreamServerUser.TabIndex = 6
        Me.lbStreamServerUser.Text = "Username"
        Me.lbStreamServerUser.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txStreamServerPassword
        '
        Me.txStreamServerPassword.AccessibleName = "web export password"
        Me.txStreamServerPassword.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txStreamServerPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txStreamServerPassword.Location = New System.Drawing.Point(145, 74)
        Me.txStreamServerPassword.Name = "txStreamServerPassword"
        Me.txStreamServerPassword.Size = New System.Drawing.Size(589, 20)
        Me.txStreamServerPassword.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.txStreamServerPassword, "Password")
        '
        'lbStreamServerPassword
        '
        Me.lbStreamServerPassword.Location = New System.Drawing.Point(6, 73)
        Me.lbStreamServerPassword.Name = "lbStreamServerPassword"
        Me.lbStreamServerPassword.Size = New System.Drawing.Size(133, 18)
        Me.lbStreamServerPassword.TabIndex = 4
        Me.lbStreamServerPassword.Text = "Password"
        Me.lbStreamServerPassword.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ckStreamServerEnabled
        '
        Me.ckStreamServerEnabled.AccessibleName = "enable item"
        Me.ckStreamServerEnabled.Location = New System.Drawing.Point(291, 153)
        Me.ckStreamServerEnabled.Name = "ckStreamServerEnabled"
        Me.ckStreamServerEnabled.Size = New System.Drawing.Size(443, 20)
        Me.ckStreamServerEnabled.TabIndex = 60
        Me.ckStreamServerEnabled.Text = "Enable"
        Me.ToolTip1.SetToolTip(Me.ckStreamServerEnabled, "Enable item")
        Me.ckStreamServerEnabled.UseVisualStyleBackColor = True
        '
        'txStreamServerAddress
        '
        Me.txStreamServerAddress.AccessibleName = "web export URL"
        Me.txStreamServerAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txStreamServerAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txStreamServerAddress.Location = New System.Drawing.Point(145, 22)
        Me.txStreamServerAddress.Name = "txStreamServerAddress"
        Me.txStreamServerAddress.Size = New System.Drawing.Size(589, 20)
        Me.txStreamServerAddress.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txStreamServerAddress, "URL Address")
        '
        'lbStreamServer
        '
        Me.lbStreamServer.Location = New System.Drawing.Point(6, 21)
        Me.lbStreamServer.Name = "lbStreamServer"
        Me.lbStreamServer.Size = New System.Drawing.Size(133, 18)
        Me.lbStreamServer.TabIndex = 0
        Me.lbStreamServer.Text = "URL:PORT"
        Me.lbStreamServer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabNetwork
        '
        Me.TabNetwork.AccessibleName = "network tab"
        Me.TabNetwork.Controls.Add(Me.ckActivateNetworkExport)
        Me.TabNetwork.Controls.Add(Me.butSaveNetwork)
        Me.TabNetwork.Controls.Add(Me.butEditNetwork)
        Me.TabNetwork.Controls.Add(Me.butRemoveNetwork)
        Me.TabNetwork.Controls.Add(Me.butAddNetwork)
        Me.TabNetwork.Controls.Add(Me.grNetwork)
        Me.TabNetwork.Controls.Add(Me.dtNetwork)
        Me.TabNetwork.Location = New System.Drawing.Point(4, 22)
        Me.TabNetwork.Name = "TabNetwork"
        Me.TabNetwork.Padding = New System.Windows.Forms.Padding(3)
        Me.TabNetwork.Size = New System.Drawing.Size(752, 328)
        Me.TabNetwork.TabIndex = 4
        Me.TabNetwork.Text = "Network"
        Me.TabNetwork.UseVisualStyleBackColor = True
        '
        'ckActivateNetworkExport
        '
        Me.ckActivateNetworkExport.AccessibleDescription = "enable network export"
        Me.ckActivateNetworkExport.AccessibleName = "enable"
        Me.ckActivateNetworkExport.Location = New System.Drawing.Point(6, 306)
        Me.ckActivateNetworkExport.Name = "ckActivateNetworkExport"
        Me.ckActivateNetworkExport.Size = New System.Drawing.Size(295, 20)
        Me.ckActivateNetworkExport.TabIndex = 110
        Me.ckActivateNetworkExport.Text = "Active"
        Me.ToolTip1.SetToolTip(Me.ckActivateNetworkExport, "Activate Network Export")
        Me.ckActivateNetworkExport.UseVisualStyleBackColor = True
        '
        'butSaveNetwork
        '
        Me.butSaveNetwork.AccessibleDescription = "save network export item"
        Me.butSaveNetwork.AccessibleName = "save"
        Me.butSaveNetwork.Enabled = False
        Me.butSaveNetwork.Image = CType(resources.GetObject("butSaveNetwork.Image"), System.Drawing.Image)
        Me.butSaveNetwork.Location = New System.Drawing.Point(162, 140)
        Me.butSaveNetwork.Margin = New System.Windows.Forms.Padding(1)
        Me.butSaveNetwork.Name = "butSaveNetwork"
        Me.butSaveNetwork.Size = New System.Drawing.Size(50, 30)
        Me.butSaveNetwork.TabIndex = 90
        Me.ToolTip1.SetToolTip(Me.butSaveNetwork, "Save Item")
        Me.butSaveNetwork.UseVisualStyleBackColor = True
        '
        'butEditNetwork
        '
        Me.butEditNetwork.AccessibleDescription = "modify network export item"
        Me.butEditNetwork.AccessibleName = "modify"
        Me.butEditNetwork.Enabled = False
        Me.butEditNetwork.Image = CType(resources.GetObject("butEditNetwork.Image"), System.Drawing.Image)
        Me.butEditNetwork.Location = New System.Drawing.Point(110, 140)
        Me.butEditNetwork.Margin = New System.Windows.Forms.Padding(1)
        Me.butEditNetwork.Name = "butEditNetwork"
        Me.butEditNetwork.Size = New System.Drawing.Size(50, 30)
        Me.butEditNetwork.TabIndex = 80
        Me.ToolTip1.SetToolTip(Me.butEditNetwork, "Edit Item")
        Me.butEditNetwork.UseVisualStyleBackColor = True
        '
        'butRemoveNetwork
        '
        Me.butRemoveNetwork.AccessibleDescription = "delete network export item"
        Me.butRemoveNetwork.AccessibleName = "delete"
        Me.butRemoveNetwork.Enabled = False
        Me.butRemoveNetwork.Image = CType(resources.GetObject("butRemoveNetwork.Image"), System.Drawing.Image)
        Me.butRemoveNetwork.Location = New System.Drawing.Point(58, 140)
        Me.butRemoveNetwork.Margin = New System.Windows.Forms.Padding(1)
        Me.butRemoveNetwork.Name = "butRemoveNetwork"
        Me.butRemoveNetwork.Size = New System.Drawing.Size(50, 30)
        Me.butRemoveNetwork.TabIndex = 70
        Me.ToolTip1.SetToolTip(Me.butRemoveNetwork, "Delete Item")
        Me.butRemoveNetwork.UseVisualStyleBackColor = True
        '
        'butAddNetwork
        '
        Me.butAddNetwork.AccessibleDescription = "add network export item"
        Me.butAddNetwork.AccessibleName = "add"
        Me.butAddNetwork.Image = CType(resources.GetObject("butAddNetwork.Image"), System.Drawing.Image)
        Me.butAddNetwork.Location = New System.Drawing.Point(6, 140)
        Me.butAddNetwork.Margin = New System.Windows.Forms.Padding(1)
        Me.butAddNetwork.Name = "butAddNetwork"
        Me.butAddNetwork.Size = New System.Drawing.Size(50, 30)
        Me.butAddNetwork.TabIndex = 60
        Me.ToolTip1.SetToolTip(Me.butAddNetwork, "Add Item")
        Me.butAddNetwork.UseVisualStyleBackColor = True
        '
        'grNetwork
        '
        Me.grNetwork.Controls.Add(Me.lbNetIP)
        Me.grNetwork.Controls.Add(Me.txNetIp)
        Me.grNetwork.Controls.Add(Me.butNetTemplateBrowse)
        Me.grNetwork.Controls.Add(Me.lbNetTemplate)
        Me.grNetwork.Controls.Add(Me.nmNetPort)
        Me.grNetwork.Controls.Add(Me.txNetTemplate)
        Me.grNetwork.Controls.Add(Me.lbNtPort)
        Me.grNetwork.Controls.Add(Me.cbNetProtocol)
        Me.grNetwork.Controls.Add(Me.ckNetEnable)
        Me.grNetwork.Controls.Add(Me.lbNetProtocol)
        Me.grNetwork.Location = New System.Drawing.Point(6, 6)
        Me.grNetwork.Name = "grNetwork"
        Me.grNetwork.Size = New System.Drawing.Size(740, 130)
        Me.grNetwork.TabIndex = 4
        Me.grNetwork.TabStop = False
        Me.grNetwork.Text = "Network Details"
        '
        'lbNetIP
        '
        Me.lbNetIP.Location = New System.Drawing.Point(6, 21)
        Me.lbNetIP.Name = "lbNetIP"
        Me.lbNetIP.Size = New System.Drawing.Size(133, 18)
        Me.lbNetIP.TabIndex = 27
        Me.lbNetIP.Text = "Address (IP)"
        Me.lbNetIP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txNetIp
        '
        Me.txNetIp.AccessibleName = "IP address"
        Me.txNetIp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txNetIp.Location = New System.Drawing.Point(145, 22)
        Me.txNetIp.Name = "txNetIp"
        Me.txNetIp.Size = New System.Drawing.Size(589, 20)
        Me.txNetIp.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.txNetIp, "Network Address")
        '
        'butNetTemplateBrowse
        '
        Me.butNetTemplateBrowse.AccessibleName = "browse for template"
        Me.butNetTemplateBrowse.Image = CType(resources.GetObject("butNetTemplateBrowse.Image"), System.Drawing.Image)
        Me.butNetTemplateBrowse.Location = New System.Drawing.Point(697, 70)
        Me.butNetTemplateBrowse.Margin = New System.Windows.Forms.Padding(1)
        Me.butNetTemplateBrowse.Name = "butNetTemplateBrowse"
        Me.butNetTemplateBrowse.Size = New System.Drawing.Size(37, 24)
        Me.butNetTemplateBrowse.TabIndex = 35
        Me.ToolTip1.SetToolTip(Me.butNetTemplateBrowse, "Browse template")
        Me.butNetTemplateBrowse.UseVisualStyleBackColor = True
        '
        'lbNetTemplate
        '
        Me.lbNetTemplate.Location = New System.Drawing.Point(6, 74)
        Me.lbNetTemplate.Name = "lbNetTemplate"
        Me.lbNetTemplate.Size = New System.Drawing.Size(133, 18)
        Me.lbNetTemplate.TabIndex = 21
        Me.lbNetTemplate.Text = "Template File"
        Me.lbNetTemplate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nmNetPort
        '
        Me.nmNetPort.AccessibleName = "port"
        Me.nmNetPort.Location = New System.Drawing.Point(145, 101)
        Me.nmNetPort.Maximum = New Decimal(New Integer() {1215752191, 23, 0, 0})
        Me.nmNetPort.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmNetPort.Name = "nmNetPort"
        Me.nmNetPort.Size = New System.Drawing.Size(140, 20)
        Me.nmNetPort.TabIndex = 40
        Me.ToolTip1.SetToolTip(Me.nmNetPort, "Port")
        Me.nmNetPort.Value = New Decimal(New Integer() {21100, 0, 0, 0})
        '
        'txNetTemplate
        '
        Me.txNetTemplate.AccessibleName = "template file"
        Me.txNetTemplate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txNetTemplate.Location = New System.Drawing.Point(145, 72)
        Me.txNetTemplate.Margin = New System.Windows.Forms.Padding(1)
        Me.txNetTemplate.Name = "txNetTemplate"
        Me.txNetTemplate.ReadOnly = True
        Me.txNetTemplate.Size = New System.Drawing.Size(550, 20)
        Me.txNetTemplate.TabIndex = 30
        '
        'lbNtPort
        '
        Me.lbNtPort.Location = New System.Drawing.Point(6, 100)
        Me.lbNtPort.Name = "lbNtPort"
        Me.lbNtPort.Size = New System.Drawing.Size(133, 18)
        Me.lbNtPort.TabIndex = 19
        Me.lbNtPort.Text = "Port"
        Me.lbNtPort.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbNetProtocol
        '
        Me.cbNetProtocol.AccessibleName = "protocol"
        Me.cbNetProtocol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbNetProtocol.FormattingEnabled = True
        Me.cbNetProtocol.Items.AddRange(New Object() {"UDP-IP", "TCP-IP"})
        Me.cbNetProtocol.Location = New System.Drawing.Point(145, 47)
        Me.cbNetProtocol.Name = "cbNetProtocol"
        Me.cbNetProtocol.Size = New System.Drawing.Size(589, 21)
        Me.cbNetProtocol.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.cbNetProtocol, "Protocol")
        '
        'ckNetEnable
        '
        Me.ckNetEnable.AccessibleName = "enable item"
        Me.ckNetEnable.Location = New System.Drawing.Point(291, 101)
        Me.ckNetEnable.Name = "ckNetEnable"
        Me.ckNetEnable.Size = New System.Drawing.Size(443, 20)
        Me.ckNetEnable.TabIndex = 50
        Me.ckNetEnable.Text = "Enable"
        Me.ToolTip1.SetToolTip(Me.ckNetEnable, "Enable Item")
        Me.ckNetEnable.UseVisualStyleBackColor = True
        '
        'lbNetProtocol
        '
        Me.lbNetProtocol.Location = New System.Drawing.Point(6, 47)
        Me.lbNetProtocol.Name = "lbNetProtocol"
        Me.lbNetProtocol.Size = New System.Drawing.Size(133, 18)
        Me.lbNetProtocol.TabIndex = 0
        Me.lbNetProtocol.Text = "Protocol"
        Me.lbNetProtocol.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtNetwork
        '
        Me.dtNetwork.AccessibleName = "network export list"
        Me.dtNetwork.AllowUserToAddRows = False
        Me.dtNetwork.AllowUserToDeleteRows = False
        Me.dtNetwork.AllowUserToResizeRows = False
        Me.dtNetwork.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtNetwork.BackgroundColor = System.Drawing.Color.White
        Me.dtNetwork.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.dtNetwork.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtNetwork.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cTemplate, Me.cProtocol, Me.cAddress, Me.cPort, Me.cEnabled})
        Me.dtNetwork.Location = New System.Drawing.Point(6, 174)
        Me.dtNetwork.MultiSelect = False
        Me.dtNetwork.Name = "dtNetwork"
        Me.dtNetwork.RowHeadersVisible = False
        Me.dtNetwork.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtNetwork.Size = New System.Drawing.Size(740, 130)
        Me.dtNetwork.TabIndex = 100
        '
        'cTemplate
        '
        Me.cTemplate.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.cTemplate.HeaderText = "Template"
        Me.cTemplate.Name = "cTemplate"
        Me.cTemplate.ReadOnly = True
        '
        'cProtocol
        '
        Me.cProtocol.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cProtocol.HeaderText = "Protocol"
        Me.cProtocol.Name = "cProtocol"
        Me.cProtocol.ReadOnly = True
        Me.cProtocol.Width = 71
        '
        'cAddress
        '
        Me.cAddress.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cAddress.HeaderText = "Address"
        Me.cAddress.Name = "cAddress"
        Me.cAddress.ReadOnly = True
        Me.cAddress.Width = 70
        '
        'cPort
        '
        Me.cPort.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cPort.HeaderText = "Port"
        Me.cPort.Name = "cPort"
        Me.cPort.ReadOnly = True
        Me.cPort.Width = 51
        '
        'cEnabled
        '
        Me.cEnabled.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cEnabled.HeaderText = "Enabled"
        Me.cEnabled.Name = "cEnabled"
        Me.cEnabled.ReadOnly = True
        Me.cEnabled.Width = 52
        '
        'TabSerialExport
        '
        Me.TabSerialExport.AccessibleName = "serial export tab"
        Me.TabSerialExport.Controls.Add(Me.CkSerialEnable)
        Me.TabSerialExport.Controls.Add(Me.ButSaveSerial)
        Me.TabSerialExport.Controls.Add(Me.ButEditSerial)
        Me.TabSerialExport.Controls.Add(Me.ButRemoveSerial)
        Me.TabSerialExport.Controls.Add(Me.ButAddSerial)
        Me.TabSerialExport.Controls.Add(Me.DTSerial)
        Me.TabSerialExport.Controls.Add(Me.grSerial)
        Me.TabSerialExport.Location = New System.Drawing.Point(4, 22)
        Me.TabSerialExport.Name = "TabSerialExport"
        Me.TabSerialExport.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSerialExport.Size = New System.Drawing.Size(752, 328)
        Me.TabSerialExport.TabIndex = 3
        Me.TabSerialExport.Text = "Serial Export"
        Me.TabSerialExport.UseVisualStyleBackColor = True
        '
        'CkSerialEnable
        '
        Me.CkSerialEnable.AccessibleDescription = "enable network export"
        Me.CkSerialEnable.AccessibleName = "enable"
        Me.CkSerialEnable.Location = New System.Drawing.Point(6, 302)
        Me.CkSerialEnable.Name = "CkSerialEnable"
        Me.CkSerialEnable.Size = New System.Drawing.Size(295, 20)
        Me.CkSerialEnable.TabIndex = 111
        Me.CkSerialEnable.Text = "Active"
        Me.ToolTip1.SetToolTip(Me.CkSerialEnable, "Activate Network Export")
        Me.CkSerialEnable.UseVisualStyleBackColor = True
        '
        'ButSaveSerial
        '
        Me.ButSaveSerial.AccessibleDescription = "save network export item"
        Me.ButSaveSerial.AccessibleName = "save"
        Me.ButSaveSerial.Enabled = False
        Me.ButSaveSerial.Image = CType(resources.GetObject("ButSaveSerial.Image"), System.Drawing.Image)
        Me.ButSaveSerial.Location = New System.Drawing.Point(162, 163)
        Me.ButSaveSerial.Margin = New System.Windows.Forms.Padding(1)
        Me.ButSaveSerial.Name = "ButSaveSerial"
        Me.ButSaveSerial.Size = New System.Drawing.Size(50, 30)
        Me.ButSaveSerial.TabIndex = 105
        Me.ToolTip1.SetToolTip(Me.ButSaveSerial, "Save Item")
        Me.ButSaveSerial.UseVisualStyleBackColor = True
        '
        'ButEditSerial
        '
        Me.ButEditSerial.AccessibleDescription = "modify network export item"
        Me.ButEditSerial.AccessibleName = "modify"
        Me.ButEditSerial.Enabled = False
        Me.ButEditSerial.Image = CType(resources.GetObject("ButEditSerial.Image"), System.Drawing.Image)
        Me.ButEditSerial.Location = New System.Drawing.Point(110, 163)
        Me.ButEditSerial.Margin = New System.Windows.Forms.Padding(1)
        Me.ButEditSerial.Name = "ButEditSerial"
        Me.ButEditSerial.Size = New System.Drawing.Size(50, 30)
        Me.ButEditSerial.TabIndex = 104
        Me.ToolTip1.SetToolTip(Me.ButEditSerial, "Edit Item")
        Me.ButEditSerial.UseVisualStyleBackColor = True
        '
        'ButRemoveSerial
        '
        Me.ButRemoveSerial.AccessibleDescription = "delete network export item"
        Me.ButRemoveSerial.AccessibleName = "delete"
        Me.ButRemoveSerial.Enabled = False
        Me.ButRemoveSerial.Image = CType(resources.GetObject("ButRemoveSerial.Image"), System.Drawing.Image)
        Me.ButRemoveSerial.Location = New System.Drawing.Point(58, 163)
        Me.ButRemoveSerial.Margin = New System.Windows.Forms.Padding(1)
        Me.ButRemoveSerial.Name = "ButRemoveSerial"
        Me.ButRemoveSerial.Size = New System.Drawing.Size(50, 30)
        Me.ButRemoveSerial.TabIndex = 103
        Me.ToolTip1.SetToolTip(Me.ButRemoveSerial, "Delete Item")
        Me.ButRemoveSerial.UseVisualStyleBackColor = True
        '
        'ButAddSerial
        '
        Me.ButAddSerial.AccessibleDescription = "add network export item"
        Me.ButAddSerial.AccessibleName = "add"
        Me.ButAddSerial.Image = CType(resources.GetObject("ButAddSerial.Image"), System.Drawing.Image)
        Me.ButAddSerial.Location = New System.Drawing.Point(6, 163)
        Me.ButAddSerial.Margin = New System.Windows.Forms.Padding(1)
        Me.ButAddSerial.Name = "ButAddSerial"
        Me.ButAddSerial.Size = New System.Drawing.Size(50, 30)
        Me.ButAddSerial.TabIndex = 102
        Me.ToolTip1.SetToolTip(Me.ButAddSerial, "Add Item")
        Me.ButAddSerial.UseVisualStyleBackColor = True
        '
        'DTSerial
        '
        Me.DTSerial.AccessibleName = "network export list"
        Me.DTSerial.AllowUserToAddRows = False
        Me.DTSerial.AllowUserToDeleteRows = False
        Me.DTSerial.AllowUserToResizeRows = False
        Me.DTSerial.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DTSerial.BackgroundColor = System.Drawing.Color.White
        Me.DTSerial.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.DTSerial.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DTSerial.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn1, Me.DataGridViewCheckBoxColumn2})
        Me.DTSerial.Location = New System.Drawing.Point(6, 197)
        Me.DTSerial.MultiSelect = False
        Me.DTSerial.Name = "DTSerial"
        Me.DTSerial.RowHeadersVisible = False
        Me.DTSerial.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DTSerial.Size = New System.Drawing.Size(740, 102)
        Me.DTSerial.TabIndex = 101
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn2.HeaderText = "Port"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 51
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn1.HeaderText = "Template"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewCheckBoxColumn2
        '
        Me.DataGridViewCheckBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewCheckBoxColumn2.HeaderText = "Enabled"
        Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
        Me.DataGridViewCheckBoxColumn2.ReadOnly = True
        Me.DataGridViewCheckBoxColumn2.Width = 52
        '
        'TabFilters
        '
        Me.TabFilters.AccessibleName = "filters tab"
        Me.TabFilters.Controls.Add(Me.grFilters)
        Me.TabFilters.Location = New System.Drawing.Point(4, 22)
        Me.TabFilters.Name = "TabFilters"
        Me.TabFilters.Padding = New System.Windows.Forms.Padding(3)
        Me.TabFilters.Size = New System.Drawing.Size(752, 328)
        Me.TabFilters.TabIndex = 5
        Me.TabFilters.Text = "Filters"
        Me.TabFilters.UseVisualStyleBackColor = True
        '
        'grFilters
        '
        Me.grFilters.Controls.Add(Me.ckTrackTypes)
        Me.grFilters.Location = New System.Drawing.Point(6, 6)
        Me.grFilters.Name = "grFilters"
        Me.grFilters.Padding = New System.Windows.Forms.Padding(10)
        Me.grFilters.Size = New System.Drawing.Size(740, 316)
        Me.grFilters.TabIndex = 0
        Me.grFilters.TabStop = False
        Me.grFilters.Text = "Export Only These Track Types"
        '
        'ckTrackTypes
        '
        Me.ckTrackTypes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ckTrackTypes.ContextMenuStrip = Me.contextMenuTypes
        Me.ckTrackTypes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ckTrackTypes.FormattingEnabled = True
        Me.ckTrackTypes.Location = New System.Drawing.Point(10, 23)
        Me.ckTrackTypes.Name = "ckTrackTypes"
        Me.ckTrackTypes.Size = New System.Drawing.Size(720, 283)
        Me.ckTrackTypes.TabIndex = 0
        '
        'contextMenuTypes
        '
        Me.contextMenuTypes.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectAllToolStripMenuItem, Me.SelectNoneToolStripMenuItem})
        Me.contextMenuTypes.Name = "contextMenuTypes"
        Me.contextMenuTypes.Size = New System.Drawing.Size(138, 48)
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.SelectAllToolStripMenuItem.Text = "Select All"
        '
        'SelectNoneToolStripMenuItem
        '
        Me.SelectNoneToolStripMenuItem.Name = "SelectNoneToolStripMenuItem"
        Me.SelectNoneToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.SelectNoneToolStripMenuItem.Text = "Select None"
        '
        'FormMain
        '
        Me.AcceptButton = Me.butSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(784, 448)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butSave)
        Me.Controls.Add(Me.topLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FormMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Now Playing Info"
        Me.TopMost = True
        Me.grToFile.ResumeLayout(False)
        Me.grToFile.PerformLayout()
        Me.grToWeb.ResumeLayout(False)
        Me.grToWeb.PerformLayout()
        Me.grSerial.ResumeLayout(False)
        Me.grSerial.PerformLayout()
        CType(Me.nmSerialDatabits, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabCustomTitle.ResumeLayout(False)
        Me.grEncoding.ResumeLayout(False)
        Me.grCustomTitle.ResumeLayout(False)
        Me.grCustomTitle.PerformLayout()
        Me.TabFileExport.ResumeLayout(False)
        Me.TabWebExport.ResumeLayout(False)
        CType(Me.dtWeb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabStreamServer.ResumeLayout(False)
        CType(Me.dtStreamingServers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grStreamServer.ResumeLayout(False)
        Me.grStreamServer.PerformLayout()
        Me.TabNetwork.ResumeLayout(False)
        Me.grNetwork.ResumeLayout(False)
        Me.grNetwork.PerformLayout()
        CType(Me.nmNetPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtNetwork, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabSerialExport.ResumeLayout(False)
        CType(Me.DTSerial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabFilters.ResumeLayout(False)
        Me.grFilters.ResumeLayout(False)
        Me.contextMenuTypes.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
