<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormExport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormExport))
        Me.grFields = New System.Windows.Forms.GroupBox()
        Me.txSubcategory = New System.Windows.Forms.TextBox()
        Me.ckPath = New System.Windows.Forms.CheckBox()
        Me.txGenre = New System.Windows.Forms.TextBox()
        Me.txDuration = New System.Windows.Forms.TextBox()
        Me.txYear = New System.Windows.Forms.TextBox()
        Me.txAlbum = New System.Windows.Forms.TextBox()
        Me.txTitle = New System.Windows.Forms.TextBox()
        Me.txArtist = New System.Windows.Forms.TextBox()
        Me.txPath = New System.Windows.Forms.TextBox()
        Me.txID = New System.Windows.Forms.TextBox()
        Me.ckYear = New System.Windows.Forms.CheckBox()
        Me.ckDuration = New System.Windows.Forms.CheckBox()
        Me.ckGenre = New System.Windows.Forms.CheckBox()
        Me.ckSubcategory = New System.Windows.Forms.CheckBox()
        Me.ckAlbum = New System.Windows.Forms.CheckBox()
        Me.ckTitle = New System.Windows.Forms.CheckBox()
        Me.ckArtist = New System.Windows.Forms.CheckBox()
        Me.ckID = New System.Windows.Forms.CheckBox()
        Me.butClose = New System.Windows.Forms.Button()
        Me.butExport = New System.Windows.Forms.Button()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.grOptions = New System.Windows.Forms.GroupBox()
        Me.butPath = New System.Windows.Forms.Button()
        Me.txCSVPath = New System.Windows.Forms.TextBox()
        Me.ckEnabled = New System.Windows.Forms.CheckBox()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cbCategory = New System.Windows.Forms.ComboBox()
        Me.lbCategory = New System.Windows.Forms.Label()
        Me.cbSubcategory = New System.Windows.Forms.ComboBox()
        Me.lbSubcategory = New System.Windows.Forms.Label()
        Me.cbGenre = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.grFields.SuspendLayout()
        Me.grOptions.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grFields
        '
        Me.grFields.Controls.Add(Me.txSubcategory)
        Me.grFields.Controls.Add(Me.ckPath)
        Me.grFields.Controls.Add(Me.txGenre)
        Me.grFields.Controls.Add(Me.txDuration)
        Me.grFields.Controls.Add(Me.txYear)
        Me.grFields.Controls.Add(Me.txAlbum)
        Me.grFields.Controls.Add(Me.txTitle)
        Me.grFields.Controls.Add(Me.txArtist)
        Me.grFields.Controls.Add(Me.txPath)
        Me.grFields.Controls.Add(Me.txID)
        Me.grFields.Controls.Add(Me.ckYear)
        Me.grFields.Controls.Add(Me.ckDuration)
        Me.grFields.Controls.Add(Me.ckGenre)
        Me.grFields.Controls.Add(Me.ckSubcategory)
        Me.grFields.Controls.Add(Me.ckAlbum)
        Me.grFields.Controls.Add(Me.ckTitle)
        Me.grFields.Controls.Add(Me.ckArtist)
        Me.grFields.Controls.Add(Me.ckID)
        Me.grFields.Location = New System.Drawing.Point(304, 12)
        Me.grFields.Name = "grFields"
        Me.grFields.Size = New System.Drawing.Size(286, 266)
        Me.grFields.TabIndex = 0
        Me.grFields.TabStop = False
        Me.grFields.Text = "Fields to Export"
        '
        'txSubcategory
        '
        Me.txSubcategory.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txSubcategory.Location = New System.Drawing.Point(120, 156)
        Me.txSubcategory.Name = "txSubcategory"
        Me.txSubcategory.Size = New System.Drawing.Size(149, 20)
        Me.txSubcategory.TabIndex = 110
        Me.txSubcategory.Text = "Subcategory"
        '
        'ckPath
        '
        Me.ckPath.Checked = True
        Me.ckPath.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckPath.Enabled = False
        Me.ckPath.Location = New System.Drawing.Point(13, 51)
        Me.ckPath.Margin = New System.Windows.Forms.Padding(0)
        Me.ckPath.Name = "ckPath"
        Me.ckPath.Size = New System.Drawing.Size(104, 20)
        Me.ckPath.TabIndex = 20
        Me.ckPath.Text = "Path"
        Me.ckPath.UseVisualStyleBackColor = True
        '
        'txGenre
        '
        Me.txGenre.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txGenre.Location = New System.Drawing.Point(120, 182)
        Me.txGenre.Name = "txGenre"
        Me.txGenre.Size = New System.Drawing.Size(149, 20)
        Me.txGenre.TabIndex = 130
        Me.txGenre.Text = "Genre"
        '
        'txDuration
        '
        Me.txDuration.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txDuration.Location = New System.Drawing.Point(120, 208)
        Me.txDuration.Name = "txDuration"
        Me.txDuration.Size = New System.Drawing.Size(149, 20)
        Me.txDuration.TabIndex = 150
        Me.txDuration.Text = "Duration"
        '
        'txYear
        '
        Me.txYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txYear.Location = New System.Drawing.Point(120, 234)
        Me.txYear.Name = "txYear"
        Me.txYear.Size = New System.Drawing.Size(149, 20)
        Me.txYear.TabIndex = 170
        Me.txYear.Text = "Year"
        '
        'txAlbum
        '
        Me.txAlbum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txAlbum.Location = New System.Drawing.Point(120, 130)
        Me.txAlbum.Name = "txAlbum"
        Me.txAlbum.Size = New System.Drawing.Size(149, 20)
        Me.txAlbum.TabIndex = 90
        Me.txAlbum.Text = "Album"
        '
        'txTitle
        '
        Me.txTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txTitle.Location = New System.Drawing.Point(120, 104)
        Me.txTitle.Name = "txTitle"
        Me.txTitle.Size = New System.Drawing.Size(149, 20)
        Me.txTitle.TabIndex = 70
        Me.txTitle.Text = "Title"
        '
        'txArtist
        '
        Me.txArtist.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txArtist.Location = New System.Drawing.Point(120, 78)
        Me.txArtist.Name = "txArtist"
        Me.txArtist.Size = New System.Drawing.Size(149, 20)
        Me.txArtist.TabIndex = 50
        Me.txArtist.Text = "Artist"
        '
        'txPath
        '
        Me.txPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txPath.Location = New System.Drawing.Point(120, 52)
        Me.txPath.Name = "txPath"
        Me.txPath.Size = New System.Drawing.Size(149, 20)
        Me.txPath.TabIndex = 30
        Me.txPath.Text = "Path"
        '
        'txID
        '
        Me.txID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txID.Location = New System.Drawing.Point(120, 26)
        Me.txID.Name = "txID"
        Me.txID.Size = New System.Drawing.Size(149, 20)
        Me.txID.TabIndex = 10
        Me.txID.Text = "ID"
        '
        'ckYear
        '
        Me.ckYear.Location = New System.Drawing.Point(13, 233)
        Me.ckYear.Margin = New System.Windows.Forms.Padding(0)
        Me.ckYear.Name = "ckYear"
        Me.ckYear.Size = New System.Drawing.Size(104, 20)
        Me.ckYear.TabIndex = 160
        Me.ckYear.Text = "Year"
        Me.ckYear.UseVisualStyleBackColor = True
        '
        'ckDuration
        '
        Me.ckDuration.Location = New System.Drawing.Point(13, 207)
        Me.ckDuration.Margin = New System.Windows.Forms.Padding(0)
        Me.ckDuration.Name = "ckDuration"
        Me.ckDuration.Size = New System.Drawing.Size(104, 20)
        Me.ckDuration.TabIndex = 140
        Me.ckDuration.Text = "Duration"
        Me.ckDuration.UseVisualStyleBackColor = True
        '
        'ckGenre
        '
        Me.ckGenre.Location = New System.Drawing.Point(13, 181)
        Me.ckGenre.Margin = New System.Windows.Forms.Padding(0)
        Me.ckGenre.Name = "ckGenre"
        Me.ckGenre.Size = New System.Drawing.Size(104, 20)
        Me.ckGenre.TabIndex = 120
        Me.ckGenre.Text = "Genre"
        Me.ckGenre.UseVisualStyleBackColor = True
        '
        'ckSubcategory
        '
        Me.ckSubcategory.Location = New System.Drawing.Point(13, 155)
        Me.ckSubcategory.Margin = New System.Windows.Forms.Padding(0)
        Me.ckSubcategory.Name = "ckSubcategory"
        Me.ckSubcategory.Size = New System.Drawing.Size(104, 20)
        Me.ckSubcategory.TabIndex = 100
        Me.ckSubcategory.Text = "Subcategory"
        Me.ckSubcategory.UseVisualStyleBackColor = True
        '
        'ckAlbum
        '
        Me.ckAlbum.Location = New System.Drawing.Point(13, 129)
        Me.ckAlbum.Margin = New System.Windows.Forms.Padding(0)
        Me.ckAlbum.Name = "ckAlbum"
        Me.ckAlbum.Size = New System.Drawing.Size(104, 20)
        Me.ckAlbum.TabIndex = 80
        Me.ckAlbum.Text = "Album"
        Me.ckAlbum.UseVisualStyleBackColor = True
        '
        'ckTitle
        '
        Me.ckTitle.Location = New System.Drawing.Point(13, 103)
        Me.ckTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.ckTitle.Name = "ckTitle"
        Me.ckTitle.Size = New System.Drawing.Size(104, 20)
        Me.ckTitle.TabIndex = 60
        Me.ckTitle.Text = "Title"
        Me.ckTitle.UseVisualStyleBackColor = True
        '
        'ckArtist
        '
        Me.ckArtist.Location = New System.Drawing.Point(13, 77)
        Me.ckArtist.Margin = New System.Windows.Forms.Padding(0)
        Me.ckArtist.Name = "ckArtist"
        Me.ckArtist.Size = New System.Drawing.Size(104, 20)
        Me.ckArtist.TabIndex = 40
        Me.ckArtist.Text = "Artist"
        Me.ckArtist.UseVisualStyleBackColor = True
        '
        'ckID
        '
        Me.ckID.Location = New System.Drawing.Point(13, 25)
        Me.ckID.Margin = New System.Windows.Forms.Padding(0)
        Me.ckID.Name = "ckID"
        Me.ckID.Size = New System.Drawing.Size(104, 20)
        Me.ckID.TabIndex = 0
        Me.ckID.Text = "ID"
        Me.ckID.UseVisualStyleBackColor = True
        '
        'butClose
        '
        Me.butClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butClose.Location = New System.Drawing.Point(512, 311)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(75, 23)
        Me.butClose.TabIndex = 1
        Me.butClose.Text = "Close"
        Me.butClose.UseVisualStyleBackColor = True
        '
        'butExport
        '
        Me.butExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butExport.Location = New System.Drawing.Point(431, 311)
        Me.butExport.Name = "butExport"
        Me.butExport.Size = New System.Drawing.Size(75, 23)
        Me.butExport.TabIndex = 2
        Me.butExport.Text = "Export"
        Me.butExport.UseVisualStyleBackColor = True
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'grOptions
        '
        Me.grOptions.Controls.Add(Me.butPath)
        Me.grOptions.Controls.Add(Me.txCSVPath)
        Me.grOptions.Controls.Add(Me.ckEnabled)
        Me.grOptions.Location = New System.Drawing.Point(12, 12)
        Me.grOptions.Name = "grOptions"
        Me.grOptions.Size = New System.Drawing.Size(286, 74)
        Me.grOptions.TabIndex = 3
        Me.grOptions.TabStop = False
        Me.grOptions.Text = "Export Options"
        '
        'butPath
        '
        Me.butPath.Location = New System.Drawing.Point(255, 43)
        Me.butPath.Name = "butPath"
        Me.butPath.Size = New System.Drawing.Size(25, 23)
        Me.butPath.TabIndex = 5
        Me.butPath.Text = "..."
        Me.butPath.UseVisualStyleBackColor = True
        '
        'txCSVPath
        '
        Me.txCSVPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txCSVPath.Location = New System.Drawing.Point(13, 44)
        Me.txCSVPath.Name = "txCSVPath"
        Me.txCSVPath.ReadOnly = True
        Me.txCSVPath.Size = New System.Drawing.Size(236, 20)
        Me.txCSVPath.TabIndex = 171
        '
        'ckEnabled
        '
        Me.ckEnabled.Checked = True
        Me.ckEnabled.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckEnabled.Location = New System.Drawing.Point(13, 21)
        Me.ckEnabled.Margin = New System.Windows.Forms.Padding(0)
        Me.ckEnabled.Name = "ckEnabled"
        Me.ckEnabled.Size = New System.Drawing.Size(256, 20)
        Me.ckEnabled.TabIndex = 171
        Me.ckEnabled.Text = "Only Enabled Tracks"
        Me.ckEnabled.UseVisualStyleBackColor = True
        '
        'SaveFileDialog1
        '
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbGenre)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cbSubcategory)
        Me.GroupBox1.Controls.Add(Me.lbSubcategory)
        Me.GroupBox1.Controls.Add(Me.cbCategory)
        Me.GroupBox1.Controls.Add(Me.lbCategory)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 92)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(286, 186)
        Me.GroupBox1.TabIndex = 172
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Filters"
        '
        'cbCategory
        '
        Me.cbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCategory.FormattingEnabled = True
        Me.cbCategory.Location = New System.Drawing.Point(13, 43)
        Me.cbCategory.Name = "cbCategory"
        Me.cbCategory.Size = New System.Drawing.Size(267, 21)
        Me.cbCategory.TabIndex = 173
        '
        'lbCategory
        '
        Me.lbCategory.AutoSize = True
        Me.lbCategory.Location = New System.Drawing.Point(11, 27)
        Me.lbCategory.Name = "lbCategory"
        Me.lbCategory.Size = New System.Drawing.Size(49, 13)
        Me.lbCategory.TabIndex = 174
        Me.lbCategory.Text = "Category"
        '
        'cbSubcategory
        '
        Me.cbSubcategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSubcategory.FormattingEnabled = True
        Me.cbSubcategory.Location = New System.Drawing.Point(13, 85)
        Me.cbSubcategory.Name = "cbSubcategory"
        Me.cbSubcategory.Size = New System.Drawing.Size(267, 21)
        Me.cbSubcategory.TabIndex = 175
        '
        'lbSubcategory
        '
        Me.lbSubcategory.AutoSize = True
        Me.lbSubcategory.Location = New System.Drawing.Point(11, 69)
        Me.lbSubcategory.Name = "lbSubcategory"
        Me.lbSubcategory.Size = New System.Drawing.Size(67, 13)
        Me.lbSubcategory.TabIndex = 176
        Me.lbSubcategory.Text = "Subcategory"
        '
        'cbGenre
        '
        Me.cbGenre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGenre.FormattingEnabled = True
        Me.cbGenre.Location = New System.Drawing.Point(13, 128)
        Me.cbGenre.Name = "cbGenre"
        Me.cbGenre.Size = New System.Drawing.Size(267, 21)
        Me.cbGenre.TabIndex = 177
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 110)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 13)
        Me.Label1.TabIndex = 178
        Me.Label1.Text = "Genre"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 284)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(578, 21)
        Me.ProgressBar1.TabIndex = 173
        '
        'FormExport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(602, 344)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grOptions)
        Me.Controls.Add(Me.butExport)
        Me.Controls.Add(Me.butClose)
        Me.Controls.Add(Me.grFields)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FormExport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Database Export"
        Me.grFields.ResumeLayout(False)
        Me.grFields.PerformLayout()
        Me.grOptions.ResumeLayout(False)
        Me.grOptions.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents ckSubcategory As System.Windows.Forms.CheckBox
    Private WithEvents ckAlbum As System.Windows.Forms.CheckBox
    Private WithEvents ckTitle As System.Windows.Forms.CheckBox
    Private WithEvents ckArtist As System.Windows.Forms.CheckBox
    Private WithEvents ckGenre As System.Windows.Forms.CheckBox
    Private WithEvents ckYear As System.Windows.Forms.CheckBox
    Private WithEvents ckDuration As System.Windows.Forms.CheckBox
    Private WithEvents ckPath As System.Windows.Forms.CheckBox
    Private WithEvents txSubcategory As System.Windows.Forms.TextBox
    Private WithEvents txGenre As System.Windows.Forms.TextBox
    Private WithEvents txDuration As System.Windows.Forms.TextBox
    Private WithEvents txYear As System.Windows.Forms.TextBox
    Private WithEvents txAlbum As System.Windows.Forms.TextBox
    Private WithEvents txTitle As System.Windows.Forms.TextBox
    Private WithEvents txArtist As System.Windows.Forms.TextBox
    Private WithEvents txPath As System.Windows.Forms.TextBox
    Private WithEvents txID As System.Windows.Forms.TextBox
    Private WithEvents butClose As System.Windows.Forms.Button
    Private WithEvents butExport As System.Windows.Forms.Button
    Private WithEvents grOptions As System.Windows.Forms.GroupBox
    Private WithEvents ckEnabled As System.Windows.Forms.CheckBox
    Private WithEvents grFields As System.Windows.Forms.GroupBox
    Private WithEvents ckID As System.Windows.Forms.CheckBox
    Private WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Private WithEvents butPath As System.Windows.Forms.Button
    Private WithEvents txCSVPath As System.Windows.Forms.TextBox
    Private WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents cbCategory As System.Windows.Forms.ComboBox
    Private WithEvents cbGenre As System.Windows.Forms.ComboBox
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents cbSubcategory As System.Windows.Forms.ComboBox
    Private WithEvents lbSubcategory As System.Windows.Forms.Label
    Private WithEvents lbCategory As System.Windows.Forms.Label
    Private WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Private WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
End Class
