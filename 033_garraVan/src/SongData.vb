''' <summary>
''' Mutable record of one track's library data, tags, cue points and live playback state. Apart from
''' PlayerID, setters store values exactly as given, and nothing checks fields against each other.
''' </summary>
Public Class SongData
    ''' <summary>
    ''' Starts at 0, and because the PlayerID setter drops 0, a reading of 0 means no nonzero player
    ''' ID has been assigned since this record was created.
    ''' </summary>
    Private xPlayerID As Integer = 0
    ''' <summary>
    ''' Unlike xPlayerID, this field can be set back to 0 or to a negative number through its
    ''' property.
    ''' </summary>
    Private xID As Integer = 0
    ''' <summary>
    ''' Path starts as an empty string rather than Nothing, but the setter stores Nothing if given
    ''' it, so readers cannot count on a non-null string.
    ''' </summary>
    Private xPath As String = ""
    Private xEnabled As Boolean = False
    ''' <summary>
    ''' These three dates have no initializer and so start at DateTime.MinValue.
    ''' </summary>
    Private xDatePlayed As DateTime
    ''' <summary>
    ''' ArtistPlayed is kept apart from DatePlayed, and setting either leaves the other unchanged.
    ''' </summary>
    Private xArtistPlayed As DateTime
    ''' <summary>
    ''' DateRequested is not tied to RequestUser or RequestMessage, so clearing those leaves this
    ''' date as it was.
    ''' </summary>
    Private xDateRequested As DateTime
    ''' <summary>
    ''' Play count, play limit and limit action are only stored here; nothing in this class enforces
    ''' the limit.
    ''' </summary>
    Private xCountPlayed As Integer = 0
    ''' <summary>
    ''' PlayLimit and LimitAction are plain Integers, so negative values are stored as given.
    ''' </summary>
    Private xPlayLimit As Integer = 0
    Private xLimitAction As Integer = 0
    ''' <summary>
    ''' Start and end dates both default to the same fixed moment.
    ''' </summary>
    Private xStartDate As DateTime = DateTime.ParseExact("2002-01-01 00:00:01", "yyyy-MM-dd HH:mm:ss", Nothing)
    ''' <summary>
    ''' The initializer runs ParseExact once for each new instance. Nothing as the provider means
    ''' the current culture's format settings are used, and the result has DateTimeKind.Unspecified.
    ''' </summary>
    Private xEndDate As DateTime = DateTime.ParseExact("2002-01-01 00:00:01", "yyyy-MM-dd HH:mm:ss", Nothing)
    ''' <summary>
    ''' A new record counts as music until TrackType is set.
    ''' </summary>
    Private xTrackType As Tracks.TrackTypes = Tracks.TrackTypes.Music
    ''' <summary>
    ''' IDSubcat and IDGenre start at 0 and are stored without any lookup, so nothing here checks
    ''' that they refer to anything.
    ''' </summary>
    Private xIDSubcat As Integer = 0
    Private xIDGenre As Integer = 0
    ''' <summary>
    ''' Weight is a Decimal, so a value such as 0.1 is kept exactly rather than as a binary
    ''' fraction.
    ''' </summary>
    Private xWeight As Decimal = 0
    ''' <summary>
    ''' Duration is in seconds where ProcessVariables reads it: 215.4 is rounded to 215 for
    ''' $durationinSeconds$ and gives 215400 for $durationinMilliseconds$.
    ''' </summary>
    Private xDuration As Double = 0
    ''' <summary>
    ''' Kept as one string beside the separate cue properties. It is not parsed here, so it can
    ''' disagree with them.
    ''' </summary>
    Private xCueTimes As String = ""
    ''' <summary>
    ''' FadeType is an Integer code, and its setter does no range check.
    ''' </summary>
    Private xFadeType As Integer = 0

    ''' <summary>
    ''' All tag strings start as empty strings rather than Nothing, but their setters keep whatever
    ''' is passed, including Nothing.
    ''' </summary>
    Private xArtist As String = ""
    Private xTitle As String = ""
    Private xAlbum As String = ""
    Private xComposer As String = ""
    Private xOriginalArtist As String = ""
    ''' <summary>
    ''' Year is text and is inserted into templates exactly as stored.
    ''' </summary>
    Private xYear As String = ""
    ''' <summary>
    ''' TrackNo and DiscNo are Integers starting at 0, while Year is text, and nothing checks that a
    ''' track or disc number is positive.
    ''' </summary>
    Private xTrackNo As Integer = 0
    Private xDiscNo As Integer = 0
    Private xPublisher As String = ""
    Private xCopyright As String = ""
    ''' <summary>
    ''' The ISRC is free text, with no length or character check.
    ''' </summary>
    Private xIsrc As String = ""
    ''' <summary>
    ''' BPM is a Double, so a fractional tempo such as 120.5 is kept.
    ''' </summary>
    Private xBPM As Double = 0
    Private xComments As String = ""

    ''' <summary>
    ''' Sweepers, AlbumArt and BuyLink are stored as given, and nothing here parses or checks them.
    ''' </summary>
    Private xSweepers As String = ""
    Private xAlbumArt As String = ""
    Private xBuyLink As String = ""

    ''' <summary>
    ''' Each cue point has a Double form here and a Long form (the b-prefixed fields below). Setting
    ''' one never updates the other, so callers must keep both in step.
    ''' </summary>
    Private xcueStart As Double = 0
    ''' <summary>
    ''' All seven Double cue points start at 0, so on a fresh record the start, intro, loop, outro,
    ''' next and end points all coincide.
    ''' </summary>
    Private xcueIntro As Double = 0
    Private xcueLoopIn As Double = 0
    Private xcueLoopOut As Double = 0
    Private xcueOutro As Double = 0
    Private xcueNext As Double = 0
    Private xcueEnd As Double = 0

    ''' <summary>
    ''' Hook points are public fields with no property wrapper. HasHooks is not derived from them
    ''' and must be set on its own.
    ''' </summary>
    Public cueHookIN As Double = 0
    Public cueHookOut As Double = 0

    ''' <summary>
    ''' Long twins of the two hook points. Because they are public fields, they are written directly
    ''' with no setter in between.
    ''' </summary>
    Public bcueHookIN As Long = 0
    Public bcueHookOut As Long = 0

    Public HasHooks As Boolean = False

    Private xbCueStart As Long = 0
    Private xbCueIntro As Long = 0
    Private xbCueLoopIn As Long = 0
    Private xbCueLoopOut As Long = 0
    Private xbCueOutro As Long = 0
    Private xbCueNext As Long = 0
    Private xbCueEnd As Long = 0
    ''' <summary>
    ''' xbCueDuration has no Double twin and is stored apart from xDuration, so it need not agree
    ''' with Duration or with bCueEnd minus bCueStart.
    ''' </summary>
    Private xbCueDuration As Long = 0
    ''' <summary>
    ''' FadeIn and FadeOut are Doubles that start at 0 and are not tied to FadeType.
    ''' </summary>
    Private xFadeIn As Double = 0
    Private xFadeOut As Double = 0
    ''' <summary>
    ''' Defaults to 1, unlike the other numeric settings, which start at 0.
    ''' </summary>
    Private xHighPrecision As Integer = 1

    ''' <summary>
    ''' The sw fields hold an ID, a name, a play value and a first flag, and none of them is cleared
    ''' when another changes.
    ''' </summary>
    Private xswID As Integer = 0
    Private xswName As String = ""
    ''' <summary>
    ''' swPlay and swFirst have no initializer and start at 0 and False.
    ''' </summary>
    Private xswPlay As Long
    Private xswFirst As Boolean

    ''' <summary>
    ''' vtID, vtName and vtPlay follow the same pattern as the sw group, except for vtPlay's -100
    ''' default.
    ''' </summary>
    Private xvtID As Integer = 0
    Private xvtName As String = ""
    ''' <summary>
    ''' Defaults to -100 rather than 0, so a fresh record differs from one where vtPlay was set to
    ''' 0.
    ''' </summary>
    Private xvtPlay As Long = -100

    ''' <summary>
    ''' WithLoop is a flag of its own. It does not follow from cueLoopIn or cueLoopOut being set,
    ''' and it does not change them.
    ''' </summary>
    Private xWithLoop As Boolean = False

    ''' <summary>
    ''' Position, elapsed and remaining time are separate values. None is recalculated when another
    ''' changes.
    ''' </summary>
    Private xbPosition As Long = 0
    Private xElapsed As Double = 0
    Private xPosition As Double = 0
    Private xRemaining As Double = 0
    ''' <summary>
    ''' PlayOnMainMixer starts False and is independent of PlayerID.
    ''' </summary>
    Private xPlayOnMainMixer As Boolean = False

    ''' <summary>
    ''' Overlay and podcast markers are Integers, not Booleans, so values other than 0 and 1 are
    ''' stored unchanged.
    ''' </summary>
    Private xisOverlay As Integer = 0
    Private xisPodcast As Integer = 0

    ''' <summary>
    ''' Request user and message go into templates without any filtering here.
    ''' </summary>
    Private xRequestUser As String = ""
    Private xRequestMessage As String = ""

    ''' <summary>
    ''' AutoFree and AutoStop both start False, and either can be True while the other is False or
    ''' True.
    ''' </summary>
    Private xAutoFree As Boolean = False
    Private xAutoStop As Boolean = False


    ' Performer Info
    Public Property PlayerID As Integer
        Get
            ' Reads 0 until a nonzero ID has been set.
            Return xPlayerID
        End Get
        Set(ByVal value As Integer)
            ' A value of 0 is ignored, so once a nonzero player ID is set it cannot be reset to 0
            ' through this property.
            If value <> 0 Then
                xPlayerID = value
            End If
        End Set
    End Property

    Public Property ID As Integer
        Get
            Return xID
        End Get
        Set(ByVal value As Integer)
            ' Stores any value, including 0, and a later PlayerID change does not touch it.
            xID = value
        End Set
    End Property

    Public Property Path As String
        Get
            Return xPath
        End Get
        Set(ByVal value As String)
            ' No trimming, normalization or file check happens here.
            xPath = value
        End Set
    End Property

    Public Property Enabled As Boolean
        Get
            Return xEnabled
        End Get
        Set(ByVal value As Boolean)
            xEnabled = value
        End Set
    End Property

    Public Property DatePlayed As DateTime
        Get
            Return xDatePlayed
        End Get
        Set(ByVal value As DateTime)
            ' The value keeps its DateTimeKind, and no conversion between local time and UTC is
            ' done.
            xDatePlayed = value
        End Set
    End Property

    Public Property ArtistPlayed As DateTime
        Get
            Return xArtistPlayed
        End Get
        Set(ByVal value As DateTime)
            xArtistPlayed = value
        End Set
    End Property

    Public Property DateRequested As DateTime
        Get
            Return xDateRequested
        End Get
        Set(ByVal value As DateTime)
            xDateRequested = value
        End Set
    End Property

    Public Property CountPlayed As Integer
        Get
            Return xCountPlayed
        End Get
        Set(ByVal value As Integer)
            ' Nothing here increments the count, so recording a play means assigning the new
            ' total, for example reading 4 and writing 5.
            xCountPlayed = value
        End Set
    End Property

    Public Property PlayLimit As Integer
        Get
            Return xPlayLimit
        End Get
        Set(ByVal value As Integer)
            xPlayLimit = value
        End Set
    End Property

    Public Property LimitAction As Integer
        Get
            Return xLimitAction
        End Get
        Set(ByVal value As Integer)
            xLimitAction = value
        End Set
    End Property

    Public Property StartDate As DateTime
        Get
            Return xStartDate
        End Get
        Set(ByVal value As DateTime)
            ' No check keeps StartDate before EndDate, so a StartDate later than EndDate is stored
            ' as given.
            xStartDate = value
        End Set
    End Property

    Public Property EndDate As DateTime
        Get
            Return xEndDate
        End Get
        Set(ByVal value As DateTime)
            xEndDate = value
        End Set
    End Property

    Public Property TrackType As Tracks.TrackTypes
        Get
            Return xTrackType
        End Get
        Set(ByVal value As Tracks.TrackTypes)
            ' A value cast from an Integer that matches no named TrackTypes member is still
            ' stored, because .NET enums do not check membership on assignment.
            xTrackType = value
        End Set
    End Property

    Public Property IDSubcat As Integer
        Get
            Return xIDSubcat
        End Get
        Set(ByVal value As Integer)
            xIDSubcat = value
        End Set
    End Property

    Public Property IDGenre As Integer
        Get
            Return xIDGenre
        End Get
        Set(ByVal value As Integer)
            xIDGenre = value
        End Set
    End Property

    Public Property Weight As Decimal
        Get
            Return xWeight
        End Get
        Set(ByVal value As Decimal)
            ' Negative weights are accepted.
            xWeight = value
        End Set
    End Property

    Public Property Duration As Double
        Get
            Return xDuration
        End Get
        Set(ByVal value As Double)
            ' Negative, zero or NaN durations are stored unchanged, and the cue points are not
            ' rescaled to fit.
            xDuration = value
        End Set
    End Property

    Public Property CueTimes As String
        Get
            Return xCueTimes
        End Get
        Set(ByVal value As String)
            ' Assigning CueTimes leaves every cue property as it was, and assigning a cue property
            ' does not rewrite this string.
            xCueTimes = value
        End Set
    End Property

    Public Property FadeType As Integer
        Get
            Return xFadeType
        End Get
        Set(ByVal value As Integer)
            xFadeType = value
        End Set
    End Property

    ' Musical Info
    Public Property Artist As String
        Get
            Return xArtist
        End Get
        Set(ByVal value As String)
            ' Any text is stored as given, including Nothing and leading or trailing spaces.
            xArtist = value
        End Set
    End Property

    Public Property Title As String
        Get
            Return xTitle
        End Get
        Set(ByVal value As String)
            xTitle = value
        End Set
    End Property

    Public Property Album As String
        Get
            Return xAlbum
        End Get
        Set(ByVal value As String)
            xAlbum = value
        End Set
    End Property

    Public Property Composer As String
        Get
            Return xComposer
        End Get
        Set(ByVal value As String)
            xComposer = value
        End Set
    End Property

    Public Property OriginalArtist As String
        Get
            Return xOriginalArtist
        End Get
        Set(ByVal value As String)
            xOriginalArtist = value
        End Set
    End Property

    Public Property Year As String
        Get
            Return xYear
        End Get
        Set(ByVal value As String)
            xYear = value
        End Set
    End Property

    Public Property TrackNo As Integer
        Get
            Return xTrackNo
        End Get
        Set(ByVal value As Integer)
            ' Zero and negative numbers are stored as given.
            xTrackNo = value
        End Set
    End Property

    Public Property DiscNo As Integer
        Get
            Return xDiscNo
        End Get
        Set(ByVal value As Integer)
            xDiscNo = value
        End Set
    End Property

    Public Property Publisher As String
        Get
            Return xPublisher
        End Get
        Set(ByVal value As String)
            xPublisher = value
        End Set
    End Property

    Public Property Copyright As String
        Get
            Return xCopyright
        End Get
        Set(ByVal value As String)
            xCopyright = value
        End Set
    End Property

    Public Property Isrc As String
        Get
            Return xIsrc
        End Get
        Set(ByVal value As String)
            ' No ISRC format check is made, and any string is kept.
            xIsrc = value
        End Set
    End Property

    Public Property BPM As Double
        Get
            Return xBPM
        End Get
        Set(ByVal value As Double)
            xBPM = value
        End Set
    End Property

    Public Property Comments As String
        Get
            Return xComments
        End Get
        Set(ByVal value As String)
            xComments = value
        End Set
    End Property

    ' Additional Info
    Public Property Sweepers As String
        Get
            Return xSweepers
        End Get
        Set(ByVal value As String)
            xSweepers = value
        End Set
    End Property

    Public Property AlbumArt As String
        Get
            Return xAlbumArt
        End Get
        Set(ByVal value As String)
            xAlbumArt = value
        End Set
    End Property

    Public Property BuyLink As String
        Get
            Return xBuyLink
        End Get
        Set(ByVal value As String)
            xBuyLink = value
        End Set
    End Property

    ' Cue Times
    Public Property cueStart As Double
        Get
            Return xcueStart
        End Get
        Set(ByVal value As Double)
            ' None of the cue setters checks order, so cueStart 10 and cueIntro 5 are both stored
            ' even though the intro then falls before the start.
            xcueStart = value
        End Set
    End Property

    Public Property cueIntro As Double
        Get
            Return xcueIntro
        End Get
        Set(ByVal value As Double)
            xcueIntro = value
        End Set
    End Property

    Public Property cueLoopIn As Double
        Get
            Return xcueLoopIn
        End Get
        Set(ByVal value As Double)
            xcueLoopIn = value
        End Set
    End Property

    Public Property cueLoopOut As Double
        Get
            Return xcueLoopOut
        End Get
        Set(ByVal value As Double)
            xcueLoopOut = value
        End Set
    End Property

    Public Property cueOutro As Double
        Get
            Return xcueOutro
        End Get
        Set(ByVal value As Double)
            xcueOutro = value
        End Set
    End Property

    Public Property cueNext As Double
        Get
            Return xcueNext
        End Get
        Set(ByVal value As Double)
            xcueNext = value
        End Set
    End Property

    Public Property cueEnd As Double
        Get
            Return xcueEnd
        End Get
        Set(ByVal value As Double)
            xcueEnd = value
        End Set
    End Property

    Public Property bCueStart As Long
        Get
            Return xbCueStart
        End Get
        Set(ByVal value As Long)
            ' Setting bCueStart to 44100 on a fresh record leaves cueStart at 0, so the two forms
            ' disagree until cueStart is also assigned.
            xbCueStart = value
        End Set
    End Property

    Public Property bCueIntro As Long
        Get
            Return xbCueIntro
        End Get
        Set(ByVal value As Long)
            xbCueIntro = value
        End Set
    End Property

    Public Property bCueLoopIn As Long
        Get
            Return xbCueLoopIn
        End Get
        Set(ByVal value As Long)
            xbCueLoopIn = value
        End Set
    End Property

    Public Property bCueLoopOut As Long
        Get
            Return xbCueLoopOut
        End Get
        Set(ByVal value As Long)
            xbCueLoopOut = value
        End Set
    End Property

    Public Property bCueOutro As Long
        Get
            Return xbCueOutro
        End Get
        Set(ByVal value As Long)
            xbCueOutro = value
        End Set
    End Property

    Public Property bCueNext As Long
        Get
            Return xbCueNext
        End Get
        Set(ByVal value As Long)
            xbCueNext = value
        End Set
    End Property

    Public Property bCueEnd As Long
        Get
            Return xbCueEnd
        End Get
        Set(ByVal value As Long)
            xbCueEnd = value
        End Set
    End Property

    Public Property bCueDuration As Long
        Get
            Return xbCueDuration
        End Get
        Set(ByVal value As Long)
            ' This value is not computed. With bCueStart 100 and bCueEnd 900 it stays at its old
            ' value, not 800, until a caller assigns it.
            xbCueDuration = value
        End Set
    End Property

    Public Property FadeIn As Double
        Get
            Return xFadeIn
        End Get
        Set(ByVal value As Double)
            xFadeIn = value
        End Set
    End Property

    Public Property FadeOut As Double
        Get
            Return xFadeOut
        End Get
        Set(ByVal value As Double)
            xFadeOut = value
        End Set
    End Property

    Public Property HighPrecision As Integer
        Get
            Return xHighPrecision
        End Get
        Set(ByVal value As Integer)
            ' Any Integer is stored, and the default of 1 stays until a caller overwrites it.
            xHighPrecision = value
        End Set
    End Property

    Public Property swID As Integer
        Get
            Return xswID
        End Get
        Set(ByVal value As Integer)
            xswID = value
        End Set
    End Property

    Public Property swName As String
        Get
            Return xswName
        End Get
        Set(ByVal value As String)
            xswName = value
        End Set
    End Property

    Public Property swPlay As Long
        Get
            Return xswPlay
        End Get
        Set(ByVal value As Long)
            ' swPlay starts at 0, so unlike vtPlay it has no default that differs from an assigned
            ' 0.
            xswPlay = value
        End Set
    End Property

    Public Property swFirst As Boolean
        Get
            Return xswFirst
        End Get
        Set(ByVal value As Boolean)
            xswFirst = value
        End Set
    End Property

    Public Property vtID As Integer
        Get
            Return xvtID
        End Get
        Set(ByVal value As Integer)
            xvtID = value
        End Set
    End Property

    Public Property vtName As String
        Get
            Return xvtName
        End Get
        Set(ByVal value As String)
            xvtName = value
        End Set
    End Property

    Public Property vtPlay As Long
        Get
            Return xvtPlay
        End Get
        Set(ByVal value As Long)
            ' Assigning -100 makes the record look unset again, since that is also the starting
            ' value.
            xvtPlay = value
        End Set
    End Property

    Public Property WithLoop As Boolean
        Get
            Return xWithLoop
        End Get
        Set(ByVal value As Boolean)
            ' Changing WithLoop does not alter cueLoopIn, cueLoopOut or their Long twins.
            xWithLoop = value
        End Set
    End Property

    Public Property bPosition As Long
        Get
            Return xbPosition
        End Get
        Set(ByVal value As Long)
            ' This is the Long form of Position, and setting one does not move the other.
            xbPosition = value
        End Set
    End Property

    Public Property Elapsed As Double
        Get
            Return xElapsed
        End Get
        Set(ByVal value As Double)
            xElapsed = value
        End Set
    End Property

    Public Property Position As Double
        Get
            Return xPosition
        End Get
        Set(ByVal value As Double)
            xPosition = value
        End Set
    End Property

    Public Property Remaining As Double
        Get
            Return xRemaining
        End Get
        Set(ByVal value As Double)
            ' With Duration 215 and Position set to 30, Remaining keeps its old value rather than
            ' becoming 185 until a caller assigns it.
            xRemaining = value
        End Set
    End Property

    Public Property PlayOnMainMixer As Boolean
        Get
            Return xPlayOnMainMixer
        End Get
        Set(ByVal value As Boolean)
            xPlayOnMainMixer = value
        End Set
    End Property

    Public Property isOverlay As Integer
        Get
            Return xisOverlay
        End Get
        Set(ByVal value As Integer)
            xisOverlay = value
        End Set
    End Property

    Public Property isPodcast As Integer
        Get
            Return xisPodcast
        End Get
        Set(ByVal value As Integer)
            xisPodcast = value
        End Set
    End Property

    Public Property RequestUser As String
        Get
            Return xRequestUser
        End Get
        Set(ByVal value As String)
            ' The user name is kept exactly as given, including Nothing.
            xRequestUser = value
        End Set
    End Property

    Public Property RequestMessage As String
        Get
            Return xRequestMessage
        End Get
        Set(ByVal value As String)
            ' Setting the message does not set DateRequested.
            xRequestMessage = value
        End Set
    End Property

    Public Property AutoFree As Boolean
        Get
            Return xAutoFree
        End Get
        Set(ByVal value As Boolean)
            ' AutoFree is not cleared by AutoStop, and AutoStop is not cleared by AutoFree, so
            ' both can be True at once.
            xAutoFree = value
        End Set
    End Property

    ''' <summary>
    ''' Builds the text from the Artist and Title properties with a spaced hyphen between them, so
    ''' artist "A" and title "B" give "A - B". Path and ID play no part.
    ''' </summary>
    Public Overrides Function ToString() As String
        ' The separator is always present. With an empty artist and title this gives " - ", and a
        ' Nothing artist or title is joined as empty text.
        Return Artist & " - " & Title
    End Function

    ''' <summary>
    ''' The setter omits ByVal, which is Visual Basic's default, so this property behaves like the
    ''' other flags.
    ''' </summary>
    Public Property AutoStop As Boolean
        Get
            Return xAutoStop
        End Get
        Set(value As Boolean)
            xAutoStop = value
        End Set
    End Property

End Class
