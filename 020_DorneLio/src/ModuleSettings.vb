''' <summary>
''' Holds application-wide settings as Friend fields that the rest of the program reads and assigns
''' directly, grouped into preferences, DJ features, clock, DSP, carts, rotations, events and
''' streams. Only AppLanguage is loaded here, through Settings.GetSetting when the module is first
''' used; the other fields keep their declared defaults until they are assigned elsewhere.
''' </summary>
Module ModuleSettings

    'Language
    Friend AppLanguage As String = Settings.GetSetting("Preferences", "AppLanguage")

    'Preferences
    Friend StationName As String
    Friend StationSlogan As String
    ''' <summary>
    ''' MysqlClass builds its connection strings from DbServer, DbName, DbUsername and DbPass, and
    ''' one of those strings is captured when each MysqlClass instance is created, so these must be
    ''' set first.
    ''' </summary>
    Friend DbServer As String
    Friend DbName As String
    Friend DbUsername As String
    Friend DbPass As String
    Friend AlwaysOnTop As Boolean
    Friend MinimizeTray As Boolean
    ''' <summary>
    ''' The soundcard indices start at -1 rather than 0 until a device is assigned.
    ''' </summary>
    Friend MainSoundcard As Integer = -1
    Friend SweeperSoundcard As Integer = -1
    Friend CueSoundcard As Integer = -1
    Friend MainSoundChannel As Integer
    Friend SweeperSoundChannel As Integer
    Friend CueSoundChannel As Integer
    Friend MixOverride As Single
    Friend FadeOutDur As Single = 4
    Friend SweeperPlayOverride As Single
    Friend SweeperSetVolume As Single
    Friend RemoveSilence As Boolean = True
    ''' <summary>
    ''' A bound of 9 gives ten bands, indexed 0 through 9.
    ''' </summary>
    Friend Equalizer(9) As Single
    Friend GenerateNowPlaying As Boolean
    Friend SearchResults As Single = 50
    Friend EventID As Single

    'DJ Features
    Friend AutoDJ As Boolean = True
    Friend AutoPlay As Boolean = True
    Friend TrackRepeat As Single = 60
    Friend ArtistRepeat As Single = 30
    Friend ReducePriority As Single

    'Clock
    Friend Clock24Format As Boolean
    Friend DateFormat As String

    'DSP
    Friend DSPChain As New ArrayList
    Friend dsp_AllPlugins As New ArrayList
    Friend fxDamp As Single
    Friend fxCompressor As Single

    'AutoStart
    Friend STARTThreshold As Single
    Friend ENDThreshold As Single

    'EQ
    Friend EqEnabled As Boolean

    'Carts
    Friend CartSet As String
    Friend TempCue As String
    Friend ROTpath As String
    Friend PlayFormats As String

    'Rotations
    Friend RotationItems As New ArrayList

    'Events
    Friend EventsList As New ArrayList

    'Streams
    Friend StreamTitle(6) As String

End Module
