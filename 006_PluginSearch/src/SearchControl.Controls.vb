Option Strict On
Imports System.Collections.Concurrent
Imports System.ComponentModel
Imports garraVan.Evritec
Imports Plugin_Search.Classes
Partial Public Class SearchControl
    Inherits UserControl


    ''' <summary>
    ''' Declared WithEvents, so any method with a Handles clause naming one of these fields is
    ''' attached to whatever instance the field currently holds. Assigning a new object to the field
    ''' moves those handlers onto it and detaches them from the old one.
    ''' </summary>
    Private WithEvents butSweeper As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butPlay As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butStop As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butFFD As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butAdd As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents txSearch As TextBox
    Private WithEvents butPrevious As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents lbStatus As Label
    Private WithEvents butNext As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents dtSearch As DataGridView
    Private WithEvents butSearchReset As Button
    Private WithEvents lbSearchIcon As Label
    Private WithEvents ToolTip1 As ToolTip
    ''' <summary>
    ''' BackgroundWorker runs DoWork on a thread-pool thread, so that handler must not touch these
    ''' controls directly. ProgressChanged and RunWorkerCompleted are raised through the
    ''' synchronization context captured when RunWorkerAsync is called, which is the UI thread when
    ''' the work is started from it.
    ''' </summary>
    Private WithEvents BackgroundWorker1 As BackgroundWorker
    Private WithEvents SearchContextMenu As ContextMenuStrip
    Private WithEvents tlStripAddtoPlaylist As ToolStripMenuItem
    Private WithEvents tlStripEditTrack As ToolStripMenuItem
    Private WithEvents ToolStripSeparator1 As ToolStripSeparator
    Private WithEvents tlStripDisableTrack As ToolStripMenuItem
    Private WithEvents tlStripDeleteTrack As ToolStripMenuItem
    Private WithEvents AddToRequestsQueueToolStripMenuItem As ToolStripMenuItem
    Private WithEvents tlStripEditCue As ToolStripMenuItem
    Private WithEvents treeContextMenu As ContextMenuStrip
    ''' <summary>
    ''' The Windows Forms timer raises Tick on the UI thread through the message loop, so its
    ''' handler can update controls directly but freezes the interface for as long as it runs.
    ''' </summary>
    Private WithEvents Timer1 As System.Windows.Forms.Timer
    Private WithEvents tblFilters As TableLayoutPanel
    Private WithEvents cbSubcategory As ComboBox
    Private WithEvents tblMonitorDown As TableLayoutPanel
    Private WithEvents cbGenre As ComboBox
    Private WithEvents cbCategory As ComboBox
    Private WithEvents SplitFilters As SplitContainer
    Private WithEvents treeFilter As NewTreeView
    Private WithEvents butEnd As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butStart As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents tblSearch As TableLayoutPanel
    Private WithEvents BookmarkBtn3 As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents BookmarkBtn4 As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents BookmarkBtn7 As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents BookmarkBtn2 As garraVan.Evritec.Forms.Controls.HoverGradientButton


End Class
