<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormRelocate
    Inherits System.Windows.Forms.Form
    
    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    
    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer
    
    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.folderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.txDir = New System.Windows.Forms.TextBox()
        Me.bBrowse = New System.Windows.Forms.Button()
        Me.grBrowse = New System.Windows.Forms.GroupBox()
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lbResult = New System.Windows.Forms.Label()
        Me.progressBar1 = New System.Windows.Forms.ProgressBar()
        Me.lbCount = New System.Windows.Forms.Label()
        Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.topLabel = New grpfrmRDJ.GradientLabel()
        Me.bStart = New System.Windows.Forms.Button()
        Me.bClose = New System.Windows.Forms.Button()
        Me.grBrowse.SuspendLayout()
        Me.SuspendLayout()
        '
        'folderBrowserDialog1
        '
        Me.folderBrowserDialog1.Description = "Select Folder to Search in"
        Me.folderBrowserDialog1.ShowNewFolderButton = false
        '
        'txDir
        '
        Me.txDir.Enabled = false
        Me.txDir.Location = New System.Drawing.Point(4, 21)
        Me.txDir.Margin = New System.Windows.Forms.Padding(1)
        Me.txDir.Name = "txDir"
        Me.txDir.Size = New System.Drawing.Size(391, 20)
        Me.txDir.TabIndex = 11
        Me.toolTip1.SetToolTip(Me.txDir, "Current path to search in")
        '
        'bBrowse
        '
        Me.bBrowse.Image = Global.DorneLio.DorneLio.ImageResources._16x16Folder
        Me.bBrowse.Location = New System.Drawing.Point(399, 19)
        Me.bBrowse.Name = "bBrowse"
        Me.bBrowse.Size = New System.Drawing.Size(28, 23)
        Me.bBrowse.TabIndex = 12
        Me.bBrowse.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bBrowse.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.toolTip1.SetToolTip(Me.bBrowse, "Choose a directory to search in")
        Me.bBrowse.UseVisualStyleBackColor = true
        AddHandler Me.bBrowse.Click, AddressOf Me.BBrowseClick
        '
        'grBrowse
        '
        Me.grBrowse.Controls.Add(Me.txDir)
        Me.grBrowse.Controls.Add(Me.bBrowse)
        Me.grBrowse.Location = New System.Drawing.Point(9, 49)
        Me.grBrowse.Margin = New System.Windows.Forms.Padding(0)
        Me.grBrowse.Name = "grBrowse"
        Me.grBrowse.Size = New System.Drawing.Size(433, 55)
        Me.grBrowse.TabIndex = 13
        Me.grBrowse.TabStop = false
        Me.grBrowse.Text = "Search the missing files here"
        '
        'timer1
        '
        Me.timer1.Interval = 500
        AddHandler Me.timer1.Tick, AddressOf Me.Timer1Tick
        '
        'lbResult
        '
        Me.lbResult.BackColor = System.Drawing.Color.Transparent
        Me.lbResult.Location = New System.Drawing.Point(9, 109)
        Me.lbResult.Name = "lbResult"
        Me.lbResult.Size = New System.Drawing.Size(433, 23)
        Me.lbResult.TabIndex = 17
        Me.lbResult.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'progressBar1
        '
        Me.progressBar1.Location = New System.Drawing.Point(9, 140)
        Me.progressBar1.Name = "progressBar1"
        Me.progressBar1.Size = New System.Drawing.Size(433, 10)
        Me.progressBar1.TabIndex = 18
        Me.toolTip1.SetToolTip(Me.progressBar1, "Progress")
        '
        'lbCount
        '
        Me.lbCount.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lbCount.Location = New System.Drawing.Point(9, 165)
        Me.lbCount.Margin = New System.Windows.Forms.Padding(0)
        Me.lbCount.Name = "lbCount"
        Me.lbCount.Size = New System.Drawing.Size(238, 23)
        Me.lbCount.TabIndex = 19
        Me.lbCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'topLabel
        '
        Me.topLabel.BackColor = System.Drawing.SystemColors.Window
        Me.topLabel.BackColour1 = System.Drawing.Color.DimGray
        Me.topLabel.BackColour2 = System.Drawing.Color.Black
        Me.topLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.topLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.topLabel.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.topLabel.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.topLabel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.topLabel.Location = New System.Drawing.Point(0, 0)
        Me.topLabel.Name = "topLabel"
        Me.topLabel.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.topLabel.Size = New System.Drawing.Size(451, 40)
        Me.topLabel.TabIndex = 529
        Me.topLabel.Text = "Relocate Files"
        Me.topLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bStart
        '
        Me.bStart.Location = New System.Drawing.Point(286, 165)
        Me.bStart.Name = "bStart"
        Me.bStart.Size = New System.Drawing.Size(75, 25)
        Me.bStart.TabIndex = 530
        Me.bStart.Text = "Start"
        Me.bStart.UseVisualStyleBackColor = true
        AddHandler Me.bStart.Click, AddressOf Me.BStartClick
        '
        'bClose
        '
        Me.bClose.Location = New System.Drawing.Point(367, 165)
        Me.bClose.Name = "bClose"
        Me.bClose.Size = New System.Drawing.Size(75, 25)
        Me.bClose.TabIndex = 531
        Me.bClose.Text = "Close"
        Me.bClose.UseVisualStyleBackColor = true
        AddHandler Me.bClose.Click, AddressOf Me.BCloseClick
        '
        'FormRelocate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(451, 202)
        Me.Controls.Add(Me.bClose)
        Me.Controls.Add(Me.bStart)
        Me.Controls.Add(Me.lbResult)
        Me.Controls.Add(Me.grBrowse)
        Me.Controls.Add(Me.lbCount)
        Me.Controls.Add(Me.progressBar1)
        Me.Controls.Add(Me.topLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = Global.DorneLio.DorneLio.ImageResources.Search
        Me.MaximizeBox = false
        Me.Name = "FormRelocate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        AddHandler Load, AddressOf Me.FormRelocateLoad
        AddHandler FormClosing, AddressOf Me.FormRelocateFormClosing
        Me.grBrowse.ResumeLayout(false)
        Me.grBrowse.PerformLayout
        Me.ResumeLayout(false)
    End Sub
    Private topLabel As grpfrmRDJ.GradientLabel
    Private grBrowse As System.Windows.Forms.GroupBox
    Private toolTip1 As System.Windows.Forms.ToolTip
    Private lbCount As System.Windows.Forms.Label
    Private progressBar1 As System.Windows.Forms.ProgressBar
    Private lbResult As System.Windows.Forms.Label
    Private timer1 As System.Windows.Forms.Timer
    Private bStart As System.Windows.Forms.Button
    Private bClose As System.Windows.Forms.Button
    Private bBrowse As System.Windows.Forms.Button
    Private txDir As System.Windows.Forms.TextBox
    Private folderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
End Class
