<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class QueryForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(QueryForm))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.butOK = New System.Windows.Forms.Button()
        Me.dtResults = New System.Windows.Forms.DataGridView()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lsVariables = New System.Windows.Forms.ListBox()
        Me.txQuery = New ScintillaNET.Scintilla()
        Me.QueryToolStrip = New System.Windows.Forms.ToolStrip()
        Me.butNew = New System.Windows.Forms.ToolStripButton()
        Me.SixthSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.butOpen = New System.Windows.Forms.ToolStripButton()
        Me.ThirdSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.butSaveSQL = New System.Windows.Forms.ToolStripButton()
        Me.FourthSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.txLog = New System.Windows.Forms.TextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.butRunQuery = New System.Windows.Forms.ToolStripButton()
        Me.SeventhSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.butListCategories = New System.Windows.Forms.ToolStripButton()
        Me.FifthSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.butListSubcategories = New System.Windows.Forms.ToolStripButton()
        Me.FirstSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.butListGenres = New System.Windows.Forms.ToolStripButton()
        Me.SecondSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Panel1.SuspendLayout()
        CType(Me.dtResults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.QueryToolStrip.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.butCancel)
        Me.Panel1.Controls.Add(Me.butOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 319)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1008, 44)
        Me.Panel1.TabIndex = 0
        '
        'butCancel
        '
        Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCancel.Location = New System.Drawing.Point(899, 9)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(100, 25)
        Me.butCancel.TabIndex = 2
        Me.butCancel.Text = "Cancel"
        Me.HelpTips.SetToolTip(Me.butCancel, "Cancel")
        Me.butCancel.UseVisualStyleBackColor = True
        '
        'butOK
        '
        Me.butOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butOK.Location = New System.Drawing.Point(799, 9)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(100, 25)
        Me.butOK.TabIndex = 1
        Me.butOK.Text = "OK"
        Me.HelpTips.SetToolTip(Me.butOK, "Ok (Save Result)")
        Me.butOK.UseVisualStyleBackColor = True
        '
        'dtResults
        '
        Me.dtResults.AllowUserToAddRows = False
        Me.dtResults.AllowUserToDeleteRows = False
        Me.dtResults.AllowUserToResizeRows = False
        Me.dtResults.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtResults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtResults.Location = New System.Drawing.Point(0, 0)
        Me.dtResults.Margin = New System.Windows.Forms.Padding(0)
        Me.dtResults.MultiSelect = False
        Me.dtResults.Name = "dtResults"
        Me.dtResults.ReadOnly = True
        Me.dtResults.RowHeadersVisible = False
        Me.dtResults.Size = New System.Drawing.Size(1008, 188)
        Me.dtResults.TabIndex = 2
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lsVariables)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txQuery)
        Me.SplitContainer1.Panel1.Controls.Add(Me.QueryToolStrip)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ToolStrip1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1008, 729)
        Me.SplitContainer1.SplitterDistance = 362
        Me.SplitContainer1.TabIndex = 3
        '
        'lsVariables
        '
        Me.lsVariables.Dock = System.Windows.Forms.DockStyle.Right
        Me.lsVariables.FormattingEnabled = True
        Me.lsVariables.Items.AddRange(New Object() {"#SONG_TITLE#", "#SONG_ARTIST#", "@ARTIST", "%"})
        Me.lsVariables.Location = New System.Drawing.Point(874, 25)
        Me.lsVariables.Name = "lsVariables"
        Me.lsVariables.Size = New System.Drawing.Size(134, 337)
        Me.lsVariables.TabIndex = 2
        '
        'txQuery
        '
        Me.txQuery.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txQuery.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txQuery.Location = New System.Drawing.Point(0, 25)
        Me.txQuery.Name = "txQuery"
        Me.txQuery.ScrollWidth = 600
        Me.txQuery.Size = New System.Drawing.Size(1008, 337)
        Me.txQuery.TabIndex = 4
        Me.txQuery.Text = "txQuery"
        '
        'QueryToolStrip
        '
        Me.QueryToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.butNew, Me.SixthSeparator, Me.butOpen, Me.ThirdSeparator, Me.butSaveSQL, Me.FourthSeparator})
        Me.QueryToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.QueryToolStrip.Name = "ToolStrip2"
        Me.QueryToolStrip.Size = New System.Drawing.Size(1008, 25)
        Me.QueryToolStrip.TabIndex = 3
        '
        'butNew
        '
        Me.butNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butNew.Image = CType(resources.GetObject("butNew.Image"), System.Drawing.Image)
        Me.butNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butNew.Name = "butNew"
        Me.butNew.Size = New System.Drawing.Size(23, 22)
        '
        'SixthSeparator
        '
        Me.SixthSeparator.Name = "ToolStripSeparator6"
        Me.SixthSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'butOpen
        '
        Me.butOpen.AccessibleDescription = "Open stored procedure"
        Me.butOpen.AccessibleName = "Open"
        Me.butOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butOpen.Image = Global.Resources.folder_open
        Me.butOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butOpen.Name = "butOpen"
        Me.butOpen.Size = New System.Drawing.Size(23, 22)
        '
        'ThirdSeparator
        '
        Me.ThirdSeparator.Name = "ToolStripSeparator3"
        Me.ThirdSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'butSaveSQL
        '
        Me.butSaveSQL.AccessibleDescription = "Save stored procedure"
        Me.butSaveSQL.AccessibleName = "Save"
        Me.butSaveSQL.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butSaveSQL.Image = Global.Resources.disk
        Me.butSaveSQL.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butSaveSQL.Name = "butSaveSQL"
        Me.butSaveSQL.Size = New System.Drawing.Size(23, 22)
        '
        'FourthSeparator
        '
        Me.FourthSeparator.Name = "ToolStripSeparator4"
        Me.FourthSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 25)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.txLog)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.dtResults)
        Me.SplitContainer2.Size = New System.Drawing.Size(1008, 294)
        Me.SplitContainer2.SplitterDistance = 102
        Me.SplitContainer2.TabIndex = 5
        '
        'txLog
        '
        Me.txLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txLog.HideSelection = False
        Me.txLog.Location = New System.Drawing.Point(0, 0)
        Me.txLog.Margin = New System.Windows.Forms.Padding(0)
        Me.txLog.Multiline = True
        Me.txLog.Name = "txLog"
        Me.txLog.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txLog.Size = New System.Drawing.Size(1008, 102)
        Me.txLog.TabIndex = 4
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.butRunQuery, Me.SeventhSeparator, Me.butListCategories, Me.FifthSeparator, Me.butListSubcategories, Me.FirstSeparator, Me.butListGenres, Me.SecondSeparator})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1008, 25)
        Me.ToolStrip1.TabIndex = 3
        '
        'butRunQuery
        '
        Me.butRunQuery.AccessibleDescription = "Execute query"
        Me.butRunQuery.AccessibleName = "Run Query"
        Me.butRunQuery.Image = Global.Resources.rotation
        Me.butRunQuery.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butRunQuery.Name = "butRunQuery"
        Me.butRunQuery.Size = New System.Drawing.Size(83, 22)
        Me.butRunQuery.Text = "Execute Query"
        '
        'SeventhSeparator
        '
        Me.SeventhSeparator.Name = "ToolStripSeparator7"
        Me.SeventhSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'butListCategories
        '
        Me.butListCategories.Image = Global.Resources.rotation
        Me.butListCategories.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butListCategories.Name = "butListCategories"
        Me.butListCategories.Size = New System.Drawing.Size(104, 22)
        Me.butListCategories.Text = "Categories"
        '
        'FifthSeparator
        '
        Me.FifthSeparator.Name = "ToolStripSeparator5"
        Me.FifthSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'butListSubcategories
        '
        Me.butListSubcategories.Image = Global.Resources.rotation
        Me.butListSubcategories.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butListSubcategories.Name = "butListSubcategories"
        Me.butListSubcategories.Size = New System.Drawing.Size(122, 22)
        Me.butListSubcategories.Text = "Subcategories"
        '
        'FirstSeparator
        '
        Me.FirstSeparator.Name = "ToolStripSeparator1"
        Me.FirstSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'butListGenres
        '
        Me.butListGenres.Image = Global.Resources.rotation
        Me.butListGenres.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butListGenres.Name = "butListGenres"
        Me.butListGenres.Size = New System.Drawing.Size(84, 22)
        Me.butListGenres.Text = "Genres"
        '
        'SecondSeparator
        '
        Me.SecondSeparator.Name = "ToolStripSeparator2"
        Me.SecondSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'QueryForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmQueryEditor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Query Editor"
        Me.Panel1.ResumeLayout(False)
        CType(Me.dtResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.QueryToolStrip.ResumeLayout(False)
        Me.QueryToolStrip.PerformLayout()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents dtResults As System.Windows.Forms.DataGridView
    Private WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Private WithEvents butOK As System.Windows.Forms.Button
    Private WithEvents lsVariables As System.Windows.Forms.ListBox
    Private WithEvents butCancel As System.Windows.Forms.Button
    Friend WithEvents HelpTips As System.Windows.Forms.ToolTip
    Private WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Private WithEvents butListSubcategories As System.Windows.Forms.ToolStripButton
    Private WithEvents butListGenres As System.Windows.Forms.ToolStripButton
    Friend WithEvents FirstSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SecondSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents QueryToolStrip As System.Windows.Forms.ToolStrip
    Private WithEvents butOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ThirdSeparator As System.Windows.Forms.ToolStripSeparator
    Private WithEvents butSaveSQL As System.Windows.Forms.ToolStripButton
    Friend WithEvents FourthSeparator As System.Windows.Forms.ToolStripSeparator
    Private WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Private WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Private WithEvents butListCategories As System.Windows.Forms.ToolStripButton
    Friend WithEvents FifthSeparator As System.Windows.Forms.ToolStripSeparator
    Private WithEvents butNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents SixthSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SeventhSeparator As System.Windows.Forms.ToolStripSeparator
    Private WithEvents butRunQuery As System.Windows.Forms.ToolStripButton
    Private WithEvents txLog As System.Windows.Forms.TextBox
    Private WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Private WithEvents txQuery As ScintillaNET.Scintilla
End Class
