<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EventNameDialog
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EventNameDialog))
        Me.cbEventName = New System.Windows.Forms.ComboBox()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.butOK = New System.Windows.Forms.Button()
        Me.lbEventName = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cbEventName
        '
        Me.cbEventName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEventName.FormattingEnabled = True
        Me.cbEventName.Location = New System.Drawing.Point(12, 22)
        Me.cbEventName.Name = "cbEventName"
        Me.cbEventName.Size = New System.Drawing.Size(376, 21)
        Me.cbEventName.TabIndex = 8
        '
        'butCancel
        '
        Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCancel.Location = New System.Drawing.Point(314, 54)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(75, 23)
        Me.butCancel.TabIndex = 7
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = True
        '
        'butOK
        '
        Me.butOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butOK.Location = New System.Drawing.Point(233, 54)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(75, 23)
        Me.butOK.TabIndex = 6
        Me.butOK.Text = "OK"
        Me.butOK.UseVisualStyleBackColor = True
        '
        'lbEventName
        '
        Me.lbEventName.AutoSize = True
        Me.lbEventName.Location = New System.Drawing.Point(9, 6)
        Me.lbEventName.Name = "lbEventName"
        Me.lbEventName.Size = New System.Drawing.Size(66, 13)
        Me.lbEventName.TabIndex = 5
        Me.lbEventName.Text = "Event Name"
        '
        'EditEventForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(401, 84)
        Me.Controls.Add(Me.cbEventName)
        Me.Controls.Add(Me.butOK)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.lbEventName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "EditEventForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Event"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
