<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RequestOptionsForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RequestOptionsForm))
        Me.grRequestOptions = New System.Windows.Forms.GroupBox()
        Me.cbSweeper = New System.Windows.Forms.ComboBox()
        Me.lbSweeper = New System.Windows.Forms.Label()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.butOK = New System.Windows.Forms.Button()
        Me.grRequestOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'grRequestOptions
        '
        Me.grRequestOptions.Controls.Add(Me.cbSweeper)
        Me.grRequestOptions.Controls.Add(Me.lbSweeper)
        Me.grRequestOptions.Location = New System.Drawing.Point(12, 12)
        Me.grRequestOptions.Name = "grRequestOptions"
        Me.grRequestOptions.Size = New System.Drawing.Size(483, 58)
        Me.grRequestOptions.TabIndex = 0
        Me.grRequestOptions.TabStop = False
        Me.grRequestOptions.Text = "Sweeper"
        '
        'cbSweeper
        '
        Me.cbSweeper.FormattingEnabled = True
        Me.cbSweeper.Location = New System.Drawing.Point(141, 22)
        Me.cbSweeper.Margin = New System.Windows.Forms.Padding(2)
        Me.cbSweeper.Name = "cbSweeper"
        Me.cbSweeper.Size = New System.Drawing.Size(335, 21)
        Me.cbSweeper.TabIndex = 85
        Me.cbSweeper.DropDownStyle = ComboBoxStyle.DropDownList
        '
        'lbSweeper
        '
        Me.lbSweeper.AutoSize = True
        Me.lbSweeper.Location = New System.Drawing.Point(6, 25)
        Me.lbSweeper.Name = "lbSweeper"
        Me.lbSweeper.Size = New System.Drawing.Size(83, 13)
        Me.lbSweeper.TabIndex = 86
        Me.lbSweeper.Text = "Play Sweeper:"
        '
        'butCancel
        '
        Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCancel.Location = New System.Drawing.Point(421, 81)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(75, 23)
        Me.butCancel.TabIndex = 88
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = True
        '
        'butOK
        '
        Me.butOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butOK.Location = New System.Drawing.Point(340, 81)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(75, 23)
        Me.butOK.TabIndex = 87
        Me.butOK.Text = "OK"
        Me.butOK.UseVisualStyleBackColor = True
        '
        'SweeperAssignmentFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(508, 116)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butOK)
        Me.Controls.Add(Me.grRequestOptions)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "SweeperAssignmentFrm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sweeper"
        Me.grRequestOptions.ResumeLayout(False)
        Me.grRequestOptions.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents butCancel As System.Windows.Forms.Button
    Private WithEvents butOK As System.Windows.Forms.Button
    Private WithEvents grRequestOptions As System.Windows.Forms.GroupBox
    Private WithEvents cbSweeper As System.Windows.Forms.ComboBox
    Private WithEvents lbSweeper As System.Windows.Forms.Label
End Class
