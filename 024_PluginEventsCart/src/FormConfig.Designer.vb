<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormConfig
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormConfig))
        Me.topLabel = New System.Windows.Forms.Label()
        Me.grOptions = New System.Windows.Forms.GroupBox()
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
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grOptions.SuspendLayout()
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
        Me.topLabel.Text = "Events Cart Setup"
        Me.topLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grOptions
        '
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
        Me.grOptions.Size = New System.Drawing.Size(389, 183)
        Me.grOptions.TabIndex = 30
        Me.grOptions.TabStop = False
        Me.grOptions.Text = "Options"
        '
        'nmZone
        '
        Me.nmZone.AccessibleName = "Plugin zone"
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
        Me.lbZone.AccessibleName = "Plugin zone"
        Me.lbZone.Location = New System.Drawing.Point(6, 46)
        Me.lbZone.Name = "lbZone"
        Me.lbZone.Size = New System.Drawing.Size(302, 23)
        Me.lbZone.TabIndex = 9
        Me.lbZone.Text = "Plugin Zone"
        Me.lbZone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lbZone, "The zone where the plugin is displayed")
        '
        'nmSepRows
        '
        Me.nmSepRows.AccessibleName = "rows for separate window"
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
        Me.nmSepColumns.AccessibleName = "columns for separate window"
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
        Me.lbSepRows.TabIndex = 6
        Me.lbSepRows.Text = "Rows (on separate window)"
        Me.lbSepRows.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lbSepRows, "The number of rows when is displayed in a separate window")
        '
        'lbSepColumns
        '
        Me.lbSepColumns.Location = New System.Drawing.Point(6, 124)
        Me.lbSepColumns.Name = "lbSepColumns"
        Me.lbSepColumns.Size = New System.Drawing.Size(302, 23)
        Me.lbSepColumns.TabIndex = 5
        Me.lbSepColumns.Text = "Columns (on separate window)"
        Me.lbSepColumns.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lbSepColumns, "The number of columns when is displayed in a separate window")
        '
        'nmRows
        '
        Me.nmRows.AccessibleName = "rows"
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
        Me.nmColumns.AccessibleName = "columns"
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
        Me.lbRows.TabIndex = 2
        Me.lbRows.Text = "Rows"
        Me.lbRows.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lbRows, "Number of rows")
        '
        'lbColumns
        '
        Me.lbColumns.Location = New System.Drawing.Point(6, 72)
        Me.lbColumns.Name = "lbColumns"
        Me.lbColumns.Size = New System.Drawing.Size(302, 23)
        Me.lbColumns.TabIndex = 1
        Me.lbColumns.Text = "Columns"
        Me.lbColumns.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lbColumns, "Number of columns")
        '
        'ckSeparate
        '
        Me.ckSeparate.AccessibleDescription = "Open carts in a separate window"
        Me.ckSeparate.AccessibleName = "As separate window"
        Me.ckSeparate.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckSeparate.Location = New System.Drawing.Point(6, 19)
        Me.ckSeparate.Name = "ckSeparate"
        Me.ckSeparate.Size = New System.Drawing.Size(322, 24)
        Me.ckSeparate.TabIndex = 0
        Me.ckSeparate.Text = "As Separate Window?"
        Me.ToolTip1.SetToolTip(Me.ckSeparate, "Display the cart in a separate window")
        Me.ckSeparate.UseVisualStyleBackColor = True
        '
        'butOK
        '
        Me.butOK.AccessibleName = "Save"
        Me.butOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butOK.Location = New System.Drawing.Point(213, 244)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(91, 23)
        Me.butOK.TabIndex = 31
        Me.butOK.Text = "OK"
        Me.ToolTip1.SetToolTip(Me.butOK, "Save options and close")
        Me.butOK.UseVisualStyleBackColor = True
        '
        'butCancel
        '
        Me.butCancel.AccessibleName = "Cancel"
        Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.Location = New System.Drawing.Point(310, 244)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(91, 23)
        Me.butCancel.TabIndex = 32
        Me.butCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.butCancel, "Discard the changes and close")
        Me.butCancel.UseVisualStyleBackColor = True
        '
        'FormConfig
        '
        Me.AcceptButton = Me.butOK
        Me.AccessibleName = "Event cart options"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(413, 281)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butOK)
        Me.Controls.Add(Me.grOptions)
        Me.Controls.Add(Me.topLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Events Cart Setup"
        Me.grOptions.ResumeLayout(False)
        CType(Me.nmZone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmSepRows, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmSepColumns, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmRows, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmColumns, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents butOK As System.Windows.Forms.Button
    Private nmRows As System.Windows.Forms.NumericUpDown
    Private ckSeparate As System.Windows.Forms.CheckBox
    Private nmColumns As System.Windows.Forms.NumericUpDown
    Private grOptions As System.Windows.Forms.GroupBox
    Private topLabel As System.Windows.Forms.Label
    Private WithEvents butCancel As System.Windows.Forms.Button
    Private nmZone As System.Windows.Forms.NumericUpDown
    Private lbZone As System.Windows.Forms.Label
    Private nmSepColumns As System.Windows.Forms.NumericUpDown
    Private nmSepRows As System.Windows.Forms.NumericUpDown
    Private lbSepColumns As System.Windows.Forms.Label
    Private lbSepRows As System.Windows.Forms.Label
    Private lbRows As System.Windows.Forms.Label
    Private lbColumns As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
