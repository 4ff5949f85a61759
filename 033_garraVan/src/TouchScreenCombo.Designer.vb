<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TouchScreenCombo
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TouchScreenCombo))
        Me.tbl = New System.Windows.Forms.TableLayoutPanel()
        Me.butRight = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.lbName = New System.Windows.Forms.Label()
        Me.butLeft = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.tbl.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbl
        '
        Me.tbl.ColumnCount = 3
        Me.tbl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.tbl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tbl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.tbl.Controls.Add(Me.butRight, 2, 0)
        Me.tbl.Controls.Add(Me.lbName, 1, 0)
        Me.tbl.Controls.Add(Me.butLeft, 0, 0)
        Me.tbl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbl.Location = New System.Drawing.Point(0, 0)
        Me.tbl.Margin = New System.Windows.Forms.Padding(0)
        Me.tbl.Name = "tbl"
        Me.tbl.RowCount = 1
        Me.tbl.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tbl.Size = New System.Drawing.Size(250, 35)
        Me.tbl.TabIndex = 0
        '
        'butRight
        '
        Me.butRight.BackColor1 = System.Drawing.Color.Black
        Me.butRight.BackColor2 = System.Drawing.Color.Gray
        Me.butRight.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butRight.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.butRight.Image = CType(resources.GetObject("butRight.Image"), System.Drawing.Image)
        Me.butRight.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butRight.Location = New System.Drawing.Point(215, 0)
        Me.butRight.Margin = New System.Windows.Forms.Padding(0)
        Me.butRight.Name = "butRight"
        Me.butRight.Size = New System.Drawing.Size(35, 35)
        Me.butRight.TabIndex = 2
        '
        'lbName
        '
        Me.lbName.BackColor = System.Drawing.Color.Black
        Me.lbName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbName.ForeColor = System.Drawing.Color.White
        Me.lbName.Location = New System.Drawing.Point(35, 0)
        Me.lbName.Margin = New System.Windows.Forms.Padding(0)
        Me.lbName.Name = "lbName"
        Me.lbName.Size = New System.Drawing.Size(180, 35)
        Me.lbName.TabIndex = 0
        Me.lbName.Text = "Item 1"
        Me.lbName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butLeft
        '
        Me.butLeft.BackColor1 = System.Drawing.Color.Gray
        Me.butLeft.BackColor2 = System.Drawing.Color.Black
        Me.butLeft.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butLeft.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.butLeft.Image = My.Resources.Resources._16x16Backward
        Me.butLeft.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butLeft.Location = New System.Drawing.Point(0, 0)
        Me.butLeft.Margin = New System.Windows.Forms.Padding(0)
        Me.butLeft.Name = "butLeft"
        Me.butLeft.Size = New System.Drawing.Size(35, 35)
        Me.butLeft.TabIndex = 1
        '
        'TouchScreenCombo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tbl)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "TouchScreenCombo"
        Me.Size = New System.Drawing.Size(250, 35)
        Me.tbl.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents tbl As System.Windows.Forms.TableLayoutPanel
    Private WithEvents lbName As System.Windows.Forms.Label
    Private WithEvents butRight As Lybra.Forms.Controls.HoverGradientButton
    Private WithEvents butLeft As Lybra.Forms.Controls.HoverGradientButton

End Class
