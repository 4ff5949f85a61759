<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormShortcuts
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormShortcuts))
        Me.dgShortcuts = New System.Windows.Forms.DataGridView()
        Me.cFunction = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cTarget = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cControl = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.cShift = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.cCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cKeyName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txNewValue = New System.Windows.Forms.TextBox()
        Me.ckShift = New System.Windows.Forms.CheckBox()
        Me.ckCtrl = New System.Windows.Forms.CheckBox()
        Me.butModify = New System.Windows.Forms.Button()
        Me.butSave = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ckDisable = New System.Windows.Forms.CheckBox()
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
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgShortcuts.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgShortcuts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgShortcuts.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cFunction, Me.cTarget, Me.cControl, Me.cShift, Me.cCode, Me.cKeyName})
        Me.dgShortcuts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgShortcuts.Location = New System.Drawing.Point(0, 0)
        Me.dgShortcuts.MultiSelect = False
        Me.dgShortcuts.Name = "dgShortcuts"
        Me.dgShortcuts.RowHeadersVisible = False
        Me.dgShortcuts.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgShortcuts.ShowEditingIcon = False
        Me.dgShortcuts.Size = New System.Drawing.Size(634, 417)
        Me.dgShortcuts.TabIndex = 1
        '
        'cFunction
        '
        Me.cFunction.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.cFunction.HeaderText = "Function"
        Me.cFunction.Name = "cFunction"
        Me.cFunction.ReadOnly = True
        Me.cFunction.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'cTarget
        '
        Me.cTarget.HeaderText = "Target"
        Me.cTarget.Name = "cTarget"
        Me.cTarget.ReadOnly = True
        Me.cTarget.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'cControl
        '
        Me.cControl.HeaderText = "Control"
        Me.cControl.Name = "cControl"
        Me.cControl.ReadOnly = True
        Me.cControl.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cControl.Width = 50
        '
        'cShift
        '
        Me.cShift.HeaderText = "Shift"
        Me.cShift.Name = "cShift"
        Me.cShift.ReadOnly = True
        Me.cShift.Width = 50
        '
        'cCode
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cCode.DefaultCellStyle = DataGridViewCellStyle3
        Me.cCode.HeaderText = "Key Code"
        Me.cCode.Name = "cCode"
        Me.cCode.ReadOnly = True
        Me.cCode.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cCode.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cCode.Visible = False
        Me.cCode.Width = 75
        '
        'cKeyName
        '
        Me.cKeyName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cKeyName.HeaderText = "Key Name"
        Me.cKeyName.Name = "cKeyName"
        Me.cKeyName.ReadOnly = True
        Me.cKeyName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cKeyName.Width = 62
        '
        'txNewValue
        '
        Me.txNewValue.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txNewValue.BackColor = System.Drawing.Color.GreenYellow
        Me.txNewValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txNewValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNewValue.Location = New System.Drawing.Point(5, 7)
        Me.txNewValue.Name = "txNewValue"
        Me.txNewValue.ReadOnly = True
        Me.txNewValue.Size = New System.Drawing.Size(201, 21)
        Me.txNewValue.TabIndex = 11
        Me.txNewValue.Text = "Double click on shortcut to edit..."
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
        Me.ckShift.Text = "SHIFT"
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
        Me.ckCtrl.Text = "CTRL"
        Me.ckCtrl.UseVisualStyleBackColor = True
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
        Me.butSave.Location = New System.Drawing.Point(555, 6)
        Me.butSave.Name = "butSave"
        Me.butSave.Size = New System.Drawing.Size(75, 23)
        Me.butSave.TabIndex = 7
        Me.butSave.Text = "Save"
        Me.butSave.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ckDisable)
        Me.Panel1.Controls.Add(Me.txNewValue)
        Me.Panel1.Controls.Add(Me.butSave)
        Me.Panel1.Controls.Add(Me.butModify)
        Me.Panel1.Controls.Add(Me.ckShift)
        Me.Panel1.Controls.Add(Me.ckCtrl)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 417)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(634, 35)
        Me.Panel1.TabIndex = 12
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
        Me.ckDisable.Text = "DISABLE"
        Me.ckDisable.UseVisualStyleBackColor = True
        '
        'FormShortcuts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(634, 452)
        Me.Controls.Add(Me.dgShortcuts)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormShortcuts"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Shortcuts Editor"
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
    Friend WithEvents cFunction As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cTarget As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cControl As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents cShift As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents cCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cKeyName As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents ckDisable As System.Windows.Forms.CheckBox
End Class
