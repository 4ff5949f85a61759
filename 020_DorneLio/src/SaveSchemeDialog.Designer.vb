<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SaveSchemeDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(disposing As Boolean)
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SaveSchemeDialog))
        Me.lbStyleName = New System.Windows.Forms.Label()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.butSave = New System.Windows.Forms.Button()
        Me.txStyleName = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'lbStyleName
        '
        Me.lbStyleName.Location = New System.Drawing.Point(12, -4)
        Me.lbStyleName.Name = "lbStyleName"
        Me.lbStyleName.Size = New System.Drawing.Size(140, 23)
        Me.lbStyleName.TabIndex = 0
        Me.lbStyleName.Text = "Enter new layout name:"
        Me.lbStyleName.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'butCancel
        '
        Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.Location = New System.Drawing.Point(187, 50)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(75, 25)
        Me.butCancel.TabIndex = 1002
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = True
        '
        'butSave
        '
        Me.butSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butSave.Location = New System.Drawing.Point(106, 50)
        Me.butSave.Name = "butSave"
        Me.butSave.Size = New System.Drawing.Size(75, 25)
        Me.butSave.TabIndex = 1001
        Me.butSave.Text = "Save"
        Me.butSave.UseVisualStyleBackColor = True
        '
        'txStyleName
        '
        Me.txStyleName.Location = New System.Drawing.Point(12, 22)
        Me.txStyleName.Name = "txStyleName"
        Me.txStyleName.Size = New System.Drawing.Size(250, 20)
        Me.txStyleName.TabIndex = 1
        '
        'ColorProfilesEditor
        '
        Me.AcceptButton = Me.butSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(277, 82)
        Me.Controls.Add(Me.butSave)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.lbStyleName)
        Me.Controls.Add(Me.txStyleName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "ColorProfilesEditor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Color profile name"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents lbStyleName As System.Windows.Forms.Label
    Private WithEvents butCancel As System.Windows.Forms.Button
    Private WithEvents butSave As System.Windows.Forms.Button
    Private WithEvents txStyleName As System.Windows.Forms.TextBox
End Class
