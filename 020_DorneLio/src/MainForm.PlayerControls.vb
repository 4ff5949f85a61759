' Runs the on-air player side of the main window. It loads sweeper categories from the database
' and schedules sweepers and voice tracks against the cue points of the playing track. It reacts
' to the track player's cueNext, cueEnd and Tick events to advance the playlist, refresh the
' labels and progress bar, and preload the next item. It also handles the transport buttons,
' plugin shortcuts, window modes and saved layout. All of this shares the form's NowPlaying,
' Playlist, PlayerVT and PlayerSweeper objects and the VTPlayed/SweeperPlayed flags. The Tick
' handler only moves the bar inside the range that UpdateNowPlaying last set.
Imports Un4seen.Bass
Imports Un4seen.Bass.AddOn.Mix
Imports Un4seen.Bass.AddOn.Tags
Imports Un4seen.Bass.AddOn.Fx
Imports System.IO
Imports JCS
Imports garraVan

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the sweeper category list from the subcategory rows whose parentid is 3, in ID
    ''' order. Each row becomes a TableData item holding its ID and name. The result is True only
    ''' when the query reported at least one row.
    ''' </summary>
    Public Function PopulateSweepers() As Boolean
        ToolStripSweeper.Items.Clear()
        Dim db As New MysqlClass
        Dim numRows As Integer
        Dim data As New DataSet
        Dim result As Boolean = False
        ' The returned row count bounds the loop over data.Tables(0). A count of zero or less
        ' skips the loop and leaves the result False, so the list stays empty.
        numRows = db.MysqlQuery("SELECT `ID`, `name` FROM `subcategory` WHERE `parentid` = 3 ORDER BY `ID` ASC", data)
        If numRows > 0 Then
            For i As Integer = 0 To numRows - 1
                ToolStripSweeper.Items.Add(New garraVan.Utils.TableData(data.Tables(0).Rows(i).Item("ID"), data.Tables(0).Rows(i).Item("name").ToString))
            Next
            result = True
        End If
        db = Nothing
        data.Dispose()
        numRows = Nothing
        ' Selecting index 0 raises SelectedIndexChanged, which copies the first item's ID into
        ' Vars.SweepersCategory. When the list is empty, the previous category value is kept.
        If ToolStripSweeper.Items.Count > 0 Then
            ToolStripSweeper.SelectedIndex = 0
        End If
        Return result
    End Function

    Private Sub ToolStripSweeper_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSweeper.SelectedIndexChanged
        ' Every item added by PopulateSweepers is a TableData, so the cast matches those items.
        Vars.SweepersCategory = DirectCast(ToolStripSweeper.SelectedItem, garraVan.Utils.TableData).TableID
    End Sub

    ''' <summary>
    ''' Replaces the sweeper player with a fresh one for swID on the preview sound card. It then
    ''' works out when the sweeper should start relative to the playing track, from that track's
    ''' swPlay mode.
    ''' </summary>
    Private Sub LoadSweeper(ByVal swID As Integer)
        SweeperPlayed = False
        PlayerSweeper.Dispose()
        PlayerSweeper = New TrackPlayer
        PlayerSweeper.LoadInfo(swID, False, True)
        PlayerSweeper.Create(SoundCards.Preview, True, True)
        ' A nonzero PlayerID means Create produced a channel. Without one, SweeperPlayed stays
        ' False and Time2Sweeper and SW2ID are left as they were.
        If PlayerSweeper.TrackData.PlayerID Then
            SweeperPlayed = False
            Select Case NowPlaying.TrackData.swPlay
                Case -10
                    SweeperPlayed = False
                    Time2Sweeper = 0
                Case -20
                    SweeperPlayed = False
                    ' Starts the sweeper early enough to finish exactly at the intro cue. For
                    ' example, cueIntro 15 and a 4 s sweeper give Time2Sweeper 11.
                    Time2Sweeper = NowPlaying.TrackData.cueIntro - PlayerSweeper.TrackData.Duration
                Case -30
                    SweeperPlayed = False
                    ' Same idea, but timed to finish at the cueNext point. For example, cueNext
                    ' 180 and a 4 s sweeper give 176.
                    Time2Sweeper = NowPlaying.TrackData.cueNext - PlayerSweeper.TrackData.Duration
                Case Else
                    Time2Sweeper = 0
                    ' Any other swPlay value marks the sweeper as already played, so nothing is
                    ' scheduled.
                    SweeperPlayed = True
            End Select
            ' Records which playing track this sweeper belongs to. SweeperEnded clears it.
            SW2ID = NowPlaying.TrackData.ID
        End If
    End Sub

    ''' <summary>
    ''' Prepares the voice track for the playing item, or else the intro voice track of the next
    ''' playlist item. Unless Refresh is set, it does nothing and returns False while a voice track
    ''' is pending (VTPlayed False) or still playing. Every other path returns True.
    ''' </summary>
    Private Function PrepareVT(Optional ByVal Refresh As Boolean = False) As Boolean
        If Refresh = False AndAlso (VTPlayed = False Or PlayerVT.IsPlaying) Then Return False
        If NowPlaying.TrackData.vtID Then
            PlayerVT.Dispose()
            PlayerVT = New TrackPlayer

            ' vtPlay chooses the timing. -10 plays at once, -20 ends at the intro cue, -30 ends at
            ' cueNext, and any other value is treated as already played.
            Select Case NowPlaying.TrackData.vtPlay
                Case -10
                    PlayerVT.LoadInfo(NowPlaying.TrackData.vtID, True, True)
                    PlayerVT.Create(SoundCards.Voice, True, True)
                    Time2VT = 0
                    VTPlayed = True
                    VT2ID = NowPlaying.TrackData.ID
                    ' Ducking only happens if playback started. It lasts for the voice track's
                    ' duration at a level of Vars.vol_vt / 10; for example, a setting of 3 gives
                    ' 0.3.
                    If PlayerVT.Play(True, -1) Then NowPlaying.ReduceVolumeForSeconds(PlayerVT.TrackData.Duration, True, Vars.vol_vt / 10)
                Case -20
                    PlayerVT.LoadInfo(NowPlaying.TrackData.vtID, True, True)
                    ' The voice track is only scheduled when it fits inside the intro. For
                    ' example, intro 20 and a VT of 8 give Time2VT 12. If it does not fit, no
                    ' channel is created and VTPlayed keeps its value.
                    If PlayerVT.TrackData.Duration < NowPlaying.TrackData.cueIntro Then
                        PlayerVT.Create(SoundCards.Voice, True, True)
                        Time2VT = NowPlaying.TrackData.cueIntro - PlayerVT.TrackData.Duration
                        VTPlayed = False
                        VT2ID = NowPlaying.TrackData.ID
                    End If
                Case -30
                    PlayerVT.LoadInfo(NowPlaying.TrackData.vtID, True, True)
                    PlayerVT.Create(SoundCards.Voice, True, True)
                    Time2VT = NowPlaying.TrackData.cueNext - PlayerVT.TrackData.Duration
                    VTPlayed = False
                    VT2ID = NowPlaying.TrackData.ID
                Case Else
                    Time2VT = 0
                    VTPlayed = True
                    PlayerVT.FreePlayer()
            End Select

        ElseIf Playlist.Count > 0 AndAlso NowPlaying.TrackData.vtID = 0 AndAlso VTPlayed = True AndAlso Playlist.Item(0).TrackData.vtID > 0 AndAlso Playlist.Item(0).TrackData.vtPlay = -20 Then
            PlayerVT.Dispose()
            PlayerVT = New TrackPlayer
            PlayerVT.LoadInfo(Playlist.Item(0).TrackData.vtID, True, True)
            If PlayerVT.TrackData.Duration > Playlist.Item(0).TrackData.cueIntro Then
                PlayerVT.Create(SoundCards.Voice, True, True)
                ' The overflow past the next intro is taken from the current track's cueNext, with
                ' an extra 0.5 s margin. For example, cueNext 180, a VT of 12 and a next intro of
                ' 8 give 180 - 0.5 - 4 = 175.5.
                Time2VT = NowPlaying.TrackData.cueNext - 0.5 - (PlayerVT.TrackData.Duration - Playlist.Item(0).TrackData.cueIntro)
                VTPlayed = False
                VT2ID = NowPlaying.TrackData.ID
            Else
                PlayerVT.Dispose()
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Runs when the sweeper reaches its end cue. It detaches the sweeper from the track and clears
    ''' the overlay text.
    ''' </summary>
    Private Sub SweeperEnded() Handles PlayerSweeper.cueEnd
        SW2ID = 0
        lbOverlayInfo.Text = ""
        ResetOverlayLabel()
    End Sub

    Private Sub VTEnded() Handles PlayerVT.cueEnd
        ' Zeroing vtID first makes the PrepareVT(True) call below skip the current-track branch.
        ' It may then schedule the next item's intro voice track.
        NowPlaying.TrackData.vtID = 0
        PlayerVT.Dispose()
        VT2ID = 0
        ResetOverlayLabel()
        PrepareVT(True)
    End Sub

    ''' <summary>
    ''' Cancels both overlays. It calls ReduceVolumeForSeconds with a 0.5 s duration on the playing
    ''' track if either overlay is sounding, clears the sweeper and VT ids on the track and both
    ''' players, and marks both overlays as played so nothing reschedules them.
    ''' </summary>
    Private Sub pbOverlayCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbOverlayCancel.Click
        If PlayerVT.IsPlaying Then NowPlaying.ReduceVolumeForSeconds(0.5, False, 0)
        If PlayerSweeper.IsPlaying Then NowPlaying.ReduceVolumeForSeconds(0.5, False, 0)
        NowPlaying.TrackData.swID = Nothing
        NowPlaying.TrackData.vtID = Nothing
        SweeperPlayed = True
        PlayerSweeper.FreePlayer()
        PlayerSweeper.TrackData.ID = 0
        SW2ID = Nothing
        VTPlayed = True
        PlayerVT.FreePlayer()
        PlayerVT.TrackData.ID = Nothing
        VT2ID = Nothing
        lbOverlayInfo.Text = ""
        ResetOverlayLabel()
        ' With VTPlayed now True and the VT freed, the guard in PrepareVT passes. Because vtID is
        ' cleared, only the next-item intro branch can apply.
        PrepareVT()
    End Sub

    ''' <summary>
    ''' Fires at the playing track's cueNext point. Outside assisted mode, it starts the first
    ''' playlist item, passing True as the second argument only when the current item is an internet
    ''' stream.
    ''' </summary>
    Private Sub TriggerNextTrack() Handles NowPlaying.cueNext
        If Playlist.Count > 0 And Vars.Assisted = False Then
            If NowPlaying.TrackData.TrackType = Tracks.TrackTypes.InternetStream Then
                If Playlist.Count > 0 Then PlayNext(0, True)
            Else
                If Playlist.Count > 0 Then PlayNext(0, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Per-tick refresh of the playing track's display, run only while it has a channel. Each
    ''' section is wrapped in its own Try, so a failure in one does not stop the others.
    ''' </summary>
    Private Sub NowPlayingTick() Handles NowPlaying.Tick
        If NowPlaying.TrackData.PlayerID Then
            Try
                lbIntro.Text = NowPlaying.IntroCountString
            Catch ex As Exception
            End Try
            'update Outro time
            If NowPlaying.Outro > 0 Then
                Try
                    lbOutro.Text = NowPlaying.OutroString
                Catch ex As Exception
                End Try
            Else
                ' This placeholder is shown when the track has no outro time.
                If Not lbOutro.Text Is "--:--:--" Then lbOutro.Text = "--:--:--"
            End If

            'update Time Remaining
            Try
                ' A positive Duration means a stream of known length. Otherwise, for example a
                ' live stream, the bar is parked at its minimum and elapsed time is formatted
                ' directly as HHMMSS.
                If NowPlaying.TrackData.Duration > 0 Then
                    If ShowElapsed Then
                        lbRemaining.Text = NowPlaying.ElapsedString
                    Else
                        lbRemaining.Text = NowPlaying.RemainingToNextString
                    End If
                Else
                    trackBar.Value = trackBar.MinValue
                    If ShowElapsed Then
                        lbRemaining.Text = Un4seen.Bass.Utils.FixTimespan(NowPlaying.TrackData.Elapsed, "HHMMSS")
                    Else
                        lbRemaining.Text = NowPlaying.RemainingToNextString
                    End If
                    lbOutro.Text = "--:--"
                End If
            Catch ex As Exception
            End Try

            Try
                ' In the last 10 seconds before the next cue, the colour flips between white and
                ' orange on every tick, so the blink rate follows the Tick rate. Outside that
                ' window it is forced back to white.
                If NowPlaying.RemainingToNext <= 10 And NowPlaying.RemainingToNext > 0 Then
                    If lbRemaining.ForeColor = Color.White Then
                        lbRemaining.ForeColor = Color.Orange
                    Else : lbRemaining.ForeColor = Color.White
                    End If
                Else
                    lbRemaining.ForeColor = Color.White
                End If
            Catch ex As Exception
            End Try

            'update time on Progress Bar
            Try
                ' The bar only moves while the rounded elapsed time lies in [MinValue, MaxValue).
                ' Past the end, it stays where it last was.
                If NowPlaying.TrackData.Duration > 0 AndAlso (Math.Round(NowPlaying.TrackData.Elapsed, 2) >= trackBar.MinValue And Math.Round(NowPlaying.TrackData.Elapsed, 2) < trackBar.MaxValue) Then
                    If trackBar.MaxValue > trackBar.MinValue Then
                        trackBar.Value = Math.Round(NowPlaying.TrackData.Elapsed, 2)
                    Else : trackBar.MinValue = 0
                    End If
                End If
            Catch ex As Exception
            End Try

            If NowPlaying.IsPlaying Then
                Select Case NowPlaying.TrackData.TrackType
                    Case Tracks.TrackTypes.InternetStream, Tracks.TrackTypes.InternetStream

                        ' For streams flagged "[AUTO]", the stream tags are read on every tick. A
                        ' non-empty artist or title overwrites the stored one, and a real
                        ' difference sets hasChanged.
                        If NowPlaying.TrackData.Comments = "[AUTO]" Then
                            Dim tagInfo As New TAG_INFO(NowPlaying.TrackData.Path)
                            If BassTags.BASS_TAG_GetFromURL(NowPlaying.TrackData.PlayerID, tagInfo) Then
                                Dim hasChanged As Boolean = False

                                If Not String.IsNullOrEmpty(tagInfo.artist) Then
                                    If NowPlaying.TrackData.Artist <> tagInfo.artist Then hasChanged = True
                                    NowPlaying.TrackData.Artist = tagInfo.artist
                                End If

                                If Not String.IsNullOrEmpty(tagInfo.title) Then
                                    If NowPlaying.TrackData.Title <> tagInfo.title Then hasChanged = True
                                    NowPlaying.TrackData.Title = tagInfo.title
                                End If

                                If hasChanged Then
                                    'update info on Main screen
                                    If AutoTitle Then
                                        ' Rebuilds the global title from the template of the
                                        ' track's type, filled from the updated track data.
                                        GlobalTitle = Vars.TypesData(NowPlaying.TrackData.TrackType).TypeTitle
                                        GlobalTitle = Variables.Update(GlobalTitle, NowPlaying.TrackData, False)
                                    End If

                                    'notify plugins
                                    For Each plugin In PluginList
                                        ' Only the first plugin named "Playing Info" that wants
                                        ' track-change notices is told.
                                        If plugin.NotifyOnTrackChange = True AndAlso plugin.PluginName = "Playing Info" Then
                                            plugin.TrackChanged(NowPlaying)
                                            Exit For
                                        End If
                                    Next
                                End If
                            End If
                            tagInfo = Nothing
                        End If

                End Select

                ' Labels show upper-cased artist and title and are only reassigned when the text
                ' differs.
                If lbPlayingArtist.Text <> NowPlaying.TrackData.Artist.ToUpper Then
                    lbPlayingArtist.Text = NowPlaying.TrackData.Artist.ToUpper
                End If
                If lbPlayingTitle.Text <> NowPlaying.TrackData.Title.ToUpper Then
                    lbPlayingTitle.Text = NowPlaying.TrackData.Title.ToUpper
                End If

            End If

            'make sure next track is pre-loaded 
            If NowPlaying.TrackData.Elapsed > 1 And Vars.preLoadTrack > 0 Then
                If Playlist.Count > 0 AndAlso NowPlaying.TrackData.Duration > 0 And NowPlaying.RemainingToNext <= Vars.preLoadTrack Then
                    If Playlist.Item(0).IsCreated = False Then If Playlist.Item(0).Create(SoundCards.Main, True, True) Then Playlist.Item(0).IsCreated = True
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Sets the progress bar range and coloured segments for the playing track. This only happens
    ''' when time remains and cueNext is after cueStart, both rounded to 2 decimals. It always
    ''' returns True.
    ''' </summary>
    Private Function UpdateNowPlaying() As Boolean
        If NowPlaying.Remaining > 0 AndAlso Math.Round(NowPlaying.TrackData.cueNext, 2) > Math.Round(NowPlaying.TrackData.cueStart, 2) Then
            'adjust the Time Bar
            trackBar.MaxValue = 10000
            trackBar.MinValue = 0

            If NowPlaying.TrackData.cueNext > NowPlaying.TrackData.cueStart Then
                ' The bar runs in seconds from 0 to the playable span. For example, cueStart 2 and
                ' cueNext 202 give MaxValue 200, matching the Elapsed values the Tick handler
                ' writes.
                trackBar.MaxValue = NowPlaying.TrackData.cueNext - NowPlaying.TrackData.cueStart
            Else 'no Fade Out
                trackBar.MaxValue = NowPlaying.TrackData.cueEnd - NowPlaying.TrackData.cueStart
            End If

            ' A track with an intro gets three segments: gold up to the intro, green, and then red
            ' for the last 10 s. With Max 200 and intro 15, the thresholds are 15 and 190.
            If NowPlaying.TrackData.cueIntro > 0 Then  'probably a Song
                trackBar.SegmentCount = JCS.Components.NeroBar.NeroBarSegments.Segments3
                If NowPlaying.TrackData.cueIntro < trackBar.MaxValue Then trackBar.Segment2StartThreshold = NowPlaying.TrackData.cueIntro

                ' Spans of 13 s or less cannot hold a 10 s red zone, so red begins at one third
                ' instead. For example, a span of 12 puts it at 4.
                If trackBar.MaxValue > 13 Then
                    If trackBar.MaxValue - 10 > 0 Then trackBar.Segment3StartThreshold = trackBar.MaxValue - 10
                Else
                    If trackBar.MaxValue / 3 > 0 Then trackBar.Segment3StartThreshold = trackBar.MaxValue / 3
                End If

                trackBar.Segment1Color = Color.Gold
                trackBar.Segment2Color = Color.LimeGreen
                trackBar.Segment3Color = Color.Red
            Else
                ' Without an intro, there are two segments: green, then red from the same 10 s or
                ' one-third threshold.
                trackBar.SegmentCount = JCS.Components.NeroBar.NeroBarSegments.Segments2
                trackBar.Segment1Color = Color.LimeGreen
                trackBar.Segment2Color = Color.Red

                If trackBar.MaxValue > 13 Then
                    If trackBar.MaxValue - 10 > trackBar.MinValue Then trackBar.Segment2StartThreshold = trackBar.MaxValue - 10
                Else
                    If trackBar.MaxValue / 3 > trackBar.MinValue Then trackBar.Segment2StartThreshold = trackBar.MaxValue / 3
                End If
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Double-clicking seeks to the clicked fraction of the playable span. For example, a click at
    ''' x 100 on a bar 400 wide, with a span of 200 and cueStart 2, seeks to 52.
    ''' </summary>
    Private Sub TrackBarMouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trackBar.MouseDoubleClick
        If NowPlaying.IsPlaying AndAlso NowPlaying.TrackData.Duration > 0 Then
            Dim clickOffset As Double = 0
            Dim clickX As Double
            clickX = e.Location.X
            clickOffset = (clickX / trackBar.Width) * (NowPlaying.TrackData.cueNext - NowPlaying.TrackData.cueStart)
            ' The seek is ignored while the channel volume is sliding, as during a fade.
            If Bass.BASS_ChannelIsSliding(NowPlaying.TrackData.PlayerID, BASSAttribute.BASS_ATTRIB_VOL) = False Then NowPlaying.setPosition(clickOffset + NowPlaying.TrackData.cueStart) 'not during fades
            clickOffset = Nothing
            clickX = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Applies one fixed colour, size and tab layout to a tab control. The control fills its parent
    ''' and has no close buttons or keyboard close.
    ''' </summary>
    Private Sub ApplyTabStyles(ByRef mdiTabx As MdiTabControl.TabControl)
        With mdiTabx
            .Alignment = 0
            .BackColor = Color.Black 'Control extender area.
            .BackHighColor = Color.FromArgb(72, 98, 119)
            .BackLowColor = Color.FromArgb(37, 47, 56)
            .BorderColor = Color.FromArgb(37, 47, 56)
            .BorderColorDisabled = Color.Black
            .Dock = DockStyle.Fill
            .ForeColor = Color.White
            .ForeColorDisabled = Color.Silver
            .KeyCloseEnabled = False
            .Location = New System.Drawing.Point(0, 0)
            .Margin = New System.Windows.Forms.Padding(0)
            .MenuRenderer = Nothing
            .Size = New System.Drawing.Size(541, 355)
            .SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.None
            .TabBackHighColor = Color.FromArgb(72, 98, 119)
            .TabBackHighColorDisabled = Color.FromArgb(85, 117, 147)
            .TabBackLowColor = Color.Black
            .TabBackLowColorDisabled = Color.Black
            .TabBorderEnhanceWeight = MdiTabControl.TabControl.Weight.Several
            .TabCloseButtonImage = Nothing
            .TabCloseButtonImageDisabled = Nothing
            .TabCloseButtonImageHot = Nothing
            .TabCloseButtonVisible = False
            .TabMinimumWidth = 5
            .TabIndex = 0
            .TabsDirection = MdiTabControl.TabControl.FlowDirection.Right
            .TabTop = 1
            .TabOffset = 0
            .TabHeight = 30
            .TopSeparator = False
        End With
    End Sub

    Private Sub MainSplitter_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles MainSplitter.SplitterMoved
        ' splIsMoving is only set by a mouse-down on the splitter, so only user drags save the
        ' divider position, not layout-driven moves.
        If splIsMoving Then
            splIsMoving = False
            'save divider placement
            Settings.Item("settings_general", "MainZonesDivider", "") = Me.MainSplitter.SplitterDistance.ToString
        End If
    End Sub

    Private Sub MainSplitter_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainSplitter.MouseDown
        splIsMoving = True
    End Sub

    Private Sub splitC2_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles splitC2.SplitterMoved
        If splIsMoving Then
            splIsMoving = False
            'save divider placement
            Settings.Item("settings_general", "RightZonesDivider", "") = panelZone4.Height + 4
        End If
    End Sub

    Private Sub splitC2_SplitterMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles splitC2.MouseDown
        splIsMoving = True
    End Sub

    Private Sub lbTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbTime.Click

        ' Toggles the clock display mode and stores it as a "True"/"False" string.
        If Vars.full_clock Then
            Vars.full_clock = False
        Else
            Vars.full_clock = True
        End If

        'save option
        Settings.Item("settings_general", "full_clock", "") = Vars.full_clock.ToString
    End Sub

    ''' <summary>
    ''' Swaps the big counter between elapsed and remaining-to-next, and loads the matching heading
    ''' text from the language file.
    ''' </summary>
    Private Sub LbRemainingClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbRemaining.Click
        'invert Remaining/Elapsed

        If ShowElapsed Then
            ShowElapsed = False
            lbRemainingTop.Text = Lang.GetString(newFile, "lbRemainingTop", "")
        Else
            ShowElapsed = True
            lbRemainingTop.Text = Lang.GetString(newFile, "lbElapsedTop", "")
        End If

    End Sub

    ''' <summary>
    ''' Restores the overlay label's normal colour and empties it. HighLightOverlayLabel below turns
    ''' it red.
    ''' </summary>
    Private Sub ResetOverlayLabel()
        lbOverlayInfo.ForeColor = Color.GreenYellow
        lbOverlayInfo.Text = ""
    End Sub

    Private Sub HighLightOverlayLabel()
        lbOverlayInfo.ForeColor = Color.Red
    End Sub

    Private Sub BPlayClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butPlay.Click

        ' Stopping an overlay marks it as played so PrepareVT and the sweeper timing do not start
        ' it again over the next track.
        If PlayerVT.IsPlaying Then
            PlayerVT.FreePlayer()
            VTPlayed = True
        End If
        If PlayerSweeper.IsPlaying Then
            PlayerSweeper.FreePlayer()
            SweeperPlayed = True
        End If

        If Playlist.Count > 0 Then PlayNext(0, True)

    End Sub

    Private Sub BRestartClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butRestart.Click
        If NowPlaying.IsPlaying Then
            ' Selects the main output device, then moves the playing mixer channel back to its
            ' bCueStart position.
            Bass.BASS_SetDevice(Vars.sc_main(0))
            BassMix.BASS_Mixer_ChannelSetPosition(NowPlaying.TrackData.PlayerID, NowPlaying.TrackData.bCueStart)
        End If
    End Sub

    ''' <summary>
    ''' Stops everything: both overlays are disposed and marked as played with their IDs cleared,
    ''' then the playing track is disposed on the main device.
    ''' </summary>
    Private Sub BStopClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butStop.Click
        If PlayerVT.IsPlaying Then
            PlayerVT.Dispose()
            VTPlayed = True
            PlayerVT.TrackData.ID = 0
        End If
        If PlayerSweeper.IsPlaying Then
            PlayerSweeper.Dispose()
            SweeperPlayed = True
            PlayerSweeper.TrackData.ID = 0
        End If

        Bass.BASS_SetDevice(Vars.sc_main(0))
        If NowPlaying.IsPlaying Then NowPlaying.Dispose()
    End Sub

    Private Sub ButPauseClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butPause.Click


        If PlayerVT.IsPlaying Then
            PlayerVT.FreePlayer()
            VTPlayed = True
        End If
        If PlayerSweeper.IsPlaying Then
            PlayerSweeper.FreePlayer()
            SweeperPlayed = True
        End If
        ' Inverts the pause state based on playersPaused, after any overlay has been stopped.
        If playersPaused = True Then
            PausePlayers = False
        Else
            PausePlayers = True
        End If

    End Sub

    Private Sub butLoop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butLoop.Click
        ' The loop button's selected state becomes the player's looping flag.
        NowPlaying.LoopPlayer = Me.butLoop.Selected
    End Sub

    Private Sub ButMenu1Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butMenu1.Click
        ' A shortcut value of "---" opens nothing. Otherwise the first plugin whose name matches
        ' has its main window shown. Buttons 2 to 5 repeat this for their own setting.
        If Vars.ShortcutButton1 Is "---" Then Exit Sub
        For Each plugin In PluginList
            If plugin.PluginName = Vars.ShortcutButton1 Then
                plugin.ShowMain()
                Exit For
            End If
        Next
    End Sub

    Private Sub ButMenu2Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butMenu2.Click
        If Vars.ShortcutButton2 Is "---" Then Exit Sub
        For Each plugin In PluginList
            If plugin.PluginName = Vars.ShortcutButton2 Then
                plugin.ShowMain()
                Exit For
            End If
        Next
    End Sub

    Private Sub ButMenu3Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butMenu3.Click
        If Vars.ShortcutButton3 Is "---" Then Exit Sub
        For Each plugin In PluginList
            If plugin.PluginName = Vars.ShortcutButton3 Then
                plugin.ShowMain()
                Exit For
            End If
        Next
    End Sub

    Private Sub ButMenu4Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butMenu4.Click
        If Vars.ShortcutButton4 Is "---" Then Exit Sub
        For Each plugin In PluginList
            If plugin.PluginName = Vars.ShortcutButton4 Then
                plugin.ShowMain()
                Exit For
            End If
        Next
    End Sub

    Private Sub ButMenu5Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butMenu5.Click
        If Vars.ShortcutButton5 Is "---" Then Exit Sub
        For Each plugin In PluginList
            If plugin.PluginName = Vars.ShortcutButton5 Then
                plugin.ShowMain()
                Exit For
            End If
        Next
    End Sub

    Private Sub ButEventsListClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butEventsList.Click
        ' Shown modally and disposed once it closes. The options dialog below is handled the same
        ' way.
        Dim frmEventsList As FormEventsList = New FormEventsList
        frmEventsList.ShowDialog()
        frmEventsList.Dispose()
    End Sub

    Private Sub ButOptionsClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOptions.Click
        Dim frmOptions As FormOptions = New FormOptions
        frmOptions.ShowDialog()
        frmOptions.Dispose()
    End Sub

    Private Sub ButFullScreenClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butFullScreen.Click
        ' The window goes through Normal before the border is removed and it is maximized again,
        ' so the maximize applies to the borderless window. Leaving full screen restores the
        ' border and reapplies the always-on-top setting.
        If Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable Then
            Me.WindowState = FormWindowState.Normal
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            Me.WindowState = FormWindowState.Maximized
            Me.BringToFront()
        Else
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
            Me.WindowState = FormWindowState.Normal
            Me.TopMost = Vars.AlwaysOnTop
        End If
    End Sub

    Private Sub ToolStripMenuItem3Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolStripMenuItem3.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Toggles the main mute state.
    ''' </summary>
    Private Sub ToolStripMenuItem2Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolStripMenuItem2.Click

        If MainMute Then
            MainMute = False
        Else
            MainMute = True
        End If

    End Sub

    Private Sub NotifyIcon1MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles notifyIcon1.MouseDown

        ' A left click on the tray icon brings back a minimized window, maximized. Errors are
        ' ignored.
        If e.Button = MouseButtons.Left Then
            Try
                If Me.WindowState = FormWindowState.Minimized Then
                    Me.Visible = True
                    Me.WindowState = FormWindowState.Maximized
                End If
            Catch ex As Exception
            End Try
        End If

    End Sub

    Private Sub MainFormResize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' When minimize-to-tray is on, minimizing hides the window. The tray icon handler above
        ' shows it again.
        If Vars.Minimize2Tray Then
            If Me.WindowState = FormWindowState.Minimized Then Me.Visible = False
        End If
    End Sub

    Private Sub ShowInfoWindowToolStripMenuItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles showInfoWindowToolStripMenuItem.Click
        ' Toggles the info-window option and its menu check, then saves the check state. A save
        ' failure is ignored.
        If Vars.ShowInfoWindow = True Then
            Me.showInfoWindowToolStripMenuItem.Checked = False
            Vars.ShowInfoWindow = False
        Else
            Me.showInfoWindowToolStripMenuItem.Checked = True
            Vars.ShowInfoWindow = True
        End If
        Try
            Settings.Item("settings_general", "ShowInfoWindow", "") = Me.showInfoWindowToolStripMenuItem.Checked.ToString
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TimerUI_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerUI.Tick

        Try
            ' The returned level packs the left channel in the low word and the right channel in
            ' the high word, which feed the two meters.
            vuLevel = Bass.BASS_ChannelGetLevel(Vars.MainMixer)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        vuMeter1.Level = Un4seen.Bass.Utils.LowWord32(vuLevel)
        vuMeter2.Level = Un4seen.Bass.Utils.HighWord32(vuLevel)


        ' One-shot auto start: the first playlist item is played once and the flag is cleared, so
        ' later ticks do not restart playback.
        If Vars.AutoPlayEnabled AndAlso Playlist.Count > 0 Then
            PlayNext(0, True)
            Vars.AutoPlayEnabled = False
        End If

    End Sub

End Class
