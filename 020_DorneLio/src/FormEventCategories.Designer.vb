<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEventCategories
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEventCategories))
        Me.cbEventCategory = New System.Windows.Forms.ListBox
        Me.txNew = New System.Windows.Forms.TextBox
        Me.txRename = New System.Windows.Forms.TextBox
        Me.ButADD = New System.Windows.Forms.Button
        Me.butRemove = New System.Windows.Forms.Button
        Me.butRename = New System.Windows.Forms.Button
        Me.butSave = New System.Windows.Forms.Button
        Me.grCategories = New System.Windows.Forms.GroupBox
        Me.grCategories.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbEventCategory
        '
        Me.cbEventCategory.FormattingEnabled = True
        Me.cbEventCategory.Location = New System.Drawing.Point(6, 45)
        Me.cbEventCategory.Name = "cbEventCategory"
        Me.cbEventCategory.Size = New System.Drawing.Size(434, 134)
        Me.cbEventCategory.TabIndex = 0
        '
        'txNew
        '
        Me.txNew.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNew.Location = New System.Drawing.Point(6, 19)
        Me.txNew.Name = "txNew"
        Me.txNew.Size = New System.Drawing.Size(361, 22)
        Me.txNew.TabIndex = 1
        '
        'txRename
        '
        Me.txRename.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txRename.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txRename.Location = New System.Drawing.Point(6, 185)
        Me.txRename.Name = "txRename"
        Me.txRename.Size = New System.Drawing.Size(396, 22)
        Me.txRename.TabIndex = 2
        '
        'ButADD
        '
        Me.ButADD.Image = My.Resources.ImageResources._16x16Add
        Me.ButADD.Location = New System.Drawing.Point(370, 17)
        Me.ButADD.Margin = New System.Windows.Forms.Padding(0)
        Me.ButADD.Name = "ButADD"
        Me.ButADD.Size = New System.Drawing.Size(35, 25)
        Me.ButADD.TabIndex = 3
        Me.ButADD.UseVisualStyleBackColor = False
        '
        'butRemove
        '
        Me.butRemove.Image = My.Resources.ImageResources._16x16Close
        Me.butRemove.Location = New System.Drawing.Point(405, 17)
        Me.butRemove.Margin = New System.Windows.Forms.Padding(0)
        Me.butRemove.Name = "butRemove"
        Me.butRemove.Size = New System.Drawing.Size(35, 25)
        Me.butRemove.TabIndex = 4
        Me.butRemove.UseVisualStyleBackColor = False
        '
        'butRename
        '
        Me.butRename.Image = My.Resources.ImageResources._16x16save_alt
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
        'grCategories
        '
        Me.grCategories.Controls.Add(Me.txNew)
        Me.grCategories.Controls.Add(Me.cbEventCategory)
        Me.grCategories.Controls.Add(Me.butRename)
        Me.grCategories.Controls.Add(Me.txRename)
        Me.grCategories.Controls.Add(Me.butRemove)
        Me.grCategories.Controls.Add(Me.ButADD)
        Me.grCategories.Location = New System.Drawing.Point(12, 12)
        Me.grCategories.Name = "grCategories"
        Me.grCategories.Size = New System.Drawing.Size(445, 219)
        Me.grCategories.TabIndex = 7
        Me.grCategories.TabStop = False
        Me.grCategories.Text = "Event Categories"
        '
        'FormEventCategories
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(471, 278)
        Me.Controls.Add(Me.grCategories)
        Me.Controls.Add(Me.butSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FormEventCategories"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Event Categories"
        Me.grCategories.ResumeLayout(False)
        Me.grCategories.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cbEventCategory As System.Windows.Forms.ListBox
    Friend WithEvents txNew As System.Windows.Forms.TextBox
    Friend WithEvents txRename As System.Windows.Forms.TextBox
    Private WithEvents ButADD As System.Windows.Forms.Button
    Private WithEvents butRemove As System.Windows.Forms.Button
    Private WithEvents butRename As System.Windows.Forms.Button
    Private WithEvents butSave As System.Windows.Forms.Button
    Friend WithEvents grCategories As System.Windows.Forms.GroupBox
End Class
