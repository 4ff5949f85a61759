' Implements the host interface through which plugins reach the main window, the track database,
' the sound card settings and a mixer recorder. Most members pass straight through to properties
' and methods of MainForm or Vars, and several write-only properties only set flags on MainForm
' for it to act on. GetSongs is the largest path: it builds a SELECT on the songs table from the
' grid's visible columns, packs each result row into a delimited string ordered by TrackFields
' value, and then colours rows that were played recently or fall outside their date window. The
' import functions check whether a path is already known, read file info, insert the track and
' look up its ID. Record keeps the only state in the class, an encoder and a flag, so a True set
' must come before a False set for a stop to do anything.
Imports garraVan
Imports garraVan.Events
Imports garraVan.Vars
Imports garraVan.Tracks
Imports garraVan.Playlist

''' <summary>
''' Its only fields are the two recording fields near the end, so any other state a plugin changes
''' lives in MainForm, Vars or the database.
''' </summary>
Public Class ClassIHost
    Implements garraVan.IHost

    Private Delegate Sub EventStartDelegate(ByVal EventContent As String)

#Region "Players control"

    ReadOnly Property Soundcard(sc As SoundCards) As Integer() Implements IHost.GetSoundCard
        Get
            ' Each card role maps to the matching sc_ array, and any value not listed falls back
            ' to the main card's array.
            Select Case sc
                Case SoundCards.Main
                    Return sc_main
                Case SoundCards.Sweeper
                    Return sc_sweeper
                Case SoundCards.Aux
                    Return sc_aux1
                Case SoundCards.Monitor
                    Return sc_cue
                Case SoundCards.Carts
                    Return sc_carts
                Case SoundCards.VoiceTracker
                    Return sc_vt
                Case SoundCards.Input
                    Return sc_input
                Case Else
                    Return sc_main
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Clears the grid, queries songs matching sqlFilter, fills one grid row per result and returns
    ''' the count MysqlQuery reported; rows are only added when that count is positive. sqlFilter is
    ''' inserted verbatim after WHERE, so it must be a complete condition such as "`enabled`=1".
    ''' </summary>
    Function GetSongs(sqlFilter As String, ByRef dgv As DataGridView) As Integer Implements IHost.GetSongs
        dgv.Rows.Clear()
        Dim sqlquery As String = "SELECT "
        sqlquery += "`ID`, "
        sqlquery += "`path`, "
        sqlquery += "`enabled`, "
        sqlquery += "`date_played`, "
        sqlquery += "`artist_played`, "
        ' Optional columns join the SELECT only when their grid column exists and is visible, and
        ' the loop below reads them only under the same ColumnShown test, so no absent column is
        ' ever read.
        If ColumnShown(dgv, TrackFields.CountPlayed) Then sqlquery += "`count_played`, "
        sqlquery += "`start_date`, "
        sqlquery += "`end_date`, "
        If ColumnShown(dgv, TrackFields.Weight) Then sqlquery += "`weight`, "
        sqlquery += "`cue_times`, "
        If ColumnShown(dgv, TrackFields.Artist) Then sqlquery += "`artist`, "
        If ColumnShown(dgv, TrackFields.OriginalArtist) Then sqlquery += "`original_artist`, "
        If ColumnShown(dgv, TrackFields.Title) Then sqlquery += "`title`, "
        If ColumnShown(dgv, TrackFields.Album) Then sqlquery += "`album`, "
        If ColumnShown(dgv, TrackFields.Composer) Then sqlquery += "`composer`, "
        If ColumnShown(dgv, TrackFields.year) Then sqlquery += "`year`, "
        If ColumnShown(dgv, TrackFields.TrackNo) Then sqlquery += "`track_no`, "
        If ColumnShown(dgv, TrackFields.DiscNo) Then sqlquery += "`disc_no`, "
        If ColumnShown(dgv, TrackFields.Publisher) Then sqlquery += "`publisher`, "
        If ColumnShown(dgv, TrackFields.copyright) Then sqlquery += "`copyright`, "
        If ColumnShown(dgv, TrackFields.isrc) Then sqlquery += "`isrc`, "
        If ColumnShown(dgv, TrackFields.bpm) Then sqlquery += "`bpm`, "
        ' album_art is always the last selected column and carries no trailing comma, which keeps
        ' the optional fields above free to drop out without leaving a dangling comma before FROM.
        sqlquery += "`album_art` "
        sqlquery += "FROM `songs` WHERE " & sqlFilter & ";"
        Dim ds As New DataSet
        Dim SqlClass As New MysqlClass()
        Dim iTotal As Integer = SqlClass.MysqlQuery(sqlquery, ds)
        If iTotal > 0 Then
            For i As Integer = 0 To iTotal - 1
                Dim NewRow As DataGridViewRow
                Dim RowFields As String = ""
                Dim sta As Double
                Dim xta As Double
                Dim Int As Double
                Dim cue_times As String = ds.Tables(0).Rows(i).Item("cue_times").ToString
                ' SplitSongCue's result is clamped so a missing or non-positive cue becomes 0.
                sta = SplitSongCue(cue_times, "sta=") 'fade-up
                If sta <= 0 Then sta = 0
                xta = SplitSongCue(cue_times, "xta=") 'fade-down
                If xta <= 0 Then xta = 0
                Int = SplitSongCue(cue_times, "int=") 'Intro
                ' sta is never negative after clamping, so this only tests Int > 0. The intro
                ' becomes relative to the fade-up point, for example sta 2.5 and int 12.5 give an
                ' intro of 10 seconds, and an intro of 0 or less shows as 0.
                If sta >= 0 And Int > 0 Then Int -= sta Else Int = 0
                ' The fields are appended strictly in TrackFields order, because each grid column
                ' later picks its value from the split array at the index equal to its TrackFields
                ' value: slots 0 to 9 here, ID at 10, path at 11, then 12 to 23. A hidden field
                ' still takes its slot, filled with "-", so later indexes don't shift.
                If ColumnShown(dgv, 0) Then
                    RowFields += ds.Tables(0).Rows(i).Item("artist").ToString & "‡"
                Else
                    RowFields += "-" & "‡"
                End If
                If ColumnShown(dgv, 1) Then
                    RowFields += ds.Tables(0).Rows(i).Item("title").ToString & "‡"
                Else
                    RowFields += "-" & "‡"
                End If
                If ColumnShown(dgv, 2) Then
                    RowFields += ds.Tables(0).Rows(i).Item("album").ToString & "‡"
                Else
                    RowFields += "-" & "‡"
                End If
                If ColumnShown(dgv, 3) Then
                    RowFields += Un4seen.Bass.Utils.FixTimespan(Int, "HHMMSS") & "‡"
                Else
                    RowFields += "-" & "‡"
                End If
                If ColumnShown(dgv, 4) Then
                    ' The shown duration runs from fade-up to fade-down, for example xta 200 and
                    ' sta 2.5 give 197.5 seconds, formatted as hours, minutes and seconds.
                    RowFields += Un4seen.Bass.Utils.FixTimespan(xta - sta, "HHMMSS") & "‡"
                Else
                    RowFields += "-" & "‡"
                End If
                If ColumnShown(dgv, 5) Then
                    RowFields += ds.Tables(0).Rows(i).Item("bpm").ToString & "‡"
                Else
                    RowFields += "-" & "‡"
                End If
                If ColumnShown(dgv, 6) Then
                    RowFields += ds.Tables(0).Rows(i).Item("original_artist").ToString & "‡"
                Else
                    RowFields += "-" & "‡"
                End If
                If ColumnShown(dgv, 7) Then
                    RowFields += ds.Tables(0).Rows(i).Item("composer").ToString & "‡"
                Else
                    RowFields += "-" & "‡"
                End If
                If ColumnShown(dgv, 8) Then
                    RowFields += ds.Tables(0).Rows(i).Item("year").ToString & "‡"
                Else
                    RowFields += "-" & "‡"
                End If
                If ColumnShown(dgv, 9) Then
                    RowFields += ds.Tables(0).Rows(i).Item("publisher").ToString & "‡"
                Else
                    RowFields += "-" & "‡"
                End If
                ' ID and path fill slots 10 and 11 with no visibility test because both are always
                ' in the SELECT.
                RowFields += ds.Tables(0).Rows(i).Item("ID").ToString & "‡"
                RowFields += ds.Tables(0).Rows(i).Item("path").ToString & "‡"
                If ColumnShown(dgv, 12) Then
                    RowFields += ds.Tables(0).Rows(i).Item("enabled").ToString & "‡"
                Else
                    RowFields += "-" & "‡"
                End If
                If ColumnShown(dgv, 13) Then
                    RowFields += ds.Tables(0).Rows(i).Item("weight").ToString & "‡"
                Else
                    RowFields += "-" & "‡"
                End If
                If ColumnShown(dgv, 14) Then
                    RowFields += ds.Tables(0).Rows(i).Item("track_no").ToString & "‡"
                Else
                    RowFields += "-" & "‡"
                End If
                If ColumnShown(dgv, 15) Then
                    RowFields += ds.Tables(0).Rows(i).Item("disc_no").ToString & "‡"
                Else
                    RowFields += "-" & "‡"
                End If
                If ColumnShown(dgv, 16) Then
                    RowFields += ds.Tables(0).Rows(i).Item("date_played").ToString & "‡"
                Else
                    RowFields += "-" & "‡"
                End If
                If ColumnShown(dgv, 17) Then
                    RowFields += ds.Tables(0).Rows(i).Item("artist_played").ToString & "‡"
                Else
                    RowFields += "-" & "‡"
                End If
                If ColumnShown(dgv, 18) Then
                    RowFields += ds.Tables(0).Rows(i).Item("copyright").ToString & "‡"
                Else
                    RowFields += "-" & "‡"
                End If
                If ColumnShown(dgv, 19) Then
                    RowFields += ds.Tables(0).Rows(i).Item("isrc").ToString & "‡"
                Else
                    RowFields += "-" & "‡"
                End If
                If ColumnShown(dgv, 20) Then
                    RowFields += ds.Tables(0).Rows(i).Item("album_art").ToString & "‡"
                Else
                    RowFields += "-" & "‡"
                End If
                If ColumnShown(dgv, 21) Then
                    RowFields += ds.Tables(0).Rows(i).Item("count_played").ToString & "‡"
                Else
                    RowFields += "-" & "‡"
                End If
                If ColumnShown(dgv, 22) Then
                    RowFields += ds.Tables(0).Rows(i).Item("start_date").ToString & "‡"
                Else
                    RowFields += "-" & "‡"
                End If
                If ColumnShown(dgv, 23) Then
                    RowFields += ds.Tables(0).Rows(i).Item("end_date").ToString & "‡"
                Else
                    RowFields += "-" & "‡"
                End If
                ' Every field ends with the delimiter, so the split yields the 24 fields plus one
                ' trailing empty element, which no TrackFields value reaches.
                Dim Values() As String = RowFields.Split("‡"c)
                NewRow = dgv.Rows.Item(dgv.Rows.Add())
                For Each col As DataGridViewColumn In dgv.Columns
                    ' Each column's Name must parse as a TrackFields member. Enum.Parse throws for
                    ' any other name, and that exception is not caught here.
                    NewRow.Cells(col.Index).Value = Values([Enum].Parse(GetType(TrackFields), col.Name))
                Next
                ' Minutes since the track was last played. Date.Parse throws on a value it can't
                ' read, and nothing here catches it.
                Dim iLast As Long = DateDiff(DateInterval.Minute, Date.Parse(ds.Tables(0).Rows(i).Item("date_played").ToString), DateTime.Now) 'lastplayed
                Dim iLastArtist As Long
                ' Without HighPlayedArtists only the track's own repeat interval marks a row. With
                ' it, a row is also marked when its artist played within RepeatArtistInteval. For
                ' example, last played 30 minutes ago with RepeatTrackInterval 60 colours the row.
                If HighPlayedArtists = False Then
                    If iLast <= RepeatTrackInterval Then
                        If NewRow IsNot Nothing Then
                            With NewRow
                                .DefaultCellStyle.BackColor = Color.FromArgb(ColorPlayed)
                                .DefaultCellStyle.ForeColor = Color.White
                            End With
                        End If
                    End If
                Else
                    iLastArtist = DateDiff(DateInterval.Minute, Date.Parse(ds.Tables(0).Rows(i).Item("artist_played").ToString), DateTime.Now)
                    If iLast <= RepeatTrackInterval Or iLastArtist <= RepeatArtistInteval Then
                        If NewRow IsNot Nothing Then
                            With NewRow
                                .DefaultCellStyle.BackColor = Color.FromArgb(ColorPlayed)
                                .DefaultCellStyle.ForeColor = Color.White
                            End With
                        End If
                    End If
                End If
                ' start_date and end_date are always selected because this check reads them even
                ' when their columns are hidden.
                Dim sDate, eDate, zeroDate As DateTime
                sDate = DateTime.Parse(ds.Tables(0).Rows(i).Item("start_date").ToString)
                eDate = DateTime.Parse(ds.Tables(0).Rows(i).Item("end_date").ToString)
                zeroDate = DateTime.Parse("2002-01-01 00:00:01")
                ' The window is checked when both dates differ from the fixed zeroDate timestamp,
                ' or when the track is disabled. A disabled track with both dates still at
                ' zeroDate has an end date in the past, so it always gets the disabled colour.
                If ((sDate <> zeroDate And eDate <> zeroDate) Or ds.Tables(0).Rows(i).Item("enabled").ToString = "0") AndAlso NewRow IsNot Nothing Then
                    ' This colour is set after the played colour, so a row that is both recently
                    ' played and outside its window shows ColorDisabled.
                    If sDate > DateTime.Now Or eDate < DateTime.Now Then
                        With NewRow
                            Dim font As Font = .DefaultCellStyle.Font
                            .DefaultCellStyle.BackColor = Color.FromArgb(ColorDisabled)
                            .DefaultCellStyle.ForeColor = Color.White
                        End With
                    End If
                End If
            Next
        End If
        Return iTotal
    End Function

    ''' <summary>A grid column of the field exists (plug-ins leave hidden ones out) and is visible.</summary>
    Private Shared Function ColumnShown(dgv As DataGridView, field As TrackFields) As Boolean
        ' Contains is tested first, so the name lookup only runs for a column that exists.
        Return dgv.Columns.Contains(field.ToString) AndAlso dgv.Columns(field.ToString).Visible
    End Function
