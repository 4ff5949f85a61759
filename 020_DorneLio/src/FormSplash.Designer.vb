<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSplash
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSplash))
        Me.SplashLabel = New System.Windows.Forms.Label()
        Me.lbVersion = New System.Windows.Forms.Label()
        Me.lbAuthor = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'SplashLabel
        '
        Me.SplashLabel.BackColor = System.Drawing.Color.Black
        Me.SplashLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplashLabel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SplashLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.SplashLabel.ForeColor = System.Drawing.Color.White
        Me.SplashLabel.Location = New System.Drawing.Point(0, 319)
        Me.SplashLabel.Name = "SplashLabel"
        Me.SplashLabel.Padding = New System.Windows.Forms.Padding(5)
        Me.SplashLabel.Size = New System.Drawing.Size(550, 31)
        Me.SplashLabel.TabIndex = 0
        Me.SplashLabel.Text = "Loading application, please wait..."
        Me.SplashLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbVersion
        '
        Me.lbVersion.BackColor = System.Drawing.Color.Transparent
        Me.lbVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbVersion.ForeColor = System.Drawing.Color.Black
        Me.lbVersion.Location = New System.Drawing.Point(409, 5)
        Me.lbVersion.Name = "lbVersion"
        Me.lbVersion.Size = New System.Drawing.Size(137, 23)
        Me.lbVersion.TabIndex = 1
        Me.lbVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbAuthor
        '
        Me.lbAuthor.BackColor = System.Drawing.Color.Transparent
        Me.lbAuthor.Location = New System.Drawing.Point(6, 2)
        Me.lbAuthor.Name = "lbAuthor"
        Me.lbAuthor.Size = New System.Drawing.Size(226, 35)
        Me.lbAuthor.TabIndex = 2
        Me.lbAuthor.Text = "2009-2013, All rights reserved, Jordan Example" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "http://www.stationsoft.example"
        Me.lbAuthor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FormSplash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(550, 350)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbAuthor)
        Me.Controls.Add(Me.lbVersion)
        Me.Controls.Add(Me.SplashLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormSplash"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.Color.Fuchsia
        Me.ResumeLayout(False)

    End Sub
    Public SplashLabel As System.Windows.Forms.Label
    Private lbVersion As System.Windows.Forms.Label
    Private lbAuthor As System.Windows.Forms.Label
End Class
