<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormConfig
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormConfig))
        Me.cbMidiDevices = New System.Windows.Forms.ComboBox()
        Me.lbMidiDevices = New System.Windows.Forms.Label()
        Me.grSettings = New System.Windows.Forms.GroupBox()
        Me.ckClear = New System.Windows.Forms.CheckBox()
        Me.butSave = New System.Windows.Forms.Button()
        Me.txButton = New System.Windows.Forms.TextBox()
        Me.dtActions = New System.Windows.Forms.DataGridView()
        Me.columnTarget = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.columnAction = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.columnKey = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.butOk = New System.Windows.Forms.Button()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.grSettings.SuspendLayout()
        CType(Me.dtActions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cbMidiDevices
        '
        Me.cbMidiDevices.AccessibleName = "Select midi device"
        Me.cbMidiDevices.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMidiDevices.FormattingEnabled = True
        Me.cbMidiDevices.Location = New System.Drawing.Point(112, 27)
        Me.cbMidiDevices.Name = "cbMidiDevices"
        Me.cbMidiDevices.Size = New System.Drawing.Size(456, 21)
        Me.cbMidiDevices.TabIndex = 0
        '
        'lbMidiDevices
        '
        Me.lbMidiDevices.Location = New System.Drawing.Point(6, 25)
        Me.lbMidiDevices.Name = "lbMidiDevices"
        Me.lbMidiDevices.Size = New System.Drawing.Size(100, 23)
        Me.lbMidiDevices.TabIndex = 1
        Me.lbMidiDevices.Text = "Midi In Device"
        Me.lbMidiDevices.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grSettings
        '
        Me.grSettings.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grSettings.Controls.Add(Me.ckClear)
        Me.grSettings.Controls.Add(Me.butSave)
        Me.grSettings.Controls.Add(Me.txButton)
        Me.grSettings.Controls.Add(Me.dtActions)
        Me.grSettings.Controls.Add(Me.lbMidiDevices)
        Me.grSettings.Controls.Add(Me.cbMidiDevices)
        Me.grSettings.Location = New System.Drawing.Point(12, 12)
        Me.grSettings.Name = "grSettings"
        Me.grSettings.Size = New System.Drawing.Size(574, 363)
        Me.grSettings.TabIndex = 2
        Me.grSettings.TabStop = False
        Me.grSettings.Text = "Plugin Settings"
        '
        'ckClear
        '
        Me.ckClear.Location = New System.Drawing.Point(487, 293)
        Me.ckClear.Name = "ckClear"
        Me.ckClear.Size = New System.Drawing.Size(81, 24)
        Me.ckClear.TabIndex = 7
        Me.ckClear.Text = "Clear Key"
        Me.ckClear.UseVisualStyleBackColor = True
        '
        'butSave
        '
        Me.butSave.AccessibleName = "Save midi button"
        Me.butSave.Enabled = False
        Me.butSave.Location = New System.Drawing.Point(6, 322)
        Me.butSave.Name = "butSave"
        Me.butSave.Size = New System.Drawing.Size(562, 23)
        Me.butSave.TabIndex = 6
        Me.butSave.Text = "SAVE BUTTON"
        Me.butSave.UseVisualStyleBackColor = True
        '
        'txButton
        '
        Me.txButton.AccessibleName = "current midi code"
        Me.txButton.BackColor = System.Drawing.Color.Red
        Me.txButton.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txButton.ForeColor = System.Drawing.Color.White
        Me.txButton.Location = New System.Drawing.Point(6, 296)
        Me.txButton.Name = "txButton"
        Me.txButton.ReadOnly = True
        Me.txButton.Size = New System.Drawing.Size(475, 20)
        Me.txButton.TabIndex = 5
        '
        'dtActions
        '
        Me.dtActions.AccessibleName = "Midi keys list"
        Me.dtActions.AllowUserToAddRows = False
        Me.dtActions.AllowUserToDeleteRows = False
        Me.dtActions.AllowUserToResizeRows = False
        Me.dtActions.BackgroundColor = System.Drawing.Color.White
        Me.dtActions.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtActions.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.columnTarget, Me.columnAction, Me.columnKey})
        Me.dtActions.Location = New System.Drawing.Point(6, 54)
        Me.dtActions.MultiSelect = False
        Me.dtActions.Name = "dtActions"
        Me.dtActions.RowHeadersVisible = False
        Me.dtActions.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtActions.Size = New System.Drawing.Size(562, 236)
        Me.dtActions.TabIndex = 4
        '
        'columnTarget
        '
        Me.columnTarget.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.columnTarget.HeaderText = "Target"
        Me.columnTarget.Name = "columnTarget"
        Me.columnTarget.ReadOnly = True
        Me.columnTarget.Width = 63
        '
        'columnAction
        '
        Me.columnAction.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.columnAction.HeaderText = "Action"
        Me.columnAction.Name = "columnAction"
        Me.columnAction.ReadOnly = True
        Me.columnAction.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'columnKey
        '
        Me.columnKey.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.columnKey.HeaderText = "Key"
        Me.columnKey.Name = "columnKey"
        Me.columnKey.ReadOnly = True
        Me.columnKey.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.columnKey.Width = 31
        '
        'butOk
        '
        Me.butOk.AccessibleName = "Save and close"
        Me.butOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butOk.Location = New System.Drawing.Point(430, 381)
        Me.butOk.Name = "butOk"
        Me.butOk.Size = New System.Drawing.Size(75, 23)
        Me.butOk.TabIndex = 3
        Me.butOk.Text = "OK"
        Me.butOk.UseVisualStyleBackColor = True
        '
        'butCancel
        '
        Me.butCancel.AccessibleName = "cancel"
        Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.Location = New System.Drawing.Point(511, 381)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(75, 23)
        Me.butCancel.TabIndex = 4
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = True
        '
        'FormConfig
        '
        Me.AcceptButton = Me.butOk
        Me.AccessibleName = "Midi Options"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(598, 416)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butOk)
        Me.Controls.Add(Me.grSettings)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FormConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Midi Controller Config"
        Me.grSettings.ResumeLayout(False)
        Me.grSettings.PerformLayout()
        CType(Me.dtActions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents lbMidiDevices As System.Windows.Forms.Label
    Private WithEvents grSettings As System.Windows.Forms.GroupBox
    Private WithEvents butOk As System.Windows.Forms.Button
    Private WithEvents cbMidiDevices As System.Windows.Forms.ComboBox
    Private WithEvents dtActions As System.Windows.Forms.DataGridView
    Private WithEvents butSave As System.Windows.Forms.Button
    Private WithEvents txButton As System.Windows.Forms.TextBox
    Private WithEvents ckClear As System.Windows.Forms.CheckBox
    Friend WithEvents columnTarget As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents columnAction As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents columnKey As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents butCancel As System.Windows.Forms.Button
End Class
