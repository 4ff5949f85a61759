partial class FormRotationSave
	Inherits System.Windows.Forms.Form
	
	'Form overrides dispose to clean up the component list.
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub
	
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormRotationSave))
        Me.butCancel = New System.Windows.Forms.Button()
        Me.butSave = New System.Windows.Forms.Button()
        Me.cbRotations = New System.Windows.Forms.ComboBox()
        Me.txRotationName = New System.Windows.Forms.TextBox()
        Me.rdReplaceRotation = New System.Windows.Forms.RadioButton()
        Me.rdNewRotation = New System.Windows.Forms.RadioButton()
        Me.cbRotations2 = New System.Windows.Forms.ComboBox()
        Me.rdDeleteRotation = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'butCancel
        '
        Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.Location = New System.Drawing.Point(298, 104)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(100, 25)
        Me.butCancel.TabIndex = 584
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = True
        '
        'butSave
        '
        Me.butSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butSave.Location = New System.Drawing.Point(192, 104)
        Me.butSave.Name = "butSave"
        Me.butSave.Size = New System.Drawing.Size(100, 25)
        Me.butSave.TabIndex = 583
        Me.butSave.Text = "Save"
        Me.butSave.UseVisualStyleBackColor = True
        '
        'cbRotations
        '
        Me.cbRotations.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRotations.Enabled = False
        Me.cbRotations.FormattingEnabled = True
        Me.cbRotations.Location = New System.Drawing.Point(148, 42)
        Me.cbRotations.Name = "cbRotations"
        Me.cbRotations.Size = New System.Drawing.Size(250, 21)
        Me.cbRotations.TabIndex = 582
        '
        'txRotationName
        '
        Me.txRotationName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txRotationName.Enabled = False
        Me.txRotationName.Location = New System.Drawing.Point(148, 16)
        Me.txRotationName.Name = "txRotationName"
        Me.txRotationName.Size = New System.Drawing.Size(250, 20)
        Me.txRotationName.TabIndex = 581
        '
        'rdReplaceRotation
        '
        Me.rdReplaceRotation.Location = New System.Drawing.Point(12, 38)
        Me.rdReplaceRotation.Name = "rdReplaceRotation"
        Me.rdReplaceRotation.Size = New System.Drawing.Size(130, 24)
        Me.rdReplaceRotation.TabIndex = 580
        Me.rdReplaceRotation.TabStop = True
        Me.rdReplaceRotation.Text = "Replace Rotation"
        Me.rdReplaceRotation.UseVisualStyleBackColor = True
        '
        'rdNewRotation
        '
        Me.rdNewRotation.Location = New System.Drawing.Point(12, 12)
        Me.rdNewRotation.Name = "rdNewRotation"
        Me.rdNewRotation.Size = New System.Drawing.Size(130, 24)
        Me.rdNewRotation.TabIndex = 579
        Me.rdNewRotation.TabStop = True
        Me.rdNewRotation.Text = "New Rotation"
        Me.rdNewRotation.UseVisualStyleBackColor = True
        '
        'cbRotations2
        '
        Me.cbRotations2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRotations2.Enabled = False
        Me.cbRotations2.FormattingEnabled = True
        Me.cbRotations2.Location = New System.Drawing.Point(148, 69)
        Me.cbRotations2.Name = "cbRotations2"
        Me.cbRotations2.Size = New System.Drawing.Size(250, 21)
        Me.cbRotations2.TabIndex = 586
        '
        'rdDeleteRotation
        '
        Me.rdDeleteRotation.Location = New System.Drawing.Point(12, 65)
        Me.rdDeleteRotation.Name = "rdDeleteRotation"
        Me.rdDeleteRotation.Size = New System.Drawing.Size(130, 24)
        Me.rdDeleteRotation.TabIndex = 585
        Me.rdDeleteRotation.TabStop = True
        Me.rdDeleteRotation.Text = "Delete Rotation"
        Me.rdDeleteRotation.UseVisualStyleBackColor = True
        '
        'FormRotationSave
        '
        Me.AcceptButton = Me.butSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(414, 141)
        Me.Controls.Add(Me.cbRotations2)
        Me.Controls.Add(Me.rdDeleteRotation)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butSave)
        Me.Controls.Add(Me.cbRotations)
        Me.Controls.Add(Me.txRotationName)
        Me.Controls.Add(Me.rdReplaceRotation)
        Me.Controls.Add(Me.rdNewRotation)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormRotationSave"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Save Rotation"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Private cbRotations2 As System.Windows.Forms.ComboBox
	Private WithEvents rdNewRotation As System.Windows.Forms.RadioButton
	Private WithEvents butSave As System.Windows.Forms.Button
	Private WithEvents rdDeleteRotation As System.Windows.Forms.RadioButton
	Private WithEvents rdReplaceRotation As System.Windows.Forms.RadioButton
	Private txRotationName As System.Windows.Forms.TextBox
	Private WithEvents cbRotations As System.Windows.Forms.ComboBox
	Private WithEvents butCancel As System.Windows.Forms.Button
End Class
