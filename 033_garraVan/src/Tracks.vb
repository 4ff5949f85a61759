' Reads and writes track records in the MySQL `songs` table and turns them into BASS audio
' channels ready to play. LoadTrackInfo reads one row into a SongData and works out its cue points
' in seconds, either by parsing the stored "&key=value" cue string with SplitSongCue or by silence
' detection through SetCuePoints. CreateTrackHandle then opens a paused channel on the chosen
' output: a decode channel inside the shared MainMixer, or a standalone stream on its own device.
' It also converts every cue to byte offsets of that channel. GetFileInfo probes a file for
' duration, tags, artwork and a default cue string, and ImportTrack writes a SongData back to the
' table. GetSweeper, GetVoiceTrack and GetTrackFromCategory choose related tracks by
' least-recently-played order, and stamp `date_played` so later picks rotate.
Imports System.IO
Imports System.Globalization
Imports Un4seen.Bass
Imports Un4seen.Bass.AddOn
Imports Un4seen.Bass.AddOn.Mix

Public Class Tracks
    ''' <summary>
    ''' Sorts file paths by last write time, oldest first. GetNewestFile walks the sorted array
    ''' backwards, so it returns the most recently written file.
    ''' </summary>
    Private Class FileInfoComparer
        Implements System.Collections.IComparer

        ''' <summary>
        ''' Both arguments are taken as file paths through ToString and compared by
        ''' FileInfo.LastWriteTime, so Array.Sort puts the oldest first. A path that no longer
        ''' exists gets FileInfo's fixed placeholder time and sorts as oldest.
        ''' </summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer _
             Implements System.Collections.IComparer.Compare
            ' Compare the last write times of the two files.
            Dim fi1 As New System.IO.FileInfo(x.ToString)
            Dim fi2 As New System.IO.FileInfo(y.ToString())
            Return DateTime.Compare(fi1.LastWriteTime, fi2.LastWriteTime)
        End Function
    End Class
    Public Class TrackTypesData
        Public TypeName As String
        Public TypeColor As Integer
        Public TypeTitle As String
    End Class
    ''' <summary>
    ''' Track types
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum TrackTypes
        ''' <summary>
        ''' These numeric values are what ImportTrack writes into `song_type` and what LoadTrackInfo
        ''' reads back with CInt. GetSweeper filters on the literal '2' for sweepers, so renumbering
        ''' a member changes how stored rows load.
        ''' </summary>
        Music = 0
        Jingle = 1
        Sweeper = 2
        Voiceover = 3
        Commercial = 4
        InternetStream = 5
        Other = 6
        VDF = 7
        Podcast = 8
        Request = 9
        News = 10
        PlaylistEvent = 11
        FileByDate = 12
        NewestFromFolder = 13
        Teaser = 14
    End Enum
    Public Enum TrackFields
        Artist = 0
        Title = 1
        Album = 2
        Intro = 3
        Duration = 4
        Bpm = 5
        OriginalArtist = 6
        Composer = 7
        Year = 8
        Publisher = 9
        ID = 10
        Path = 11
        Enabled = 12
        Weight = 13
        TrackNo = 14
        DiscNo = 15
        DatePlayed = 16
        ArtistPlayed = 17
        Copyright = 18
        Isrc = 19
        AlbumArt = 20
        CountPlayed = 21
        StartDate = 22
        EndDate = 23
    End Enum

