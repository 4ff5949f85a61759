' Holds the main window's timer handlers and shutdown logic. Timer1_Tick counts down to the
' scheduled sweeper and voice track, plays them over the current track and lowers its volume while
' they run. Timer_Watchdog_Tick clears the now-playing display and advances the playlist when
' nothing plays, and keeps AutoDJ filling the playlist. Timer_Events updates the clock and flashes
' the events button near an event. The handlers share state such as NowPlaying, the SweeperPlayed
' and VTPlayed flags, wdogCount and oldID, and the FormClosing handler saves layout and frees BASS
' after confirmation.
Imports System.Globalization
Imports garraVan
Imports garraVan.Evritec.Forms.Controls
Imports Un4seen.Bass
Imports Un4seen.Bass.AddOn.Mix
Imports Un4seen.Bass.AddOn.Fx

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Variables"

    Private Delegate Sub CleanerDelegate(ByVal xChannels() As Integer)
    Private Delegate Sub EventRunDelegate(ByVal EventContent As List(Of String))
    Private Delegate Sub TrackChangedDelegate(ByVal track As TrackPlayer)
    Private Delegate Sub StartEventDelegate(ByVal EvData As String)

    ''' <summary>
    ''' Bundles a track and a plugin-update flag into one object.
    ''' </summary>
    Friend Class ThreadArgument
        Public SngData As TrackPlayer
        Public updatePlugins As Boolean

        Public Sub New(ByVal trk As TrackPlayer, ByVal upd As Boolean)
            SngData = trk
            updatePlugins = upd
        End Sub
    End Class

#End Region

#Region "Methods"
    ''' <summary>
    ''' This controls the playout of Sweepers and VTs
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If PlayingOn Then
            Dim swp2play As Boolean = False
            Dim vt2play As Boolean = False
            ' 0 means at most one of the sweeper and voice track is scheduled, so each block below
            ' may run; 1 or 2 limits this tick to the sweeper or the voice track.
            Dim willPlay As Integer = 0

            If (Time2Sweeper <> 0) And (PlayerSweeper.TrackData.ID <> 0) Then swp2play = True
            If (Time2VT <> 0) And (PlayerVT.TrackData.ID <> 0) Then vt2play = True

            If swp2play And vt2play Then
                ' The earlier cue wins and a tie goes to the voice track; for example Time2Sweeper
                ' 30 and Time2VT 45 give willPlay 1, so only the sweeper block runs.
                If Time2Sweeper < Time2VT Then
                    willPlay = 1
                Else
                    willPlay = 2
                End If
            End If

            If PlayerSweeper.TrackData.ID <> 0 Then
                If willPlay = 1 Or willPlay = 0 Then
                    If Not SweeperPlayed Then
                        ' Seconds left before the sweeper is due; with Time2Sweeper 30 and Elapsed
                        ' 25.5 this is 4.5, which is shown as a countdown, and once it goes below
                        ' 0 the sweeper starts.
                        Dim timeToSweeper As Double = Time2Sweeper - NowPlaying.TrackData.Elapsed
                        If timeToSweeper >= 0 Then
                            lbOverlayInfo.Text = Un4seen.Bass.Utils.FixTimespan(timeToSweeper, "MMSS") & " " & PlayerSweeper.TrackData.ToString.ToUpper
                        Else
                            ' The flag is set before Play, so a sweeper that fails to start is not
                            ' retried.
                            SweeperPlayed = True
                            If PlayerSweeper.Play(True, -1) Then
                                ' Lowers the current track for the sweeper's whole duration to a
                                ' tenth of the setting, so a setting of 7 gives 0.7.
                                NowPlaying.ReduceVolumeForSeconds(PlayerSweeper.TrackData.Duration, True, Vars.vol_onsweeper / 10)
                            End If
                        End If
                    Else
                        If PlayerSweeper.IsPlaying Then
                            lbOverlayInfo.Text = PlayerSweeper.RemainingString & " " & PlayerSweeper.TrackData.ToString.ToUpper
                            HighLightOverlayLabel()
                        End If
                    End If
                End If
            End If

            If PlayerVT.TrackData.ID <> 0 Then
                If willPlay = 2 Or willPlay = 0 Then
                    If Not VTPlayed Then
                        ' The countdown is shown only while the track the voice track is tied to
                        ' is playing and its cue time is still ahead; in every other case the
                        ' voice track is started at once.
                        If (VT2ID = NowPlaying.TrackData.ID) AndAlso (Time2VT - NowPlaying.TrackData.Elapsed >= 0) Then
                            lbOverlayInfo.Text = "[V] " & Un4seen.Bass.Utils.FixTimespan(Time2VT - NowPlaying.TrackData.Elapsed, "MMSS") & " " & PlayerVT.TrackData.ToString.ToUpper
                        Else
                            If PlayerVT.Play(True, -1) Then
                                ' Unlike the sweeper, VTPlayed is set only after a successful
                                ' Play, so a failed start is tried again on the next tick.
                                VTPlayed = True
                                NowPlaying.ReduceVolumeForSeconds(PlayerVT.TrackData.Duration, True, Vars.vol_vt / 10)
                            End If
                        End If
                    Else
                        If PlayerVT.IsPlaying Then
                            lbOverlayInfo.Text = "[V] " & PlayerVT.RemainingString & " " & PlayerVT.TrackData.ToString.ToUpper
                            HighLightOverlayLabel()
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub Timer_Watchdog_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Watchdog.Tick
        If Not NowPlaying.IsPlaying Then
            ' While paused the last track's details stay on screen; otherwise every now-playing
            ' field is reset.
            If Not PausePlayers Then
                lbPlayingArtist.Text = "--"
                lbPlayingTitle.Text = "--"
                lbIntro.Text = "--:--"
                lbOutro.Text = "--:--:--"
                lbRemaining.Text = "--:--:--"
                trackBar.Value = trackBar.MinValue
            End If
            If (Playlist.Count > 0) And (Not PlayAssisted) And PlayingOn Then
                Select Case NowPlaying.TrackData.TrackType
                    Case Tracks.TrackTypes.Music, Tracks.TrackTypes.Other
                        ' Music and Other tracks get a grace period of 10 ticks of silence before
                        ' the next item is forced.
                        wdogCount += 1
                        If wdogCount >= 10 Then
                            wdogCount = 0
                            PlayNext(0, False)
                        End If
                    Case Else
                        ' Other track types advance at once, but only once per player handle:
                        ' oldID records the handle so the same stopped item doesn't trigger
                        ' PlayNext again, and it is updated only when PlayNext succeeds.
                        If (oldID <> NowPlaying.TrackData.PlayerID) Then
                            If PlayNext(0, False) Then
                                oldID = NowPlaying.TrackData.PlayerID
                            End If
                        End If
                End Select
            End If
        End If
        If AutoDJ Then
            ' AutoDJ keeps picking tracks while the playlist holds fewer items than the rotation
            ' defines.
            If Playlist.Count < Vars.RotationItems.Count Then
                ' Failures accumulate across ticks and a success doesn't clear them; after 2 the
                ' counter restarts and, if enabled, the current subcategory's last-played data is
                ' reset by Tracks.RandomGlobalLastPlayed.
                If Not ModuleAutoDJ.ChooseTrack Then AutoDJTryies += 1
                If AutoDJTryies >= 2 Then
                    AutoDJTryies = 0
                    If Vars.ResetSubcategories Then
                        If Vars.CurentSubcategory > 0 Then Tracks.RandomGlobalLastPlayed(Vars.CurentSubcategory)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' This updates the clock and flashes the events button
    ''' </summary>
    Private Sub Timer_Events(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Formats the date with the configured pattern and upper-cases it.
        lbDate.Text = StrConv(DateTime.Now.ToString(Vars.DateFormat), VbStrConv.Uppercase)
        If Vars.full_clock Then
            ' Chooses a 24-hour clock or a 12-hour clock with an AM/PM suffix from the invariant
            ' culture.
            lbTime.Text = DateTime.Now.ToString("HH:mm:ss")
        Else
            lbTime.Text = DateTime.Now.ToString("h:mm:sstt", CultureInfo.InvariantCulture)
        End If

        ' This is true while eventTimeDiff is -60 or more. For example, -30 gives 30 <= 60 and the
        ' button flashes, while -90 gives 90 and it stays steady.
        If ((0L - eventTimeDiff) <= 60) And (Vars.EventsList.Count > 0) Then
            Timer2.Interval = 200
            If butEventsList.Selected Then
                butEventsList.Selected = False
            Else
                butEventsList.Selected = True
            End If
        Else
            butEventsList.Selected = False
            Timer2.Interval = 1000
        End If
    End Sub

    Private Sub MainFormFormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' When closeMe is set, the confirmation and all the cleanup below are skipped.
        If Not closeMe Then
            If MsgBox(Lang.GetString("General.xml", "ConfirmClose", ""), MsgBoxStyle.OkCancel, Lang.GetString("General.xml", "ConfirmTitle", "")) = MsgBoxResult.Ok Then
                Dim plugin As IPlugin
                ' Each loaded plugin is told about the shutdown before settings are written.
                For Each plugin In PluginList
                    plugin.Closing()
                Next

                ' Size is saved only when at least 800 by 600, so a window closed smaller keeps
                ' the last stored size.
                If Me.Width >= 800 Then
                    Settings.Item("settings_general", "WindowWidth", "") = Me.Width.ToString
                End If
                If Me.Height >= 600 Then
                    Settings.Item("settings_general", "WindowHeight", "") = Me.Height.ToString
                End If
                ' Negative positions, such as a window partly off the left or top edge, are stored
                ' as 0.
                If Me.Top >= 0 Then
                    Settings.Item("settings_general", "WindowTop", "") = Me.Top.ToString
                Else
                    Settings.Item("settings_general", "WindowTop", "") = 0.ToString
                End If
                If Me.Left >= 0 Then
                    Settings.Item("settings_general", "WindowLeft", "") = Me.Left.ToString
                Else
                    Settings.Item("settings_general", "WindowLeft", "") = 0.ToString
                End If

                'Save TabPages
                If panelZone2.TabPages.Count > 0 Then
                    ' Tab names are joined with a trailing separator, for example "Library;Log;";
                    ' a zone with no tabs leaves its stored value unchanged.
                    Dim tabNames As String = ""
                    For Each TabP As MdiTabControl.TabPage In panelZone2.TabPages
                        tabNames = tabNames & TabP.Name & ";"
                    Next
                    Settings.Item("settings_tabs", "zone2", "") = tabNames
                End If
                If panelZone3.TabPages.Count > 0 Then
                    Dim tabNames As String = ""
                    For Each TabP As MdiTabControl.TabPage In panelZone3.TabPages
                        tabNames = tabNames & TabP.Name & ";"
                    Next
                    Settings.Item("settings_tabs", "zone3", "") = tabNames
                End If
                If panelZone4.TabPages.Count > 0 Then
                    Dim tabNames As String = ""
                    For Each TabP As MdiTabControl.TabPage In panelZone4.TabPages
                        tabNames = tabNames & TabP.Name & ";"
                    Next
                    Settings.Item("settings_tabs", "zone4", "") = tabNames
                End If

                garraVan.Utils.LogMe("Program Closing!", False)
                'Free bass effects
                BassFx.FreeMe()
                'Free mixer
                BassMix.FreeMe()
                Bass.BASS_Stop()
                Bass.BASS_Free()
                Bass.FreeMe()
                notifyIcon1.Visible = False
                notifyIcon1.Dispose()
                ' The event timer is stopped and disposed only while it is enabled.
                If EventTimer.Enabled Then
                    EventTimer.Stop()
                    EventTimer.Dispose()
                End If
                Try
                    ' Errors from disposing the current track are ignored so the form still
                    ' closes.
                    NowPlaying.Dispose()
                Catch ex As Exception
                    'Do Nothing
                End Try
            Else
                ' Cancelling keeps the application open.
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub cbRotation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbRotation.SelectedIndexChanged
        If cbRotation.Items.Count > 0 Then
            Try
                ' Selection changes before RotationLoaded is set are ignored, and an item that
                ' isn't TableData is skipped silently.
                If RotationLoaded Then LoadRotation = CType(cbRotation.SelectedItem, garraVan.Utils.TableData).TableID
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub ClearToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearToolStripMenuItem.Click
        If lsDebug IsNot Nothing AndAlso lsDebug.Items.Count > 0 Then lsDebug.Items.Clear()
    End Sub

    Private Sub CleanMemoryTracks()
        'Check for garbage tracks
        Try
            ' Walks backwards so RemoveAt does not shift entries that have not been checked yet.
            For iz As Integer = Vars.History.Count - 1 To 0 Step -1
                ' BASS returns -1 for a handle it no longer knows, so such finished players are
                ' disposed and dropped from History.
                If Bass.BASS_ChannelGetDevice(Vars.History(iz).TrackData.PlayerID) = -1 Then
                    Vars.History(iz).Dispose()
                    Vars.History(iz) = Nothing
                    Vars.History.RemoveAt(iz)
                Else
                    If Vars.DebugOn Then AddDebugLine = "Active ID: " & Vars.History(iz).TrackData.ID & ", Handle: " & Vars.History(iz).TrackData.PlayerID & ", Path: " & Vars.History(iz).TrackData.Path
                End If
            Next
        Catch ex As Exception
            'Do nothing here
        End Try
        ' An exception ends the cleanup early, but the count of players that remain is still
        ' logged.
        If Vars.DebugOn Then AddDebugLine = "Active Players: " & Vars.History.Count
    End Sub
#End Region

End Class
