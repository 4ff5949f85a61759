<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormConfig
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormConfig))
        Me.topLabel = New System.Windows.Forms.Label()
        Me.grOptions = New System.Windows.Forms.GroupBox()
        Me.nmStopFadeDuration = New System.Windows.Forms.NumericUpDown()
        Me.lbStopDurationDuration = New System.Windows.Forms.Label()
        Me.nmZone = New System.Windows.Forms.NumericUpDown()
        Me.lbZone = New System.Windows.Forms.Label()
        Me.nmSepRows = New System.Windows.Forms.NumericUpDown()
        Me.nmSepColumns = New System.Windows.Forms.NumericUpDown()
        Me.lbSepRows = New System.Windows.Forms.Label()
        Me.lbSepColumns = New System.Windows.Forms.Label()
        Me.nmRows = New System.Windows.Forms.NumericUpDown()
        Me.nmColumns = New System.Windows.Forms.NumericUpDown()
        Me.lbRows = New System.Windows.Forms.Label()
        Me.lbColumns = New System.Windows.Forms.Label()
        Me.ckSeparate = New System.Windows.Forms.CheckBox()
        Me.butOK = New System.Windows.Forms.Button()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.grOptions.SuspendLayout()
        CType(Me.nmStopFadeDuration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmZone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmSepRows, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmSepColumns, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmRows, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmColumns, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.topLabel.Size = New System.Drawing.Size(413, 40)
        Me.topLabel.TabIndex = 29
        Me.topLabel.Text = "Instant Players"
        Me.topLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grOptions
        '
        Me.grOptions.Controls.Add(Me.nmStopFadeDuration)
        Me.grOptions.Controls.Add(Me.lbStopDurationDuration)
        Me.grOptions.Controls.Add(Me.nmZone)
        Me.grOptions.Controls.Add(Me.lbZone)
        Me.grOptions.Controls.Add(Me.nmSepRows)
        Me.grOptions.Controls.Add(Me.nmSepColumns)
        Me.grOptions.Controls.Add(Me.lbSepRows)
        Me.grOptions.Controls.Add(Me.lbSepColumns)
        Me.grOptions.Controls.Add(Me.nmRows)
        Me.grOptions.Controls.Add(Me.nmColumns)
        Me.grOptions.Controls.Add(Me.lbRows)
        Me.grOptions.Controls.Add(Me.lbColumns)
        Me.grOptions.Controls.Add(Me.ckSeparate)
        Me.grOptions.Location = New System.Drawing.Point(12, 51)
        Me.grOptions.Name = "grOptions"
        Me.grOptions.Size = New System.Drawing.Size(389, 209)
        Me.grOptions.TabIndex = 30
        Me.grOptions.TabStop = False
        Me.grOptions.Text = "Options"
        '
        'nmStopFadeDuration
        '
        Me.nmStopFadeDuration.Location = New System.Drawing.Point(314, 179)
        Me.nmStopFadeDuration.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nmStopFadeDuration.Name = "nmStopFadeDuration"
        Me.nmStopFadeDuration.Size = New System.Drawing.Size(63, 20)
        Me.nmStopFadeDuration.TabIndex = 12
        Me.nmStopFadeDuration.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lbStopDurationDuration
        '
        Me.lbStopDurationDuration.Location = New System.Drawing.Point(6, 176)
        Me.lbStopDurationDuration.Name = "lbStopDurationDuration"
        Me.lbStopDurationDuration.Size = New System.Drawing.Size(302, 23)
        Me.lbStopDurationDuration.TabIndex = 60
        Me.lbStopDurationDuration.Text = "Stop Fade Duration"
        Me.lbStopDurationDuration.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nmZone
        '
        Me.nmZone.Location = New System.Drawing.Point(314, 49)
        Me.nmZone.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nmZone.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmZone.Name = "nmZone"
        Me.nmZone.Size = New System.Drawing.Size(63, 20)
        Me.nmZone.TabIndex = 10
        Me.nmZone.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lbZone
        '
        Me.lbZone.Location = New System.Drawing.Point(6, 46)
        Me.lbZone.Name = "lbZone"
        Me.lbZone.Size = New System.Drawing.Size(302, 23)
        Me.lbZone.TabIndex = 10
        Me.lbZone.Text = "Plugin Zone"
        Me.lbZone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nmSepRows
        '
        Me.nmSepRows.Location = New System.Drawing.Point(314, 153)
        Me.nmSepRows.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nmSepRows.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmSepRows.Name = "nmSepRows"
        Me.nmSepRows.Size = New System.Drawing.Size(63, 20)
        Me.nmSepRows.TabIndex = 8
        Me.nmSepRows.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nmSepColumns
        '
        Me.nmSepColumns.Location = New System.Drawing.Point(314, 127)
        Me.nmSepColumns.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nmSepColumns.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmSepColumns.Name = "nmSepColumns"
        Me.nmSepColumns.Size = New System.Drawing.Size(63, 20)
        Me.nmSepColumns.TabIndex = 7
        Me.nmSepColumns.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lbSepRows
        '
        Me.lbSepRows.Location = New System.Drawing.Point(6, 150)
        Me.lbSepRows.Name = "lbSepRows"
        Me.lbSepRows.Size = New System.Drawing.Size(302, 23)
        Me.lbSepRows.TabIndex = 50
        Me.lbSepRows.Text = "Rows (on separate window)"
        Me.lbSepRows.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbSepColumns
        '
        Me.lbSepColumns.Location = New System.Drawing.Point(6, 124)
        Me.lbSepColumns.Name = "lbSepColumns"
        Me.lbSepColumns.Size = New System.Drawing.Size(302, 23)
        Me.lbSepColumns.TabIndex = 40
        Me.lbSepColumns.Text = "Columns (on separate window)"
        Me.lbSepColumns.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nmRows
        '
        Me.nmRows.Location = New System.Drawing.Point(314, 101)
        Me.nmRows.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nmRows.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmRows.Name = "nmRows"
        Me.nmRows.Size = New System.Drawing.Size(63, 20)
        Me.nmRows.TabIndex = 4
        Me.nmRows.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nmColumns
        '
        Me.nmColumns.Location = New System.Drawing.Point(314, 75)
        Me.nmColumns.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nmColumns.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmColumns.Name = "nmColumns"
        Me.nmColumns.Size = New System.Drawing.Size(63, 20)
        Me.nmColumns.TabIndex = 3
        Me.nmColumns.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lbRows
        '
        Me.lbRows.Location = New System.Drawing.Point(6, 98)
        Me.lbRows.Name = "lbRows"
        Me.lbRows.Size = New System.Drawing.Size(302, 23)
        Me.lbRows.TabIndex = 30
        Me.lbRows.Text = "Rows"
        Me.lbRows.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbColumns
        '
        Me.lbColumns.Location = New System.Drawing.Point(6, 72)
        Me.lbColumns.Name = "lbColumns"
        Me.lbColumns.Size = New System.Drawing.Size(302, 23)
        Me.lbColumns.TabIndex = 20
        Me.lbColumns.Text = "Columns"
        Me.lbColumns.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ckSeparate
        '
        Me.ckSeparate.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckSeparate.Location = New System.Drawing.Point(6, 19)
        Me.ckSeparate.Name = "ckSeparate"
        Me.ckSeparate.Size = New System.Drawing.Size(322, 24)
        Me.ckSeparate.TabIndex = 0
        Me.ckSeparate.Text = "As Separate Window?"
        Me.ckSeparate.UseVisualStyleBackColor = True
        '
        'butOK
        '
        Me.butOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butOK.Location = New System.Drawing.Point(213, 266)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(91, 23)
        Me.butOK.TabIndex = 100
        Me.butOK.Text = "OK"
        Me.butOK.UseVisualStyleBackColor = True
        '
        'butCancel
        '
        Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.Location = New System.Drawing.Point(310, 266)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(91, 23)
        Me.butCancel.TabIndex = 200
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = True
        '
        'FormConfig
        '
        Me.AcceptButton = Me.butOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(413, 303)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butOK)
        Me.Controls.Add(Me.grOptions)
        Me.Controls.Add(Me.topLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Options"
        Me.grOptions.ResumeLayout(False)
        CType(Me.nmStopFadeDuration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmZone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmSepRows, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmSepColumns, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmRows, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmColumns, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private nmZone As System.Windows.Forms.NumericUpDown
    Private lbZone As System.Windows.Forms.Label
    Private nmSepColumns As System.Windows.Forms.NumericUpDown
    Private nmSepRows As System.Windows.Forms.NumericUpDown
    Private lbSepColumns As System.Windows.Forms.Label
    Private lbSepRows As System.Windows.Forms.Label
    Private lbRows As System.Windows.Forms.Label
    Private lbColumns As System.Windows.Forms.Label
    Private WithEvents butOK As System.Windows.Forms.Button
    Private nmRows As System.Windows.Forms.NumericUpDown
    Private ckSeparate As System.Windows.Forms.CheckBox
    Private nmColumns As System.Windows.Forms.NumericUpDown
    Private grOptions As System.Windows.Forms.GroupBox
    Private topLabel As System.Windows.Forms.Label
    Private WithEvents butCancel As System.Windows.Forms.Button
    Private WithEvents nmStopFadeDuration As System.Windows.Forms.NumericUpDown
    Private WithEvents lbStopDurationDuration As System.Windows.Forms.Label
End Class
