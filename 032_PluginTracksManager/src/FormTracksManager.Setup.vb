' Builds and localizes the tracks manager form, sets its starting state, and stores its column
' layout. On Load, the text is translated first, then the grid is styled, the fade thresholds are
' copied in, the columns are built and each list gets its default choice. Only after that is
' isLoaded set and the first search run through RefreshGUI. The write-only properties
' ReloadCategories, ReloadLanguage and RefreshGUI work as commands: assigning them starts the
' reload. IsClosing writes each grid column's position to the host settings, keyed by the column
' Name that AddColumn gives it.
Imports System
Imports System.Windows.Forms
Imports System.IO
Imports System.ComponentModel
Imports garraVan
Imports PluginInterface

Partial Public Class FormTracksManager
	Inherits System.Windows.Forms.Form

	' ********************************************************************************
	'   "TRACKS MANAGER" PLUGIN
	' ********************************************************************************

	' Controls

	Private WithEvents butRatingChange As System.Windows.Forms.Button
	Private WithEvents ButChangeStartEndDate As System.Windows.Forms.Button
	Private WithEvents lbEndDate As System.Windows.Forms.Label
	Private WithEvents dpStart As System.Windows.Forms.DateTimePicker
	Private WithEvents dpEnd As System.Windows.Forms.DateTimePicker
	Private WithEvents lbStartDate As System.Windows.Forms.Label
	Private WithEvents grStartEndDate As System.Windows.Forms.GroupBox
	Private WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents DisplayDuplicateTitlesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents DisplayDuplicateTitlesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents ScanFileTagsForArtworkToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents DeleteSelectedTracksFromDriveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private WithEvents ShowInWindowsExplorerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

	' Variables
	Private CueSong As New TrackPlayer
	Private ReadOnly oldCategory As Integer = 0
	Private ReadOnly oldSubcategory As Integer = 0
	Private ReadOnly oldGenre As Integer = -1
	Private oldEnabled As Integer = -1
	Private oldType As Integer = -1
	Private maxResults As Integer = 0
	Private needsUpdate As Boolean = False
	Private isShowingDuplicates As Integer = 0
	' 0 unset 1 true 2 false
	Private firstResult As Integer = 0
	''' <summary>
	''' Becomes True only at the end of the Load handler, after every default selection is made and
	''' just before the first refresh.
	''' </summary>
	Private isLoaded As Boolean = False
	Private _sortColumn As String = "artist"
	Private _sortOrder As String = "ASC"

	''' <summary>
	''' TopMost is read from Vars.AlwaysOnTop once, here, so a later change to that value does not
	''' reach a form that already exists.
	''' </summary>
	Sub New()
		' This call is required by the Windows Form Designer.
		InitializeComponent()
		' Add any initialization after the InitializeComponent() call.
		' Ensure the double buffered property of the DatagridView is set to true to reduce flicker
		ExtensionMethods.DoubleBuffered(dtSearch, True)
		Me.TopMost = Vars.AlwaysOnTop
	End Sub

	''' <summary>
	''' Reload categories, categoryAdd and categoryChange controls content
	''' </summary>
	Friend WriteOnly Property ReloadCategories() As Boolean
		Set(ByVal categoriesChanged As Boolean)
			' The assigned value is ignored, so any assignment, True or False, refills the
			' categories and genres.
			PopulateCategories()
			' Reload the genres
			PopulateGenre()
			' Index 0 is chosen only when the list has items, because setting SelectedIndex to 0
			' on an empty ComboBox throws ArgumentOutOfRangeException.
			If cbGenre.Items.Count > 0 Then cbGenre.SelectedIndex = 0
			If cbGenreChange.Items.Count > 0 Then cbGenreChange.SelectedIndex = 0
		End Set
	End Property

	''' <summary>
	''' This handles changes to the language directory.
	''' </summary>
	Friend WriteOnly Property ReloadLanguage As Boolean
		Set(ByVal Value As Boolean)
			' Assigning False does nothing; only True reloads the text and then rebuilds the
			' category and genre lists.
			If Value = True Then
				LoadLanguage()
				ReloadCategories = True
			End If
		End Set
	End Property

	''' <summary>
	''' The assigned value is ignored: each assignment restyles the grid and reruns the search with
	''' the current search text and the searchResultsStart offset.
	''' </summary>
	Friend WriteOnly Property RefreshGUI As Boolean
		Set(ByVal Value As Boolean)
			' Set colours
			ColorScheme.SetControlStyle(Me.dtSearch)
			SearchResults(Utils.QueryFix(txSearch.Text), searchResultsStart)
		End Set
	End Property

	''' <summary>
	''' Every column is visited by index, whether visible or hidden, so every column gets a setting
	''' saved under its Name.
	''' </summary>
	Friend Sub IsClosing()
		Dim cnt As Integer
		For cnt = 0 To dtSearch.ColumnCount - 1
			If dtSearch.Columns(cnt).Visible Then
				MyHost.SaveSetting(PluginFileName, dtSearch.Columns(cnt).Name, dtSearch.Columns(cnt).DisplayIndex.ToString())
			Else
				' A hidden column is saved as -1 instead of its DisplayIndex, which marks it as
				' not shown.
				MyHost.SaveSetting(PluginFileName, dtSearch.Columns(cnt).Name, "-1")
			End If
		Next
	End Sub


	Private Sub LoadLanguage()
		' This function loads a selected language directory
		Me.Text = Lang.GetString(PluginFileName, "MainTitle")
		Me.topLabel.Text = Lang.GetString(PluginFileName, "MainTitle")

		Dim aControl As Control
		' GetNextControl with forward set to True walks the tab order, including nested child
		' controls, and returns Nothing after the last one, which ends the loop.
		aControl = Me.GetNextControl(Me, True)
		Do Until (aControl Is Nothing)
			If TypeOf aControl Is Button Or
			 TypeOf aControl Is Label Or
			 TypeOf aControl Is CheckBox Or
			 TypeOf aControl Is TextBox Or
			 TypeOf aControl Is RadioButton Or
			 TypeOf aControl Is GroupBox Then
				' Only add language text if it exists in the xml file
				If Lang.GetString(PluginFileName, aControl.Name).Length > 0 Then aControl.Text = Lang.GetString(PluginFileName, aControl.Name)
			End If
			aControl = Me.GetNextControl(aControl, True)
		Loop
		aControl = Nothing

		' A second tab-order walk starts from the first panel of SplitContainer1 and applies the
		' same translation rule to the controls reached from there.
		aControl = Me.GetNextControl(Me.SplitContainer1.Panel1, True)
		Do Until (aControl Is Nothing)
			If TypeOf aControl Is Button Or
			 TypeOf aControl Is Label Or
			 TypeOf aControl Is CheckBox Or
			 TypeOf aControl Is TextBox Or
			 TypeOf aControl Is RadioButton Or
			 TypeOf aControl Is GroupBox Then
				' Only add language text if it exists in the xml file
				If Lang.GetString(PluginFileName, aControl.Name).Length > 0 Then aControl.Text = Lang.GetString(PluginFileName, aControl.Name)
			End If
			aControl = Me.GetNextControl(aControl, True)
		Loop
		aControl = Nothing

		' Load track list
		Me.EditCUEToolStripMenuItem.Text = StrConv(Lang.GetString(PluginFileName, "EditCUEToolStripMenuItem"), VbStrConv.ProperCase)
		Me.DeleteSelectedTracksFromDriveToolStripMenuItem.Text = StrConv(Lang.GetString(PluginFileName, "DeleteSelectedTracksFromDriveToolStripMenuItem"), VbStrConv.ProperCase)
		' Two menu items take their text from the same language key, so they always show the same
		' caption.
		Me.DeleteFromDriveToolStripMenuItem.Text = StrConv(Lang.GetString(PluginFileName, "DeleteSelectedTracksFromDriveToolStripMenuItem"), VbStrConv.ProperCase)
		Me.ToolsToolStripMenuItem.Text = StrConv(Lang.GetString(PluginFileName, "ToolsToolStripMenuItem"), VbStrConv.ProperCase)
		Me.DisplayDuplicateTitlesToolStripMenuItem.Text = StrConv(Lang.GetString(PluginFileName, "DisplayDuplicateTitlesToolStripMenuItem"), VbStrConv.ProperCase)
		Me.DisplayDuplicateTitlesToolStripMenuItem1.Text = StrConv(Lang.GetString(PluginFileName, "DisplayDuplicateTitlesToolStripMenuItem1"), VbStrConv.ProperCase)
		Me.editToolStripMenuItem.Text = StrConv(Lang.GetString(PluginFileName, "EditTrack"), VbStrConv.ProperCase)
		Me.enableToolStripMenuItem.Text = StrConv(Lang.GetString(PluginFileName, "butEnable"), VbStrConv.ProperCase)
		Me.disableToolStripMenuItem.Text = StrConv(Lang.GetString(PluginFileName, "butDisable"), VbStrConv.ProperCase)
		Me.deleteToolStripMenuItem.Text = StrConv(Lang.GetString(PluginFileName, "butDelete"), VbStrConv.ProperCase)
		Me.DeleteSelectedTracksToolStripMenuItem.Text = StrConv(Lang.GetString(PluginFileName, "butDelete"), VbStrConv.ProperCase)
		Me.selectAllToolStripMenuItem.Text = StrConv(Lang.GetString(PluginFileName, "SelectAll"), VbStrConv.ProperCase)
		Me.invertSelectionToolStripMenuItem2.Text = StrConv(Lang.GetString(PluginFileName, "InverseSelection"), VbStrConv.ProperCase)
		Me.SelectNoneToolStripMenuItem1.Text = StrConv(Lang.GetString(PluginFileName, "SelectNone"), VbStrConv.ProperCase)
		Me.SelectAllToolStripMenuItem1.Text = StrConv(Lang.GetString(PluginFileName, "SelectAll"), VbStrConv.ProperCase)
		Me.InvertSelectionToolStripMenuItem.Text = StrConv(Lang.GetString(PluginFileName, "InverseSelection"), VbStrConv.ProperCase)
		Me.SelectNoneToolStripMenuItem.Text = StrConv(Lang.GetString(PluginFileName, "SelectNone"), VbStrConv.ProperCase)

		' Load Contextmenu
		Me.ResetPriorityToolStripMenuItem.Text = StrConv(Lang.GetString(PluginFileName, "ResetPriority"), VbStrConv.ProperCase)
		Me.CloseToolStripMenuItem.Text = StrConv(Lang.GetString(PluginFileName, "butClose"), VbStrConv.ProperCase)
		Me.CategoriesToolStripMenuItem1.Text = StrConv(Lang.GetString(PluginFileName, "CategoriesToolStripMenuItem1"), VbStrConv.ProperCase)
		Me.ResetPlaycountForSelectedTracksToolStripMenuItem.Text = StrConv(Lang.GetString(PluginFileName, "ResetPlaycountForSelectedTracksToolStripMenuItem"), VbStrConv.ProperCase)
		Me.ResetPriorityForSelectedTracksToolStripMenuItem.Text = StrConv(Lang.GetString(PluginFileName, "ResetPriorityForSelectedTracksToolStripMenuItem"), VbStrConv.ProperCase)
		Me.ResetPlaycountForSubcategoryToolStripMenuItem1.Text = StrConv(Lang.GetString(PluginFileName, "ResetPlaycountForSubcategoryToolStripMenuItem1"), VbStrConv.ProperCase)
		Me.ResetPriorityForSubcategoryToolStripMenuItem1.Text = StrConv(Lang.GetString(PluginFileName, "ResetPriorityForSubcategoryToolStripMenuItem1"), VbStrConv.ProperCase)
		Me.ResetPlaycountForGenreToolStripMenuItem.Text = StrConv(Lang.GetString(PluginFileName, "ResetPlaycountForGenreToolStripMenuItem"), VbStrConv.ProperCase)
		Me.ResetPriorityForGenreToolStripMenuItem.Text = StrConv(Lang.GetString(PluginFileName, "ResetPriorityForGenreToolStripMenuItem"), VbStrConv.ProperCase)
		Me.ResetToolStripMenuItem.Text = StrConv(Lang.GetString(PluginFileName, "ResetToolStripMenuItem"), VbStrConv.ProperCase)
		Me.ResetPlaycountToolStripMenuItem.Text = StrConv(Lang.GetString(PluginFileName, "ResetPlaycountToolStripMenuItem"), VbStrConv.ProperCase)
		Me.ResetPriorityToolStripMenuItem.Text = StrConv(Lang.GetString(PluginFileName, "ResetPriorityToolStripMenuItem"), VbStrConv.ProperCase)
		Me.ShowInExplorerToolStripMenuItem.Text = StrConv(Lang.GetString(PluginFileName, "ShowInExplorerToolStripMenuItem"), VbStrConv.ProperCase)
		Me.ShowInWindowsExplorerToolStripMenuItem.Text = StrConv(Lang.GetString(PluginFileName, "ShowInExplorerToolStripMenuItem"), VbStrConv.ProperCase)

		' The list is cleared first so that reloading the language replaces the items instead of
		' adding a second set. The order of the items fixes what each index means: index 0, which
		' Load selects, shows all tracks.
		Me.cbEnabled.Items.Clear()
		Me.cbEnabled.Items.Add(Lang.GetString(PluginFileName, "ShowAll", "Show All Tracks"))
		Me.cbEnabled.Items.Add(Lang.GetString(PluginFileName, "ShowEnabled", "Show Enabled"))
		Me.cbEnabled.Items.Add(Lang.GetString(PluginFileName, "ShowDisabled", "Show Disabled"))
		Me.cbEnabled.Items.Add(Lang.GetString(PluginFileName, "ShowNowFound", "Show Not Found"))

		' Update the tracktypes
		Categories.PopulateTrackTypeList(Me.cbTrType, True)
		Categories.PopulateTrackTypeList(Me.cbTrackTypeChange, False)
	End Sub

	Private Sub FormTracksManagerLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
		' Translate everything to the correct language
		LoadLanguage()
		'Set colours
		ColorScheme.SetControlStyle(Me.dtSearch)

		' Set initial fading thresholds
		Me.selDbIn.Value = CDec(ThresholdStart)
		Me.selDbNext.Value = CDec(ThresholdNext)
		Me.selDbOut.Value = CDec(ThresholdEnd)
		' Add columns to the track list
		SetupColumns()

		' ************************************
		' Defaults
		' ************************************
		cbEnabled.SelectedIndex = 0
		cbTrType.SelectedIndex = 0
		cbTrackTypeChange.SelectedIndex = 0
		cbTrackState.SelectedIndex = 0
		cbTitleOperations.SelectedIndex = 0
		cbMood.SelectedIndex = 0
		cbGender.SelectedIndex = 0
		cbLanguage.SelectedIndex = 0
		cbRating.SelectedIndex = 0

		' isLoaded is set before RefreshGUI so that the search it starts already sees the form as
		' loaded.
		Me.isLoaded = True
		Me.RefreshGUI = True
	End Sub

	''' <summary>
	''' This function adds a text box column
	''' to the DataGridView dtSearch
	''' </summary>
	Private Sub AddColumn(ByVal ColumnName As String, ByVal Visible As Boolean, ByVal DisplayIndex As Integer)
		' Setup a data gridview text box column
		Dim cb As New DataGridViewTextBoxColumn()
		With cb
			.Visible = Visible
			.HeaderText = Lang.GetString("Track List Fields", ColumnName)
			' No column can be shrunk below 50 pixels, so no column can be dragged to zero width.
			.MinimumWidth = 50
			.Name = ColumnName
			.ReadOnly = True
			' DisplayIndex is applied only to visible columns; a hidden column keeps the position
			' from the order in which it was added.
			If Visible Then .DisplayIndex = DisplayIndex
		End With
		Me.dtSearch.Columns.Add(cb)
	End Sub


End Class
