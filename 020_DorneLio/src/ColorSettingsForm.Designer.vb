<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ColorSettingsForm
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
    Private WithEvents dtStyle As DataGridView
    Private WithEvents colorDialog1 As ColorDialog

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ColorSettingsForm))
        Me.dtStyle = New System.Windows.Forms.DataGridView()
        Me.colorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.MainToolBar = New System.Windows.Forms.ToolStrip()
        Me.butSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.butSaveAs = New System.Windows.Forms.ToolStripButton()
        Me.butClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        CType(Me.dtStyle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainToolBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'dtStyle
        '
        Me.dtStyle.AllowUserToAddRows = False
        Me.dtStyle.AllowUserToDeleteRows = False
        Me.dtStyle.AllowUserToOrderColumns = True
        Me.dtStyle.AllowUserToResizeColumns = False
        Me.dtStyle.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dtStyle.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dtStyle.BackgroundColor = System.Drawing.Color.White
        Me.dtStyle.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.dtStyle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtStyle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtStyle.GridColor = System.Drawing.Color.Silver
        Me.dtStyle.Location = New System.Drawing.Point(0, 33)
        Me.dtStyle.MultiSelect = False
        Me.dtStyle.Name = "dtStyle"
        Me.dtStyle.RowHeadersVisible = False
        Me.dtStyle.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtStyle.Size = New System.Drawing.Size(784, 528)
        Me.dtStyle.TabIndex = 12
        '
        'colorDialog1
        '
        Me.colorDialog1.AnyColor = True
        '
        'MainToolBar
        '
        Me.MainToolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.butSave, Me.ToolStripSeparator1, Me.butSaveAs, Me.butClose, Me.ToolStripSeparator2})
        Me.MainToolBar.Location = New System.Drawing.Point(0, 0)
        Me.MainToolBar.Name = "MainToolBar"
        Me.MainToolBar.Size = New System.Drawing.Size(784, 33)
        Me.MainToolBar.TabIndex = 1003
        Me.MainToolBar.Text = "ToolStrip1"
        '
        'butSave
        '
        Me.butSave.AutoSize = False
        Me.butSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butSave.Image = ImageResources.Bitmap36
        Me.butSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butSave.Name = "butSave"
        Me.butSave.Size = New System.Drawing.Size(30, 30)
        Me.butSave.Text = "Save"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 33)
        '
        'butSaveAs
        '
        Me.butSaveAs.AutoSize = False
        Me.butSaveAs.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butSaveAs.Image = CType(resources.GetObject("butSaveAs.Image"), System.Drawing.Image)
        Me.butSaveAs.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butSaveAs.Name = "butSaveAs"
        Me.butSaveAs.Size = New System.Drawing.Size(30, 30)
        Me.butSaveAs.Text = "Save As.."
        '
        'butClose
        '
        Me.butClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.butClose.AutoSize = False
        Me.butClose.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butClose.Image = ImageResources.Bitmap05
        Me.butClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(30, 30)
        Me.butClose.Text = "Close"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 33)
        '
        'ColorSettingsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.dtStyle)
        Me.Controls.Add(Me.MainToolBar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "ColorSettingsForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edytor stylów"
        CType(Me.dtStyle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainToolBar.ResumeLayout(False)
        Me.MainToolBar.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MainToolBar As System.Windows.Forms.ToolStrip
    Private WithEvents butSave As System.Windows.Forms.ToolStripButton
    Private WithEvents butSaveAs As System.Windows.Forms.ToolStripButton
    Private WithEvents butClose As System.Windows.Forms.ToolStripButton
    Private WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
End Class
