<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCategories
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Private WithEvents bAddCategory As System.Windows.Forms.Button
    Private tCategory As System.Windows.Forms.TextBox
    Private WithEvents bAddSubcategory As System.Windows.Forms.Button
    Private tSubcategory As System.Windows.Forms.TextBox
    Private WithEvents bDeleteCategory As System.Windows.Forms.Button
    Private WithEvents bSaveCategory As System.Windows.Forms.Button
    Private tEditCategory As System.Windows.Forms.TextBox
    Private WithEvents bDeleteSubcategory As System.Windows.Forms.Button
    Private WithEvents bSaveSubcategory As System.Windows.Forms.Button
    Private tEditSubcategory As System.Windows.Forms.TextBox
    Private WithEvents cbCategory As System.Windows.Forms.ListBox
    Private WithEvents cbEditSubcategory As System.Windows.Forms.ListBox
    Private grCategory As System.Windows.Forms.GroupBox
    Private grSubcategory As System.Windows.Forms.GroupBox
    Private WithEvents bOk As System.Windows.Forms.Button
    Private grGenre As System.Windows.Forms.GroupBox
    Private tAddGenre As System.Windows.Forms.TextBox
    Private tEditGenre As System.Windows.Forms.TextBox
    Private WithEvents bSaveGenre As System.Windows.Forms.Button
    Private WithEvents bAddGenre As System.Windows.Forms.Button
    Private WithEvents bDeleteGenre As System.Windows.Forms.Button
    Private WithEvents lsGenre As System.Windows.Forms.ListBox
    Private topLabel As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormCategories))
        Me.bAddCategory = New System.Windows.Forms.Button
        Me.tCategory = New System.Windows.Forms.TextBox
        Me.bAddSubcategory = New System.Windows.Forms.Button
        Me.tSubcategory = New System.Windows.Forms.TextBox
        Me.bDeleteCategory = New System.Windows.Forms.Button
        Me.bSaveCategory = New System.Windows.Forms.Button
        Me.tEditCategory = New System.Windows.Forms.TextBox
        Me.bDeleteSubcategory = New System.Windows.Forms.Button
        Me.bSaveSubcategory = New System.Windows.Forms.Button
        Me.tEditSubcategory = New System.Windows.Forms.TextBox
        Me.cbCategory = New System.Windows.Forms.ListBox
        Me.cbEditSubcategory = New System.Windows.Forms.ListBox
        Me.grCategory = New System.Windows.Forms.GroupBox
        Me.grSubcategory = New System.Windows.Forms.GroupBox
        Me.bOk = New System.Windows.Forms.Button
        Me.grGenre = New System.Windows.Forms.GroupBox
        Me.tAddGenre = New System.Windows.Forms.TextBox
        Me.tEditGenre = New System.Windows.Forms.TextBox
        Me.bSaveGenre = New System.Windows.Forms.Button
        Me.bAddGenre = New System.Windows.Forms.Button
        Me.bDeleteGenre = New System.Windows.Forms.Button
        Me.lsGenre = New System.Windows.Forms.ListBox
        Me.topLabel = New System.Windows.Forms.Label
        Me.grCategory.SuspendLayout()
        Me.grSubcategory.SuspendLayout()
        Me.grGenre.SuspendLayout()
        Me.SuspendLayout()
        '
        'bAddCategory
        '
        Me.bAddCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.bAddCategory.Location = New System.Drawing.Point(177, 22)
        Me.bAddCategory.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddCategory.Name = "bAddCategory"
        Me.bAddCategory.Size = New System.Drawing.Size(30, 20)
        Me.bAddCategory.TabIndex = 1
        Me.bAddCategory.Text = "+"
        Me.bAddCategory.UseVisualStyleBackColor = True
        '
        'tCategory
        '
        Me.tCategory.BackColor = System.Drawing.SystemColors.Window
        Me.tCategory.Location = New System.Drawing.Point(11, 22)
        Me.tCategory.Margin = New System.Windows.Forms.Padding(1)
        Me.tCategory.Name = "tCategory"
        Me.tCategory.Size = New System.Drawing.Size(164, 20)
        Me.tCategory.TabIndex = 0
        '
        'bAddSubcategory
        '
        Me.bAddSubcategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.bAddSubcategory.Location = New System.Drawing.Point(177, 22)
        Me.bAddSubcategory.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddSubcategory.Name = "bAddSubcategory"
        Me.bAddSubcategory.Size = New System.Drawing.Size(30, 20)
        Me.bAddSubcategory.TabIndex = 1
        Me.bAddSubcategory.Text = "+"
        Me.bAddSubcategory.UseVisualStyleBackColor = True
        '
        'tSubcategory
        '
        Me.tSubcategory.BackColor = System.Drawing.SystemColors.Window
        Me.tSubcategory.Location = New System.Drawing.Point(11, 22)
        Me.tSubcategory.Margin = New System.Windows.Forms.Padding(1)
        Me.tSubcategory.Name = "tSubcategory"
        Me.tSubcategory.Size = New System.Drawing.Size(164, 20)
        Me.tSubcategory.TabIndex = 0
        '
        'bDeleteCategory
        '
        Me.bDeleteCategory.Enabled = False
        Me.bDeleteCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.bDeleteCategory.Location = New System.Drawing.Point(209, 22)
        Me.bDeleteCategory.Margin = New System.Windows.Forms.Padding(1)
        Me.bDeleteCategory.Name = "bDeleteCategory"
        Me.bDeleteCategory.Size = New System.Drawing.Size(30, 20)
        Me.bDeleteCategory.TabIndex = 6
        Me.bDeleteCategory.Text = "-"
        Me.bDeleteCategory.UseVisualStyleBackColor = True
        '
        'bSaveCategory
        '
        Me.bSaveCategory.Location = New System.Drawing.Point(11, 299)
        Me.bSaveCategory.Margin = New System.Windows.Forms.Padding(1)
        Me.bSaveCategory.Name = "bSaveCategory"
        Me.bSaveCategory.Size = New System.Drawing.Size(228, 25)
        Me.bSaveCategory.TabIndex = 5
        Me.bSaveCategory.Text = "Rename"
        Me.bSaveCategory.UseVisualStyleBackColor = True
        '
        'tEditCategory
        '
        Me.tEditCategory.BackColor = System.Drawing.SystemColors.Window
        Me.tEditCategory.Location = New System.Drawing.Point(11, 276)
        Me.tEditCategory.Margin = New System.Windows.Forms.Padding(1)
        Me.tEditCategory.Name = "tEditCategory"
        Me.tEditCategory.Size = New System.Drawing.Size(228, 20)
        Me.tEditCategory.TabIndex = 3
        '
        'bDeleteSubcategory
        '
        Me.bDeleteSubcategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.bDeleteSubcategory.Location = New System.Drawing.Point(209, 22)
        Me.bDeleteSubcategory.Margin = New System.Windows.Forms.Padding(1)
        Me.bDeleteSubcategory.Name = "bDeleteSubcategory"
        Me.bDeleteSubcategory.Size = New System.Drawing.Size(30, 20)
        Me.bDeleteSubcategory.TabIndex = 6
        Me.bDeleteSubcategory.Text = "-"
        Me.bDeleteSubcategory.UseVisualStyleBackColor = True
        '
        'bSaveSubcategory
        '
        Me.bSaveSubcategory.Location = New System.Drawing.Point(11, 299)
        Me.bSaveSubcategory.Margin = New System.Windows.Forms.Padding(1, 2, 1, 1)
        Me.bSaveSubcategory.Name = "bSaveSubcategory"
        Me.bSaveSubcategory.Size = New System.Drawing.Size(228, 25)
        Me.bSaveSubcategory.TabIndex = 5
        Me.bSaveSubcategory.Text = "Rename"
        Me.bSaveSubcategory.UseVisualStyleBackColor = True
        '
        'tEditSubcategory
        '
        Me.tEditSubcategory.BackColor = System.Drawing.SystemColors.Window
        Me.tEditSubcategory.Location = New System.Drawing.Point(11, 276)
        Me.tEditSubcategory.Margin = New System.Windows.Forms.Padding(1)
        Me.tEditSubcategory.Name = "tEditSubcategory"
        Me.tEditSubcategory.Size = New System.Drawing.Size(228, 20)
        Me.tEditSubcategory.TabIndex = 3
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
        'cbEditSubcategory
        '
        Me.cbEditSubcategory.FormattingEnabled = True
        Me.cbEditSubcategory.Location = New System.Drawing.Point(11, 46)
        Me.cbEditSubcategory.Margin = New System.Windows.Forms.Padding(1)
        Me.cbEditSubcategory.Name = "cbEditSubcategory"
        Me.cbEditSubcategory.Size = New System.Drawing.Size(228, 225)
        Me.cbEditSubcategory.TabIndex = 9
        '
        'grCategory
        '
        Me.grCategory.Controls.Add(Me.tCategory)
        Me.grCategory.Controls.Add(Me.bSaveCategory)
        Me.grCategory.Controls.Add(Me.bAddCategory)
        Me.grCategory.Controls.Add(Me.bDeleteCategory)
        Me.grCategory.Controls.Add(Me.cbCategory)
        Me.grCategory.Controls.Add(Me.tEditCategory)
        Me.grCategory.Location = New System.Drawing.Point(12, 51)
        Me.grCategory.Name = "grCategory"
        Me.grCategory.Padding = New System.Windows.Forms.Padding(10, 5, 10, 5)
        Me.grCategory.Size = New System.Drawing.Size(250, 332)
        Me.grCategory.TabIndex = 10
        Me.grCategory.TabStop = False
        Me.grCategory.Text = "Category"
        '
        'grSubcategory
        '
        Me.grSubcategory.Controls.Add(Me.tSubcategory)
        Me.grSubcategory.Controls.Add(Me.tEditSubcategory)
        Me.grSubcategory.Controls.Add(Me.bSaveSubcategory)
        Me.grSubcategory.Controls.Add(Me.bAddSubcategory)
        Me.grSubcategory.Controls.Add(Me.bDeleteSubcategory)
        Me.grSubcategory.Controls.Add(Me.cbEditSubcategory)
        Me.grSubcategory.Location = New System.Drawing.Point(268, 51)
        Me.grSubcategory.Name = "grSubcategory"
        Me.grSubcategory.Padding = New System.Windows.Forms.Padding(10, 5, 10, 5)
        Me.grSubcategory.Size = New System.Drawing.Size(250, 332)
        Me.grSubcategory.TabIndex = 11
        Me.grSubcategory.TabStop = False
        Me.grSubcategory.Text = "Subcategory"
        '
        'bOk
        '
        Me.bOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bOk.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bOk.Location = New System.Drawing.Point(675, 395)
        Me.bOk.Name = "bOk"
        Me.bOk.Size = New System.Drawing.Size(100, 25)
        Me.bOk.TabIndex = 12
        Me.bOk.Text = "Ok"
        Me.bOk.UseVisualStyleBackColor = True
        '
        'grGenre
        '
        Me.grGenre.Controls.Add(Me.tAddGenre)
        Me.grGenre.Controls.Add(Me.tEditGenre)
        Me.grGenre.Controls.Add(Me.bSaveGenre)
        Me.grGenre.Controls.Add(Me.bAddGenre)
        Me.grGenre.Controls.Add(Me.bDeleteGenre)
        Me.grGenre.Controls.Add(Me.lsGenre)
        Me.grGenre.Location = New System.Drawing.Point(524, 51)
        Me.grGenre.Name = "grGenre"
        Me.grGenre.Padding = New System.Windows.Forms.Padding(10, 5, 10, 5)
        Me.grGenre.Size = New System.Drawing.Size(250, 332)
        Me.grGenre.TabIndex = 12
        Me.grGenre.TabStop = False
        Me.grGenre.Text = "Genre"
        '
        'tAddGenre
        '
        Me.tAddGenre.BackColor = System.Drawing.SystemColors.Window
        Me.tAddGenre.Location = New System.Drawing.Point(11, 22)
        Me.tAddGenre.Margin = New System.Windows.Forms.Padding(1)
        Me.tAddGenre.Name = "tAddGenre"
        Me.tAddGenre.Size = New System.Drawing.Size(162, 20)
        Me.tAddGenre.TabIndex = 0
        '
        'tEditGenre
        '
        Me.tEditGenre.BackColor = System.Drawing.SystemColors.Window
        Me.tEditGenre.Location = New System.Drawing.Point(11, 277)
        Me.tEditGenre.Margin = New System.Windows.Forms.Padding(1)
        Me.tEditGenre.Name = "tEditGenre"
        Me.tEditGenre.Size = New System.Drawing.Size(228, 20)
        Me.tEditGenre.TabIndex = 3
        '
        'bSaveGenre
        '
        Me.bSaveGenre.Location = New System.Drawing.Point(11, 299)
        Me.bSaveGenre.Margin = New System.Windows.Forms.Padding(1, 2, 1, 1)
        Me.bSaveGenre.Name = "bSaveGenre"
        Me.bSaveGenre.Size = New System.Drawing.Size(228, 25)
        Me.bSaveGenre.TabIndex = 5
        Me.bSaveGenre.Text = "Rename"
        Me.bSaveGenre.UseVisualStyleBackColor = True
        '
        'bAddGenre
        '
        Me.bAddGenre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.bAddGenre.Location = New System.Drawing.Point(175, 22)
        Me.bAddGenre.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddGenre.Name = "bAddGenre"
        Me.bAddGenre.Size = New System.Drawing.Size(30, 20)
        Me.bAddGenre.TabIndex = 1
        Me.bAddGenre.Text = "+"
        Me.bAddGenre.UseVisualStyleBackColor = True
        '
        'bDeleteGenre
        '
        Me.bDeleteGenre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.bDeleteGenre.Location = New System.Drawing.Point(207, 22)
        Me.bDeleteGenre.Margin = New System.Windows.Forms.Padding(1)
        Me.bDeleteGenre.Name = "bDeleteGenre"
        Me.bDeleteGenre.Size = New System.Drawing.Size(30, 20)
        Me.bDeleteGenre.TabIndex = 6
        Me.bDeleteGenre.Text = "-"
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
        'topLabel
        '
        Me.topLabel.BackColor = System.Drawing.Color.Black
        Me.topLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.topLabel.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.topLabel.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.topLabel.Location = New System.Drawing.Point(0, 0)
        Me.topLabel.Name = "topLabel"
        Me.topLabel.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.topLabel.Size = New System.Drawing.Size(784, 40)
        Me.topLabel.TabIndex = 533
        Me.topLabel.Text = "Category Options"
        Me.topLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FormCategories
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(784, 432)
        Me.Controls.Add(Me.topLabel)
        Me.Controls.Add(Me.grGenre)
        Me.Controls.Add(Me.bOk)
        Me.Controls.Add(Me.grSubcategory)
        Me.Controls.Add(Me.grCategory)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FormCategories"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Categories Manager"
        Me.grCategory.ResumeLayout(False)
        Me.grCategory.PerformLayout()
        Me.grSubcategory.ResumeLayout(False)
        Me.grSubcategory.PerformLayout()
        Me.grGenre.ResumeLayout(False)
        Me.grGenre.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
