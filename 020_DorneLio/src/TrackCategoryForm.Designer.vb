Partial Class TrackCategoryForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TrackCategoryForm))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cbSubcategory = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cbCategory = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cbGenre = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ItemsUpDown = New System.Windows.Forms.NumericUpDown
        Me.lbItems = New System.Windows.Forms.Label
        Me.cbSelType = New System.Windows.Forms.ComboBox
        Me.RepeatCheck = New System.Windows.Forms.CheckBox
        Me.bAddCatTrack = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.ItemsUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cbSubcategory)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cbCategory)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.cbGenre)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.ItemsUpDown)
        Me.GroupBox1.Controls.Add(Me.lbItems)
        Me.GroupBox1.Controls.Add(Me.cbSelType)
        Me.GroupBox1.Controls.Add(Me.RepeatCheck)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(419, 150)
        Me.GroupBox1.TabIndex = 20
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = ""
        '
        'cbSubcategory
        '
        Me.cbSubcategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSubcategory.FormattingEnabled = True
        Me.cbSubcategory.Location = New System.Drawing.Point(212, 42)
        Me.cbSubcategory.Name = "cbSubcategory"
        Me.cbSubcategory.Size = New System.Drawing.Size(200, 21)
        Me.cbSubcategory.TabIndex = 42
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(212, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(200, 23)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "Subcategory"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbCategory
        '
        Me.cbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCategory.FormattingEnabled = True
        Me.cbCategory.Location = New System.Drawing.Point(6, 42)
        Me.cbCategory.Name = "cbCategory"
        Me.cbCategory.Size = New System.Drawing.Size(200, 21)
        Me.cbCategory.TabIndex = 40
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(200, 23)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = "Category"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(6, 66)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(200, 23)
        Me.Label6.TabIndex = 49
        Me.Label6.Text = "Genre"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbGenre
        '
        Me.cbGenre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGenre.FormattingEnabled = True
        Me.cbGenre.Location = New System.Drawing.Point(6, 92)
        Me.cbGenre.Name = "cbGenre"
        Me.cbGenre.Size = New System.Drawing.Size(200, 21)
        Me.cbGenre.TabIndex = 48
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(212, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(200, 23)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = "Playback type"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nmItems
        '
        Me.ItemsUpDown.Location = New System.Drawing.Point(315, 119)
        Me.ItemsUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ItemsUpDown.Name = "nmItems"
        Me.ItemsUpDown.Size = New System.Drawing.Size(98, 20)
        Me.ItemsUpDown.TabIndex = 52
        Me.ItemsUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lbItems
        '
        Me.lbItems.Location = New System.Drawing.Point(212, 116)
        Me.lbItems.Name = "lbItems"
        Me.lbItems.Size = New System.Drawing.Size(96, 23)
        Me.lbItems.TabIndex = 51
        Me.lbItems.Text = "Items (minutes) "
        Me.lbItems.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbSelType
        '
        Me.cbSelType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSelType.FormattingEnabled = True
        Me.cbSelType.Items.AddRange(New Object() {"Files", "Artists", "Categories", "Genres", "Tags", "Durations (seconds)"})
        Me.cbSelType.Location = New System.Drawing.Point(212, 92)
        Me.cbSelType.Name = "cbSelType"
        Me.cbSelType.Size = New System.Drawing.Size(200, 21)
        Me.cbSelType.TabIndex = 50
        '
        'ckRepeat
        '
        Me.RepeatCheck.AutoSize = True
        Me.RepeatCheck.Location = New System.Drawing.Point(6, 120)
        Me.RepeatCheck.Name = "ckRepeat"
        Me.RepeatCheck.Size = New System.Drawing.Size(91, 17)
        Me.RepeatCheck.TabIndex = 53
        Me.RepeatCheck.Text = "Repeat songs"
        Me.RepeatCheck.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.bAddCatTrack.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bAddCatTrack.Location = New System.Drawing.Point(331, 170)
        Me.bAddCatTrack.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.bAddCatTrack.Name = "Button1"
        Me.bAddCatTrack.Size = New System.Drawing.Size(100, 25)
        Me.bAddCatTrack.TabIndex = 43
        Me.bAddCatTrack.Text = "Apply"
        Me.bAddCatTrack.UseVisualStyleBackColor = True
        '
        'templates
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(444, 204)
        Me.Controls.Add(Me.bAddCatTrack)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "templates"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Templates"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.ItemsUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private GroupBox1 As System.Windows.Forms.GroupBox
    Private Label2 As System.Windows.Forms.Label
    Private Label3 As System.Windows.Forms.Label
    Private Label4 As System.Windows.Forms.Label
    Private Label6 As System.Windows.Forms.Label
    Private WithEvents bAddCatTrack As System.Windows.Forms.Button
    Private WithEvents cbCategory As System.Windows.Forms.ComboBox
    Private WithEvents cbSubcategory As System.Windows.Forms.ComboBox
    Private WithEvents cbGenre As System.Windows.Forms.ComboBox
    Private WithEvents cbSelType As System.Windows.Forms.ComboBox
    Private WithEvents lbItems As System.Windows.Forms.Label
    Friend WithEvents ItemsUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents RepeatCheck As System.Windows.Forms.CheckBox
End Class
