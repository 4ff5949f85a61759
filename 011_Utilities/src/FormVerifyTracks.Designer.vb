Partial Class FormVerifyTracks
	Inherits System.Windows.Forms.Form

	Private components As System.ComponentModel.IContainer

	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso (components IsNot Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormVerifyTracks))
        Me.prBar1 = New System.Windows.Forms.ProgressBar()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ckDelete = New System.Windows.Forms.CheckBox()
        Me.butStart = New System.Windows.Forms.Button()
        Me.topLabel = New System.Windows.Forms.Label()
        Me.lsResults = New System.Windows.Forms.ListBox()
        Me.GRoptions = New System.Windows.Forms.GroupBox()
        Me.CKDeleteImages = New System.Windows.Forms.CheckBox()
        Me.GRoptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'prBar1
        '
        Me.prBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.prBar1.Location = New System.Drawing.Point(12, 129)
        Me.prBar1.Name = "prBar1"
        Me.prBar1.Size = New System.Drawing.Size(670, 15)
        Me.prBar1.TabIndex = 0
        '
        'butCancel
        '
        Me.butCancel.AccessibleName = "cancel"
        Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.Location = New System.Drawing.Point(601, 405)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(81, 23)
        Me.butCancel.TabIndex = 1
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = True
        '
        'timer1
        '
        Me.timer1.Interval = 300
        '
        'ckDelete
        '
        Me.ckDelete.AccessibleName = "delete invalid tracks"
        Me.ckDelete.Location = New System.Drawing.Point(6, 19)
        Me.ckDelete.Name = "ckDelete"
        Me.ckDelete.Size = New System.Drawing.Size(246, 24)
        Me.ckDelete.TabIndex = 2
        Me.ckDelete.Text = "Delete Invalid Tracks"
        Me.ckDelete.UseVisualStyleBackColor = True
        '
        'butStart
        '
        Me.butStart.AccessibleName = "start"
        Me.butStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butStart.Enabled = False
        Me.butStart.Location = New System.Drawing.Point(514, 405)
        Me.butStart.Name = "butStart"
        Me.butStart.Size = New System.Drawing.Size(81, 23)
        Me.butStart.TabIndex = 3
        Me.butStart.Text = "Start"
        Me.butStart.UseVisualStyleBackColor = True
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
        Me.topLabel.TabIndex = 8
        Me.topLabel.Text = "Verify Track Paths"
        Me.topLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lsResults
        '
        Me.lsResults.AccessibleName = "results list"
        Me.lsResults.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lsResults.FormattingEnabled = True
        Me.lsResults.Location = New System.Drawing.Point(12, 155)
        Me.lsResults.Name = "lsResults"
        Me.lsResults.Size = New System.Drawing.Size(670, 238)
        Me.lsResults.TabIndex = 9
        '
        'GRoptions
        '
        Me.GRoptions.Controls.Add(Me.CKDeleteImages)
        Me.GRoptions.Controls.Add(Me.ckDelete)
        Me.GRoptions.Location = New System.Drawing.Point(12, 43)
        Me.GRoptions.Name = "GRoptions"
        Me.GRoptions.Size = New System.Drawing.Size(670, 80)
        Me.GRoptions.TabIndex = 10
        Me.GRoptions.TabStop = False
        Me.GRoptions.Text = "Options"
        '
        'CKDeleteImages
        '
        Me.CKDeleteImages.AccessibleName = "delete invalid tracks"
        Me.CKDeleteImages.Location = New System.Drawing.Point(6, 49)
        Me.CKDeleteImages.Name = "CKDeleteImages"
        Me.CKDeleteImages.Size = New System.Drawing.Size(246, 24)
        Me.CKDeleteImages.TabIndex = 3
        Me.CKDeleteImages.Text = "Delete Orphaned Track Images"
        Me.CKDeleteImages.UseVisualStyleBackColor = True
        '
        'FormVerifyTracks
        '
        Me.AcceptButton = Me.butStart
        Me.AccessibleName = "verify tracks"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(694, 441)
        Me.Controls.Add(Me.GRoptions)
        Me.Controls.Add(Me.lsResults)
        Me.Controls.Add(Me.topLabel)
        Me.Controls.Add(Me.butStart)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.prBar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FormVerifyTracks"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Verify Tracks"
        Me.TopMost = True
        Me.GRoptions.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents butStart As System.Windows.Forms.Button
    Private WithEvents ckDelete As System.Windows.Forms.CheckBox
    Private prBar1 As System.Windows.Forms.ProgressBar
    Private WithEvents timer1 As System.Windows.Forms.Timer
    Private WithEvents butCancel As System.Windows.Forms.Button
    Private topLabel As System.Windows.Forms.Label
    Friend WithEvents lsResults As System.Windows.Forms.ListBox
    Private WithEvents GRoptions As System.Windows.Forms.GroupBox
    Private WithEvents CKDeleteImages As System.Windows.Forms.CheckBox
End Class
