<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormWinCarts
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
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormWinCarts))
		Me.notifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
		Me.SuspendLayout()
		'
		'notifyIcon1
		'
		Me.notifyIcon1.BalloonTipText = "Cart Players"
		Me.notifyIcon1.Icon = CType(resources.GetObject("notifyIcon1.Icon"), System.Drawing.Icon)
		Me.notifyIcon1.Text = "Cart Players"
		Me.notifyIcon1.Visible = True
		AddHandler Me.notifyIcon1.MouseClick, AddressOf Me.NotifyIcon1MouseClick
		'
		'FormWinCarts
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(794, 572)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Name = "FormWinCarts"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Cart Players"
		Me.TopMost = True
		AddHandler FormClosing, AddressOf Me.FormWinCartsFormClosing
		Me.ResumeLayout(False)

	End Sub
	Private notifyIcon1 As System.Windows.Forms.NotifyIcon
End Class
