Imports System.Windows.Forms

''' <summary>
''' Members take implicit values from 0 upward, so inserting one shifts the integer value of every
''' member after it.
''' </summary>
Public Enum PluginActionTypes

    SelectPlaylist
    SelectTrackID
    SelectCategoryTrack
    SelectFilePath
    SelectDirectory
    SelectRotation
    SelectCartSet
    PlayItem
    StopItem
    PauseItem
    ClearItem
    Other
    WithoutArguments
    WithPlaylistPosition
    VolumeSetting
    WithCustomGUI

    ' The same argument kinds under the names that the action editor and the plug-ins use
    SelectSong = SelectTrackID
    SelectCategory = SelectCategoryTrack
    SelectFile = SelectFilePath
    SelectFolder = SelectDirectory
    SelectCart = SelectCartSet
    SelectNothing = WithoutArguments
    SelectPlaylistPosition = WithPlaylistPosition
    SelectNumber = 16
    SelectFloatingNumber
    SelectColor
    SelectString
    SelectBoolean
    MediaFile = SelectFilePath
    File = SelectFilePath
    Folder = SelectDirectory
    NumericInput = SelectNumber
    PlayCartNumber = SelectNumber
    LoadCartSetID = SelectCartSet
    Volume = VolumeSetting
    Bool = SelectBoolean
    [String] = SelectString
    LoadByTimeMask = SelectString
    Button = WithoutArguments
    CartButton = WithoutArguments
    RunTask = WithoutArguments
    PlayList = WithoutArguments
    CoreFunction = WithoutArguments
    AfterMidnight = WithoutArguments
    Unmanaged = WithoutArguments
    Navigation = WithoutArguments
    Operational = WithoutArguments

End Enum

''' <summary>
''' What changed, as the host and the plug-ins tell each other through StateChanged.
''' </summary>
Public Enum Features

    AlbumChanged
    AssistedChanged
    AutoDJChanged
    Background
    CartsResized
    CategoriesChanged
    CommitModifications
    CurrentSongPlaying
    EditorPlayer
    EngineRestarted
    EngineRestarting
    FolderChanged
    InputStateChanged
    KeepImportFiles
    LanguageChanged
    LayoutChanged
    NowPlaying
    PluginSettings
    RefreshPlaylist
    ReloadCategories
    ReloadGUI
    ReloadLang
    ReloadPlaylist
    ReloadPlugins
    RemoveTrack
    ShowProtectedTracks
    TrackChanged
    TrackFinished
    UserSkinChanged

End Enum

''' <summary>
''' Zones of the main window where a plug-in's GUI can be shown.
''' </summary>
Public Enum PluginZones

    MainForm = 0

End Enum

''' <summary>
''' Implicit values are DoNothing = 0, Disable = 1, Delete = 2.
''' </summary>
Public Enum LimitActions

    DoNothing
    Disable
    Delete


End Enum

Public Interface IPlugin

    ''' <summary>
    ''' The host passed in is the plugin's only handle back to the player and should be kept for
    ''' later calls.
    ''' </summary>
    Sub Initialize(Host As IHost) ' this subroutine will be called at program startup

    ReadOnly Property PluginName() As String

    ' Main Properties
    ReadOnly Property PluginTitle() As String
    ReadOnly Property PluginDescription() As String
    ReadOnly Property PluginVersion() As String

    ' Zone to display GUI
    ReadOnly Property PluginZone() As Integer

    ' Change event notification
    ReadOnly Property NotifyOnTrackChange() As Boolean
    ReadOnly Property NotifyOnUIChange() As Boolean
    ReadOnly Property NotifyOnPlaylistChange() As Boolean
    ''' <summary>
    ''' Describes whether the plugin has actions; AvailableActions supplies the list itself.
    ''' </summary>
    ReadOnly Property HasActions() As Boolean

    'Windows Control
    Sub ShowMain()
    Sub ShowConfig()
    Sub ShowAbout()

    'User Interface
    Function LoadGUI() As UserControl
    Sub ReloadLanguage()
    Sub ReloadCategories()
    Sub KeyDown(sender As Object, e As KeyEventArgs)

    ' Plugin Actions
    Function RunAction(ActionName As String, args() As String) As Boolean
    Function AvailableActions() As List(Of Events.EventAction)

    ' Tray notifications
    Sub TrackChanged(TrackData As TrackPlayer)
    Sub PlaylistChanged()
    Sub AutoDJStateChanged(newState As Boolean)
    Sub AssistedStateChanged(newState As Boolean)
    Sub InputStateChanged(newState As Boolean)

    ' Events Hooks
    Sub AddTrack2Plugin(trackID As Integer, TriggerOn As Long, Optional Position As Integer = -1)
    Sub AddTrack2Plugin(trackData As TrackPlayer, TriggerOn As Long, Optional Position As Integer = -1)

    ' Host state changes and program exit
    Sub StateChanged(Feature As Features, e As Object)
    Sub Closing()

End Interface
