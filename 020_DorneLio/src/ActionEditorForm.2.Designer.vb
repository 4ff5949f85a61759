<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ActionEditorForm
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ActionEditorForm))
        Me.tabActions = New System.Windows.Forms.TabControl()
        Me.tabMainActions = New System.Windows.Forms.TabPage()
        Me.grActions = New System.Windows.Forms.GroupBox()
        Me.lsActions = New System.Windows.Forms.ListView()
        Me.cbOptions = New System.Windows.Forms.ComboBox()
        Me.lbOptions = New System.Windows.Forms.Label()
        Me.lbPosition = New System.Windows.Forms.Label()
        Me.cbLoadTrack = New System.Windows.Forms.ComboBox()
        Me.txArguments = New System.Windows.Forms.TextBox()
        Me.txPath = New System.Windows.Forms.TextBox()
        Me.lbArguments = New System.Windows.Forms.Label()
        Me.lbPath = New System.Windows.Forms.Label()
        Me.butClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.txAction = New System.Windows.Forms.TextBox()
        Me.openFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.butAddAction = New System.Windows.Forms.Button()
        Me.lbAvailablePlugins = New System.Windows.Forms.Label()
        Me.lsPlugins = New System.Windows.Forms.ComboBox()
        Me.tabActions.SuspendLayout()
        Me.tabMainActions.SuspendLayout()
        Me.grActions.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabActions
        '
        Me.tabActions.AccessibleDescription = ""
        Me.tabActions.AccessibleName = ""
        Me.tabActions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabActions.Controls.Add(Me.tabMainActions)
        Me.tabActions.Location = New System.Drawing.Point(12, 15)
        Me.tabActions.Name = "tabActions"
        Me.tabActions.SelectedIndex = 0
        Me.tabActions.Size = New System.Drawing.Size(771, 326)
        Me.tabActions.TabIndex = 0
        '
        'tabMainActions
        '
        Me.tabMainActions.Controls.Add(Me.grActions)
        Me.tabMainActions.Location = New System.Drawing.Point(4, 22)
        Me.tabMainActions.Name = "tabMainActions"
        Me.tabMainActions.Padding = New System.Windows.Forms.Padding(3)
        Me.tabMainActions.Size = New System.Drawing.Size(763, 300)
        Me.tabMainActions.TabIndex = 0
        Me.tabMainActions.Text = "Actions"
        Me.tabMainActions.UseVisualStyleBackColor = True
        '
        'grActions
        '
        Me.grActions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grActions.Controls.Add(Me.lbAvailablePlugins)
        Me.grActions.Controls.Add(Me.lsPlugins)
        Me.grActions.Controls.Add(Me.lsActions)
        Me.grActions.Controls.Add(Me.lbPosition)
        Me.grActions.Controls.Add(Me.cbOptions)
        Me.grActions.Controls.Add(Me.lbOptions)
        Me.grActions.Controls.Add(Me.lbPath)
        Me.grActions.Controls.Add(Me.txPath)
        Me.grActions.Controls.Add(Me.txArguments)
        Me.grActions.Controls.Add(Me.lbArguments)
        Me.grActions.Controls.Add(Me.cbLoadTrack)
        Me.grActions.Location = New System.Drawing.Point(6, 6)
        Me.grActions.Name = "grActions"
        Me.grActions.Size = New System.Drawing.Size(751, 288)
        Me.grActions.TabIndex = 0
        Me.grActions.TabStop = False
        Me.grActions.Text = "Actions"
        '
        'lsActions
        '
        Me.lsActions.AccessibleDescription = ""
        Me.lsActions.AccessibleName = ""
        Me.lsActions.AutoArrange = False
        Me.lsActions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lsActions.FullRowSelect = True
        Me.lsActions.GridLines = True
        Me.lsActions.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lsActions.HideSelection = False
        Me.lsActions.Location = New System.Drawing.Point(6, 20)
        Me.lsActions.MultiSelect = False
        Me.lsActions.Name = "lsActions"
        Me.lsActions.Size = New System.Drawing.Size(300, 262)
        Me.lsActions.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.lsActions, "")
        Me.lsActions.UseCompatibleStateImageBehavior = False
        Me.lsActions.View = System.Windows.Forms.View.Details
        '
        'cbOptions
        '
        Me.cbOptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbOptions.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOptions.Enabled = False
        Me.cbOptions.FormattingEnabled = True
        Me.cbOptions.Location = New System.Drawing.Point(315, 93)
        Me.cbOptions.Name = "cbOptions"
        Me.cbOptions.Size = New System.Drawing.Size(430, 21)
        Me.cbOptions.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.cbOptions, "")
        '
        'lbOptions
        '
        Me.lbOptions.AccessibleDescription = ""
        Me.lbOptions.AccessibleName = ""
        Me.lbOptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbOptions.Location = New System.Drawing.Point(315, 67)
        Me.lbOptions.Name = "lbOptions"
        Me.lbOptions.Size = New System.Drawing.Size(430, 23)
        Me.lbOptions.TabIndex = 16
        Me.lbOptions.Text = "Options"
        Me.lbOptions.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbPosition
        '
        Me.lbPosition.AccessibleDescription = ""
        Me.lbPosition.AccessibleName = ""
        Me.lbPosition.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbPosition.Location = New System.Drawing.Point(315, 16)
        Me.lbPosition.Name = "lbPosition"
        Me.lbPosition.Size = New System.Drawing.Size(430, 23)
        Me.lbPosition.TabIndex = 15
        Me.lbPosition.Text = "Action position"
        Me.lbPosition.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbLoadTrack
        '
        Me.cbLoadTrack.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbLoadTrack.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLoadTrack.Enabled = False
        Me.cbLoadTrack.FormattingEnabled = True
        Me.cbLoadTrack.Items.AddRange(New Object() {"", ""})
        Me.cbLoadTrack.Location = New System.Drawing.Point(315, 43)
        Me.cbLoadTrack.Name = "cbLoadTrack"
        Me.cbLoadTrack.Size = New System.Drawing.Size(430, 21)
        Me.cbLoadTrack.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.cbLoadTrack, "")
        '
        'txArguments
        '
        Me.txArguments.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txArguments.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txArguments.Enabled = False
        Me.txArguments.Location = New System.Drawing.Point(315, 192)
        Me.txArguments.Name = "txArguments"
        Me.txArguments.Size = New System.Drawing.Size(430, 20)
        Me.txArguments.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.txArguments, "")
        '
        'txPath
        '
        Me.txPath.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txPath.Enabled = False
        Me.txPath.Location = New System.Drawing.Point(316, 143)
        Me.txPath.Name = "txPath"
        Me.txPath.Size = New System.Drawing.Size(429, 20)
        Me.txPath.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.txPath, "")
        '
        'lbArguments
        '
        Me.lbArguments.AccessibleDescription = ""
        Me.lbArguments.AccessibleName = ""
        Me.lbArguments.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbArguments.Location = New System.Drawing.Point(316, 166)
        Me.lbArguments.Name = "lbArguments"
        Me.lbArguments.Size = New System.Drawing.Size(429, 23)
        Me.lbArguments.TabIndex = 10
        Me.lbArguments.Text = "Arguments"
        Me.lbArguments.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbPath
        '
        Me.lbPath.AccessibleDescription = ""
        Me.lbPath.AccessibleName = ""
        Me.lbPath.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbPath.Location = New System.Drawing.Point(315, 117)
        Me.lbPath.Name = "lbPath"
        Me.lbPath.Size = New System.Drawing.Size(430, 23)
        Me.lbPath.TabIndex = 9
        Me.lbPath.Text = "Path"
        Me.lbPath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'butClose
        '
        Me.butClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butClose.Location = New System.Drawing.Point(683, 379)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(100, 25)
        Me.butClose.TabIndex = 3
        Me.butClose.Text = "Close"
        Me.ToolTip1.SetToolTip(Me.butClose, "Close")
        Me.butClose.UseVisualStyleBackColor = True
        '
        'txAction
        '
        Me.txAction.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txAction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txAction.Location = New System.Drawing.Point(12, 347)
        Me.txAction.Name = "txAction"
        Me.txAction.ReadOnly = True
        Me.txAction.Size = New System.Drawing.Size(771, 20)
        Me.txAction.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txAction, "Action:arg1=val1;arg2=val2")
        '
        'openFileDialog1
        '
        '
        'butAddAction
        '
        Me.butAddAction.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butAddAction.Location = New System.Drawing.Point(577, 379)
        Me.butAddAction.Name = "butAddAction"
        Me.butAddAction.Size = New System.Drawing.Size(100, 25)
        Me.butAddAction.TabIndex = 1
        Me.butAddAction.Text = "Add"
        Me.ToolTip1.SetToolTip(Me.butAddAction, "Add action to the list")
        Me.butAddAction.UseVisualStyleBackColor = True
        '
        'lbAvailablePlugins
        '
        Me.lbAvailablePlugins.AccessibleDescription = ""
        Me.lbAvailablePlugins.AccessibleName = ""
        Me.lbAvailablePlugins.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbAvailablePlugins.Location = New System.Drawing.Point(315, 215)
        Me.lbAvailablePlugins.Name = "lbAvailablePlugins"
        Me.lbAvailablePlugins.Size = New System.Drawing.Size(429, 23)
        Me.lbAvailablePlugins.TabIndex = 19
        Me.lbAvailablePlugins.Text = "Available plugins"
        Me.lbAvailablePlugins.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lsPlugins
        '
        Me.lsPlugins.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lsPlugins.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lsPlugins.Enabled = False
        Me.lsPlugins.FormattingEnabled = True
        Me.lsPlugins.Location = New System.Drawing.Point(315, 241)
        Me.lsPlugins.Name = "lsPlugins"
        Me.lsPlugins.Size = New System.Drawing.Size(429, 21)
        Me.lsPlugins.TabIndex = 18
        '
        'ActionEditorForm
        '
        Me.AcceptButton = Me.butAddAction
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.butClose
        Me.ClientSize = New System.Drawing.Size(794, 416)
        Me.Controls.Add(Me.butClose)
        Me.Controls.Add(Me.txAction)
        Me.Controls.Add(Me.butAddAction)
        Me.Controls.Add(Me.tabActions)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Action_Editor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add/Edit ACTION"
        Me.tabActions.ResumeLayout(False)
        Me.tabMainActions.ResumeLayout(False)
        Me.grActions.ResumeLayout(False)
        Me.grActions.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
