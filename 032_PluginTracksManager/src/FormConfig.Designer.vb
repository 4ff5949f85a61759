<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormConfig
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormConfig))
        Me.topLabel = New System.Windows.Forms.Label()
        Me.butOK = New System.Windows.Forms.Button()
        Me.grFields = New System.Windows.Forms.GroupBox()
        Me.ckFields = New System.Windows.Forms.CheckedListBox()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.grFields.SuspendLayout()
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
        Me.topLabel.Size = New System.Drawing.Size(416, 40)
        Me.topLabel.TabIndex = 30
        Me.topLabel.Text = "Tracks Manager Setup"
        Me.topLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'butOK
        '
        Me.butOK.AccessibleName = "save"
        Me.butOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butOK.Location = New System.Drawing.Point(245, 260)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(75, 23)
        Me.butOK.TabIndex = 32
        Me.butOK.Text = "OK"
        Me.butOK.UseVisualStyleBackColor = True
        '
        'grFields
        '
        Me.grFields.Controls.Add(Me.ckFields)
        Me.grFields.Location = New System.Drawing.Point(12, 43)
        Me.grFields.Name = "grFields"
        Me.grFields.Size = New System.Drawing.Size(389, 211)
        Me.grFields.TabIndex = 33
        Me.grFields.TabStop = False
        Me.grFields.Text = "Fields Settings"
        '
        'ckFields
        '
        Me.ckFields.AccessibleName = "display fields list"
        Me.ckFields.FormattingEnabled = True
        Me.ckFields.Location = New System.Drawing.Point(9, 19)
        Me.ckFields.Name = "ckFields"
        Me.ckFields.Size = New System.Drawing.Size(374, 184)
        Me.ckFields.TabIndex = 0
        '
        'butCancel
        '
        Me.butCancel.AccessibleName = "cancel"
        Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.Location = New System.Drawing.Point(326, 260)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(75, 23)
        Me.butCancel.TabIndex = 34
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = True
        '
        'FormConfig
        '
        Me.AcceptButton = Me.butOK
        Me.AccessibleName = "tracks manager options"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(416, 291)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.grFields)
        Me.Controls.Add(Me.butOK)
        Me.Controls.Add(Me.topLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        Me.grFields.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents butOK As System.Windows.Forms.Button
    Private topLabel As System.Windows.Forms.Label
    Private WithEvents grFields As System.Windows.Forms.GroupBox
    Private WithEvents ckFields As System.Windows.Forms.CheckedListBox
    Private WithEvents butCancel As System.Windows.Forms.Button
End Class
