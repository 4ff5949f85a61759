<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RotationForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RotationForm))
        Me.cbCategory = New System.Windows.Forms.ComboBox()
        Me.cbSubcategory = New System.Windows.Forms.ComboBox()
        Me.cbSweeper = New System.Windows.Forms.ComboBox()
        Me.cbGenre = New System.Windows.Forms.ComboBox()
        Me.cbSelType = New System.Windows.Forms.ComboBox()
        Me.lbCategory = New System.Windows.Forms.Label()
        Me.lbSubcategory = New System.Windows.Forms.Label()
        Me.lbGenre = New System.Windows.Forms.Label()
        Me.lbSelectionType = New System.Windows.Forms.Label()
        Me.lbSweeper = New System.Windows.Forms.Label()
        Me.butOK = New System.Windows.Forms.Button()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.lbTrackSeparation = New System.Windows.Forms.Label()
        Me.nmTrackRepeat = New System.Windows.Forms.NumericUpDown()
        Me.lbArtistRepeat = New System.Windows.Forms.Label()
        Me.nmArtistRepeat = New System.Windows.Forms.NumericUpDown()
        Me.nmTitleRepeat = New System.Windows.Forms.NumericUpDown()
        Me.lbTitleRepeat = New System.Windows.Forms.Label()
        Me.nmAlbumRepeat = New System.Windows.Forms.NumericUpDown()
        Me.lbAlbumRepeat = New System.Windows.Forms.Label()
        Me.lbMinutes1 = New System.Windows.Forms.Label()
        Me.lbMinutes2 = New System.Windows.Forms.Label()
        Me.lbMinutes3 = New System.Windows.Forms.Label()
        Me.lbMinutes4 = New System.Windows.Forms.Label()
        Me.grProperties = New System.Windows.Forms.GroupBox()
        Me.cbEndType = New System.Windows.Forms.ComboBox()
        Me.lbEndType = New System.Windows.Forms.Label()
        Me.cbStartType = New System.Windows.Forms.ComboBox()
        Me.lbStartType = New System.Windows.Forms.Label()
        Me.cbMood = New System.Windows.Forms.ComboBox()
        Me.cbGender = New System.Windows.Forms.ComboBox()
        Me.cbLanguage = New System.Windows.Forms.ComboBox()
        Me.lbMood = New System.Windows.Forms.Label()
        Me.lbGender = New System.Windows.Forms.Label()
        Me.lbTrackLanguage = New System.Windows.Forms.Label()
        Me.grRepeatOverride = New System.Windows.Forms.GroupBox()
        Me.lbStatus = New System.Windows.Forms.Label()
        CType(Me.nmTrackRepeat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmArtistRepeat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmTitleRepeat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmAlbumRepeat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grProperties.SuspendLayout()
        Me.grRepeatOverride.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbCategory
        '
        Me.cbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCategory.FormattingEnabled = True
        Me.cbCategory.Location = New System.Drawing.Point(142, 19)
        Me.cbCategory.Margin = New System.Windows.Forms.Padding(2)
        Me.cbCategory.Name = "cbCategory"
        Me.cbCategory.Size = New System.Drawing.Size(335, 21)
        Me.cbCategory.TabIndex = 75
        '
        'cbSubcategory
        '
        Me.cbSubcategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSubcategory.FormattingEnabled = True
        Me.cbSubcategory.Location = New System.Drawing.Point(142, 44)
        Me.cbSubcategory.Margin = New System.Windows.Forms.Padding(2)
        Me.cbSubcategory.Name = "cbSubcategory"
        Me.cbSubcategory.Size = New System.Drawing.Size(335, 21)
        Me.cbSubcategory.TabIndex = 76
        '
        'cbSweeper
        '
        Me.cbSweeper.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSweeper.FormattingEnabled = True
        Me.cbSweeper.Location = New System.Drawing.Point(142, 254)
        Me.cbSweeper.Margin = New System.Windows.Forms.Padding(2)
        Me.cbSweeper.Name = "cbSweeper"
        Me.cbSweeper.Size = New System.Drawing.Size(335, 21)
        Me.cbSweeper.TabIndex = 79
        '
        'cbGenre
        '
        Me.cbGenre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGenre.FormattingEnabled = True
        Me.cbGenre.Location = New System.Drawing.Point(142, 69)
        Me.cbGenre.Margin = New System.Windows.Forms.Padding(2)
        Me.cbGenre.Name = "cbGenre"
        Me.cbGenre.Size = New System.Drawing.Size(335, 21)
        Me.cbGenre.TabIndex = 77
        '
        'cbSelType
        '
        Me.cbSelType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSelType.FormattingEnabled = True
        Me.cbSelType.Location = New System.Drawing.Point(142, 229)
        Me.cbSelType.Margin = New System.Windows.Forms.Padding(2)
        Me.cbSelType.Name = "cbSelType"
        Me.cbSelType.Size = New System.Drawing.Size(335, 21)
        Me.cbSelType.TabIndex = 78
        '
        'lbCategory
        '
        Me.lbCategory.AutoSize = True
        Me.lbCategory.Location = New System.Drawing.Point(7, 22)
        Me.lbCategory.Name = "lbCategory"
        Me.lbCategory.Size = New System.Drawing.Size(49, 13)
        Me.lbCategory.TabIndex = 80
        Me.lbCategory.Text = "Category"
        '
        'lbSubcategory
        '
        Me.lbSubcategory.AutoSize = True
        Me.lbSubcategory.Location = New System.Drawing.Point(7, 47)
        Me.lbSubcategory.Name = "lbSubcategory"
        Me.lbSubcategory.Size = New System.Drawing.Size(67, 13)
        Me.lbSubcategory.TabIndex = 81
        Me.lbSubcategory.Text = "Subcategory"
        '
        'lbGenre
        '
        Me.lbGenre.AutoSize = True
        Me.lbGenre.Location = New System.Drawing.Point(7, 72)
        Me.lbGenre.Name = "lbGenre"
        Me.lbGenre.Size = New System.Drawing.Size(36, 13)
        Me.lbGenre.TabIndex = 82
        Me.lbGenre.Text = "Genre"
        '
        'lbSelectionType
        '
        Me.lbSelectionType.AutoSize = True
        Me.lbSelectionType.Location = New System.Drawing.Point(7, 232)
        Me.lbSelectionType.Name = "lbSelectionType"
        Me.lbSelectionType.Size = New System.Drawing.Size(78, 13)
        Me.lbSelectionType.TabIndex = 83
        Me.lbSelectionType.Text = "Selection Type"
        '
        'lbSweeper
        '
        Me.lbSweeper.AutoSize = True
        Me.lbSweeper.Location = New System.Drawing.Point(7, 257)
        Me.lbSweeper.Name = "lbSweeper"
        Me.lbSweeper.Size = New System.Drawing.Size(83, 13)
        Me.lbSweeper.TabIndex = 84
        Me.lbSweeper.Text = "Sweeper"
        '
        'butOK
        '
        Me.butOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butOK.Location = New System.Drawing.Point(343, 429)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(75, 23)
        Me.butOK.TabIndex = 85
        Me.butOK.Text = "OK"
        Me.butOK.UseVisualStyleBackColor = True
        '
        'butCancel
        '
        Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCancel.Location = New System.Drawing.Point(424, 429)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(75, 23)
        Me.butCancel.TabIndex = 86
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = True
        '
        'lbTrackSeparation
        '
        Me.lbTrackSeparation.AutoSize = True
        Me.lbTrackSeparation.Location = New System.Drawing.Point(7, 24)
        Me.lbTrackSeparation.Name = "lbTrackSeparation"
        Me.lbTrackSeparation.Size = New System.Drawing.Size(114, 13)
        Me.lbTrackSeparation.TabIndex = 88
        Me.lbTrackSeparation.Text = "Track Repeat Interval"
        '
        'nmTrackRepeat
        '
        Me.nmTrackRepeat.Location = New System.Drawing.Point(142, 22)
        Me.nmTrackRepeat.Margin = New System.Windows.Forms.Padding(2)
        Me.nmTrackRepeat.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nmTrackRepeat.Name = "nmTrackRepeat"
        Me.nmTrackRepeat.Size = New System.Drawing.Size(90, 20)
        Me.nmTrackRepeat.TabIndex = 89
        '
        'lbArtistRepeat
        '
        Me.lbArtistRepeat.AutoSize = True
        Me.lbArtistRepeat.Location = New System.Drawing.Point(7, 48)
        Me.lbArtistRepeat.Name = "lbArtistRepeat"
        Me.lbArtistRepeat.Size = New System.Drawing.Size(112, 13)
        Me.lbArtistRepeat.TabIndex = 90
        Me.lbArtistRepeat.Text = "Artist Repeat Interval"
        '
        'nmArtistRepeat
        '
        Me.nmArtistRepeat.Location = New System.Drawing.Point(142, 46)
        Me.nmArtistRepeat.Margin = New System.Windows.Forms.Padding(2)
        Me.nmArtistRepeat.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nmArtistRepeat.Name = "nmArtistRepeat"
        Me.nmArtistRepeat.Size = New System.Drawing.Size(90, 20)
        Me.nmArtistRepeat.TabIndex = 91
        '
        'nmTitleRepeat
        '
        Me.nmTitleRepeat.Location = New System.Drawing.Point(142, 70)
        Me.nmTitleRepeat.Margin = New System.Windows.Forms.Padding(2)
        Me.nmTitleRepeat.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nmTitleRepeat.Name = "nmTitleRepeat"
        Me.nmTitleRepeat.Size = New System.Drawing.Size(90, 20)
        Me.nmTitleRepeat.TabIndex = 92
        '
        'lbTitleRepeat
        '
        Me.lbTitleRepeat.AutoSize = True
        Me.lbTitleRepeat.Location = New System.Drawing.Point(7, 72)
        Me.lbTitleRepeat.Name = "lbTitleRepeat"
        Me.lbTitleRepeat.Size = New System.Drawing.Size(106, 13)
        Me.lbTitleRepeat.TabIndex = 93
        Me.lbTitleRepeat.Text = "Title Separation Interval"
        '
        'nmAlbumRepeat
        '
        Me.nmAlbumRepeat.Location = New System.Drawing.Point(142, 94)
        Me.nmAlbumRepeat.Margin = New System.Windows.Forms.Padding(2)
        Me.nmAlbumRepeat.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nmAlbumRepeat.Name = "nmAlbumRepeat"
        Me.nmAlbumRepeat.Size = New System.Drawing.Size(90, 20)
        Me.nmAlbumRepeat.TabIndex = 94
        '
        'lbAlbumRepeat
        '
        Me.lbAlbumRepeat.AutoSize = True
        Me.lbAlbumRepeat.Location = New System.Drawing.Point(7, 96)
        Me.lbAlbumRepeat.Name = "lbAlbumRepeat"
        Me.lbAlbumRepeat.Size = New System.Drawing.Size(118, 13)
        Me.lbAlbumRepeat.TabIndex = 95
        Me.lbAlbumRepeat.Text = "Album Repeat Interval"
        '
        'lbMinutes1
        '
        Me.lbMinutes1.AutoSize = True
        Me.lbMinutes1.Location = New System.Drawing.Point(237, 24)
        Me.lbMinutes1.Name = "lbMinutes1"
        Me.lbMinutes1.Size = New System.Drawing.Size(46, 13)
        Me.lbMinutes1.TabIndex = 96
        Me.lbMinutes1.Text = "Minutes"
        '
        'lbMinutes2
        '
        Me.lbMinutes2.AutoSize = True
        Me.lbMinutes2.Location = New System.Drawing.Point(237, 48)
        Me.lbMinutes2.Name = "lbMinutes2"
        Me.lbMinutes2.Size = New System.Drawing.Size(46, 13)
        Me.lbMinutes2.TabIndex = 97
        Me.lbMinutes2.Text = "Minutes"
        '
        'lbMinutes3
        '
        Me.lbMinutes3.AutoSize = True
        Me.lbMinutes3.Location = New System.Drawing.Point(237, 72)
        Me.lbMinutes3.Name = "lbMinutes3"
        Me.lbMinutes3.Size = New System.Drawing.Size(46, 13)
        Me.lbMinutes3.TabIndex = 98
        Me.lbMinutes3.Text = "Minutes"
        '
        'lbMinutes4
        '
        Me.lbMinutes4.AutoSize = True
        Me.lbMinutes4.Location = New System.Drawing.Point(237, 96)
        Me.lbMinutes4.Name = "lbMinutes4"
        Me.lbMinutes4.Size = New System.Drawing.Size(46, 13)
        Me.lbMinutes4.TabIndex = 99
        Me.lbMinutes4.Text = "Minutes"
        '
        'grProperties
        '
        Me.grProperties.Controls.Add(Me.cbEndType)
        Me.grProperties.Controls.Add(Me.lbEndType)
        Me.grProperties.Controls.Add(Me.cbStartType)
        Me.grProperties.Controls.Add(Me.lbStartType)
        Me.grProperties.Controls.Add(Me.cbMood)
        Me.grProperties.Controls.Add(Me.cbGender)
        Me.grProperties.Controls.Add(Me.cbLanguage)
        Me.grProperties.Controls.Add(Me.lbMood)
        Me.grProperties.Controls.Add(Me.lbGender)
        Me.grProperties.Controls.Add(Me.lbTrackLanguage)
        Me.grProperties.Controls.Add(Me.cbCategory)
        Me.grProperties.Controls.Add(Me.lbSubcategory)
        Me.grProperties.Controls.Add(Me.lbCategory)
        Me.grProperties.Controls.Add(Me.cbSelType)
        Me.grProperties.Controls.Add(Me.cbGenre)
        Me.grProperties.Controls.Add(Me.cbSweeper)
        Me.grProperties.Controls.Add(Me.cbSubcategory)
        Me.grProperties.Controls.Add(Me.lbGenre)
        Me.grProperties.Controls.Add(Me.lbSelectionType)
        Me.grProperties.Controls.Add(Me.lbSweeper)
        Me.grProperties.Location = New System.Drawing.Point(12, 12)
        Me.grProperties.Name = "grProperties"
        Me.grProperties.Size = New System.Drawing.Size(488, 283)
        Me.grProperties.TabIndex = 100
        Me.grProperties.TabStop = False
        Me.grProperties.Text = "Properties"
        '
        'cbEndType
        '
        Me.cbEndType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cbEndType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEndType.FormattingEnabled = True
        Me.cbEndType.Location = New System.Drawing.Point(142, 203)
        Me.cbEndType.Name = "cbEndType"
        Me.cbEndType.Size = New System.Drawing.Size(335, 21)
        Me.cbEndType.TabIndex = 217
        '
        'lbEndType
        '
        Me.lbEndType.AutoSize = True
        Me.lbEndType.Location = New System.Drawing.Point(7, 206)
        Me.lbEndType.Name = "lbEndType"
        Me.lbEndType.Size = New System.Drawing.Size(53, 13)
        Me.lbEndType.TabIndex = 216
        Me.lbEndType.Text = "Ends:"
        Me.lbEndType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbStartType
        '
        Me.cbStartType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cbStartType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbStartType.FormattingEnabled = True
        Me.cbStartType.Location = New System.Drawing.Point(142, 176)
        Me.cbStartType.Name = "cbStartType"
        Me.cbStartType.Size = New System.Drawing.Size(335, 21)
        Me.cbStartType.TabIndex = 215
        '
        'lbStartType
        '
        Me.lbStartType.AutoSize = True
        Me.lbStartType.Location = New System.Drawing.Point(7, 179)
        Me.lbStartType.Name = "lbStartType"
        Me.lbStartType.Size = New System.Drawing.Size(56, 13)
        Me.lbStartType.TabIndex = 214
        Me.lbStartType.Text = "Starts:"
        Me.lbStartType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbMood
        '
        Me.cbMood.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cbMood.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMood.FormattingEnabled = True
        Me.cbMood.Location = New System.Drawing.Point(142, 95)
        Me.cbMood.Name = "cbMood"
        Me.cbMood.Size = New System.Drawing.Size(335, 21)
        Me.cbMood.TabIndex = 213
        '
        'cbGender
        '
        Me.cbGender.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cbGender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGender.FormattingEnabled = True
        Me.cbGender.Location = New System.Drawing.Point(142, 122)
        Me.cbGender.Name = "cbGender"
        Me.cbGender.Size = New System.Drawing.Size(335, 21)
        Me.cbGender.TabIndex = 212
        '
        'cbLanguage
        '
        Me.cbLanguage.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cbLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLanguage.FormattingEnabled = True
        Me.cbLanguage.Location = New System.Drawing.Point(142, 149)
        Me.cbLanguage.Name = "cbLanguage"
        Me.cbLanguage.Size = New System.Drawing.Size(335, 21)
        Me.cbLanguage.TabIndex = 211
        '
        'lbMood
        '
        Me.lbMood.AutoSize = True
        Me.lbMood.Location = New System.Drawing.Point(7, 98)
        Me.lbMood.Name = "lbMood"
        Me.lbMood.Size = New System.Drawing.Size(34, 13)
        Me.lbMood.TabIndex = 208
        Me.lbMood.Text = "Mood"
        Me.lbMood.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbGender
        '
        Me.lbGender.AutoSize = True
        Me.lbGender.Location = New System.Drawing.Point(7, 125)
        Me.lbGender.Name = "lbGender"
        Me.lbGender.Size = New System.Drawing.Size(42, 13)
        Me.lbGender.TabIndex = 209
        Me.lbGender.Text = "Gender:"
        Me.lbGender.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbTrackLanguage
        '
        Me.lbTrackLanguage.AutoSize = True
        Me.lbTrackLanguage.Location = New System.Drawing.Point(7, 152)
        Me.lbTrackLanguage.Name = "lbTrackLanguage"
        Me.lbTrackLanguage.Size = New System.Drawing.Size(55, 13)
        Me.lbTrackLanguage.TabIndex = 210
        Me.lbTrackLanguage.Text = "Language"
        Me.lbTrackLanguage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grRepeatOverride
        '
        Me.grRepeatOverride.Controls.Add(Me.lbTrackSeparation)
        Me.grRepeatOverride.Controls.Add(Me.lbMinutes3)
        Me.grRepeatOverride.Controls.Add(Me.lbMinutes2)
        Me.grRepeatOverride.Controls.Add(Me.lbMinutes4)
        Me.grRepeatOverride.Controls.Add(Me.lbMinutes1)
        Me.grRepeatOverride.Controls.Add(Me.nmTrackRepeat)
        Me.grRepeatOverride.Controls.Add(Me.lbAlbumRepeat)
        Me.grRepeatOverride.Controls.Add(Me.lbArtistRepeat)
        Me.grRepeatOverride.Controls.Add(Me.nmAlbumRepeat)
        Me.grRepeatOverride.Controls.Add(Me.nmArtistRepeat)
        Me.grRepeatOverride.Controls.Add(Me.lbTitleRepeat)
        Me.grRepeatOverride.Controls.Add(Me.nmTitleRepeat)
        Me.grRepeatOverride.Location = New System.Drawing.Point(12, 301)
        Me.grRepeatOverride.Name = "grRepeatOverride"
        Me.grRepeatOverride.Size = New System.Drawing.Size(488, 120)
        Me.grRepeatOverride.TabIndex = 101
        Me.grRepeatOverride.TabStop = False
        Me.grRepeatOverride.Text = "Repeat Override"
        '
        'lbStatus
        '
        Me.lbStatus.AutoSize = True
        Me.lbStatus.Location = New System.Drawing.Point(19, 434)
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.Size = New System.Drawing.Size(10, 13)
        Me.lbStatus.TabIndex = 100
        Me.lbStatus.Text = "-"
        '
        'RotationForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(511, 461)
        Me.Controls.Add(Me.lbStatus)
        Me.Controls.Add(Me.grRepeatOverride)
        Me.Controls.Add(Me.grProperties)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butOK)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "RotationForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Rotation"
        CType(Me.nmTrackRepeat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmArtistRepeat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmTitleRepeat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmAlbumRepeat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grProperties.ResumeLayout(False)
        Me.grProperties.PerformLayout()
        Me.grRepeatOverride.ResumeLayout(False)
        Me.grRepeatOverride.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents cbCategory As System.Windows.Forms.ComboBox
    Private WithEvents cbSubcategory As System.Windows.Forms.ComboBox
    Private WithEvents cbSweeper As System.Windows.Forms.ComboBox
    Private WithEvents cbGenre As System.Windows.Forms.ComboBox
    Private WithEvents cbSelType As System.Windows.Forms.ComboBox
    Private WithEvents lbCategory As System.Windows.Forms.Label
    Private WithEvents lbSubcategory As System.Windows.Forms.Label
    Private WithEvents lbGenre As System.Windows.Forms.Label
    Private WithEvents lbSelectionType As System.Windows.Forms.Label
    Private WithEvents lbSweeper As System.Windows.Forms.Label
    Private WithEvents butOK As System.Windows.Forms.Button
    Private WithEvents butCancel As System.Windows.Forms.Button
    Private WithEvents lbTrackSeparation As System.Windows.Forms.Label
    Private WithEvents nmTrackRepeat As System.Windows.Forms.NumericUpDown
    Private WithEvents lbArtistRepeat As System.Windows.Forms.Label
    Private WithEvents nmArtistRepeat As System.Windows.Forms.NumericUpDown
    Private WithEvents nmTitleRepeat As System.Windows.Forms.NumericUpDown
    Private WithEvents lbTitleRepeat As System.Windows.Forms.Label
    Private WithEvents nmAlbumRepeat As System.Windows.Forms.NumericUpDown
    Private WithEvents lbAlbumRepeat As System.Windows.Forms.Label
    Private WithEvents lbMinutes1 As System.Windows.Forms.Label
    Private WithEvents lbMinutes2 As System.Windows.Forms.Label
    Private WithEvents lbMinutes3 As System.Windows.Forms.Label
    Private WithEvents lbMinutes4 As System.Windows.Forms.Label
    Private WithEvents grProperties As System.Windows.Forms.GroupBox
    Private WithEvents cbEndType As System.Windows.Forms.ComboBox
    Private WithEvents lbEndType As System.Windows.Forms.Label
    Private WithEvents cbStartType As System.Windows.Forms.ComboBox
    Private WithEvents lbStartType As System.Windows.Forms.Label
    Private WithEvents cbMood As System.Windows.Forms.ComboBox
    Private WithEvents cbGender As System.Windows.Forms.ComboBox
    Private WithEvents cbLanguage As System.Windows.Forms.ComboBox
    Private WithEvents lbMood As System.Windows.Forms.Label
    Private WithEvents lbGender As System.Windows.Forms.Label
    Private WithEvents lbTrackLanguage As System.Windows.Forms.Label
    Private WithEvents grRepeatOverride As System.Windows.Forms.GroupBox
    Private WithEvents lbStatus As System.Windows.Forms.Label
End Class
