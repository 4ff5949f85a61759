<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSettings))
        Me.topLabel = New System.Windows.Forms.Label()
        Me.grOptions = New System.Windows.Forms.GroupBox()
        Me.cbEndingsSubcat = New System.Windows.Forms.ComboBox()
        Me.cbEndingsCat = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbSepSubcat = New System.Windows.Forms.ComboBox()
        Me.cbSepCat = New System.Windows.Forms.ComboBox()
        Me.cbIntroSubcat = New System.Windows.Forms.ComboBox()
        Me.cbIntroCat = New System.Windows.Forms.ComboBox()
        Me.lbZone = New System.Windows.Forms.Label()
        Me.lbColumns = New System.Windows.Forms.Label()
        Me.CBSubcategory = New System.Windows.Forms.ComboBox()
        Me.CBCategory = New System.Windows.Forms.ComboBox()
        Me.LbOnlyThisSubcategory = New System.Windows.Forms.Label()
        Me.nmMaxTraks = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ckShuffle = New System.Windows.Forms.CheckBox()
        Me.butOK = New System.Windows.Forms.Button()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.GrFilters = New System.Windows.Forms.GroupBox()
        Me.grOptions.SuspendLayout()
        CType(Me.nmMaxTraks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrFilters.SuspendLayout()
        Me.SuspendLayout()
        '
        'topLabel
        '
        Me.topLabel.BackColor = System.Drawing.Color.Black
        Me.topLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.topLabel.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.topLabel.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.topLabel.Location = New System.Drawing.Point(0, 0)
        Me.topLabel.Name = "topLabel"
        Me.topLabel.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.topLabel.Size = New System.Drawing.Size(800, 40)
        Me.topLabel.TabIndex = 30
        Me.topLabel.Text = "Settings"
        Me.topLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grOptions
        '
        Me.grOptions.Controls.Add(Me.nmMaxTraks)
        Me.grOptions.Controls.Add(Me.cbEndingsSubcat)
        Me.grOptions.Controls.Add(Me.cbEndingsCat)
        Me.grOptions.Controls.Add(Me.Label1)
        Me.grOptions.Controls.Add(Me.Label2)
        Me.grOptions.Controls.Add(Me.cbSepSubcat)
        Me.grOptions.Controls.Add(Me.cbSepCat)
        Me.grOptions.Controls.Add(Me.cbIntroSubcat)
        Me.grOptions.Controls.Add(Me.cbIntroCat)
        Me.grOptions.Controls.Add(Me.ckShuffle)
        Me.grOptions.Controls.Add(Me.lbZone)
        Me.grOptions.Controls.Add(Me.lbColumns)
        Me.grOptions.Location = New System.Drawing.Point(12, 52)
        Me.grOptions.Name = "grOptions"
        Me.grOptions.Size = New System.Drawing.Size(384, 233)
        Me.grOptions.TabIndex = 31
        Me.grOptions.TabStop = False
        Me.grOptions.Text = "Options"
        '
        'cbEndingsSubcat
        '
        Me.cbEndingsSubcat.AccessibleName = "endings subcategory"
        Me.cbEndingsSubcat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEndingsSubcat.FormattingEnabled = True
        Me.cbEndingsSubcat.Location = New System.Drawing.Point(195, 148)
        Me.cbEndingsSubcat.Name = "cbEndingsSubcat"
        Me.cbEndingsSubcat.Size = New System.Drawing.Size(180, 21)
        Me.cbEndingsSubcat.TabIndex = 44
        '
        'cbEndingsCat
        '
        Me.cbEndingsCat.AccessibleName = "endings category"
        Me.cbEndingsCat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEndingsCat.FormattingEnabled = True
        Me.cbEndingsCat.Location = New System.Drawing.Point(9, 148)
        Me.cbEndingsCat.Name = "cbEndingsCat"
        Me.cbEndingsCat.Size = New System.Drawing.Size(180, 21)
        Me.cbEndingsCat.TabIndex = 43
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 122)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(369, 23)
        Me.Label1.TabIndex = 42
        Me.Label1.Text = "Endings Subcategory"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbSepSubcat
        '
        Me.cbSepSubcat.AccessibleName = "transitions subcategory"
        Me.cbSepSubcat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSepSubcat.FormattingEnabled = True
        Me.cbSepSubcat.Location = New System.Drawing.Point(195, 98)
        Me.cbSepSubcat.Name = "cbSepSubcat"
        Me.cbSepSubcat.Size = New System.Drawing.Size(180, 21)
        Me.cbSepSubcat.TabIndex = 40
        '
        'cbSepCat
        '
        Me.cbSepCat.AccessibleName = "transitions category"
        Me.cbSepCat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSepCat.FormattingEnabled = True
        Me.cbSepCat.Location = New System.Drawing.Point(9, 98)
        Me.cbSepCat.Name = "cbSepCat"
        Me.cbSepCat.Size = New System.Drawing.Size(180, 21)
        Me.cbSepCat.TabIndex = 30
        '
        'cbIntroSubcat
        '
        Me.cbIntroSubcat.AccessibleName = "intro subcategory list"
        Me.cbIntroSubcat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbIntroSubcat.FormattingEnabled = True
        Me.cbIntroSubcat.Location = New System.Drawing.Point(195, 42)
        Me.cbIntroSubcat.Name = "cbIntroSubcat"
        Me.cbIntroSubcat.Size = New System.Drawing.Size(180, 21)
        Me.cbIntroSubcat.TabIndex = 20
        '
        'cbIntroCat
        '
        Me.cbIntroCat.AccessibleName = "intro category list"
        Me.cbIntroCat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbIntroCat.FormattingEnabled = True
        Me.cbIntroCat.Location = New System.Drawing.Point(9, 42)
        Me.cbIntroCat.Name = "cbIntroCat"
        Me.cbIntroCat.Size = New System.Drawing.Size(180, 21)
        Me.cbIntroCat.TabIndex = 10
        '
        'lbZone
        '
        Me.lbZone.Location = New System.Drawing.Point(6, 16)
        Me.lbZone.Name = "lbZone"
        Me.lbZone.Size = New System.Drawing.Size(369, 23)
        Me.lbZone.TabIndex = 9
        Me.lbZone.Text = "Intro Subcategory"
        Me.lbZone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbColumns
        '
        Me.lbColumns.Location = New System.Drawing.Point(6, 72)
        Me.lbColumns.Name = "lbColumns"
        Me.lbColumns.Size = New System.Drawing.Size(369, 23)
        Me.lbColumns.TabIndex = 1
        Me.lbColumns.Text = "Transitions Subcategory"
        Me.lbColumns.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CBSubcategory
        '
        Me.CBSubcategory.AccessibleName = "endings subcategory"
        Me.CBSubcategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBSubcategory.FormattingEnabled = True
        Me.CBSubcategory.Location = New System.Drawing.Point(195, 42)
        Me.CBSubcategory.Name = "CBSubcategory"
        Me.CBSubcategory.Size = New System.Drawing.Size(180, 21)
        Me.CBSubcategory.TabIndex = 49
        '
        'CBCategory
        '
        Me.CBCategory.AccessibleName = "endings category"
        Me.CBCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBCategory.FormattingEnabled = True
        Me.CBCategory.Location = New System.Drawing.Point(9, 42)
        Me.CBCategory.Name = "CBCategory"
        Me.CBCategory.Size = New System.Drawing.Size(180, 21)
        Me.CBCategory.TabIndex = 48
        '
        'LbOnlyThisSubcategory
        '
        Me.LbOnlyThisSubcategory.Location = New System.Drawing.Point(6, 16)
        Me.LbOnlyThisSubcategory.Name = "LbOnlyThisSubcategory"
        Me.LbOnlyThisSubcategory.Size = New System.Drawing.Size(369, 23)
        Me.LbOnlyThisSubcategory.TabIndex = 47
        Me.LbOnlyThisSubcategory.Text = "Only Music From Subcategory"
        Me.LbOnlyThisSubcategory.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nmMaxTraks
        '
        Me.nmMaxTraks.Location = New System.Drawing.Point(317, 205)
        Me.nmMaxTraks.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmMaxTraks.Name = "nmMaxTraks"
        Me.nmMaxTraks.Size = New System.Drawing.Size(61, 20)
        Me.nmMaxTraks.TabIndex = 46
        Me.nmMaxTraks.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AccessibleName = "maximum number of teasers"
        Me.Label2.Location = New System.Drawing.Point(9, 202)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(302, 23)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "Maximum Number of Tracks"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ckShuffle
        '
        Me.ckShuffle.AccessibleName = "shuffle teaser"
        Me.ckShuffle.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckShuffle.Location = New System.Drawing.Point(9, 175)
        Me.ckShuffle.Name = "ckShuffle"
        Me.ckShuffle.Size = New System.Drawing.Size(369, 24)
        Me.ckShuffle.TabIndex = 41
        Me.ckShuffle.Text = "Shuffle Teaser Tracks"
        Me.ckShuffle.UseVisualStyleBackColor = True
        '
        'butOK
        '
        Me.butOK.AccessibleName = "save"
        Me.butOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butOK.Location = New System.Drawing.Point(601, 289)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(91, 23)
        Me.butOK.TabIndex = 32
        Me.butOK.Text = "OK"
        Me.butOK.UseVisualStyleBackColor = True
        '
        'butCancel
        '
        Me.butCancel.AccessibleName = "cancel"
        Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.Location = New System.Drawing.Point(698, 289)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(91, 23)
        Me.butCancel.TabIndex = 33
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = True
        '
        'GrFilters
        '
        Me.GrFilters.Controls.Add(Me.LbOnlyThisSubcategory)
        Me.GrFilters.Controls.Add(Me.CBSubcategory)
        Me.GrFilters.Controls.Add(Me.CBCategory)
        Me.GrFilters.Location = New System.Drawing.Point(402, 52)
        Me.GrFilters.Name = "GrFilters"
        Me.GrFilters.Size = New System.Drawing.Size(386, 73)
        Me.GrFilters.TabIndex = 50
        Me.GrFilters.TabStop = False
        Me.GrFilters.Text = "Filters (PRO ONLY)"
        '
        'FormSettings
        '
        Me.AcceptButton = Me.butOK
        Me.AccessibleName = "Teaser options"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(800, 319)
        Me.Controls.Add(Me.GrFilters)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butOK)
        Me.Controls.Add(Me.grOptions)
        Me.Controls.Add(Me.topLabel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Teaser Settings"
        Me.grOptions.ResumeLayout(False)
        CType(Me.nmMaxTraks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrFilters.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents topLabel As System.Windows.Forms.Label
    Private WithEvents grOptions As System.Windows.Forms.GroupBox
    Private WithEvents lbZone As System.Windows.Forms.Label
    Private WithEvents lbColumns As System.Windows.Forms.Label
    Private WithEvents butOK As System.Windows.Forms.Button
    Private WithEvents cbSepSubcat As System.Windows.Forms.ComboBox
    Private WithEvents cbSepCat As System.Windows.Forms.ComboBox
    Private WithEvents cbIntroSubcat As System.Windows.Forms.ComboBox
    Private WithEvents cbIntroCat As System.Windows.Forms.ComboBox
    Private WithEvents ckShuffle As System.Windows.Forms.CheckBox
    Private WithEvents cbEndingsSubcat As System.Windows.Forms.ComboBox
    Private WithEvents cbEndingsCat As System.Windows.Forms.ComboBox
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents nmMaxTraks As System.Windows.Forms.NumericUpDown
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents butCancel As System.Windows.Forms.Button
    Private WithEvents CBSubcategory As System.Windows.Forms.ComboBox
    Private WithEvents CBCategory As System.Windows.Forms.ComboBox
    Private WithEvents LbOnlyThisSubcategory As System.Windows.Forms.Label
    Friend WithEvents GrFilters As System.Windows.Forms.GroupBox
End Class
