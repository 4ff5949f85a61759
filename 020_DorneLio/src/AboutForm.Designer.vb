Partial Class AboutForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private components As System.ComponentModel.IContainer

    Private WithEvents linkLabel1 As System.Windows.Forms.LinkLabel
    Private aboutTextBox As System.Windows.Forms.RichTextBox
    Private WithEvents bClose As System.Windows.Forms.Button
    Private labelProductName As System.Windows.Forms.Label
    Friend WithEvents MainTabs As System.Windows.Forms.TabControl
    Friend WithEvents AboutTab As System.Windows.Forms.TabPage

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AboutForm))
        Me.labelProductName = New System.Windows.Forms.Label()
        Me.bClose = New System.Windows.Forms.Button()
        Me.aboutTextBox = New System.Windows.Forms.RichTextBox()
        Me.linkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.MainTabs = New System.Windows.Forms.TabControl()
        Me.AboutTab = New System.Windows.Forms.TabPage()
        Me.MainTabs.SuspendLayout()
        Me.AboutTab.SuspendLayout()
        Me.SuspendLayout()
        '
        'labelProductName
        '
        Me.labelProductName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labelProductName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.labelProductName.Location = New System.Drawing.Point(9, 3)
        Me.labelProductName.Name = "labelProductName"
        Me.labelProductName.Size = New System.Drawing.Size(395, 29)
        Me.labelProductName.TabIndex = 3
        Me.labelProductName.Text = "About DorneLio by BrilaLin"
        Me.labelProductName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bClose
        '
        Me.bClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bClose.Location = New System.Drawing.Point(310, 348)
        Me.bClose.Name = "bClose"
        Me.bClose.Size = New System.Drawing.Size(97, 25)
        Me.bClose.TabIndex = 4
        Me.bClose.Text = "Close"
        Me.bClose.UseVisualStyleBackColor = True
        '
        'aboutTextBox
        '
        Me.aboutTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.aboutTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.aboutTextBox.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.aboutTextBox.Location = New System.Drawing.Point(3, 3)
        Me.aboutTextBox.Margin = New System.Windows.Forms.Padding(0)
        Me.aboutTextBox.Name = "aboutTextBox"
        Me.aboutTextBox.ReadOnly = True
        Me.aboutTextBox.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.aboutTextBox.Size = New System.Drawing.Size(384, 272)
        Me.aboutTextBox.TabIndex = 6
        Me.aboutTextBox.Text = ""
        '
        'linkLabel1
        '
        Me.linkLabel1.Location = New System.Drawing.Point(12, 349)
        Me.linkLabel1.Name = "linkLabel1"
        Me.linkLabel1.Size = New System.Drawing.Size(206, 23)
        Me.linkLabel1.TabIndex = 69
        Me.linkLabel1.TabStop = True
        Me.linkLabel1.Text = ""
        Me.linkLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.linkLabel1.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'MainTabs
        '
        Me.MainTabs.Controls.Add(Me.AboutTab)
        Me.MainTabs.Location = New System.Drawing.Point(9, 38)
        Me.MainTabs.Name = "TabControl1"
        Me.MainTabs.SelectedIndex = 0
        Me.MainTabs.Size = New System.Drawing.Size(398, 304)
        Me.MainTabs.TabIndex = 70
        '
        'AboutTab
        '
        Me.AboutTab.Controls.Add(Me.aboutTextBox)
        Me.AboutTab.Location = New System.Drawing.Point(4, 22)
        Me.AboutTab.Name = "TabAbout"
        Me.AboutTab.Padding = New System.Windows.Forms.Padding(3)
        Me.AboutTab.Size = New System.Drawing.Size(390, 278)
        Me.AboutTab.TabIndex = 0
        Me.AboutTab.Text = "TabPage1"
        Me.AboutTab.UseVisualStyleBackColor = True
        '
        'AboutForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bClose
        Me.ClientSize = New System.Drawing.Size(416, 387)
        Me.Controls.Add(Me.MainTabs)
        Me.Controls.Add(Me.linkLabel1)
        Me.Controls.Add(Me.bClose)
        Me.Controls.Add(Me.labelProductName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "About"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About DorneLio"
        Me.TopMost = True
        Me.MainTabs.ResumeLayout(False)
        Me.AboutTab.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
