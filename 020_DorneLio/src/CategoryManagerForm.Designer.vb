<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CategoryManagerForm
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
        Dim formResources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CategoryManagerForm))
        Me.CategoryList = New System.Windows.Forms.ListBox()
        Me.NewCategoryBox = New System.Windows.Forms.TextBox()
        Me.RenameBox = New System.Windows.Forms.TextBox()
        Me.ButADD = New System.Windows.Forms.Button()
        Me.butRemove = New System.Windows.Forms.Button()
        Me.butRename = New System.Windows.Forms.Button()
        Me.butSave = New System.Windows.Forms.Button()
        Me.CategoriesGroup = New System.Windows.Forms.GroupBox()
        Me.CategoriesGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'CategoryList
        '
        Me.CategoryList.FormattingEnabled = True
        Me.CategoryList.Location = New System.Drawing.Point(6, 45)
        Me.CategoryList.Name = "CategoryList"
        Me.CategoryList.Size = New System.Drawing.Size(434, 134)
        Me.CategoryList.TabIndex = 0
        '
        'NewCategoryBox
        '
        Me.NewCategoryBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NewCategoryBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewCategoryBox.Location = New System.Drawing.Point(6, 19)
        Me.NewCategoryBox.Name = "NewCategoryBox"
        Me.NewCategoryBox.Size = New System.Drawing.Size(361, 22)
        Me.NewCategoryBox.TabIndex = 1
        '
        'RenameBox
        '
        Me.RenameBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RenameBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RenameBox.Location = New System.Drawing.Point(6, 185)
        Me.RenameBox.Name = "RenameBox"
        Me.RenameBox.Size = New System.Drawing.Size(396, 22)
        Me.RenameBox.TabIndex = 2
        '
        'ButADD
        '
        Me.ButADD.Image = Global.Resources._1442695646_plus_32
        Me.ButADD.Location = New System.Drawing.Point(370, 17)
        Me.ButADD.Margin = New System.Windows.Forms.Padding(0)
        Me.ButADD.Name = "ButADD"
        Me.ButADD.Size = New System.Drawing.Size(35, 25)
        Me.ButADD.TabIndex = 3
        Me.ButADD.UseVisualStyleBackColor = False
        '
        'butRemove
        '
        Me.butRemove.Image = Global.Resources._1442695655_minus_32
        Me.butRemove.Location = New System.Drawing.Point(405, 17)
        Me.butRemove.Margin = New System.Windows.Forms.Padding(0)
        Me.butRemove.Name = "butRemove"
        Me.butRemove.Size = New System.Drawing.Size(35, 25)
        Me.butRemove.TabIndex = 4
        Me.butRemove.UseVisualStyleBackColor = False
        '
        'butRename
        '
        Me.butRename.Image = Global.Resources.check
        Me.butRename.Location = New System.Drawing.Point(405, 183)
        Me.butRename.Margin = New System.Windows.Forms.Padding(0)
        Me.butRename.Name = "butRename"
        Me.butRename.Size = New System.Drawing.Size(35, 25)
        Me.butRename.TabIndex = 5
        Me.butRename.UseVisualStyleBackColor = False
        '
        'butSave
        '
        Me.butSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butSave.Location = New System.Drawing.Point(357, 241)
        Me.butSave.Name = "butSave"
        Me.butSave.Size = New System.Drawing.Size(100, 25)
        Me.butSave.TabIndex = 6
        Me.butSave.Text = "SAVE"
        Me.butSave.UseVisualStyleBackColor = True
        '
        'CategoriesGroup
        '
        Me.CategoriesGroup.Controls.Add(Me.NewCategoryBox)
        Me.CategoriesGroup.Controls.Add(Me.CategoryList)
        Me.CategoriesGroup.Controls.Add(Me.butRename)
        Me.CategoriesGroup.Controls.Add(Me.RenameBox)
        Me.CategoriesGroup.Controls.Add(Me.butRemove)
        Me.CategoriesGroup.Controls.Add(Me.ButADD)
        Me.CategoriesGroup.Location = New System.Drawing.Point(12, 12)
        Me.CategoriesGroup.Name = "CategoriesGroup"
        Me.CategoriesGroup.Size = New System.Drawing.Size(445, 219)
        Me.CategoriesGroup.TabIndex = 7
        Me.CategoriesGroup.TabStop = False
        Me.CategoriesGroup.Text = "CATEGORIES LIST"
        '
        'CategoryManagerForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(471, 278)
        Me.Controls.Add(Me.CategoriesGroup)
        Me.Controls.Add(Me.butSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(formResources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "CategoryManagerForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CATEGORIES LIST"
        Me.CategoriesGroup.ResumeLayout(False)
        Me.CategoriesGroup.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CategoryList As System.Windows.Forms.ListBox
    Friend WithEvents NewCategoryBox As System.Windows.Forms.TextBox
    Friend WithEvents RenameBox As System.Windows.Forms.TextBox
    Private WithEvents ButADD As System.Windows.Forms.Button
    Private WithEvents butRemove As System.Windows.Forms.Button
    Private WithEvents butRename As System.Windows.Forms.Button
    Private WithEvents butSave As System.Windows.Forms.Button
    Friend WithEvents CategoriesGroup As System.Windows.Forms.GroupBox
End Class
