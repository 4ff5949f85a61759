<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormPlugins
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormPlugins))
        Me.butShow = New System.Windows.Forms.Button()
        Me.butAbout = New System.Windows.Forms.Button()
        Me.butDescription = New System.Windows.Forms.Button()
        Me.butConfigure = New System.Windows.Forms.Button()
        Me.lsPlugins = New System.Windows.Forms.ListBox()
        Me.topLabel = New System.Windows.Forms.Label()
        Me.bCancelGenSet = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'butShow
        '
        Me.butShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butShow.Location = New System.Drawing.Point(12, 356)
        Me.butShow.Name = "butShow"
        Me.butShow.Size = New System.Drawing.Size(100, 23)
        Me.butShow.TabIndex = 80
        Me.butShow.Text = "Show"
        Me.butShow.UseVisualStyleBackColor = True
        '
        'butAbout
        '
        Me.butAbout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butAbout.Location = New System.Drawing.Point(330, 356)
        Me.butAbout.Name = "butAbout"
        Me.butAbout.Size = New System.Drawing.Size(100, 23)
        Me.butAbout.TabIndex = 79
        Me.butAbout.Text = "About"
        Me.butAbout.UseVisualStyleBackColor = True
        '
        'butDescription
        '
        Me.butDescription.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butDescription.Location = New System.Drawing.Point(224, 356)
        Me.butDescription.Name = "butDescription"
        Me.butDescription.Size = New System.Drawing.Size(100, 23)
        Me.butDescription.TabIndex = 78
        Me.butDescription.Text = "Description"
        Me.butDescription.UseVisualStyleBackColor = True
        '
        'butConfigure
        '
        Me.butConfigure.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butConfigure.Location = New System.Drawing.Point(118, 356)
        Me.butConfigure.Name = "butConfigure"
        Me.butConfigure.Size = New System.Drawing.Size(100, 23)
        Me.butConfigure.TabIndex = 77
        Me.butConfigure.Text = "Configure"
        Me.butConfigure.UseVisualStyleBackColor = True
        '
        'lsPlugins
        '
        Me.lsPlugins.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lsPlugins.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lsPlugins.FormattingEnabled = True
        Me.lsPlugins.ItemHeight = 16
        Me.lsPlugins.Location = New System.Drawing.Point(12, 52)
        Me.lsPlugins.Name = "lsPlugins"
        Me.lsPlugins.Size = New System.Drawing.Size(597, 292)
        Me.lsPlugins.TabIndex = 76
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
        Me.topLabel.Size = New System.Drawing.Size(622, 40)
        Me.topLabel.TabIndex = 573
        Me.topLabel.Text = "Options & Tools"
        Me.topLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.topLabel.UseMnemonic = False
        '
        'bCancelGenSet
        '
        Me.bCancelGenSet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bCancelGenSet.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancelGenSet.Location = New System.Drawing.Point(509, 356)
        Me.bCancelGenSet.Name = "bCancelGenSet"
        Me.bCancelGenSet.Size = New System.Drawing.Size(100, 23)
        Me.bCancelGenSet.TabIndex = 574
        Me.bCancelGenSet.Text = "Close"
        Me.bCancelGenSet.UseVisualStyleBackColor = True
        '
        'FormPlugins
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bCancelGenSet
        Me.ClientSize = New System.Drawing.Size(622, 389)
        Me.Controls.Add(Me.bCancelGenSet)
        Me.Controls.Add(Me.topLabel)
        Me.Controls.Add(Me.butShow)
        Me.Controls.Add(Me.butAbout)
        Me.Controls.Add(Me.butDescription)
        Me.Controls.Add(Me.butConfigure)
        Me.Controls.Add(Me.lsPlugins)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FormPlugins"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FormPlugins"
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents butShow As System.Windows.Forms.Button
    Private WithEvents butAbout As System.Windows.Forms.Button
    Private WithEvents butDescription As System.Windows.Forms.Button
    Private WithEvents butConfigure As System.Windows.Forms.Button
    Private WithEvents lsPlugins As System.Windows.Forms.ListBox
    Private WithEvents topLabel As System.Windows.Forms.Label
    Private WithEvents bCancelGenSet As System.Windows.Forms.Button
End Class