#End Region

#Region "Mute / Volume controls"
    Property UnmuteInput As Boolean Implements IHost.UnmuteInput
        Get
            Return MainForm.UnmuteInput
        End Get
        Set(value As Boolean)
            MainForm.UnmuteInput = value
        End Set
    End Property

    Property MainMute As Boolean Implements IHost.MainMute
        Get
            Return MainForm.MainMute
        End Get
        Set(value As Boolean)
            MainForm.MainMute = value
        End Set
    End Property
    Property MainVolume As Single Implements IHost.MainVolume
        Get
            Return MainForm.MainVolume
        End Get
        Set(value As Single)
            MainForm.MainVolume = value
        End Set
    End Property
    Property MainTrackVolume As Single Implements IHost.MainTrackVolume
        Get
            Return MainForm.MainTrackVolume
        End Get
        Set(value As Single)
            MainForm.MainTrackVolume = value
        End Set
    End Property
#End Region

#Region "Main Playlist Control"

    ''' <summary>
    ''' Position 0 inserts the loaded playlist at the top, 2 replaces the whole list, and 1 or any
    ''' other value appends. Every branch raises PlaylistChanged, and the result is always True.
    ''' </summary>
    Function AddPlaylist(PlaylistID As Integer, PlaylistPosition As Integer) As Boolean Implements IHost.AddPlaylist
        Select Case PlaylistPosition
            Case 0
                MainForm.MainPlaylist.InsertRange(0, LoadPlaylist(PlaylistID, True))
                MainForm.PlaylistChanged = True
            Case 1
                MainForm.MainPlaylist.AddRange(LoadPlaylist(PlaylistID, True))
                MainForm.PlaylistChanged = True
            Case 2
                MainForm.MainPlaylist = LoadPlaylist(PlaylistID, True)
                MainForm.PlaylistChanged = True
            Case Else
                MainForm.MainPlaylist.AddRange(LoadPlaylist(PlaylistID, True))
                MainForm.PlaylistChanged = True
        End Select
        Return True
    End Function

    ''' <summary>
    ''' Same position rules as the ID overload, but the tracks come from an M3U file read by
    ''' LoadM3UPlaylist.
    ''' </summary>
    Function AddPlaylist(PlaylistPath As String, PlaylistPosition As Integer) As Boolean Implements IHost.AddPlaylist
        Select Case PlaylistPosition
            Case 0
                MainForm.MainPlaylist.InsertRange(0, LoadM3UPlaylist(PlaylistPath, True))
                MainForm.PlaylistChanged = True
            Case 1
                MainForm.MainPlaylist.AddRange(LoadM3UPlaylist(PlaylistPath, True))
                MainForm.PlaylistChanged = True
            Case 2
                MainForm.MainPlaylist = LoadM3UPlaylist(PlaylistPath, True)
                MainForm.PlaylistChanged = True
            Case Else
                MainForm.MainPlaylist.AddRange(LoadM3UPlaylist(PlaylistPath, True))
                MainForm.PlaylistChanged = True
        End Select
        Return True
    End Function

    Sub PlayPlaylistTrack(trackNumber As Integer, ByVal WithFade As Boolean) Implements IHost.PlayPlaylistTrack
        ' Only the upper bound is checked, so a number past the end is ignored while a negative
        ' one is passed to PlayNext as given.
        If trackNumber < MainForm.MainPlaylist.Count Then
            MainForm.PlayNext(trackNumber, WithFade)
        End If
    End Sub

    WriteOnly Property RestartTrack As Boolean Implements IHost.RestartTrack
        Set(value As Boolean)
            MainForm.RestartTrack = value
        End Set
    End Property

    Property Pause As Boolean Implements IHost.Pause
        Get
            Return MainForm.PausePlayers
        End Get
        Set(value As Boolean)
            MainForm.PausePlayers = value
        End Set
    End Property

    WriteOnly Property PlayFromIntro As Boolean Implements IHost.PlayFromIntro
        Set(value As Boolean)
            MainForm.PlayFromIntro = value
        End Set
    End Property

    WriteOnly Property PlayFromLoop As Boolean Implements IHost.PlayFromLoop
        Set(value As Boolean)
            MainForm.PlayFromLoop = value
        End Set
    End Property

    WriteOnly Property PlayFromOutro As Boolean Implements IHost.PlayFromOutro
        Set(value As Boolean)
            MainForm.PlayFromOutro = value
        End Set
    End Property

    Property PauseEvents As Boolean Implements IHost.PauseEvents
        Get
            Return MainForm.PauseEvents
        End Get
        Set(value As Boolean)
            MainForm.PauseEvents = value
        End Set
    End Property

    WriteOnly Property StopPlaying As Boolean Implements IHost.StopPlaying
        Set(value As Boolean)
            ' Assigns MainForm's parameterized default property with the argument True;
            ' StopPlayingWithoutFade does the same with False.
            My.Forms.MainForm(True) = value
        End Set
    End Property

    WriteOnly Property StopPlayingWithoutFade As Boolean Implements IHost.StopPlayingWithoutFade
        Set(value As Boolean)
            My.Forms.MainForm(False) = value
        End Set
    End Property

    WriteOnly Property UpdatePlaylist As Boolean Implements IHost.UpdatePlaylist
        Set(value As Boolean)
            ' Only True raises the flag; setting False never clears a pending change.
            If value = True Then
                MainForm.PlaylistChanged = True
            End If
        End Set
    End Property

    Sub Add2Playlist(ByVal trackID As Integer, Optional PlaylistPosition As Integer = 0) Implements IHost.Add2Playlist
        ' The extra arguments to AddToPlaylist are fixed here, so plugins choose only the track
        ' and the position.
        AddToPlaylist(trackID, -1, PlaylistPosition, False, -100, False)
    End Sub

    Sub Add2Playlist(ByVal trackID As TrackPlayer, Optional PlaylistPosition As Integer = 0) Implements IHost.Add2Playlist
        MainForm.Add2Playlist(trackID, PlaylistPosition)
    End Sub

    Sub DeleteFromPlaylist(trackNumber As Integer) Implements IHost.DeleteFromPlaylist
        MainForm.DeleteFromPlaylist(trackNumber)
    End Sub

    ReadOnly Property NowPlayingHandle As Integer Implements IHost.NowPlayingHandle
        Get
            Return MainForm.PlayingSong.PlayerID
        End Get
    End Property

    ReadOnly Property QueueCount As Integer Implements IHost.QueueCount
        Get
            Return MainForm.Playlist.Count
        End Get
    End Property

    WriteOnly Property ClearPlaylist As Boolean Implements IHost.ClearPlaylist
        Set(value As Boolean)
            MainForm.ClearPlaylist = value
        End Set
    End Property

    Property MainPlaylist As List(Of TrackPlayer) Implements IHost.MainPlaylist
        Get
            ' The getter and setter work on MainForm.Playlist, which is a different member from
            ' the MainPlaylist list that AddPlaylist changes. Setting the property also raises
            ' PlaylistChanged.
            Return MainForm.Playlist
        End Get
        Set(value As List(Of TrackPlayer))
            MainForm.Playlist = value
            MainForm.PlaylistChanged = True
        End Set
    End Property

    ReadOnly Property RemainingTime As Double Implements IHost.RemainingTime
        Get
            Return MainForm.RemainingTime
        End Get
    End Property

