<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSave
	Inherits System.Windows.Forms.Form
	
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSave))
		Me.groupBox1 = New System.Windows.Forms.GroupBox
		Me.txNewCartsName = New System.Windows.Forms.TextBox
		Me.cbCarts = New System.Windows.Forms.ComboBox
		Me.rdReplaceCart = New System.Windows.Forms.RadioButton
		Me.rdNewCart = New System.Windows.Forms.RadioButton
		Me.butOk = New System.Windows.Forms.Button
		Me.butCancel = New System.Windows.Forms.Button
		Me.groupBox1.SuspendLayout()
		Me.SuspendLayout()
		'
		'groupBox1
		'
		Me.groupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top  _
							Or System.Windows.Forms.AnchorStyles.Bottom)  _
							Or System.Windows.Forms.AnchorStyles.Left)  _
							Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.groupBox1.Controls.Add(Me.txNewCartsName)
		Me.groupBox1.Controls.Add(Me.cbCarts)
		Me.groupBox1.Controls.Add(Me.rdReplaceCart)
		Me.groupBox1.Controls.Add(Me.rdNewCart)
		Me.groupBox1.Location = New System.Drawing.Point(12, 12)
		Me.groupBox1.Name = "groupBox1"
		Me.groupBox1.Size = New System.Drawing.Size(372, 80)
		Me.groupBox1.TabIndex = 0
		Me.groupBox1.TabStop = False
		Me.groupBox1.Text = "Options"
		'
		'txNewCartsName
		'
		Me.txNewCartsName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txNewCartsName.Enabled = False
		Me.txNewCartsName.Location = New System.Drawing.Point(143, 22)
		Me.txNewCartsName.Name = "txNewCartsName"
		Me.txNewCartsName.Size = New System.Drawing.Size(220, 20)
		Me.txNewCartsName.TabIndex = 3
		Me.txNewCartsName.Text = "Cart Name"
		'
		'cbCarts
		'
		Me.cbCarts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbCarts.Enabled = False
		Me.cbCarts.FormattingEnabled = True
		Me.cbCarts.Location = New System.Drawing.Point(143, 48)
		Me.cbCarts.Name = "cbCarts"
		Me.cbCarts.Size = New System.Drawing.Size(220, 21)
		Me.cbCarts.TabIndex = 2
		'
		'rdReplaceCart
		'
		Me.rdReplaceCart.Location = New System.Drawing.Point(6, 45)
		Me.rdReplaceCart.Name = "rdReplaceCart"
		Me.rdReplaceCart.Size = New System.Drawing.Size(131, 24)
		Me.rdReplaceCart.TabIndex = 1
		Me.rdReplaceCart.Text = "Replace Carts"
		Me.rdReplaceCart.UseVisualStyleBackColor = True
		'
		'rdNewCart
		'
		Me.rdNewCart.Location = New System.Drawing.Point(6, 19)
		Me.rdNewCart.Name = "rdNewCart"
		Me.rdNewCart.Size = New System.Drawing.Size(131, 24)
		Me.rdNewCart.TabIndex = 0
		Me.rdNewCart.Text = "New Cart Name"
		Me.rdNewCart.UseVisualStyleBackColor = True
		'
		'butOk
		'
		Me.butOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.butOk.Location = New System.Drawing.Point(228, 104)
		Me.butOk.Name = "butOk"
		Me.butOk.Size = New System.Drawing.Size(75, 23)
		Me.butOk.TabIndex = 1
		Me.butOk.Text = "Ok"
		Me.butOk.UseVisualStyleBackColor = True
		'
		'butCancel
		'
		Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.butCancel.Location = New System.Drawing.Point(309, 104)
		Me.butCancel.Name = "butCancel"
		Me.butCancel.Size = New System.Drawing.Size(75, 23)
		Me.butCancel.TabIndex = 2
		Me.butCancel.Text = "Cancel"
		Me.butCancel.UseVisualStyleBackColor = True
		'
		'FormSave
		'
		Me.AcceptButton = Me.butOk
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.butCancel
		Me.ClientSize = New System.Drawing.Size(396, 137)
		Me.Controls.Add(Me.butCancel)
		Me.Controls.Add(Me.butOk)
		Me.Controls.Add(Me.groupBox1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.Name = "FormSave"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Save Cart Set"
		Me.TopMost = True
		Me.groupBox1.ResumeLayout(False)
		Me.groupBox1.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
	Private txNewCartsName As System.Windows.Forms.TextBox
	Private WithEvents rdReplaceCart As System.Windows.Forms.RadioButton
	Private WithEvents rdNewCart As System.Windows.Forms.RadioButton
	Private cbCarts As System.Windows.Forms.ComboBox
	Private WithEvents butCancel As System.Windows.Forms.Button
	Private WithEvents butOk As System.Windows.Forms.Button
	Private groupBox1 As System.Windows.Forms.GroupBox
End Class
