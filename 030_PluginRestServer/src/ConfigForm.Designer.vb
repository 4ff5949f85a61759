<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConfigForm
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
        Me.components = New System.ComponentModel.Container()
        Me.lbIP = New System.Windows.Forms.Label()
        Me.txIP = New System.Windows.Forms.TextBox()
        Me.grSettings = New System.Windows.Forms.GroupBox()
        Me.ckLog = New System.Windows.Forms.CheckBox()
        Me.ckAutoStart = New System.Windows.Forms.CheckBox()
        Me.txPassword = New System.Windows.Forms.TextBox()
        Me.lbPassword = New System.Windows.Forms.Label()
        Me.butSave = New System.Windows.Forms.Button()
        Me.butClose = New System.Windows.Forms.Button()
        Me.butStart = New System.Windows.Forms.Button()
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.topLabel = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.lsCommands = New System.Windows.Forms.ListBox()
        Me.grSettings.SuspendLayout
        Me.TabControl1.SuspendLayout
        Me.TabPage1.SuspendLayout
        Me.TabPage2.SuspendLayout
        Me.SuspendLayout
        '
        'lbIP
        '
        Me.lbIP.Location = New System.Drawing.Point(12, 19)
        Me.lbIP.Name = "lbIP"
        Me.lbIP.Size = New System.Drawing.Size(100, 18)
        Me.lbIP.TabIndex = 0
        Me.lbIP.Text = "Server URL:"
        Me.lbIP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '
        'txIP
        '
        Me.txIP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txIP.Location = New System.Drawing.Point(118, 19)
        Me.txIP.Name = "txIP"
        Me.txIP.Size = New System.Drawing.Size(194, 20)
        Me.txIP.TabIndex = 1
        '
        '
        'grSettings
        '
        Me.grSettings.Controls.Add(Me.ckLog)
        Me.grSettings.Controls.Add(Me.ckAutoStart)
        Me.grSettings.Controls.Add(Me.txPassword)
        Me.grSettings.Controls.Add(Me.lbPassword)
        Me.grSettings.Controls.Add(Me.txIP)
        Me.grSettings.Controls.Add(Me.lbIP)
        Me.grSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grSettings.Location = New System.Drawing.Point(3, 3)
        Me.grSettings.Name = "grSettings"
        Me.grSettings.Size = New System.Drawing.Size(349, 163)
        Me.grSettings.TabIndex = 4
        Me.grSettings.TabStop = false
        Me.grSettings.Text = "Server Settings"
        '
        'ckLog
        '
        Me.ckLog.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckLog.Location = New System.Drawing.Point(12, 127)
        Me.ckLog.Name = "ckLog"
        Me.ckLog.Size = New System.Drawing.Size(119, 24)
        Me.ckLog.TabIndex = 17
        Me.ckLog.Text = "Log Activity:"
        Me.ckLog.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckLog.UseVisualStyleBackColor = true
        '
        'ckAutoStart
        '
        Me.ckAutoStart.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckAutoStart.Location = New System.Drawing.Point(12, 97)
        Me.ckAutoStart.Name = "ckAutoStart"
        Me.ckAutoStart.Size = New System.Drawing.Size(119, 24)
        Me.ckAutoStart.TabIndex = 16
        Me.ckAutoStart.Text = "Auto Start:"
        Me.ckAutoStart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckAutoStart.UseVisualStyleBackColor = true
        '
        'txPassword
        '
        Me.txPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txPassword.Location = New System.Drawing.Point(118, 45)
        Me.txPassword.Name = "txPassword"
        Me.txPassword.Size = New System.Drawing.Size(194, 20)
        Me.txPassword.TabIndex = 15
        Me.txPassword.UseSystemPasswordChar = true
        '
        'lbPassword
        '
        Me.lbPassword.Location = New System.Drawing.Point(12, 45)
        Me.lbPassword.Name = "lbPassword"
        Me.lbPassword.Size = New System.Drawing.Size(100, 18)
        Me.lbPassword.TabIndex = 4
        Me.lbPassword.Text = "Password:"
        Me.lbPassword.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'butSave
        '
        Me.butSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.butSave.Location = New System.Drawing.Point(198, 247)
        Me.butSave.Name = "butSave"
        Me.butSave.Size = New System.Drawing.Size(75, 23)
        Me.butSave.TabIndex = 20
        Me.butSave.Text = "Save"
        Me.butSave.UseVisualStyleBackColor = true
        '
        'butClose
        '
        Me.butClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.butClose.Location = New System.Drawing.Point(279, 247)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(75, 23)
        Me.butClose.TabIndex = 25
        Me.butClose.Text = "Close"
        Me.butClose.UseVisualStyleBackColor = true
        '
        'butStart
        '
        Me.butStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.butStart.BackColor = System.Drawing.SystemColors.Control
        Me.butStart.Location = New System.Drawing.Point(12, 247)
        Me.butStart.Name = "butStart"
        Me.butStart.Size = New System.Drawing.Size(129, 23)
        Me.butStart.TabIndex = 26
        Me.butStart.Text = "Start"
        Me.butStart.UseVisualStyleBackColor = true
        '
        'timer1
        '
        Me.timer1.Enabled = true
        Me.timer1.Interval = 500
        '
        'topLabel
        '
        Me.topLabel.BackColor = System.Drawing.Color.Black
        Me.topLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.topLabel.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.topLabel.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.topLabel.Location = New System.Drawing.Point(0, 0)
        Me.topLabel.Name = "topLabel"
        Me.topLabel.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.topLabel.Size = New System.Drawing.Size(367, 40)
        Me.topLabel.TabIndex = 27
        Me.topLabel.Text = "REST Server Options"
        Me.topLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(3, 43)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(363, 195)
        Me.TabControl1.TabIndex = 28
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.grSettings)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(355, 169)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Settings"
        Me.TabPage1.UseVisualStyleBackColor = true
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lsCommands)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(355, 169)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Commands"
        Me.TabPage2.UseVisualStyleBackColor = true
        '
        'lsCommands
        '
        Me.lsCommands.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lsCommands.FormattingEnabled = true
        Me.lsCommands.Location = New System.Drawing.Point(3, 3)
        Me.lsCommands.Margin = New System.Windows.Forms.Padding(0)
        Me.lsCommands.Name = "lsCommands"
        Me.lsCommands.Size = New System.Drawing.Size(349, 163)
        Me.lsCommands.TabIndex = 0
        '
        'ConfigForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(367, 282)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.topLabel)
        Me.Controls.Add(Me.butStart)
        Me.Controls.Add(Me.butClose)
        Me.Controls.Add(Me.butSave)
        Me.MaximizeBox = false
        Me.Name = "ConfigForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Server Configuration"
        Me.TopMost = true
        Me.grSettings.ResumeLayout(false)
        Me.grSettings.PerformLayout
        Me.TabControl1.ResumeLayout(false)
        Me.TabPage1.ResumeLayout(false)
        Me.TabPage2.ResumeLayout(false)
        Me.ResumeLayout(false)
    End Sub
    Private ckAutoStart As System.Windows.Forms.CheckBox
    Private topLabel As System.Windows.Forms.Label
    Private WithEvents timer1 As System.Windows.Forms.Timer
    Private WithEvents butStart As System.Windows.Forms.Button
    Private grSettings As System.Windows.Forms.GroupBox
    Private WithEvents butSave As System.Windows.Forms.Button
    Private WithEvents butClose As System.Windows.Forms.Button
    Private lbPassword As System.Windows.Forms.Label
    Private txPassword As System.Windows.Forms.TextBox
    Private txIP As System.Windows.Forms.TextBox
    Private lbIP As System.Windows.Forms.Label
    Private WithEvents ckLog As System.Windows.Forms.CheckBox
    Private WithEvents TabControl1 As System.Windows.Forms.TabControl
    Private WithEvents TabPage1 As System.Windows.Forms.TabPage
    Private WithEvents TabPage2 As System.Windows.Forms.TabPage
    Private WithEvents lsCommands As System.Windows.Forms.ListBox
End Class