#Region "Shared Functions"


    ''' <summary>
    ''' Opens a paused audio channel for trackData on the output chosen by sndCard and fills in its
    ''' player fields. It relies on the cue seconds and HighPrecision that LoadTrackInfo sets, so it
    ''' runs after that call. It returns True only when PlayerID ends up non-zero. A missing local
    ''' file returns False straight away, before AutoFree or AutoStop are touched.
    ''' </summary>
    Public Shared Function CreateTrackHandle(ByRef trackData As SongData, ByVal sndCard As SoundCards, ByVal FreeOnStop As Boolean) As Boolean
        Dim _trackHandleOK As Boolean = True
        trackData.PlayerID = 0
        ' The -100 starting values are always replaced by the Select below, because its Case Else
        ' falls back to the main card's settings.
        Dim bassCardID As Integer = -100   'Selected Output Device (Bass Output ID)
        Dim bassCardFlag As BASSFlag = 0  'Selected Output Device (Bass Channel Speakers Assignment)
        Dim AudioEngine As Integer = -100  'Selected Audio Engine (Bass or Bass ASIO)
        Dim onCue As Boolean = False 'Playing on CUE?
        trackData.AutoFree = False
        ' Each card array holds the BASS output device at index 0 and the audio engine at index 1,
        ' as the declarations' own comments say. A card not listed here is treated as the main
        ' card.
        Select Case sndCard
            'Main Sound Card
            Case SoundCards.Main
                bassCardID = sc_main(0)
                AudioEngine = sc_main(1)
                bassCardFlag = SetSpeakers(sc_main(1))
            'Sweeper Sound Card
            Case SoundCards.Sweeper
                bassCardID = sc_sweeper(0)
                AudioEngine = sc_sweeper(1)
                bassCardFlag = SetSpeakers(sc_sweeper(1))
            Case SoundCards.Aux1
                bassCardID = sc_aux1(0)
                AudioEngine = sc_aux1(1)
                bassCardFlag = SetSpeakers(sc_aux1(1))
            Case SoundCards.Aux2
                bassCardID = sc_aux2(0)
                AudioEngine = sc_aux2(1)
                bassCardFlag = SetSpeakers(sc_aux2(1))
            Case SoundCards.Aux3
                bassCardID = sc_aux3(0)
                AudioEngine = sc_aux3(1)
                bassCardFlag = SetSpeakers(sc_aux3(1))
            Case SoundCards.Aux4
                bassCardID = sc_aux4(0)
                AudioEngine = sc_aux4(1)
                bassCardFlag = SetSpeakers(sc_aux4(1))
            Case SoundCards.Aux5
                bassCardID = sc_aux5(0)
                AudioEngine = sc_aux5(1)
                bassCardFlag = SetSpeakers(sc_aux5(1))
            'Monitor/Cue
            Case SoundCards.Monitor
                bassCardID = sc_cue(0)
                AudioEngine = sc_cue(1)
                bassCardFlag = SetSpeakers(sc_cue(1))
                ' Only the monitor card sets onCue. This keeps a cue preview off the main mixer
                ' even when the monitor card uses the same device and engine as the main card.
                onCue = True
            Case SoundCards.Carts
                bassCardID = sc_carts(0)
                AudioEngine = sc_carts(1)
                bassCardFlag = SetSpeakers(sc_carts(1))
            Case SoundCards.VT
                bassCardID = sc_vt(0)
                AudioEngine = sc_vt(1)
                bassCardFlag = SetSpeakers(sc_vt(1))
            Case Else
                bassCardID = sc_main(0)
                AudioEngine = sc_main(1)
                bassCardFlag = SetSpeakers(sc_main(1))
        End Select
       
        ' The mixer decision compares device and engine values, not the card enum. Any card set up
        ' exactly like the main card is routed through MainMixer too, unless it is the monitor
        ' card. Example: Aux1 with the main card's device index and engine gives PlayOnMainMixer =
        ' True.
        If bassCardID = sc_main(0) And AudioEngine = sc_main(1) And Not onCue Then
            trackData.PlayOnMainMixer = True
        Else
            trackData.PlayOnMainMixer = False
        End If


        Select Case trackData.TrackType
            Case TrackTypes.InternetStream 'Internet Stream
                ' On the main-mixer route the URL stream is created as a decode channel, so it
                ' makes no sound on its own. It is added to MainMixer with BASS_MIXER_BUFFER and
                ' paused inside the mixer, so playback starts later by unpausing it there.
                Dim tagsInfo As Tags.TAG_INFO = Nothing
                If bassCardID = sc_main(0) And sc_main(1) = AudioEngine And Not onCue Then
                    If Bass.BASS_SetDevice(bassCardID) Then
                        trackData.PlayerID = Bass.BASS_StreamCreateURL(trackData.Path, 0, BASSFlag.BASS_STREAM_DECODE, Nothing, IntPtr.Zero)
                        If trackData.PlayerID <> 0 Then
                            ' The device is selected again before each following BASS call, so
                            ' these calls run with the chosen device current.
                            Bass.BASS_SetDevice(bassCardID)
                            If BassMix.BASS_Mixer_StreamAddChannel(MainMixer, trackData.PlayerID, BASSFlag.BASS_MIXER_BUFFER) Then
                                Bass.BASS_SetDevice(bassCardID)
                                BassMix.BASS_Mixer_ChannelPause(trackData.PlayerID)
                            End If
                        Else
                            ' When stream creation fails, BASS's error code is logged with the
                            ' path. PlayerID stays 0, so the function returns False at the end.
                            LogMe("Handle Error 01: " & Bass.BASS_ErrorGetCode.ToString & "! File: " & trackData.Path, True)
                        End If
                    End If
                Else
                    ' Off the main mixer the stream plays straight on the selected device, with
                    ' the card's speaker-assignment flags added.
                    If Bass.BASS_SetDevice(bassCardID) Then
                        trackData.PlayerID = Bass.BASS_StreamCreateURL(trackData.Path, 0, bassCardFlag Or BASSFlag.BASS_DEFAULT, Nothing, IntPtr.Zero)
                    End If
                End If
                ' For streams, Duration and the next and end cues come only from tag info. A
                ' reported duration of 0 or less sets all three to 0. If the tags cannot be read,
                ' these fields keep the values trackData already had.
                If trackData.PlayerID <> 0 Then
                    tagsInfo = New Tags.TAG_INFO(trackData.Path)
                    If Tags.BassTags.BASS_TAG_GetFromURL(trackData.PlayerID, tagsInfo) Then
                        If tagsInfo.duration > 0 Then
                            trackData.Duration = tagsInfo.duration
                            trackData.cueNext = tagsInfo.duration
                            trackData.cueEnd = tagsInfo.duration
                        Else
                            trackData.Duration = 0
                            trackData.cueNext = 0
                            trackData.cueEnd = 0
                        End If
                    End If
                Else
                    LogMe("Handle Error 02: " & Bass.BASS_ErrorGetCode.ToString & "! File: " & trackData.Path, True)
                End If
                tagsInfo = Nothing
            Case TrackTypes.Podcast 'Podcasts
                ' GetPodcastFile resolves the file or URL that is actually played. When it returns
                ' Nothing, no stream is created, PlayerID stays 0 and the function returns False.
                Dim podcastFile As String = GetPodcastFile(trackData)
                Dim tagsInfo As Tags.TAG_INFO = Nothing
                If podcastFile IsNot Nothing Then
                    If bassCardID = sc_main(0) And sc_main(1) = AudioEngine And Not onCue Then
                        Bass.BASS_SetDevice(bassCardID)
                        trackData.PlayerID = Bass.BASS_StreamCreateURL(podcastFile, 0, BASSFlag.BASS_STREAM_DECODE, Nothing, IntPtr.Zero)
                        If trackData.PlayerID <> 0 Then
                            Bass.BASS_SetDevice(bassCardID)
                            If BassMix.BASS_Mixer_StreamAddChannel(MainMixer, trackData.PlayerID, BASSFlag.BASS_MIXER_BUFFER) Then
                                Bass.BASS_SetDevice(bassCardID)
                                BassMix.BASS_Mixer_ChannelPause(trackData.PlayerID)
                            End If
                        Else
                            LogMe("Handle Error 03: " & Bass.BASS_ErrorGetCode.ToString & "! File: " & trackData.Path, True)
                        End If
                    Else
                        Bass.BASS_SetDevice(bassCardID)
                        trackData.PlayerID = Bass.BASS_StreamCreateURL(podcastFile, 0, bassCardFlag Or BASSFlag.BASS_DEFAULT, Nothing, IntPtr.Zero)
                    End If
                    If trackData.PlayerID <> 0 Then
                        tagsInfo = New Tags.TAG_INFO(podcastFile)
                        If Tags.BassTags.BASS_TAG_GetFromURL(trackData.PlayerID, tagsInfo) Then
                            If tagsInfo.duration > 0 Then
                                trackData.Duration = tagsInfo.duration
                                trackData.cueNext = tagsInfo.duration
                                trackData.cueEnd = tagsInfo.duration
                            Else
                                trackData.Duration = 0
                                trackData.cueNext = 0
                                trackData.cueEnd = 0
                            End If
                        End If
                    Else
                        LogMe("Handle Error 04: " & Bass.BASS_ErrorGetCode.ToString & "! File: " & trackData.Path, True)
                    End If
                    tagsInfo = Nothing
                End If
            Case Else
                ' Every other type is treated as a local file. A missing file returns False
                ' immediately, before the AutoFree or AutoStop flag is set.
                If Not System.IO.File.Exists(trackData.Path) Then
                    Return False
                End If
                If bassCardID = sc_main(0) And sc_main(1) = AudioEngine And Not onCue Then
                    ' HighPrecision = -1 opens the file without BASS_STREAM_PRESCAN. Any other
                    ' value prescans the whole file first, which gives BASS exact seeking and
                    ' length for variable-bitrate files, at the cost of a slower open.
                    If trackData.HighPrecision = -1 Then
                        Bass.BASS_SetDevice(bassCardID)
                        trackData.PlayerID = Bass.BASS_StreamCreateFile(trackData.Path, 0, 0, BASSFlag.BASS_STREAM_DECODE)
                        If trackData.PlayerID <> 0 Then
                            Bass.BASS_SetDevice(bassCardID)
                            If BassMix.BASS_Mixer_StreamAddChannel(MainMixer, trackData.PlayerID, BASSFlag.BASS_MIXER_BUFFER) Then
                                Bass.BASS_SetDevice(bassCardID)
                                BassMix.BASS_Mixer_ChannelPause(trackData.PlayerID)
                            End If
                        Else
                            LogMe("Handle Error 05: " & Bass.BASS_ErrorGetCode.ToString & "! File: " & trackData.Path, True)
                        End If
                    Else
                        Bass.BASS_SetDevice(bassCardID)
                        trackData.PlayerID = Bass.BASS_StreamCreateFile(trackData.Path, 0, 0, BASSFlag.BASS_STREAM_DECODE Or BASSFlag.BASS_STREAM_PRESCAN)
                        If trackData.PlayerID <> 0 Then
                            Bass.BASS_SetDevice(bassCardID)
                            If BassMix.BASS_Mixer_StreamAddChannel(MainMixer, trackData.PlayerID, BASSFlag.BASS_MIXER_BUFFER) Then
                                Bass.BASS_SetDevice(bassCardID)
                                BassMix.BASS_Mixer_ChannelPause(trackData.PlayerID)
                            End If
                        Else
                            LogMe("Handle Error 06: " & Bass.BASS_ErrorGetCode.ToString & "! File: " & trackData.Path, True)
                        End If
                    End If
                Else
                    ' The direct route opens a float-sample stream with the card's speaker flags.
                    ' It is paused right after, like the mixer route, so nothing sounds until the
                    ' player starts it.
                    If trackData.HighPrecision = -1 Then
                        Bass.BASS_SetDevice(bassCardID)
                        trackData.PlayerID = Bass.BASS_StreamCreateFile(trackData.Path, 0, 0, BASSFlag.BASS_SAMPLE_FLOAT Or bassCardFlag)
                    Else
                        Bass.BASS_SetDevice(bassCardID)
                        trackData.PlayerID = Bass.BASS_StreamCreateFile(trackData.Path, 0, 0, BASSFlag.BASS_STREAM_PRESCAN Or BASSFlag.BASS_SAMPLE_FLOAT Or bassCardFlag)


                    End If

                End If
                If trackData.PlayerID <> 0 Then
                    Bass.BASS_ChannelPause(trackData.PlayerID)

                    ' This keeps more than 0.2 s between the next-track cue and the end cue. If
                    ' they are 0.2 s or less apart, cueNext moves to 0.3 s before cueEnd. Example:
                    ' cueEnd 185.0 and cueNext 184.9 are 0.1 apart, so cueNext becomes 184.7.
                    If (trackData.cueEnd - trackData.cueNext) <= 0.2 Then
                        trackData.cueNext = trackData.cueEnd - 0.3
                    End If
                    ' Cue seconds become byte positions of this channel, which depend on its
                    ' sample rate, channel count and sample format, so this step must follow
                    ' stream creation. Example: a 44.1 kHz stereo 16-bit decode channel has 176400
                    ' bytes per second, so cueStart 2 s gives 352800. The float direct stream has
                    ' 352800 bytes per second, so the same cue gives 705600.
                    trackData.bCueStart = Bass.BASS_ChannelSeconds2Bytes(trackData.PlayerID, trackData.cueStart)
                    trackData.bCueIntro = Bass.BASS_ChannelSeconds2Bytes(trackData.PlayerID, trackData.cueIntro)
                    trackData.bCueLoopIn = Bass.BASS_ChannelSeconds2Bytes(trackData.PlayerID, trackData.cueLoopIn)
                    trackData.bCueLoopOut = Bass.BASS_ChannelSeconds2Bytes(trackData.PlayerID, trackData.cueLoopOut)
                    trackData.bCueOutro = Bass.BASS_ChannelSeconds2Bytes(trackData.PlayerID, trackData.cueOutro)
                    trackData.bCueNext = Bass.BASS_ChannelSeconds2Bytes(trackData.PlayerID, trackData.cueNext)
                    trackData.bCueEnd = Bass.BASS_ChannelSeconds2Bytes(trackData.PlayerID, trackData.cueEnd)
                    trackData.bcueHookIN = Bass.BASS_ChannelSeconds2Bytes(trackData.PlayerID, trackData.cueHookIN)
                    trackData.bcueHookOut = Bass.BASS_ChannelSeconds2Bytes(trackData.PlayerID, trackData.cueHookOut)
                    ' Duration is recomputed as cueEnd - cueStart, replacing LoadTrackInfo's
                    ' value, which may have been measured to cueNext. Example: sta 1.5 and end 200
                    ' give 198.5 s, and bCueDuration holds the same span in bytes.
                    trackData.Duration = trackData.cueEnd - trackData.cueStart
                    trackData.bCueDuration = trackData.bCueEnd - trackData.bCueStart
                Else
                    LogMe("Handle Error 07: " & Bass.BASS_ErrorGetCode.ToString & "! File: " & trackData.Path, True)
                End If
        End Select
      
        ' A zero handle gives False. Otherwise FreeOnStop decides which of the two flags, AutoFree
        ' or AutoStop, is set for the player to act on.
        If trackData.PlayerID = 0 Then
            _trackHandleOK = False
        Else
            If FreeOnStop Then
                trackData.AutoFree = True
            Else
                trackData.AutoStop = True
            End If
        End If
        Return _trackHandleOK
    End Function
    ''' <summary>
    ''' Load track information for a given track database ID.
    ''' </summary>
    ''' <param name="trackID">Track database ID</param>
    ''' <param name="RefreshInfo">Refresh the information for newest from folder, file by date etc</param>
    ''' <returns>Object containing track info</returns>
    ''' <remarks></remarks>
    Public Shared Function LoadTrackInfo(ByVal trackID As Integer, Optional ByVal OnlyEnabled As Boolean = False, Optional ByVal RefreshInfo As Boolean = True) As SongData
        ' A non-positive ID, or no matching row, returns a SongData with ID 0 and Path Nothing;
        ' this is how callers can tell nothing was loaded. PlayerID is always 0 on return, so
        ' CreateTrackHandle must still be called before the track can play.
        Dim trackInfo As New SongData
        trackInfo.Path = Nothing
        trackInfo.ID = 0
        'Check if ID is a non empty integer!
        If trackID <= 0 Then
            trackInfo.ID = 0
            Return trackInfo
        End If
        Dim MysqlOP As New MysqlClass
        Dim mySqlData As New DataSet
        Dim SqlCount As Integer = 0
        Dim SqlQuery As String = ""
        ' OnlyEnabled also requires enabled='1' and the current time to be at or after start_date
        ' and within end_date. A row whose end_date equals the fixed sentinel value passes
        ' whatever the current time.
        If OnlyEnabled Then
            SqlQuery = "SELECT * FROM `songs` WHERE `ID` = " & trackID & " AND `enabled`='1' AND `start_date` <= Now() AND (`end_date` >= NOW() OR `end_date` = '2002-01-01 00:00:01') LIMIT 1;"
        Else
            SqlQuery = "SELECT * FROM `songs` WHERE `ID` = " & trackID & " LIMIT 1;"
        End If

        ' MysqlQuery fills mySqlData and returns the row count. Because of LIMIT 1, only Rows(0)
        ' is ever read below.
        SqlCount = MysqlOP.MysqlQuery(SqlQuery, mySqlData)
        If SqlCount > 0 Then
            trackInfo.Path = mySqlData.Tables(0).Rows(0).Item("path").ToString
            trackInfo.TrackType = CInt(mySqlData.Tables(0).Rows(0).Item("song_type").ToString)
            trackInfo.ID = trackID
            trackInfo.swID = -100
            ' Enabled becomes True only for the stored value 1. Any other number, or an empty
            ' column, gives False.
            If Not String.IsNullOrEmpty(mySqlData.Tables(0).Rows(0).Item("enabled").ToString) Then
                Dim tEnable As Integer = CInt(mySqlData.Tables(0).Rows(0).Item("enabled").ToString)
                If tEnable = 1 Then
                    trackInfo.Enabled = True
                Else
                    trackInfo.Enabled = False
                End If
            Else
                trackInfo.Enabled = False
            End If

            ' Each optional column is copied only when it holds a parsable date or a non-empty
            ' value. Empty columns leave SongData's own defaults in place instead of failing in
            ' CDate or CInt.
            If IsDate(mySqlData.Tables(0).Rows(0).Item("date_played").ToString) Then
                trackInfo.DatePlayed = CDate(mySqlData.Tables(0).Rows(0).Item("date_played").ToString)
            End If
            If IsDate(mySqlData.Tables(0).Rows(0).Item("artist_played").ToString) Then
                trackInfo.ArtistPlayed = CDate(mySqlData.Tables(0).Rows(0).Item("artist_played").ToString)
            End If
            If Not String.IsNullOrEmpty(mySqlData.Tables(0).Rows(0).Item("count_played").ToString) Then
                trackInfo.CountPlayed = CInt(mySqlData.Tables(0).Rows(0).Item("count_played").ToString)
            End If
            If Not String.IsNullOrEmpty(mySqlData.Tables(0).Rows(0).Item("play_limit").ToString) Then
                trackInfo.PlayLimit = CInt(mySqlData.Tables(0).Rows(0).Item("play_limit").ToString)
            End If
            If Not String.IsNullOrEmpty(mySqlData.Tables(0).Rows(0).Item("limit_action").ToString) Then
                trackInfo.LimitAction = CInt(mySqlData.Tables(0).Rows(0).Item("limit_action").ToString)
            End If
            If IsDate(mySqlData.Tables(0).Rows(0).Item("start_date").ToString) Then
                trackInfo.StartDate = CDate(mySqlData.Tables(0).Rows(0).Item("start_date").ToString)
            End If
            If IsDate(mySqlData.Tables(0).Rows(0).Item("end_date").ToString) Then
                trackInfo.EndDate = CDate(mySqlData.Tables(0).Rows(0).Item("end_date").ToString)
            End If

            If Not String.IsNullOrEmpty(mySqlData.Tables(0).Rows(0).Item("id_subcat").ToString) Then
                trackInfo.IDSubcat = CInt(mySqlData.Tables(0).Rows(0).Item("id_subcat").ToString)
            End If
            If Not String.IsNullOrEmpty(mySqlData.Tables(0).Rows(0).Item("id_genre").ToString) Then
                trackInfo.IDGenre = CInt(mySqlData.Tables(0).Rows(0).Item("id_genre").ToString)
            End If
            If Not String.IsNullOrEmpty(mySqlData.Tables(0).Rows(0).Item("weight").ToString) Then
                ' Commas become dots before String2Double, so a weight stored as "1,5" is read as
                ' 1.5.
                trackInfo.Weight = CDec(String2Double(mySqlData.Tables(0).Rows(0).Item("weight").ToString.Replace(",", ".")))
            End If
            If Not String.IsNullOrEmpty(mySqlData.Tables(0).Rows(0).Item("cue_times").ToString) Then
                ' The cue string gets the same normalisation so SplitSongCue always sees decimal
                ' points. For example, "&sta=1,2" becomes "&sta=1.2".
                trackInfo.CueTimes = mySqlData.Tables(0).Rows(0).Item("cue_times").ToString.Replace(",", ".")
            End If
            If Not String.IsNullOrEmpty(mySqlData.Tables(0).Rows(0).Item("composer").ToString) Then
                trackInfo.Composer = mySqlData.Tables(0).Rows(0).Item("composer").ToString
            End If
            If Not String.IsNullOrEmpty(mySqlData.Tables(0).Rows(0).Item("original_artist").ToString) Then
                trackInfo.OriginalArtist = mySqlData.Tables(0).Rows(0).Item("original_artist").ToString
            End If
            If Not String.IsNullOrEmpty(mySqlData.Tables(0).Rows(0).Item("publisher").ToString) Then
                trackInfo.Publisher = mySqlData.Tables(0).Rows(0).Item("publisher").ToString
            End If
            If Not String.IsNullOrEmpty(mySqlData.Tables(0).Rows(0).Item("copyright").ToString) Then
                trackInfo.Copyright = mySqlData.Tables(0).Rows(0).Item("copyright").ToString
            End If
            If Not String.IsNullOrEmpty(mySqlData.Tables(0).Rows(0).Item("isrc").ToString) Then
                trackInfo.Isrc = mySqlData.Tables(0).Rows(0).Item("isrc").ToString
            End If
            If Not IsDBNull(mySqlData.Tables(0).Rows(0).Item("comments")) Then
                trackInfo.Comments = mySqlData.Tables(0).Rows(0).Item("comments").ToString

            End If
            If Not String.IsNullOrEmpty(mySqlData.Tables(0).Rows(0).Item("album_art").ToString) Then
                trackInfo.AlbumArt = mySqlData.Tables(0).Rows(0).Item("album_art").ToString
            End If
            If Not String.IsNullOrEmpty(mySqlData.Tables(0).Rows(0).Item("artist").ToString) Then
                trackInfo.Artist = mySqlData.Tables(0).Rows(0).Item("artist").ToString
            End If
            If Not String.IsNullOrEmpty(mySqlData.Tables(0).Rows(0).Item("title").ToString) Then
                trackInfo.Title = mySqlData.Tables(0).Rows(0).Item("title").ToString
            End If
            If Not String.IsNullOrEmpty(mySqlData.Tables(0).Rows(0).Item("album").ToString) Then
                trackInfo.Album = mySqlData.Tables(0).Rows(0).Item("album").ToString
            End If

            If Not String.IsNullOrEmpty(mySqlData.Tables(0).Rows(0).Item("year").ToString) Then
                trackInfo.Year = mySqlData.Tables(0).Rows(0).Item("year").ToString
            End If
            If Not String.IsNullOrEmpty(mySqlData.Tables(0).Rows(0).Item("track_no").ToString) Then
                trackInfo.TrackNo = CInt(mySqlData.Tables(0).Rows(0).Item("track_no").ToString)
            End If
            If Not IsDBNull(mySqlData.Tables(0).Rows(0).Item("disc_no")) Then
                trackInfo.DiscNo = CInt(mySqlData.Tables(0).Rows(0).Item("disc_no"))
            End If
            If Not String.IsNullOrEmpty(mySqlData.Tables(0).Rows(0).Item("bpm").ToString) Then
                trackInfo.BPM = CDbl(mySqlData.Tables(0).Rows(0).Item("bpm").ToString)
            End If
            If Not String.IsNullOrEmpty(mySqlData.Tables(0).Rows(0).Item("precise_cue").ToString) Then
                trackInfo.HighPrecision = CInt(mySqlData.Tables(0).Rows(0).Item("precise_cue").ToString)
            End If
            If Not String.IsNullOrEmpty(mySqlData.Tables(0).Rows(0).Item("overlay").ToString) Then
                trackInfo.isOverlay = CInt(mySqlData.Tables(0).Rows(0).Item("overlay").ToString)
            End If
            If Not IsDBNull(mySqlData.Tables(0).Rows(0).Item("sweepers").ToString) Then
                trackInfo.Sweepers = mySqlData.Tables(0).Rows(0).Item("sweepers").ToString
            Else
                trackInfo.Sweepers = Nothing
            End If

            ' The cue string is copied before the type switch. Only the default branch parses it;
            ' the file-based types get their cue points from silence detection instead.
            Dim _working_cuetime As String = trackInfo.CueTimes

            Select Case trackInfo.TrackType
                ' Streams leave every cue and Duration at their initial values here;
                ' CreateTrackHandle fills them from tag info.
                Case TrackTypes.InternetStream
                    'Streams don't have any cue points!
                Case TrackTypes.VDF
                    ' VDF tracks get start, next and end cues from the audio itself using the
                    ' global thresholds. Duration is measured to cueNext when it is positive,
                    ' otherwise to cueEnd, and the intro cue is cleared.
                    If SetCuePoints(trackInfo.Path, trackInfo.cueStart, trackInfo.cueNext, trackInfo.cueEnd, ThresholdStart, ThresholdNext, ThresholdEnd) Then
                        If trackInfo.cueNext > 0 Then
                            trackInfo.Duration = trackInfo.cueNext - trackInfo.cueStart
                        Else
                            trackInfo.Duration = trackInfo.cueEnd - trackInfo.cueStart
                        End If
                        trackInfo.cueIntro = 0
                    End If
                Case TrackTypes.NewestFromFolder
                    ' With RefreshInfo False, the stored folder path stays as Path and no cue
                    ' points are set. With True, GetNewestFile replaces it with the newest file
                    ' whose extension is in PlayFormats, or Nothing if none matches.
                    If RefreshInfo Then
                        trackInfo.Path = GetNewestFile(trackInfo.Path, PlayFormats)
                        If SetCuePoints(trackInfo.Path, trackInfo.cueStart, trackInfo.cueNext, trackInfo.cueEnd, ThresholdStart, ThresholdNext, ThresholdEnd) Then
                            If trackInfo.cueNext > 0 Then
                                trackInfo.Duration = trackInfo.cueNext - trackInfo.cueStart
                            Else
                                trackInfo.Duration = trackInfo.cueEnd - trackInfo.cueStart
                            End If
                            trackInfo.cueIntro = 0
                        End If
                    End If
                Case TrackTypes.FileByDate
                    If RefreshInfo Then
                        ' For FileByDate, Comments holds the date format passed to GetFileByDate.
                        ' An empty Comments falls back to "yyyy-MM-dd".
                        If trackInfo.Comments.Length > 0 Then
                            trackInfo.Path = GetFileByDate(trackInfo.Path, PlayFormats, trackInfo.Comments)
                        Else
                            trackInfo.Path = GetFileByDate(trackInfo.Path, PlayFormats, "yyyy-MM-dd")
                        End If
                        If SetCuePoints(trackInfo.Path, trackInfo.cueStart, trackInfo.cueNext, trackInfo.cueEnd, ThresholdStart, ThresholdNext, ThresholdEnd) Then
                            If trackInfo.cueNext > 0 Then
                                trackInfo.Duration = trackInfo.cueNext - trackInfo.cueStart
                            Else
                                trackInfo.Duration = trackInfo.cueEnd - trackInfo.cueStart
                            End If
                            trackInfo.cueIntro = 0
                        End If
                    End If
                Case Else
                    ' Every other type reads its cues from the stored "&key=value" string, where
                    ' an absent key reads as 0. The start cue is clamped at 0.
                    trackInfo.cueStart = SplitSongCue(_working_cuetime, "sta=")
                    If trackInfo.cueStart <= 0 Then
                        trackInfo.cueStart = 0
                    End If
                    ' int= is stored as an absolute position, but cueIntro is kept relative to the
                    ' start cue. Example: sta=2 and int=12.5 give cueIntro 10.5; an intro at or
                    ' before the start becomes 0.
                    trackInfo.cueIntro = SplitSongCue(_working_cuetime, "int=") - trackInfo.cueStart
                    If trackInfo.cueIntro <= 0 Then
                        trackInfo.cueIntro = 0
                    End If
                    trackInfo.cueLoopIn = SplitSongCue(_working_cuetime, "pin=")
                    trackInfo.cueLoopOut = SplitSongCue(_working_cuetime, "pou=")
                    trackInfo.cueOutro = SplitSongCue(_working_cuetime, "out=")
                    trackInfo.cueNext = SplitSongCue(_working_cuetime, "xta=")
                    trackInfo.cueEnd = SplitSongCue(_working_cuetime, "end=")
                    trackInfo.cueHookIN = SplitSongCue(_working_cuetime, "hin=")
                    trackInfo.cueHookOut = SplitSongCue(_working_cuetime, "hou=")
                    ' Both hook cues must be positive to set HasHooks. This method only ever sets
                    ' it to True, never back to False.
                    If trackInfo.cueHookIN > 0 AndAlso trackInfo.cueHookOut > 0 Then
                        trackInfo.HasHooks = True
                    End If
                    ' Duration runs to the next-track cue when there is one, otherwise to the end
                    ' cue. Example: sta=1, xta=180, end=185 gives 179; with xta absent it gives
                    ' 184.
                    If trackInfo.cueNext > 0 Then
                        trackInfo.Duration = trackInfo.cueNext - trackInfo.cueStart
                    Else
                        trackInfo.Duration = trackInfo.cueEnd - trackInfo.cueStart
                    End If
                    'LoadFades
                    trackInfo.FadeIn = SplitSongCue(_working_cuetime, "fin=")
                    trackInfo.FadeOut = SplitSongCue(_working_cuetime, "fou=")
            End Select
        Else
            trackInfo.Path = Nothing
        End If
       
        trackInfo.PlayerID = 0
        MysqlOP = Nothing
        mySqlData.Dispose()
        SqlCount = 0
        SqlQuery = Nothing
        Return trackInfo
    End Function
    ''' <summary>
    ''' Chooses a sweeper for xTrackData and stores its ID, play mode and display name. sweeperID
    ''' &lt; 0 returns False and changes nothing; 0 selects one automatically; a positive value
    ''' loads that ID. sweeperPlay becomes swPlay: -10, -20 and -30 give the name prefixes [SS],
    ''' [SI] and [SE], and any other value gives [S].
    ''' </summary>
    Public Shared Function GetSweeper(ByRef xTrackData As SongData, ByVal sweeperID As Integer, ByVal sweeperPlay As Long) As Boolean
        Dim _loadedOK As Boolean = False
        If sweeperID < 0 Then
            Return _loadedOK
        End If
        Dim MysqlOP As New MysqlClass
        Dim mySqlData As New DataSet
        Dim SqlQuery As String = Nothing
        'Check the current track has a intro cue, longer than sweepers override and its set to play all sweepers
        If xTrackData.cueIntro > 0 AndAlso xTrackData.cueIntro >= SweeperIntroOverride Then
            sweeperPlay = -10
        End If
        Dim selectionFilter As String
        'Only select enabled sweeper within the selected location (genre or category)
        selectionFilter = "(`enabled`='1' AND `song_type`='2') AND ((`start_date` <= Now()) AND (`end_date` >= NOW() OR `end_date` = '2002-01-01 00:00:01'))"
        Dim maxSweeps As Double = 0
        ' maxSweeps is the intro length rounded to 3 decimals and serves as an upper bound on
        ' sweeper duration. It stays 0, meaning no bound, unless the intro cue is positive and
        ' greater than the start cue.
        If xTrackData.cueIntro > 0 AndAlso xTrackData.cueIntro > xTrackData.cueStart Then maxSweeps = Math.Round(xTrackData.cueIntro, 3)
        If sweeperID = 0 Then
            'Getting At End
            If xTrackData.Sweepers.Length <= 1 Then
                xTrackData.Sweepers = Nothing
            End If
            If String.IsNullOrEmpty(xTrackData.Sweepers) Then 'No specific sweepers selected: Play from default sweepers category!

                ' Mode -20 takes from SweepersCategory only a sweeper shorter than the intro.
                ' Without a usable intro no query is built, so nothing loads and the result is
                ' False.
                If sweeperPlay = -20 Then
                    If xTrackData.cueIntro > 0 AndAlso xTrackData.cueIntro > xTrackData.cueStart Then
                        SqlQuery = "SELECT `ID`, `artist`, `title` FROM `songs` "
                        SqlQuery &= "WHERE `id_subcat`='" & SweepersCategory & "' AND " & selectionFilter

                        SqlQuery &= " AND `duration` < " & Double2String(Math.Round(xTrackData.cueIntro, 3))
                        SqlQuery &= " ORDER BY `date_played` ASC LIMIT 1;"

                    End If
                ElseIf SweeperOverrideFit Then
                    SqlQuery = "SELECT `ID`, `artist`, `title` FROM `songs` "
                    SqlQuery &= "WHERE `id_subcat`='" & SweepersCategory & "' AND " & selectionFilter
                    If maxSweeps > 0 Then SqlQuery &= " AND `duration` < " & Double2String(maxSweeps)
                    SqlQuery &= " ORDER BY `date_played` ASC LIMIT 1;"
                Else
                    SqlQuery = "SELECT `ID`, `artist`, `title` FROM `songs` "
                    SqlQuery &= "WHERE `id_subcat`='" & SweepersCategory & "' AND " & selectionFilter
                    SqlQuery &= " ORDER BY `date_played` ASC LIMIT 1;"
                End If
            Else 'Sweeper default output is set by sweeper filter
                ' Sweepers holds IDs separated by "&", and empty pieces are dropped. Example:
                ' "&12& 34&x&" splits into "12", " 34" and "x". Trimmed invariant integer parsing
                ' keeps 12 and 34 and drops "x", which gives the IN list "12,34".
                Dim _sweeper_string = xTrackData.Sweepers.Split(New String() {"&"}, StringSplitOptions.RemoveEmptyEntries)
                Dim _working_filter As String = Nothing
                Dim _sweeper_ids As New List(Of String)
                For i As Integer = 0 To UBound(_sweeper_string)
                    If Not String.IsNullOrEmpty(_sweeper_string(i)) Then
                        Dim _sweeper_id As Integer
                        If Integer.TryParse(_sweeper_string(i).Trim, NumberStyles.Integer, CultureInfo.InvariantCulture, _sweeper_id) Then
                            _sweeper_ids.Add(_sweeper_id.ToString(CultureInfo.InvariantCulture))
                        End If
                    End If
                Next
                ' If no entry parses, _working_filter stays Nothing. The branches below then
                ' choose from every eligible sweeper, with no category limit at all.
                If _sweeper_ids.Count > 0 Then _working_filter = String.Join(",", _sweeper_ids)
                If sweeperPlay = -20 Then
                    If xTrackData.cueIntro > 0 AndAlso xTrackData.cueIntro > xTrackData.cueStart Then
                        If Not String.IsNullOrEmpty(_working_filter) Then

                            SqlQuery = "SELECT `ID`, `artist`, `title` FROM `songs` "
                            SqlQuery &= "WHERE " & selectionFilter & " AND `ID` IN (" & _working_filter & ") "
                            SqlQuery &= "AND `duration` < " & Double2String(Math.Round(xTrackData.cueIntro, 3))
                            SqlQuery &= " ORDER BY `date_played` ASC LIMIT 1;"
                        Else
                            'Has a filter with established categories but no actual songs
                            SqlQuery = "SELECT `ID`, `artist`, `title` FROM `songs` "
                            ' This fallback compares duration with <= against the intro, while the
                            ' branch with an ID list uses <.
                            SqlQuery &= "WHERE " & selectionFilter & " AND (`duration` <= " & Double2String(Math.Round(xTrackData.cueIntro, 3)) & ")"
                            SqlQuery &= " ORDER BY `date_played` ASC LIMIT 1;"
                        End If

                    End If

                Else

                    If Not String.IsNullOrEmpty(_working_filter) Then
                        If SweeperOverrideFit Then
                            SqlQuery = "SELECT `ID`, `artist`, `title` FROM `songs` "
                            SqlQuery &= "WHERE " & selectionFilter & " AND `ID` IN (" & _working_filter & ")"
                            If maxSweeps > 0 Then SqlQuery &= " AND `duration` < " & Double2String(maxSweeps)
                            SqlQuery &= " ORDER BY `date_played` ASC LIMIT 1;"
                        Else
                            SqlQuery = "SELECT `ID`, `artist`, `title` FROM `songs` "
                            SqlQuery &= "WHERE " & selectionFilter & " AND `ID` IN (" & _working_filter & ") "
                            SqlQuery &= "ORDER BY `date_played` ASC LIMIT 1;"
                        End If
                    Else
                        'Has a filter with established categories but no actual songs
                        If SweeperOverrideFit Then
                            SqlQuery = "SELECT `ID`, `artist`, `title` FROM `songs`"
                            SqlQuery &= " WHERE " & selectionFilter
                            If maxSweeps > 0 Then SqlQuery &= " AND `duration` < " & Double2String(maxSweeps)
                            SqlQuery &= " ORDER BY `date_played` ASC LIMIT 1;"
                        Else
                            SqlQuery = "SELECT `ID`, `artist`, `title` FROM `songs` "
                            SqlQuery &= "WHERE " & selectionFilter
                            SqlQuery &= "ORDER BY `date_played` ASC LIMIT 1;"
                        End If
                    End If

                End If
                _sweeper_string = Nothing
                _working_filter = Nothing
            End If

        End If
        'The ID is selected: fetch info for that one and get ready for playing!
        If sweeperID > 0 Then
            'ID is the Database SweeperID
            SqlQuery = "SELECT `ID`, `artist`, `title` FROM `songs` WHERE `ID` = '" & sweeperID & "' AND " & selectionFilter & " LIMIT 1;"
        End If

        ' SqlQuery is still empty when mode -20 lacks a usable intro. In that case xTrackData is
        ' left untouched and the result is False.
        If Not String.IsNullOrEmpty(SqlQuery) Then

            Dim SqlCount As Integer = MysqlOP.MysqlQuery(SqlQuery, mySqlData)
            SqlQuery = Nothing
            If SqlCount > 0 Then
                xTrackData.swID = CInt(mySqlData.Tables(0).Rows(0).Item("ID").ToString)
                ' swPlay records the mode actually used, which may be -10 from the intro override
                ' rather than the argument passed in.
                xTrackData.swPlay = sweeperPlay
                Dim SweeperTag As String
                Select Case xTrackData.swPlay
                    Case -10
                        SweeperTag = "[SS] "
                    Case -20
                        SweeperTag = "[SI] "
                    Case -30
                        SweeperTag = "[SE] "
                    Case Else
                        SweeperTag = "[S] "
                End Select
                xTrackData.swName = SweeperTag & mySqlData.Tables(0).Rows(0).Item("artist").ToString & " - " & mySqlData.Tables(0).Rows(0).Item("title").ToString
                'Mark as played!
                Dim MysqlUpdate As New MysqlClass
                ' Stamping date_played with NOW moves this sweeper to the end of the
                ' least-recently-played order used by the queries above.
                Dim UpdateQuery As String = "UPDATE `songs` SET `date_played`=NOW() WHERE `ID`='" & xTrackData.swID & "';"
                MysqlUpdate.SQLInsert(UpdateQuery)
                UpdateQuery = Nothing
                MysqlUpdate = Nothing
                _loadedOK = True
            Else
                ' When no row is found, the sweeper fields are set to ID 0, name "---" and mode
                ' -100.
                xTrackData.swID = 0
                xTrackData.swName = "---"
                xTrackData.swPlay = -100
                _loadedOK = False
            End If
            SqlCount = 0
        End If
        MysqlOP = Nothing
        mySqlData.Dispose()
        Return _loadedOK

    End Function
    ''' <summary>
    ''' Looks up a voice track by ID and stores its ID, start mode and a "[tag] artist - title"
    ''' name. There is no enabled or date-window check, and unlike GetSweeper it does not stamp
    ''' date_played. The default vStartTime of -100 gives the "[V] " prefix. vtID &lt; 0 returns
    ''' False and changes nothing.
    ''' </summary>
    Public Shared Function GetVoiceTrack(ByRef xTrackData As SongData, ByVal vtID As Integer, Optional ByVal vStartTime As Long = -100) As Boolean
        Dim _loadedOK As Boolean = False
        If vtID < 0 Then
            Return _loadedOK
        End If
        Dim MysqlOP As New MysqlClass
        Dim mySqlData As New DataSet
        'The ID is selected: fetch info for that one and get ready for playing!
        Dim SqlQuery As String = "SELECT `ID`, `artist`, `title` FROM `songs` WHERE `ID`=" & vtID & ";"
        Dim SqlCount As Integer = MysqlOP.MysqlQuery(SqlQuery, mySqlData)
        If SqlCount > 0 Then
            xTrackData.vtID = CInt(mySqlData.Tables(0).Rows(0).Item("ID"))
            xTrackData.vtPlay = vStartTime
            Dim V_VTTag As String
            Select Case xTrackData.vtPlay
                Case -10
                    V_VTTag = "[VS] "
                Case -20
                    V_VTTag = "[VI] "
                Case -30
                    V_VTTag = "[VE] "
                Case Else
                    V_VTTag = "[V] "
            End Select
            xTrackData.vtName = V_VTTag & mySqlData.Tables(0).Rows(0).Item("artist").ToString & " - " & mySqlData.Tables(0).Rows(0).Item("title").ToString
            _loadedOK = True
        Else
            _loadedOK = False
        End If
        MysqlOP = Nothing
        SqlQuery = Nothing
        SqlCount = 0
        mySqlData.Dispose()
        Return _loadedOK
    End Function
    ''' <summary>
    ''' Import track info to the tracks database overwriting anything in it's way.
    ''' </summary>
    ''' <param name="trackData">SongData</param>
    ''' <returns>True or False</returns>
    ''' <remarks></remarks>
    Public Shared Function ImportTrack(ByVal trackData As SongData) As Boolean
        ' ID 0 inserts a new row with INSERT IGNORE, so a row that clashes with an existing unique
        ' key is silently skipped. Any other ID updates that row. The result is True only when
        ' SQLInsert returns a positive value.
        Dim _importOK As Boolean = False
        Dim MysqlOP As New MysqlClass
        Dim SqlQuery As String = Nothing
        If trackData.ID = 0 Then
            SqlQuery = "INSERT IGNORE INTO `songs` SET "
        Else
            SqlQuery = "UPDATE `songs` SET "
        End If
        ' Path is written only when it is non-empty, so an update with an empty Path keeps the
        ' stored one. Every other listed column is always overwritten.
        If Not String.IsNullOrEmpty(trackData.Path) Then SqlQuery &= "`path` = '" & QueryFix(trackData.Path) & "', "
        If trackData.Enabled = True Then
            SqlQuery &= "`enabled` = 1, "
        Else
            SqlQuery &= "`enabled` = 0, "
        End If
        ' An empty cue string is stored as "&". SplitSongCue finds no keys in it, so every cue
        ' later reads as 0.
        If String.IsNullOrEmpty(trackData.CueTimes) Then trackData.CueTimes = "&"
        ' Dates, weight and duration are formatted with the invariant culture. The SQL therefore
        ' gets "yyyy-MM-dd HH:mm:ss" and decimal points on any system locale.
        SqlQuery &= "`start_date` = '" & trackData.StartDate.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "', "
        SqlQuery &= "`end_date` = '" & trackData.EndDate.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "', "
        SqlQuery &= "`play_limit` = '" & trackData.PlayLimit & "', "
        SqlQuery &= "`limit_action` = '" & trackData.LimitAction & "', "
        SqlQuery &= "`song_type` = '" & CInt(trackData.TrackType) & "', "
        SqlQuery &= "`id_subcat` = '" & trackData.IDSubcat & "', "
        SqlQuery &= "`id_genre` = '" & trackData.IDGenre & "', "
        SqlQuery &= "`weight` = " & trackData.Weight.ToString(CultureInfo.InvariantCulture) & ", "
        SqlQuery &= "`duration` = " & trackData.Duration.ToString(CultureInfo.InvariantCulture) & ", "
        SqlQuery &= "`cue_times` = '" & QueryFix(trackData.CueTimes.Replace(",", ".")) & "', "
        SqlQuery &= "`precise_cue` = '" & trackData.HighPrecision & "', "
        SqlQuery &= "`artist` = '" & QueryFix(trackData.Artist) & "', "
        SqlQuery &= "`original_artist` = '" & QueryFix(trackData.OriginalArtist) & "', "
        SqlQuery &= "`title` = '" & QueryFix(trackData.Title) & "', "
        SqlQuery &= "`album` = '" & QueryFix(trackData.Album) & "', "
        SqlQuery &= "`composer` = '" & QueryFix(trackData.Composer) & "', "
        SqlQuery &= "`year` = '" & QueryFix(trackData.Year) & "', "
        SqlQuery &= "`track_no` = '" & trackData.TrackNo & "', "
        SqlQuery &= "`disc_no` = '" & trackData.DiscNo & "', "
        SqlQuery &= "`publisher` = '" & QueryFix(trackData.Publisher) & "', "
        SqlQuery &= "`copyright` = '" & QueryFix(trackData.Copyright) & "', "
        SqlQuery &= "`isrc` = '" & QueryFix(trackData.Isrc) & "', "
        SqlQuery &= "`bpm` = '" & QueryFix(trackData.BPM.ToString) & "', "
        SqlQuery &= "`comments` = '" & QueryFix(trackData.Comments) & "', "
        SqlQuery &= "`sweepers` = '" & QueryFix(trackData.Sweepers) & "', "
        SqlQuery &= "`album_art` = '" & QueryFix(trackData.AlbumArt) & "', "
        SqlQuery &= "`buy_link` = '" & QueryFix(trackData.BuyLink) & "', "
        ' overlay is the last column, so it has no trailing comma; the WHERE clause or ";" follows
        ' directly.
        SqlQuery &= "`overlay` = '" & trackData.isOverlay & "' "
        If trackData.ID = 0 Then
            SqlQuery &= ";"
        Else
            SqlQuery &= "WHERE ID=" & trackData.ID & ";"
        End If
        If MysqlOP.SQLInsert(SqlQuery) > 0 Then
            _importOK = True
        End If
        MysqlOP = Nothing
        SqlQuery = Nothing
        Return _importOK
    End Function
    ''' <summary>
    ''' Gets info from any file and returns it as a SongData Object
    ''' </summary>
    ''' <param name="FilePath">Path to the file we want to fetch info from</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetFileInfo(ByVal FilePath As String, ByVal TrackType As TrackTypes, Optional ByVal AutoFades As Boolean = True) As SongData

        ' Builds a SongData from a file or URL without using the database: duration, artist and
        ' title from tags or the file name, cached album art, and a default cue string. Probing
        ' runs on BASS device 0, the no-sound device. Every probing stream is freed before
        ' returning.
        Dim trackData As New SongData
        trackData.PlayerID = 0
        trackData.CountPlayed = 0
        trackData.Duration = 0
        trackData.Path = FilePath
        trackData.TrackType = TrackType

        Select Case trackData.TrackType
            Case TrackTypes.InternetStream
                ' For internet streams the tags fill only descriptive fields. Artist is always
                ' "Radio Stream" and Duration stays 0.
                If Bass.BASS_SetDevice(0) Then
                    trackData.PlayerID = Bass.BASS_StreamCreateURL(trackData.Path, 0, BASSFlag.BASS_DEFAULT, Nothing, IntPtr.Zero)
                    If trackData.PlayerID <> 0 Then
                        Dim tagsInfo As Tags.TAG_INFO = New Tags.TAG_INFO(trackData.Path)
                        If Tags.BassTags.BASS_TAG_GetFromURL(trackData.PlayerID, tagsInfo) Then
                            trackData.Artist = "Radio Stream"
                            trackData.Title = tagsInfo.album.ToString
                            trackData.Publisher = tagsInfo.comment.ToString
                            trackData.Comments = tagsInfo.channelinfo.ToString
                            trackData.Year = tagsInfo.year
                            trackData.OriginalArtist = tagsInfo.albumartist
                        End If
                        tagsInfo = Nothing
                    Else
                        trackData.PlayerID = 0
                    End If
                End If
            Case TrackTypes.Podcast
                ' Podcast, FileByDate and NewestFromFolder entries are not probed. PlayerID is set
                ' to -100 and every other field keeps its initial value.
                trackData.PlayerID = -100
            Case TrackTypes.FileByDate, TrackTypes.NewestFromFolder
                trackData.PlayerID = -100
            Case Else

                If System.IO.File.Exists(trackData.Path) Then
                    ' Splitting the file name on "-" keeps only the first two parts. Example:
                    ' "Band - Song - Live" gives Artist "Band" and Title "Song". A name with no
                    ' dash gives "Unknown Artist" and uses the whole name as Title.
                    Dim FileNameParts As String = FileNameWithoutExtension(trackData.Path)
                    Bass.BASS_SetDevice(0)
                    trackData.PlayerID = Bass.BASS_StreamCreateFile(trackData.Path, 0, 0, BASSFlag.BASS_STREAM_PRESCAN Or BASSFlag.BASS_SAMPLE_FLOAT)
                    If trackData.PlayerID <> 0 Then
                        ' Duration is the prescanned byte length converted to seconds.
                        trackData.Duration = Bass.BASS_ChannelBytes2Seconds(trackData.PlayerID, Bass.BASS_ChannelGetLength(trackData.PlayerID))
                        If FileNameParts.Contains("-") Then
                            Try
                                Dim CurrentSong = FileNameParts.Split(New String() {"-"}, StringSplitOptions.RemoveEmptyEntries)
                                If CurrentSong.Length >= 2 Then
                                    trackData.Artist = CurrentSong(0).ToString.Trim
                                    trackData.Title = CurrentSong(1).ToString.Trim
                                End If
                                CurrentSong = Nothing
                            Catch ex As Exception

                            End Try

                        Else
                            trackData.Artist = "Unknown Artist"
                            trackData.Title = FileNameParts
                        End If

                        Dim tagsInfo As Tags.TAG_INFO = New Tags.TAG_INFO(trackData.Path)
                        If Tags.BassTags.BASS_TAG_GetFromFile(trackData.PlayerID, tagsInfo) Then
                            ' Tags override the guess taken from the file name. A non-empty artist
                            ' tag always wins, but a title tag wins only when it differs from the
                            ' file name. Placeholders fill whatever is still empty.
                            If Not String.IsNullOrEmpty(tagsInfo.artist) Then
                                trackData.Artist = tagsInfo.artist.Trim
                            Else
                                If String.IsNullOrEmpty(trackData.Artist) Then trackData.Artist = "Unknown Artist"
                            End If
                            If Not String.IsNullOrEmpty(tagsInfo.title) AndAlso tagsInfo.title.Trim <> FileNameParts Then
                                trackData.Title = tagsInfo.title.Trim
                            Else
                                If String.IsNullOrEmpty(trackData.Title) Then trackData.Title = "Unknown Title"
                            End If
                            If Not String.IsNullOrEmpty(tagsInfo.album) Then trackData.Album = tagsInfo.album.Trim
                            ' Artwork is taken only when it is enabled, the file carries a picture
                            ' and the album name is known. The image name comes from
                            ' "artist-album.jpg" in lower case, so tracks of one album share one
                            ' image, and an existing image is never rewritten. AlbumArt stores
                            ' only the file name, not the folder.
                            If EnableArtwork Then
                                If tagsInfo.PictureCount > 0 Then
                                    If Not System.IO.Directory.Exists(ArtworkPath) Then
                                        Try
                                            System.IO.Directory.CreateDirectory(ArtworkPath)
                                        Catch ex As Exception

                                        End Try
                                    End If
                                    Dim albumFile As String = ""
                                    If Not String.IsNullOrEmpty(trackData.Album) Then
                                        albumFile = BuildFilename(trackData.Artist & "-" & trackData.Album & ".jpg").ToLower
                                        If Not System.IO.File.Exists(ArtworkPath & "\" & albumFile) Then
                                            Dim bmArt As System.Drawing.Image = Nothing
                                            Try
                                                bmArt = tagsInfo.PictureGetImage(0)
                                            Catch ex As Exception
                                            End Try
                                            If bmArt IsNot Nothing Then
                                                Try
                                                    bmArt.Save(ArtworkPath & "\" & albumFile, Imaging.ImageFormat.Jpeg)
                                                    tagsInfo.PictureGetImage(0).Dispose()
                                                Catch ex As Exception
                                                Finally
                                                    bmArt.Dispose()
                                                End Try
                                            End If
                                        End If
                                        trackData.AlbumArt = albumFile
                                    End If

                                End If
                            End If
                            If Not String.IsNullOrEmpty(tagsInfo.composer) Then trackData.Composer = tagsInfo.composer.Trim
                            If Not String.IsNullOrEmpty(tagsInfo.publisher) Then trackData.Publisher = tagsInfo.publisher.Trim
                            If Not String.IsNullOrEmpty(tagsInfo.isrc) Then trackData.Isrc = tagsInfo.isrc.Trim
                            ' TOPE is the ID3v2 frame for the original artist.
                            If Not String.IsNullOrEmpty(tagsInfo.NativeTag("TOPE")) Then trackData.OriginalArtist = tagsInfo.NativeTag("TOPE").Trim
                            ' Year, track number, disc number and BPM are taken only when the tag
                            ' text is numeric. Non-numeric text gives "" or 0.
                            If Not String.IsNullOrEmpty(tagsInfo.year.ToString) Then
                                If IsNumeric(tagsInfo.year) Then
                                    trackData.Year = tagsInfo.year.ToString
                                Else
                                    trackData.Year = ""
                                End If
                            End If
                            If Not String.IsNullOrEmpty(tagsInfo.track.ToString) Then
                                If IsNumeric(tagsInfo.track) Then
                                    trackData.TrackNo = CInt(tagsInfo.track)
                                Else
                                    trackData.TrackNo = 0
                                End If
                            End If
                            If Not String.IsNullOrEmpty(tagsInfo.disc.ToString) Then
                                If IsNumeric(tagsInfo.disc) Then
                                    trackData.DiscNo = CInt(tagsInfo.disc)
                                Else
                                    trackData.DiscNo = 0
                                End If
                            End If
                            If Not String.IsNullOrEmpty(tagsInfo.copyright) Then trackData.Copyright = tagsInfo.copyright.Trim
                            If Not String.IsNullOrEmpty(tagsInfo.bpm.ToString) Then
                                If IsNumeric(tagsInfo.bpm) Then
                                    trackData.BPM = CDbl(tagsInfo.bpm)
                                Else
                                    trackData.BPM = 0
                                End If
                            End If

                        End If
                        tagsInfo = Nothing
                        ' Default cues are built only when CueTimes is still empty.
                        If String.IsNullOrEmpty(trackData.CueTimes) Then
                            ' With remove_silence on and a known duration, SetCuePoints detects
                            ' the cues, and success sets Duration to next minus start. Otherwise
                            ' fixed defaults apply: start 0.01 s, next one fade length before the
                            ' end of the file, and end 1.01 s before it.
                            If Vars.remove_silence And trackData.Duration > 0 Then
                                'autoset cues
                                If SetCuePoints(trackData.Path, trackData.cueStart, trackData.cueNext, trackData.cueEnd, ThresholdStart, ThresholdNext, ThresholdEnd) Then
                                    trackData.Duration = trackData.cueNext - trackData.cueStart
                                Else
                                    trackData.cueStart = 0.01
                                    ' dur_fadeout is divided by 1000 to get seconds. Example:
                                    ' Duration 200 and dur_fadeout 3000 give cueNext 197 and
                                    ' cueEnd 198.99.
                                    trackData.cueNext = trackData.Duration - (dur_fadeout / 1000)
                                    trackData.cueEnd = trackData.Duration - 1.01
                                End If

                            Else
                                trackData.cueStart = 0.01
                                trackData.cueNext = trackData.Duration - (dur_fadeout / 1000)
                                trackData.cueEnd = trackData.Duration - 1.01
                            End If
                            ' If the next cue is at or after the end cue, it is reset to Duration
                            ' - dur_fadeout/1000, using Duration as it stands at this point.
                            If trackData.cueNext >= trackData.cueEnd Then trackData.cueNext = trackData.Duration - (dur_fadeout / 1000)
                            ' Byte offsets come from the probing stream; cueIntro, the loop cues
                            ' and the outro cue are still 0 here. Duration then becomes cueEnd -
                            ' cueStart, for example 198.99 - 0.01 = 198.98.
                            trackData.bCueStart = Bass.BASS_ChannelSeconds2Bytes(trackData.PlayerID, trackData.cueStart)
                            trackData.bCueIntro = Bass.BASS_ChannelSeconds2Bytes(trackData.PlayerID, trackData.cueIntro)
                            trackData.bCueLoopIn = Bass.BASS_ChannelSeconds2Bytes(trackData.PlayerID, trackData.cueLoopIn)
                            trackData.bCueLoopOut = Bass.BASS_ChannelSeconds2Bytes(trackData.PlayerID, trackData.cueLoopOut)
                            trackData.bCueOutro = Bass.BASS_ChannelSeconds2Bytes(trackData.PlayerID, trackData.cueOutro)
                            trackData.bCueNext = Bass.BASS_ChannelSeconds2Bytes(trackData.PlayerID, trackData.cueNext)
                            trackData.bCueEnd = Bass.BASS_ChannelSeconds2Bytes(trackData.PlayerID, trackData.cueEnd)
                            trackData.Duration = trackData.cueEnd - trackData.cueStart
                            trackData.bCueDuration = trackData.bCueEnd - trackData.bCueStart
                            ' CueTimes is written in the "&key=value" form that LoadTrackInfo
                            ' parses. With AutoFades, the fade-out length is the gap from next cue
                            ' to end cue: 198.99 - 197 gives
                            ' "&sta=0.01&xta=197&end=198.99&fin=0&fou=1.99". Without AutoFades,
                            ' both fades are 0.
                            If AutoFades Then
                                Dim fadeout As Double = trackData.cueEnd - trackData.cueNext
                                trackData.CueTimes = "&sta=" & trackData.cueStart.ToString(CultureInfo.InvariantCulture) & "&xta=" & trackData.cueNext.ToString(CultureInfo.InvariantCulture) & "&end=" & trackData.cueEnd.ToString(CultureInfo.InvariantCulture) & "&fin=0&fou=" & fadeout.ToString(CultureInfo.InvariantCulture)
                            Else
                                trackData.CueTimes = "&sta=" & trackData.cueStart.ToString(CultureInfo.InvariantCulture) & "&xta=" & trackData.cueNext.ToString(CultureInfo.InvariantCulture) & "&end=" & trackData.cueEnd.ToString(CultureInfo.InvariantCulture) & "&fin=0&fou=0"
                            End If
                            Try
                                trackData.CueTimes = trackData.CueTimes.Replace(",", ".")
                            Catch ex As Exception

                            End Try

                        End If

                    Else
                        trackData.PlayerID = 0
                    End If
                    FileNameParts = Nothing
                End If
        End Select
        ' The probing stream is freed here whichever branch ran. The returned PlayerID still holds
        ' the freed number, or 0 or -100, so a playable channel must come from CreateTrackHandle.
        Bass.BASS_StreamFree(trackData.PlayerID)
        Return trackData

    End Function

    Public Shared Function SetCuePoints(ByVal trackPath As String, ByRef _cueStart As Double, ByRef _cueNextStart As Double, ByRef _cueEnd As Double, ByVal dbStart As Double, ByVal dbNext As Double, ByVal dbEnd As Double) As Boolean
        ' Finds cue points by silence thresholds in dB: dbStart and dbEnd for the start and end
        ' cues, and dbNext for the next-track cue. Results come back through the ByRef arguments.
        Dim _NoError As Boolean = False
        Dim detectedStartOK As Boolean = False
        Dim detectedNextOK As Boolean = False
        ' A temporary decode stream is opened only to measure the length and is freed straight
        ' away.
        Dim tempTrack As Integer = Bass.BASS_StreamCreateFile(trackPath, 0, 0, BASSFlag.BASS_STREAM_DECODE Or BASSFlag.BASS_STREAM_PRESCAN)
        Dim TrackDuration As Double = Bass.BASS_ChannelBytes2Seconds(tempTrack, Bass.BASS_ChannelGetLength(tempTrack))
        Bass.BASS_StreamFree(tempTrack)
        ' Files of 1200 s (20 minutes) or more get a single detection pass, and cueNext is set 2 s
        ' before the detected end. If detection fails, the defaults are start 0.1, next at
        ' duration - 2 and end at duration - 1, and True is returned either way. Example: a failed
        ' 3600 s file gives 0.1, 3598 and 3599.
        If TrackDuration >= 1200 Then
            'File is longer than 20 min: avoid scanning it in full to speed the process! (old cuepoints get saved)
            If Un4seen.Bass.Utils.DetectCuePoints(trackPath, 0.1F, _cueStart, _cueEnd, dbStart, dbEnd, 0) Then
                _cueNextStart = _cueEnd - 2
            Else
                'No luck
                _cueStart = 0.1
                _cueNextStart = TrackDuration - 2
                _cueEnd = TrackDuration - 1
            End If
            _NoError = True
        Else
            'File is shorter than 20min: scanning it in full for start cue and for next start cue
            detectedStartOK = Un4seen.Bass.Utils.DetectCuePoints(trackPath, 0.1F, _cueStart, _cueEnd, dbStart, dbEnd, 0)
            If detectedStartOK Then
                Dim ignoredCue As Double = 0
                detectedNextOK = Un4seen.Bass.Utils.DetectCuePoints(trackPath, 0.1F, ignoredCue, _cueNextStart, -100, dbNext, 0)
            End If
            If detectedStartOK And detectedNextOK Then
                _NoError = True
            End If

        End If

        TrackDuration = Nothing
        Return _NoError
    End Function
    Public Shared Function GetNewestFile(ByVal targetFolder As String, ByVal fileTypes As String) As String
        Dim returnFile As String = Nothing
        ' Directory.GetFiles lists only the folder's own files, not those in subfolders, and
        ' throws if the folder does not exist. Nothing is returned when no file has an allowed
        ' extension.
        Dim filesCollection() As String = Directory.GetFiles(targetFolder)
        Array.Sort(filesCollection, New FileInfoComparer)
        For ix As Integer = filesCollection.Length - 1 To 0 Step -1
            ' The extension is lowercased and searched for as a substring of fileTypes. An
            ' extension-less file gives "" and is skipped.
            If Path.GetExtension(filesCollection(ix)).Length > 0 AndAlso (fileTypes.Contains(LCase(Path.GetExtension(filesCollection(ix))))) Then
                returnFile = filesCollection(ix)
                Exit For
            End If
        Next
        Return returnFile
    End Function
    Public Shared Function GetTrackFromCategory(ByVal subCatID As Integer, ByVal GenreID As Integer, ByVal selType As Integer, ByVal WithRotationRules As Boolean, Optional ByVal limitNo As Integer = 1) As List(Of Integer)
        ' Returns up to limitNo IDs of enabled tracks inside their date window. The subcategory
        ' and genre filters apply only when their IDs are positive. When nothing matches, the list
        ' is empty and a log line is written.
        Dim MysqlOP As New MysqlClass
        Dim mySqlData As New DataSet
        Dim SqlQuery As String = Nothing
        Dim SqlFilters As String = Nothing
        Dim _result As New List(Of Integer)

        ''FROM CATEGORY
        If subCatID > 0 Then
            SqlFilters &= " AND `songs`.`id_subcat`=" & subCatID
        End If
        If GenreID > 0 Then
            SqlFilters &= " AND `songs`.`id_genre`=" & GenreID
        End If
        SqlFilters &= " AND ((`songs`.`start_date` <= Now()) AND (`songs`.`end_date` >= NOW() OR `songs`.`end_date` = '2002-01-01 00:00:01'))"
        ' Rotation rules require both date_played and artist_played to be more than 60 minutes
        ' ago. A NULL timestamp makes TIMESTAMPDIFF NULL, so such rows are left out.
        If WithRotationRules Then
            SqlFilters &= " AND (TIMESTAMPDIFF(MINUTE, `songs`.`date_played`, NOW()) > " & 60 & ")"
            SqlFilters &= " AND (TIMESTAMPDIFF(MINUTE, `songs`.`artist_played`, NOW()) > " & 60 & ")"
        End If
        ' selType 0 to 4 choose least recent, most recent, fewest plays, most plays or highest
        ' weight. 5 and any other value give a random order.
        Select Case selType
            Case 0 'LRU Track
                SqlFilters &= " ORDER BY `songs`.`date_played` ASC"
            Case 1 'MRU Track
                SqlFilters &= " ORDER BY `songs`.`date_played` DESC"
            Case 2 'Lowest count played
                SqlFilters &= " ORDER BY `songs`.`count_played` ASC"
            Case 3 'Most played
                SqlFilters &= " ORDER BY `songs`.`count_played` DESC"
            Case 4 'Highest Priority track
                SqlFilters &= " ORDER BY `songs`.`weight` DESC"
            Case 5 'Random track
                SqlFilters &= " ORDER BY RAND()"
            Case Else 'Random track
                SqlFilters &= " ORDER BY RAND()"
        End Select

        If Not WithRotationRules Then
            ' Without rotation rules, the LEFT JOIN on ID or artist, combined with both queuelist
            ' columns being NULL, keeps only tracks whose ID and artist do not already appear in
            ' queuelist.
            SqlQuery = "SELECT `songs`.`ID`, `songs`.`artist` FROM `songs` LEFT JOIN `queuelist` ON (`songs`.`ID` = `queuelist`.`songID` OR `songs`.`artist` = `queuelist`.`artist`) "
            SqlQuery &= "WHERE (`queuelist`.`songID` IS NULL AND `queuelist`.`artist` IS NULL) AND `songs`.`enabled`='1' " & SqlFilters & " LIMIT " & limitNo & ";"
        Else
            SqlQuery = "SELECT `songs`.`ID`, `songs`.`artist` FROM `songs` "
            SqlQuery &= "WHERE `songs`.`enabled`='1' " & SqlFilters & " LIMIT " & limitNo & ";"
        End If

        Dim SqlCount As Integer = MysqlOP.MysqlQuery(SqlQuery, mySqlData)
        If SqlCount > 0 Then
            For i As Integer = 0 To SqlCount - 1
                _result.Add(CInt(mySqlData.Tables(0).Rows(i).Item("ID").ToString))
                ' Only in that mode is each returned track stamped with date_played NOW, so the
                ' next least-recent pick moves on. Picks made under rotation rules are not stamped
                ' here.
                If Not WithRotationRules Then
                    If IsNumeric(mySqlData.Tables(0).Rows(i).Item("ID").ToString) Then
                        Dim tb_id As Integer = CInt(mySqlData.Tables(0).Rows(i).Item("ID").ToString)
                        If (tb_id > 0) Then
                            SqlQuery = "UPDATE `songs` SET `date_played`=NOW() WHERE `ID`=" & tb_id & ";"
                            MysqlOP.SQLInsert(SqlQuery)
                        End If
                    End If
                End If
            Next
        Else
            LogMe("No track can be added from the selected category/subcategory/genre using Load From Category event action.", True)
        End If
        MysqlOP = Nothing
        SqlQuery = Nothing
        SqlCount = 0
        mySqlData.Dispose()
        SqlFilters = Nothing
        Return _result

    End Function
    Public Shared Function GetIDFromPath(ByVal filePath As String) As Integer
        ' Matches the whole stored path exactly and returns 0 when the file is not in the table.
        Dim _trackID As Integer = 0
        Dim MysqlOP As New MysqlClass
        Dim mySqlData As New DataSet
        Dim SqlQuery As String = Nothing
        Dim SqlCount As Integer = 0
        'Check if the selected file is in the DB
        SqlQuery = "SELECT `ID` FROM `songs` WHERE `path`='" & QueryFix(filePath) & "' LIMIT 1;"
        SqlCount = MysqlOP.MysqlQuery(SqlQuery, mySqlData)
        If SqlCount > 0 Then
            _trackID = CInt(mySqlData.Tables(0).Rows(0).Item("ID").ToString)
        End If
        SqlCount = 0
        SqlQuery = Nothing
        MysqlOP = Nothing
        mySqlData.Dispose()

        Return _trackID
    End Function
    Public Shared Function TrackExists(ByVal filePath As String) As Boolean
        ' Matches by file name only: any stored path ending in the same name counts. Example:
        ' "C:\A\song.mp3" and "D:\B\song.mp3" both match "song.mp3".
        Dim MysqlOP As New MysqlClass
        Dim mySqlData As New DataSet
        Dim SqlQuery As String = Nothing
        Dim _exists As Boolean = False
        'Check if the selected file is in the DB
        SqlQuery = "SELECT `path` FROM `songs` WHERE `path` LIKE '%" & QueryFix(System.IO.Path.GetFileName(filePath)) & "' LIMIT 1;"
        If MysqlOP.MysqlQuery(SqlQuery, mySqlData) > 0 Then
            _exists = True
        End If
        MysqlOP = Nothing
        mySqlData.Dispose()
        SqlQuery = Nothing

        Return _exists
    End Function
    Public Shared Function TrackExists(ByVal artist As String, ByVal title As String, ByVal rrr As String) As Boolean
        ' Needs an exact match on both artist and title.
        Dim MysqlOP As New MysqlClass
        Dim mySqlData As New DataSet
        Dim SqlQuery As String = Nothing
        Dim _exists As Boolean = False
        'Check if the selected file is in the DB
        SqlQuery = "SELECT `ID` FROM `songs` WHERE `artist`='" & QueryFix(artist) & "' AND `title`='" & QueryFix(title) & "' LIMIT 1;"
        If MysqlOP.MysqlQuery(SqlQuery, mySqlData) > 0 Then
            _exists = True
        End If
        MysqlOP = Nothing
        mySqlData.Dispose()
        SqlQuery = Nothing
        Return _exists
    End Function
    Public Shared Function CheckTrackID(ByVal songID As Integer) As Boolean
        ' True when a row with exactly this ID exists.
        Dim _TrackIDExists As Boolean = False
        Dim MysqlOP As New MysqlClass
        Dim mySqlData As New DataSet
        Dim SqlQuery As String = Nothing
        Dim SqlCount As Integer = 0
        SqlQuery = "SELECT `ID` FROM `songs` WHERE ID=" & songID & " LIMIT 1;"
        SqlCount = MysqlOP.MysqlQuery(SqlQuery, mySqlData)
        If SqlCount > 0 Then
            _TrackIDExists = True
        End If
        SqlCount = 0
        SqlQuery = Nothing
        MysqlOP = Nothing
        mySqlData.Dispose()
        Return _TrackIDExists
    End Function
    Public Shared Function SplitSongCue(ByVal SongTime As String, ByVal cuePoint As String) As Double
        ' Returns the number in the first "&"-separated segment that contains cuePoint anywhere,
        ' after removing that segment's first 4 characters. Keys must therefore be 4 characters
        ' long, "=" included. Example: "&sta=1.5&xta=180,2" with "xta=" gives "180,2", then
        ' "180.2", then 180.2. A missing key gives 0.
        Dim _TimeItem As Double = 0
        Dim _Time = SongTime.Split(New String() {"&"}, StringSplitOptions.RemoveEmptyEntries)
        For i As Integer = 0 To UBound(_Time)
            If _Time(i).Contains(cuePoint) Then
                Dim _working_time As String = _Time(i).Remove(0, 4)
                _TimeItem = String2Double(_working_time.Replace(",", "."))
                Exit For
            End If
        Next
        _Time = Nothing
        Return _TimeItem
    End Function
    Public Shared Function EnableTrack(ByVal trackID As Integer, ByVal trackEnable As Boolean) As Boolean
        ' An ID of 0 or less returns False without running a query. Otherwise the result is True
        ' when SQLInsert returns a positive value.
        Dim _enabledOK As Boolean = False
        If trackID > 0 Then
            Dim MysqlOP As New MysqlClass
            Dim SqlQuery As String = Nothing
            If trackEnable Then
                SqlQuery = "UPDATE `songs` SET `enabled` = 1 WHERE `ID` = " & trackID & ";"
            Else
                SqlQuery = "UPDATE `songs` SET `enabled` = 0 WHERE `ID` = " & trackID & ";"
            End If
            If MysqlOP.SQLInsert(SqlQuery) > 0 Then
                _enabledOK = True
            End If
            MysqlOP = Nothing
        End If
        Return _enabledOK
    End Function
    Public Shared Function DeleteTrack(ByVal songID As Integer) As Boolean
        ' Returns True whatever the DELETE actually did.
        Dim MysqlOP As New MysqlClass
        'Perform Delete operation
        Dim SqlQuery As String = Nothing
        SqlQuery = "DELETE FROM `songs` WHERE ID=" & songID
        MysqlOP.SQLInsert(SqlQuery)
        SqlQuery = Nothing
        Return True
    End Function
    Public Shared Function ClearSubcategory(ByVal subID As Integer) As Boolean
        ' Deletes every track in the subcategory. True only when SQLInsert returns a positive
        ' value, so an empty subcategory gives False.
        Dim MysqlOP As New MysqlClass
        Dim _deleteOK As Boolean = False
        Dim SqlQuery As String = "DELETE FROM `songs` WHERE `id_subcat`= '" & subID & "';"
        If MysqlOP.SQLInsert(SqlQuery) > 0 Then
            _deleteOK = True
        End If
        SqlQuery = Nothing
        MysqlOP = Nothing
        Return _deleteOK
    End Function
    Public Shared Function SetTrackType(ByVal newType As Integer, ByVal songID As Integer) As Boolean
        ' Returns True whatever the UPDATE did; the same holds for the subcategory, genre and
        ' global reset methods below.
        Dim MysqlOP As New MysqlClass
        Dim SqlQuery As String = "UPDATE `songs` SET `song_type` = '" & newType & "' WHERE `ID`=" & songID

        MysqlOP.SQLInsert(SqlQuery)
        SqlQuery = Nothing
        MysqlOP = Nothing

        Return True
    End Function
    Public Shared Function SetTrackSubcategory(ByVal newSubcategoryID As Integer, ByVal songID As Integer) As Boolean
        Dim MysqlOP As New MysqlClass
        Dim SqlQuery As String = "UPDATE `songs` SET `id_subcat` = '" & newSubcategoryID & "' WHERE `ID`=" & songID & ";"

        MysqlOP.SQLInsert(SqlQuery)
        SqlQuery = Nothing
        MysqlOP = Nothing

        Return True
    End Function
    Public Shared Function SetTrackGenre(ByVal newGenreID As Integer, ByVal songID As Integer) As Boolean
        Dim MysqlOP As New MysqlClass
        Dim SqlQuery As String = "UPDATE `songs` SET `id_genre` = '" & newGenreID & "' WHERE `ID`=" & songID

        MysqlOP.SQLInsert(SqlQuery)
        SqlQuery = Nothing
        MysqlOP = Nothing

        Return True
    End Function
    Public Shared Function ResetGlobalPriorities() As Boolean
        ' Every track's weight is set to DefaultTrackPriority.
        Dim MysqlOP As New MysqlClass
        Dim SqlQuery As String = "UPDATE `songs` SET `weight` = '" & DefaultTrackPriority & "';"
        MysqlOP.SQLInsert(SqlQuery)
        SqlQuery = Nothing
        MysqlOP = Nothing

        Return True
    End Function
    Public Shared Function ResetGlobalPlayCounts() As Boolean
        Dim MysqlOP As New MysqlClass
        Dim SqlQuery As String = "UPDATE `songs` SET `count_played` = '0';"
        MysqlOP.SQLInsert(SqlQuery)
        SqlQuery = Nothing
        MysqlOP = Nothing

        Return True
    End Function
    Public Shared Function ResetGlobalLastPlayed(ByVal subcatID As Integer) As Boolean
        Dim MysqlOP As New MysqlClass
        Dim SqlQuery As String = Nothing
        ' subcatID 0 means every track. Both timestamps get the fixed sentinel value used by the
        ' date filters in this file, which puts these tracks first in least-recently-played order
        ' and clear of the 60-minute rotation rule.
        If subcatID = 0 Then
            SqlQuery = "UPDATE `songs` SET `date_played` = '2002-01-01 00:00:01', `artist_played`='2002-01-01 00:00:01';"
        Else
            SqlQuery = "UPDATE `songs` SET `date_played` = '2002-01-01 00:00:01', `artist_played`='2002-01-01 00:00:01' WHERE `id_subcat`=" & subcatID & ";"
        End If
        MysqlOP.SQLInsert(SqlQuery)
        SqlQuery = Nothing
        MysqlOP = Nothing

        Return True
    End Function
    Public Shared Function RandomGlobalLastPlayed(ByVal subcatID As Integer) As Boolean
        Dim MysqlOP As New MysqlClass
        Dim SqlQuery As String = Nothing
        ' Each timestamp goes back by its own random number of seconds, up to 60*60*24*3 = 259200,
        ' which is three days. Example: rand() = 0.5 gives 129600 s, i.e. 36 hours ago.
        If subcatID = 0 Then
            SqlQuery = "UPDATE `songs` SET `date_played` = now()-interval floor(rand()*(60*60*24*3)) second, `artist_played`=now()-interval floor(rand()*(60*60*24*3)) second;"
        Else
            SqlQuery = "UPDATE `songs` SET `date_played` = now()-interval floor(rand()*(60*60*24*3)) second, `artist_played`=now()-interval floor(rand()*(60*60*24*3)) second WHERE `id_subcat`=" & subcatID & ";"
        End If
        MysqlOP.SQLInsert(SqlQuery)
        SqlQuery = Nothing
        MysqlOP = Nothing

        Return True
    End Function
    Public Shared Property ID3CueData(ByVal filePath As String) As String
        Get
            ' The cue string is kept in the tag's MusicIpId field. It is returned, with commas
            ' turned into dots, only when it contains "&sta="; otherwise the getter returns
            ' Nothing.
            Dim TagFile As TagLib.File = TagLib.File.Create(filePath)
            If Not String.IsNullOrEmpty(TagFile.Tag.MusicIpId) Then
                If TagFile.Tag.MusicIpId.Contains("&sta=") Then
                    Return TagFile.Tag.MusicIpId.ToString.Replace(",", ".")
                End If
            End If
            Return Nothing
        End Get

        Set(ByVal value As String)
            ' Nothing is never written. Only writable files are changed, errors are swallowed, and
            ' the tag file is disposed in Finally in every case.
            If value IsNot Nothing Then
                Dim TagFile As TagLib.File = Nothing
                Try
                    TagFile = TagLib.File.Create(filePath)
                    If TagFile IsNot Nothing AndAlso TagFile.Writeable Then
                        TagFile.Tag.MusicIpId = value
                        TagFile.Save()
                    End If
                Catch ex As Exception

                Finally
                    If TagFile IsNot Nothing Then TagFile.Dispose()
                End Try
            End If

        End Set
    End Property
#End Region

End Class
