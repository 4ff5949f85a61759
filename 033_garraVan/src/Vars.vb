''' <summary>
''' Process-wide settings shared by the host and every plugin. Nothing here locks, so reads and
''' writes from different threads are not coordinated.
''' </summary>
Public Module Vars
    Public IsDorneLio As Boolean = True
    Public DebugOn As Boolean = False

    Public MainMixer As Integer = 0
    ''' <summary>
    ''' Single with a default of 1.0F, the same type as IHost.MainVolume and IHost.MainTrackVolume,
    ''' so values pass between them without conversion.
    ''' </summary>
    Public _mainVolume As Single = 1.0F
    Public _mainTrackVolume As Single = 1.0F

    ''' <summary>
    ''' These have no initializer and stay Nothing until assigned.
    ''' </summary>
    Public db_Server As String
    Public db_Name As String
    Public db_User As String
    Public db_Pass As String
    Public lastdb_update As String
    Public ProgramPriority As Integer = 2 'Normal

    ''' <summary>
    ''' Lists are created when the module loads, so they are never Nothing unless a caller reassigns
    ''' them.
    ''' </summary>
    Public ShortcutsList As New List(Of Shortcuts.ShortCutItem)

    ' Main Window variables
    Public StationName As String = ""
    Public StationSlogan As String = ""

    ''' <summary>
    ''' Arrays are reference types, so assigning one of these to another variable aliases it and
    ''' changes through either show in both.
    ''' </summary>
    Public sc_main() As Integer = {1, 0}
    Public sc_cue() As Integer = {1, 0}
    Public sc_sweeper() As Integer = {1, 0}
    Public sc_vt() As Integer = {1, 0}
    Public sc_carts() As Integer = {1, 0}
    Public sc_aux1() As Integer = {1, 0}
    Public sc_aux2() As Integer = {1, 0}
    Public sc_aux3() As Integer = {1, 0}
    Public sc_aux4() As Integer = {1, 0}
    Public sc_aux5() As Integer = {1, 0}
    Public sc_input() As Integer = {-100, -100}

    Public InputFadeIn As Double = 0.0
    Public InputFadeOut As Double = 2500.0
    Public in_Fade2Input As Boolean = False

    Public vol_onsweeper As Integer = 2
    Public vol_overlay As Integer = 2
    Public vol_vt As Integer = 2

    Public ColorPlayed As Integer = 0
    Public ColorDisabled As Integer = 0
    Public EnableLineInTitle As Boolean = False
    Public LineInTitle As String = "LIVE!"

    'Audio settings
    Public dur_fadeout As Integer = 2500
    Public volume_out As Integer = 50
    Public remove_silence As Boolean = True
    ''' <summary>
    ''' The defaults keep ThresholdEnd (-30) below ThresholdStart (-25), and ThresholdStart below
    ''' ThresholdNext (-15).
    ''' </summary>
    Public ThresholdStart As Integer = -25
    Public ThresholdNext As Integer = -15
    Public ThresholdEnd As Integer = -30

    'Clock settings
    Public full_clock As Boolean = False

    'Playlist settings
    Public SearchResult As Integer = 100
    Public AlwaysOnTop As Boolean = False
    Public Minimize2Tray As Boolean = True
    Public RotationID As Integer = 1
    Public RotationName As String = ""
    Public DateFormat As String = "dddd, d MMMM yyyy"
    Public AutoDJStart As Boolean = False
    Public AutoPlay As Boolean = False
    Public RepeatTrackInterval As Integer = 60
    Public RepeatArtistInteval As Integer = 60
    Public ArtistSeparation As Boolean = False
    ''' <summary>
    ''' This is Decimal while DefaultTrackPriority is Double, so arithmetic mixing them needs an
    ''' explicit conversion under Option Strict.
    ''' </summary>
    Public ReducePriorityBy As Decimal = 0
    Public ResetSubcategories As Boolean = False
    Public SweeperIntroOverride As Integer = 0
    Public SweeperOverrideFit As Boolean = False
    Public ShowInfoWindow As Boolean = True
    Public DefaultTrackPriority As Double = 50.0
    Public HighPlayedArtists As Boolean = False
    Public ShortcutButton1 As String = "---"
    Public ShortcutButton2 As String = "---"
    Public ShortcutButton3 As String = "---"
    Public ShortcutButton4 As String = "---"
    Public ShortcutButton5 As String = "---"

    ' Log settings
    Public LogActive As Boolean = False

    ' Layout customize
    Public RightZonesDivider As Integer = 194

    Public EnableArtwork As Boolean = False
    Public ArtworkPath As String = "C:\DorneLio\Album-Art"

    'Language
    Public AppplicationLanguage As String = "English (United States)"

    'History
    Public DAYS_2_KEEP_HISTORY As Integer = 0

    'Default Bass.net Variables
    Public BASS_CONFIG_BUFFER As Integer = 400
    Public BASS_CONFIG_REC_BUFFER As Integer = 2000
    Public BASS_CONFIG_MIXER_BUFFER As Integer = 1
    Public BASS_CONFIG_VISTA_TRUEPOS As Boolean = True

    Public SongsDataset As New DataSet
    Public SweepersCategory As Integer = 0
    Public CurentSubcategory As Integer = 0

    Public ServerOnline As Boolean = False
    Public ListenersNumber As Integer = 0

    Public AutoDJEnabled As Boolean = False
    Public AutoPlayEnabled As Boolean = False
    Public AddTrackAndSweeper As Boolean = False
    Public UnmuteInput As Boolean = False
    Public Assisted As Boolean = False

    ' Last updated Category and Genre
    Public DefaultSubcategory As Integer
    Public DefaultGenre As Integer

    ' Events management
    Public EventID As Integer = 0
    Public EventsList As New List(Of Events.eventData)

    Public TypesData As New List(Of Tracks.TrackTypesData)
    Public RotationItems As New List(Of Rotations.RotationData)

    Public PlayFormats As String

    ' Plugins control
    Public ActionList As New List(Of Events.EventAction)
    Public History As New List(Of TrackPlayer)

    ''' <summary>
    ''' Stays Nothing until the host assigns it. Any member access before then throws
    ''' NullReferenceException.
    ''' </summary>
    Public PluginHost As IHost = Nothing

    ' AutoDJ Settings
    Public preLoadTrack As Integer = 10
    Public stopFadeDuration As Integer = 1000
    Public LastUsedPath As String

End Module
