<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormQuery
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormQuery))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.butOK = New System.Windows.Forms.Button()
        Me.butRunQuery = New System.Windows.Forms.Button()
        Me.txQuery = New System.Windows.Forms.TextBox()
        Me.dtResults = New System.Windows.Forms.DataGridView()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lsVariables = New System.Windows.Forms.ListBox()
        Me.Panel1.SuspendLayout()
        CType(Me.dtResults, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.butOK)
        Me.Panel1.Controls.Add(Me.butRunQuery)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 431)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(814, 44)
        Me.Panel1.TabIndex = 0
        '
        'butOK
        '
        Me.butOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butOK.Image = My.Resources.ImageResources._16x16Check
        Me.butOK.Location = New System.Drawing.Point(712, 8)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(94, 30)
        Me.butOK.TabIndex = 1
        Me.butOK.UseVisualStyleBackColor = True
        '
        'butRunQuery
        '
        Me.butRunQuery.Image = My.Resources.ImageResources._16x16Play
        Me.butRunQuery.Location = New System.Drawing.Point(7, 8)
        Me.butRunQuery.Name = "butRunQuery"
        Me.butRunQuery.Size = New System.Drawing.Size(94, 30)
        Me.butRunQuery.TabIndex = 0
        Me.butRunQuery.UseVisualStyleBackColor = True
        '
        'txQuery
        '
        Me.txQuery.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txQuery.Location = New System.Drawing.Point(0, 0)
        Me.txQuery.Margin = New System.Windows.Forms.Padding(0)
        Me.txQuery.Multiline = True
        Me.txQuery.Name = "txQuery"
        Me.txQuery.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txQuery.Size = New System.Drawing.Size(653, 215)
        Me.txQuery.TabIndex = 1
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
        Me.dtResults.Size = New System.Drawing.Size(814, 212)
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
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.dtResults)
        Me.SplitContainer1.Size = New System.Drawing.Size(814, 431)
        Me.SplitContainer1.SplitterDistance = 215
        Me.SplitContainer1.TabIndex = 3
        '
        'lsVariables
        '
        Me.lsVariables.Dock = System.Windows.Forms.DockStyle.Right
        Me.lsVariables.FormattingEnabled = True
        Me.lsVariables.Items.AddRange(New Object() {"$TrackRepeatInterval$", "$ArtistRepeatInterval$"})
        Me.lsVariables.Location = New System.Drawing.Point(653, 0)
        Me.lsVariables.Name = "lsVariables"
        Me.lsVariables.Size = New System.Drawing.Size(161, 215)
        Me.lsVariables.TabIndex = 2
        '
        'FormQuery
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(814, 475)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormQuery"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SQL Query"
        Me.Panel1.ResumeLayout(False)
        CType(Me.dtResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents txQuery As System.Windows.Forms.TextBox
    Private WithEvents dtResults As System.Windows.Forms.DataGridView
    Private WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Private WithEvents butOK As System.Windows.Forms.Button
    Private WithEvents butRunQuery As System.Windows.Forms.Button
    Private WithEvents lsVariables As System.Windows.Forms.ListBox
End Class
