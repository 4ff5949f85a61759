Partial Class AboutForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Me.components IsNot Nothing Then
                Me.components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AboutForm))
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.rtbDetails = New System.Windows.Forms.RichTextBox()
        Me.linkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.bClose = New System.Windows.Forms.Button()
        Me.MainTabs = New System.Windows.Forms.TabControl()
        Me.AboutTab = New System.Windows.Forms.TabPage()
        Me.MainTabs.SuspendLayout()
        Me.AboutTab.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblHeader
        '
        Me.lblHeader.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblHeader.Location = New System.Drawing.Point(9, 3)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(395, 29)
        Me.lblHeader.TabIndex = 3
        Me.lblHeader.Text = "DorneLio.NET v2.0.4.5"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rtbDetails
        '
        Me.rtbDetails.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.rtbDetails.Location = New System.Drawing.Point(3, 3)
        Me.rtbDetails.Margin = New System.Windows.Forms.Padding(0)
        Me.rtbDetails.Name = "rtbDetails"
        Me.rtbDetails.ReadOnly = True
        Me.rtbDetails.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.rtbDetails.Size = New System.Drawing.Size(384, 272)
        Me.rtbDetails.TabIndex = 6
        Me.rtbDetails.Text = ""
        '
        'bClose
        '
        Me.bClose.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.bClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bClose.Location = New System.Drawing.Point(310, 348)
        Me.bClose.Name = "bClose"
        Me.bClose.Size = New System.Drawing.Size(97, 25)
        Me.bClose.TabIndex = 4
        Me.bClose.Text = "Close"
        Me.bClose.UseVisualStyleBackColor = True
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
        Me.AboutTab.Controls.Add(Me.rtbDetails)
        Me.AboutTab.Location = New System.Drawing.Point(4, 22)
        Me.AboutTab.Name = "TabAbout"
        Me.AboutTab.Padding = New System.Windows.Forms.Padding(3)
        Me.AboutTab.Size = New System.Drawing.Size(390, 278)
        Me.AboutTab.TabIndex = 0
        Me.AboutTab.Text = "About"
        Me.AboutTab.UseVisualStyleBackColor = True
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
        'AboutForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bClose
        Me.ClientSize = New System.Drawing.Size(416, 387)
        Me.Controls.Add(Me.MainTabs)
        Me.Controls.Add(Me.lblHeader)
        Me.Controls.Add(Me.linkLabel1)
        Me.Controls.Add(Me.bClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_About"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About DorneLio.NET"
        Me.TopMost = True
        Me.MainTabs.ResumeLayout(False)
        Me.AboutTab.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private lblHeader As System.Windows.Forms.Label
    Private rtbDetails As System.Windows.Forms.RichTextBox
End Class
