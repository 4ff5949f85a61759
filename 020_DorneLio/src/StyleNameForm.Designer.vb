<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class StyleNameForm
    Inherits System.Windows.Forms.Form

    'Inhoud van de formule in elke overladen vormmethoden wordt gebruikt om de component-lijst te schonen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        Try
            If e Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(e)
        End Try
    End Sub

    'Vereist door de Windows Vorm-ontwerper
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StyleNameForm))
        Me.lbStyleName = New System.Windows.Forms.Label()
        Me.txStyleName = New System.Windows.Forms.TextBox()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.butSave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbStyleName
        '
        Me.lbStyleName.Location = New System.Drawing.Point(12, -4)
        Me.lbStyleName.Name = "lbStyleName"
        Me.lbStyleName.Size = New System.Drawing.Size(140, 23)
        Me.lbStyleName.TabIndex = 0
        Me.lbStyleName.Text = "Enter Theme Name"
        Me.lbStyleName.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txStyleName
        '
        Me.txStyleName.Location = New System.Drawing.Point(12, 22)
        Me.txStyleName.Name = "txStyleName"
        Me.txStyleName.Size = New System.Drawing.Size(250, 20)
        Me.txStyleName.TabIndex = 1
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
        'fSaveStyle
        '
        Me.AcceptButton = Me.butSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(277, 82)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butSave)
        Me.Controls.Add(Me.txStyleName)
        Me.Controls.Add(Me.lbStyleName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "fSaveStyle"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Save Color Style"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents lbStyleName As System.Windows.Forms.Label
    Private WithEvents butCancel As System.Windows.Forms.Button
    Private WithEvents butSave As System.Windows.Forms.Button
    Private WithEvents txStyleName As System.Windows.Forms.TextBox
End Class
