Partial Public Class CategoryManagerForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CategoryManagerForm))
        Me.bSaveGenre = New System.Windows.Forms.Button()
        Me.bAddGenre = New System.Windows.Forms.Button()
        Me.bDeleteGenre = New System.Windows.Forms.Button()
        Me.lsGenre = New System.Windows.Forms.ListBox()
        Me.bOk = New System.Windows.Forms.Button()
        Me.bDeleteSubcategory = New System.Windows.Forms.Button()
        Me.bSaveSubcategory = New System.Windows.Forms.Button()
        Me.bDeleteCategory = New System.Windows.Forms.Button()
        Me.bSaveCategory = New System.Windows.Forms.Button()
        Me.bAddCategory = New System.Windows.Forms.Button()
        Me.txtCategory = New System.Windows.Forms.TextBox()
        Me.bAddSubcategory = New System.Windows.Forms.Button()
        Me.txtSubcategory = New System.Windows.Forms.TextBox()
        Me.txtEditSubcategory = New System.Windows.Forms.TextBox()
        Me.cbCategory = New System.Windows.Forms.ListBox()
        Me.cbEditSubcategory = New System.Windows.Forms.ListBox()
        Me.gbEditCategories = New System.Windows.Forms.GroupBox()
        Me.gbEditSubcategory = New System.Windows.Forms.GroupBox()
        Me.gbEditGenres = New System.Windows.Forms.GroupBox()
        Me.txtAddGenre = New System.Windows.Forms.TextBox()
        Me.txtEditGenre = New System.Windows.Forms.TextBox()
        Me.txtEditCategory = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lsTitle = New System.Windows.Forms.Label()
        Me.gbEditCategories.SuspendLayout()
        Me.gbEditSubcategory.SuspendLayout()
        Me.gbEditGenres.SuspendLayout()
        Me.SuspendLayout()
        '
        'lsTitle
        '
        Me.lsTitle.BackColor = System.Drawing.Color.Black
        Me.lsTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lsTitle.Font = New System.Drawing.Font("Arial Black", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lsTitle.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.lsTitle.Location = New System.Drawing.Point(0, 0)
        Me.lsTitle.Name = "lsTitle"
        Me.lsTitle.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lsTitle.Size = New System.Drawing.Size(784, 40)
        Me.lsTitle.TabIndex = 533
        Me.lsTitle.Text = "Genres"
        Me.lsTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbEditCategories
        '
        Me.gbEditCategories.Controls.Add(Me.txtCategory)
        Me.gbEditCategories.Controls.Add(Me.bSaveCategory)
        Me.gbEditCategories.Controls.Add(Me.bAddCategory)
        Me.gbEditCategories.Controls.Add(Me.bDeleteCategory)
        Me.gbEditCategories.Controls.Add(Me.cbCategory)
        Me.gbEditCategories.Controls.Add(Me.txtEditCategory)
        Me.gbEditCategories.Location = New System.Drawing.Point(12, 51)
        Me.gbEditCategories.Name = "gbEditCategories"
        Me.gbEditCategories.Padding = New System.Windows.Forms.Padding(10, 5, 10, 5)
        Me.gbEditCategories.Size = New System.Drawing.Size(250, 332)
        Me.gbEditCategories.TabIndex = 10
        Me.gbEditCategories.TabStop = False
        Me.gbEditCategories.Text = "Edit Categories"
        '
        'txtCategory
        '
        Me.txtCategory.BackColor = System.Drawing.SystemColors.Window
        Me.txtCategory.Location = New System.Drawing.Point(11, 22)
        Me.txtCategory.Margin = New System.Windows.Forms.Padding(1)
        Me.txtCategory.Name = "txtCategory"
        Me.txtCategory.Size = New System.Drawing.Size(164, 20)
        Me.txtCategory.TabIndex = 0
        '
        'bSaveCategory
        '
        Me.bSaveCategory.Location = New System.Drawing.Point(11, 299)
        Me.bSaveCategory.Margin = New System.Windows.Forms.Padding(1)
        Me.bSaveCategory.Name = "bSaveCategory"
        Me.bSaveCategory.Size = New System.Drawing.Size(228, 25)
        Me.bSaveCategory.TabIndex = 5
        Me.bSaveCategory.Text = "SAVE"
        Me.bSaveCategory.UseVisualStyleBackColor = True
        '
        'bAddCategory
        '
        Me.bAddCategory.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold)
        Me.bAddCategory.Location = New System.Drawing.Point(177, 22)
        Me.bAddCategory.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddCategory.Name = "bAddCategory"
        Me.bAddCategory.Size = New System.Drawing.Size(30, 20)
        Me.bAddCategory.TabIndex = 1
        Me.bAddCategory.Text = "ADD"
        Me.bAddCategory.UseVisualStyleBackColor = True
        '
        'bDeleteCategory
        '
        Me.bDeleteCategory.Enabled = False
        Me.bDeleteCategory.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold)
        Me.bDeleteCategory.Location = New System.Drawing.Point(209, 22)
        Me.bDeleteCategory.Margin = New System.Windows.Forms.Padding(1)
        Me.bDeleteCategory.Name = "bDeleteCategory"
        Me.bDeleteCategory.Size = New System.Drawing.Size(30, 20)
        Me.bDeleteCategory.TabIndex = 6
        Me.bDeleteCategory.Text = "DEL"
        Me.bDeleteCategory.UseVisualStyleBackColor = True
        '
        'cbCategory
        '
        Me.cbCategory.FormattingEnabled = True
        Me.cbCategory.Location = New System.Drawing.Point(11, 46)
        Me.cbCategory.Margin = New System.Windows.Forms.Padding(1)
        Me.cbCategory.Name = "cbCategory"
        Me.cbCategory.Size = New System.Drawing.Size(228, 225)
        Me.cbCategory.TabIndex = 8
        '
        'txtEditCategory
        '
        Me.txtEditCategory.BackColor = System.Drawing.SystemColors.Window
        Me.txtEditCategory.Location = New System.Drawing.Point(11, 276)
        Me.txtEditCategory.Margin = New System.Windows.Forms.Padding(1)
        Me.txtEditCategory.Name = "txtEditCategory"
        Me.txtEditCategory.Size = New System.Drawing.Size(228, 20)
        Me.txtEditCategory.TabIndex = 3
        '
        'gbEditSubcategory
        '
        Me.gbEditSubcategory.Controls.Add(Me.txtEditSubcategory)
        Me.gbEditSubcategory.Controls.Add(Me.bDeleteSubcategory)
        Me.gbEditSubcategory.Controls.Add(Me.cbEditSubcategory)
        Me.gbEditSubcategory.Controls.Add(Me.txtSubcategory)
        Me.gbEditSubcategory.Controls.Add(Me.bSaveSubcategory)
        Me.gbEditSubcategory.Controls.Add(Me.bAddSubcategory)
        Me.gbEditSubcategory.Location = New System.Drawing.Point(268, 51)
        Me.gbEditSubcategory.Name = "gbEditSubcategory"
        Me.gbEditSubcategory.Padding = New System.Windows.Forms.Padding(10, 5, 10, 5)
        Me.gbEditSubcategory.Size = New System.Drawing.Size(250, 332)
        Me.gbEditSubcategory.TabIndex = 11
        Me.gbEditSubcategory.TabStop = False
        Me.gbEditSubcategory.Text = "Edit Subcategory"
        '
        'txtEditSubcategory
        '
        Me.txtEditSubcategory.BackColor = System.Drawing.SystemColors.Window
        Me.txtEditSubcategory.Location = New System.Drawing.Point(11, 276)
        Me.txtEditSubcategory.Margin = New System.Windows.Forms.Padding(1)
        Me.txtEditSubcategory.Name = "txtEditSubcategory"
        Me.txtEditSubcategory.Size = New System.Drawing.Size(228, 20)
        Me.txtEditSubcategory.TabIndex = 3
        '
        'bDeleteSubcategory
        '
        Me.bDeleteSubcategory.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold)
        Me.bDeleteSubcategory.Location = New System.Drawing.Point(209, 22)
        Me.bDeleteSubcategory.Margin = New System.Windows.Forms.Padding(1)
        Me.bDeleteSubcategory.Name = "bDeleteSubcategory"
        Me.bDeleteSubcategory.Size = New System.Drawing.Size(30, 20)
        Me.bDeleteSubcategory.TabIndex = 6
        Me.bDeleteSubcategory.Text = "DEL"
        Me.bDeleteSubcategory.UseVisualStyleBackColor = True
        '
        'cbEditSubcategory
        '
        Me.cbEditSubcategory.FormattingEnabled = True
        Me.cbEditSubcategory.Location = New System.Drawing.Point(11, 46)
        Me.cbEditSubcategory.Margin = New System.Windows.Forms.Padding(1)
        Me.cbEditSubcategory.Name = "cbEditSubcategory"
        Me.cbEditSubcategory.Size = New System.Drawing.Size(228, 225)
        Me.cbEditSubcategory.TabIndex = 9
        '
        'txtSubcategory
        '
        Me.txtSubcategory.BackColor = System.Drawing.SystemColors.Window
        Me.txtSubcategory.Location = New System.Drawing.Point(11, 22)
        Me.txtSubcategory.Margin = New System.Windows.Forms.Padding(1)
        Me.txtSubcategory.Name = "txtSubcategory"
        Me.txtSubcategory.Size = New System.Drawing.Size(164, 20)
        Me.txtSubcategory.TabIndex = 0
        '
        'bSaveSubcategory
        '
        Me.bSaveSubcategory.Location = New System.Drawing.Point(11, 299)
        Me.bSaveSubcategory.Margin = New System.Windows.Forms.Padding(1, 2, 1, 1)
        Me.bSaveSubcategory.Name = "bSaveSubcategory"
        Me.bSaveSubcategory.Size = New System.Drawing.Size(228, 25)
        Me.bSaveSubcategory.TabIndex = 5
        Me.bSaveSubcategory.Text = "SAVE"
        Me.bSaveSubcategory.UseVisualStyleBackColor = True
        '
        'bAddSubcategory
        '
        Me.bAddSubcategory.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold)
        Me.bAddSubcategory.Location = New System.Drawing.Point(177, 22)
        Me.bAddSubcategory.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddSubcategory.Name = "bAddSubcategory"
        Me.bAddSubcategory.Size = New System.Drawing.Size(30, 20)
        Me.bAddSubcategory.TabIndex = 1
        Me.bAddSubcategory.Text = "ADD"
        Me.bAddSubcategory.UseVisualStyleBackColor = True
        '
        'gbEditGenres
        '
        Me.gbEditGenres.Controls.Add(Me.txtAddGenre)
        Me.gbEditGenres.Controls.Add(Me.txtEditGenre)
        Me.gbEditGenres.Controls.Add(Me.bSaveGenre)
        Me.gbEditGenres.Controls.Add(Me.bAddGenre)
        Me.gbEditGenres.Controls.Add(Me.bDeleteGenre)
        Me.gbEditGenres.Controls.Add(Me.lsGenre)
        Me.gbEditGenres.Location = New System.Drawing.Point(524, 51)
        Me.gbEditGenres.Name = "gbEditGenres"
        Me.gbEditGenres.Padding = New System.Windows.Forms.Padding(10, 5, 10, 5)
        Me.gbEditGenres.Size = New System.Drawing.Size(250, 332)
        Me.gbEditGenres.TabIndex = 12
        Me.gbEditGenres.TabStop = False
        Me.gbEditGenres.Text = "Edit Genres"
        '
        'txtAddGenre
        '
        Me.txtAddGenre.BackColor = System.Drawing.SystemColors.Window
        Me.txtAddGenre.Location = New System.Drawing.Point(11, 22)
        Me.txtAddGenre.Margin = New System.Windows.Forms.Padding(1)
        Me.txtAddGenre.Name = "txtAddGenre"
        Me.txtAddGenre.Size = New System.Drawing.Size(162, 20)
        Me.txtAddGenre.TabIndex = 0
        '
        'txtEditGenre
        '
        Me.txtEditGenre.BackColor = System.Drawing.SystemColors.Window
        Me.txtEditGenre.Location = New System.Drawing.Point(11, 277)
        Me.txtEditGenre.Margin = New System.Windows.Forms.Padding(1)
        Me.txtEditGenre.Name = "txtEditGenre"
        Me.txtEditGenre.Size = New System.Drawing.Size(228, 20)
        Me.txtEditGenre.TabIndex = 3
        '
        'bSaveGenre
        '
        Me.bSaveGenre.Location = New System.Drawing.Point(11, 299)
        Me.bSaveGenre.Margin = New System.Windows.Forms.Padding(1, 2, 1, 1)
        Me.bSaveGenre.Name = "bSaveGenre"
        Me.bSaveGenre.Size = New System.Drawing.Size(228, 25)
        Me.bSaveGenre.TabIndex = 5
        Me.bSaveGenre.Text = "SAVE"
        Me.bSaveGenre.UseVisualStyleBackColor = True
        '
        'bAddGenre
        '
        Me.bAddGenre.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold)
        Me.bAddGenre.Location = New System.Drawing.Point(175, 22)
        Me.bAddGenre.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddGenre.Name = "bAddGenre"
        Me.bAddGenre.Size = New System.Drawing.Size(30, 20)
        Me.bAddGenre.TabIndex = 1
        Me.bAddGenre.Text = "ADD"
        Me.bAddGenre.UseVisualStyleBackColor = True
        '
        'bDeleteGenre
        '
        Me.bDeleteGenre.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold)
        Me.bDeleteGenre.Location = New System.Drawing.Point(207, 22)
        Me.bDeleteGenre.Margin = New System.Windows.Forms.Padding(1)
        Me.bDeleteGenre.Name = "bDeleteGenre"
        Me.bDeleteGenre.Size = New System.Drawing.Size(30, 20)
        Me.bDeleteGenre.TabIndex = 6
        Me.bDeleteGenre.Text = "DEL"
        Me.bDeleteGenre.UseVisualStyleBackColor = True
        '
        'lsGenre
        '
        Me.lsGenre.FormattingEnabled = True
        Me.lsGenre.Location = New System.Drawing.Point(11, 46)
        Me.lsGenre.Margin = New System.Windows.Forms.Padding(1)
        Me.lsGenre.Name = "lsGenre"
        Me.lsGenre.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lsGenre.Size = New System.Drawing.Size(228, 225)
        Me.lsGenre.TabIndex = 9
        '
        'bOk
        '
        Me.bOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.bOk.Location = New System.Drawing.Point(568, 395)
        Me.bOk.Name = "bOk"
        Me.bOk.Size = New System.Drawing.Size(100, 25)
        Me.bOk.TabIndex = 12
        Me.bOk.Text = "OK"
        Me.bOk.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(674, 395)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 25)
        Me.Button1.TabIndex = 534
        Me.Button1.Text = "CANCEL"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'CategoryManagerForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(784, 432)
        Me.Controls.Add(Me.gbEditSubcategory)
        Me.Controls.Add(Me.lsTitle)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.gbEditCategories)
        Me.Controls.Add(Me.bOk)
        Me.Controls.Add(Me.gbEditGenres)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "GenresForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Genres Manager"
        Me.gbEditCategories.ResumeLayout(False)
        Me.gbEditCategories.PerformLayout()
        Me.gbEditSubcategory.ResumeLayout(False)
        Me.gbEditSubcategory.PerformLayout()
        Me.gbEditGenres.ResumeLayout(False)
        Me.gbEditGenres.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Private lsTitle As System.Windows.Forms.Label
    Private gbEditCategories As System.Windows.Forms.GroupBox
    Private gbEditSubcategory As System.Windows.Forms.GroupBox
    Private gbEditGenres As System.Windows.Forms.GroupBox
    Private txtAddGenre As System.Windows.Forms.TextBox
    Private txtEditGenre As System.Windows.Forms.TextBox
    Private WithEvents bSaveGenre As System.Windows.Forms.Button
    Private WithEvents bAddGenre As System.Windows.Forms.Button
    Private WithEvents bDeleteGenre As System.Windows.Forms.Button
    Private WithEvents lsGenre As System.Windows.Forms.ListBox
    Private WithEvents bOk As System.Windows.Forms.Button
    Private WithEvents cbEditSubcategory As System.Windows.Forms.ListBox
    Private txtEditSubcategory As System.Windows.Forms.TextBox
    Private WithEvents bSaveSubcategory As System.Windows.Forms.Button
    Private WithEvents bDeleteSubcategory As System.Windows.Forms.Button
    Private txtEditCategory As System.Windows.Forms.TextBox
    Private WithEvents bSaveCategory As System.Windows.Forms.Button
    Private WithEvents bDeleteCategory As System.Windows.Forms.Button
    Private txtSubcategory As System.Windows.Forms.TextBox
    Private WithEvents bAddSubcategory As System.Windows.Forms.Button
    Private WithEvents cbCategory As System.Windows.Forms.ListBox
    Private txtCategory As System.Windows.Forms.TextBox
    Private WithEvents bAddCategory As System.Windows.Forms.Button
    Private WithEvents Button1 As System.Windows.Forms.Button
End Class
