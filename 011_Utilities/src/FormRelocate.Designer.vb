Partial Class FormRelocate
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
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container()
Me.grPath = New System.Windows.Forms.GroupBox()
Me.butBrowse = New System.Windows.Forms.Button()
Me.txDir = New System.Windows.Forms.TextBox()
Me.progressBar1 = New System.Windows.Forms.ProgressBar()
Me.butStart = New System.Windows.Forms.Button()
Me.butClose = New System.Windows.Forms.Button()
Me.folderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
Me.timer1 = New System.Windows.Forms.Timer(Me.components)
Me.topLabel = New System.Windows.Forms.Label()
Me.lsResults = New System.Windows.Forms.ListBox()
Me.grPath.SuspendLayout()
Me.SuspendLayout()
'
'grPath
'
Me.grPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.grPath.Controls.Add(Me.butBrowse)
Me.grPath.Controls.Add(Me.txDir)
Me.grPath.Location = New System.Drawing.Point(12, 43)
Me.grPath.Name = "grPath"
Me.grPath.Size = New System.Drawing.Size(665, 50)
Me.grPath.TabIndex = 0
Me.grPath.TabStop = False
Me.grPath.Text = "New Path"
'
'butBrowse
'
Me.butBrowse.AccessibleName = "browse for new path"
Me.butBrowse.Location = New System.Drawing.Point(629, 17)
Me.butBrowse.Name = "butBrowse"
Me.butBrowse.Size = New System.Drawing.Size(30, 23)
Me.butBrowse.TabIndex = 7
Me.butBrowse.Text = "..."
Me.butBrowse.UseVisualStyleBackColor = True
'
'txDir
'
Me.txDir.AccessibleName = "new path"
Me.txDir.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.txDir.Location = New System.Drawing.Point(6, 19)
Me.txDir.Name = "txDir"
Me.txDir.Size = New System.Drawing.Size(617, 20)
Me.txDir.TabIndex = 2
'
'progressBar1
'
Me.progressBar1.AccessibleName = "progress"
Me.progressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.progressBar1.Location = New System.Drawing.Point(12, 99)
Me.progressBar1.Name = "progressBar1"
Me.progressBar1.Size = New System.Drawing.Size(665, 15)
Me.progressBar1.TabIndex = 6
'
'butStart
'
Me.butStart.AccessibleName = "start"
Me.butStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.butStart.Enabled = False
Me.butStart.Location = New System.Drawing.Point(471, 293)
Me.butStart.Name = "butStart"
Me.butStart.Size = New System.Drawing.Size(100, 25)
Me.butStart.TabIndex = 6
Me.butStart.Text = "Start"
Me.butStart.UseVisualStyleBackColor = True
'
'butClose
'
Me.butClose.AccessibleName = "close"
Me.butClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.butClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
Me.butClose.Location = New System.Drawing.Point(577, 293)
Me.butClose.Name = "butClose"
Me.butClose.Size = New System.Drawing.Size(100, 25)
Me.butClose.TabIndex = 5
Me.butClose.Text = "Close"
Me.butClose.UseVisualStyleBackColor = True
'
'folderBrowserDialog1
'
Me.folderBrowserDialog1.ShowNewFolderButton = False
'
'topLabel
'
Me.topLabel.BackColor = System.Drawing.Color.Black
Me.topLabel.Dock = System.Windows.Forms.DockStyle.Top
Me.topLabel.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
Me.topLabel.ForeColor = System.Drawing.Color.LightSteelBlue
Me.topLabel.Location = New System.Drawing.Point(0, 0)
Me.topLabel.Name = "topLabel"
Me.topLabel.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
Me.topLabel.Size = New System.Drawing.Size(694, 40)
Me.topLabel.TabIndex = 7
Me.topLabel.Text = "Relocate Lost Tracks"
Me.topLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
'
'lsResults
'
Me.lsResults.AccessibleName = "results list"
Me.lsResults.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
        Or System.Windows.Forms.AnchorStyles.Left) _
        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.lsResults.FormattingEnabled = True
Me.lsResults.Location = New System.Drawing.Point(12, 119)
Me.lsResults.Name = "lsResults"
Me.lsResults.Size = New System.Drawing.Size(665, 160)
Me.lsResults.TabIndex = 10
'
'FormRelocate
'
Me.AcceptButton = Me.butStart
Me.AccessibleName = "relocate lost tracks"
Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
Me.CancelButton = Me.butClose
Me.ClientSize = New System.Drawing.Size(694, 331)
Me.ControlBox = False
Me.Controls.Add(Me.lsResults)
Me.Controls.Add(Me.progressBar1)
Me.Controls.Add(Me.topLabel)
Me.Controls.Add(Me.butStart)
Me.Controls.Add(Me.butClose)
Me.Controls.Add(Me.grPath)
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "FormRelocate"
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.Text = "Relocate Tracks"
Me.grPath.ResumeLayout(False)
Me.grPath.PerformLayout()
Me.ResumeLayout(False)

End Sub
Private WithEvents timer1 As System.Windows.Forms.Timer
Private folderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
Private WithEvents butClose As System.Windows.Forms.Button
Private WithEvents butStart As System.Windows.Forms.Button
Private WithEvents butBrowse As System.Windows.Forms.Button
Private txDir As System.Windows.Forms.TextBox
Private WithEvents progressBar1 As System.Windows.Forms.ProgressBar
Private grPath As System.Windows.Forms.GroupBox
Friend WithEvents lsResults As System.Windows.Forms.ListBox
Private topLabel As System.Windows.Forms.Label
End Class
