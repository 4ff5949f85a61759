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
        Me.dtResults = New System.Windows.Forms.DataGridView()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lsVariables = New System.Windows.Forms.ListBox()
        Me.txQuery = New ScintillaNET.Scintilla()
        Me.butOK = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.butListSubcategories = New System.Windows.Forms.ToolStripButton()
        Me.butListGenres = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.butOpen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.butSaveSQL = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.butListCategories = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.butNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.butRunQuery = New System.Windows.Forms.ToolStripButton()
        Me.txLog = New System.Windows.Forms.TextBox()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.Panel1.SuspendLayout()
        CType(Me.dtResults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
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
        Me.butCancel.AccessibleDescription = "Button Cancel"
        Me.butCancel.AccessibleName = "butCancel"
        Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCancel.Location = New System.Drawing.Point(899, 9)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(100, 25)
        Me.butCancel.TabIndex = 2
        Me.butCancel.Text = "Button1"
        Me.ToolTip1.SetToolTip(Me.butCancel, "Exit Without Saving")
        Me.butCancel.UseVisualStyleBackColor = True
        '
        'dtResults
        '
        Me.dtResults.AccessibleDescription = "Data Grid View Results"
        Me.dtResults.AccessibleName = "dtResults"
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
        Me.SplitContainer1.Panel1.Controls.Add(Me.ToolStrip2)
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
        Me.lsVariables.AccessibleDescription = "List Variables"
        Me.lsVariables.AccessibleName = "lsVariables"
        Me.lsVariables.Dock = System.Windows.Forms.DockStyle.Right
        Me.lsVariables.FormattingEnabled = True
        Me.lsVariables.Items.AddRange(New Object() {"#artist_id#", "#song_id#", "#title#", "#artist#"})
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
        Me.txQuery.Text = ""
        '
        'butOK
        '
        Me.butOK.AccessibleDescription = "Button OK"
        Me.butOK.AccessibleName = "butOK"
        Me.butOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butOK.Location = New System.Drawing.Point(799, 9)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(100, 25)
        Me.butOK.TabIndex = 1
        Me.butOK.Text = "Button1"
        Me.ToolTip1.SetToolTip(Me.butOK, "Click here to save the SQL")
        Me.butOK.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.butRunQuery, Me.ToolStripSeparator7, Me.butListCategories, Me.ToolStripSeparator5, Me.butListSubcategories, Me.ToolStripSeparator1, Me.butListGenres, Me.ToolStripSeparator2})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1008, 25)
        Me.ToolStrip1.TabIndex = 3
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'butListSubcategories
        '
        Me.butListSubcategories.AccessibleDescription = "Button List Subcategories"
        Me.butListSubcategories.AccessibleName = "butListSubcategories"
        Me.butListSubcategories.Image = ImageResources.Bitmap28
        Me.butListSubcategories.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butListSubcategories.Name = "butListSubcategories"
        Me.butListSubcategories.Size = New System.Drawing.Size(122, 22)
        Me.butListSubcategories.Text = "ToolStripButton1"
        '
        'butListGenres
        '
        Me.butListGenres.AccessibleDescription = "Button List Genres"
        Me.butListGenres.AccessibleName = "butListGenres"
        Me.butListGenres.Image = ImageResources.Bitmap28
        Me.butListGenres.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butListGenres.Name = "butListGenres"
        Me.butListGenres.Size = New System.Drawing.Size(84, 22)
        Me.butListGenres.Text = "ToolStripButton2"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.butNew, Me.ToolStripSeparator6, Me.butOpen, Me.ToolStripSeparator3, Me.butSaveSQL, Me.ToolStripSeparator4})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(1008, 25)
        Me.ToolStrip2.TabIndex = 3
        Me.ToolStrip2.Text = ""
        '
        'butOpen
        '
        Me.butOpen.AccessibleDescription = "Button Open"
        Me.butOpen.AccessibleName = "butOpen"
        Me.butOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butOpen.Image = ImageResources.Bitmap19
        Me.butOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butOpen.Name = "butOpen"
        Me.butOpen.Size = New System.Drawing.Size(23, 22)
        Me.butOpen.Text = "ToolStripButton3"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'butSaveSQL
        '
        Me.butSaveSQL.AccessibleDescription = "Button Save SQL"
        Me.butSaveSQL.AccessibleName = "butSaveSQL"
        Me.butSaveSQL.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butSaveSQL.Image = ImageResources.Bitmap36
        Me.butSaveSQL.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butSaveSQL.Name = "butSaveSQL"
        Me.butSaveSQL.Size = New System.Drawing.Size(23, 22)
        Me.butSaveSQL.Text = "ToolStripButton4"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Title = ""
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Title = ""
        '
        'butListCategories
        '
        Me.butListCategories.AccessibleDescription = "List Categories Button"
        Me.butListCategories.AccessibleName = "butListCategories"
        Me.butListCategories.Image = ImageResources.Bitmap28
        Me.butListCategories.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butListCategories.Name = "butListCategories"
        Me.butListCategories.Size = New System.Drawing.Size(104, 22)
        Me.butListCategories.Text = "ToolStripButton1"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'butNew
        '
        Me.butNew.AccessibleDescription = "Button New"
        Me.butNew.AccessibleName = "butNew"
        Me.butNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butNew.Image = CType(resources.GetObject("butNew.Image"), System.Drawing.Image)
        Me.butNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butNew.Name = "butNew"
        Me.butNew.Size = New System.Drawing.Size(23, 22)
        Me.butNew.Text = ""
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'butRunQuery
        '
        Me.butRunQuery.AccessibleDescription = "Run Query"
        Me.butRunQuery.AccessibleName = "butRunQuery"
        Me.butRunQuery.Image = ImageResources.Bitmap28
        Me.butRunQuery.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butRunQuery.Name = "butRunQuery"
        Me.butRunQuery.Size = New System.Drawing.Size(83, 22)
        Me.butRunQuery.Text = "Run Query"
        '
        'txLog
        '
        Me.txLog.AccessibleDescription = "Text Box Log"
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
        'QueryForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "QueryForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SQL Builder"
        Me.Panel1.ResumeLayout(False)
        CType(Me.dtResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
End Class