#End Region

#Region "Library management"
    Property titleMain As String Implements IHost.titleMain
        Get
            Return MainForm.MainTitle
        End Get
        Set(value As String)
            MainForm.MainTitle = value
        End Set
    End Property

    Function ImportFile(ByVal filePaths() As String, ByVal fromURL As Boolean, Optional subcatID As Integer = 0, Optional genreID As Integer = 0) As Integer Implements IHost.ImportFile
        ' Whatever importing happens is done by ClassImport's constructor. The object is not kept,
        ' and the result is always 1 whatever it imported.
        Dim importClass As New ClassImport(filePaths, subcatID, genreID)
        Return 1
    End Function

    ''' <summary>
    ''' Returns 1 when a new track was imported and 0 when the path already exists, file info gave
    ''' PlayerID 0, or ImportTrack failed. The result is a success marker, not a database ID.
    ''' </summary>
    Function ImportFile(ByVal filePath As String, ByVal fromURL As Boolean, Optional subcatID As Integer = 0, Optional genreID As Integer = 0) As Integer Implements IHost.ImportFile
        Dim TrackID As Integer = 0
        If TrackExists(filePath) = False Then
            Dim newSong As SongData = Nothing
            ' fromURL selects the internet stream type, otherwise the path is read as a music
            ' file.
            If fromURL Then
                newSong = GetFileInfo(filePath, TrackTypes.InternetStream, True)
            Else
                newSong = GetFileInfo(filePath, TrackTypes.Music, True)
            End If
            If newSong.PlayerID <> 0 Then
                newSong.IDSubcat = subcatID
                newSong.IDGenre = genreID
                If ImportTrack(newSong) Then
                    TrackID = 1
                End If
            End If
        End If
        Return TrackID
    End Function

    ''' <summary>
    ''' Returns the track's database ID. An already known path returns its existing ID with no
    ''' import, and 0 means the extension is not a play format, the file info could not be read, or
    ''' the inserted row was not found again.
    ''' </summary>
    Function ImportFile(ByVal fileData As TrackPlayer) As Integer Implements IHost.ImportFile
        Dim trackID As Integer = 0
        ' The file extension, prefixed with "*", must appear in PlayFormats, which holds wildcard
        ' patterns.
        If PlayFormats.Contains("*" & Utils.FileNameExtension(fileData.TrackData.Path)) Then
            Dim sqlquery As String
            Dim Sqlclass As New MysqlClass
            sqlquery = Nothing
            Dim ds As New DataSet
            ' The path is escaped with QueryFix before it goes into the quoted literal, and LIMIT
            ' 1 takes the first match.
            sqlquery = "SELECT `ID` FROM `songs` WHERE `path`='" & Utils.QueryFix(fileData.TrackData.Path) & "' LIMIT 1;"
            Dim iTotal As Integer = Sqlclass.MysqlQuery(sqlquery, ds)
            If iTotal > 0 Then
                trackID = CInt(ds.Tables(0).Rows(0).Item("ID").ToString)
            Else
                trackID = 0
            End If
            If trackID = 0 Then
                ' TrackData is replaced by freshly read file info, so any category or genre the
                ' caller set is overwritten here before the defaults below are applied.
                fileData.TrackData = GetFileInfo(fileData.TrackData.Path, fileData.TrackData.TrackType, True)
                If fileData.TrackData.PlayerID <> 0 Then
                    ' A zero subcategory or genre falls back to the configured defaults, so an
                    ' imported track never carries 0 in either.
                    If fileData.TrackData.IDSubcat = 0 Then fileData.TrackData.IDSubcat = Vars.DefaultSubcategory
                    If fileData.TrackData.IDGenre = 0 Then fileData.TrackData.IDGenre = Vars.DefaultGenre
                    ' ImportTrack's result is not checked; the lookup that follows decides the
                    ' returned ID, so a failed insert returns 0.
                    ImportTrack(fileData.TrackData)
                    ds = New DataSet
                    sqlquery = "SELECT `ID` FROM `songs` WHERE `path`='" & Utils.QueryFix(fileData.TrackData.Path) & "';"
                    iTotal = Sqlclass.MysqlQuery(sqlquery, ds)
                    If iTotal > 0 Then
                        trackID = CInt(ds.Tables(0).Rows(0).Item("ID").ToString)
                    End If
                End If
                Sqlclass = Nothing
                sqlquery = Nothing
                ds.Dispose()
            End If
        End If
        Return trackID
    End Function

    ReadOnly Property ProgramAuthor As String Implements IHost.ProgramAuthor
        Get
            Return "NORTHWIND AUDIO SOFTWARE"
        End Get
    End Property

    ReadOnly Property ProgramName As String Implements IHost.ProgramName
        Get
            Return "DorneLio"
        End Get
    End Property

    Public WriteOnly Property ReloadZones As Boolean Implements IHost.ReloadZones
        Set(value As Boolean)
            MainForm.RefreshZones = value
        End Set
    End Property

    Property Playlist2FullScreen As Boolean Implements IHost.Playlist2FullScreen
        Get
            Return MainForm.FullPlaylist
        End Get
        Set(value As Boolean)
            MainForm.FullPlaylist = value
        End Set
    End Property

    ReadOnly Property SearchResults As Integer Implements IHost.SearchResults
        Get
            Return garraVan.Vars.SearchResult
        End Get
    End Property

#End Region

#Region "Event Scheduler and global RDJ"
    Property MainAutoDJ As Boolean Implements IHost.MainAutoDJ
        Get
            Return MainForm.AutoDJ
        End Get
        Set(value As Boolean)
            MainForm.AutoDJ = value
        End Set
    End Property
    Property MainAssisted As Boolean Implements IHost.MainAssisted
        Get
            Return MainForm.PlayAssisted
        End Get
        Set(value As Boolean)
            MainForm.PlayAssisted = value
        End Set
    End Property

    ''' <summary>
    ''' TrackType is used directly as an index into Vars.TypesData.
    ''' </summary>
    ReadOnly Property TypesData(TrackType As Integer) As String Implements IHost.GetTypeTitle
        Get
            Return Vars.TypesData(TrackType).TypeTitle
        End Get
    End Property

    ReadOnly Property TypesColor(TrackType As Integer) As Integer Implements IHost.GetTypeColor
        Get
            Return Vars.TypesData(TrackType).TypeColor
        End Get
    End Property

    WriteOnly Property RefreshEvents As Boolean Implements IHost.RefreshEvents
        Set(value As Boolean)
            MainForm.ReloadEvents = value
        End Set
    End Property

    ''' <summary>
    ''' ShowDialog makes this modal: the call returns only after the editor closes. ShowTrackDetails
    ''' below uses Show and returns at once.
    ''' </summary>
    Public Sub ShowTrackEditor(ByVal trackData As TrackPlayer, ByVal PluginName As String, Optional Position As Integer = -1) Implements IHost.ShowTrackEditor
        Dim pForm As New FormSongCueEdit(PluginName)
        pForm.editSong = trackData
        pForm.trackPosition = Position
        pForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Also modal. SearchMode, MinimumSeconds and TrackIndex are set before the window opens.
    ''' </summary>
    Public Sub ShowTracksWindow(plugName As String, trackType As Integer, minTrackDuration As Double, Optional Position As Integer = -1) Implements IHost.ShowTracksWindow
        Dim trackForm As New FormSongs(plugName, Nothing)
        trackForm.SearchMode = trackType
        trackForm.MinimumSeconds = minTrackDuration
        trackForm.TrackIndex = Position
        trackForm.ShowDialog()
    End Sub

    Public Sub ShowTrackDetails(ByVal trackData As TrackPlayer, ByVal RefreshPlaylist As Boolean, Optional Position As Integer = -1) Implements IHost.ShowTrackDetails
        Dim newForm As New FormSongDetails
        newForm.editSong = trackData
        newForm.InPlaylist = RefreshPlaylist
        newForm.trackPosition = Position
        newForm.Show()
    End Sub

    Public Sub ShowCategoriesEditor() Implements IHost.ShowCategoriesEditor
        Dim pForm As New FormCategories(Nothing)
        pForm.Show()
    End Sub

    Public Sub ShowImportFolder() Implements IHost.ShowImportFolder
        Dim pForm As New FormMassImport
        pForm.Show()
    End Sub

    Public Function GetPluginActions() As List(Of EventAction) Implements IHost.GetPluginActions
        Return ActionList
    End Function

    Public Sub RunPluginAction(EventItem As EventAction, Optional ByVal args As String() = Nothing) Implements IHost.RunPluginAction
        ' Every plugin whose name matches runs the action, not only the first one, unlike
        ' ShowTrackDetailsWindow and PlayCartByNumber, which stop at the first match.
        If MainForm.Plugins IsNot Nothing Then
            For Each plugin As IPlugin In MainForm.PluginList
                If plugin.PluginName = EventItem.PluginName Then
                    plugin.RunAction(EventItem.ActionName, args)
                End If
            Next
        End If
    End Sub

    Public Sub ShowTrackDetailsWindow(ByVal TrackData As TrackPlayer) Implements IHost.ShowTrackDetailsWindow
        If MainForm.Plugins IsNot Nothing Then
            For Each plugin As IPlugin In MainForm.PluginList
                ' The track goes to the first plugin named "Song Details". If there is no such
                ' plugin, nothing happens.
                If plugin.PluginName = "Song Details" Then
                    plugin.AddTrack2Plugin(TrackData, 0, 0)
                    Return
                End If
            Next
        End If
    End Sub

    Public Sub ShowBaloon(iTitle As String, iMessage As String, iDuration As Integer) Implements IHost.ShowBaloon
        ' With ShowInfoWindow off, the message is dropped without notice.
        If ShowInfoWindow Then ShowMessage(iTitle, iMessage, iDuration, Nothing)
    End Sub

    Public Sub DebugAddLine(entry As String) Implements IHost.DebugAddLine
        MainForm.AddDebugLine = entry
    End Sub

    ''' <summary>
    ''' Starts the stored data of an enabled event through MainForm.StartEvent. The result is True
    ''' whether or not an event was found, so callers can't tell whether anything ran.
    ''' </summary>
    Public Function RunEvent(eventID As Integer) As Boolean Implements IHost.RunEvent
        ' IDs of 0 or below skip the query entirely.
        If eventID > 0 Then
            Dim eventData As String = Nothing
            Dim Sqlclass As New MysqlClass
            Dim ds As New DataSet
            Dim sqlquery As String
            ' The enabled column is compared with the text 'True', and the numeric ID is
            ' concatenated as is.
            sqlquery = "SELECT `data` FROM `events` WHERE `enabled`='" + "True" + "' AND `ID`=" & eventID & ";"
            Dim iTotal As Integer = Sqlclass.MysqlQuery(sqlquery, ds)
            If iTotal > 0 Then eventData = ds.Tables(0).Rows(0).Item("data").ToString
            Sqlclass = Nothing
            ds.Dispose()
            sqlquery = Nothing
            If eventData IsNot Nothing Then
                MainForm.StartEvent(eventData)
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Each call creates its own MysqlClass, so calls share no connection object through this
    ''' class.
    ''' </summary>
    Public Function MysqlQuery(query As String, ByRef ds As DataSet) As Integer Implements IHost.MysqlQuery
        Dim Sqlclass As New MysqlClass
        Dim iTotal As Integer = Sqlclass.MysqlQuery(query, ds)
        Sqlclass = Nothing
        Return iTotal
    End Function

    Public Function MysqlInsert(query As String) As Integer Implements IHost.MysqlInsert
        Dim Sqlclass As New MysqlClass
        Dim tID As Integer = Sqlclass.SQLInsert(query)
        Sqlclass = Nothing
        Return tID
    End Function

    Function SaveSetting(sender As String, Key As String, Value As String) As Boolean Implements IHost.SaveSetting
        ' Values are stored under both the sender and the key, so two plugins can use the same key
        ' without clashing. The result is always True.
        Settings.Item(sender, Key, "") = Value
        Return True
    End Function

    Function GetSetting(sender As String, Key As String, Optional defaultValue As String = "0") As String Implements IHost.GetSetting
        ' Without an explicit default, a missing setting reads as "0".
        Return Settings.Item(sender, Key, defaultValue)
    End Function

    Sub PlayCartByNumber(cartNumber As Integer) Implements IHost.PlayCartByNumber
        For Each plugin As IPlugin In MainForm.PluginList
            ' Only the first plugin named "Cart Players" receives the cart number, passed as a
            ' one-element string array. This loop does not check MainForm.Plugins before reading
            ' PluginList as the other plugin loops do.
            If plugin.PluginName = "Cart Players" Then
                plugin.RunAction("PlayCartNumber", New String() {cartNumber.ToString})
                Return
            End If
        Next
    End Sub

#End Region

    Public ReadOnly Property ProgramPath() As String Implements IHost.ProgramPath
        Get
            Return Application.StartupPath
        End Get
    End Property

    Property TrackLoop As Boolean Implements IHost.TrackLoop
        Get
            ' The loop state is read from the button, while the setter also sets
            ' NowPlaying.LoopPlayer, so the two stay in step only when changed through this
            ' property.
            Return MainForm.butLoop.Selected
        End Get
        Set(value As Boolean)
            MainForm.butLoop.Selected = value
            MainForm.NowPlaying.LoopPlayer = value
        End Set
    End Property

    ''' <summary>
    ''' True starts an MP3 recording of the main mixer into the records folder beside the program,
    ''' False stops it.
    ''' </summary>
    Property Record As Boolean Implements IHost.Record
        Get
            Return IsEncoding
        End Get
        Set(value As Boolean)
            If value Then
                ' A second True while recording is ignored, so only one encoder runs at a time.
                If Not IsEncoding Then
                    Try
                        ' A folder that can't be created is only logged; the encoder is still
                        ' built and its Start result decides whether recording began.
                        If Not IO.Directory.Exists(Application.StartupPath & "\records") Then IO.Directory.CreateDirectory(Application.StartupPath & "\records")
                    Catch ex As Exception
                        LogMe("Records folder can't be created" & Environment.NewLine & ex.Message, True)
                    End Try
                    Encoder = New Un4seen.Bass.Misc.EncoderLAME(Vars.MainMixer) With {
                        .InputFile = Nothing,
                        .OutputFile = Application.StartupPath & "\records\" & Format(Now, "yyyyMMddHHmmss") & ".mp3",
                        .LAME_Bitrate = 128,
                        .LAME_Mode = Un4seen.Bass.Misc.EncoderLAME.LAMEMode.Default,
                        .LAME_TargetSampleRate = 44100,
                        .LAME_Quality = Un4seen.Bass.Misc.EncoderLAME.LAMEQuality.Quality
                    }
                    ' IsEncoding takes Start's result, so a failed start leaves it False and the
                    ' next True builds a new encoder and tries again.
                    IsEncoding = Encoder.Start(Nothing, IntPtr.Zero, False)
                End If
            ElseIf IsEncoding Then
                ' State is cleared only when Stop succeeds. A failed stop leaves IsEncoding True
                ' and keeps the encoder, so a later False tries again.
                If Encoder.Stop() Then
                    IsEncoding = False
                    Encoder.Dispose()
                    Encoder = Nothing
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Replaced on every start attempt and set to Nothing only after a successful stop.
    ''' </summary>
    Private Encoder As Un4seen.Bass.Misc.EncoderLAME
    Private IsEncoding As Boolean

    ''' <summary>
    ''' The main window has no carts view: nothing to update.
    ''' </summary>
    WriteOnly Property CartsChanged As Boolean Implements IHost.CartsChanged
        Set(value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Cart start notices are accepted and ignored.
    ''' </summary>
    WriteOnly Property CartStarted As Integer Implements IHost.CartStarted
        Set(value As Integer)
        End Set
    End Property

    WriteOnly Property RefreshGUI As Boolean Implements IHost.RefreshGUI
        Set(value As Boolean)
            MainForm.ReloadButtons = value
        End Set
    End Property

    WriteOnly Property ReloadCategories As Boolean Implements IHost.ReloadCategories
        Set(value As Boolean)
            ' Only plugins that set NotifyOnUIChange are asked to reload, and setting False does
            ' nothing.
            If value Then
                For Each p As IPlugin In MainForm.PluginList
                    If p.NotifyOnUIChange = True Then p.ReloadCategories()
                Next
            End If
        End Set
    End Property

    ''' <summary>
    ''' Writes the play of a track started outside the main player (carts) as the main window does
    ''' for its own tracks. False when the track is Nothing or the query fails.
    ''' </summary>
    Function UpdateHistory(Track As SongData) As Boolean Implements IHost.UpdateHistory
        If Track Is Nothing Then Return False
        Dim Sqlclass As New MysqlClass
        ' The five values go to the UpdateTracks procedure as parameters @p0 to @p4. Any result of
        ' 0 or above counts as success.
        Return Sqlclass.SQLInsert("CALL UpdateTracks(@p0,@p1,@p2,@p3,@p4);", Track.ID, CInt(Track.TrackType), Vars.ListenersNumber, Vars.DAYS_2_KEEP_HISTORY, Convert.ToDouble(Vars.ReducePriorityBy)) > -1
    End Function
End Class
