Imports garraVan

''' <summary>
''' Connects plug-in modules to the player by implementing the host interface they call into. Most
''' members pass straight through to the shared PlaybackEngine and Vars state. Setting a write-only
''' flag or a playlist list marks the engine to refresh, and the engine reacts on its own cycle.
''' GetSongs, ImportFile and UpdateHistory talk to the tracks database directly, and a new
''' MysqlClass is created for each call. Actions that open windows or import tracks first check the
''' current user's access rights and do nothing when access is denied. Plug-in-to-plug-in calls find
''' the target by comparing PluginName, and only the first match runs.
''' </summary>
Public Class PlayerHost
    Implements garraVan.IHost

    ''' <summary>
    ''' Delegate signature for passing event content as a single string.
    ''' </summary>
    Private Delegate Sub EventContentHandler(EventContent As String)

    ''' <summary>
    ''' Clears the grid, then adds one row per track returned by the filter. Each cell comes from
    ''' the track column that matches the grid column's name. Rows are then coloured for recent
    ''' plays and for dates outside the valid range. Returns the number of rows the query returned,
    ''' even if filling stopped early on an error.
    ''' </summary>
    Private Function GetSongs(sqlFilter As String, ByRef dgv As DataGridView) As Integer Implements garraVan.IHost.GetSongs
        dgv.Rows.Clear()
        Dim ds As DataSet = New DataSet()
        ' sqlFilter is inserted as-is between WHERE and GROUP BY with nothing added around it, so
        ' it must end in whitespace. Grouping by t.ID collapses the artist_relation join into one
        ' row per track. Related artist IDs and names are joined in Position order as AsArIDs and
        ' AsArName. Newest IDs come first.
        Dim nooftracks As Integer = New MysqlClass().MysqlQuery("SELECT t.*, GROUP_CONCAT(DISTINCT ar.ID ORDER BY ai.Position ASC SEPARATOR ', ') as AsArIDs, GROUP_CONCAT(DISTINCT arr.Name ORDER BY ai.Position ASC SEPARATOR ', ') as AsArName FROM tracks t LEFT JOIN artist_relation ai ON t.ID = ai.IDTrack LEFT JOIN artists ar ON ai.IDArtist = ar.ID LEFT JOIN artists arr ON t.Artist=arr.ID WHERE " & sqlFilter & "GROUP BY t.ID ORDER BY t.ID DESC", ds)
        Dim itemsRows As New List(Of List(Of String))
        ' The same list is reused for every row and cleared at the top of each pass. Rows.Add
        ' receives a fresh array from ToArray, so clearing does not affect rows already added.
        Dim tmpArray As List(Of String) = New List(Of String)
        Try
            For counter As Integer = 0 To nooftracks - 1
                tmpArray.Clear()
                ' Cue values are parsed out of one CueTimes string. Missing or non-positive start
                ' and end cues become 0.
                Dim cueTimes As String = ds.Tables(0).Rows(counter)("CueTimes").ToString()
                Dim startCue As Double = Tracks.SplitSongCue(cueTimes, "Start")
                If Not (startCue > 0) Then startCue = 0
                Dim endCue As Double = Tracks.SplitSongCue(cueTimes, "End")
                If Not (endCue > 0) Then endCue = 0
                Dim introCue As Double = Tracks.SplitSongCue(cueTimes, "Intro")
                ' Because startCue was already clamped to zero or more, only introCue > 0 decides
                ' this branch. The intro is made relative to the start cue: a start of 2.5 s and
                ' an intro at 12 s give 9.5 s.
                If startCue >= 0 And introCue > 0 Then
                    introCue -= startCue
                Else
                    introCue = 0
                End If

                ' Cells are added in grid column order, so tmpArray lines up with the columns by
                ' position. Each column's Name must equal a TrackFields member name to pick up a
                ' value.
                For counter2 As Integer = 0 To dgv.ColumnCount - 1
                    Dim headerText As String = dgv.Columns(counter2).Name
                    Select Case headerText
                        Case Tracks.TrackFields.header.ToString()
                            tmpArray.Add(ds.Tables(0).Rows(counter)("MasterTitle").ToString().Trim())
                        Case Tracks.TrackFields.Path.ToString()
                            tmpArray.Add(ds.Tables(0).Rows(counter)("Path").ToString().Trim())
                        Case Tracks.TrackFields.TrackName.ToString()
                            tmpArray.Add(ds.Tables(0).Rows(counter)("Title").ToString().Trim())
                        Case Tracks.TrackFields.TrackIntro.ToString()
                            ' Duration and intro are formatted from seconds to a time span with
                            ' the Bass utility. The duration is the playable part between the
                            ' start and end cues.
                            tmpArray.Add(Un4seen.Bass.Utils.FixTimespan(introCue, "MS"))
                        Case Tracks.TrackFields.TrackDuration.ToString()
                            tmpArray.Add(Un4seen.Bass.Utils.FixTimespan(endCue - startCue, "MS"))
                        Case Tracks.TrackFields.ArtistName.ToString()
                            tmpArray.Add(ds.Tables(0).Rows(counter)("Artist").ToString().Trim())
                        Case Tracks.TrackFields.ownerName.ToString()
                            tmpArray.Add(ds.Tables(0).Rows(counter)("Owner").ToString().Trim())
                        Case Tracks.TrackFields.trackType.ToString()
                            tmpArray.Add(ds.Tables(0).Rows(counter)("Type").ToString().Trim())
                        Case Tracks.TrackFields.userGender.ToString()
                            tmpArray.Add(ds.Tables(0).Rows(counter)("ArtistGender").ToString().Trim())
                        Case Tracks.TrackFields.userLanguage.ToString()
                            tmpArray.Add(ds.Tables(0).Rows(counter)("ArtistLanguage").ToString().Trim())
                        Case Tracks.TrackFields.ID.ToString()
                            tmpArray.Add(ds.Tables(0).Rows(counter)("ID").ToString().Trim())
                        Case Tracks.TrackFields.categoryName.ToString()
                            tmpArray.Add(ds.Tables(0).Rows(counter)("CategoryName").ToString().Trim())
                        Case Tracks.TrackFields.SubcatName.ToString()
                            tmpArray.Add(ds.Tables(0).Rows(counter)("SubcatName").ToString().Trim())
                        Case Tracks.TrackFields.GenreName.ToString()
                            tmpArray.Add(ds.Tables(0).Rows(counter)("GenreName").ToString().Trim())
                        Case Tracks.TrackFields.CDTitle.ToString()
                            tmpArray.Add(ds.Tables(0).Rows(counter)("Album").ToString().Trim())
                        Case Tracks.TrackFields.mood.ToString()
                            tmpArray.Add(ds.Tables(0).Rows(counter)("Mood").ToString().Trim())
                        Case Tracks.TrackFields.Tempo.ToString()
                            tmpArray.Add(ds.Tables(0).Rows(counter)("Tempo").ToString().Trim())
                        Case Tracks.TrackFields.Year.ToString()
                            tmpArray.Add(ds.Tables(0).Rows(counter)("Year").ToString().Trim())
                        Case Tracks.TrackFields.Reliability.ToString()
                            tmpArray.Add(ds.Tables(0).Rows(counter)("Reliability").ToString().Trim())
                        Case Tracks.TrackFields.Weight.ToString()
                            tmpArray.Add(ds.Tables(0).Rows(counter)("Weight").ToString().Trim())
                        Case Tracks.TrackFields.DateAdded.ToString()
                            ' Date columns are parsed from their string form and shown in the
                            ' Vars.iCulture format. A value that does not parse throws, which ends
                            ' the whole fill through the Catch below.
                            tmpArray.Add(Date.Parse(ds.Tables(0).Rows(counter)("DateAdded").ToString()).ToString(Vars.iCulture))
                        Case Tracks.TrackFields.CreatedOn.ToString()
                            tmpArray.Add(Date.Parse(ds.Tables(0).Rows(counter)("Created_On").ToString()).ToString(Vars.iCulture))
                        Case Tracks.TrackFields.RelArtist.ToString()
                            tmpArray.Add(ds.Tables(0).Rows(counter)("ARelation").ToString().Trim())
                        Case Tracks.TrackFields.CDNumber.ToString()
                            tmpArray.Add(ds.Tables(0).Rows(counter)("AlbumNumber").ToString().Trim())
                        Case Tracks.TrackFields.CDTrack.ToString()
                            tmpArray.Add(ds.Tables(0).Rows(counter)("AlbumTrack").ToString().Trim())
                        Case Tracks.TrackFields.NoOfPlays.ToString()
                            ' The play count is shown only when numeric, and it is shown as the
                            ' stored count plus one.
                            If IsNumeric(ds.Tables(0).Rows(counter)("Playcount").ToString()) Then
                                tmpArray.Add(CStr(CInt(ds.Tables(0).Rows(counter)("Playcount").ToString()) + 1))
                            Else
                                tmpArray.Add("")
                            End If
                        Case Tracks.TrackFields.LastPlayed.ToString()
                            tmpArray.Add(Date.Parse(ds.Tables(0).Rows(counter)("LastTimePlayed").ToString()).ToString(Vars.iCulture))
                        Case Tracks.TrackFields.ModifiedOn.ToString()
                            tmpArray.Add(Date.Parse(ds.Tables(0).Rows(counter)("Modified").ToString()).ToString(Vars.iCulture))
                        Case Tracks.TrackFields.MainRelDate.ToString()
                            tmpArray.Add(Date.Parse(ds.Tables(0).Rows(counter)("CreatedOn").ToString()).ToString(Vars.iCulture))
                        Case Tracks.TrackFields.ArtistLastPlayed.ToString()
                            tmpArray.Add(Date.Parse(ds.Tables(0).Rows(counter)("ArtistLastTimePlayed").ToString()).ToString(Vars.iCulture))
                        Case Tracks.TrackFields.AlbumLastPlayed.ToString()
                            tmpArray.Add(Date.Parse(ds.Tables(0).Rows(counter)("AlbumLastTimePlayed").ToString()).ToString(Vars.iCulture))
                        Case Tracks.TrackFields.TitleLastPlayed.ToString()
                            tmpArray.Add(Date.Parse(ds.Tables(0).Rows(counter)("TitleLastTimePlayed").ToString()).ToString(Vars.iCulture))
                    End Select
                Next

                ' Rows.Add returns the new row index, so row is the row just added and can be
                ' styled.
                Dim row As DataGridViewRow = dgv.Rows(dgv.Rows.Add(tmpArray.ToArray()))
                ' Round-tripping Now through its string form drops fractions of a second, so
                ' comparisons use the same precision as the parsed database dates.
                Dim currentTime As Date = Date.Parse(Date.Now.ToString())

                Dim lastPlayed As Date = Date.Parse(ds.Tables(0).Rows(counter)("LastTimePlayed").ToString())
                ' Minutes since the track last played. If the track last played at 10:00 and it is
                ' now 10:45, this gives 45, which counts as played under a RepeatTrackInterval of
                ' 60.
                Dim timeFromLastPlayed As Long = DateDiff(DateInterval.Minute, lastPlayed, currentTime)
                ' With HighPlayedArtists on, a row is also marked played when its artist played
                ' within RepeatArtistInteval minutes. Both DateDiff values are computed because Or
                ' evaluates both sides.
                If Vars.HighPlayedArtists Then
                    Dim timeFromLastArtistPlayed As Long = DateDiff(DateInterval.Minute, Date.Parse(ds.Tables(0).Rows(counter)("ArtistLastTimePlayed").ToString()), currentTime)
                    If timeFromLastPlayed <= Vars.RepeatTrackInterval Or timeFromLastArtistPlayed <= Vars.RepeatArtistInteval Then
                        If row IsNot Nothing Then
                            With row
                                .DefaultCellStyle.BackColor = Color.FromArgb(Vars.ColorScheme.Tracks.ColorPlayed)
                                .DefaultCellStyle.ForeColor = Color.White
                            End With
                        End If
                    End If
                Else
                    If timeFromLastPlayed <= Vars.RepeatTrackInterval Then
                        If row IsNot Nothing Then
                            With row
                                .DefaultCellStyle.BackColor = Color.FromArgb(Vars.ColorScheme.Tracks.ColorPlayed)
                                .DefaultCellStyle.ForeColor = Color.White
                            End With
                        End If
                    End If
                End If

                ' These checks run after the played colouring, so a row that qualifies for both
                ' ends up with the disabled colour.
                Dim dateAdded As Date = Date.Parse(ds.Tables(0).Rows(counter)("DateAdded").ToString())
                Dim firstValidDate As Date = Date.Parse(ds.Tables(0).Rows(counter)("Created_On").ToString())
                ' 1970-01-01 00:00:00 is treated as "no date set".
                Dim emptyDate As Date = Date.Parse("1970-01-01 00:00:00")
                ' VB And binds tighter than Or, so this reads as (both dates set) Or Played = "Y".
                ' A track marked Played is checked even when its dates are unset.
                If dateAdded <> emptyDate And firstValidDate <> emptyDate Or ds.Tables(0).Rows(counter)("Played").ToString() = "Y" Then
                    If row IsNot Nothing Then
                        ' A row is disabled when DateAdded lies in the future or Created_On lies
                        ' in the past. For example, a track whose DateAdded is tomorrow is
                        ' disabled today.
                        If dateAdded > currentTime Or firstValidDate < currentTime Then
                            With row
                                .DefaultCellStyle.BackColor = Color.FromArgb(Vars.ColorScheme.Tracks.ColorDisabled)
                                .DefaultCellStyle.ForeColor = Color.White
                            End With
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            ' Any exception stops the loop, so later tracks get no row. The message and stack
            ' trace are shown to the user, and the method still returns the query's full count.
            MsgBox(ex.Message & Environment.NewLine & ex.StackTrace, MsgBoxStyle.Critical, "Error")
        End Try

        Return nooftracks
    End Function

    ''' <summary>
    ''' Returns a two-element array of item number and channel. Types 0 through 7 all report the
    ''' Player1 card. Types 8 through 16 report their own card, and any other value returns Nothing.
    ''' </summary>
    Private ReadOnly Property Item(sc As SoundCard.CardTypes) As Integer() Implements garraVan.IHost.Item
        Get
            Select Case sc
                Case 0
                    Return {Vars.sound_cards.Card(SoundCard.CardTypes.Player1).itemno, Vars.sound_cards.Card(SoundCard.CardTypes.Player1).channel}
                Case 1, 2, 3, 4, 5, 6, 7
                    Return {Vars.sound_cards.Card(SoundCard.CardTypes.Player1).itemno, Vars.sound_cards.Card(SoundCard.CardTypes.Player1).channel}
                Case 8
                    Return {Vars.sound_cards.Card(sc).itemno, Vars.sound_cards.Card(sc).channel}
                Case 9
                    Return {Vars.sound_cards.Card(sc).itemno, Vars.sound_cards.Card(sc).channel}
                Case 10
                    Return {Vars.sound_cards.Card(sc).itemno, Vars.sound_cards.Card(sc).channel}
                Case 11
                    Return {Vars.sound_cards.Card(sc).itemno, Vars.sound_cards.Card(sc).channel}
                Case 12
                    Return {Vars.sound_cards.Card(sc).itemno, Vars.sound_cards.Card(sc).channel}
                Case 13
                    Return {Vars.sound_cards.Card(sc).itemno, Vars.sound_cards.Card(sc).channel}
                Case 14
                    Return {Vars.sound_cards.Card(sc).itemno, Vars.sound_cards.Card(sc).channel}
                Case 15
                    Return {Vars.sound_cards.Card(sc).itemno, Vars.sound_cards.Card(sc).channel}
                Case 16
                    Return {Vars.sound_cards.Card(sc).itemno, Vars.sound_cards.Card(sc).channel}
                Case Else
                    Return Nothing
            End Select
        End Get
    End Property

    Private Property UnmuteInput As Boolean Implements garraVan.IHost.UnmuteInput
        Get
            Return PlaybackEngine.Microphone(False)
        End Get
        Set(value As Boolean)
            PlaybackEngine.Microphone(False) = value
        End Set
    End Property

    Private Property MainMute As Boolean Implements garraVan.IHost.MainMute
        Get
            Return PlaybackEngine.MainMute
        End Get
        Set(value As Boolean)
            PlaybackEngine.MainMute = value
        End Set
    End Property

    Private Property MainVolume As Single Implements garraVan.IHost.MainVolume
        Get
            Return PlaybackEngine.MainVolume
        End Get
        Set(value As Single)
            PlaybackEngine.MainVolume = value
        End Set
    End Property

    Private Property MainTrackVolume As Single Implements garraVan.IHost.MainTrackVolume
        Get
            Return PlaybackEngine.MainTracksVolume
        End Get
        Set(value As Single)
            PlaybackEngine.MainTracksVolume = value
        End Set
    End Property

    Private Property MainAutoDJ As Boolean Implements garraVan.IHost.MainAutoDJ
        Get
            Return PlaybackEngine.MainAutoDJ(False)
        End Get
        Set(value As Boolean)
            PlaybackEngine.MainAutoDJ(False) = value
        End Set
    End Property

    Private Property MainAssisted As Boolean Implements garraVan.IHost.MainAssisted
        Get
            Return PlaybackEngine.AssistedMain(False)
        End Get
        Set(value As Boolean)
            PlaybackEngine.AssistedMain(False) = value
        End Set
    End Property

    Private Property Pause As Boolean Implements garraVan.IHost.Pause
        Get
            Return PlaybackEngine.Paused
        End Get
        Set(value As Boolean)
            PlaybackEngine.Paused = value
        End Set
    End Property

    Private WriteOnly Property PlayFromIntro As Boolean Implements garraVan.IHost.PlayFromIntro
        Set(value As Boolean)
            PlaybackEngine.PlayFromIntro = value
        End Set
    End Property

    Private WriteOnly Property PlayFromLoop As Boolean Implements garraVan.IHost.PlayFromLoop
        Set(value As Boolean)
            PlaybackEngine.PlayFromLoop(False) = value
        End Set
    End Property

    Private WriteOnly Property PlayFromOutro As Boolean Implements garraVan.IHost.PlayFromOutro
        Set(value As Boolean)
            PlaybackEngine.PlayFromOutro = value
        End Set
    End Property

    Private WriteOnly Property RestartTrack As Boolean Implements garraVan.IHost.RestartTrack
        Set(value As Boolean)
            PlaybackEngine.RestartTrack = value
        End Set
    End Property

    Private WriteOnly Property StopPlaying As Boolean Implements garraVan.IHost.StopPlaying
        Set(value As Boolean)
            ' The fading stop. StopPlayingWithoutFade makes the same call with False.
            PlaybackEngine.StopPlaying(True) = value
        End Set
    End Property

    Private WriteOnly Property StopPlayingWithoutFade As Boolean Implements garraVan.IHost.StopPlayingWithoutFade
        Set(value As Boolean)
            PlaybackEngine.StopPlaying(False) = value
        End Set
    End Property

    Public Property TrackLoop As Boolean Implements garraVan.IHost.TrackLoop
        Get
            Return PlaybackEngine.TrackLoop
        End Get
        Set(value As Boolean)
            PlaybackEngine.TrackLoop = value
        End Set
    End Property

    Public Property Record As Boolean Implements garraVan.IHost.Record
        Get
            Return PlaybackEngine.Recording(False)
        End Get
        Set(value As Boolean)
            PlaybackEngine.Recording(False) = value
        End Set
    End Property

    ''' <summary>
    ''' The value is forwarded as the main player's state-change payload.
    ''' </summary>
    Public WriteOnly Property MainPlayerStarted As Integer Implements garraVan.IHost.MainPlayerStarted
        Set(value As Integer)
            PlaybackEngine.StateChanged(Features.MainPlayer, value)
        End Set
    End Property

    Private Sub ShowCategoriesEditor() Implements garraVan.IHost.ShowCategoriesEditor
        ' Only opens the editor when the current user has the Allow right on "Categories Editor".
        ' Otherwise the call silently does nothing.
        If Vars.currentUser.ACLExists("Categories Editor", "Allow", True) Then
            Dim categoriesForm As New GenreCategoryForm(Nothing)
            categoriesForm.Show()
        End If
    End Sub

    Private Property PauseEvents As Boolean Implements garraVan.IHost.PauseEvents
        Get
            Return PlaybackEngine.EventsPaused
        End Get
        Set(value As Boolean)
            PlaybackEngine.EventsPaused = value
        End Set
    End Property

    Private WriteOnly Property RefreshEvents As Boolean Implements garraVan.IHost.RefreshEvents
        Set(value As Boolean)
            PlaybackEngine.RefreshEvents = value
        End Set
    End Property

    ''' <summary>
    ''' Looks up the event's active actions ordered by action_order, but only the first row's
    ''' action_code is run. An eventID of zero or less, or an event with no active action, runs
    ''' nothing. Always returns True.
    ''' </summary>
    Private Function RunEvent(eventID As Integer) As Boolean Implements garraVan.IHost.RunEvent
        If eventID > 0 Then
            Dim mta As String = Nothing
            Dim mysql As New MysqlClass()
            Dim mds As New DataSet()
            If mysql.MysqlQuery("SELECT action_code FROM events_actions WHERE is_active=1 && ID_Event=" & CStr(eventID) & " ORDER BY action_order", mds) > 0 Then
                mta = mds.Tables(0).Rows(0)("action_code").ToString()
            End If
            If mta IsNot Nothing Then
                PlaybackEngine.RunEvent(mta)
            End If
            mta = Nothing
            mds.Dispose()
        End If
        Return True
    End Function

    Private Sub PlayCartByNumber(cartNumber As Integer) Implements garraVan.IHost.PlayCartByNumber
        ' Cart playback is delegated to the first loaded plug-in named "Carts". The cart number is
        ' passed as its string form. If no such plug-in is loaded, nothing happens.
        For Each ip As IPlugin In PlaybackEngine.Plugins
            If ip.PluginName = "Carts" Then
                ip.RunAction("PlayByCartNumber", {cartNumber.ToString()})
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Only a True value is forwarded to the engine. Setting False has no effect.
    ''' </summary>
    Public WriteOnly Property CartsChanged As Boolean Implements garraVan.IHost.CartsChanged
        Set(value As Boolean)
            If value Then
                PlaybackEngine.StateChanged(Features.CartsChanged, value)
            End If
        End Set
    End Property

    Public WriteOnly Property CartStarted As Integer Implements garraVan.IHost.CartStarted
        Set(value As Integer)
            PlaybackEngine.StateChanged(Features.Carts, value)
        End Set
    End Property

    ''' <summary>
    ''' Position 0 puts the playlist's tracks in front of the pending list, 1 appends them, and 2
    ''' replaces the list. Each of these flags the engine to refresh. Any other position changes
    ''' nothing, yet True is still returned.
    ''' </summary>
    Private Function AddPlaylist(PlaylistID As Integer, PlaylistPosition As Integer) As Boolean Implements garraVan.IHost.AddPlaylist
        Select Case PlaylistPosition
            Case 0
                PlaybackEngine.PlaylistToAdd.InsertRange(0, Playlist.LoadPlaylist(PlaylistID, True))
                PlaybackEngine.RefreshPlaylist = True
            Case 1
                PlaybackEngine.PlaylistToAdd.AddRange(Playlist.LoadPlaylist(PlaylistID, True))
                PlaybackEngine.RefreshPlaylist = True
            Case 2
                PlaybackEngine.PlaylistToAdd = Playlist.LoadPlaylist(PlaylistID, True)
                PlaybackEngine.RefreshPlaylist = True
        End Select
        Return True
    End Function

    ''' <summary>
    ''' Starts the M3U load and returns True at once, before the tracks are read or added.
    ''' </summary>
    Private Function AddPlaylist(PlaylistPath As String, PlaylistPosition As Integer) As Boolean Implements garraVan.IHost.AddPlaylist
        AddM3UPlaylist(PlaylistPath, PlaylistPosition)
        Return True
    End Function

    ''' <summary>
    ''' Async Sub so the M3U file is read on a thread-pool task. The list change after Await resumes
    ''' on the caller's synchronisation context, which is the UI thread when called from it.
    ''' Positions follow the same 0/1/2 rules as the ID-based AddPlaylist.
    ''' </summary>
    Private Async Sub AddM3UPlaylist(PlaylistPath As String, PlaylistPosition As Integer)
        Dim tracks As List(Of TrackPlayer) = Await Task.Run(Function() Playlist.LoadM3UPlaylist(PlaylistPath, True))
        Select Case PlaylistPosition
            Case 0
                PlaybackEngine.PlaylistToAdd.InsertRange(0, tracks)
                PlaybackEngine.RefreshPlaylist = True
            Case 1
                PlaybackEngine.PlaylistToAdd.AddRange(tracks)
                PlaybackEngine.RefreshPlaylist = True
            Case 2
                PlaybackEngine.PlaylistToAdd = tracks
                PlaybackEngine.RefreshPlaylist = True
        End Select
    End Sub

    Private Sub DeleteFromPlaylist(trackNumber As Integer) Implements garraVan.IHost.DeleteFromPlaylist
        PlaybackEngine.DeleteTrack(trackNumber)
    End Sub

    Private WriteOnly Property ClearPlaylist As Boolean Implements garraVan.IHost.ClearPlaylist
        Set(value As Boolean)
            PlaybackEngine.ClearPlaylist = value
        End Set
    End Property

    ''' <summary>
    ''' The index is checked only against the upper bound of Vars.Playlist.
    ''' Out-of-range requests are ignored without error.
    ''' </summary>
    Private Sub PlayPlaylistTrack(trackNumber As Integer, WithFade As Boolean) Implements garraVan.IHost.PlayPlaylistTrack
        If trackNumber < Vars.Playlist.Count Then
            PlaybackEngine.PlayPlaylistTrack(trackNumber, WithFade)
        End If
    End Sub

    ''' <summary>
    ''' Only True raises the refresh flag. False leaves any pending refresh in place.
    ''' </summary>
    Private WriteOnly Property UpdatePlaylist As Boolean Implements garraVan.IHost.UpdatePlaylist
        Set(value As Boolean)
            If value Then PlaybackEngine.RefreshPlaylist = True
        End Set
    End Property

    Private Sub Add2Playlist(trackID As Integer, Optional PlaylistPosition As Integer = 0) Implements garraVan.IHost.Add2Playlist
        ' Adds by track ID through PlaylistManager. The TrackPlayer overload below goes to the
        ' engine's AppendSong instead.
        PlaylistManager.UpdatePlaylist(trackID, -1, PlaylistPosition, False, -100, False)
    End Sub

    Private Sub Add2Playlist(trackID As TrackPlayer, Optional PlaylistPosition As Integer = 0) Implements garraVan.IHost.Add2Playlist
        PlaybackEngine.AppendSong(trackID, PlaylistPosition)
    End Sub

    Private ReadOnly Property NowPlayingHandle As Integer Implements garraVan.IHost.NowPlayingHandle
        Get
            Return PlaybackEngine.NowPlaying.PlayerID
        End Get
    End Property

    Private ReadOnly Property QueueCount As Integer Implements garraVan.IHost.QueueCount
        Get
            Return Vars.Playlist.Count
        End Get
    End Property

    Private Property MainPlaylist As List(Of TrackPlayer) Implements garraVan.IHost.MainPlaylist
        Get
            Return Vars.Playlist
        End Get
        Set(value As List(Of TrackPlayer))
            ' Replaces the shared list reference itself, so the caller's list becomes the live
            ' playlist. The engine is then told to redraw it.
            Vars.Playlist = value
            PlaybackEngine.RefreshPlaylist = True
        End Set
    End Property

    ''' <summary>
    ''' Notifications that reach the host through this member are ignored. Host-side state changes
    ''' are raised through PlaybackEngine.StateChanged instead.
    ''' </summary>
    Private Sub StateChanged(Feature As Features, e As Object) Implements garraVan.IHost.StateChanged
    End Sub

    Private ReadOnly Property RemainingTime As Double Implements garraVan.IHost.RemainingTime
        Get
            Return PlaybackEngine.RemainingTime
        End Get
    End Property

    Private Property TitleMain As String Implements garraVan.IHost.TitleMain
        Get
            Return PlaybackEngine.TitleMain
        End Get
        Set(value As String)
            PlaybackEngine.TitleMain = value
        End Set
    End Property

    Private Function ImportFile(filePaths As String(), fromURL As Boolean, Optional subcatID As Integer = 0, Optional genreID As Integer = 0) As Integer Implements garraVan.IHost.ImportFile
        Dim result As Integer
        ' Returns 1 as soon as a TrackImporter is built for the files, without waiting for or
        ' checking the import. Returns 0 only when the user lacks the "Import Tracks" right.
        If Vars.currentUser.ACLExists("Import Tracks", "Allow", True) Then
            Dim importer As New TrackImporter(filePaths, subcatID, genreID)
            result = 1
        Else
            result = 0
        End If
        Return result
    End Function

    ''' <summary>
    ''' Returns 1 only when the user may import, the path is not already in the library, file info
    ''' gives a non-zero PlayerID and ImportTrack succeeds. An existing path returns 0.
    ''' </summary>
    Private Function ImportFile(filePath As String, fromURL As Boolean, Optional subcatID As Integer = 0, Optional genreID As Integer = 0) As Integer Implements garraVan.IHost.ImportFile
        Dim songData As SongData = Nothing
        Dim result As Integer = 0
        If Vars.currentUser.ACLExists("Import Tracks", "Allow", True) Then
            If Not Tracks.TrackExists(filePath) Then
                ' Paths flagged fromURL are read as internet streams, and everything else as
                ' music.
                If Not fromURL Then
                    songData = Tracks.GetFileInfo(filePath, Tracks.TrackTypes.Music, True)
                Else
                    songData = Tracks.GetFileInfo(filePath, Tracks.TrackTypes.InternetStream, True)
                End If
                If songData.PlayerID <> 0 Then
                    ' The given subcategory and genre overwrite whatever GetFileInfo found,
                    ' including the default of 0.
                    songData.IDSubcat = subcatID
                    songData.IDGenre = genreID
                    If Tracks.ImportTrack(songData) Then
                        result = 1
                    End If
                    songData = Nothing
                End If
            End If
        End If
        Return result
    End Function

    ''' <summary>
    ''' Returns the library ID for the track's path, importing the file first when the path is
    ''' unknown. Returns 0 when the user lacks the "Categories Editor" right, the extension is not a
    ''' play format, or the import leaves no row for the path.
    ''' </summary>
    Private Function ImportFile(fileData As TrackPlayer) As Integer Implements garraVan.IHost.ImportFile
        Dim result As Integer = 0
        If Vars.currentUser.ACLExists("Categories Editor", "Allow", True) Then
            ' PlayFormats holds wildcard patterns, so the extension is matched as "*" plus the
            ' extension.
            If Vars.PlayFormats.Contains("*" & Utils.FileNameExtension(fileData.TrackData.Path)) Then
                Dim mysql As New MysqlClass()
                Dim ds As New DataSet()
                Dim query As String = "SELECT ID FROM tracks WHERE Path='" & Utils.QueryFix(fileData.TrackData.Path) & "'"
                If mysql.MysqlQuery(query, ds) > 0 Then
                    result = CInt(ds.Tables(0).Rows(0)("ID").ToString())
                End If
                If result = 0 Then
                    ' The passed TrackPlayer's TrackData is replaced by freshly read file info, so
                    ' the caller sees the new data.
                    fileData.TrackData = Tracks.GetFileInfo(fileData.TrackData.Path, fileData.TrackData.TrackType, True)
                    If fileData.TrackData.PlayerID <> 0 Then
                        ' A zero subcategory or genre falls back to the configured defaults so the
                        ' imported row always has both.
                        If fileData.TrackData.IDSubcat = 0 Then
                            fileData.TrackData.IDSubcat = Vars.DefaultSubcategory
                        End If
                        If fileData.TrackData.IDGenre = 0 Then
                            fileData.TrackData.IDGenre = Vars.DefaultGenre
                        End If
                    End If
                    ' ImportTrack's result is not used here. Success is judged by querying the
                    ' path again for the new ID.
                    Tracks.ImportTrack(fileData.TrackData)
                    ds = New DataSet()
                    query = "SELECT ID FROM tracks WHERE Path='" & Utils.QueryFix(fileData.TrackData.Path) & "'"
                    If mysql.MysqlQuery(query, ds) > 0 Then
                        result = CInt(ds.Tables(0).Rows(0)("ID").ToString())
                    Else
                        result = 0
                    End If
                    ds.Dispose()
                End If
            End If
        End If
        Return result
    End Function

    Private Sub ShowImportFolder() Implements garraVan.IHost.ShowImportFolder
        If Vars.currentUser.ACLExists("Import Tracks", "Allow", True) Then
            Dim importForm As New TrackImportForm()
            importForm.Show()
        End If
    End Sub

    Public WriteOnly Property ReloadZones As Boolean Implements garraVan.IHost.ReloadZones
        Set(value As Boolean)
            PlaybackEngine.ReloadZones = value
        End Set
    End Property

    Private Property Playlist2FullScreen As Boolean Implements garraVan.IHost.Playlist2FullScreen
        Get
            Return PlaybackEngine.Playlist2FullScreen
        End Get
        Set(value As Boolean)
            PlaybackEngine.Playlist2FullScreen = value
        End Set
    End Property

    Private ReadOnly Property SearchResults As Integer Implements garraVan.IHost.SearchResults
        Get
            Return Vars.SearchResult
        End Get
    End Property

    ''' <summary>
    ''' The track type number is used directly as an index into TypesData. TypeColor below uses the
    ''' same lookup.
    ''' </summary>
    Private ReadOnly Property TypeName(TrackType As Integer) As String Implements garraVan.IHost.TypeName
        Get
            Return Vars.TypesData(TrackType).TypeTitle
        End Get
    End Property

    Private ReadOnly Property TypeColor(TrackType As Integer) As Integer Implements garraVan.IHost.TypeColor
        Get
            Return Vars.TypesData(TrackType).TypeColor
        End Get
    End Property

    ''' <summary>
    ''' Records a play in the database as one SQL batch. The batch calls update_history with the
    ''' track, listener count, days of history to keep and priority reduction. It can also stamp
    ''' LastTimePlayed on the artists. Returns False for a Nothing track or when SQLInsert returns a
    ''' negative value.
    ''' </summary>
    Public Function UpdateHistory(Track As SongData) As Boolean
        Dim tracksList() As String
        Dim indexID As Integer = -1
        Dim sql As String
        Dim txt As MysqlClass
        If Track IsNot Nothing Then
            txt = New MysqlClass()
            sql = ""
            ' Text fields are passed through QueryFix before being embedded in the SQL string.
            ' Each statement ends with a semicolon and newline so the batch runs as one call.
            sql = "CALL update_history(" & Track.ID.ToString() & ", "
            sql = sql & CStr(CInt(Track.TrackType)) & ", "
            sql = sql & "'" & Utils.QueryFix(Track.Artist.ToString().Trim()) & "', "
            sql = sql & "'" & Utils.QueryFix(Track.Title.ToString().Trim()) & "', "
            sql = sql & Vars.ListenersNumber.ToString() & ", "
            sql = sql & CStr(Vars.DAYS_2_KEEP_HISTORY) & ", "
            ' Double2String formats the priority reduction for SQL regardless of the current
            ' culture's decimal separator.
            sql = sql & Utils.Double2String(Convert.ToDouble(Vars.ReducePriorityBy)).ToString() & ");" & Environment.NewLine
            ' Artist timestamps are updated only for music tracks when artist separation is
            ' enabled.
            If Vars.ArtistSeparation Then
                If Track.TrackType = Tracks.TrackTypes.Music Then
                    ' With one associated artist, the track's own Artist name is stamped. With
                    ' several, each trimmed entry longer than one character is stamped. "A, Bee"
                    ' splits into "A" and " Bee", so only "Bee" is updated. An empty
                    ' AssociatedArtists gives no entries and no artist updates.
                    tracksList = Track.AssociatedArtists.Split({","c}, StringSplitOptions.RemoveEmptyEntries)
                    If tracksList.Length = 1 Then
                        sql = sql & "UPDATE artists SET LastTimePlayed=NOW() WHERE Name='" & Utils.QueryFixRegex(Track.Artist.Trim()) & "';" & Environment.NewLine
                    Else
                        For Each item As String In tracksList
                            If item.Trim().Length > 1 Then
                                sql = sql & "UPDATE artists SET LastTimePlayed=NOW() WHERE Name='" & Utils.QueryFixRegex(item.Trim()) & "';" & Environment.NewLine
                            End If
                        Next
                    End If
                End If
            End If
            ' The whole batch runs in one SQLInsert. Its return value decides the method's result.
            indexID = txt.SQLInsert(sql)
            txt = Nothing
            sql = Nothing
        End If

        If indexID > -1 Then
            Return True
        Else
            Return False
        End If
    End Function

    Private WriteOnly Property ReloadCategories As Boolean Implements garraVan.IHost.ReloadCategories
        Set(value As Boolean)
            PlaybackEngine.StateChanged(Features.CategoriesLoader, value)
        End Set
    End Property

    ''' <summary>
    ''' The GUI redraw runs only for True, but the GUI state change is always forwarded with the
    ''' given value.
    ''' </summary>
    Private WriteOnly Property RefreshGUI As Boolean Implements garraVan.IHost.RefreshGUI
        Set(value As Boolean)
            If value Then
                PlaybackEngine.RefreshGUI()
            End If
            PlaybackEngine.StateChanged(Features.GUI, value)
        End Set
    End Property

    Public ReadOnly Property ApplicationPath As String Implements garraVan.IHost.ApplicationPath
        Get
            Return Application.StartupPath
        End Get
    End Property

    Private Sub ShowTrackEditor(trackData As TrackPlayer, PluginName As String, Optional Position As Integer = -1) Implements garraVan.IHost.ShowTrackEditor
        If Vars.currentUser.ACLExists("Tracks Editor", "Allow", True) Then
            ' Opens modally, so the calling plug-in blocks until the editor closes. Position
            ' becomes the editor's playback offset.
            Dim editorForm As New CueEditorForm(PluginName) With {.TrackToLoad = trackData, .PlaybackOffset = Position}
            editorForm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other windows, this opens without an access-right check. It is modal, filtered by
    ''' track type and minimum duration.
    ''' </summary>
    Private Sub ShowTracksWindow(plugName As String, trackType As Integer, minTrackDuration As Double, Optional Position As Integer = -1) Implements garraVan.IHost.ShowTracksWindow
        Dim newTracksWindow = New SongBrowserForm(plugName, Nothing)
        newTracksWindow.SearchMode = trackType
        newTracksWindow.MinimumSeconds = minTrackDuration
        newTracksWindow.TrackIndex = Position
        newTracksWindow.ShowDialog()
    End Sub

    Private Sub ShowTrackDetails(trackData As TrackPlayer, RefreshPlaylist As Boolean, Optional Position As Integer = -1) Implements garraVan.IHost.ShowTrackDetails
        If Vars.currentUser.ACLExists("Tracks Editor", "View", True) Then
            ' The RefreshPlaylist argument is used as the form's read-only flag. The form opens
            ' modeless, so this call returns immediately.
            Dim newTrackView As New TrackEditForm With {.Player2 = trackData, .IsReadOnly = RefreshPlaylist, .TrackIndex = Position}
            newTrackView.Show()
        End If
    End Sub

    Private Sub ShowTrackDetailsWindow(TrackData As TrackPlayer) Implements garraVan.IHost.ShowTrackDetailsWindow
        ' Hands the track to the first plug-in named "Java Library". This only happens when the
        ' user has the "Categories Editor" right and a plug-in host exists.
        If Vars.currentUser.ACLExists("Categories Editor", "Allow", True) Then
            If PlaybackEngine.PluginHost IsNot Nothing Then
                For Each ip As IPlugin In PlaybackEngine.Plugins
                    If ip.PluginName = "Java Library" Then
                        ip.AddTrack2Plugin(TrackData, 0, 0)
                        Exit For
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the shared action list itself, so changes made by the caller affect Vars.ActionList.
    ''' </summary>
    Private Function GetPluginActions() As List(Of Events.EventAction) Implements garraVan.IHost.GetPluginActions
        Return Vars.ActionList
    End Function

    ''' <summary>
    ''' Runs the named action on the first plug-in whose name matches the event item. args are
    ''' passed through unchanged, even when Nothing. Nothing happens when no plug-in host exists or
    ''' no name matches.
    ''' </summary>
    Private Sub RunPluginAction(EventItem As Events.EventAction, Optional args As String() = Nothing) Implements garraVan.IHost.RunPluginAction
        If PlaybackEngine.PluginHost IsNot Nothing Then
            For Each ip As IPlugin In PlaybackEngine.Plugins
                If ip.PluginName = EventItem.PluginName Then
                    ip.RunAction(EventItem.ActionName, args)
                    Exit For
                End If
            Next
        End If
    End Sub

    Private Sub DebugAddLine(entry As String) Implements garraVan.IHost.DebugAddLine
        PlaybackEngine.DebugEntry = entry
    End Sub

    Private Function LoadRotationID(rotationID As Integer) As Boolean Implements garraVan.IHost.LoadRotationID
        PlaybackEngine.PlayerRotationID = rotationID
        Return True
    End Function

    ''' <summary>
    ''' Raw query access for plug-ins. ds is filled by MysqlClass, and its return value is passed
    ''' back unchanged.
    ''' </summary>
    Private Function MysqlQuery(query As String, ByRef ds As DataSet) As Integer Implements garraVan.IHost.MysqlQuery
        Dim cmysql As MysqlClass = New MysqlClass()
        Return cmysql.MysqlQuery(query, ds)
    End Function

    Private Function MysqlInsert(query As String) As Integer Implements garraVan.IHost.MysqlInsert
        Dim cmysql As MysqlClass = New MysqlClass()
        Return cmysql.SQLInsert(query)
    End Function

    ''' <summary>
    ''' Stores the value under the sender's name and key, so each plug-in keeps its own settings.
    ''' Always returns True.
    ''' </summary>
    Private Function SaveSetting(sender As String, Key As String, Value As String) As Boolean Implements garraVan.IHost.SaveSetting
        garraVan.Settings.Item(sender, Key, "") = Value
        Return True
    End Function

    ''' <summary>
    ''' Unset keys return defaultValue, which is "0" when the caller gives none.
    ''' </summary>
    Private Function GetSetting(sender As String, Key As String, Optional defaultValue As String = "0") As String Implements garraVan.IHost.GetSetting
        Return garraVan.Settings.Item(sender, Key, defaultValue)
    End Function
End Class
