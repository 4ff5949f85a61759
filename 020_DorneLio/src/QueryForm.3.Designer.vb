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
        Me.txQuery = New ScintillaNET.Scintilla()
        Me.lsVariables = New System.Windows.Forms.ListBox()
        Me.SecondaryToolStrip = New System.Windows.Forms.ToolStrip()
        Me.butNew = New System.Windows.Forms.ToolStripButton()
        Me.Separator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.butOpen = New System.Windows.Forms.ToolStripButton()
        Me.Separator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.butSaveSQL = New System.Windows.Forms.ToolStripButton()
        Me.Separator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.txLog = New System.Windows.Forms.TextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.butRunQuery = New System.Windows.Forms.ToolStripButton()
        Me.Separator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.butListCategories = New System.Windows.Forms.ToolStripButton()
        Me.Separator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.butListSubcategories = New System.Windows.Forms.ToolStripButton()
        Me.Separator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.butListGenres = New System.Windows.Forms.ToolStripButton()
        Me.Separator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tooltips = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Panel1.SuspendLayout()
        CType(Me.dtResults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SecondaryToolStrip.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.butOK)
        Me.Panel1.Controls.Add(Me.butCancel)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 319)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1008, 44)
        Me.Panel1.TabIndex = 0
        '
        'butCancel
        '
        Me.butCancel.AccessibleDescription = "butCancel"
        Me.butCancel.AccessibleName = "butCancel"
        Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCancel.Location = New System.Drawing.Point(899, 9)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(100, 25)
        Me.butCancel.TabIndex = 2
        Me.butCancel.Text = "Cancel"
        Me.Tooltips.SetToolTip(Me.butCancel, "")
        Me.butCancel.UseVisualStyleBackColor = True
        '
        'butOK
        '
        Me.butOK.AccessibleDescription = "butOK"
        Me.butOK.AccessibleName = "butOK"
        Me.butOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butOK.Location = New System.Drawing.Point(799, 9)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(100, 25)
        Me.butOK.TabIndex = 1
        Me.butOK.Text = "OK"
        Me.Tooltips.SetToolTip(Me.butOK, "")
        Me.butOK.UseVisualStyleBackColor = True
        '
        'dtResults
        '
        Me.dtResults.AccessibleDescription = "DataGridView"
        Me.dtResults.AccessibleName = "DataGridView"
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
        Me.SplitContainer1.Panel1.Controls.Add(Me.txQuery)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lsVariables)
        Me.SplitContainer1.Panel1.Controls.Add(Me.SecondaryToolStrip)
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
        'txQuery
        '
        Me.txQuery.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txQuery.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txQuery.Location = New System.Drawing.Point(0, 25)
        Me.txQuery.Name = "txQuery"
        Me.txQuery.ScrollWidth = 600
        Me.txQuery.Size = New System.Drawing.Size(1008, 337)
        Me.txQuery.TabIndex = 4
        Me.txQuery.Text = ""
        '
        'lsVariables
        '
        Me.lsVariables.AccessibleDescription = "lsVariables"
        Me.lsVariables.AccessibleName = "lsVariables"
        Me.lsVariables.Dock = System.Windows.Forms.DockStyle.Right
        Me.lsVariables.FormattingEnabled = True
        Me.lsVariables.Items.AddRange(New Object() {"CurrentTrack", "CurrentDuration", "CurrentRemaining", "CurrentPosition"})
        Me.lsVariables.Location = New System.Drawing.Point(874, 25)
        Me.lsVariables.Name = "lsVariables"
        Me.lsVariables.Size = New System.Drawing.Size(134, 337)
        Me.lsVariables.TabIndex = 2
        '
        'SecondaryToolStrip
        '
        Me.SecondaryToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.butNew, Me.Separator6, Me.butOpen, Me.Separator3, Me.butSaveSQL, Me.Separator4})
        Me.SecondaryToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.SecondaryToolStrip.Name = "SecondaryToolStrip"
        Me.SecondaryToolStrip.Size = New System.Drawing.Size(1008, 25)
        Me.SecondaryToolStrip.TabIndex = 3
        Me.SecondaryToolStrip.Text = "SecondaryToolStrip"
        '
        'butNew
        '
        Me.butNew.AccessibleDescription = "butNew"
        Me.butNew.AccessibleName = "butNew"
        Me.butNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butNew.Image = CType(resources.GetObject("butNew.Image"), System.Drawing.Image)
        Me.butNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butNew.Name = "butNew"
        Me.butNew.Size = New System.Drawing.Size(23, 22)
        Me.butNew.Text = "&New"
        '
        'Separator6
        '
        Me.Separator6.Name = "Separator6"
        Me.Separator6.Size = New System.Drawing.Size(6, 25)
        '
        'butOpen
        '
        Me.butOpen.AccessibleDescription = "butOpen"
        Me.butOpen.AccessibleName = "butOpen"
        Me.butOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butOpen.Image = ImageResources.OpenImage
        Me.butOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butOpen.Name = "butOpen"
        Me.butOpen.Size = New System.Drawing.Size(23, 22)
        Me.butOpen.Text = "&Open"
        '
        'Separator3
        '
        Me.Separator3.Name = "Separator3"
        Me.Separator3.Size = New System.Drawing.Size(6, 25)
        '
        'butSaveSQL
        '
        Me.butSaveSQL.AccessibleDescription = "butSaveSQL"
        Me.butSaveSQL.AccessibleName = "butSaveSQL"
        Me.butSaveSQL.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butSaveSQL.Image = ImageResources.SaveImage
        Me.butSaveSQL.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butSaveSQL.Name = "butSaveSQL"
        Me.butSaveSQL.Size = New System.Drawing.Size(23, 22)
        Me.butSaveSQL.Text = "Save to SQL File"
        '
        'Separator4
        '
        Me.Separator4.Name = "Separator4"
        Me.Separator4.Size = New System.Drawing.Size(6, 25)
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
        Me.txLog.AccessibleDescription = "txLog"
        Me.txLog.AccessibleName = "txLog"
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
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.butRunQuery, Me.Separator7, Me.butListCategories, Me.Separator5, Me.butListSubcategories, Me.Separator1, Me.butListGenres, Me.Separator2})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1008, 25)
        Me.ToolStrip1.TabIndex = 3
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'butRunQuery
        '
        Me.butRunQuery.AccessibleDescription = "butRunQuery"
        Me.butRunQuery.AccessibleName = "butRunQuery"
        Me.butRunQuery.Image = ImageResources.DatabaseImage
        Me.butRunQuery.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butRunQuery.Name = "butRunQuery"
        Me.butRunQuery.Size = New System.Drawing.Size(83, 22)
        Me.butRunQuery.Text = "2"
        '
        'Separator7
        '
        Me.Separator7.Name = "Separator7"
        Me.Separator7.Size = New System.Drawing.Size(6, 25)
        '
        'butListCategories
        '
        Me.butListCategories.AccessibleDescription = "butListCategories"
        Me.butListCategories.AccessibleName = "butListCategories"
        Me.butListCategories.Image = ImageResources.DatabaseImage
        Me.butListCategories.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butListCategories.Name = "butListCategories"
        Me.butListCategories.Size = New System.Drawing.Size(104, 22)
        Me.butListCategories.Text = "1"
        '
        'Separator5
        '
        Me.Separator5.Name = "Separator5"
        Me.Separator5.Size = New System.Drawing.Size(6, 25)
        '
        'butListSubcategories
        '
        Me.butListSubcategories.AccessibleDescription = "butListSubcategories"
        Me.butListSubcategories.AccessibleName = "butListSubcategories"
        Me.butListSubcategories.Image = ImageResources.DatabaseImage
        Me.butListSubcategories.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butListSubcategories.Name = "butListSubcategories"
        Me.butListSubcategories.Size = New System.Drawing.Size(122, 22)
        Me.butListSubcategories.Text = "List Subcategories"
        '
        'Separator1
        '
        Me.Separator1.Name = "Separator1"
        Me.Separator1.Size = New System.Drawing.Size(6, 25)
        '
        'butListGenres
        '
        Me.butListGenres.AccessibleDescription = "butListGenres"
        Me.butListGenres.AccessibleName = "butListGenres"
        Me.butListGenres.Image = ImageResources.DatabaseImage
        Me.butListGenres.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butListGenres.Name = "butListGenres"
        Me.butListGenres.Size = New System.Drawing.Size(84, 22)
        Me.butListGenres.Text = "4"
        '
        'Separator2
        '
        Me.Separator2.Name = "Separator2"
        Me.Separator2.Size = New System.Drawing.Size(6, 25)
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Title = ""
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Title = ""
        '
        'QueryForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "QueryForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Simple query"
        Me.Panel1.ResumeLayout(False)
        CType(Me.dtResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.SecondaryToolStrip.ResumeLayout(False)
        Me.SecondaryToolStrip.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Tooltips As System.Windows.Forms.ToolTip
    Friend WithEvents Separator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Separator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SecondaryToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents Separator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Separator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Separator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Separator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Separator7 As System.Windows.Forms.ToolStripSeparator
End Class
