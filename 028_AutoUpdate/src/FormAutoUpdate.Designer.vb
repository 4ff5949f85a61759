<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FormAutoUpdate
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lsFiles = New System.Windows.Forms.ListBox()
        Me.butUpdate = New System.Windows.Forms.Button()
        Me.pbUpdate = New System.Windows.Forms.ProgressBar()
        Me.txLog = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        Me.lsFiles.Location = New System.Drawing.Point(12, 12)
        Me.lsFiles.Size = New System.Drawing.Size(460, 160)
        Me.butUpdate.Location = New System.Drawing.Point(372, 180)
        Me.butUpdate.Size = New System.Drawing.Size(100, 26)
        Me.butUpdate.Text = "Update"
        Me.pbUpdate.Location = New System.Drawing.Point(12, 182)
        Me.pbUpdate.Size = New System.Drawing.Size(350, 22)
        Me.txLog.Location = New System.Drawing.Point(12, 214)
        Me.txLog.Multiline = True
        Me.txLog.ReadOnly = True
        Me.txLog.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txLog.Size = New System.Drawing.Size(460, 100)
        Me.ClientSize = New System.Drawing.Size(484, 326)
        Me.Controls.Add(Me.lsFiles)
        Me.Controls.Add(Me.butUpdate)
        Me.Controls.Add(Me.pbUpdate)
        Me.Controls.Add(Me.txLog)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "FormAutoUpdate"
        Me.Text = "Auto Update"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lsFiles As System.Windows.Forms.ListBox
    Friend WithEvents butUpdate As System.Windows.Forms.Button
    Friend WithEvents pbUpdate As System.Windows.Forms.ProgressBar
    Friend WithEvents txLog As System.Windows.Forms.TextBox
End Class
