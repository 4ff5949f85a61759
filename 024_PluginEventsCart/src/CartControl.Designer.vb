Partial Class CartControl
    Inherits System.Windows.Forms.UserControl

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents cbEventsCategory As System.Windows.Forms.ComboBox
    Private tableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Private SweepersPanel As System.Windows.Forms.Panel
    Private WithEvents butRefresh As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.butRefresh = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.cbEventsCategory = New System.Windows.Forms.ComboBox()
        Me.SweepersPanel = New System.Windows.Forms.Panel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tableLayoutPanel1
        '
        Me.tableLayoutPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.tableLayoutPanel1.ColumnCount = 2
        Me.tableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tableLayoutPanel1.Controls.Add(Me.butRefresh, 1, 0)
        Me.tableLayoutPanel1.Controls.Add(Me.cbEventsCategory, 0, 0)
        Me.tableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tableLayoutPanel1.Location = New System.Drawing.Point(0, 320)
        Me.tableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.tableLayoutPanel1.Name = "tableLayoutPanel1"
        Me.tableLayoutPanel1.RowCount = 1
        Me.tableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tableLayoutPanel1.Size = New System.Drawing.Size(500, 30)
        Me.tableLayoutPanel1.TabIndex = 463
        '
        'butRefresh
        '
        Me.butRefresh.AccessibleName = "Refresh Categories"
        Me.butRefresh.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butRefresh.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butRefresh.BorderHover = True
        Me.butRefresh.BorderHoverColor = System.Drawing.Color.Black
        Me.butRefresh.BorderNormal = True
        Me.butRefresh.BorderNormalColor = System.Drawing.Color.Black
        Me.butRefresh.BorderSelectedColor = System.Drawing.Color.Black
        Me.butRefresh.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butRefresh.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butRefresh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butRefresh.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butRefresh.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butRefresh.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.butRefresh.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butRefresh.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butRefresh.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butRefresh.Image = My.Resources.Resources.reload
        Me.butRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butRefresh.Location = New System.Drawing.Point(450, 0)
        Me.butRefresh.Margin = New System.Windows.Forms.Padding(0)
        Me.butRefresh.Name = "butRefresh"
        Me.butRefresh.SelectedColor1 = System.Drawing.Color.OrangeRed
        Me.butRefresh.SelectedColor2 = System.Drawing.Color.Coral
        Me.butRefresh.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butRefresh.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butRefresh.Size = New System.Drawing.Size(50, 30)
        Me.butRefresh.TabIndex = 464
        Me.butRefresh.ToolTipActive = True
        Me.butRefresh.ToolTipText = "Refresh"
        '
        'cbEventsCategory
        '
        Me.cbEventsCategory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbEventsCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEventsCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbEventsCategory.FormattingEnabled = True
        Me.cbEventsCategory.Location = New System.Drawing.Point(1, 3)
        Me.cbEventsCategory.Margin = New System.Windows.Forms.Padding(1, 3, 1, 2)
        Me.cbEventsCategory.Name = "cbEventsCategory"
        Me.cbEventsCategory.Size = New System.Drawing.Size(448, 24)
        Me.cbEventsCategory.TabIndex = 463
        Me.ToolTip1.SetToolTip(Me.cbEventsCategory, "Event Category")
        '
        'SweepersPanel
        '
        Me.SweepersPanel.AccessibleName = "Event Category"
        Me.SweepersPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.SweepersPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SweepersPanel.Location = New System.Drawing.Point(0, 0)
        Me.SweepersPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.SweepersPanel.Name = "SweepersPanel"
        Me.SweepersPanel.Size = New System.Drawing.Size(500, 320)
        Me.SweepersPanel.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.SweepersPanel, "Events")
        '
        'CartControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SweepersPanel)
        Me.Controls.Add(Me.tableLayoutPanel1)
        Me.Name = "CartControl"
        Me.Size = New System.Drawing.Size(500, 350)
        Me.tableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
