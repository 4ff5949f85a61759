<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMain))
        Me.grToFile = New System.Windows.Forms.GroupBox
        Me.butOpenFileTemplate = New System.Windows.Forms.Button
        Me.lbFileTemplate = New System.Windows.Forms.Label
        Me.txFileTemplate = New System.Windows.Forms.TextBox
        Me.butTarget = New System.Windows.Forms.Button
        Me.ckFile = New System.Windows.Forms.CheckBox
        Me.lbTargetFile = New System.Windows.Forms.Label
        Me.txPath = New System.Windows.Forms.TextBox
        Me.topLabel = New System.Windows.Forms.Label
        Me.grToWeb = New System.Windows.Forms.GroupBox
        Me.cbWebMethod = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txCustomData = New System.Windows.Forms.TextBox
        Me.lbCustomPost = New System.Windows.Forms.Label
        Me.txWebPass = New System.Windows.Forms.TextBox
        Me.lbPassword = New System.Windows.Forms.Label
        Me.ckWeb = New System.Windows.Forms.CheckBox
        Me.txTarget = New System.Windows.Forms.TextBox
        Me.lbURL = New System.Windows.Forms.Label
        Me.grSerial = New System.Windows.Forms.GroupBox
        Me.butOpenTemplate = New System.Windows.Forms.Button
        Me.lbTemplate = New System.Windows.Forms.Label
        Me.nmDatabits = New System.Windows.Forms.NumericUpDown
        Me.txTemplatePath = New System.Windows.Forms.TextBox
        Me.lbDataBits = New System.Windows.Forms.Label
        Me.cbHandshake = New System.Windows.Forms.ComboBox
        Me.lbHandshake = New System.Windows.Forms.Label
        Me.cbStopBits = New System.Windows.Forms.ComboBox
        Me.lbStopBits = New System.Windows.Forms.Label
        Me.cbParity = New System.Windows.Forms.ComboBox
        Me.lbParity = New System.Windows.Forms.Label
        Me.cbBaudRate = New System.Windows.Forms.ComboBox
        Me.lbBaud = New System.Windows.Forms.Label
        Me.ckRTS = New System.Windows.Forms.CheckBox
        Me.ckDtr = New System.Windows.Forms.CheckBox
        Me.cbSerial = New System.Windows.Forms.ComboBox
        Me.ckSerial = New System.Windows.Forms.CheckBox
        Me.lbSerialPort = New System.Windows.Forms.Label
        Me.saveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.openFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.butSave = New System.Windows.Forms.Button
        Me.butCancel = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabCustomTitle = New System.Windows.Forms.TabPage
        Me.grEncoding = New System.Windows.Forms.GroupBox
        Me.cbEncoding = New System.Windows.Forms.ComboBox
        Me.grCustomTitle = New System.Windows.Forms.GroupBox
        Me.butUpdateCustomTitle = New System.Windows.Forms.Button
        Me.lbTitle = New System.Windows.Forms.Label
        Me.txCustomTitle = New System.Windows.Forms.TextBox
        Me.TabFileExport = New System.Windows.Forms.TabPage
        Me.TabWebExport = New System.Windows.Forms.TabPage
        Me.TabSerialExport = New System.Windows.Forms.TabPage
        Me.TabNetwork = New System.Windows.Forms.TabPage
        Me.grNetwork = New System.Windows.Forms.GroupBox
        Me.lbNetIP = New System.Windows.Forms.Label
        Me.txNetIp = New System.Windows.Forms.TextBox
        Me.butNetTemplateBrowse = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.nmNetPort = New System.Windows.Forms.NumericUpDown
        Me.txNetTemplate = New System.Windows.Forms.TextBox
        Me.lbNtPort = New System.Windows.Forms.Label
        Me.cbNetProtocol = New System.Windows.Forms.ComboBox
        Me.ckNetEnable = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.grToFile.SuspendLayout()
        Me.grToWeb.SuspendLayout()
        Me.grSerial.SuspendLayout()
        CType(Me.nmDatabits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabCustomTitle.SuspendLayout()
        Me.grEncoding.SuspendLayout()
        Me.grCustomTitle.SuspendLayout()
        Me.TabFileExport.SuspendLayout()
        Me.TabWebExport.SuspendLayout()
        Me.TabSerialExport.SuspendLayout()
        Me.TabNetwork.SuspendLayout()
        Me.grNetwork.SuspendLayout()
        CType(Me.nmNetPort, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.grToFile.Size = New System.Drawing.Size(379, 107)
        Me.grToFile.TabIndex = 1
        Me.grToFile.TabStop = False
        Me.grToFile.Text = "Export to file"
        '
        'butOpenFileTemplate
        '
        Me.butOpenFileTemplate.Image = CType(resources.GetObject("butOpenFileTemplate.Image"), System.Drawing.Image)
        Me.butOpenFileTemplate.Location = New System.Drawing.Point(336, 53)
        Me.butOpenFileTemplate.Name = "butOpenFileTemplate"
        Me.butOpenFileTemplate.Size = New System.Drawing.Size(37, 23)
        Me.butOpenFileTemplate.TabIndex = 28
        Me.butOpenFileTemplate.UseVisualStyleBackColor = True
        '
        'lbFileTemplate
        '
        Me.lbFileTemplate.Location = New System.Drawing.Point(6, 54)
        Me.lbFileTemplate.Name = "lbFileTemplate"
        Me.lbFileTemplate.Size = New System.Drawing.Size(88, 18)
        Me.lbFileTemplate.TabIndex = 27
        Me.lbFileTemplate.Text = "Template File"
        Me.lbFileTemplate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txFileTemplate
        '
        Me.txFileTemplate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txFileTemplate.Location = New System.Drawing.Point(100, 54)
        Me.txFileTemplate.Name = "txFileTemplate"
        Me.txFileTemplate.Size = New System.Drawing.Size(230, 20)
        Me.txFileTemplate.TabIndex = 26
        '
        'butTarget
        '
        Me.butTarget.Image = CType(resources.GetObject("butTarget.Image"), System.Drawing.Image)
        Me.butTarget.Location = New System.Drawing.Point(336, 27)
        Me.butTarget.Name = "butTarget"
        Me.butTarget.Size = New System.Drawing.Size(37, 23)
        Me.butTarget.TabIndex = 24
        Me.butTarget.UseVisualStyleBackColor = True
        '
        'ckFile
        '
        Me.ckFile.Location = New System.Drawing.Point(100, 80)
        Me.ckFile.Name = "ckFile"
        Me.ckFile.Size = New System.Drawing.Size(230, 20)
        Me.ckFile.TabIndex = 4
        Me.ckFile.Text = "Enable"
        Me.ckFile.UseVisualStyleBackColor = True
        '
        'lbTargetFile
        '
        Me.lbTargetFile.Location = New System.Drawing.Point(6, 28)
        Me.lbTargetFile.Name = "lbTargetFile"
        Me.lbTargetFile.Size = New System.Drawing.Size(88, 18)
        Me.lbTargetFile.TabIndex = 3
        Me.lbTargetFile.Text = "Target File"
        Me.lbTargetFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txPath
        '
        Me.txPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txPath.Location = New System.Drawing.Point(100, 28)
        Me.txPath.Name = "txPath"
        Me.txPath.ReadOnly = True
        Me.txPath.Size = New System.Drawing.Size(230, 20)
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
        Me.topLabel.Size = New System.Drawing.Size(420, 40)
        Me.topLabel.TabIndex = 7
        Me.topLabel.Text = "Now Playing Exporter"
        Me.topLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grToWeb
        '
        Me.grToWeb.Controls.Add(Me.cbWebMethod)
        Me.grToWeb.Controls.Add(Me.Label1)
        Me.grToWeb.Controls.Add(Me.txCustomData)
        Me.grToWeb.Controls.Add(Me.lbCustomPost)
        Me.grToWeb.Controls.Add(Me.txWebPass)
        Me.grToWeb.Controls.Add(Me.lbPassword)
        Me.grToWeb.Controls.Add(Me.ckWeb)
        Me.grToWeb.Controls.Add(Me.txTarget)
        Me.grToWeb.Controls.Add(Me.lbURL)
        Me.grToWeb.Location = New System.Drawing.Point(6, 6)
        Me.grToWeb.Name = "grToWeb"
        Me.grToWeb.Size = New System.Drawing.Size(379, 163)
        Me.grToWeb.TabIndex = 2
        Me.grToWeb.TabStop = False
        Me.grToWeb.Text = "Export to Web"
        '
        'cbWebMethod
        '
        Me.cbWebMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbWebMethod.FormattingEnabled = True
        Me.cbWebMethod.Items.AddRange(New Object() {"POST", "GET", "GET (CUSTOM)"})
        Me.cbWebMethod.Location = New System.Drawing.Point(100, 109)
        Me.cbWebMethod.Name = "cbWebMethod"
        Me.cbWebMethod.Size = New System.Drawing.Size(138, 21)
        Me.cbWebMethod.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 109)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 18)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Method"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txCustomData
        '
        Me.txCustomData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txCustomData.Location = New System.Drawing.Point(100, 83)
        Me.txCustomData.Name = "txCustomData"
        Me.txCustomData.Size = New System.Drawing.Size(273, 20)
        Me.txCustomData.TabIndex = 7
        '
        'lbCustomPost
        '
        Me.lbCustomPost.Location = New System.Drawing.Point(6, 82)
        Me.lbCustomPost.Name = "lbCustomPost"
        Me.lbCustomPost.Size = New System.Drawing.Size(88, 18)
        Me.lbCustomPost.TabIndex = 6
        Me.lbCustomPost.Text = "Custom Data"
        Me.lbCustomPost.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txWebPass
        '
        Me.txWebPass.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txWebPass.Location = New System.Drawing.Point(100, 57)
        Me.txWebPass.Name = "txWebPass"
        Me.txWebPass.Size = New System.Drawing.Size(273, 20)
        Me.txWebPass.TabIndex = 5
        '
        'lbPassword
        '
        Me.lbPassword.Location = New System.Drawing.Point(6, 56)
        Me.lbPassword.Name = "lbPassword"
        Me.lbPassword.Size = New System.Drawing.Size(88, 18)
        Me.lbPassword.TabIndex = 4
        Me.lbPassword.Text = "Password"
        Me.lbPassword.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ckWeb
        '
        Me.ckWeb.Location = New System.Drawing.Point(100, 136)
        Me.ckWeb.Name = "ckWeb"
        Me.ckWeb.Size = New System.Drawing.Size(273, 20)
        Me.ckWeb.TabIndex = 3
        Me.ckWeb.Text = "Enable"
        Me.ckWeb.UseVisualStyleBackColor = True
        '
        'txTarget
        '
        Me.txTarget.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txTarget.Location = New System.Drawing.Point(100, 31)
        Me.txTarget.Name = "txTarget"
        Me.txTarget.Size = New System.Drawing.Size(273, 20)
        Me.txTarget.TabIndex = 1
        '
        'lbURL
        '
        Me.lbURL.Location = New System.Drawing.Point(6, 30)
        Me.lbURL.Name = "lbURL"
        Me.lbURL.Size = New System.Drawing.Size(88, 18)
        Me.lbURL.TabIndex = 0
        Me.lbURL.Text = "URL"
        Me.lbURL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grSerial
        '
        Me.grSerial.Controls.Add(Me.butOpenTemplate)
        Me.grSerial.Controls.Add(Me.lbTemplate)
        Me.grSerial.Controls.Add(Me.nmDatabits)
        Me.grSerial.Controls.Add(Me.txTemplatePath)
        Me.grSerial.Controls.Add(Me.lbDataBits)
        Me.grSerial.Controls.Add(Me.cbHandshake)
        Me.grSerial.Controls.Add(Me.lbHandshake)
        Me.grSerial.Controls.Add(Me.cbStopBits)
        Me.grSerial.Controls.Add(Me.lbStopBits)
        Me.grSerial.Controls.Add(Me.cbParity)
        Me.grSerial.Controls.Add(Me.lbParity)
        Me.grSerial.Controls.Add(Me.cbBaudRate)
        Me.grSerial.Controls.Add(Me.lbBaud)
        Me.grSerial.Controls.Add(Me.ckRTS)
        Me.grSerial.Controls.Add(Me.ckDtr)
        Me.grSerial.Controls.Add(Me.cbSerial)
        Me.grSerial.Controls.Add(Me.ckSerial)
        Me.grSerial.Controls.Add(Me.lbSerialPort)
        Me.grSerial.Location = New System.Drawing.Point(6, 6)
        Me.grSerial.Name = "grSerial"
        Me.grSerial.Size = New System.Drawing.Size(379, 289)
        Me.grSerial.TabIndex = 3
        Me.grSerial.TabStop = False
        Me.grSerial.Text = "Export to Serial"
        '
        'butOpenTemplate
        '
        Me.butOpenTemplate.Image = CType(resources.GetObject("butOpenTemplate.Image"), System.Drawing.Image)
        Me.butOpenTemplate.Location = New System.Drawing.Point(336, 25)
        Me.butOpenTemplate.Name = "butOpenTemplate"
        Me.butOpenTemplate.Size = New System.Drawing.Size(37, 23)
        Me.butOpenTemplate.TabIndex = 25
        Me.butOpenTemplate.UseVisualStyleBackColor = True
        '
        'lbTemplate
        '
        Me.lbTemplate.Location = New System.Drawing.Point(6, 27)
        Me.lbTemplate.Name = "lbTemplate"
        Me.lbTemplate.Size = New System.Drawing.Size(88, 18)
        Me.lbTemplate.TabIndex = 21
        Me.lbTemplate.Text = "Template File"
        Me.lbTemplate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nmDatabits
        '
        Me.nmDatabits.Location = New System.Drawing.Point(100, 188)
        Me.nmDatabits.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.nmDatabits.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmDatabits.Name = "nmDatabits"
        Me.nmDatabits.Size = New System.Drawing.Size(60, 20)
        Me.nmDatabits.TabIndex = 8
        Me.nmDatabits.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'txTemplatePath
        '
        Me.txTemplatePath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txTemplatePath.Location = New System.Drawing.Point(100, 27)
        Me.txTemplatePath.Name = "txTemplatePath"
        Me.txTemplatePath.ReadOnly = True
        Me.txTemplatePath.Size = New System.Drawing.Size(230, 20)
        Me.txTemplatePath.TabIndex = 1
        '
        'lbDataBits
        '
        Me.lbDataBits.Location = New System.Drawing.Point(6, 190)
        Me.lbDataBits.Name = "lbDataBits"
        Me.lbDataBits.Size = New System.Drawing.Size(88, 18)
        Me.lbDataBits.TabIndex = 19
        Me.lbDataBits.Text = "Data Bits"
        Me.lbDataBits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbHandshake
        '
        Me.cbHandshake.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbHandshake.FormattingEnabled = True
        Me.cbHandshake.Items.AddRange(New Object() {"None", "RequestToSend", "RequestToSendXOnXOff", "XOnXOff"})
        Me.cbHandshake.Location = New System.Drawing.Point(100, 107)
        Me.cbHandshake.Name = "cbHandshake"
        Me.cbHandshake.Size = New System.Drawing.Size(230, 21)
        Me.cbHandshake.TabIndex = 5
        '
        'lbHandshake
        '
        Me.lbHandshake.Location = New System.Drawing.Point(6, 110)
        Me.lbHandshake.Name = "lbHandshake"
        Me.lbHandshake.Size = New System.Drawing.Size(88, 18)
        Me.lbHandshake.TabIndex = 17
        Me.lbHandshake.Text = "Handshake"
        Me.lbHandshake.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbStopBits
        '
        Me.cbStopBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbStopBits.FormattingEnabled = True
        Me.cbStopBits.Items.AddRange(New Object() {"None", "1", "1.5", "2"})
        Me.cbStopBits.Location = New System.Drawing.Point(100, 161)
        Me.cbStopBits.Name = "cbStopBits"
        Me.cbStopBits.Size = New System.Drawing.Size(230, 21)
        Me.cbStopBits.TabIndex = 7
        '
        'lbStopBits
        '
        Me.lbStopBits.Location = New System.Drawing.Point(6, 164)
        Me.lbStopBits.Name = "lbStopBits"
        Me.lbStopBits.Size = New System.Drawing.Size(88, 18)
        Me.lbStopBits.TabIndex = 15
        Me.lbStopBits.Text = "Stop Bits"
        Me.lbStopBits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbParity
        '
        Me.cbParity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbParity.FormattingEnabled = True
        Me.cbParity.Items.AddRange(New Object() {"None", "Even", "Odd", "Space", "Mark"})
        Me.cbParity.Location = New System.Drawing.Point(100, 134)
        Me.cbParity.Name = "cbParity"
        Me.cbParity.Size = New System.Drawing.Size(230, 21)
        Me.cbParity.TabIndex = 6
        '
        'lbParity
        '
        Me.lbParity.Location = New System.Drawing.Point(6, 137)
        Me.lbParity.Name = "lbParity"
        Me.lbParity.Size = New System.Drawing.Size(88, 18)
        Me.lbParity.TabIndex = 13
        Me.lbParity.Text = "Parity"
        Me.lbParity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbBaudRate
        '
        Me.cbBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBaudRate.FormattingEnabled = True
        Me.cbBaudRate.Items.AddRange(New Object() {"4800", "9600", "19200", "38400", "57600", "115200", "230400"})
        Me.cbBaudRate.Location = New System.Drawing.Point(100, 80)
        Me.cbBaudRate.Name = "cbBaudRate"
        Me.cbBaudRate.Size = New System.Drawing.Size(230, 21)
        Me.cbBaudRate.TabIndex = 4
        '
        'lbBaud
        '
        Me.lbBaud.Location = New System.Drawing.Point(6, 83)
        Me.lbBaud.Name = "lbBaud"
        Me.lbBaud.Size = New System.Drawing.Size(88, 18)
        Me.lbBaud.TabIndex = 11
        Me.lbBaud.Text = "Baud Rate"
        Me.lbBaud.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ckRTS
        '
        Me.ckRTS.Location = New System.Drawing.Point(100, 238)
        Me.ckRTS.Name = "ckRTS"
        Me.ckRTS.Size = New System.Drawing.Size(230, 18)
        Me.ckRTS.TabIndex = 10
        Me.ckRTS.Text = "RTS Enable"
        Me.ckRTS.UseVisualStyleBackColor = True
        '
        'ckDtr
        '
        Me.ckDtr.Location = New System.Drawing.Point(100, 214)
        Me.ckDtr.Name = "ckDtr"
        Me.ckDtr.Size = New System.Drawing.Size(230, 18)
        Me.ckDtr.TabIndex = 9
        Me.ckDtr.Text = "DTR Enable"
        Me.ckDtr.UseVisualStyleBackColor = True
        '
        'cbSerial
        '
        Me.cbSerial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSerial.FormattingEnabled = True
        Me.cbSerial.Location = New System.Drawing.Point(100, 53)
        Me.cbSerial.Name = "cbSerial"
        Me.cbSerial.Size = New System.Drawing.Size(230, 21)
        Me.cbSerial.TabIndex = 3
        '
        'ckSerial
        '
        Me.ckSerial.Location = New System.Drawing.Point(100, 262)
        Me.ckSerial.Name = "ckSerial"
        Me.ckSerial.Size = New System.Drawing.Size(230, 20)
        Me.ckSerial.TabIndex = 11
        Me.ckSerial.Text = "Enable"
        Me.ckSerial.UseVisualStyleBackColor = True
        '
        'lbSerialPort
        '
        Me.lbSerialPort.Location = New System.Drawing.Point(6, 56)
        Me.lbSerialPort.Name = "lbSerialPort"
        Me.lbSerialPort.Size = New System.Drawing.Size(88, 18)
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
        Me.butSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butSave.Location = New System.Drawing.Point(191, 387)
        Me.butSave.Name = "butSave"
        Me.butSave.Size = New System.Drawing.Size(105, 25)
        Me.butSave.TabIndex = 8
        Me.butSave.Text = "Save"
        Me.butSave.UseVisualStyleBackColor = True
        '
        'butCancel
        '
        Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.Location = New System.Drawing.Point(303, 387)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(105, 25)
        Me.butCancel.TabIndex = 9
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabCustomTitle)
        Me.TabControl1.Controls.Add(Me.TabFileExport)
        Me.TabControl1.Controls.Add(Me.TabWebExport)
        Me.TabControl1.Controls.Add(Me.TabSerialExport)
        Me.TabControl1.Controls.Add(Me.TabNetwork)
        Me.TabControl1.Location = New System.Drawing.Point(12, 54)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(399, 326)
        Me.TabControl1.TabIndex = 10
        '
        'TabCustomTitle
        '
        Me.TabCustomTitle.Controls.Add(Me.grEncoding)
        Me.TabCustomTitle.Controls.Add(Me.grCustomTitle)
        Me.TabCustomTitle.Location = New System.Drawing.Point(4, 22)
        Me.TabCustomTitle.Name = "TabCustomTitle"
        Me.TabCustomTitle.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCustomTitle.Size = New System.Drawing.Size(391, 300)
        Me.TabCustomTitle.TabIndex = 0
        Me.TabCustomTitle.Text = "Custom Title"
        Me.TabCustomTitle.UseVisualStyleBackColor = True
        '
        'grEncoding
        '
        Me.grEncoding.Controls.Add(Me.cbEncoding)
        Me.grEncoding.Location = New System.Drawing.Point(6, 124)
        Me.grEncoding.Name = "grEncoding"
        Me.grEncoding.Size = New System.Drawing.Size(379, 53)
        Me.grEncoding.TabIndex = 1
        Me.grEncoding.TabStop = False
        Me.grEncoding.Text = "Text Encoding"
        '
        'cbEncoding
        '
        Me.cbEncoding.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEncoding.FormattingEnabled = True
        Me.cbEncoding.Items.AddRange(New Object() {"Computer Default", "ASCII", "Big Endian Unicode", "Unicode", "UTF7", "UTF8", "UTF32"})
        Me.cbEncoding.Location = New System.Drawing.Point(9, 19)
        Me.cbEncoding.Name = "cbEncoding"
        Me.cbEncoding.Size = New System.Drawing.Size(364, 21)
        Me.cbEncoding.TabIndex = 0
        '
        'grCustomTitle
        '
        Me.grCustomTitle.Controls.Add(Me.butUpdateCustomTitle)
        Me.grCustomTitle.Controls.Add(Me.lbTitle)
        Me.grCustomTitle.Controls.Add(Me.txCustomTitle)
        Me.grCustomTitle.Location = New System.Drawing.Point(6, 6)
        Me.grCustomTitle.Name = "grCustomTitle"
        Me.grCustomTitle.Size = New System.Drawing.Size(379, 112)
        Me.grCustomTitle.TabIndex = 0
        Me.grCustomTitle.TabStop = False
        Me.grCustomTitle.Text = "Custom Title"
        '
        'butUpdateCustomTitle
        '
        Me.butUpdateCustomTitle.Location = New System.Drawing.Point(9, 73)
        Me.butUpdateCustomTitle.Name = "butUpdateCustomTitle"
        Me.butUpdateCustomTitle.Size = New System.Drawing.Size(364, 23)
        Me.butUpdateCustomTitle.TabIndex = 30
        Me.butUpdateCustomTitle.Text = "Update Title"
        Me.butUpdateCustomTitle.UseVisualStyleBackColor = True
        '
        'lbTitle
        '
        Me.lbTitle.Location = New System.Drawing.Point(9, 26)
        Me.lbTitle.Name = "lbTitle"
        Me.lbTitle.Size = New System.Drawing.Size(364, 18)
        Me.lbTitle.TabIndex = 32
        Me.lbTitle.Text = "New Title (No text for auto title)"
        Me.lbTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txCustomTitle
        '
        Me.txCustomTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txCustomTitle.Location = New System.Drawing.Point(9, 47)
        Me.txCustomTitle.Name = "txCustomTitle"
        Me.txCustomTitle.Size = New System.Drawing.Size(364, 20)
        Me.txCustomTitle.TabIndex = 20
        '
        'TabFileExport
        '
        Me.TabFileExport.Controls.Add(Me.grToFile)
        Me.TabFileExport.Location = New System.Drawing.Point(4, 22)
        Me.TabFileExport.Name = "TabFileExport"
        Me.TabFileExport.Padding = New System.Windows.Forms.Padding(3)
        Me.TabFileExport.Size = New System.Drawing.Size(391, 300)
        Me.TabFileExport.TabIndex = 1
        Me.TabFileExport.Text = "File Export"
        Me.TabFileExport.UseVisualStyleBackColor = True
        '
        'TabWebExport
        '
        Me.TabWebExport.Controls.Add(Me.grToWeb)
        Me.TabWebExport.Location = New System.Drawing.Point(4, 22)
        Me.TabWebExport.Name = "TabWebExport"
        Me.TabWebExport.Padding = New System.Windows.Forms.Padding(3)
        Me.TabWebExport.Size = New System.Drawing.Size(391, 300)
        Me.TabWebExport.TabIndex = 2
        Me.TabWebExport.Text = "Web Export"
        Me.TabWebExport.UseVisualStyleBackColor = True
        '
        'TabSerialExport
        '
        Me.TabSerialExport.Controls.Add(Me.grSerial)
        Me.TabSerialExport.Location = New System.Drawing.Point(4, 22)
        Me.TabSerialExport.Name = "TabSerialExport"
        Me.TabSerialExport.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSerialExport.Size = New System.Drawing.Size(391, 300)
        Me.TabSerialExport.TabIndex = 3
        Me.TabSerialExport.Text = "Serial Export"
        Me.TabSerialExport.UseVisualStyleBackColor = True
        '
        'TabNetwork
        '
        Me.TabNetwork.Controls.Add(Me.grNetwork)
        Me.TabNetwork.Location = New System.Drawing.Point(4, 22)
        Me.TabNetwork.Name = "TabNetwork"
        Me.TabNetwork.Padding = New System.Windows.Forms.Padding(3)
        Me.TabNetwork.Size = New System.Drawing.Size(391, 300)
        Me.TabNetwork.TabIndex = 4
        Me.TabNetwork.Text = "Network"
        Me.TabNetwork.UseVisualStyleBackColor = True
        '
        'grNetwork
        '
        Me.grNetwork.Controls.Add(Me.lbNetIP)
        Me.grNetwork.Controls.Add(Me.txNetIp)
        Me.grNetwork.Controls.Add(Me.butNetTemplateBrowse)
        Me.grNetwork.Controls.Add(Me.Label2)
        Me.grNetwork.Controls.Add(Me.nmNetPort)
        Me.grNetwork.Controls.Add(Me.txNetTemplate)
        Me.grNetwork.Controls.Add(Me.lbNtPort)
        Me.grNetwork.Controls.Add(Me.cbNetProtocol)
        Me.grNetwork.Controls.Add(Me.ckNetEnable)
        Me.grNetwork.Controls.Add(Me.Label8)
        Me.grNetwork.Location = New System.Drawing.Point(6, 6)
        Me.grNetwork.Name = "grNetwork"
        Me.grNetwork.Size = New System.Drawing.Size(379, 159)
        Me.grNetwork.TabIndex = 4
        Me.grNetwork.TabStop = False
        Me.grNetwork.Text = "Export to Network"
        '
        'lbNetIP
        '
        Me.lbNetIP.Location = New System.Drawing.Point(6, 79)
        Me.lbNetIP.Name = "lbNetIP"
        Me.lbNetIP.Size = New System.Drawing.Size(88, 18)
        Me.lbNetIP.TabIndex = 27
        Me.lbNetIP.Text = "Address (IP)"
        Me.lbNetIP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txNetIp
        '
        Me.txNetIp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txNetIp.Location = New System.Drawing.Point(100, 80)
        Me.txNetIp.Name = "txNetIp"
        Me.txNetIp.Size = New System.Drawing.Size(230, 20)
        Me.txNetIp.TabIndex = 26
        '
        'butNetTemplateBrowse
        '
        Me.butNetTemplateBrowse.Image = CType(resources.GetObject("butNetTemplateBrowse.Image"), System.Drawing.Image)
        Me.butNetTemplateBrowse.Location = New System.Drawing.Point(336, 25)
        Me.butNetTemplateBrowse.Name = "butNetTemplateBrowse"
        Me.butNetTemplateBrowse.Size = New System.Drawing.Size(37, 23)
        Me.butNetTemplateBrowse.TabIndex = 25
        Me.butNetTemplateBrowse.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 18)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Template File"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nmNetPort
        '
        Me.nmNetPort.Location = New System.Drawing.Point(100, 106)
        Me.nmNetPort.Maximum = New Decimal(New Integer() {1215752191, 23, 0, 0})
        Me.nmNetPort.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmNetPort.Name = "nmNetPort"
        Me.nmNetPort.Size = New System.Drawing.Size(60, 20)
        Me.nmNetPort.TabIndex = 8
        Me.nmNetPort.Value = New Decimal(New Integer() {21100, 0, 0, 0})
        '
        'txNetTemplate
        '
        Me.txNetTemplate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txNetTemplate.Location = New System.Drawing.Point(100, 27)
        Me.txNetTemplate.Name = "txNetTemplate"
        Me.txNetTemplate.ReadOnly = True
        Me.txNetTemplate.Size = New System.Drawing.Size(230, 20)
        Me.txNetTemplate.TabIndex = 1
        '
        'lbNtPort
        '
        Me.lbNtPort.Location = New System.Drawing.Point(6, 105)
        Me.lbNtPort.Name = "lbNtPort"
        Me.lbNtPort.Size = New System.Drawing.Size(88, 18)
        Me.lbNtPort.TabIndex = 19
        Me.lbNtPort.Text = "Port"
        Me.lbNtPort.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbNetProtocol
        '
        Me.cbNetProtocol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbNetProtocol.FormattingEnabled = True
        Me.cbNetProtocol.Items.AddRange(New Object() {"UDP Broadcast", "TCP-IP Client"})
        Me.cbNetProtocol.Location = New System.Drawing.Point(100, 53)
        Me.cbNetProtocol.Name = "cbNetProtocol"
        Me.cbNetProtocol.Size = New System.Drawing.Size(230, 21)
        Me.cbNetProtocol.TabIndex = 3
        '
        'ckNetEnable
        '
        Me.ckNetEnable.Location = New System.Drawing.Point(100, 132)
        Me.ckNetEnable.Name = "ckNetEnable"
        Me.ckNetEnable.Size = New System.Drawing.Size(230, 20)
        Me.ckNetEnable.TabIndex = 11
        Me.ckNetEnable.Text = "Enable"
        Me.ckNetEnable.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(6, 56)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 18)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Protocol"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FormMain
        '
        Me.AcceptButton = Me.butSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(420, 421)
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
        CType(Me.nmDatabits, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabCustomTitle.ResumeLayout(False)
        Me.grEncoding.ResumeLayout(False)
        Me.grCustomTitle.ResumeLayout(False)
        Me.grCustomTitle.PerformLayout()
        Me.TabFileExport.ResumeLayout(False)
        Me.TabWebExport.ResumeLayout(False)
        Me.TabSerialExport.ResumeLayout(False)
        Me.TabNetwork.ResumeLayout(False)
        Me.grNetwork.ResumeLayout(False)
        Me.grNetwork.PerformLayout()
        CType(Me.nmNetPort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private lbTemplate As System.Windows.Forms.Label
    Private txTemplatePath As System.Windows.Forms.TextBox
    Private openFileDialog1 As System.Windows.Forms.OpenFileDialog
    Private saveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Private nmDatabits As System.Windows.Forms.NumericUpDown
    Private lbDataBits As System.Windows.Forms.Label
    Private lbHandshake As System.Windows.Forms.Label
    Private cbHandshake As System.Windows.Forms.ComboBox
    Private lbParity As System.Windows.Forms.Label
    Private lbBaud As System.Windows.Forms.Label
    Private cbStopBits As System.Windows.Forms.ComboBox
    Private cbBaudRate As System.Windows.Forms.ComboBox
    Private lbStopBits As System.Windows.Forms.Label
    Private cbParity As System.Windows.Forms.ComboBox
    Private ckDtr As System.Windows.Forms.CheckBox
    Private ckRTS As System.Windows.Forms.CheckBox
    Private cbSerial As System.Windows.Forms.ComboBox
    Private lbSerialPort As System.Windows.Forms.Label
    Private ckSerial As System.Windows.Forms.CheckBox
    Private grSerial As System.Windows.Forms.GroupBox
    Private lbURL As System.Windows.Forms.Label
    Private ckWeb As System.Windows.Forms.CheckBox
    Private ckFile As System.Windows.Forms.CheckBox
    Private txTarget As System.Windows.Forms.TextBox
    Private grToWeb As System.Windows.Forms.GroupBox
    Private grToFile As System.Windows.Forms.GroupBox
    Private topLabel As System.Windows.Forms.Label
    Private txPath As System.Windows.Forms.TextBox
    Private lbTargetFile As System.Windows.Forms.Label
    Private WithEvents butSave As System.Windows.Forms.Button
    Private WithEvents butCancel As System.Windows.Forms.Button
    Private WithEvents lbFileTemplate As System.Windows.Forms.Label
    Private WithEvents txFileTemplate As System.Windows.Forms.TextBox
    Private WithEvents txWebPass As System.Windows.Forms.TextBox
    Private WithEvents lbPassword As System.Windows.Forms.Label
    Private WithEvents txCustomData As System.Windows.Forms.TextBox
    Private WithEvents lbCustomPost As System.Windows.Forms.Label
    Private WithEvents grCustomTitle As System.Windows.Forms.GroupBox
    Private WithEvents lbTitle As System.Windows.Forms.Label
    Private WithEvents txCustomTitle As System.Windows.Forms.TextBox
    Private WithEvents butUpdateCustomTitle As System.Windows.Forms.Button
    Private WithEvents grEncoding As System.Windows.Forms.GroupBox
    Private WithEvents TabCustomTitle As System.Windows.Forms.TabPage
    Private WithEvents cbEncoding As System.Windows.Forms.ComboBox
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents cbWebMethod As System.Windows.Forms.ComboBox
    Private WithEvents TabNetwork As System.Windows.Forms.TabPage
    Private WithEvents grNetwork As System.Windows.Forms.GroupBox
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents nmNetPort As System.Windows.Forms.NumericUpDown
    Private WithEvents txNetTemplate As System.Windows.Forms.TextBox
    Private WithEvents lbNtPort As System.Windows.Forms.Label
    Private WithEvents cbNetProtocol As System.Windows.Forms.ComboBox
    Private WithEvents ckNetEnable As System.Windows.Forms.CheckBox
    Private WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents butNetTemplateBrowse As System.Windows.Forms.Button
    Private WithEvents butTarget As System.Windows.Forms.Button
    Private WithEvents butOpenTemplate As System.Windows.Forms.Button
    Private WithEvents butOpenFileTemplate As System.Windows.Forms.Button
    Private WithEvents TabControl1 As System.Windows.Forms.TabControl
    Private WithEvents TabFileExport As System.Windows.Forms.TabPage
    Private WithEvents TabSerialExport As System.Windows.Forms.TabPage
    Private WithEvents TabWebExport As System.Windows.Forms.TabPage
    Private WithEvents lbNetIP As System.Windows.Forms.Label
    Private WithEvents txNetIp As System.Windows.Forms.TextBox
End Class
