<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HistoryControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dtHistory = New System.Windows.Forms.DataGridView()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lbListeners = New System.Windows.Forms.Label()
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cDatePlayed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cArtist = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cTitle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cDuration = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cPID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cON = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cListeners = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dtHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dtHistory
        '
        Me.dtHistory.AllowUserToAddRows = False
        Me.dtHistory.AllowUserToDeleteRows = False
        Me.dtHistory.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(63, Byte), Integer))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.DarkOliveGreen
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        Me.dtHistory.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dtHistory.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.dtHistory.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dtHistory.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.dtHistory.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dtHistory.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.SlateGray
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(3)
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtHistory.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dtHistory.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtHistory.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colID, Me.cDatePlayed, Me.cArtist, Me.cTitle, Me.cDuration, Me.cPID, Me.cON, Me.cListeners})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(73, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.DarkOliveGreen
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtHistory.DefaultCellStyle = DataGridViewCellStyle3
        Me.dtHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtHistory.EnableHeadersVisualStyles = False
        Me.dtHistory.GridColor = System.Drawing.Color.Black
        Me.dtHistory.Location = New System.Drawing.Point(0, 0)
        Me.dtHistory.Margin = New System.Windows.Forms.Padding(0)
        Me.dtHistory.Name = "dtHistory"
        Me.dtHistory.RowHeadersVisible = False
        Me.dtHistory.RowTemplate.Height = 30
        Me.dtHistory.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dtHistory.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtHistory.ShowCellErrors = False
        Me.dtHistory.ShowEditingIcon = False
        Me.dtHistory.ShowRowErrors = False
        Me.dtHistory.Size = New System.Drawing.Size(687, 272)
        Me.dtHistory.TabIndex = 4
        Me.dtHistory.Tag = ""
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 15000
        '
        'lbListeners
        '
        Me.lbListeners.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lbListeners.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbListeners.ForeColor = System.Drawing.Color.White
        Me.lbListeners.Location = New System.Drawing.Point(0, 272)
        Me.lbListeners.Name = "lbListeners"
        Me.lbListeners.Size = New System.Drawing.Size(687, 30)
        Me.lbListeners.TabIndex = 5
        Me.lbListeners.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbListeners.Visible = False
        '
        'colID
        '
        Me.colID.HeaderText = "ID"
        Me.colID.Name = "colID"
        Me.colID.ReadOnly = True
        Me.colID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colID.Visible = False
        '
        'cDatePlayed
        '
        Me.cDatePlayed.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cDatePlayed.HeaderText = "Date Played"
        Me.cDatePlayed.Name = "cDatePlayed"
        Me.cDatePlayed.ReadOnly = True
        Me.cDatePlayed.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cDatePlayed.Width = 76
        '
        'cArtist
        '
        Me.cArtist.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.cArtist.HeaderText = "Artist"
        Me.cArtist.Name = "cArtist"
        Me.cArtist.ReadOnly = True
        Me.cArtist.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'cTitle
        '
        Me.cTitle.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.cTitle.HeaderText = "Title"
        Me.cTitle.Name = "cTitle"
        Me.cTitle.ReadOnly = True
        Me.cTitle.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'cDuration
        '
        Me.cDuration.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cDuration.HeaderText = "Duration"
        Me.cDuration.Name = "cDuration"
        Me.cDuration.ReadOnly = True
        Me.cDuration.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cDuration.Width = 58
        '
        'cPID
        '
        Me.cPID.HeaderText = "PID"
        Me.cPID.Name = "cPID"
        Me.cPID.ReadOnly = True
        Me.cPID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cPID.Visible = False
        '
        'cON
        '
        Me.cON.HeaderText = "ON"
        Me.cON.Name = "cON"
        Me.cON.ReadOnly = True
        Me.cON.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cON.Visible = False
        Me.cON.Width = 40
        '
        'cListeners
        '
        Me.cListeners.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cListeners.HeaderText = "Listeners"
        Me.cListeners.Name = "cListeners"
        Me.cListeners.ReadOnly = True
        Me.cListeners.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cListeners.Width = 60
        '
        'HistoryControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.Controls.Add(Me.dtHistory)
        Me.Controls.Add(Me.lbListeners)
        Me.Name = "HistoryControl"
        Me.Size = New System.Drawing.Size(687, 302)
        CType(Me.dtHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents dtHistory As DataGridView
    Friend WithEvents Timer1 As Timer
    Private WithEvents lbListeners As Label
    Friend WithEvents colID As DataGridViewTextBoxColumn
    Friend WithEvents cDatePlayed As DataGridViewTextBoxColumn
    Friend WithEvents cArtist As DataGridViewTextBoxColumn
    Friend WithEvents cTitle As DataGridViewTextBoxColumn
    Friend WithEvents cDuration As DataGridViewTextBoxColumn
    Friend WithEvents cPID As DataGridViewTextBoxColumn
    Friend WithEvents cON As DataGridViewTextBoxColumn
    Friend WithEvents cListeners As DataGridViewTextBoxColumn
End Class
