Partial Class CategoryTrackForm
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

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CategoryTrackForm))
        Me.bAddCatTrack = New System.Windows.Forms.Button()
        Me.lblAddCategory = New System.Windows.Forms.Label()
        Me.cbCategory = New System.Windows.Forms.ComboBox()
        Me.lblAddSubcat = New System.Windows.Forms.Label()
        Me.cbSubcategory = New System.Windows.Forms.ComboBox()
        Me.lblGenre = New System.Windows.Forms.Label()
        Me.cbGenre = New System.Windows.Forms.ComboBox()
        Me.lblSelection = New System.Windows.Forms.Label()
        Me.cbSelType = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lbItems = New System.Windows.Forms.Label()
        Me.ItemsCount = New System.Windows.Forms.NumericUpDown()
        Me.RepeatCheck = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.ItemsCount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout
        '
        'bAddCatTrack
        '
        Me.bAddCatTrack.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.bAddCatTrack.Location = New System.Drawing.Point(331, 170)
        Me.bAddCatTrack.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.bAddCatTrack.Name = "bAddCatTrack"
        Me.bAddCatTrack.Size = New System.Drawing.Size(100, 25)
        Me.bAddCatTrack.TabIndex = 43
        Me.bAddCatTrack.Text = "Add To Filter List"
        Me.bAddCatTrack.UseVisualStyleBackColor = true
        '
        'lblAddCategory
        '
        Me.lblAddCategory.Location = New System.Drawing.Point(6, 16)
        Me.lblAddCategory.Name = "lblAddCategory"
        Me.lblAddCategory.Size = New System.Drawing.Size(200, 23)
        Me.lblAddCategory.TabIndex = 39
        Me.lblAddCategory.Text = "Category:"
        Me.lblAddCategory.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbCategory
        '
        Me.cbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCategory.FormattingEnabled = true
        Me.cbCategory.Location = New System.Drawing.Point(6, 42)
        Me.cbCategory.Name = "cbCategory"
        Me.cbCategory.Size = New System.Drawing.Size(200, 21)
        Me.cbCategory.TabIndex = 40
        '
        'lblAddSubcat
        '
        Me.lblAddSubcat.Location = New System.Drawing.Point(212, 16)
        Me.lblAddSubcat.Name = "lblAddSubcat"
        Me.lblAddSubcat.Size = New System.Drawing.Size(200, 23)
        Me.lblAddSubcat.TabIndex = 41
        Me.lblAddSubcat.Text = "Subcategory:"
        Me.lblAddSubcat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbSubcategory
        '
        Me.cbSubcategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSubcategory.FormattingEnabled = true
        Me.cbSubcategory.Location = New System.Drawing.Point(212, 42)
        Me.cbSubcategory.Name = "cbSubcategory"
        Me.cbSubcategory.Size = New System.Drawing.Size(200, 21)
        Me.cbSubcategory.TabIndex = 42
        '
        'lblGenre
        '
        Me.lblGenre.Location = New System.Drawing.Point(6, 66)
        Me.lblGenre.Name = "lblGenre"
        Me.lblGenre.Size = New System.Drawing.Size(200, 23)
        Me.lblGenre.TabIndex = 47
        Me.lblGenre.Text = "Genre:"
        Me.lblGenre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbGenre
        '
        Me.cbGenre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGenre.FormattingEnabled = true
        Me.cbGenre.Location = New System.Drawing.Point(6, 92)
        Me.cbGenre.Name = "cbGenre"
        Me.cbGenre.Size = New System.Drawing.Size(200, 21)
        Me.cbGenre.TabIndex = 48
        '
        'lblSelection
        '
        Me.lblSelection.Location = New System.Drawing.Point(212, 66)
        Me.lblSelection.Name = "lblSelection"
        Me.lblSelection.Size = New System.Drawing.Size(200, 23)
        Me.lblSelection.TabIndex = 49
        Me.lblSelection.Text = "Selection type:"
        Me.lblSelection.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbSelType
        '
        Me.cbSelType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSelType.FormattingEnabled = true
        Me.cbSelType.Items.AddRange(New Object() {"Least Recently Played", "Most Recently Played", "Least Times Played", "Most Times Played", "Priority", "Random"})
        Me.cbSelType.Location = New System.Drawing.Point(212, 92)
        Me.cbSelType.Name = "cbSelType"
        Me.cbSelType.Size = New System.Drawing.Size(200, 21)
        Me.cbSelType.TabIndex = 50
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.RepeatCheck)
        Me.GroupBox1.Controls.Add(Me.ItemsCount)
        Me.GroupBox1.Controls.Add(Me.lbItems)
        Me.GroupBox1.Controls.Add(Me.lblSelection)
        Me.GroupBox1.Controls.Add(Me.cbSubcategory)
        Me.GroupBox1.Controls.Add(Me.lblAddSubcat)
        Me.GroupBox1.Controls.Add(Me.cbCategory)
        Me.GroupBox1.Controls.Add(Me.cbSelType)
        Me.GroupBox1.Controls.Add(Me.lblGenre)
        Me.GroupBox1.Controls.Add(Me.cbGenre)
        Me.GroupBox1.Controls.Add(Me.lblAddCategory)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(419, 150)
        Me.GroupBox1.TabIndex = 20
        Me.GroupBox1.TabStop = false
        Me.GroupBox1.Text = "Filter these tracks:"
        '
        'lbItems
        '
        Me.lbItems.Location = New System.Drawing.Point(212, 116)
        Me.lbItems.Name = "lbItems"
        Me.lbItems.Size = New System.Drawing.Size(96, 23)
        Me.lbItems.TabIndex = 51
        Me.lbItems.Text = "Number of items:"
        Me.lbItems.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ItemsCount
        '
        Me.ItemsCount.Location = New System.Drawing.Point(315, 119)
        Me.ItemsCount.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ItemsCount.Name = "nmItems"
        Me.ItemsCount.Size = New System.Drawing.Size(98, 20)
        Me.ItemsCount.TabIndex = 52
        Me.ItemsCount.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'RepeatCheck
        '
        Me.RepeatCheck.AutoSize = true
        Me.RepeatCheck.Location = New System.Drawing.Point(6, 120)
        Me.RepeatCheck.Name = "ckRepeat"
        Me.RepeatCheck.Size = New System.Drawing.Size(91, 17)
        Me.RepeatCheck.TabIndex = 53
        Me.RepeatCheck.Text = "Allow repeat"
        Me.RepeatCheck.UseVisualStyleBackColor = true
        '
        'CategoryTrackForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(444, 204)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.bAddCatTrack)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MaximizeBox = false
        Me.Name = "CategoryTrackForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Filter Tracks"
        Me.TopMost = true
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        CType(Me.ItemsCount,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub

    Private WithEvents bAddCatTrack As Button
    Private lblAddCategory As Label
    Private WithEvents cbCategory As ComboBox
    Private lblAddSubcat As Label
    Private WithEvents cbSubcategory As ComboBox
    Private lblGenre As Label
    Private WithEvents cbGenre As ComboBox
    Private lblSelection As Label
    Private WithEvents cbSelType As ComboBox
    Private GroupBox1 As GroupBox
    Private WithEvents lbItems As Label
    Friend WithEvents ItemsCount As NumericUpDown
    Friend WithEvents RepeatCheck As CheckBox
End Class
