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
        Me.groupBox1 = New System.Windows.Forms.GroupBox()
        Me.nmZone = New System.Windows.Forms.NumericUpDown()
        Me.lbZone = New System.Windows.Forms.Label()
        Me.txHomepage = New System.Windows.Forms.TextBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.ButOk = New System.Windows.Forms.Button()
        Me.butClearHistory = New System.Windows.Forms.Button()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.groupBox1.SuspendLayout()
        CType(Me.nmZone, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.topLabel.Size = New System.Drawing.Size(411, 40)
        Me.topLabel.TabIndex = 8
        Me.topLabel.Text = "Web Browser Options"
        Me.topLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'groupBox1
        '
        Me.groupBox1.Controls.Add(Me.nmZone)
        Me.groupBox1.Controls.Add(Me.lbZone)
        Me.groupBox1.Controls.Add(Me.txHomepage)
        Me.groupBox1.Controls.Add(Me.label1)
        Me.groupBox1.Location = New System.Drawing.Point(12, 53)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Size = New System.Drawing.Size(387, 75)
        Me.groupBox1.TabIndex = 9
        Me.groupBox1.TabStop = False
        Me.groupBox1.Text = "Options"
        '
        'nmZone
        '
        Me.nmZone.Location = New System.Drawing.Point(127, 20)
        Me.nmZone.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nmZone.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmZone.Name = "nmZone"
        Me.nmZone.Size = New System.Drawing.Size(49, 20)
        Me.nmZone.TabIndex = 12
        Me.nmZone.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lbZone
        '
        Me.lbZone.Location = New System.Drawing.Point(6, 17)
        Me.lbZone.Name = "lbZone"
        Me.lbZone.Size = New System.Drawing.Size(115, 23)
        Me.lbZone.TabIndex = 11
        Me.lbZone.Text = "Plugin Zone"
        Me.lbZone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txHomepage
        '
        Me.txHomepage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txHomepage.Location = New System.Drawing.Point(127, 46)
        Me.txHomepage.Name = "txHomepage"
        Me.txHomepage.Size = New System.Drawing.Size(254, 20)
        Me.txHomepage.TabIndex = 1
        '
        'label1
        '
        Me.label1.Location = New System.Drawing.Point(6, 43)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(115, 23)
        Me.label1.TabIndex = 0
        Me.label1.Text = "Home Page"
        Me.label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ButOk
        '
        Me.ButOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButOk.Location = New System.Drawing.Point(243, 137)
        Me.ButOk.Name = "ButOk"
        Me.ButOk.Size = New System.Drawing.Size(75, 23)
        Me.ButOk.TabIndex = 10
        Me.ButOk.Text = "OK"
        Me.ButOk.UseVisualStyleBackColor = True
        '
        'butClearHistory
        '
        Me.butClearHistory.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butClearHistory.Location = New System.Drawing.Point(12, 137)
        Me.butClearHistory.Name = "butClearHistory"
        Me.butClearHistory.Size = New System.Drawing.Size(84, 23)
        Me.butClearHistory.TabIndex = 11
        Me.butClearHistory.Text = "Clear History"
        Me.butClearHistory.UseVisualStyleBackColor = True
        '
        'butCancel
        '
        Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCancel.Location = New System.Drawing.Point(324, 137)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(75, 23)
        Me.butCancel.TabIndex = 12
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = True
        '
        'FormConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(411, 167)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butClearHistory)
        Me.Controls.Add(Me.ButOk)
        Me.Controls.Add(Me.groupBox1)
        Me.Controls.Add(Me.topLabel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FormConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Web Browser"
        Me.groupBox1.ResumeLayout(False)
        Me.groupBox1.PerformLayout()
        CType(Me.nmZone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents butClearHistory As System.Windows.Forms.Button
    Private WithEvents ButOk As System.Windows.Forms.Button
    Private txHomepage As System.Windows.Forms.TextBox
    Private label1 As System.Windows.Forms.Label
    Private groupBox1 As System.Windows.Forms.GroupBox
    Private topLabel As System.Windows.Forms.Label
    Private WithEvents nmZone As System.Windows.Forms.NumericUpDown
    Private WithEvents lbZone As System.Windows.Forms.Label
    Private WithEvents butCancel As System.Windows.Forms.Button
End Class
