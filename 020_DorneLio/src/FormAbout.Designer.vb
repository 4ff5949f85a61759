<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAbout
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormAbout))
        Me.lbVersion = New System.Windows.Forms.Label()
        Me.bClose = New System.Windows.Forms.Button()
        Me.tBoxAbout = New System.Windows.Forms.RichTextBox()
        Me.linkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabAbout = New System.Windows.Forms.TabPage()
        Me.TabControl1.SuspendLayout()
        Me.TabAbout.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbVersion
        '
        Me.lbVersion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbVersion.Location = New System.Drawing.Point(9, 3)
        Me.lbVersion.Name = "lbVersion"
        Me.lbVersion.Size = New System.Drawing.Size(395, 29)
        Me.lbVersion.TabIndex = 3
        Me.lbVersion.Text = "Program Version"
        Me.lbVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'tBoxAbout
        '
        Me.tBoxAbout.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tBoxAbout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tBoxAbout.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tBoxAbout.Location = New System.Drawing.Point(3, 3)
        Me.tBoxAbout.Margin = New System.Windows.Forms.Padding(0)
        Me.tBoxAbout.Name = "tBoxAbout"
        Me.tBoxAbout.ReadOnly = True
        Me.tBoxAbout.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.tBoxAbout.Size = New System.Drawing.Size(384, 272)
        Me.tBoxAbout.TabIndex = 6
        Me.tBoxAbout.Text = ""
        '
        'linkLabel1
        '
        Me.linkLabel1.Location = New System.Drawing.Point(12, 349)
        Me.linkLabel1.Name = "linkLabel1"
        Me.linkLabel1.Size = New System.Drawing.Size(206, 23)
        Me.linkLabel1.TabIndex = 69
        Me.linkLabel1.TabStop = True
        Me.linkLabel1.Text = "Our Website"
        Me.linkLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.linkLabel1.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabAbout)
        Me.TabControl1.Location = New System.Drawing.Point(9, 38)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(398, 304)
        Me.TabControl1.TabIndex = 70
        '
        'TabAbout
        '
        Me.TabAbout.Controls.Add(Me.tBoxAbout)
        Me.TabAbout.Location = New System.Drawing.Point(4, 22)
        Me.TabAbout.Name = "TabAbout"
        Me.TabAbout.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAbout.Size = New System.Drawing.Size(390, 278)
        Me.TabAbout.TabIndex = 0
        Me.TabAbout.Text = "About Us"
        Me.TabAbout.UseVisualStyleBackColor = True
        '
        'FormAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bClose
        Me.ClientSize = New System.Drawing.Size(416, 387)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.linkLabel1)
        Me.Controls.Add(Me.bClose)
        Me.Controls.Add(Me.lbVersion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About DorneLio"
        Me.TopMost = True
        Me.TabControl1.ResumeLayout(False)
        Me.TabAbout.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents linkLabel1 As System.Windows.Forms.LinkLabel
    Private tBoxAbout As System.Windows.Forms.RichTextBox
    Private WithEvents bClose As System.Windows.Forms.Button
    Private lbVersion As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabAbout As System.Windows.Forms.TabPage
End Class
