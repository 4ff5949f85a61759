<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LoginForm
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LoginForm))
        Me.topLabel = New System.Windows.Forms.Label()
        Me.butLogin = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.txUsername = New System.Windows.Forms.TextBox()
        Me.lbUsername = New System.Windows.Forms.Label()
        Me.lbPassword = New System.Windows.Forms.Label()
        Me.txPassword = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.butCancel = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butUsers = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'topLabel
        '
        Me.topLabel.BackColor = System.Drawing.Color.Black
        Me.topLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.topLabel.Font = New System.Drawing.Font("Segoe UI Black", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.topLabel.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.topLabel.Location = New System.Drawing.Point(0, 0)
        Me.topLabel.Name = "topLabel"
        Me.topLabel.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.topLabel.Size = New System.Drawing.Size(480, 40)
        Me.topLabel.TabIndex = 534
        Me.topLabel.Text = "Please login in order to continue.."
        Me.topLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'butLogin
        '
        Me.butLogin.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butLogin.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butLogin.BorderHover = True
        Me.butLogin.BorderHoverColor = System.Drawing.Color.Black
        Me.butLogin.BorderNormal = True
        Me.butLogin.BorderNormalColor = System.Drawing.Color.Black
        Me.butLogin.BorderSelectedColor = System.Drawing.Color.Black
        Me.butLogin.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butLogin.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butLogin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butLogin.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butLogin.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.butLogin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butLogin.HoverColor1 = System.Drawing.Color.Gray
        Me.butLogin.HoverColor2 = System.Drawing.Color.Black
        Me.butLogin.HoverForeColor = System.Drawing.Color.White
        Me.butLogin.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butLogin.Location = New System.Drawing.Point(270, 167)
        Me.butLogin.Margin = New System.Windows.Forms.Padding(0, 0, 1, 0)
        Me.butLogin.Name = "butLogin"
        Me.butLogin.SelectedColor1 = System.Drawing.Color.Blue
        Me.butLogin.SelectedColor2 = System.Drawing.Color.Blue
        Me.butLogin.SelectedHoverColor1 = System.Drawing.Color.Blue
        Me.butLogin.SelectedHoverColor2 = System.Drawing.Color.Blue
        Me.butLogin.Size = New System.Drawing.Size(100, 30)
        Me.butLogin.TabIndex = 6
        Me.butLogin.Text = "Login"
        Me.butLogin.ToolTipActive = True
        Me.butLogin.ToolTipText = "Login to continue"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(10, 47)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(150, 150)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 537
        Me.PictureBox1.TabStop = False
        '
        'txUsername
        '
        Me.txUsername.Location = New System.Drawing.Point(169, 63)
        Me.txUsername.Name = "txUsername"
        Me.txUsername.Size = New System.Drawing.Size(302, 20)
        Me.txUsername.TabIndex = 1
        Me.txUsername.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbUsername
        '
        Me.lbUsername.AutoSize = True
        Me.lbUsername.Location = New System.Drawing.Point(166, 47)
        Me.lbUsername.Name = "lbUsername"
        Me.lbUsername.Size = New System.Drawing.Size(68, 13)
        Me.lbUsername.TabIndex = 3
        Me.lbUsername.Text = "Username:"
        '
        'lbPassword
        '
        Me.lbPassword.AutoSize = True
        Me.lbPassword.Location = New System.Drawing.Point(166, 99)
        Me.lbPassword.Name = "lbPassword"
        Me.lbPassword.Size = New System.Drawing.Size(70, 13)
        Me.lbPassword.TabIndex = 4
        Me.lbPassword.Text = "Password:"
        '
        'txPassword
        '
        Me.txPassword.Location = New System.Drawing.Point(169, 115)
        Me.txPassword.Name = "txPassword"
        Me.txPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txPassword.Size = New System.Drawing.Size(302, 20)
        Me.txPassword.TabIndex = 2
        Me.txPassword.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.butCancel)
        Me.Panel1.Controls.Add(Me.topLabel)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.txPassword)
        Me.Panel1.Controls.Add(Me.butLogin)
        Me.Panel1.Controls.Add(Me.lbUsername)
        Me.Panel1.Controls.Add(Me.txUsername)
        Me.Panel1.Controls.Add(Me.lbPassword)
        Me.Panel1.Controls.Add(Me.butUsers)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(482, 209)
        Me.Panel1.TabIndex = 542
        '
        'butCancel
        '
        Me.butCancel.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butCancel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butCancel.BorderHover = True
        Me.butCancel.BorderHoverColor = System.Drawing.Color.Black
        Me.butCancel.BorderNormal = True
        Me.butCancel.BorderNormalColor = System.Drawing.Color.Black
        Me.butCancel.BorderSelectedColor = System.Drawing.Color.Black
        Me.butCancel.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butCancel.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.butCancel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butCancel.HoverColor1 = System.Drawing.Color.Gray
        Me.butCancel.HoverColor2 = System.Drawing.Color.Black
        Me.butCancel.HoverForeColor = System.Drawing.Color.White
        Me.butCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butCancel.Location = New System.Drawing.Point(371, 167)
        Me.butCancel.Margin = New System.Windows.Forms.Padding(0)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.SelectedColor1 = System.Drawing.Color.Blue
        Me.butCancel.SelectedColor2 = System.Drawing.Color.Blue
        Me.butCancel.SelectedHoverColor1 = System.Drawing.Color.Blue
        Me.butCancel.SelectedHoverColor2 = System.Drawing.Color.Blue
        Me.butCancel.Size = New System.Drawing.Size(100, 30)
        Me.butCancel.TabIndex = 7
        Me.butCancel.Text = "Close"
        Me.butCancel.ToolTipActive = True
        Me.butCancel.ToolTipText = "Close Rivendell Rivendell"
        '
        'butUsers
        '
        Me.butUsers.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butUsers.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butUsers.BorderHover = True
        Me.butUsers.BorderHoverColor = System.Drawing.Color.Black
        Me.butUsers.BorderNormal = True
        Me.butUsers.BorderNormalColor = System.Drawing.Color.Black
        Me.butUsers.BorderSelectedColor = System.Drawing.Color.Black
        Me.butUsers.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butUsers.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butUsers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butUsers.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butUsers.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.butUsers.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butUsers.HoverColor1 = System.Drawing.Color.Gray
        Me.butUsers.HoverColor2 = System.Drawing.Color.Black
        Me.butUsers.HoverForeColor = System.Drawing.Color.White
        Me.butUsers.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butUsers.Location = New System.Drawing.Point(169, 167)
        Me.butUsers.Margin = New System.Windows.Forms.Padding(0)
        Me.butUsers.Name = "butUsers"
        Me.butUsers.SelectedColor1 = System.Drawing.Color.Blue
        Me.butUsers.SelectedColor2 = System.Drawing.Color.Blue
        Me.butUsers.SelectedHoverColor1 = System.Drawing.Color.Blue
        Me.butUsers.SelectedHoverColor2 = System.Drawing.Color.Blue
        Me.butUsers.Size = New System.Drawing.Size(100, 30)
        Me.butUsers.TabIndex = 538
        Me.butUsers.Text = "Users"
        Me.butUsers.ToolTipActive = True
        Me.butUsers.ToolTipText = "Close Rivendell Rivendell"
        '
        'LoginForm
        '
        Me.AcceptButton = Me.butLogin
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(482, 209)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LoginForm"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Actions"
        Me.TopMost = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
