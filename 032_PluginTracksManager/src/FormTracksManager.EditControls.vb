' Declares, as part of the tracks manager form, the controls and background workers used by its
' edit features, each in a private WithEvents field. Because of WithEvents, any handler in the
' class whose Handles clause names one of these fields is attached when the field is assigned and
' detached when it is reassigned or set to Nothing, so a field must hold its control before that
' control's events reach a handler.
Imports PluginInterface

Partial Public Class FormTracksManager
    Inherits Form

    ' GUI VARIABLES

    Private WithEvents cbGenreChange As ComboBox
    Private WithEvents grTrackType As GroupBox
    Private WithEvents butChTrackType As Button
    Private WithEvents cbTrackTypeChange As ComboBox
    Private WithEvents grCategory As GroupBox
    Private WithEvents butCategoryCh As Button
    Private WithEvents cbCategoryChange As ComboBox
    Private WithEvents grTrackState As GroupBox
    Private WithEvents butTrackState As Button
    Private WithEvents cbTrackState As ComboBox
    Private WithEvents cbSubcategoryChange As ComboBox
    Private WithEvents grTitleOperations As GroupBox
    Private WithEvents butRename As Button
    Private WithEvents cbTitleOperations As ComboBox
    Private WithEvents butReplace As Button
    Private WithEvents lbReplace As Label
    Private WithEvents txReplace1 As TextBox
    Private WithEvents EditToolStripMenuItem1 As ToolStripMenuItem
    Private WithEvents SelectAllToolStripMenuItem1 As ToolStripMenuItem
    Private WithEvents InvertSelectionToolStripMenuItem As ToolStripMenuItem
    Private WithEvents SelectNoneToolStripMenuItem As ToolStripMenuItem
    Private WithEvents butSplit As Button
    Private WithEvents grAnalyzeTracks As GroupBox
    Private WithEvents butAnalyze As Button
    Private WithEvents lbNextStartDB As Label
    Private WithEvents lbNextStart As Label
    ''' <summary>
    ''' Value is a Decimal kept within the control's Minimum and Maximum, so code reading it as a
    ''' level converts from Decimal.
    ''' </summary>
    Private WithEvents selDbNext As NumericUpDown
    Private WithEvents lbEndLevelDB As Label
    Private WithEvents lbStartLevelDB As Label
    Private WithEvents lbEndLevel As Label
    Private WithEvents selDbOut As NumericUpDown
    Private WithEvents selDbIn As NumericUpDown
    Private WithEvents lbStartLevelThr As Label
    Private WithEvents ToolStripProgressBar1 As ToolStripProgressBar
    ''' <summary>
    ''' DoWork runs on a thread-pool thread, while ProgressChanged and RunWorkerCompleted come back
    ''' on the UI thread that started the worker, so only those two handlers may update controls.
    ''' </summary>
    Private WithEvents bwAnalyzeTracks As System.ComponentModel.BackgroundWorker
    Private WithEvents butImportFolder As Button
    Private WithEvents butImportFile As Button
    Private WithEvents butCategories As Button
    Private WithEvents CategoriesToolStripMenuItem1 As ToolStripMenuItem
    Private WithEvents ResetPlaycountToolStripMenuItem As ToolStripMenuItem
    Private WithEvents ResetPriorityToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' This worker has its own IsBusy state apart from bwAnalyzeTracks, so both can run together,
    ''' but calling RunWorkerAsync on either while it is busy throws InvalidOperationException.
    ''' </summary>
    Private WithEvents bwArtwork As System.ComponentModel.BackgroundWorker
    Private WithEvents grGender As GroupBox
    Private WithEvents cbGender As ComboBox
    Private WithEvents butChangeGender As Button
    Private WithEvents grMood As GroupBox
    Private WithEvents cbMood As ComboBox
    Private WithEvents butChangeMood As Button
    Private WithEvents grLanguage As GroupBox
    Private WithEvents cbLanguage As ComboBox
    Private WithEvents butChangeLanguage As Button
    Private WithEvents grRating As GroupBox
    Private WithEvents cbRating As ComboBox

End Class
