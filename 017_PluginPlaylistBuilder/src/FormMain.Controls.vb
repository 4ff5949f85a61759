' Declares the main form's controls as fields of a partial Form class. Each field is WithEvents,
' so any method in the class can handle its events with a Handles clause, and assigning a new
' instance to a field moves those handlers to it. Most fields are Private, while the grid columns
' and one separator are Friend.
Imports garraVan.Evritec.Forms.Controls
Partial Class FormMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Two DataGridView fields, dtSearch and dtPlayList, each with its own event wiring.
    ''' </summary>
    Private WithEvents dtSearch As DataGridView
    Private WithEvents dtPlayList As DataGridView
    Private WithEvents cbCategory As ComboBox
    Private WithEvents txSearch As TextBox
    Private WithEvents cbGenre As ComboBox
    Private WithEvents cbSubcategory As ComboBox
    Private WithEvents butNext As HoverGradientButton
    Private WithEvents butPrevious As HoverGradientButton
    Private WithEvents lbResults As Label
    Private WithEvents butFFD As HoverGradientButton
    Private WithEvents butStop As HoverGradientButton
    Private WithEvents butPlay As HoverGradientButton
    Private WithEvents butAddTrack As HoverGradientButton
    Private WithEvents butRemoveTrack As HoverGradientButton
    Private WithEvents butEnd As HoverGradientButton
    Private WithEvents butIntro As HoverGradientButton
    Private WithEvents butStart As HoverGradientButton
    Private WithEvents lbSelOver As Label
    Private WithEvents panelSearchBottom As Panel
    ''' <summary>
    ''' Two ContextMenuStrip fields, each followed by its own menu items and a separator.
    ''' </summary>
    Private WithEvents cxPlaylist As ContextMenuStrip
    Private WithEvents tlTempEdit As ToolStripMenuItem
    Private WithEvents ToolStripSeparator1 As ToolStripSeparator
    Private WithEvents tlDelete As ToolStripMenuItem
    Private WithEvents cxSongs As ContextMenuStrip
    Private WithEvents tlEdit2 As ToolStripMenuItem
    Private WithEvents ToolStripSeparator2 As ToolStripSeparator
    Private WithEvents tlDelete2 As ToolStripMenuItem
    Private WithEvents tlEdit As ToolStripMenuItem
    Private WithEvents tlReloadTrack As ToolStripMenuItem
    ''' <summary>
    ''' These columns are Friend rather than Private, so other code in the same assembly can reach
    ''' them directly.
    ''' </summary>
    Friend WithEvents colArtist2 As DataGridViewTextBoxColumn
    Friend WithEvents colTitle2 As DataGridViewTextBoxColumn
    Friend WithEvents colIntro2 As DataGridViewTextBoxColumn
    Friend WithEvents ColDuration2 As DataGridViewTextBoxColumn
    Friend WithEvents colID As DataGridViewTextBoxColumn
    Friend WithEvents colPath2 As DataGridViewTextBoxColumn
    ''' <summary>
    ''' Because the dialog is declared WithEvents, its FileOk event can also be handled with a
    ''' Handles clause.
    ''' </summary>
    Private WithEvents SaveFileDialog1 As SaveFileDialog
    Private WithEvents TopLabel As Label
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator

    ''' <summary>
    ''' These are the main menu strip and its menu items.
    ''' </summary>
    Private WithEvents MenuStrip1 As MenuStrip
    Private WithEvents lbPlaylistName As Label
    Friend WithEvents DataGridViewImageColumn1 As DataGridViewImageColumn
    Private WithEvents tsExit As ToolStripMenuItem
    Private WithEvents tsExportHtml As ToolStripMenuItem
    Private WithEvents tsFile As ToolStripMenuItem
    Private WithEvents tsNewPlaylist As ToolStripMenuItem
    Private WithEvents tsOpenPlaylist As ToolStripMenuItem
    Private WithEvents tsSavePlaylist As ToolStripMenuItem
    Private WithEvents tsEdit As ToolStripMenuItem
End Class
