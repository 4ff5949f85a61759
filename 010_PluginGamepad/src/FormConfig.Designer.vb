Partial Class FormConfig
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
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormConfig))
        Me.topLabel = New System.Windows.Forms.Label()
        Me.grOptions = New System.Windows.Forms.GroupBox()
        Me.lbOutput = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lb10 = New System.Windows.Forms.Label()
        Me.lb9 = New System.Windows.Forms.Label()
        Me.lb8 = New System.Windows.Forms.Label()
        Me.lb7 = New System.Windows.Forms.Label()
        Me.lb6 = New System.Windows.Forms.Label()
        Me.lb5 = New System.Windows.Forms.Label()
        Me.lb4 = New System.Windows.Forms.Label()
        Me.lb3 = New System.Windows.Forms.Label()
        Me.lb2 = New System.Windows.Forms.Label()
        Me.lb1 = New System.Windows.Forms.Label()
        Me.lbRight = New System.Windows.Forms.Label()
        Me.lbLeft = New System.Windows.Forms.Label()
        Me.lbDown = New System.Windows.Forms.Label()
        Me.cb10 = New System.Windows.Forms.ComboBox()
        Me.cb9 = New System.Windows.Forms.ComboBox()
        Me.cb8 = New System.Windows.Forms.ComboBox()
        Me.cb7 = New System.Windows.Forms.ComboBox()
        Me.cb6 = New System.Windows.Forms.ComboBox()
        Me.cb5 = New System.Windows.Forms.ComboBox()
        Me.cb4 = New System.Windows.Forms.ComboBox()
        Me.cb3 = New System.Windows.Forms.ComboBox()
        Me.cb2 = New System.Windows.Forms.ComboBox()
        Me.cb1 = New System.Windows.Forms.ComboBox()
        Me.cbright = New System.Windows.Forms.ComboBox()
        Me.cbleft = New System.Windows.Forms.ComboBox()
        Me.cbdown = New System.Windows.Forms.ComboBox()
        Me.cbup = New System.Windows.Forms.ComboBox()
        Me.lbUP = New System.Windows.Forms.Label()
        Me.butOK = New System.Windows.Forms.Button()
        Me.butRestart = New System.Windows.Forms.Button()
        Me.grOptions.SuspendLayout()
        Me.SuspendLayout()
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
        Me.topLabel.Size = New System.Drawing.Size(413, 40)
        Me.topLabel.TabIndex = 29
        Me.topLabel.Text = "Setup"
        Me.topLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grOptions
        '
        Me.grOptions.Controls.Add(Me.lbOutput)
        Me.grOptions.Controls.Add(Me.Label1)
        Me.grOptions.Controls.Add(Me.lb10)
        Me.grOptions.Controls.Add(Me.lb9)
        Me.grOptions.Controls.Add(Me.lb8)
        Me.grOptions.Controls.Add(Me.lb7)
        Me.grOptions.Controls.Add(Me.lb6)
        Me.grOptions.Controls.Add(Me.lb5)
        Me.grOptions.Controls.Add(Me.lb4)
        Me.grOptions.Controls.Add(Me.lb3)
        Me.grOptions.Controls.Add(Me.lb2)
        Me.grOptions.Controls.Add(Me.lb1)
        Me.grOptions.Controls.Add(Me.lbRight)
        Me.grOptions.Controls.Add(Me.lbLeft)
        Me.grOptions.Controls.Add(Me.lbDown)
        Me.grOptions.Controls.Add(Me.cb10)
        Me.grOptions.Controls.Add(Me.cb9)
        Me.grOptions.Controls.Add(Me.cb8)
        Me.grOptions.Controls.Add(Me.cb7)
        Me.grOptions.Controls.Add(Me.cb6)
        Me.grOptions.Controls.Add(Me.cb5)
        Me.grOptions.Controls.Add(Me.cb4)
        Me.grOptions.Controls.Add(Me.cb3)
        Me.grOptions.Controls.Add(Me.cb2)
        Me.grOptions.Controls.Add(Me.cb1)
        Me.grOptions.Controls.Add(Me.cbright)
        Me.grOptions.Controls.Add(Me.cbleft)
        Me.grOptions.Controls.Add(Me.cbdown)
        Me.grOptions.Controls.Add(Me.cbup)
        Me.grOptions.Controls.Add(Me.lbUP)
        Me.grOptions.Location = New System.Drawing.Point(12, 51)
        Me.grOptions.Name = "grOptions"
        Me.grOptions.Size = New System.Drawing.Size(389, 426)
        Me.grOptions.TabIndex = 30
        Me.grOptions.TabStop = False
        Me.grOptions.Text = "Options"
        '
        'lbOutput
        '
        Me.lbOutput.BackColor = System.Drawing.Color.Black
        Me.lbOutput.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbOutput.ForeColor = System.Drawing.Color.White
        Me.lbOutput.Location = New System.Drawing.Point(100, 16)
        Me.lbOutput.Name = "lbOutput"
        Me.lbOutput.Size = New System.Drawing.Size(277, 23)
        Me.lbOutput.TabIndex = 40
        Me.lbOutput.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 23)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "BUTTON TEST:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb10
        '
        Me.lb10.Location = New System.Drawing.Point(6, 394)
        Me.lb10.Name = "lb10"
        Me.lb10.Size = New System.Drawing.Size(88, 23)
        Me.lb10.TabIndex = 38
        Me.lb10.Text = "9"
        Me.lb10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb9
        '
        Me.lb9.Location = New System.Drawing.Point(6, 367)
        Me.lb9.Name = "lb9"
        Me.lb9.Size = New System.Drawing.Size(88, 23)
        Me.lb9.TabIndex = 37
        Me.lb9.Text = "8"
        Me.lb9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb8
        '
        Me.lb8.Location = New System.Drawing.Point(6, 340)
        Me.lb8.Name = "lb8"
        Me.lb8.Size = New System.Drawing.Size(88, 23)
        Me.lb8.TabIndex = 36
        Me.lb8.Text = "7"
        Me.lb8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb7
        '
        Me.lb7.Location = New System.Drawing.Point(6, 313)
        Me.lb7.Name = "lb7"
        Me.lb7.Size = New System.Drawing.Size(88, 23)
        Me.lb7.TabIndex = 35
        Me.lb7.Text = "6"
        Me.lb7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb6
        '
        Me.lb6.Location = New System.Drawing.Point(6, 286)
        Me.lb6.Name = "lb6"
        Me.lb6.Size = New System.Drawing.Size(88, 23)
        Me.lb6.TabIndex = 34
        Me.lb6.Text = "5"
        Me.lb6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb5
        '
        Me.lb5.Location = New System.Drawing.Point(6, 259)
        Me.lb5.Name = "lb5"
        Me.lb5.Size = New System.Drawing.Size(88, 23)
        Me.lb5.TabIndex = 33
        Me.lb5.Text = "4"
        Me.lb5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb4
        '
        Me.lb4.Location = New System.Drawing.Point(6, 232)
        Me.lb4.Name = "lb4"
        Me.lb4.Size = New System.Drawing.Size(88, 23)
        Me.lb4.TabIndex = 32
        Me.lb4.Text = "3"
        Me.lb4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb3
        '
        Me.lb3.Location = New System.Drawing.Point(6, 205)
        Me.lb3.Name = "lb3"
        Me.lb3.Size = New System.Drawing.Size(88, 23)
        Me.lb3.TabIndex = 31
        Me.lb3.Text = "2"
        Me.lb3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb2
        '
        Me.lb2.Location = New System.Drawing.Point(6, 178)
        Me.lb2.Name = "lb2"
        Me.lb2.Size = New System.Drawing.Size(88, 23)
        Me.lb2.TabIndex = 30
        Me.lb2.Text = "1"
        Me.lb2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb1
        '
        Me.lb1.Location = New System.Drawing.Point(6, 151)
        Me.lb1.Name = "lb1"
        Me.lb1.Size = New System.Drawing.Size(88, 23)
        Me.lb1.TabIndex = 29
        Me.lb1.Text = "0"
        Me.lb1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbRight
        '
        Me.lbRight.Location = New System.Drawing.Point(6, 126)
        Me.lbRight.Name = "lbRight"
        Me.lbRight.Size = New System.Drawing.Size(88, 23)
        Me.lbRight.TabIndex = 28
        Me.lbRight.Text = "RIGHT"
        Me.lbRight.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbLeft
        '
        Me.lbLeft.Location = New System.Drawing.Point(6, 97)
        Me.lbLeft.Name = "lbLeft"
        Me.lbLeft.Size = New System.Drawing.Size(88, 23)
        Me.lbLeft.TabIndex = 27
        Me.lbLeft.Text = "LEFT"
        Me.lbLeft.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbDown
        '
        Me.lbDown.Location = New System.Drawing.Point(6, 70)
        Me.lbDown.Name = "lbDown"
        Me.lbDown.Size = New System.Drawing.Size(88, 23)
        Me.lbDown.TabIndex = 26
        Me.lbDown.Text = "DOWN"
        Me.lbDown.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cb10
        '
        Me.cb10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb10.FormattingEnabled = True
        Me.cb10.Location = New System.Drawing.Point(100, 396)
        Me.cb10.Name = "cb10"
        Me.cb10.Size = New System.Drawing.Size(277, 21)
        Me.cb10.TabIndex = 25
        '
        'cb9
        '
        Me.cb9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb9.FormattingEnabled = True
        Me.cb9.Location = New System.Drawing.Point(100, 369)
        Me.cb9.Name = "cb9"
        Me.cb9.Size = New System.Drawing.Size(277, 21)
        Me.cb9.TabIndex = 24
        '
        'cb8
        '
        Me.cb8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb8.FormattingEnabled = True
        Me.cb8.Location = New System.Drawing.Point(100, 342)
        Me.cb8.Name = "cb8"
        Me.cb8.Size = New System.Drawing.Size(277, 21)
        Me.cb8.TabIndex = 23
        '
        'cb7
        '
        Me.cb7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb7.FormattingEnabled = True
        Me.cb7.Location = New System.Drawing.Point(100, 315)
        Me.cb7.Name = "cb7"
        Me.cb7.Size = New System.Drawing.Size(277, 21)
        Me.cb7.TabIndex = 22
        '
        'cb6
        '
        Me.cb6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb6.FormattingEnabled = True
        Me.cb6.Location = New System.Drawing.Point(100, 288)
        Me.cb6.Name = "cb6"
        Me.cb6.Size = New System.Drawing.Size(277, 21)
        Me.cb6.TabIndex = 21
        '
        'cb5
        '
        Me.cb5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb5.FormattingEnabled = True
        Me.cb5.Location = New System.Drawing.Point(100, 261)
        Me.cb5.Name = "cb5"
        Me.cb5.Size = New System.Drawing.Size(277, 21)
        Me.cb5.TabIndex = 20
        '
        'cb4
        '
        Me.cb4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb4.FormattingEnabled = True
        Me.cb4.Location = New System.Drawing.Point(100, 234)
        Me.cb4.Name = "cb4"
        Me.cb4.Size = New System.Drawing.Size(277, 21)
        Me.cb4.TabIndex = 19
        '
        'cb3
        '
        Me.cb3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb3.FormattingEnabled = True
        Me.cb3.Location = New System.Drawing.Point(100, 207)
        Me.cb3.Name = "cb3"
        Me.cb3.Size = New System.Drawing.Size(277, 21)
        Me.cb3.TabIndex = 18
        '
        'cb2
        '
        Me.cb2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb2.FormattingEnabled = True
        Me.cb2.Location = New System.Drawing.Point(100, 180)
        Me.cb2.Name = "cb2"
        Me.cb2.Size = New System.Drawing.Size(277, 21)
        Me.cb2.TabIndex = 17
        '
        'cb1
        '
        Me.cb1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb1.FormattingEnabled = True
        Me.cb1.Location = New System.Drawing.Point(100, 153)
        Me.cb1.Name = "cb1"
        Me.cb1.Size = New System.Drawing.Size(277, 21)
        Me.cb1.TabIndex = 16
        '
        'cbright
        '
        Me.cbright.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbright.FormattingEnabled = True
        Me.cbright.Location = New System.Drawing.Point(100, 126)
        Me.cbright.Name = "cbright"
        Me.cbright.Size = New System.Drawing.Size(277, 21)
        Me.cbright.TabIndex = 15
        '
        'cbleft
        '
        Me.cbleft.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbleft.FormattingEnabled = True
        Me.cbleft.Location = New System.Drawing.Point(100, 99)
        Me.cbleft.Name = "cbleft"
        Me.cbleft.Size = New System.Drawing.Size(277, 21)
        Me.cbleft.TabIndex = 14
        '
        'cbdown
        '
        Me.cbdown.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbdown.FormattingEnabled = True
        Me.cbdown.Location = New System.Drawing.Point(100, 72)
        Me.cbdown.Name = "cbdown"
        Me.cbdown.Size = New System.Drawing.Size(277, 21)
        Me.cbdown.TabIndex = 13
        '
        'cbup
        '
        Me.cbup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbup.FormattingEnabled = True
        Me.cbup.Location = New System.Drawing.Point(100, 45)
        Me.cbup.Name = "cbup"
        Me.cbup.Size = New System.Drawing.Size(277, 21)
        Me.cbup.TabIndex = 12
        '
        'lbUP
        '
        Me.lbUP.Location = New System.Drawing.Point(6, 43)
        Me.lbUP.Name = "lbUP"
        Me.lbUP.Size = New System.Drawing.Size(88, 23)
        Me.lbUP.TabIndex = 11
        Me.lbUP.Text = "UP"
        Me.lbUP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'butOK
        '
        Me.butOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butOK.Location = New System.Drawing.Point(310, 492)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(91, 23)
        Me.butOK.TabIndex = 31
        Me.butOK.Text = "OK"
        Me.butOK.UseVisualStyleBackColor = True
        '
        'butRestart
        '
        Me.butRestart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butRestart.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butRestart.Location = New System.Drawing.Point(12, 492)
        Me.butRestart.Name = "butRestart"
        Me.butRestart.Size = New System.Drawing.Size(91, 23)
        Me.butRestart.TabIndex = 32
        Me.butRestart.Text = "RESTART"
        Me.butRestart.UseVisualStyleBackColor = True
        '
        'FormConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.butOK
        Me.ClientSize = New System.Drawing.Size(413, 529)
        Me.Controls.Add(Me.butRestart)
        Me.Controls.Add(Me.butOK)
        Me.Controls.Add(Me.grOptions)
        Me.Controls.Add(Me.topLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gamepad Setup"
        Me.grOptions.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents butOK As System.Windows.Forms.Button
    Private grOptions As System.Windows.Forms.GroupBox
    Private topLabel As System.Windows.Forms.Label
    Private WithEvents lb10 As System.Windows.Forms.Label
    Private WithEvents lb9 As System.Windows.Forms.Label
    Private WithEvents lb8 As System.Windows.Forms.Label
    Private WithEvents lb7 As System.Windows.Forms.Label
    Private WithEvents lb6 As System.Windows.Forms.Label
    Private WithEvents lb5 As System.Windows.Forms.Label
    Private WithEvents lb4 As System.Windows.Forms.Label
    Private WithEvents lb3 As System.Windows.Forms.Label
    Private WithEvents lb2 As System.Windows.Forms.Label
    Private WithEvents lb1 As System.Windows.Forms.Label
    Private WithEvents lbRight As System.Windows.Forms.Label
    Private WithEvents lbLeft As System.Windows.Forms.Label
    Private WithEvents lbDown As System.Windows.Forms.Label
    Private WithEvents cb10 As System.Windows.Forms.ComboBox
    Private WithEvents cb9 As System.Windows.Forms.ComboBox
    Private WithEvents cb8 As System.Windows.Forms.ComboBox
    Private WithEvents cb7 As System.Windows.Forms.ComboBox
    Private WithEvents cb6 As System.Windows.Forms.ComboBox
    Private WithEvents cb5 As System.Windows.Forms.ComboBox
    Private WithEvents cb4 As System.Windows.Forms.ComboBox
    Private WithEvents cb3 As System.Windows.Forms.ComboBox
    Private WithEvents cb2 As System.Windows.Forms.ComboBox
    Private WithEvents cb1 As System.Windows.Forms.ComboBox
    Private WithEvents cbright As System.Windows.Forms.ComboBox
    Private WithEvents cbleft As System.Windows.Forms.ComboBox
    Private WithEvents cbdown As System.Windows.Forms.ComboBox
    Private WithEvents cbup As System.Windows.Forms.ComboBox
    Private WithEvents lbUP As System.Windows.Forms.Label
    Private WithEvents lbOutput As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents butRestart As System.Windows.Forms.Button
End Class
