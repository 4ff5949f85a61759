<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class CartButtonControl
	Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()>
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
	<System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.pBar = New SPB.SmoothProgressBar
        Me.butPlay = New garraVan.Evritec.Forms.Controls.HoverGradientButton
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.crtMenuLoad = New System.Windows.Forms.ToolStripMenuItem
        Me.crtMenuClear = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.crtMenuColor = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pBar
        '
        Me.pBar.BackColor1 = System.Drawing.Color.Black
        Me.pBar.BackColor2 = System.Drawing.Color.Black
        Me.pBar.BackGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.pBar.BarColor1 = System.Drawing.Color.GreenYellow
        Me.pBar.BarColor2 = System.Drawing.Color.Red
        Me.pBar.BarColorStyle = SPB.SmoothProgressBar.ColorStyle.Smooth
        Me.pBar.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.pBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pBar.Location = New System.Drawing.Point(0, 67)
        Me.pBar.Margin = New System.Windows.Forms.Padding(0)
        Me.pBar.Name = "pBar"
        Me.pBar.Size = New System.Drawing.Size(150, 3)
        Me.pBar.TabIndex = 0
        '
        'butPlay
        '
        Me.butPlay.AccessibleName = "Play Cart"
        Me.butPlay.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butPlay.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butPlay.BorderHover = True
        Me.butPlay.BorderHoverColor = System.Drawing.Color.Black
        Me.butPlay.BorderNormal = True
        Me.butPlay.BorderNormalColor = System.Drawing.Color.Black
        Me.butPlay.BorderSelectedColor = System.Drawing.Color.Black
        Me.butPlay.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butPlay.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butPlay.ContextMenuStrip = Me.ContextMenuStrip1
        Me.butPlay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butPlay.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butPlay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butPlay.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butPlay.ForeColor = System.Drawing.Color.White
        Me.butPlay.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butPlay.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butPlay.Location = New System.Drawing.Point(0, 0)
        Me.butPlay.Margin = New System.Windows.Forms.Padding(0)
        Me.butPlay.Name = "butPlay"
        Me.butPlay.SelectedColor1 = System.Drawing.Color.DarkGreen
        Me.butPlay.SelectedColor2 = System.Drawing.Color.ForestGreen
        Me.butPlay.SelectedHoverColor1 = System.Drawing.Color.DarkGreen
        Me.butPlay.SelectedHoverColor2 = System.Drawing.Color.YellowGreen
        Me.butPlay.Size = New System.Drawing.Size(150, 67)
        Me.butPlay.TabIndex = 587
        Me.butPlay.Text = "---"
        Me.butPlay.ToolTipActive = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.crtMenuLoad, Me.crtMenuClear, Me.ToolStripSeparator1, Me.crtMenuColor})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(104, 76)
        '
        'crtMenuLoad
        '
        Me.crtMenuLoad.Image = My.Resources.Resources._16x16Add
        Me.crtMenuLoad.Name = "crtMenuLoad"
        Me.crtMenuLoad.Size = New System.Drawing.Size(103, 22)
        Me.crtMenuLoad.Text = "Load"
        '
        'crtMenuClear
        '
        Me.crtMenuClear.Image = My.Resources.Resources._16x16Close
        Me.crtMenuClear.Name = "crtMenuClear"
        Me.crtMenuClear.Size = New System.Drawing.Size(103, 22)
        Me.crtMenuClear.Text = "Clear"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(100, 6)
        '
        'crtMenuColor
        '
        Me.crtMenuColor.Image = My.Resources.Resources.ball_yellow
        Me.crtMenuColor.Name = "crtMenuColor"
        Me.crtMenuColor.Size = New System.Drawing.Size(103, 22)
        Me.crtMenuColor.Text = "Color"
        '
        'CartButtonControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.Controls.Add(Me.butPlay)
        Me.Controls.Add(Me.pBar)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "CartButtonControl"
        Me.Size = New System.Drawing.Size(150, 70)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents butPlay As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private pBar As SPB.SmoothProgressBar
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents crtMenuLoad As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents crtMenuClear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents crtMenuColor As System.Windows.Forms.ToolStripMenuItem

End Class
