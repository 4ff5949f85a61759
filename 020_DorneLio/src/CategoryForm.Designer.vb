<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CategoryForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CategoryForm))
        Me.CategoryList = New System.Windows.Forms.ListBox()
        Me.NewNameTextBox = New System.Windows.Forms.TextBox()
        Me.RenameTextBox = New System.Windows.Forms.TextBox()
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
        Me.CategoryList.Name = "cbEventCategory"
        Me.CategoryList.Size = New System.Drawing.Size(434, 134)
        Me.CategoryList.TabIndex = 0
        '
        'NewNameTextBox
        '
        Me.NewNameTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NewNameTextBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewNameTextBox.Location = New System.Drawing.Point(6, 19)
        Me.NewNameTextBox.Name = "txNew"
        Me.NewNameTextBox.Size = New System.Drawing.Size(361, 22)
        Me.NewNameTextBox.TabIndex = 1
        '
        'RenameTextBox
        '
        Me.RenameTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RenameTextBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RenameTextBox.Location = New System.Drawing.Point(6, 185)
        Me.RenameTextBox.Name = "txRename"
        Me.RenameTextBox.Size = New System.Drawing.Size(396, 22)
        Me.RenameTextBox.TabIndex = 2
        '
        'ButADD
        '
        Me.ButADD.Image = ImageResources.Bitmap01
        Me.ButADD.Location = New System.Drawing.Point(370, 17)
        Me.ButADD.Margin = New System.Windows.Forms.Padding(0)
        Me.ButADD.Name = "ButADD"
        Me.ButADD.Size = New System.Drawing.Size(35, 25)
        Me.ButADD.TabIndex = 3
        Me.ButADD.UseVisualStyleBackColor = False
        '
        'butRemove
        '
        Me.butRemove.Image = ImageResources.Bitmap06
        Me.butRemove.Location = New System.Drawing.Point(405, 17)
        Me.butRemove.Margin = New System.Windows.Forms.Padding(0)
        Me.butRemove.Name = "butRemove"
        Me.butRemove.Size = New System.Drawing.Size(35, 25)
        Me.butRemove.TabIndex = 4
        Me.butRemove.UseVisualStyleBackColor = False
        '
        'butRename
        '
        Me.butRename.Image = ImageResources.Bitmap36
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
        Me.butSave.Text = "Close"
        Me.butSave.UseVisualStyleBackColor = True
        '
        'CategoriesGroup
        '
        Me.CategoriesGroup.Controls.Add(Me.butRename)
        Me.CategoriesGroup.Controls.Add(Me.RenameTextBox)
        Me.CategoriesGroup.Controls.Add(Me.NewNameTextBox)
        Me.CategoriesGroup.Controls.Add(Me.CategoryList)
        Me.CategoriesGroup.Controls.Add(Me.butRemove)
        Me.CategoriesGroup.Controls.Add(Me.ButADD)
        Me.CategoriesGroup.Location = New System.Drawing.Point(12, 12)
        Me.CategoriesGroup.Name = "grCategories"
        Me.CategoriesGroup.Size = New System.Drawing.Size(445, 219)
        Me.CategoriesGroup.TabIndex = 7
        Me.CategoriesGroup.TabStop = False
        Me.CategoriesGroup.Text = "Event Categories"
        '
        'CategoryForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(471, 278)
        Me.Controls.Add(Me.CategoriesGroup)
        Me.Controls.Add(Me.butSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Events"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Categories"
        Me.CategoriesGroup.ResumeLayout(False)
        Me.CategoriesGroup.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CategoryList As System.Windows.Forms.ListBox
    Friend WithEvents NewNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RenameTextBox As System.Windows.Forms.TextBox
    Private WithEvents ButADD As System.Windows.Forms.Button
    Private WithEvents butRemove As System.Windows.Forms.Button
    Private WithEvents butRename As System.Windows.Forms.Button
    Private WithEvents butSave As System.Windows.Forms.Button
    Friend WithEvents CategoriesGroup As System.Windows.Forms.GroupBox
End Class
