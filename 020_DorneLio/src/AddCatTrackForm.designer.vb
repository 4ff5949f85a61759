Partial Class AddCatTrackForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AddCatTrackForm))
        gbOptions = New System.Windows.Forms.GroupBox()
        ItemsNumeric = New System.Windows.Forms.NumericUpDown()
        lbItems = New System.Windows.Forms.Label()
        cbSelType = New System.Windows.Forms.ComboBox()
        lbSelType = New System.Windows.Forms.Label()
        cbGenre = New System.Windows.Forms.ComboBox()
        lbGenre = New System.Windows.Forms.Label()
        cbSubcategory = New System.Windows.Forms.ComboBox()
        lbCategory = New System.Windows.Forms.Label()
        cbCategory = New System.Windows.Forms.ComboBox()
        lbSubCategory = New System.Windows.Forms.Label()
        bAddCatTrack = New System.Windows.Forms.Button()
        RepeatCheckBox = New System.Windows.Forms.CheckBox()
        gbOptions.SuspendLayout()
        CType(ItemsNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' gbOptions
        ' 
        gbOptions.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        gbOptions.Controls.Add(RepeatCheckBox)
        gbOptions.Controls.Add(ItemsNumeric)
        gbOptions.Controls.Add(lbItems)
        gbOptions.Controls.Add(cbSelType)
        gbOptions.Controls.Add(lbSelType)
        gbOptions.Controls.Add(cbGenre)
        gbOptions.Controls.Add(lbGenre)
        gbOptions.Controls.Add(cbSubcategory)
        gbOptions.Controls.Add(lbCategory)
        gbOptions.Controls.Add(cbCategory)
        gbOptions.Controls.Add(lbSubCategory)
        gbOptions.Location = New System.Drawing.Point(12, 12)
        gbOptions.Name = "gbOptions"
        gbOptions.Size = New System.Drawing.Size(419, 150)
        gbOptions.TabIndex = 20
        gbOptions.TabStop = False
        gbOptions.Text = ""
        ' 
        ' ItemsNumeric
        ' 
        ItemsNumeric.Location = New System.Drawing.Point(315, 119)
        ItemsNumeric.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        ItemsNumeric.Name = "nmItems"
        ItemsNumeric.Size = New System.Drawing.Size(98, 20)
        ItemsNumeric.TabIndex = 52
        ItemsNumeric.Value = New Decimal(New Integer() {1, 0, 0, 0})
        ' 
        ' lbItems
        ' 
        lbItems.Location = New System.Drawing.Point(212, 116)
        lbItems.Name = "lbItems"
        lbItems.Size = New System.Drawing.Size(96, 23)
        lbItems.TabIndex = 51
        lbItems.Text = "Last x Items"
        lbItems.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' cbSelType
        ' 
        cbSelType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cbSelType.FormattingEnabled = True
        cbSelType.Items.AddRange(New Object() {"Last x days", "Last x hours", "Last x minutes", "Last x items", "Last x months", "None"})
        cbSelType.Location = New System.Drawing.Point(212, 92)
        cbSelType.Name = "cbSelType"
        cbSelType.Size = New System.Drawing.Size(200, 21)
        cbSelType.TabIndex = 50
        ' 
        ' lbSelType
        ' 
        lbSelType.Location = New System.Drawing.Point(212, 66)
        lbSelType.Name = "lbSelType"
        lbSelType.Size = New System.Drawing.Size(200, 23)
        lbSelType.TabIndex = 49
        lbSelType.Text = "Selection Type"
        lbSelType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' cbGenre
        ' 
        cbGenre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cbGenre.FormattingEnabled = True
        cbGenre.Location = New System.Drawing.Point(6, 92)
        cbGenre.Name = "cbGenre"
        cbGenre.Size = New System.Drawing.Size(200, 21)
        cbGenre.TabIndex = 48
        ' 
        ' lbGenre
        ' 
        lbGenre.Location = New System.Drawing.Point(6, 66)
        lbGenre.Name = "lbGenre"
        lbGenre.Size = New System.Drawing.Size(200, 23)
        lbGenre.TabIndex = 47
        lbGenre.Text = "Genre"
        lbGenre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' cbSubcategory
        ' 
        cbSubcategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cbSubcategory.FormattingEnabled = True
        cbSubcategory.Location = New System.Drawing.Point(212, 42)
        cbSubcategory.Name = "cbSubcategory"
        cbSubcategory.Size = New System.Drawing.Size(200, 21)
        cbSubcategory.TabIndex = 42
        ' 
        ' lbCategory
        ' 
        lbCategory.Location = New System.Drawing.Point(6, 16)
        lbCategory.Name = "lbCategory"
        lbCategory.Size = New System.Drawing.Size(200, 23)
        lbCategory.TabIndex = 41
        lbCategory.Text = "Category"
        lbCategory.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' cbCategory
        ' 
        cbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cbCategory.FormattingEnabled = True
        cbCategory.Location = New System.Drawing.Point(6, 42)
        cbCategory.Name = "cbCategory"
        cbCategory.Size = New System.Drawing.Size(200, 21)
        cbCategory.TabIndex = 40
        ' 
        ' lbSubCategory
        ' 
        lbSubCategory.Location = New System.Drawing.Point(212, 16)
        lbSubCategory.Name = "lbSubCategory"
        lbSubCategory.Size = New System.Drawing.Size(200, 23)
        lbSubCategory.TabIndex = 39
        lbSubCategory.Text = "Subcategory"
        lbSubCategory.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' bAddCatTrack
        ' 
        bAddCatTrack.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        bAddCatTrack.Location = New System.Drawing.Point(331, 170)
        bAddCatTrack.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        bAddCatTrack.Name = "bAddCategoryTracks"
        bAddCatTrack.Size = New System.Drawing.Size(100, 25)
        bAddCatTrack.TabIndex = 43
        bAddCatTrack.Text = "Ok"
        bAddCatTrack.UseVisualStyleBackColor = True
        ' 
        ' RepeatCheckBox
        ' 
        RepeatCheckBox.AutoSize = True
        RepeatCheckBox.Location = New System.Drawing.Point(6, 120)
        RepeatCheckBox.Name = "ckRepeat"
        RepeatCheckBox.Size = New System.Drawing.Size(91, 17)
        RepeatCheckBox.TabIndex = 53
        RepeatCheckBox.Text = "Repeat tracks"
        RepeatCheckBox.UseVisualStyleBackColor = True
        ' 
        ' AddCatTrackForm
        ' 
        AutoScaleDimensions = New System.Drawing.SizeF(6.0F, 13.0F)
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        ClientSize = New System.Drawing.Size(444, 204)
        Controls.Add(bAddCatTrack)
        Controls.Add(gbOptions)
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Icon = DirectCast(resources.GetObject("bg"), System.Drawing.Icon)
        MaximizeBox = False
        Name = "AddCatTracksForm"
        StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Text = ""
        TopMost = True
        gbOptions.ResumeLayout(False)
        gbOptions.PerformLayout()
        CType(ItemsNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)

    End Sub

    Private WithEvents bAddCatTrack As System.Windows.Forms.Button
    Private lbSubCategory As System.Windows.Forms.Label
    Private WithEvents cbCategory As System.Windows.Forms.ComboBox
    Private lbCategory As System.Windows.Forms.Label
    Private WithEvents cbSubcategory As System.Windows.Forms.ComboBox
    Private lbGenre As System.Windows.Forms.Label
    Private WithEvents cbGenre As System.Windows.Forms.ComboBox
    Private lbSelType As System.Windows.Forms.Label
    Private WithEvents cbSelType As System.Windows.Forms.ComboBox
    Private gbOptions As GroupBox
    Private WithEvents lbItems As Label
    Friend WithEvents ItemsNumeric As NumericUpDown
    Friend WithEvents RepeatCheckBox As CheckBox
End Class
