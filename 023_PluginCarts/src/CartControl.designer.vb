Partial Class CartControl
	Inherits System.Windows.Forms.UserControl
	
	'UserControl overrides dispose to clean up the component list.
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CartControl))
		Me.tableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
		Me.butDelete = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
		Me.butContinuous = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
		Me.butStop = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
		Me.butFade = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
		Me.butSave = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
		Me.cbCarts = New System.Windows.Forms.ComboBox()
		Me.SweepersPanel = New System.Windows.Forms.Panel()
		Me.cartsTips = New System.Windows.Forms.ToolTip(Me.components)
		Me.butPrevious = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
		Me.butNext = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
		Me.PanelStatus = New System.Windows.Forms.Panel()
		Me.lbCartName = New System.Windows.Forms.Label()
		Me.tableLayoutPanel1.SuspendLayout()
		Me.PanelStatus.SuspendLayout()
		Me.SuspendLayout()
		'
		'tableLayoutPanel1
		'
		Me.tableLayoutPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(32,Byte),Integer), CType(CType(41,Byte),Integer), CType(CType(47,Byte),Integer))
		Me.tableLayoutPanel1.ColumnCount = 8
		Me.tableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50!))
		Me.tableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50!))
		Me.tableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50!))
		Me.tableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100!))
		Me.tableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50!))
		Me.tableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50!))
		Me.tableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50!))
		Me.tableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50!))
		Me.tableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20!))
		Me.tableLayoutPanel1.Controls.Add(Me.butNext, 4, 0)
		Me.tableLayoutPanel1.Controls.Add(Me.butPrevious, 2, 0)
		Me.tableLayoutPanel1.Controls.Add(Me.butDelete, 1, 0)
		Me.tableLayoutPanel1.Controls.Add(Me.butContinuous, 6, 0)
		Me.tableLayoutPanel1.Controls.Add(Me.butStop, 7, 0)
		Me.tableLayoutPanel1.Controls.Add(Me.butFade, 5, 0)
		Me.tableLayoutPanel1.Controls.Add(Me.butSave, 0, 0)
		Me.tableLayoutPanel1.Controls.Add(Me.PanelStatus, 3, 0)
		Me.tableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.tableLayoutPanel1.Location = New System.Drawing.Point(0, 355)
		Me.tableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
		Me.tableLayoutPanel1.Name = "tableLayoutPanel1"
		Me.tableLayoutPanel1.RowCount = 1
		Me.tableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100!))
		Me.tableLayoutPanel1.Size = New System.Drawing.Size(600, 45)
		Me.tableLayoutPanel1.TabIndex = 463
		'
		'butDelete
		'
		Me.butDelete.AccessibleDescription = "Delete current cart set"
		Me.butDelete.AccessibleName = "Delete"
		Me.butDelete.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87,Byte),Integer), CType(CType(95,Byte),Integer), CType(CType(102,Byte),Integer))
		Me.butDelete.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(69,Byte),Integer))
		Me.butDelete.BorderHover = true
		Me.butDelete.BorderHoverColor = System.Drawing.Color.Black
		Me.butDelete.BorderNormal = true
		Me.butDelete.BorderNormalColor = System.Drawing.Color.Black
		Me.butDelete.BorderSelectedColor = System.Drawing.Color.Black
		Me.butDelete.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68,Byte),Integer), CType(CType(74,Byte),Integer), CType(CType(81,Byte),Integer))
		Me.butDelete.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(69,Byte),Integer))
		Me.butDelete.Cursor = System.Windows.Forms.Cursors.Hand
		Me.butDelete.DialogResult = System.Windows.Forms.DialogResult.None
		Me.butDelete.Dock = System.Windows.Forms.DockStyle.Fill
		Me.butDelete.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
		Me.butDelete.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186,Byte),Integer), CType(CType(197,Byte),Integer), CType(CType(205,Byte),Integer))
		Me.butDelete.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88,Byte),Integer), CType(CType(96,Byte),Integer), CType(CType(103,Byte),Integer))
		Me.butDelete.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98,Byte),Integer), CType(CType(106,Byte),Integer), CType(CType(115,Byte),Integer))
		Me.butDelete.Image = My.Resources.Resources._16x16Close
		Me.butDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.butDelete.Location = New System.Drawing.Point(50, 0)
		Me.butDelete.Margin = New System.Windows.Forms.Padding(0)
		Me.butDelete.Name = "butDelete"
		Me.butDelete.SelectedColor1 = System.Drawing.Color.OrangeRed
		Me.butDelete.SelectedColor2 = System.Drawing.Color.Coral
		Me.butDelete.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer), CType(CType(0,Byte),Integer))
		Me.butDelete.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer))
		Me.butDelete.Size = New System.Drawing.Size(50, 45)
		Me.butDelete.TabIndex = 465
		Me.cartsTips.SetToolTip(Me.butDelete, "Delete Cart")
		Me.butDelete.ToolTipActive = true
		Me.butDelete.ToolTipText = "Delete Cart"
		'
		'butContinuous
		'
		Me.butContinuous.AccessibleName = "Single Play"
		Me.butContinuous.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87,Byte),Integer), CType(CType(95,Byte),Integer), CType(CType(102,Byte),Integer))
		Me.butContinuous.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(69,Byte),Integer))
		Me.butContinuous.BorderHover = true
		Me.butContinuous.BorderHoverColor = System.Drawing.Color.Black
		Me.butContinuous.BorderNormal = true
		Me.butContinuous.BorderNormalColor = System.Drawing.Color.Black
		Me.butContinuous.BorderSelectedColor = System.Drawing.Color.Black
		Me.butContinuous.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.ToggleButton
		Me.butContinuous.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68,Byte),Integer), CType(CType(74,Byte),Integer), CType(CType(81,Byte),Integer))
		Me.butContinuous.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(69,Byte),Integer))
		Me.butContinuous.Cursor = System.Windows.Forms.Cursors.Hand
		Me.butContinuous.DialogResult = System.Windows.Forms.DialogResult.None
		Me.butContinuous.Dock = System.Windows.Forms.DockStyle.Fill
		Me.butContinuous.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
		Me.butContinuous.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186,Byte),Integer), CType(CType(197,Byte),Integer), CType(CType(205,Byte),Integer))
		Me.butContinuous.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88,Byte),Integer), CType(CType(96,Byte),Integer), CType(CType(103,Byte),Integer))
		Me.butContinuous.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98,Byte),Integer), CType(CType(106,Byte),Integer), CType(CType(115,Byte),Integer))
		Me.butContinuous.Image = My.Resources.Resources.stop_16
		Me.butContinuous.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.butContinuous.Location = New System.Drawing.Point(500, 0)
		Me.butContinuous.Margin = New System.Windows.Forms.Padding(0)
		Me.butContinuous.Name = "butContinuous"
		Me.butContinuous.SelectedColor1 = System.Drawing.Color.OrangeRed
		Me.butContinuous.SelectedColor2 = System.Drawing.Color.Coral
		Me.butContinuous.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer), CType(CType(0,Byte),Integer))
		Me.butContinuous.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer))
		Me.butContinuous.Size = New System.Drawing.Size(50, 45)
		Me.butContinuous.TabIndex = 464
		Me.cartsTips.SetToolTip(Me.butContinuous, "Play one at a time")
		Me.butContinuous.ToolTipActive = true
		Me.butContinuous.ToolTipText = "Play one at a time"
		'
		'butStop
		'
		Me.butStop.AccessibleName = "Stop Cart"
		Me.butStop.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87,Byte),Integer), CType(CType(95,Byte),Integer), CType(CType(102,Byte),Integer))
		Me.butStop.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(69,Byte),Integer))
		Me.butStop.BorderHover = true
		Me.butStop.BorderHoverColor = System.Drawing.Color.Black
		Me.butStop.BorderNormal = true
		Me.butStop.BorderNormalColor = System.Drawing.Color.Black
		Me.butStop.BorderSelectedColor = System.Drawing.Color.Black
		Me.butStop.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68,Byte),Integer), CType(CType(74,Byte),Integer), CType(CType(81,Byte),Integer))
		Me.butStop.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(69,Byte),Integer))
		Me.butStop.Cursor = System.Windows.Forms.Cursors.Hand
		Me.butStop.DialogResult = System.Windows.Forms.DialogResult.None
		Me.butStop.Dock = System.Windows.Forms.DockStyle.Fill
		Me.butStop.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
		Me.butStop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186,Byte),Integer), CType(CType(197,Byte),Integer), CType(CType(205,Byte),Integer))
		Me.butStop.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88,Byte),Integer), CType(CType(96,Byte),Integer), CType(CType(103,Byte),Integer))
		Me.butStop.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98,Byte),Integer), CType(CType(106,Byte),Integer), CType(CType(115,Byte),Integer))
		Me.butStop.Image = CType(resources.GetObject("butStop.Image"),System.Drawing.Image)
		Me.butStop.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.butStop.Location = New System.Drawing.Point(550, 0)
		Me.butStop.Margin = New System.Windows.Forms.Padding(0)
		Me.butStop.Name = "butStop"
		Me.butStop.SelectedColor1 = System.Drawing.Color.OrangeRed
		Me.butStop.SelectedColor2 = System.Drawing.Color.Coral
		Me.butStop.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer), CType(CType(0,Byte),Integer))
		Me.butStop.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer))
		Me.butStop.Size = New System.Drawing.Size(50, 45)
		Me.butStop.TabIndex = 461
		Me.cartsTips.SetToolTip(Me.butStop, "Stop carts")
		Me.butStop.ToolTipActive = true
		Me.butStop.ToolTipText = "Stop carts"
		'
		'butFade
		'
		Me.butFade.AccessibleDescription = "Fade playing cart when starting next one"
		Me.butFade.AccessibleName = "Fade"
		Me.butFade.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87,Byte),Integer), CType(CType(95,Byte),Integer), CType(CType(102,Byte),Integer))
		Me.butFade.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(69,Byte),Integer))
		Me.butFade.BorderHover = true
		Me.butFade.BorderHoverColor = System.Drawing.Color.Black
		Me.butFade.BorderNormal = true
		Me.butFade.BorderNormalColor = System.Drawing.Color.Black
		Me.butFade.BorderSelectedColor = System.Drawing.Color.Black
		Me.butFade.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.ToggleButton
		Me.butFade.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68,Byte),Integer), CType(CType(74,Byte),Integer), CType(CType(81,Byte),Integer))
		Me.butFade.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(69,Byte),Integer))
		Me.butFade.Cursor = System.Windows.Forms.Cursors.Hand
		Me.butFade.DialogResult = System.Windows.Forms.DialogResult.None
		Me.butFade.Dock = System.Windows.Forms.DockStyle.Fill
		Me.butFade.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
		Me.butFade.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186,Byte),Integer), CType(CType(197,Byte),Integer), CType(CType(205,Byte),Integer))
		Me.butFade.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88,Byte),Integer), CType(CType(96,Byte),Integer), CType(CType(103,Byte),Integer))
		Me.butFade.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98,Byte),Integer), CType(CType(106,Byte),Integer), CType(CType(115,Byte),Integer))
		Me.butFade.Image = My.Resources.Resources._59_16x16
		Me.butFade.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.butFade.Location = New System.Drawing.Point(450, 0)
		Me.butFade.Margin = New System.Windows.Forms.Padding(0)
		Me.butFade.Name = "butFade"
		Me.butFade.SelectedColor1 = System.Drawing.Color.OrangeRed
		Me.butFade.SelectedColor2 = System.Drawing.Color.Coral
		Me.butFade.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer), CType(CType(0,Byte),Integer))
		Me.butFade.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer))
		Me.butFade.Size = New System.Drawing.Size(50, 45)
		Me.butFade.TabIndex = 462
		Me.cartsTips.SetToolTip(Me.butFade, "Fade out on stop")
		Me.butFade.ToolTipActive = true
		Me.butFade.ToolTipText = "Fade out on stop"
		'
		'butSave
		'
		Me.butSave.AccessibleDescription = "Save current cart set"
		Me.butSave.AccessibleName = "Save"
		Me.butSave.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87,Byte),Integer), CType(CType(95,Byte),Integer), CType(CType(102,Byte),Integer))
		Me.butSave.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(69,Byte),Integer))
		Me.butSave.BorderHover = true
		Me.butSave.BorderHoverColor = System.Drawing.Color.Black
		Me.butSave.BorderNormal = true
		Me.butSave.BorderNormalColor = System.Drawing.Color.Black
		Me.butSave.BorderSelectedColor = System.Drawing.Color.Black
		Me.butSave.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68,Byte),Integer), CType(CType(74,Byte),Integer), CType(CType(81,Byte),Integer))
		Me.butSave.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(69,Byte),Integer))
		Me.butSave.Cursor = System.Windows.Forms.Cursors.Hand
		Me.butSave.DialogResult = System.Windows.Forms.DialogResult.None
		Me.butSave.Dock = System.Windows.Forms.DockStyle.Fill
		Me.butSave.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
		Me.butSave.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186,Byte),Integer), CType(CType(197,Byte),Integer), CType(CType(205,Byte),Integer))
		Me.butSave.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88,Byte),Integer), CType(CType(96,Byte),Integer), CType(CType(103,Byte),Integer))
		Me.butSave.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98,Byte),Integer), CType(CType(106,Byte),Integer), CType(CType(115,Byte),Integer))
		Me.butSave.Image = CType(resources.GetObject("butSave.Image"),System.Drawing.Image)
		Me.butSave.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.butSave.Location = New System.Drawing.Point(0, 0)
		Me.butSave.Margin = New System.Windows.Forms.Padding(0)
		Me.butSave.Name = "butSave"
		Me.butSave.SelectedColor1 = System.Drawing.Color.OrangeRed
		Me.butSave.SelectedColor2 = System.Drawing.Color.Coral
		Me.butSave.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer), CType(CType(0,Byte),Integer))
		Me.butSave.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer))
		Me.butSave.Size = New System.Drawing.Size(50, 45)
		Me.butSave.TabIndex = 460
		Me.cartsTips.SetToolTip(Me.butSave, "Save cart")
		Me.butSave.ToolTipActive = true
		Me.butSave.ToolTipText = "Save Cart"
		'
		'cbCarts
		'
		Me.cbCarts.AccessibleName = "Select Cart Set"
		Me.cbCarts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.cbCarts.BackColor = System.Drawing.Color.FromArgb(CType(CType(32,Byte),Integer), CType(CType(41,Byte),Integer), CType(CType(47,Byte),Integer))
		Me.cbCarts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbCarts.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.cbCarts.ForeColor = System.Drawing.Color.White
		Me.cbCarts.FormattingEnabled = true
		Me.cbCarts.Location = New System.Drawing.Point(1, 10)
		Me.cbCarts.Margin = New System.Windows.Forms.Padding(1, 3, 1, 2)
		Me.cbCarts.Name = "cbCarts"
		Me.cbCarts.Size = New System.Drawing.Size(248, 24)
		Me.cbCarts.TabIndex = 463
		Me.cartsTips.SetToolTip(Me.cbCarts, "Cart lists")
		Me.cbCarts.Visible = false
		'
		'SweepersPanel
		'
		Me.SweepersPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(32,Byte),Integer), CType(CType(41,Byte),Integer), CType(CType(47,Byte),Integer))
		Me.SweepersPanel.Dock = System.Windows.Forms.DockStyle.Fill
		Me.SweepersPanel.Location = New System.Drawing.Point(0, 0)
		Me.SweepersPanel.Margin = New System.Windows.Forms.Padding(0)
		Me.SweepersPanel.Name = "SweepersPanel"
		Me.SweepersPanel.Size = New System.Drawing.Size(600, 355)
		Me.SweepersPanel.TabIndex = 2
		'
		'butPrevious
		'
		Me.butPrevious.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87,Byte),Integer), CType(CType(95,Byte),Integer), CType(CType(102,Byte),Integer))
		Me.butPrevious.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(69,Byte),Integer))
		Me.butPrevious.BorderHover = true
		Me.butPrevious.BorderHoverColor = System.Drawing.Color.Black
		Me.butPrevious.BorderNormal = true
		Me.butPrevious.BorderNormalColor = System.Drawing.Color.Black
		Me.butPrevious.BorderSelectedColor = System.Drawing.Color.Black
		Me.butPrevious.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68,Byte),Integer), CType(CType(74,Byte),Integer), CType(CType(81,Byte),Integer))
		Me.butPrevious.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(69,Byte),Integer))
		Me.butPrevious.Cursor = System.Windows.Forms.Cursors.Hand
		Me.butPrevious.DialogResult = System.Windows.Forms.DialogResult.None
		Me.butPrevious.Dock = System.Windows.Forms.DockStyle.Fill
		Me.butPrevious.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
		Me.butPrevious.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186,Byte),Integer), CType(CType(197,Byte),Integer), CType(CType(205,Byte),Integer))
		Me.butPrevious.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88,Byte),Integer), CType(CType(96,Byte),Integer), CType(CType(103,Byte),Integer))
		Me.butPrevious.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98,Byte),Integer), CType(CType(106,Byte),Integer), CType(CType(115,Byte),Integer))
		Me.butPrevious.Image = CType(resources.GetObject("butPrevious.Image"),System.Drawing.Image)
		Me.butPrevious.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.butPrevious.Location = New System.Drawing.Point(100, 0)
		Me.butPrevious.Margin = New System.Windows.Forms.Padding(0)
		Me.butPrevious.Name = "butPrevious"
		Me.butPrevious.SelectedColor1 = System.Drawing.Color.OrangeRed
		Me.butPrevious.SelectedColor2 = System.Drawing.Color.Coral
		Me.butPrevious.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer), CType(CType(0,Byte),Integer))
		Me.butPrevious.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer))
		Me.butPrevious.Size = New System.Drawing.Size(50, 45)
		Me.butPrevious.TabIndex = 466
		'
		'butNext
		'
		Me.butNext.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87,Byte),Integer), CType(CType(95,Byte),Integer), CType(CType(102,Byte),Integer))
		Me.butNext.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(69,Byte),Integer))
		Me.butNext.BorderHover = true
		Me.butNext.BorderHoverColor = System.Drawing.Color.Black
		Me.butNext.BorderNormal = true
		Me.butNext.BorderNormalColor = System.Drawing.Color.Black
		Me.butNext.BorderSelectedColor = System.Drawing.Color.Black
		Me.butNext.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68,Byte),Integer), CType(CType(74,Byte),Integer), CType(CType(81,Byte),Integer))
		Me.butNext.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(69,Byte),Integer))
		Me.butNext.Cursor = System.Windows.Forms.Cursors.Hand
		Me.butNext.DialogResult = System.Windows.Forms.DialogResult.None
		Me.butNext.Dock = System.Windows.Forms.DockStyle.Fill
		Me.butNext.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
		Me.butNext.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186,Byte),Integer), CType(CType(197,Byte),Integer), CType(CType(205,Byte),Integer))
		Me.butNext.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88,Byte),Integer), CType(CType(96,Byte),Integer), CType(CType(103,Byte),Integer))
		Me.butNext.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98,Byte),Integer), CType(CType(106,Byte),Integer), CType(CType(115,Byte),Integer))
		Me.butNext.Image = CType(resources.GetObject("butNext.Image"),System.Drawing.Image)
		Me.butNext.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.butNext.Location = New System.Drawing.Point(400, 0)
		Me.butNext.Margin = New System.Windows.Forms.Padding(0)
		Me.butNext.Name = "butNext"
		Me.butNext.SelectedColor1 = System.Drawing.Color.OrangeRed
		Me.butNext.SelectedColor2 = System.Drawing.Color.Coral
		Me.butNext.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer), CType(CType(0,Byte),Integer))
		Me.butNext.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer))
		Me.butNext.Size = New System.Drawing.Size(50, 45)
		Me.butNext.TabIndex = 562
		'
		'PanelStatus
		'
		Me.PanelStatus.Controls.Add(Me.lbCartName)
		Me.PanelStatus.Controls.Add(Me.cbCarts)
		Me.PanelStatus.Dock = System.Windows.Forms.DockStyle.Fill
		Me.PanelStatus.Location = New System.Drawing.Point(150, 0)
		Me.PanelStatus.Margin = New System.Windows.Forms.Padding(0)
		Me.PanelStatus.Name = "PanelStatus"
		Me.PanelStatus.Size = New System.Drawing.Size(250, 45)
		Me.PanelStatus.TabIndex = 563
		'
		'lbCartName
		'
		Me.lbCartName.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.lbCartName.BackColor = System.Drawing.Color.Transparent
		Me.lbCartName.Cursor = System.Windows.Forms.Cursors.Hand
		Me.lbCartName.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lbCartName.ForeColor = System.Drawing.Color.White
		Me.lbCartName.Location = New System.Drawing.Point(0, 11)
		Me.lbCartName.Margin = New System.Windows.Forms.Padding(0)
		Me.lbCartName.Name = "lbCartName"
		Me.lbCartName.Size = New System.Drawing.Size(249, 23)
		Me.lbCartName.TabIndex = 464
		Me.lbCartName.Text = "Default Cart"
		Me.lbCartName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'CartControl
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.Controls.Add(Me.SweepersPanel)
		Me.Controls.Add(Me.tableLayoutPanel1)
		Me.Name = "CartControl"
		Me.Size = New System.Drawing.Size(600, 400)
		Me.tableLayoutPanel1.ResumeLayout(false)
		Me.PanelStatus.ResumeLayout(false)
		Me.ResumeLayout(false)
	End Sub
	Private tableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
	Private WithEvents cbCarts As System.Windows.Forms.ComboBox
	Private SweepersPanel As System.Windows.Forms.Panel
    Private WithEvents butFade As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butStop As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butSave As garraVan.Evritec.Forms.Controls.HoverGradientButton
	Private WithEvents cartsTips As System.Windows.Forms.ToolTip
    Private WithEvents butContinuous As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butDelete As garraVan.Evritec.Forms.Controls.HoverGradientButton
	Private WithEvents butNext As garraVan.Evritec.Forms.Controls.HoverGradientButton
	Private WithEvents butPrevious As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents lbCartName As System.Windows.Forms.Label
    Private WithEvents PanelStatus As System.Windows.Forms.Panel
End Class
