<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FormFolderSync
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormFolderSync))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.butClose = New System.Windows.Forms.Button()
        Me.butSyncNow = New System.Windows.Forms.Button()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.grSyncSettings = New System.Windows.Forms.GroupBox()
        Me.cbTrackType = New System.Windows.Forms.ComboBox()
        Me.lbTrackType = New System.Windows.Forms.Label()
        Me.cbGenre = New System.Windows.Forms.ComboBox()
        Me.lbGenre = New System.Windows.Forms.Label()
        Me.butSaveSync = New System.Windows.Forms.Button()
        Me.butBrowse = New System.Windows.Forms.Button()
        Me.txFolderPath = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbSubcategory = New System.Windows.Forms.ComboBox()
        Me.lbSubcategory = New System.Windows.Forms.Label()
        Me.cbCategory = New System.Windows.Forms.ComboBox()
        Me.lbCategory = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.dgSyncs = New System.Windows.Forms.DataGridView()
        Me.cCategory = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cSubcategory = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cGenre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cTrackType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cFolder = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cEdit = New System.Windows.Forms.DataGridViewImageColumn()
        Me.cDelete = New System.Windows.Forms.DataGridViewImageColumn()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grSyncSettings.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.dgSyncs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'butClose
        '
        Me.butClose.AccessibleName = "Close"
        Me.butClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butClose.Location = New System.Drawing.Point(845, 356)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(120, 23)
        Me.butClose.TabIndex = 1
        Me.butClose.Text = "Close"
        Me.ToolTip1.SetToolTip(Me.butClose, "Close the window")
        Me.butClose.UseVisualStyleBackColor = True
        '
        'butSyncNow
        '
        Me.butSyncNow.AccessibleName = "Start to sync"
        Me.butSyncNow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butSyncNow.Location = New System.Drawing.Point(723, 356)
        Me.butSyncNow.Name = "butSyncNow"
        Me.butSyncNow.Size = New System.Drawing.Size(120, 23)
        Me.butSyncNow.TabIndex = 2
        Me.butSyncNow.Text = "Sync Now"
        Me.ToolTip1.SetToolTip(Me.butSyncNow, "Start the synchronization")
        Me.butSyncNow.UseVisualStyleBackColor = True
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'grSyncSettings
        '
        Me.grSyncSettings.AccessibleName = "Sync Options"
        Me.grSyncSettings.Controls.Add(Me.cbTrackType)
        Me.grSyncSettings.Controls.Add(Me.lbTrackType)
        Me.grSyncSettings.Controls.Add(Me.cbGenre)
        Me.grSyncSettings.Controls.Add(Me.lbGenre)
        Me.grSyncSettings.Controls.Add(Me.butSaveSync)
        Me.grSyncSettings.Controls.Add(Me.butBrowse)
        Me.grSyncSettings.Controls.Add(Me.txFolderPath)
        Me.grSyncSettings.Controls.Add(Me.Label1)
        Me.grSyncSettings.Controls.Add(Me.cbSubcategory)
        Me.grSyncSettings.Controls.Add(Me.lbSubcategory)
        Me.grSyncSettings.Controls.Add(Me.cbCategory)
        Me.grSyncSettings.Controls.Add(Me.lbCategory)
        Me.grSyncSettings.Location = New System.Drawing.Point(12, 12)
        Me.grSyncSettings.Name = "grSyncSettings"
        Me.grSyncSettings.Size = New System.Drawing.Size(953, 66)
        Me.grSyncSettings.TabIndex = 172
        Me.grSyncSettings.TabStop = False
        Me.grSyncSettings.Text = "Sync Options"
        '
        'cbTrackType
        '
        Me.cbTrackType.AccessibleName = "track type select"
        Me.cbTrackType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTrackType.FormattingEnabled = True
        Me.cbTrackType.Location = New System.Drawing.Point(476, 32)
        Me.cbTrackType.Name = "cbTrackType"
        Me.cbTrackType.Size = New System.Drawing.Size(150, 21)
        Me.cbTrackType.TabIndex = 182
        Me.ToolTip1.SetToolTip(Me.cbTrackType, "Track type select")
        '
        'lbTrackType
        '
        Me.lbTrackType.AutoSize = True
        Me.lbTrackType.Location = New System.Drawing.Point(474, 16)
        Me.lbTrackType.Name = "lbTrackType"
        Me.lbTrackType.Size = New System.Drawing.Size(62, 13)
        Me.lbTrackType.TabIndex = 183
        Me.lbTrackType.Text = "Track Type"
        '
        'cbGenre
        '
        Me.cbGenre.AccessibleName = "genre select"
        Me.cbGenre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGenre.FormattingEnabled = True
        Me.cbGenre.Location = New System.Drawing.Point(320, 32)
        Me.cbGenre.Name = "cbGenre"
        Me.cbGenre.Size = New System.Drawing.Size(150, 21)
        Me.cbGenre.TabIndex = 180
        Me.ToolTip1.SetToolTip(Me.cbGenre, "Genre select")
        '
        'lbGenre
        '
        Me.lbGenre.AutoSize = True
        Me.lbGenre.Location = New System.Drawing.Point(318, 16)
        Me.lbGenre.Name = "lbGenre"
        Me.lbGenre.Size = New System.Drawing.Size(36, 13)
        Me.lbGenre.TabIndex = 181
        Me.lbGenre.Text = "Genre"
        '
        'butSaveSync
        '
        Me.butSaveSync.AccessibleName = "add sync to the list"
        Me.butSaveSync.Image = My.Resources.Resources._16x16Add
        Me.butSaveSync.Location = New System.Drawing.Point(919, 30)
        Me.butSaveSync.Margin = New System.Windows.Forms.Padding(1)
        Me.butSaveSync.Name = "butSaveSync"
        Me.butSaveSync.Size = New System.Drawing.Size(30, 23)
        Me.butSaveSync.TabIndex = 179
        Me.butSaveSync.Tag = "-1"
        Me.ToolTip1.SetToolTip(Me.butSaveSync, "Add sync to the list")
        Me.butSaveSync.UseVisualStyleBackColor = True
        '
        'butBrowse
        '
        Me.butBrowse.AccessibleName = "browse for folder"
        Me.butBrowse.Image = CType(resources.GetObject("butBrowse.Image"), System.Drawing.Image)
        Me.butBrowse.Location = New System.Drawing.Point(887, 30)
        Me.butBrowse.Margin = New System.Windows.Forms.Padding(1)
        Me.butBrowse.Name = "butBrowse"
        Me.butBrowse.Size = New System.Drawing.Size(30, 23)
        Me.butBrowse.TabIndex = 175
        Me.ToolTip1.SetToolTip(Me.butBrowse, "Browse folder")
        Me.butBrowse.UseVisualStyleBackColor = True
        '
        'txFolderPath
        '
        Me.txFolderPath.AccessibleName = "folder to sync"
        Me.txFolderPath.Location = New System.Drawing.Point(649, 32)
        Me.txFolderPath.Margin = New System.Windows.Forms.Padding(1)
        Me.txFolderPath.Name = "txFolderPath"
        Me.txFolderPath.ReadOnly = True
        Me.txFolderPath.Size = New System.Drawing.Size(236, 20)
        Me.txFolderPath.TabIndex = 178
        Me.ToolTip1.SetToolTip(Me.txFolderPath, "Selected folder")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(629, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 16)
        Me.Label1.TabIndex = 177
        Me.Label1.Text = "="
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbSubcategory
        '
        Me.cbSubcategory.AccessibleName = "subcategory select"
        Me.cbSubcategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSubcategory.FormattingEnabled = True
        Me.cbSubcategory.Location = New System.Drawing.Point(164, 32)
        Me.cbSubcategory.Name = "cbSubcategory"
        Me.cbSubcategory.Size = New System.Drawing.Size(150, 21)
        Me.cbSubcategory.TabIndex = 175
        Me.ToolTip1.SetToolTip(Me.cbSubcategory, "Subcategory select")
        '
        'lbSubcategory
        '
        Me.lbSubcategory.AutoSize = True
        Me.lbSubcategory.Location = New System.Drawing.Point(162, 16)
        Me.lbSubcategory.Name = "lbSubcategory"
        Me.lbSubcategory.Size = New System.Drawing.Size(67, 13)
        Me.lbSubcategory.TabIndex = 176
        Me.lbSubcategory.Text = "Subcategory"
        '
        'cbCategory
        '
        Me.cbCategory.AccessibleName = "Category select"
        Me.cbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCategory.FormattingEnabled = True
        Me.cbCategory.Location = New System.Drawing.Point(8, 32)
        Me.cbCategory.Name = "cbCategory"
        Me.cbCategory.Size = New System.Drawing.Size(150, 21)
        Me.cbCategory.TabIndex = 173
        Me.ToolTip1.SetToolTip(Me.cbCategory, "Category select")
        '
        'lbCategory
        '
        Me.lbCategory.AutoSize = True
        Me.lbCategory.Location = New System.Drawing.Point(6, 16)
        Me.lbCategory.Name = "lbCategory"
        Me.lbCategory.Size = New System.Drawing.Size(49, 13)
        Me.lbCategory.TabIndex = 174
        Me.lbCategory.Text = "Category"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgressBar1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 387)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(980, 22)
        Me.StatusStrip1.TabIndex = 174
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(200, 16)
        '
        'dgSyncs
        '
        Me.dgSyncs.AccessibleName = "sync list"
        Me.dgSyncs.AllowUserToAddRows = False
        Me.dgSyncs.AllowUserToDeleteRows = False
        Me.dgSyncs.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.dgSyncs.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgSyncs.BackgroundColor = System.Drawing.Color.White
        Me.dgSyncs.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgSyncs.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgSyncs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgSyncs.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cCategory, Me.cSubcategory, Me.cGenre, Me.cTrackType, Me.cFolder, Me.cEdit, Me.cDelete})
        Me.dgSyncs.GridColor = System.Drawing.Color.PowderBlue
        Me.dgSyncs.Location = New System.Drawing.Point(12, 84)
        Me.dgSyncs.Name = "dgSyncs"
        Me.dgSyncs.ReadOnly = True
        Me.dgSyncs.RowHeadersVisible = False
        Me.dgSyncs.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgSyncs.ShowRowErrors = False
        Me.dgSyncs.Size = New System.Drawing.Size(953, 264)
        Me.dgSyncs.TabIndex = 175
        Me.ToolTip1.SetToolTip(Me.dgSyncs, "Sync list")
        '
        'cCategory
        '
        Me.cCategory.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cCategory.HeaderText = "Category"
        Me.cCategory.Name = "cCategory"
        Me.cCategory.ReadOnly = True
        Me.cCategory.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cCategory.ToolTipText = "Category"
        Me.cCategory.Width = 55
        '
        'cSubcategory
        '
        Me.cSubcategory.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cSubcategory.HeaderText = "Subcategory"
        Me.cSubcategory.Name = "cSubcategory"
        Me.cSubcategory.ReadOnly = True
        Me.cSubcategory.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cSubcategory.ToolTipText = "Subcategory"
        Me.cSubcategory.Width = 73
        '
        'cGenre
        '
        Me.cGenre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cGenre.HeaderText = "Genre"
        Me.cGenre.Name = "cGenre"
        Me.cGenre.ReadOnly = True
        Me.cGenre.Width = 61
        '
        'cTrackType
        '
        Me.cTrackType.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cTrackType.HeaderText = "Track Type"
        Me.cTrackType.Name = "cTrackType"
        Me.cTrackType.ReadOnly = True
        Me.cTrackType.Width = 87
        '
        'cFolder
        '
        Me.cFolder.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.cFolder.HeaderText = "Synced Folder"
        Me.cFolder.Name = "cFolder"
        Me.cFolder.ReadOnly = True
        Me.cFolder.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cFolder.ToolTipText = "Synced Folder"
        '
        'cEdit
        '
        Me.cEdit.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cEdit.HeaderText = "Edit"
        Me.cEdit.Image = CType(resources.GetObject("cEdit.Image"), System.Drawing.Image)
        Me.cEdit.Name = "cEdit"
        Me.cEdit.ReadOnly = True
        Me.cEdit.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cEdit.ToolTipText = "Edit Sync"
        Me.cEdit.Width = 31
        '
        'cDelete
        '
        Me.cDelete.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cDelete.HeaderText = "Delete"
        Me.cDelete.Image = CType(resources.GetObject("cDelete.Image"), System.Drawing.Image)
        Me.cDelete.Name = "cDelete"
        Me.cDelete.ReadOnly = True
        Me.cDelete.ToolTipText = "Delete Sync"
        Me.cDelete.Width = 44
        '
        'FormFolderSync
        '
        Me.AccessibleName = "Folder Sync"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(980, 409)
        Me.Controls.Add(Me.dgSyncs)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.grSyncSettings)
        Me.Controls.Add(Me.butSyncNow)
        Me.Controls.Add(Me.butClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FormFolderSync"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Folder Sync"
        Me.grSyncSettings.ResumeLayout(False)
        Me.grSyncSettings.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.dgSyncs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents butClose As Button
    Private WithEvents butSyncNow As Button
    Private WithEvents grSyncSettings As GroupBox
    Private WithEvents cbCategory As ComboBox
    Private WithEvents cbSubcategory As ComboBox
    Private WithEvents lbSubcategory As Label
    Private WithEvents lbCategory As Label
    Private WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Private WithEvents ProgressBar1 As ToolStripProgressBar
    Private WithEvents StatusStrip1 As StatusStrip
    Private WithEvents Label1 As Label
    Private WithEvents butBrowse As Button
    Private WithEvents dgSyncs As DataGridView
    Private WithEvents butSaveSync As Button
    Private WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Private WithEvents txFolderPath As TextBox
    Private WithEvents cbGenre As ComboBox
    Private WithEvents lbGenre As Label
    Private WithEvents cbTrackType As ComboBox
    Private WithEvents lbTrackType As Label
    Friend WithEvents cCategory As DataGridViewTextBoxColumn
    Friend WithEvents cSubcategory As DataGridViewTextBoxColumn
    Friend WithEvents cGenre As DataGridViewTextBoxColumn
    Friend WithEvents cTrackType As DataGridViewTextBoxColumn
    Friend WithEvents cFolder As DataGridViewTextBoxColumn
    Friend WithEvents cEdit As DataGridViewImageColumn
    Friend WithEvents cDelete As DataGridViewImageColumn
    Friend WithEvents ToolTip1 As ToolTip
End Class
