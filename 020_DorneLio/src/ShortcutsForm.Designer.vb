<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ShortcutsForm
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ShortcutsForm))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgShortcuts = New System.Windows.Forms.DataGridView()
        Me.FunctionColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TargetColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ControlColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ShiftColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CodeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KeyNameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txNewValue = New System.Windows.Forms.TextBox()
        Me.butModify = New System.Windows.Forms.Button()
        Me.butSave = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ckShift = New System.Windows.Forms.CheckBox()
        Me.ckCtrl = New System.Windows.Forms.CheckBox()
        Me.ckDisable = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.dgShortcuts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgShortcuts
        '
        Me.dgShortcuts.AllowUserToAddRows = False
        Me.dgShortcuts.AllowUserToDeleteRows = False
        Me.dgShortcuts.AllowUserToResizeColumns = False
        Me.dgShortcuts.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.dgShortcuts.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgShortcuts.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgShortcuts.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgShortcuts.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgShortcuts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgShortcuts.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FunctionColumn, Me.TargetColumn, Me.ControlColumn, Me.ShiftColumn, Me.CodeColumn, Me.KeyNameColumn})
        Me.dgShortcuts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgShortcuts.Location = New System.Drawing.Point(0, 0)
        Me.dgShortcuts.MultiSelect = False
        Me.dgShortcuts.Name = "dgShortcuts"
        Me.dgShortcuts.RowHeadersVisible = False
        Me.dgShortcuts.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgShortcuts.ShowEditingIcon = False
        Me.dgShortcuts.Size = New System.Drawing.Size(660, 417)
        Me.dgShortcuts.TabIndex = 1
        '
        'FunctionColumn
        '
        Me.FunctionColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.FunctionColumn.HeaderText = "Function"
        Me.FunctionColumn.Name = "cFunction"
        Me.FunctionColumn.ReadOnly = True
        Me.FunctionColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TargetColumn
        '
        Me.TargetColumn.HeaderText = "Target Control"
        Me.TargetColumn.Name = "cTarget"
        Me.TargetColumn.ReadOnly = True
        Me.TargetColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ControlColumn
        '
        Me.ControlColumn.HeaderText = "Ctrl"
        Me.ControlColumn.Name = "cControl"
        Me.ControlColumn.ReadOnly = True
        Me.ControlColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ControlColumn.Width = 50
        '
        'ShiftColumn
        '
        Me.ShiftColumn.HeaderText = "Shift"
        Me.ShiftColumn.Name = "cShift"
        Me.ShiftColumn.ReadOnly = True
        Me.ShiftColumn.Width = 50
        '
        'CodeColumn
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.CodeColumn.DefaultCellStyle = DataGridViewCellStyle3
        Me.CodeColumn.HeaderText = "Key Code"
        Me.CodeColumn.Name = "cCode"
        Me.CodeColumn.ReadOnly = True
        Me.CodeColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CodeColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CodeColumn.Visible = False
        Me.CodeColumn.Width = 75
        '
        'KeyNameColumn
        '
        Me.KeyNameColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.KeyNameColumn.HeaderText = "Key"
        Me.KeyNameColumn.Name = "cKeyName"
        Me.KeyNameColumn.ReadOnly = True
        Me.KeyNameColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.KeyNameColumn.Width = 62
        '
        'txNewValue
        '
        Me.txNewValue.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txNewValue.BackColor = System.Drawing.Color.GreenYellow
        Me.txNewValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txNewValue.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNewValue.Location = New System.Drawing.Point(5, 7)
        Me.txNewValue.Name = "txNewValue"
        Me.txNewValue.ReadOnly = True
        Me.txNewValue.Size = New System.Drawing.Size(201, 21)
        Me.txNewValue.TabIndex = 11
        Me.txNewValue.Text = "Click a row to modify key shortcut"
        '
        'butModify
        '
        Me.butModify.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butModify.Enabled = False
        Me.butModify.Location = New System.Drawing.Point(412, 6)
        Me.butModify.Name = "butModify"
        Me.butModify.Size = New System.Drawing.Size(75, 23)
        Me.butModify.TabIndex = 8
        Me.butModify.Text = "Modify"
        Me.butModify.UseVisualStyleBackColor = True
        '
        'butSave
        '
        Me.butSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butSave.Location = New System.Drawing.Point(505, 6)
        Me.butSave.Name = "butSave"
        Me.butSave.Size = New System.Drawing.Size(75, 23)
        Me.butSave.TabIndex = 7
        Me.butSave.Text = "Save"
        Me.butSave.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.ckDisable)
        Me.Panel1.Controls.Add(Me.ckShift)
        Me.Panel1.Controls.Add(Me.ckCtrl)
        Me.Panel1.Controls.Add(Me.txNewValue)
        Me.Panel1.Controls.Add(Me.butSave)
        Me.Panel1.Controls.Add(Me.butModify)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 417)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(660, 35)
        Me.Panel1.TabIndex = 12
        '
        'ckShift
        '
        Me.ckShift.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ckShift.AutoSize = True
        Me.ckShift.Enabled = False
        Me.ckShift.Location = New System.Drawing.Point(272, 10)
        Me.ckShift.Name = "ckShift"
        Me.ckShift.Size = New System.Drawing.Size(57, 17)
        Me.ckShift.TabIndex = 10
        Me.ckShift.Text = "Shift"
        Me.ckShift.UseVisualStyleBackColor = True
        '
        'ckCtrl
        '
        Me.ckCtrl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ckCtrl.AutoSize = True
        Me.ckCtrl.Enabled = False
        Me.ckCtrl.Location = New System.Drawing.Point(212, 10)
        Me.ckCtrl.Name = "ckCtrl"
        Me.ckCtrl.Size = New System.Drawing.Size(54, 17)
        Me.ckCtrl.TabIndex = 9
        Me.ckCtrl.Text = "Ctrl"
        Me.ckCtrl.UseVisualStyleBackColor = True
        '
        'ckDisable
        '
        Me.ckDisable.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ckDisable.AutoSize = True
        Me.ckDisable.Enabled = False
        Me.ckDisable.Location = New System.Drawing.Point(335, 10)
        Me.ckDisable.Name = "ckDisable"
        Me.ckDisable.Size = New System.Drawing.Size(71, 17)
        Me.ckDisable.TabIndex = 12
        Me.ckDisable.Text = "Disabled"
        Me.ckDisable.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(582, 6)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 13
        Me.Button1.Text = "Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ShortcutsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(660, 452)
        Me.Controls.Add(Me.dgShortcuts)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Shortcuts"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Keyboard Shortcuts"
        CType(Me.dgShortcuts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents dgShortcuts As System.Windows.Forms.DataGridView
    Private WithEvents txNewValue As System.Windows.Forms.TextBox
    Private WithEvents butModify As System.Windows.Forms.Button
    Private WithEvents butSave As System.Windows.Forms.Button
    Private WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents ckShift As System.Windows.Forms.CheckBox
    Private WithEvents ckCtrl As System.Windows.Forms.CheckBox
    Friend WithEvents FunctionColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TargetColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ControlColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ShiftColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CodeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KeyNameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents ckDisable As System.Windows.Forms.CheckBox
    Private WithEvents Button1 As System.Windows.Forms.Button
End Class
