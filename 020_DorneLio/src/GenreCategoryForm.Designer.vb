Partial Class GenreCategoryForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (Me.components Is Nothing) Then
                Me.components.Dispose()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GenreCategoryForm))
        Me.bAddCategory = New System.Windows.Forms.Button()
        Me.txtNewCategory = New System.Windows.Forms.TextBox()
        Me.bAddSubcategory = New System.Windows.Forms.Button()
        Me.txtNewSubcategory = New System.Windows.Forms.TextBox()
        Me.bDeleteCategory = New System.Windows.Forms.Button()
        Me.bDeleteGenre = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.bOk = New System.Windows.Forms.Button()
        Me.txtCategory = New System.Windows.Forms.TextBox()
        Me.lsGenre = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.bSaveSubcategory = New System.Windows.Forms.Button()
        Me.txtSubcategory = New System.Windows.Forms.TextBox()
        Me.bAddGenre = New System.Windows.Forms.Button()
        Me.cbCategory = New System.Windows.Forms.ListBox()
        Me.cbEditSubcategory = New System.Windows.Forms.ListBox()
        Me.bDeleteSubcategory = New System.Windows.Forms.Button()
        Me.bSaveGenre = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtNewGenre = New System.Windows.Forms.TextBox()
        Me.txtGenre = New System.Windows.Forms.TextBox()
        Me.bSaveCategory = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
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
        'txtNewCategory
        '
        Me.txtNewCategory.BackColor = System.Drawing.SystemColors.Window
        Me.txtNewCategory.Location = New System.Drawing.Point(11, 22)
        Me.txtNewCategory.Margin = New System.Windows.Forms.Padding(1)
        Me.txtNewCategory.Name = "txtNewCategory"
        Me.txtNewCategory.Size = New System.Drawing.Size(164, 20)
        Me.txtNewCategory.TabIndex = 0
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
        'txtNewSubcategory
        '
        Me.txtNewSubcategory.BackColor = System.Drawing.SystemColors.Window
        Me.txtNewSubcategory.Location = New System.Drawing.Point(11, 22)
        Me.txtNewSubcategory.Margin = New System.Windows.Forms.Padding(1)
        Me.txtNewSubcategory.Name = "txtNewSubcategory"
        Me.txtNewSubcategory.Size = New System.Drawing.Size(164, 20)
        Me.txtNewSubcategory.TabIndex = 0
        '
        'bDeleteCategory
        '
        Me.bDeleteCategory.Enabled = False
        Me.bDeleteCategory.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.bDeleteCategory.Location = New System.Drawing.Point(209, 22)
        Me.bDeleteCategory.Margin = New System.Windows.Forms.Padding(1)
        Me.bDeleteCategory.Name = "bDeleteCategory"
        Me.bDeleteCategory.Size = New System.Drawing.Size(30, 20)
        Me.bDeleteCategory.TabIndex = 6
        Me.bDeleteCategory.Text = "+"
        Me.bDeleteCategory.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label1.Size = New System.Drawing.Size(784, 40)
        Me.Label1.TabIndex = 533
        Me.Label1.Text = "Tools: Manage Genres, Music Categories and Subcategories"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtNewCategory)
        Me.GroupBox1.Controls.Add(Me.cbCategory)
        Me.GroupBox1.Controls.Add(Me.txtCategory)
        Me.GroupBox1.Controls.Add(Me.bSaveCategory)
        Me.GroupBox1.Controls.Add(Me.bAddCategory)
        Me.GroupBox1.Controls.Add(Me.bDeleteCategory)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 51)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(10, 5, 10, 5)
        Me.GroupBox1.Size = New System.Drawing.Size(250, 332)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Genres"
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
        'txtCategory
        '
        Me.txtCategory.BackColor = System.Drawing.SystemColors.Window
        Me.txtCategory.Location = New System.Drawing.Point(11, 276)
        Me.txtCategory.Margin = New System.Windows.Forms.Padding(1)
        Me.txtCategory.Name = "txtCategory"
        Me.txtCategory.Size = New System.Drawing.Size(228, 20)
        Me.txtCategory.TabIndex = 3
        '
        'bSaveCategory
        '
        Me.bSaveCategory.Location = New System.Drawing.Point(11, 299)
        Me.bSaveCategory.Margin = New System.Windows.Forms.Padding(1)
        Me.bSaveCategory.Name = "bSaveCategory"
        Me.bSaveCategory.Size = New System.Drawing.Size(228, 25)
        Me.bSaveCategory.TabIndex = 5
        Me.bSaveCategory.Text = "Save"
        Me.bSaveCategory.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.bAddSubcategory)
        Me.GroupBox2.Controls.Add(Me.txtNewSubcategory)
        Me.GroupBox2.Controls.Add(Me.txtSubcategory)
        Me.GroupBox2.Controls.Add(Me.bDeleteSubcategory)
        Me.GroupBox2.Controls.Add(Me.cbEditSubcategory)
        Me.GroupBox2.Controls.Add(Me.bSaveSubcategory)
        Me.GroupBox2.Location = New System.Drawing.Point(268, 51)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(10, 5, 10, 5)
        Me.GroupBox2.Size = New System.Drawing.Size(250, 332)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Subcategories"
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
        Me.txtSubcategory.Location = New System.Drawing.Point(11, 276)
        Me.txtSubcategory.Margin = New System.Windows.Forms.Padding(1)
        Me.txtSubcategory.Name = "txtSubcategory"
        Me.txtSubcategory.Size = New System.Drawing.Size(228, 20)
        Me.txtSubcategory.TabIndex = 3
        '
        'bSaveSubcategory
        '
        Me.bSaveSubcategory.Location = New System.Drawing.Point(11, 299)
        Me.bSaveSubcategory.Margin = New System.Windows.Forms.Padding(1, 2, 1, 1)
        Me.bSaveSubcategory.Name = "bSaveSubcategory"
        Me.bSaveSubcategory.Size = New System.Drawing.Size(228, 25)
        Me.bSaveSubcategory.TabIndex = 5
        Me.bSaveSubcategory.Text = "Save"
        Me.bSaveSubcategory.UseVisualStyleBackColor = True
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
        'bOk
        '
        Me.bOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.bOk.Location = New System.Drawing.Point(568, 395)
        Me.bOk.Name = "bOk"
        Me.bOk.Size = New System.Drawing.Size(100, 25)
        Me.bOk.TabIndex = 12
        Me.bOk.Text = "  OK  "
        Me.bOk.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtGenre)
        Me.GroupBox3.Controls.Add(Me.bSaveGenre)
        Me.GroupBox3.Controls.Add(Me.bAddGenre)
        Me.GroupBox3.Controls.Add(Me.bDeleteGenre)
        Me.GroupBox3.Controls.Add(Me.lsGenre)
        Me.GroupBox3.Controls.Add(Me.txtNewGenre)
        Me.GroupBox3.Location = New System.Drawing.Point(524, 51)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(10, 5, 10, 5)
        Me.GroupBox3.Size = New System.Drawing.Size(250, 332)
        Me.GroupBox3.TabIndex = 12
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Extras"
        '
        'txtGenre
        '
        Me.txtGenre.BackColor = System.Drawing.SystemColors.Window
        Me.txtGenre.Location = New System.Drawing.Point(11, 277)
        Me.txtGenre.Margin = New System.Windows.Forms.Padding(1)
        Me.txtGenre.Name = "txtGenre"
        Me.txtGenre.Size = New System.Drawing.Size(228, 20)
        Me.txtGenre.TabIndex = 3
        '
        'bSaveGenre
        '
        Me.bSaveGenre.Location = New System.Drawing.Point(11, 299)
        Me.bSaveGenre.Margin = New System.Windows.Forms.Padding(1, 2, 1, 1)
        Me.bSaveGenre.Name = "bSaveGenre"
        Me.bSaveGenre.Size = New System.Drawing.Size(228, 25)
        Me.bSaveGenre.TabIndex = 5
        Me.bSaveGenre.Text = "Save"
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
        Me.bDeleteGenre.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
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
        'txtNewGenre
        '
        Me.txtNewGenre.BackColor = System.Drawing.SystemColors.Window
        Me.txtNewGenre.Location = New System.Drawing.Point(11, 22)
        Me.txtNewGenre.Margin = New System.Windows.Forms.Padding(1)
        Me.txtNewGenre.Name = "txtNewGenre"
        Me.txtNewGenre.Size = New System.Drawing.Size(162, 20)
        Me.txtNewGenre.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(674, 395)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 25)
        Me.Button1.TabIndex = 534
        Me.Button1.Text = "Cancel"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ManageGenres
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(784, 432)
        Me.Controls.Add(Me.bOk)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "ManageGenres"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manage Genres, Music Categories and Subcategories"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private Label1 As System.Windows.Forms.Label
    Private GroupBox1 As System.Windows.Forms.GroupBox
    Private GroupBox2 As System.Windows.Forms.GroupBox
    Private GroupBox3 As System.Windows.Forms.GroupBox
    Private txtNewGenre As System.Windows.Forms.TextBox
    Private txtGenre As System.Windows.Forms.TextBox
    Private WithEvents bSaveGenre As System.Windows.Forms.Button
    Private WithEvents bAddGenre As System.Windows.Forms.Button
    Private WithEvents bDeleteGenre As System.Windows.Forms.Button
    Private WithEvents lsGenre As System.Windows.Forms.ListBox
    Private WithEvents bOk As System.Windows.Forms.Button
    Private WithEvents cbEditSubcategory As System.Windows.Forms.ListBox
    Private txtSubcategory As System.Windows.Forms.TextBox
    Private WithEvents bSaveSubcategory As System.Windows.Forms.Button
    Private WithEvents bDeleteSubcategory As System.Windows.Forms.Button
    Private txtCategory As System.Windows.Forms.TextBox
    Private WithEvents bSaveCategory As System.Windows.Forms.Button
    Private WithEvents bDeleteCategory As System.Windows.Forms.Button
    Private txtNewSubcategory As System.Windows.Forms.TextBox
    Private WithEvents bAddSubcategory As System.Windows.Forms.Button
    Private WithEvents cbCategory As System.Windows.Forms.ListBox
    Private txtNewCategory As System.Windows.Forms.TextBox
    Private WithEvents bAddCategory As System.Windows.Forms.Button
    Private WithEvents Button1 As System.Windows.Forms.Button
End Class
