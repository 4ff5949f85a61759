' Declares the state that the other parts of the FormMain partial class share: track lists, drop
' data, counters, flags, a separate TrackPlayer, an AutoDJClass instance, and the menu and layout
' controls. The constructor only calls InitializeComponent.
Imports System.Data.OleDb
Imports garraVan
Imports garraVan.Evritec

Partial Public Class FormMain
    Inherits Form

    ''' <summary>
    ''' Friend, so other code in the same assembly can read it; it starts empty.
    ''' </summary>
    Friend xPlaylist As New List(Of TrackPlayer)
    ''' <summary>
    ''' ReadOnly fixes only the reference, so items can still be added or removed.
    ''' </summary>
    Private ReadOnly RotationItems As New List(Of RotationData)

    Private DropList As New Specialized.StringCollection
    Private TargetType As Integer = 0
    Private PlTime As Double = 0.0
    Private CuePlayer As New TrackPlayer

    ''' <summary>
    ''' Starts at -1, which no zero-based index can equal.
    ''' </summary>
    Private overID As Integer = -1
    Private LastRow As Integer = 0

    Private ReadOnly ADJ As New Playlist.AutoDJClass

    Private IsGenerating As Boolean = False
    Private MouseIsDown As Boolean = False

    ''' <summary>
    ''' WithEvents lets methods bind to these controls with Handles clauses. Each field stays
    ''' Nothing until something assigns it.
    ''' </summary>
    Private WithEvents tsDeleteFromPlaylist As ToolStripMenuItem
    Private WithEvents tsImport As ToolStripMenuItem
    Private WithEvents tsImportFile As ToolStripMenuItem
    Private WithEvents tsImportFolder As ToolStripMenuItem
    Private WithEvents ToolStripSeparator5 As ToolStripSeparator
    Private WithEvents ToolStripSeparator6 As ToolStripSeparator
    Private WithEvents tsAddToPlaylist As ToolStripMenuItem
    Private WithEvents tsTempEdit As ToolStripMenuItem
    Private WithEvents ToolStripSeparator8 As ToolStripSeparator
    Private WithEvents tsReload As ToolStripMenuItem
    Private WithEvents ToolStripSeparator4 As ToolStripSeparator
    Private WithEvents tlClearPlaylist As ToolStripMenuItem
    Private WithEvents tlShufflePlaylist As ToolStripMenuItem
    Private WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Private WithEvents TableLayoutPanel1 As TableLayoutPanel
    Private WithEvents panelPlaylistBottom As Panel
    Private WithEvents butRecord As Lybra.Forms.Controls.HoverGradientButton
    Private WithEvents tsShuffle As ToolStripMenuItem
    Private WithEvents tsClearPlaylist As ToolStripMenuItem
    Private WithEvents topPanel As Lybra.Forms.Controls.GradientPanel
    Private WithEvents tsEvents As ToolStripMenuItem
    Private WithEvents tsAddEvent As ToolStripMenuItem
    Private WithEvents LbStatusPlaylist As ToolStripStatusLabel
    Private WithEvents tsOptions As ToolStripMenuItem
    Private WithEvents tsOrientation As ToolStripMenuItem
    Private WithEvents tsTopBottom As ToolStripMenuItem

    ''' <summary>
    ''' Runs InitializeComponent before the form is returned to the caller.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
