<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserAclForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If components IsNot Nothing Then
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UserAclForm))
        Me.dtACL = New System.Windows.Forms.DataGridView()
        Me.FunctionColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TargetColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ControlColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.lsUsers = New System.Windows.Forms.ListBox()
        Me.grUsers = New System.Windows.Forms.GroupBox()
        Me.grACL = New System.Windows.Forms.GroupBox()
        Me.butModifyUser = New System.Windows.Forms.Button()
        Me.butDeleteUser = New System.Windows.Forms.Button()
        Me.butAddUser = New System.Windows.Forms.Button()
        Me.lbPassword = New System.Windows.Forms.Label()
        Me.txPassword = New System.Windows.Forms.TextBox()
        Me.lbUsername = New System.Windows.Forms.Label()
        Me.txUsername = New System.Windows.Forms.TextBox()
        Me.butSaveACL = New System.Windows.Forms.Button()
        Me.butClose = New System.Windows.Forms.Button()
        Me.ToolTipHelper = New System.Windows.Forms.ToolTip(Me.components)
        Me.AclContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CheckAllItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckNoneItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InverseItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.topLabel = New System.Windows.Forms.Label()
        Me.ckUserManagement = New System.Windows.Forms.CheckBox()
        CType(Me.dtACL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grUsers.SuspendLayout()
        Me.grACL.SuspendLayout()
        Me.AclContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'dtACL
        '
        Me.dtACL.AllowUserToAddRows = False
        Me.dtACL.AllowUserToDeleteRows = False
        Me.dtACL.AllowUserToResizeColumns = False
        Me.dtACL.AllowUserToResizeRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.dtACL.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dtACL.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dtACL.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtACL.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dtACL.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtACL.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FunctionColumn, Me.TargetColumn, Me.ControlColumn})
        Me.dtACL.ContextMenuStrip = Me.AclContextMenu
        Me.dtACL.Location = New System.Drawing.Point(6, 19)
        Me.dtACL.MultiSelect = False
        Me.dtACL.Name = "dtACL"
        Me.dtACL.RowHeadersVisible = False
        Me.dtACL.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtACL.ShowEditingIcon = False
        Me.dtACL.Size = New System.Drawing.Size(661, 244)
        Me.dtACL.TabIndex = 2
        '
        'FunctionColumn
        '
        Me.FunctionColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.FunctionColumn.HeaderText = "Function"
        Me.FunctionColumn.Name = "cFunction"
        Me.FunctionColumn.ReadOnly = True
        Me.FunctionColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FunctionColumn.ToolTipText = ""
        '
        'TargetColumn
        '
        Me.TargetColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.TargetColumn.HeaderText = "Target"
        Me.TargetColumn.Name = "cTarget"
        Me.TargetColumn.ReadOnly = True
        Me.TargetColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TargetColumn.ToolTipText = "Target (in many cases, this is a file path)"
        '
        'ControlColumn
        '
        Me.ControlColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ControlColumn.HeaderText = "Enabled"
        Me.ControlColumn.Name = "cControl"
        Me.ControlColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ControlColumn.ToolTipText = "Allow this action"
        Me.ControlColumn.Width = 48
        '
        'lsUsers
        '
        Me.lsUsers.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsUsers.FormattingEnabled = True
        Me.lsUsers.ItemHeight = 15
        Me.lsUsers.Location = New System.Drawing.Point(6, 19)
        Me.lsUsers.Name = "lsUsers"
        Me.lsUsers.Size = New System.Drawing.Size(486, 124)
        Me.lsUsers.TabIndex = 3
        '
        'grUsers
        '
        Me.grUsers.Controls.Add(Me.butModifyUser)
        Me.grUsers.Controls.Add(Me.butDeleteUser)
        Me.grUsers.Controls.Add(Me.butAddUser)
        Me.grUsers.Controls.Add(Me.lbPassword)
        Me.grUsers.Controls.Add(Me.txPassword)
        Me.grUsers.Controls.Add(Me.lbUsername)
        Me.grUsers.Controls.Add(Me.txUsername)
        Me.grUsers.Controls.Add(Me.lsUsers)
        Me.grUsers.Location = New System.Drawing.Point(12, 53)
        Me.grUsers.Name = "grUsers"
        Me.grUsers.Size = New System.Drawing.Size(675, 154)
        Me.grUsers.TabIndex = 4
        Me.grUsers.TabStop = False
        Me.grUsers.Text = "List of available users"
        '
        'grACL
        '
        Me.grACL.Controls.Add(Me.dtACL)
        Me.grACL.Controls.Add(Me.butSaveACL)
        Me.grACL.Location = New System.Drawing.Point(12, 213)
        Me.grACL.Name = "grACL"
        Me.grACL.Size = New System.Drawing.Size(675, 309)
        Me.grACL.TabIndex = 5
        Me.grACL.TabStop = False
        Me.grACL.Text = "Options for selected user"
        '
        'butModifyUser
        '
        Me.butModifyUser.Image = CType(ImageResources.Bitmap15, System.Drawing.Image)
        Me.butModifyUser.Location = New System.Drawing.Point(612, 109)
        Me.butModifyUser.Name = "butModifyUser"
        Me.butModifyUser.Size = New System.Drawing.Size(55, 34)
        Me.butModifyUser.TabIndex = 10
        Me.ToolTipHelper.SetToolTip(Me.butModifyUser, "Modify selected user")
        Me.butModifyUser.UseVisualStyleBackColor = True
        '
        'butDeleteUser
        '
        Me.butDeleteUser.Image = CType(ImageResources.Bitmap06, System.Drawing.Image)
        Me.butDeleteUser.Location = New System.Drawing.Point(555, 109)
        Me.butDeleteUser.Name = "butDeleteUser"
        Me.butDeleteUser.Size = New System.Drawing.Size(55, 34)
        Me.butDeleteUser.TabIndex = 9
        Me.ToolTipHelper.SetToolTip(Me.butDeleteUser, "Delete selected user")
        Me.butDeleteUser.UseVisualStyleBackColor = True
        '
        'butAddUser
        '
        Me.butAddUser.Image = CType(ImageResources.Bitmap01, System.Drawing.Image)
        Me.butAddUser.Location = New System.Drawing.Point(498, 109)
        Me.butAddUser.Name = "butAddUser"
        Me.butAddUser.Size = New System.Drawing.Size(55, 34)
        Me.butAddUser.TabIndex = 8
        Me.ToolTipHelper.SetToolTip(Me.butAddUser, "Add user")
        Me.butAddUser.UseVisualStyleBackColor = True
        '
        'lbPassword
        '
        Me.lbPassword.AutoSize = True
        Me.lbPassword.Location = New System.Drawing.Point(498, 62)
        Me.lbPassword.Name = "lbPassword"
        Me.lbPassword.Size = New System.Drawing.Size(53, 13)
        Me.lbPassword.TabIndex = 7
        Me.lbPassword.Text = "Password"
        '
        'txPassword
        '
        Me.txPassword.Location = New System.Drawing.Point(498, 78)
        Me.txPassword.Name = "txPassword"
        Me.txPassword.Size = New System.Drawing.Size(169, 20)
        Me.txPassword.TabIndex = 6
        '
        'lbUsername
        '
        Me.lbUsername.AutoSize = True
        Me.lbUsername.Location = New System.Drawing.Point(498, 19)
        Me.lbUsername.Name = "lbUsername"
        Me.lbUsername.Size = New System.Drawing.Size(55, 13)
        Me.lbUsername.TabIndex = 5
        Me.lbUsername.Text = "Username"
        '
        'txUsername
        '
        Me.txUsername.Location = New System.Drawing.Point(498, 35)
        Me.txUsername.Name = "txUsername"
        Me.txUsername.Size = New System.Drawing.Size(169, 20)
        Me.txUsername.TabIndex = 4
        '
        'butSaveACL
        '
        Me.butSaveACL.Image = CType(ImageResources.Bitmap36, System.Drawing.Image)
        Me.butSaveACL.Location = New System.Drawing.Point(6, 269)
        Me.butSaveACL.Name = "butSaveACL"
        Me.butSaveACL.Size = New System.Drawing.Size(661, 34)
        Me.butSaveACL.TabIndex = 9
        Me.ToolTipHelper.SetToolTip(Me.butSaveACL, "Save options for selected user")
        Me.butSaveACL.UseVisualStyleBackColor = True
        '
        'butClose
        '
        Me.butClose.Location = New System.Drawing.Point(559, 528)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(120, 34)
        Me.butClose.TabIndex = 10
        Me.butClose.Text = "Save options"
        Me.ToolTipHelper.SetToolTip(Me.butClose, "")
        Me.butClose.UseVisualStyleBackColor = True
        '
        'AclContextMenu
        '
        Me.AclContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CheckAllItem, Me.CheckNoneItem, Me.InverseItem})
        Me.AclContextMenu.Name = "ContextMenuStrip1"
        Me.AclContextMenu.Size = New System.Drawing.Size(140, 70)
        '
        'CheckAllItem
        '
        Me.CheckAllItem.Name = "CheckAllToolStripMenuItem"
        Me.CheckAllItem.Size = New System.Drawing.Size(139, 22)
        Me.CheckAllItem.Text = "Check all"
        '
        'CheckNoneItem
        '
        Me.CheckNoneItem.Name = "CheckNoneToolStripMenuItem"
        Me.CheckNoneItem.Size = New System.Drawing.Size(139, 22)
        Me.CheckNoneItem.Text = "Check none"
        '
        'InverseItem
        '
        Me.InverseItem.Name = "InverseToolStripMenuItem"
        Me.InverseItem.Size = New System.Drawing.Size(139, 22)
        Me.InverseItem.Text = "Inverse"
        '
        'topLabel
        '
        Me.topLabel.BackColor = System.Drawing.Color.Black
        Me.topLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.topLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.topLabel.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.topLabel.Location = New System.Drawing.Point(0, 0)
        Me.topLabel.Name = "topLabel"
        Me.topLabel.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.topLabel.Size = New System.Drawing.Size(698, 40)
        Me.topLabel.TabIndex = 535
        Me.topLabel.Text = "DorneLio Users and Permissions"
        Me.topLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ckUserManagement
        '
        Me.ckUserManagement.AutoSize = True
        Me.ckUserManagement.Location = New System.Drawing.Point(18, 538)
        Me.ckUserManagement.Name = "ckUserManagement"
        Me.ckUserManagement.Size = New System.Drawing.Size(151, 17)
        Me.ckUserManagement.TabIndex = 536
        Me.ckUserManagement.Text = "Enable user management"
        Me.ckUserManagement.UseVisualStyleBackColor = True
        '
        'UserAclForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(698, 568)
        Me.Controls.Add(Me.ckUserManagement)
        Me.Controls.Add(Me.topLabel)
        Me.Controls.Add(Me.butClose)
        Me.Controls.Add(Me.grACL)
        Me.Controls.Add(Me.grUsers)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "AddSubUser"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Sub User"
        CType(Me.dtACL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AclContextMenu.ResumeLayout(False)
        Me.grUsers.ResumeLayout(False)
        Me.grUsers.PerformLayout()
        Me.grACL.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents dtACL As DataGridView
    Friend WithEvents FunctionColumn As DataGridViewTextBoxColumn
    Friend WithEvents TargetColumn As DataGridViewTextBoxColumn
    Friend WithEvents ControlColumn As DataGridViewCheckBoxColumn
    Private WithEvents lsUsers As ListBox
    Private WithEvents grUsers As GroupBox
    Private WithEvents grACL As GroupBox
    Private WithEvents butModifyUser As Button
    Private WithEvents butDeleteUser As Button
    Private WithEvents butAddUser As Button
    Private WithEvents lbPassword As Label
    Private WithEvents txPassword As TextBox
    Private WithEvents lbUsername As Label
    Private WithEvents txUsername As TextBox
    Private WithEvents butSaveACL As Button
    Private WithEvents butClose As Button
    Friend WithEvents ToolTipHelper As ToolTip
    Friend WithEvents AclContextMenu As ContextMenuStrip
    Friend WithEvents CheckAllItem As ToolStripMenuItem
    Friend WithEvents CheckNoneItem As ToolStripMenuItem
    Friend WithEvents InverseItem As ToolStripMenuItem
    Private WithEvents topLabel As Label
    Private WithEvents ckUserManagement As CheckBox
End Class
