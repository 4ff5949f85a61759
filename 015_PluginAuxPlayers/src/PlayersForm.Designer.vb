<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class PlayersForm
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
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
        Me.MainContainer = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        '
        'MainContainer
        '
        Me.MainContainer.AutoScroll = True
        Me.MainContainer.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.MainContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainContainer.Location = New System.Drawing.Point(0, 0)
        Me.MainContainer.Margin = New System.Windows.Forms.Padding(0)
        Me.MainContainer.Name = "MainContainer"
        Me.MainContainer.Size = New System.Drawing.Size(500, 157)
        Me.MainContainer.TabIndex = 3
        '
        'PlayersForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.MainContainer)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "PlayersForm"
        Me.Size = New System.Drawing.Size(500, 157)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents MainContainer As Panel
End Class
