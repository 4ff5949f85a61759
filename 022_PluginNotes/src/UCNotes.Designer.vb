<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UCNotes
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UCNotes))
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tlStripNew = New System.Windows.Forms.ToolStripButton()
        Me.tsOpen = New System.Windows.Forms.ToolStripButton()
        Me.tsSave = New System.Windows.Forms.ToolStripButton()
        Me.butSaveAs = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsUndo = New System.Windows.Forms.ToolStripButton()
        Me.tsRedo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsCopy = New System.Windows.Forms.ToolStripButton()
        Me.tsCut = New System.Windows.Forms.ToolStripButton()
        Me.tsPaste = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsBold = New System.Windows.Forms.ToolStripButton()
        Me.tsItalic = New System.Windows.Forms.ToolStripButton()
        Me.tsUnderline = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsLeft = New System.Windows.Forms.ToolStripButton()
        Me.tsCenter = New System.Windows.Forms.ToolStripButton()
        Me.tsRight = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsFontName = New System.Windows.Forms.ToolStripComboBox()
        Me.tsFontSize = New System.Windows.Forms.ToolStripComboBox()
        Me.tsFontColor = New System.Windows.Forms.ToolStripButton()
        Me.doc = New System.Windows.Forms.RichTextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.CheckPathExists = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tlStripNew, Me.tsOpen, Me.tsSave, Me.butSaveAs, Me.ToolStripSeparator4, Me.tsUndo, Me.tsRedo, Me.ToolStripSeparator1, Me.tsCopy, Me.tsCut, Me.tsPaste, Me.ToolStripSeparator2, Me.tsBold, Me.tsItalic, Me.tsUnderline, Me.ToolStripSeparator5, Me.tsLeft, Me.tsCenter, Me.tsRight, Me.ToolStripSeparator3, Me.tsFontName, Me.tsFontSize, Me.tsFontColor})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(640, 25)
        Me.ToolStrip1.TabIndex = 4
        '
        'tlStripNew
        '
        Me.tlStripNew.AccessibleName = "new document"
        Me.tlStripNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tlStripNew.Image = CType(resources.GetObject("tlStripNew.Image"), System.Drawing.Image)
        Me.tlStripNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlStripNew.Name = "tlStripNew"
        Me.tlStripNew.Size = New System.Drawing.Size(23, 22)
        Me.tlStripNew.Text = "New Document"
        '
        'tsOpen
        '
        Me.tsOpen.AccessibleName = "open document"
        Me.tsOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsOpen.Image = CType(resources.GetObject("tsOpen.Image"), System.Drawing.Image)
        Me.tsOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsOpen.Name = "tsOpen"
        Me.tsOpen.Size = New System.Drawing.Size(23, 22)
        Me.tsOpen.Text = "Open"
        '
        'tsSave
        '
        Me.tsSave.AccessibleName = "save"
        Me.tsSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsSave.Image = CType(resources.GetObject("tsSave.Image"), System.Drawing.Image)
        Me.tsSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsSave.Name = "tsSave"
        Me.tsSave.Size = New System.Drawing.Size(23, 22)
        Me.tsSave.Text = "Save"
        '
        'butSaveAs
        '
        Me.butSaveAs.AccessibleName = "save as"
        Me.butSaveAs.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.butSaveAs.Image = CType(resources.GetObject("butSaveAs.Image"), System.Drawing.Image)
        Me.butSaveAs.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.butSaveAs.Name = "butSaveAs"
        Me.butSaveAs.Size = New System.Drawing.Size(23, 22)
        Me.butSaveAs.Text = "Save As"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'tsUndo
        '
        Me.tsUndo.AccessibleName = "undo"
        Me.tsUndo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsUndo.Enabled = False
        Me.tsUndo.Image = CType(resources.GetObject("tsUndo.Image"), System.Drawing.Image)
        Me.tsUndo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsUndo.Name = "tsUndo"
        Me.tsUndo.Size = New System.Drawing.Size(23, 22)
        Me.tsUndo.Text = "Undo"
        '
        'tsRedo
        '
        Me.tsRedo.AccessibleName = "redo"
        Me.tsRedo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsRedo.Enabled = False
        Me.tsRedo.Image = CType(resources.GetObject("tsRedo.Image"), System.Drawing.Image)
        Me.tsRedo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsRedo.Name = "tsRedo"
        Me.tsRedo.Size = New System.Drawing.Size(23, 22)
        Me.tsRedo.Text = "Redo"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsCopy
        '
        Me.tsCopy.AccessibleName = "copy"
        Me.tsCopy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsCopy.Image = CType(resources.GetObject("tsCopy.Image"), System.Drawing.Image)
        Me.tsCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsCopy.Name = "tsCopy"
        Me.tsCopy.Size = New System.Drawing.Size(23, 22)
        Me.tsCopy.Text = "Copy"
        '
        'tsCut
        '
        Me.tsCut.AccessibleName = "cut"
        Me.tsCut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsCut.Image = CType(resources.GetObject("tsCut.Image"), System.Drawing.Image)
        Me.tsCut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsCut.Name = "tsCut"
        Me.tsCut.Size = New System.Drawing.Size(23, 22)
        Me.tsCut.Text = "Cut"
        '
        'tsPaste
        '
        Me.tsPaste.AccessibleName = "paste"
        Me.tsPaste.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsPaste.Image = CType(resources.GetObject("tsPaste.Image"), System.Drawing.Image)
        Me.tsPaste.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsPaste.Name = "tsPaste"
        Me.tsPaste.Size = New System.Drawing.Size(23, 22)
        Me.tsPaste.Text = "Paste"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsBold
        '
        Me.tsBold.AccessibleName = "bold"
        Me.tsBold.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsBold.Image = CType(resources.GetObject("tsBold.Image"), System.Drawing.Image)
        Me.tsBold.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsBold.Name = "tsBold"
        Me.tsBold.Size = New System.Drawing.Size(23, 22)
        Me.tsBold.Text = "Bold"
        '
        'tsItalic
        '
        Me.tsItalic.AccessibleName = "italic"
        Me.tsItalic.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsItalic.Image = CType(resources.GetObject("tsItalic.Image"), System.Drawing.Image)
        Me.tsItalic.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsItalic.Name = "tsItalic"
        Me.tsItalic.Size = New System.Drawing.Size(23, 22)
        Me.tsItalic.Text = "Italic"
        '
        'tsUnderline
        '
        Me.tsUnderline.AccessibleName = "underline"
        Me.tsUnderline.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsUnderline.Image = CType(resources.GetObject("tsUnderline.Image"), System.Drawing.Image)
        Me.tsUnderline.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsUnderline.Name = "tsUnderline"
        Me.tsUnderline.Size = New System.Drawing.Size(23, 22)
        Me.tsUnderline.Text = "Underline"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'tsLeft
        '
        Me.tsLeft.AccessibleName = "align left"
        Me.tsLeft.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsLeft.Image = CType(resources.GetObject("tsLeft.Image"), System.Drawing.Image)
        Me.tsLeft.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsLeft.Name = "tsLeft"
        Me.tsLeft.Size = New System.Drawing.Size(23, 22)
        Me.tsLeft.Text = "Left Align"
        '
        'tsCenter
        '
        Me.tsCenter.AccessibleName = "align center"
        Me.tsCenter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsCenter.Image = CType(resources.GetObject("tsCenter.Image"), System.Drawing.Image)
        Me.tsCenter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsCenter.Name = "tsCenter"
        Me.tsCenter.Size = New System.Drawing.Size(23, 22)
        Me.tsCenter.Text = "Center Align"
        '
        'tsRight
        '
        Me.tsRight.AccessibleName = "align right"
        Me.tsRight.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsRight.Image = CType(resources.GetObject("tsRight.Image"), System.Drawing.Image)
        Me.tsRight.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsRight.Name = "tsRight"
        Me.tsRight.Size = New System.Drawing.Size(23, 22)
        Me.tsRight.Text = "Right Align"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsFontName
        '
        Me.tsFontName.AccessibleName = "font select"
        Me.tsFontName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tsFontName.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.tsFontName.Name = "tsFontName"
        Me.tsFontName.Size = New System.Drawing.Size(160, 25)
        '
        'tsFontSize
        '
        Me.tsFontSize.AccessibleName = "font size"
        Me.tsFontSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tsFontSize.DropDownWidth = 25
        Me.tsFontSize.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.tsFontSize.Items.AddRange(New Object() {"8", "9", "10", "11", "12", "14", "16", "18", "20", "22", "24", "26", "28", "36", "48", "72"})
        Me.tsFontSize.Name = "tsFontSize"
        Me.tsFontSize.Size = New System.Drawing.Size(75, 25)
        '
        'tsFontColor
        '
        Me.tsFontColor.BackColor = System.Drawing.Color.White
        Me.tsFontColor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsFontColor.Image = CType(resources.GetObject("tsFontColor.Image"), System.Drawing.Image)
        Me.tsFontColor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsFontColor.Name = "tsFontColor"
        Me.tsFontColor.Size = New System.Drawing.Size(23, 22)
        Me.tsFontColor.Text = "Font Color"
        '
        'doc
        '
        Me.doc.AcceptsTab = True
        Me.doc.AccessibleName = "document"
        Me.doc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.doc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.doc.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.doc.ForeColor = System.Drawing.Color.White
        Me.doc.HideSelection = False
        Me.doc.Location = New System.Drawing.Point(0, 25)
        Me.doc.Name = "doc"
        Me.doc.Size = New System.Drawing.Size(640, 455)
        Me.doc.TabIndex = 5
        Me.doc.Text = ""
        '
        'UCNotes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.Controls.Add(Me.doc)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "UCNotes"
        Me.Size = New System.Drawing.Size(640, 480)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents tlStripNew As Windows.Forms.ToolStripButton
    Private WithEvents tsOpen As Windows.Forms.ToolStripButton
    Private WithEvents tsSave As Windows.Forms.ToolStripButton
    Private WithEvents ToolStrip1 As Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator1 As Windows.Forms.ToolStripSeparator
    Private WithEvents tsCopy As Windows.Forms.ToolStripButton
    Private WithEvents tsCut As Windows.Forms.ToolStripButton
    Private WithEvents tsPaste As Windows.Forms.ToolStripButton
    Private WithEvents doc As Windows.Forms.RichTextBox
    Private WithEvents OpenFileDialog1 As Windows.Forms.OpenFileDialog
    Private WithEvents SaveFileDialog1 As Windows.Forms.SaveFileDialog
    Friend WithEvents ToolStripSeparator2 As Windows.Forms.ToolStripSeparator
    Private WithEvents tsBold As Windows.Forms.ToolStripButton
    Private WithEvents tsItalic As Windows.Forms.ToolStripButton
    Private WithEvents tsUnderline As Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolTip1 As Windows.Forms.ToolTip
    Private WithEvents tsRedo As Windows.Forms.ToolStripButton
    Private WithEvents tsUndo As Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As Windows.Forms.ToolStripSeparator
    Private WithEvents tsFontColor As Windows.Forms.ToolStripButton
    Private WithEvents tsFontSize As Windows.Forms.ToolStripComboBox
    Private WithEvents tsFontName As Windows.Forms.ToolStripComboBox
    Private WithEvents tsLeft As Windows.Forms.ToolStripButton
    Private WithEvents tsCenter As Windows.Forms.ToolStripButton
    Private WithEvents tsRight As Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As Windows.Forms.ToolStripSeparator
    Private WithEvents butSaveAs As Windows.Forms.ToolStripButton
End Class
