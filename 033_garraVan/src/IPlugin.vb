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

End Interface
