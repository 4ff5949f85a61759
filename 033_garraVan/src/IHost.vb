' Defines the contract between the host player and its plug-ins: numbered button actions, numbered
' sound-card slots, and one interface that exposes host state as properties and host operations as
' methods. A plug-in receives an IHost through IPlugin.Initialize and calls back through it for
' playlist control, event running, window display, cart playback, database queries and settings
' files.
Imports System.Windows.Forms

''' <summary>
''' Each value is written out, so every action keeps its number even if members are reordered or new
''' ones are inserted.
''' </summary>
Public Enum ButtonActions

    MainPlay = 0
    MainPause = 1
    MainStop = 2
    MainStopWithFade = 3
    PlayFromIntro = 4
    PlayFromLoop = 5
    PlayFromOutro = 6
    Restart = 7
    ToggleAutoDJ = 8
    ToggleAssisted = 9
    TooglePauseEvents = 10
    ToggleInput = 11
    Mute = 12
    MainVolume = 13
    MainTrackVolume = 14

End Enum

Public Enum SoundCards

    Main = 0
    Monitor = 1
    Sweeper = 2
    VT = 3
    Carts = 4
    Aux1 = 5
    Aux2 = 6
    Aux3 = 7
    Aux4 = 8
    Aux5 = 9
    Input = 10

    ' The same cards under the names that callers use
    Cue = Monitor
    ''' <summary>
    ''' Aliases share their target's value, so SoundCards.Preview = SoundCards.Monitor is True, and
    ''' [Enum].GetName for 1 may return any of the names bound to it.
    ''' </summary>
    Preview = Monitor
    Voice = VT
    VoiceTracker = VT
    Aux = Aux1

End Enum

Public Interface IHost

#Region "Variables"
    ' Host information
    ReadOnly Property ProgramName() As String
    ReadOnly Property ProgramAuthor() As String
    ReadOnly Property ProgramPath() As String
    ''' <summary>
    ''' dgv is passed ByRef, so the implementation may hand back a different grid object from the
    ''' one the caller passed in.
    ''' </summary>
    Function GetSongs(sql As String, ByRef dgv As DataGridView) As Integer
    Property MainAutoDJ As Boolean
    Property MainAssisted As Boolean
    Property UnmuteInput As Boolean
    Property PauseEvents As Boolean
    Property Playlist2FullScreen As Boolean
    ReadOnly Property SearchResults As Integer

    ' Playlist window
    WriteOnly Property ReloadZones() As Boolean

    ' Main window title
    Property titleMain() As String

    ' Track types
    Default ReadOnly Property GetTypeTitle(TrackType As Integer) As String
    ReadOnly Property GetTypeColor(TrackType As Integer) As Integer

    ' Sound Cards
    ReadOnly Property GetSoundCard(sc As SoundCards) As Integer()

    ' Main Volume
    Property MainVolume() As Single
    Property MainTrackVolume() As Single
    Property MainMute() As Boolean

#End Region

#Region "Playlist functions"
    ' Main Playlist Controls
    Sub PlayPlaylistTrack(trackNumber As Integer, WithFade As Boolean)
    ''' <summary>
    ''' Through this interface these playback switches can only be set and never read back; Pause is
    ''' the only one of them that can also be read.
    ''' </summary>
    WriteOnly Property PlayFromIntro As Boolean
    WriteOnly Property PlayFromLoop As Boolean
    WriteOnly Property PlayFromOutro As Boolean
    WriteOnly Property RestartTrack As Boolean
    Property Pause As Boolean
    WriteOnly Property StopPlaying As Boolean
    WriteOnly Property StopPlayingWithoutFade As Boolean
    WriteOnly Property UpdatePlaylist As Boolean
    ''' <summary>
    ''' A track can be added by its ID or as a ready TrackPlayer; omitting playlistPosition passes
    ''' 0.
    ''' </summary>
    Sub Add2Playlist(trackID As Integer, Optional playlistPosition As Integer = 0)
    Sub Add2Playlist(trackData As TrackPlayer, Optional playlistPosition As Integer = 0)
    Sub DeleteFromPlaylist(trackNumber As Integer)
    Property MainPlaylist() As List(Of TrackPlayer)
    WriteOnly Property ClearPlaylist As Boolean
    ReadOnly Property QueueCount As Integer
    ''' <summary>
    ''' A playlist can be added by ID or by file path, and here the position must always be given.
    ''' </summary>
    Function AddPlaylist(PlaylistID As Integer, PlaylistPosition As Integer) As Boolean
    Function AddPlaylist(PlaylistPath As String, PlaylistPosition As Integer) As Boolean
    ''' <summary>
    ''' Imports one TrackPlayer, one path or many paths; subcatID and genreID are 0 when omitted.
    ''' </summary>
    Function ImportFile(FileData As TrackPlayer) As Integer
    Function ImportFile(FilePath As String, fromURL As Boolean, Optional subcatID As Integer = 0, Optional genreID As Integer = 0) As Integer
    Function ImportFile(filePaths() As String, fromURL As Boolean, Optional subcatID As Integer = 0, Optional genreID As Integer = 0) As Integer
    ReadOnly Property NowPlayingHandle() As Integer
    ReadOnly Property RemainingTime() As Double
    Property TrackLoop As Boolean
    Property Record As Boolean
#End Region

#Region "Events functions"
    ' Event Properties
    WriteOnly Property RefreshEvents As Boolean
    Function RunEvent(eventID As Integer) As Boolean
#End Region

#Region "Main window functions"
    ' Windows Management
    Sub ShowTracksWindow(plugName As String, trackType As Integer, maxTrackDuration As Double, Optional Position As Integer = -1)
    ''' <summary>
    ''' Position defaults to -1 in these window calls, unlike the 0 default of Add2Playlist.
    ''' </summary>
    Sub ShowTrackDetails(trackData As TrackPlayer, RefreshPlaylist As Boolean, Optional Position As Integer = -1)
    Sub ShowTrackEditor(trackData As TrackPlayer, PluginName As String, Optional Position As Integer = -1)
    Sub ShowImportFolder()
    Sub ShowCategoriesEditor()
    Sub ShowTrackDetailsWindow(TrackData As TrackPlayer)
    WriteOnly Property RefreshGUI As Boolean
    WriteOnly Property ReloadCategories As Boolean
#End Region

#Region "Plugin functions"
    'Actions
    Function GetPluginActions() As List(Of Events.EventAction)
    ''' <summary>
    ''' Omitting args passes Nothing, not an empty array, so the receiving code gets no array at
    ''' all.
    ''' </summary>
    Sub RunPluginAction(EventItem As Events.EventAction, Optional args() As String = Nothing)

    'Cart Player
    Sub PlayCartByNumber(cartNumber As Integer)
    WriteOnly Property CartsChanged As Boolean
    WriteOnly Property CartStarted As Integer
    Function UpdateHistory(Track As SongData) As Boolean

    'Balloons
    Sub ShowBaloon(iTitle As String, iMessage As String, iDuration As Integer)
    Sub DebugAddLine(entry As String)

#End Region

#Region "Common functions"
    'MySql
    Function MysqlQuery(query As String, ByRef ds As DataSet) As Integer
    Function MysqlInsert(query As String) As Integer

    'File Management
    Function SaveSetting(FileName As String, Key As String, Value As String) As Boolean
    ''' <summary>
    ''' When defaultValue is omitted the string "0" is passed, not Nothing.
    ''' </summary>
    Function GetSetting(FileName As String, Key As String, Optional defaultValue As String = "0") As String
#End Region

End Interface
