<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAdvancedRotation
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
        Me.cbCategories = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbSubcategory = New System.Windows.Forms.Label()
        Me.cbSubcategory = New System.Windows.Forms.ComboBox()
        Me.lbGenre = New System.Windows.Forms.Label()
        Me.cbGenre = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.grBPM = New System.Windows.Forms.GroupBox()
        Me.grGenre = New System.Windows.Forms.GroupBox()
        Me.grYear = New System.Windows.Forms.GroupBox()
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown()
        Me.ckGenre = New System.Windows.Forms.CheckBox()
        Me.ckBPM = New System.Windows.Forms.CheckBox()
        Me.ckYear = New System.Windows.Forms.CheckBox()
        Me.grMood = New System.Windows.Forms.GroupBox()
        Me.ckMood = New System.Windows.Forms.CheckBox()
        Me.cbMood = New System.Windows.Forms.ComboBox()
        Me.grPriority = New System.Windows.Forms.GroupBox()
        Me.ckPriority = New System.Windows.Forms.CheckBox()
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.NumericUpDown6 = New System.Windows.Forms.NumericUpDown()
        Me.grGender = New System.Windows.Forms.GroupBox()
        Me.cbGender = New System.Windows.Forms.ComboBox()
        Me.ckGender = New System.Windows.Forms.CheckBox()
        Me.grNationality = New System.Windows.Forms.GroupBox()
        Me.cbLanguage = New System.Windows.Forms.ComboBox()
        Me.ckLanguage = New System.Windows.Forms.CheckBox()
        Me.butAddEntry = New System.Windows.Forms.Button()
        Me.butCancel = New System.Windows.Forms.Button()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grBPM.SuspendLayout()
        Me.grGenre.SuspendLayout()
        Me.grYear.SuspendLayout()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grMood.SuspendLayout()
        Me.grPriority.SuspendLayout()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grGender.SuspendLayout()
        Me.grNationality.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbCategories
        '
        Me.cbCategories.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCategories.FormattingEnabled = True
        Me.cbCategories.Location = New System.Drawing.Point(6, 45)
        Me.cbCategories.Name = "cbCategories"
        Me.cbCategories.Size = New System.Drawing.Size(213, 21)
        Me.cbCategories.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(191, 23)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Catgory"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lbSubcategory
        '
        Me.lbSubcategory.Location = New System.Drawing.Point(6, 69)
        Me.lbSubcategory.Name = "lbSubcategory"
        Me.lbSubcategory.Size = New System.Drawing.Size(191, 23)
        Me.lbSubcategory.TabIndex = 4
        Me.lbSubcategory.Text = "Subcatgory"
        Me.lbSubcategory.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cbSubcategory
        '
        Me.cbSubcategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSubcategory.FormattingEnabled = True
        Me.cbSubcategory.Location = New System.Drawing.Point(6, 94)
        Me.cbSubcategory.Name = "cbSubcategory"
        Me.cbSubcategory.Size = New System.Drawing.Size(213, 21)
        Me.cbSubcategory.TabIndex = 3
        '
        'lbGenre
        '
        Me.lbGenre.Location = New System.Drawing.Point(6, 118)
        Me.lbGenre.Name = "lbGenre"
        Me.lbGenre.Size = New System.Drawing.Size(191, 23)
        Me.lbGenre.TabIndex = 6
        Me.lbGenre.Text = "Genre"
        Me.lbGenre.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cbGenre
        '
        Me.cbGenre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGenre.FormattingEnabled = True
        Me.cbGenre.Location = New System.Drawing.Point(6, 143)
        Me.cbGenre.Name = "cbGenre"
        Me.cbGenre.Size = New System.Drawing.Size(213, 21)
        Me.cbGenre.TabIndex = 5
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(64, 23)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(73, 20)
        Me.NumericUpDown1.TabIndex = 9
        Me.NumericUpDown1.Value = New Decimal(New Integer() {110, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 20)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "From"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Location = New System.Drawing.Point(64, 49)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.NumericUpDown2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(73, 20)
        Me.NumericUpDown2.TabIndex = 11
        Me.NumericUpDown2.Value = New Decimal(New Integer() {120, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 20)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "To"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grBPM
        '
        Me.grBPM.Controls.Add(Me.ckBPM)
        Me.grBPM.Controls.Add(Me.NumericUpDown1)
        Me.grBPM.Controls.Add(Me.Label3)
        Me.grBPM.Controls.Add(Me.Label2)
        Me.grBPM.Controls.Add(Me.NumericUpDown2)
        Me.grBPM.Location = New System.Drawing.Point(12, 389)
        Me.grBPM.Name = "grBPM"
        Me.grBPM.Size = New System.Drawing.Size(225, 75)
        Me.grBPM.TabIndex = 13
        Me.grBPM.TabStop = False
        Me.grBPM.Text = "BPM Range"
        '
        'grGenre
        '
        Me.grGenre.Controls.Add(Me.ckGenre)
        Me.grGenre.Controls.Add(Me.Label1)
        Me.grGenre.Controls.Add(Me.cbCategories)
        Me.grGenre.Controls.Add(Me.lbGenre)
        Me.grGenre.Controls.Add(Me.cbSubcategory)
        Me.grGenre.Controls.Add(Me.cbGenre)
        Me.grGenre.Controls.Add(Me.lbSubcategory)
        Me.grGenre.Location = New System.Drawing.Point(12, 12)
        Me.grGenre.Name = "grGenre"
        Me.grGenre.Size = New System.Drawing.Size(225, 170)
        Me.grGenre.TabIndex = 14
        Me.grGenre.TabStop = False
        Me.grGenre.Text = "Category/Genre"
        '
        'grYear
        '
        Me.grYear.Controls.Add(Me.ckYear)
        Me.grYear.Controls.Add(Me.NumericUpDown3)
        Me.grYear.Controls.Add(Me.Label4)
        Me.grYear.Controls.Add(Me.Label5)
        Me.grYear.Controls.Add(Me.NumericUpDown4)
        Me.grYear.Location = New System.Drawing.Point(12, 470)
        Me.grYear.Name = "grYear"
        Me.grYear.Size = New System.Drawing.Size(225, 75)
        Me.grYear.TabIndex = 17
        Me.grYear.TabStop = False
        Me.grYear.Text = "Year Range"
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Location = New System.Drawing.Point(64, 23)
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {2100, 0, 0, 0})
        Me.NumericUpDown3.Minimum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(73, 20)
        Me.NumericUpDown3.TabIndex = 9
        Me.NumericUpDown3.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 47)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 20)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "To"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 20)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "From"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.Location = New System.Drawing.Point(64, 49)
        Me.NumericUpDown4.Maximum = New Decimal(New Integer() {2100, 0, 0, 0})
        Me.NumericUpDown4.Minimum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Size = New System.Drawing.Size(73, 20)
        Me.NumericUpDown4.TabIndex = 11
        Me.NumericUpDown4.Value = New Decimal(New Integer() {2013, 0, 0, 0})
        '
        'ckGenre
        '
        Me.ckGenre.AutoSize = True
        Me.ckGenre.Location = New System.Drawing.Point(203, 14)
        Me.ckGenre.Name = "ckGenre"
        Me.ckGenre.Size = New System.Drawing.Size(15, 14)
        Me.ckGenre.TabIndex = 7
        Me.ckGenre.UseVisualStyleBackColor = True
        '
        'ckBPM
        '
        Me.ckBPM.AutoSize = True
        Me.ckBPM.Location = New System.Drawing.Point(204, 14)
        Me.ckBPM.Name = "ckBPM"
        Me.ckBPM.Size = New System.Drawing.Size(15, 14)
        Me.ckBPM.TabIndex = 8
        Me.ckBPM.UseVisualStyleBackColor = True
        '
        'ckYear
        '
        Me.ckYear.AutoSize = True
        Me.ckYear.Location = New System.Drawing.Point(204, 14)
        Me.ckYear.Name = "ckYear"
        Me.ckYear.Size = New System.Drawing.Size(15, 14)
        Me.ckYear.TabIndex = 13
        Me.ckYear.UseVisualStyleBackColor = True
        '
        'grMood
        '
        Me.grMood.Controls.Add(Me.cbMood)
        Me.grMood.Controls.Add(Me.ckMood)
        Me.grMood.Location = New System.Drawing.Point(12, 188)
        Me.grMood.Name = "grMood"
        Me.grMood.Size = New System.Drawing.Size(225, 60)
        Me.grMood.TabIndex = 15
        Me.grMood.TabStop = False
        Me.grMood.Text = "Mood"
        '
        'ckMood
        '
        Me.ckMood.AutoSize = True
        Me.ckMood.Location = New System.Drawing.Point(203, 14)
        Me.ckMood.Name = "ckMood"
        Me.ckMood.Size = New System.Drawing.Size(15, 14)
        Me.ckMood.TabIndex = 7
        Me.ckMood.UseVisualStyleBackColor = True
        '
        'cbMood
        '
        Me.cbMood.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMood.FormattingEnabled = True
        Me.cbMood.Location = New System.Drawing.Point(6, 34)
        Me.cbMood.Name = "cbMood"
        Me.cbMood.Size = New System.Drawing.Size(213, 21)
        Me.cbMood.TabIndex = 8
        '
        'grPriority
        '
        Me.grPriority.Controls.Add(Me.ckPriority)
        Me.grPriority.Controls.Add(Me.NumericUpDown5)
        Me.grPriority.Controls.Add(Me.Label6)
        Me.grPriority.Controls.Add(Me.Label7)
        Me.grPriority.Controls.Add(Me.NumericUpDown6)
        Me.grPriority.Location = New System.Drawing.Point(12, 551)
        Me.grPriority.Name = "grPriority"
        Me.grPriority.Size = New System.Drawing.Size(225, 75)
        Me.grPriority.TabIndex = 18
        Me.grPriority.TabStop = False
        Me.grPriority.Text = "Priority Range"
        '
        'ckPriority
        '
        Me.ckPriority.AutoSize = True
        Me.ckPriority.Location = New System.Drawing.Point(204, 14)
        Me.ckPriority.Name = "ckPriority"
        Me.ckPriority.Size = New System.Drawing.Size(15, 14)
        Me.ckPriority.TabIndex = 13
        Me.ckPriority.UseVisualStyleBackColor = True
        '
        'NumericUpDown5
        '
        Me.NumericUpDown5.Location = New System.Drawing.Point(64, 23)
        Me.NumericUpDown5.Name = "NumericUpDown5"
        Me.NumericUpDown5.Size = New System.Drawing.Size(73, 20)
        Me.NumericUpDown5.TabIndex = 9
        Me.NumericUpDown5.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(6, 47)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 20)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "To"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(6, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 20)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "From"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NumericUpDown6
        '
        Me.NumericUpDown6.Location = New System.Drawing.Point(64, 49)
        Me.NumericUpDown6.Name = "NumericUpDown6"
        Me.NumericUpDown6.Size = New System.Drawing.Size(73, 20)
        Me.NumericUpDown6.TabIndex = 11
        Me.NumericUpDown6.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'grGender
        '
        Me.grGender.Controls.Add(Me.cbGender)
        Me.grGender.Controls.Add(Me.ckGender)
        Me.grGender.Location = New System.Drawing.Point(12, 257)
        Me.grGender.Name = "grGender"
        Me.grGender.Size = New System.Drawing.Size(225, 60)
        Me.grGender.TabIndex = 16
        Me.grGender.TabStop = False
        Me.grGender.Text = "Gender"
        '
        'cbGender
        '
        Me.cbGender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGender.FormattingEnabled = True
        Me.cbGender.Items.AddRange(New Object() {"Male", "Female", "Group"})
        Me.cbGender.Location = New System.Drawing.Point(6, 34)
        Me.cbGender.Name = "cbGender"
        Me.cbGender.Size = New System.Drawing.Size(213, 21)
        Me.cbGender.TabIndex = 8
        '
        'ckGender
        '
        Me.ckGender.AutoSize = True
        Me.ckGender.Location = New System.Drawing.Point(203, 14)
        Me.ckGender.Name = "ckGender"
        Me.ckGender.Size = New System.Drawing.Size(15, 14)
        Me.ckGender.TabIndex = 7
        Me.ckGender.UseVisualStyleBackColor = True
        '
        'grNationality
        '
        Me.grNationality.Controls.Add(Me.cbLanguage)
        Me.grNationality.Controls.Add(Me.ckLanguage)
        Me.grNationality.Location = New System.Drawing.Point(12, 323)
        Me.grNationality.Name = "grNationality"
        Me.grNationality.Size = New System.Drawing.Size(225, 60)
        Me.grNationality.TabIndex = 17
        Me.grNationality.TabStop = False
        Me.grNationality.Text = "Language"
        '
        'cbLanguage
        '
        Me.cbLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLanguage.FormattingEnabled = True
        Me.cbLanguage.Location = New System.Drawing.Point(6, 34)
        Me.cbLanguage.Name = "cbLanguage"
        Me.cbLanguage.Size = New System.Drawing.Size(213, 21)
        Me.cbLanguage.TabIndex = 8
        '
        'ckLanguage
        '
        Me.ckLanguage.AutoSize = True
        Me.ckLanguage.Location = New System.Drawing.Point(203, 14)
        Me.ckLanguage.Name = "ckLanguage"
        Me.ckLanguage.Size = New System.Drawing.Size(15, 14)
        Me.ckLanguage.TabIndex = 7
        Me.ckLanguage.UseVisualStyleBackColor = True
        '
        'butAddEntry
        '
        Me.butAddEntry.Location = New System.Drawing.Point(137, 629)
        Me.butAddEntry.Name = "butAddEntry"
        Me.butAddEntry.Size = New System.Drawing.Size(100, 23)
        Me.butAddEntry.TabIndex = 19
        Me.butAddEntry.Text = "ADD"
        Me.butAddEntry.UseVisualStyleBackColor = True
        '
        'butCancel
        '
        Me.butCancel.Enabled = False
        Me.butCancel.Location = New System.Drawing.Point(12, 629)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(100, 23)
        Me.butCancel.TabIndex = 20
        Me.butCancel.Text = "CANCEL"
        Me.butCancel.UseVisualStyleBackColor = True
        '
        'FormAdvancedRotation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 662)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butAddEntry)
        Me.Controls.Add(Me.grNationality)
        Me.Controls.Add(Me.grGender)
        Me.Controls.Add(Me.grPriority)
        Me.Controls.Add(Me.grMood)
        Me.Controls.Add(Me.grYear)
        Me.Controls.Add(Me.grGenre)
        Me.Controls.Add(Me.grBPM)
        Me.Name = "FormAdvancedRotation"
        Me.Text = "FormAdvancedRotation"
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grBPM.ResumeLayout(False)
        Me.grBPM.PerformLayout()
        Me.grGenre.ResumeLayout(False)
        Me.grGenre.PerformLayout()
        Me.grYear.ResumeLayout(False)
        Me.grYear.PerformLayout()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grMood.ResumeLayout(False)
        Me.grMood.PerformLayout()
        Me.grPriority.ResumeLayout(False)
        Me.grPriority.PerformLayout()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grGender.ResumeLayout(False)
        Me.grGender.PerformLayout()
        Me.grNationality.ResumeLayout(False)
        Me.grNationality.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents cbCategories As System.Windows.Forms.ComboBox
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents lbSubcategory As System.Windows.Forms.Label
    Private WithEvents cbSubcategory As System.Windows.Forms.ComboBox
    Private WithEvents lbGenre As System.Windows.Forms.Label
    Private WithEvents cbGenre As System.Windows.Forms.ComboBox
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Private WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents grBPM As System.Windows.Forms.GroupBox
    Private WithEvents grGenre As System.Windows.Forms.GroupBox
    Private WithEvents grYear As System.Windows.Forms.GroupBox
    Private WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Private WithEvents ckBPM As System.Windows.Forms.CheckBox
    Private WithEvents ckGenre As System.Windows.Forms.CheckBox
    Private WithEvents ckYear As System.Windows.Forms.CheckBox
    Private WithEvents grMood As System.Windows.Forms.GroupBox
    Private WithEvents cbMood As System.Windows.Forms.ComboBox
    Private WithEvents ckMood As System.Windows.Forms.CheckBox
    Private WithEvents grPriority As System.Windows.Forms.GroupBox
    Private WithEvents ckPriority As System.Windows.Forms.CheckBox
    Private WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown
    Private WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents NumericUpDown6 As System.Windows.Forms.NumericUpDown
    Private WithEvents grGender As System.Windows.Forms.GroupBox
    Private WithEvents cbGender As System.Windows.Forms.ComboBox
    Private WithEvents ckGender As System.Windows.Forms.CheckBox
    Private WithEvents grNationality As System.Windows.Forms.GroupBox
    Private WithEvents cbLanguage As System.Windows.Forms.ComboBox
    Private WithEvents ckLanguage As System.Windows.Forms.CheckBox
    Private WithEvents butAddEntry As System.Windows.Forms.Button
    Private WithEvents butCancel As System.Windows.Forms.Button
End Class
