Partial Class FormVerifySongs
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Designer variable used to keep track of non-visual components.
	''' </summary>
	Private components As System.ComponentModel.IContainer
	Private lbInstructions As System.Windows.Forms.Label
	Private timer2 As System.Windows.Forms.Timer
	Private lbInfo As System.Windows.Forms.Label
	Private bClose As System.Windows.Forms.Button
	Private prBar1 As System.Windows.Forms.ProgressBar
	Private timer1 As System.Windows.Forms.Timer
	
	''' <summary>
	''' Disposes resources used by the form.
	''' </summary>
	''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
	Protected Overrides Sub Dispose(disposing As Boolean)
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
		Me.components = New System.ComponentModel.Container()
		Me.timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.prBar1 = New System.Windows.Forms.ProgressBar()
		Me.lbInstructions = New System.Windows.Forms.Label()
		Me.lbInfo = New System.Windows.Forms.Label()
		Me.timer2 = New System.Windows.Forms.Timer(Me.components)
		Me.bClose = New System.Windows.Forms.Button()
		Me.SuspendLayout
		'
		'timer1
		'
		AddHandler Me.timer1.Tick, AddressOf Me.Timer1Tick
		'
		'prBar1
		'
		Me.prBar1.Location = New System.Drawing.Point(8, 70)
		Me.prBar1.Margin = New System.Windows.Forms.Padding(0)
		Me.prBar1.Name = "prBar1"
		Me.prBar1.Size = New System.Drawing.Size(352, 17)
		Me.prBar1.TabIndex = 3
		'
		'lbInstructions
		'
		Me.lbInstructions.Location = New System.Drawing.Point(8, 6)
		Me.lbInstructions.Margin = New System.Windows.Forms.Padding(0)
		Me.lbInstructions.Name = "lbInstructions"
		Me.lbInstructions.Size = New System.Drawing.Size(352, 56)
		Me.lbInstructions.TabIndex = 4
		Me.lbInstructions.Text = "This will disable all invalid songs which have been moved or deleted from original path!" &Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Later you can re-locate or delete these files using Tracks"& _ 
		" Manager."
		Me.lbInstructions.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lbInfo
		'
		Me.lbInfo.Location = New System.Drawing.Point(8, 98)
		Me.lbInfo.Name = "lbInfo"
		Me.lbInfo.Size = New System.Drawing.Size(238, 30)
		Me.lbInfo.TabIndex = 6
		Me.lbInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'timer2
		'
		Me.timer2.Interval = 1000
		AddHandler Me.timer2.Tick, AddressOf Me.Timer2Tick
		'
		'bClose
		'
		Me.bClose.Location = New System.Drawing.Point(252, 101)
		Me.bClose.Name = "bClose"
		Me.bClose.Size = New System.Drawing.Size(108, 25)
		Me.bClose.TabIndex = 525
		Me.bClose.Text = "Close"
		Me.bClose.UseVisualStyleBackColor = true
		AddHandler Me.bClose.Click, AddressOf Me.BCloseClick
		'
		'FormVerifySongs
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(369, 138)
		Me.Controls.Add(Me.bClose)
		Me.Controls.Add(Me.lbInfo)
		Me.Controls.Add(Me.lbInstructions)
		Me.Controls.Add(Me.prBar1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.MaximizeBox = false
		Me.Name = "FormVerifySongs"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = " Verify Songs"
		Me.TopMost = true
		AddHandler Me.Load, AddressOf Me.FormVerifySongsLoad
		Me.ResumeLayout(false)
	End Sub
End Class
