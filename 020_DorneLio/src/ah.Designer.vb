<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ah
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ah))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.butRefresh = New System.Windows.Forms.ToolStripButton()
        Me.TopSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.butNewPlaylist = New System.Windows.Forms.ToolStripButton()
        Me.butDeletePlaylist = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.lsPlaylists = New System.Windows.Forms.ListBox()
        Me.ContentPanel = New System.Windows.Forms.Panel()
        Me.butOK = New System.Windows.Forms.Button()
        Me.HintProvider = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.butRefresh, Me.TopSeparator, Me.butNewPlaylist, Me.butDeletePlaylist, Me.ToolStripSeparator2})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(776, 35)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'butRefresh
        '
        Me.butRefresh.AutoSize = False
        Me.butRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butRefresh.Image = ImageResources.Bitmap34
        Me.butRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butRefresh.Name = "butRefresh"
        Me.butRefresh.Size = New System.Drawing.Size(30, 30)
        Me.butRefresh.Text = "Ref"
        '
        'TopSeparator
        '
        Me.TopSeparator.Name = "ToolStripSeparator1"
        Me.TopSeparator.Size = New System.Drawing.Size(6, 35)
        '
        'butNewPlaylist
        '
        Me.butNewPlaylist.AutoSize = False
        Me.butNewPlaylist.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butNewPlaylist.Image = ImageResources.Bitmap01
        Me.butNewPlaylist.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butNewPlaylist.Name = "butNewPlaylist"
        Me.butNewPlaylist.Size = New System.Drawing.Size(30, 30)
        Me.butNewPlaylist.Text = "New"
        '
        'butDeletePlaylist
        '
        Me.butDeletePlaylist.AutoSize = False
        Me.butDeletePlaylist.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butDeletePlaylist.Image = ImageResources.Bitmap06
        Me.butDeletePlaylist.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butDeletePlaylist.Name = "butDeletePlaylist"
        Me.butDeletePlaylist.Size = New System.Drawing.Size(30, 30)
        Me.butDeletePlaylist.Text = "Del"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 35)
        '
        'lsPlaylists
        '
        Me.lsPlaylists.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lsPlaylists.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsPlaylists.FormattingEnabled = True
        Me.lsPlaylists.ItemHeight = 16
        Me.lsPlaylists.Location = New System.Drawing.Point(0, 35)
        Me.lsPlaylists.Name = "lsPlaylists"
        Me.lsPlaylists.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lsPlaylists.Size = New System.Drawing.Size(776, 280)
        Me.lsPlaylists.TabIndex = 0
        '
        'ContentPanel
        '
        Me.ContentPanel.Controls.Add(Me.butOK)
        Me.ContentPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ContentPanel.Location = New System.Drawing.Point(0, 315)
        Me.ContentPanel.Name = "Panel1"
        Me.ContentPanel.Size = New System.Drawing.Size(776, 50)
        Me.ContentPanel.TabIndex = 2
        '
        'butOK
        '
        Me.butOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butOK.Location = New System.Drawing.Point(679, 13)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(85, 25)
        Me.butOK.TabIndex = 501
        Me.butOK.Text = "OK"
        Me.butOK.UseVisualStyleBackColor = True
        '
        'ah
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(776, 365)
        Me.Controls.Add(Me.lsPlaylists)
        Me.Controls.Add(Me.ContentPanel)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "ah"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "playlist manager"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ContentPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents ToolStrip1 As ToolStrip
    Private WithEvents butNewPlaylist As ToolStripButton
    Private WithEvents butDeletePlaylist As ToolStripButton
    Private WithEvents butRefresh As ToolStripButton
    Friend WithEvents ContentPanel As Panel
    Friend WithEvents TopSeparator As ToolStripSeparator
    Private WithEvents lsPlaylists As ListBox
    Friend WithEvents HintProvider As ToolTip
    Private WithEvents ToolStripSeparator2 As ToolStripSeparator
    Private WithEvents butOK As Button
End Class
