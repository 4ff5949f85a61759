' Implements the host's plugin interface for a track search panel. Initialize stores the host
' reference and loads stored settings into the shared Var module. It also creates the one
' SearchControl, which LoadGUI later returns. Host notifications and the settings dialog go
' through StateChanged, which sets flags on that control instead of calling its work directly.
' Most members touch the control only when it exists and is not disposed.
Option Strict On
Option Explicit On
Imports garraVan
Imports garraVan.Events

Public Class PluginClass
	Implements garraVan.IPlugin
	''' <summary>
	''' Cleared and refilled on each AvailableActions call, so callers always get this same list
	''' instance.
	''' </summary>
	Private ReadOnly MyEvents As New List(Of EventAction)
	''' <summary>
	''' Created lazily by Initialize or LoadGUI and shared by every member below.
	''' </summary>
	Private SearchForm As SearchControl = Nothing

#Region "garraVan.IPlugin"
	Public ReadOnly Property PluginName() As String Implements IPlugin.PluginName
		Get
			Return "Song Search"
		End Get
	End Property

	''' <summary>
	''' Reads the shared value that Initialize loads and FormConfig may change.
	''' </summary>
	Private ReadOnly Property PluginZone() As Integer Implements IPlugin.PluginZone
		Get
			Return Var.PluginZone
		End Get
	End Property

	Private ReadOnly Property PluginTitle() As String Implements IPlugin.PluginTitle
		Get
			Return Lang.GetString(Var.PluginFileName, "MainTitle")
		End Get
	End Property

	Private ReadOnly Property PluginDescription() As String Implements IPlugin.PluginDescription
		Get
			Return Lang.GetString(Var.PluginFileName, "MainDescription")
		End Get
	End Property

	Private ReadOnly Property PluginVersion() As String Implements IPlugin.PluginVersion
		Get
			Return System.Reflection.Assembly.GetExecutingAssembly.GetName().Version.ToString
		End Get
	End Property

	Private ReadOnly Property HasActions() As Boolean Implements IPlugin.HasActions
		Get
			Return True
		End Get
	End Property

	Private Sub ShowMain() Implements IPlugin.ShowMain
	End Sub

	''' <summary>
	''' The dialog is modal, follows the AlwaysOnTop setting, and the Using block disposes it once
	''' ShowDialog returns.
	''' </summary>
	Private Sub ShowConfig() Implements IPlugin.ShowConfig
		Using CnfForm As New FormConfig(Me)
			CnfForm.TopMost = AlwaysOnTop
			CnfForm.ShowDialog()
		End Using
	End Sub

	Private Sub ShowAbout() Implements IPlugin.ShowAbout
		MsgBox("©" & CStr(Now.Year) & ", SAMPLE STUDIO WORKS - All Rights Reserved!", MsgBoxStyle.Information, PluginTitle)
	End Sub

	''' <summary>
	''' MyHost and PluginFileName must be set first, because every GetSetting call below uses them
	''' as the store and key prefix.
	''' </summary>
	Public Sub Initialize(Host As IHost) Implements IPlugin.Initialize
		'Initialize the reference to the Host.       
		Var.MyHost = Host
		Var.PluginFileName = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
		Var.PluginName = PluginName()
		' With nothing stored, the defaults are zone 2 and False for the three flags. The CBool
		' reads match the "True"/"False" text that FormConfig saves through Boolean.ToString.
		Var.PluginZone = CInt(Var.MyHost.GetSetting(Var.PluginFileName, "PluginZone", "2"))
		Var.RealTimeRefresh = CBool(Var.MyHost.GetSetting(Var.PluginFileName, "AutoRefresh", "False"))
		Var.AlbumSearch = CBool(Var.MyHost.GetSetting(Var.PluginFileName, "AlbumSearch", "False"))
		Var.AdvancedFilters = CBool(Var.MyHost.GetSetting(Var.PluginFileName, "AdvancedFilters", "False"))

		If SearchForm Is Nothing Then
			SearchForm = New SearchControl
		End If
	End Sub

	Private Sub Closing() Implements IPlugin.Closing
		' The close is forwarded only to a live, undisposed control.
		If Not SearchForm Is Nothing AndAlso Not SearchForm.IsDisposed Then SearchForm.IsClosing()
	End Sub

	''' <summary>
	''' Writing True rebuilds the control's columns; writing False does nothing.
	''' </summary>
	Friend WriteOnly Property SetColumns() As Boolean
		Set(ByVal Value As Boolean)
			If Value AndAlso Not SearchForm Is Nothing AndAlso Not SearchForm.IsDisposed Then SearchForm.SetupColumns()
		End Set
	End Property

	Private Sub KeyDown(sender As Object, e As KeyEventArgs) Implements IPlugin.KeyDown
	End Sub

	''' <summary>
	''' The integer-ID overload is empty; imports happen only in the TrackPlayer overload.
	''' </summary>
	Private Sub AddTrack2Plugin(trackID As Integer, TriggerOn As Long, Optional Position As Integer = -1) Implements IPlugin.AddTrack2Plugin
	End Sub
	Private Sub AddTrack2Plugin(trackID As TrackPlayer, TriggerOn As Long, Optional Position As Integer = -1) Implements IPlugin.AddTrack2Plugin
		If Not SearchForm Is Nothing AndAlso Not SearchForm.IsDisposed Then
			' The list is flagged for refresh only when the import reports success.
			If Tracks.ImportTrack(trackID.TrackData) Then SearchForm.RefreshList = True
		End If
	End Sub

	Private Function AvailableActions() As List(Of EventAction) Implements IPlugin.AvailableActions
		'This function will be called by Available Events configuration.
		'Here Return a list of Events that this plugin can use from other plugins
		MyEvents.Clear()
		' Three actions are advertised, but RunAction handles only "Add Selected File" and "CUE
		' Selected File".
		Dim a As New EventAction(Var.PluginName, "Browse UP-Down", PluginActionTypes.Navigation, "Go up/down in file browser")
		MyEvents.Add(a)
		a = New EventAction(Var.PluginName, "Add Selected File", PluginActionTypes.Operational, "Add selected file")
		MyEvents.Add(a)
		a = New EventAction(Var.PluginName, "CUE Selected File", PluginActionTypes.Operational, "Listen in monitor the selected file")
		MyEvents.Add(a)

		Return MyEvents
	End Function

	Public Function LoadGUI() As UserControl Implements IPlugin.LoadGUI
		If SearchForm Is Nothing Then SearchForm = New SearchControl
		Return SearchForm
	End Function

	Private Function RunAction(ActionName As String, args() As String) As Boolean Implements IPlugin.RunAction
		If Not SearchForm Is Nothing Then
			' True is returned only when an action actually ran. An unknown name, a disposed
			' control or a missing control falls through to the default False.
			Select Case ActionName
				Case "Add Selected File"
					If Not SearchForm Is Nothing AndAlso Not SearchForm.IsDisposed Then
						SearchForm.AddSelectedTrack()
						Return True
					End If
				Case "CUE Selected File"
					If Not SearchForm.IsDisposed Then
						SearchForm.CueSelectedTrack()
						Return True
					End If
			End Select
		End If
	End Function

	''' <summary>
	''' Track changes are the only one of these three notifications the plugin asks for.
	''' </summary>
	Private ReadOnly Property NotifyOnTrackChange() As Boolean Implements IPlugin.NotifyOnTrackChange
		Get
			Return True
		End Get
	End Property

	Private ReadOnly Property NotifyOnUIChange() As Boolean Implements IPlugin.NotifyOnUIChange
		Get
			Return False
		End Get
	End Property

	Private ReadOnly Property NotifyOnPlaylistChange() As Boolean Implements IPlugin.NotifyOnPlaylistChange
		Get
			Return False
		End Get
	End Property

	Private Sub ReloadLanguage() Implements IPlugin.ReloadLanguage
		' Language, category and track notifications are all routed through StateChanged so the
		' control reacts in one place.
		StateChanged(Features.LanguageChanged, Nothing)
	End Sub

	Private Sub ReloadCategories() Implements IPlugin.ReloadCategories
		StateChanged(Features.CategoriesChanged, Nothing)
	End Sub

	Private Sub TrackChanged(TrackData As TrackPlayer) Implements IPlugin.TrackChanged
		StateChanged(Features.TrackChanged, TrackData)
	End Sub

	Private Sub PlaylistChanged() Implements IPlugin.PlaylistChanged
	End Sub

	Private Sub AutoDJStateChanged(newState As Boolean) Implements IPlugin.AutoDJStateChanged
	End Sub

	Private Sub AssistedStateChanged(newState As Boolean) Implements IPlugin.AssistedStateChanged
	End Sub

	Private Sub InputStateChanged(newState As Boolean) Implements IPlugin.InputStateChanged
	End Sub

	Public Sub StateChanged(Feature As Features, e As Object) Implements IPlugin.StateChanged
		' Track, album and folder changes trigger a refresh only when RealTimeRefresh is on. The
		' language and category branches check only for Nothing, not for disposal. PluginSettings
		' also arrives from FormConfig's OK handler.
		Select Case Feature
			Case Features.TrackChanged, Features.AlbumChanged, Features.FolderChanged
				If Var.RealTimeRefresh AndAlso Not SearchForm Is Nothing AndAlso Not SearchForm.IsDisposed Then SearchForm.RefreshList = True
			Case Features.LanguageChanged
				If Not SearchForm Is Nothing Then SearchForm.ReloadLanguage = True
			Case Features.PluginSettings
				If Not SearchForm Is Nothing AndAlso Not SearchForm.IsDisposed Then SearchForm.RefreshGUI = True
			Case Features.CategoriesChanged
				If Not SearchForm Is Nothing Then SearchForm.ReloadCategories = True
		End Select
	End Sub
#End Region

End Class
