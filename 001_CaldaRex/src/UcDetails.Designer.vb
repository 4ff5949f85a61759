<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class UcDetails
	Inherits System.Windows.Forms.UserControl

	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub

	Private components As System.ComponentModel.IContainer

	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
		Dim DataGridViewCellStyle4 As DataGridViewCellStyle = New DataGridViewCellStyle()
		Dim DataGridViewCellStyle5 As DataGridViewCellStyle = New DataGridViewCellStyle()
		Dim DataGridViewCellStyle6 As DataGridViewCellStyle = New DataGridViewCellStyle()
		Dim DataGridViewCellStyle7 As DataGridViewCellStyle = New DataGridViewCellStyle()
		Dim DataGridViewCellStyle8 As DataGridViewCellStyle = New DataGridViewCellStyle()
		Dim DataGridViewCellStyle9 As DataGridViewCellStyle = New DataGridViewCellStyle()
		Me.pbAlbumArt = New System.Windows.Forms.PictureBox()
		Me.rcComments = New System.Windows.Forms.RichTextBox()
		Me.dtInfo = New System.Windows.Forms.DataGridView()
		Me.cLabel = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.cData = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.MainTable = New System.Windows.Forms.TableLayoutPanel()
		CType(Me.pbAlbumArt, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.dtInfo, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.MainTable.SuspendLayout()
		Me.SuspendLayout()
		'
		'pbAlbumArt
		'
		Me.pbAlbumArt.AccessibleName = "track image"
		Me.pbAlbumArt.BackColor = System.Drawing.Color.Transparent
		Me.pbAlbumArt.Dock = System.Windows.Forms.DockStyle.Fill
		Me.pbAlbumArt.Image = My.Resources.Resources.no_image
		Me.pbAlbumArt.Location = New System.Drawing.Point(1, 1)
		Me.pbAlbumArt.Margin = New System.Windows.Forms.Padding(1)
		Me.pbAlbumArt.Name = "pbAlbumArt"
		Me.pbAlbumArt.Size = New System.Drawing.Size(148, 148)
		Me.pbAlbumArt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
		Me.pbAlbumArt.TabIndex = 0
		Me.pbAlbumArt.TabStop = False
		'
		'rcComments
		'
		Me.rcComments.AccessibleName = "comments"
		Me.rcComments.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(47, Byte), Integer))
		Me.rcComments.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.MainTable.SetColumnSpan(Me.rcComments, 2)
		Me.rcComments.Dock = System.Windows.Forms.DockStyle.Fill
		Me.rcComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.rcComments.ForeColor = System.Drawing.Color.White
		Me.rcComments.Location = New System.Drawing.Point(0, 150)
		Me.rcComments.Margin = New System.Windows.Forms.Padding(0)
		Me.rcComments.Name = "rcComments"
		Me.rcComments.ReadOnly = True
		Me.rcComments.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
		Me.rcComments.Size = New System.Drawing.Size(500, 100)
		Me.rcComments.TabIndex = 19
		Me.rcComments.Text = ""
		'
		'dtInfo
		'
		Me.dtInfo.AccessibleName = "track details"
		Me.dtInfo.AllowDrop = True
		Me.dtInfo.AllowUserToAddRows = False
		Me.dtInfo.AllowUserToDeleteRows = False
		Me.dtInfo.AllowUserToResizeColumns = False
		Me.dtInfo.AllowUserToResizeRows = False
		Me.dtInfo.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
		Me.dtInfo.BackgroundColor = System.Drawing.Color.White
		Me.dtInfo.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.dtInfo.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
		Me.dtInfo.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
		DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		DataGridViewCellStyle4.BackColor = System.Drawing.Color.SlateGray
		DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
		DataGridViewCellStyle4.Padding = New System.Windows.Forms.Padding(3)
		DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
		DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		Me.dtInfo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
		Me.dtInfo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
		Me.dtInfo.ColumnHeadersVisible = False
		Me.dtInfo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cLabel, Me.cData, Me.Column1, Me.Column2})
		DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(73, Byte), Integer))
		DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 9.75!)
		DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
		DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.DarkOliveGreen
		DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.White
		DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
		Me.dtInfo.DefaultCellStyle = DataGridViewCellStyle5
		Me.dtInfo.Dock = System.Windows.Forms.DockStyle.Fill
		Me.dtInfo.EnableHeadersVisualStyles = False
		Me.dtInfo.GridColor = System.Drawing.Color.Black
		Me.dtInfo.Location = New System.Drawing.Point(150, 0)
		Me.dtInfo.Margin = New System.Windows.Forms.Padding(0)
		Me.dtInfo.Name = "dtInfo"
		Me.dtInfo.RowHeadersVisible = False
		Me.dtInfo.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
		Me.dtInfo.RowTemplate.Height = 30
		Me.dtInfo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
		Me.dtInfo.ShowCellErrors = False
		Me.dtInfo.ShowEditingIcon = False
		Me.dtInfo.ShowRowErrors = False
		Me.dtInfo.Size = New System.Drawing.Size(350, 150)
		Me.dtInfo.TabIndex = 20
		Me.dtInfo.Tag = ""
		'
		'cLabel
		'
		Me.cLabel.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
		DataGridViewCellStyle6.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cLabel.DefaultCellStyle = DataGridViewCellStyle6
		Me.cLabel.HeaderText = "Item"
		Me.cLabel.Name = "cLabel"
		Me.cLabel.ReadOnly = True
		Me.cLabel.Width = 5
		'
		'cData
		'
		Me.cData.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
		DataGridViewCellStyle7.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cData.DefaultCellStyle = DataGridViewCellStyle7
		Me.cData.HeaderText = "Information"
		Me.cData.Name = "cData"
		Me.cData.ReadOnly = True
		'
		'Column1
		'
		Me.Column1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
		DataGridViewCellStyle8.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Column1.DefaultCellStyle = DataGridViewCellStyle8
		Me.Column1.HeaderText = "Item"
		Me.Column1.Name = "Column1"
		Me.Column1.ReadOnly = True
		Me.Column1.Width = 5
		'
		'Column2
		'
		Me.Column2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
		DataGridViewCellStyle9.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Column2.DefaultCellStyle = DataGridViewCellStyle9
		Me.Column2.HeaderText = "Information"
		Me.Column2.Name = "Column2"
		Me.Column2.ReadOnly = True
		'
		'MainTable
		'
		Me.MainTable.ColumnCount = 2
		Me.MainTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
		Me.MainTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
		Me.MainTable.Controls.Add(Me.pbAlbumArt, 0, 0)
		Me.MainTable.Controls.Add(Me.dtInfo, 1, 0)
		Me.MainTable.Controls.Add(Me.rcComments, 0, 1)
		Me.MainTable.Dock = System.Windows.Forms.DockStyle.Fill
		Me.MainTable.Location = New System.Drawing.Point(0, 0)
		Me.MainTable.Margin = New System.Windows.Forms.Padding(0)
		Me.MainTable.Name = "MainTable"
		Me.MainTable.RowCount = 2
		Me.MainTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
		Me.MainTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
		Me.MainTable.Size = New System.Drawing.Size(500, 250)
		Me.MainTable.TabIndex = 21
		'
		'ucDetails
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(47, Byte), Integer))
		Me.Controls.Add(Me.MainTable)
		Me.Name = "ucDetails"
		Me.Size = New System.Drawing.Size(500, 250)
		CType(Me.pbAlbumArt, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.dtInfo, System.ComponentModel.ISupportInitialize).EndInit()
		Me.MainTable.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub

	Private WithEvents pbAlbumArt As PictureBox
	Private WithEvents rcComments As RichTextBox
	Private WithEvents MainTable As TableLayoutPanel
	Private WithEvents dtInfo As DataGridView
	Friend WithEvents cLabel As DataGridViewTextBoxColumn
	Friend WithEvents cData As DataGridViewTextBoxColumn
	Friend WithEvents Column1 As DataGridViewTextBoxColumn
	Friend WithEvents Column2 As DataGridViewTextBoxColumn
End Class
