Imports System.Drawing.Drawing2D
Imports garraVan
Imports Un4seen.Bass

Partial Public Class MainForm2
    Inherits Form

    ''' <summary>
    ''' Checks every configured shortcut, and a match needs the same key value plus the exact
    ''' Control and Shift state; Alt is never compared, so Alt+key also matches. Built-in actions do
    ''' not leave the loop, so several built-in shortcuts on one key all run. A plugin match returns
    ''' at once.
    ''' </summary>
    Private Sub HandleShortcutKey(sender As Object, e As KeyEventArgs)
        For Each item As Shortcuts.ShortCutItem In Vars.ShortcutsList
            If item.kCode = e.KeyValue Then
                ' And evaluates both Boolean comparisons, so this needs both modifier states to
                ' match.
                If e.Control = item.wControl And e.Shift = item.wShift Then
                    If item.Target = "UNREADABLE_00" Then
                        Select Case item.Name
                            Case "UNREADABLE_01"
                                FadeOutStop(False, True)
                            Case "UNREADABLE_02"
                                PrepareTrack(False, True)
                            Case "UNREADABLE_03"
                                ' Flips the default indexed property at index False between True
                                ' and False.
                                If Me(False) Then
                                    Me(False) = False
                                Else
                                    Me(False) = True
                                End If
                            Case "UNREADABLE_04"
                                If IsActive2 Then
                                    IsActive2 = False
                                Else
                                    IsActive2 = True
                                End If
                            Case "UNREADABLE_05"
                                FadeOutStop(True, True)
                            Case "UNREADABLE_06"
                                ShouldPause = True
                            Case "UNREADABLE_07"
                                ShouldPlay = True
                            Case "UNREADABLE_08"
                                If Monitoring Then
                                    Monitoring = False
                                Else
                                    Monitoring = True
                                End If
                            Case "UNREADABLE_09"
                                If IsAssisted(False) Then
                                    SetAssisted(False, False)
                                Else
                                    SetAssisted(False, True)
                                End If
                            ' Any VT or sweeper player still playing is freed before entry 0 is
                            ' started, so neither keeps playing over it. Each one freed raises its
                            ' own flag.
                            Case "UNREADABLE_10"
                                If IsTrackPlaying(VTPlayer) Then
                                    FreeTrackPlayer(VTPlayer)
                                    HasLevelData = True
                                End If
                                If IsTrackPlaying(SweeperPlayer) Then
                                    FreeTrackPlayer(SweeperPlayer)
                                    IsActive = True
                                End If
                                TryPlayEntry(0, True)
                            Case "UNREADABLE_11"
                                ' Flips input zero between muted and unmuted, reading its current
                                ' state first.
                                If Not IsInputUnmuted(False) Then
                                    SetInputUnmuted(False, True)
                                Else
                                    SetInputUnmuted(False, False)
                                End If
                            Case "UNREADABLE_12"
                                If Not SoundEnabled Then
                                    SoundEnabled = True
                                Else
                                    SoundEnabled = False
                                End If
                            Case "UNREADABLE_13"
                                ShouldPreload = True
                            Case "UNREADABLE_14"
                                ' The button is flipped first and its new state is then read back
                                ' onto the now-playing player, so the player's loop setting always
                                ' follows the button.
                                If Not IsButtonSelected(LoopButton) Then
                                    SetButtonSelected(LoopButton, True)
                                Else
                                    SetButtonSelected(LoopButton, False)
                                End If
                                SetLoopPlayer(NowPlayingPlayer, IsButtonSelected(LoopButton))
                        End Select
                    Else
                        ' Return leaves the whole handler, so later shortcuts bound to the same
                        ' key are skipped. If no plugin name matches, the key is dropped silently.
                        For Each plugin As IPlugin In Plugins
                            If GetPluginName(plugin) = item.Target Then
                                RunPluginAction(plugin, item.Name, Nothing)
                                Return
                            End If
                        Next
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Empties the whole list. It does nothing when the list is Nothing or already empty.
    ''' </summary>
    Private Sub RemoveSelectedItem(sender As Object, e As EventArgs)
        If TrackList IsNot Nothing Then
            If TrackList.Items.Count > 0 Then TrackList.Items.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Runs only while IsMuted is set and the combo has items. RotationId is assigned before the
    ''' label is built, so an exception on the name line leaves the new id in place but the combo
    ''' still visible. With no selection, CType yields Nothing, and reading TableID throws into the
    ''' empty Catch, which keeps the old id.
    ''' </summary>
    Private Sub UpdateTableSelection(sender As Object, e As EventArgs)
        If RotationComboBox.Items.Count > 0 Then
            Try
                If IsMuted Then
                    RotationId = CType(RotationComboBox.SelectedItem, Utils.TableData).TableID
                    RotationLabel.Text = "UNREADABLE_15" & CType(RotationComboBox.SelectedItem, Utils.TableData).TableName.ToUpper()
                    RotationComboBox.Visible = False
                    RotationLabel.Visible = True
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Runs only when the track has time left and CueNext beats CueStart at two-decimal rounding.
    ''' The bar spans CueNext minus CueStart. For example, CueStart 5 and CueNext 185 give a maximum
    ''' of 180. It always returns True.
    ''' </summary>
    Private Function UpdateTrackSegments() As Boolean
        If GetRemaining(NowPlayingPlayer) > 0 Then
            If Math.Round(NowPlayingPlayer.TrackData.CueNext, 2) > Math.Round(NowPlayingPlayer.TrackData.CueStart, 2) Then
                SetNeroBarMaximum(TrackBar, 10000)
                SetNeroBarMinimum(TrackBar, 0)
                If NowPlayingPlayer.TrackData.CueNext > NowPlayingPlayer.TrackData.CueStart Then
                    SetNeroBarMaximum(TrackBar, NowPlayingPlayer.TrackData.CueNext - NowPlayingPlayer.TrackData.CueStart)
                Else
                    SetNeroBarMaximum(TrackBar, GetCueEnd(NowPlayingPlayer.TrackData) - NowPlayingPlayer.TrackData.CueStart)
                End If
                ' With an intro there are three segments. Using 180 with intro 20 gives gold for
                ' 0–20, green for 20–170 and red for 170–180.
                If GetCueIntro(NowPlayingPlayer.TrackData) > 0 Then
                    SetNeroBarSegmentCount(TrackBar, CType(3, JCS.Components.NeroBar.NeroBarSegments))
                    ' The intro boundary is applied only when it falls inside the bar, so an intro
                    ' longer than the span leaves the earlier threshold unchanged.
                    If GetCueIntro(NowPlayingPlayer.TrackData) < GetNeroBarMaximum(TrackBar) Then
                        SetSegment2StartThreshold(TrackBar, GetCueIntro(NowPlayingPlayer.TrackData))
                    End If
                    ' Long spans get a fixed red tail of 10, and spans of 13 or less get red from
                    ' one third. For example, a maximum of 12 turns red at 4.
                    If GetNeroBarMaximum(TrackBar) > 13 Then
                        If GetNeroBarMaximum(TrackBar) - 10 > 0 Then
                            SetSegment3StartThreshold(TrackBar, GetNeroBarMaximum(TrackBar) - 10)
                        End If
                    Else
                        If GetNeroBarMaximum(TrackBar) / 3 > 0 Then
                            SetSegment3StartThreshold(TrackBar, GetNeroBarMaximum(TrackBar) / 3)
                        End If
                    End If
                    SetSegment1Color(TrackBar, Color.Gold)
                    SetSegment2Color(TrackBar, Color.LimeGreen)
                    SetSegment3Color(TrackBar, Color.Red)
                Else
                    SetNeroBarSegmentCount(TrackBar, CType(2, JCS.Components.NeroBar.NeroBarSegments))
                    SetSegment1Color(TrackBar, Color.LimeGreen)
                    SetSegment2Color(TrackBar, Color.Red)
                    ' Without an intro this branch tests CueEnd instead of the bar maximum. With
                    ' maximum 60 and CueEnd 65, red starts at 50; with CueEnd 12 and maximum 9,
                    ' red starts at 3. Each threshold is kept only when it lies above the minimum.
                    If GetCueEnd(NowPlayingPlayer.TrackData) <= 13 Then
                        If GetNeroBarMaximum(TrackBar) / 3 > GetNeroBarMinimum(TrackBar) Then
                            SetSegment2StartThreshold(TrackBar, GetNeroBarMaximum(TrackBar) / 3)
                        End If
                    Else
                        If GetNeroBarMaximum(TrackBar) - 10 > GetNeroBarMinimum(TrackBar) Then
                            SetSegment2StartThreshold(TrackBar, GetNeroBarMaximum(TrackBar) - 10)
                        End If
                    End If
                End If
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Maps the click's X position to a share of the bar width, then to the CueStart–CueNext span.
    ''' For example, a click at 100 on a 400-pixel bar over a span of 180 lands 45 into the span, at
    ''' CueStart+45.
    ''' </summary>
    Private Sub SeekToMousePosition(sender As Object, e As MouseEventArgs)
        Dim position As Double
        Dim location As Point
        If IsTrackPlaying(NowPlayingPlayer) Then
            If GetDuration(NowPlayingPlayer.TrackData) > 0 Then
                location = e.Location
                position = location.X / TrackBar.Width * (NowPlayingPlayer.TrackData.CueNext - NowPlayingPlayer.TrackData.CueStart)
                ' While a volume slide is running on the channel, the player is not moved, yet
                ' TrackSeek is still dispatched with the computed position.
                If Not Bass.BASS_ChannelIsSliding(NowPlayingPlayer.TrackData.PlayerID, BASSAttribute.BASS_ATTRIB_VOL) Then
                    NowPlayingPlayer.SetPosition(position + NowPlayingPlayer.TrackData.CueStart)
                End If
                DispatchFeature(Features.TrackSeek, position + NowPlayingPlayer.TrackData.CueStart)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The colours come from Vars.ColorScheme, and the disabled header and border states reuse the
    ''' normal button colours, so disabled tabs look like unselected ones. Closing is turned off in
    ''' two ways: the close button is hidden with its images cleared, and closing by key is
    ''' disabled.
    ''' </summary>
    Private Sub ApplyTabControlTheme(ByRef tabs As MdiTabControl.TabControl)
        tabs.BackColor = Color.FromArgb(Vars.ColorScheme.Lists.ColorBackListsSelected)
        SetTabBackHighColor(tabs, Color.FromArgb(Vars.ColorScheme.TopBottomButtons.Color1))
        SetTabBackLowColor(tabs, Color.FromArgb(Vars.ColorScheme.TopBottomButtons.Color2))
        SetTabHeaderHighColor(tabs, Color.FromArgb(Vars.ColorScheme.TopBottomButtons.Color1Selected))
        SetTabHeaderLowColor(tabs, Color.FromArgb(Vars.ColorScheme.TopBottomButtons.Color2Selected))
        SetTabHeaderDisabledHighColor(tabs, Color.FromArgb(Vars.ColorScheme.TopBottomButtons.Color1))
        SetTabHeaderDisabledLowColor(tabs, Color.FromArgb(Vars.ColorScheme.TopBottomButtons.Color2))
        SetTabBorderColor(tabs, Color.FromArgb(Vars.ColorScheme.TopBottomButtons.Color2))
        SetTabBorderDisabledColor(tabs, Color.FromArgb(Vars.ColorScheme.TopBottomButtons.Color2))
        tabs.ForeColor = Color.FromArgb(Vars.ColorScheme.TopBottomButtons.TextColor)
        SetTabForeDisabledColor(tabs, Color.FromArgb(Vars.ColorScheme.TopBottomButtons.TextColor))
        SetTabAlignment(tabs, CType(0, MdiTabControl.TabControl.TabAlignment))
        ' Dock Fill sizes the control from its parent during layout, so the fixed Location and
        ' Size set below give only the starting bounds.
        tabs.Dock = DockStyle.Fill
        SetTabKeyCloseEnabled(tabs, False)
        tabs.Location = New Point(0, 0)
        tabs.Margin = New Padding(0)
        tabs.MenuRenderer = Nothing
        tabs.Size = New Size(541, 355)
        tabs.SmoothingMode = SmoothingMode.None
        tabs.TabBorderEnhanceWeight = CType(3, MdiTabControl.TabControl.Weight)
        tabs.TabCloseButtonImage = Nothing
        tabs.TabCloseButtonImageDisabled = Nothing
        tabs.TabCloseButtonImageHot = Nothing
        tabs.TabCloseButtonVisible = False
        tabs.TabMinimumWidth = 5
        tabs.TabIndex = 0
        tabs.TabsDirection = CType(2, MdiTabControl.TabControl.FlowDirection)
        tabs.TabTop = 1
        tabs.TabOffset = 0
        tabs.TabHeight = 30
        tabs.TopSeparator = False
    End Sub

    ''' <summary>
    ''' Saves MainSplitter's distance as text, but only once after a press armed the flag. Clearing
    ''' the flag first keeps further moved events from writing again.
    ''' </summary>
    Private Sub SaveSplitterPosition(sender As Object, e As SplitterEventArgs)
        If IsInitialized Then
            IsInitialized = False
            Settings.Item("UNREADABLE_16", "UNREADABLE_17", "") = MainSplitter.SplitterDistance.ToString()
        End If
    End Sub

    ''' <summary>
    ''' Arms SaveSplitterPosition for the next splitter move.
    ''' </summary>
    Private Sub OnSplitterPressed(sender As Object, e As MouseEventArgs)
        IsInitialized = True
    End Sub

    ''' <summary>
    ''' Stores Zone4Panel's height plus 4 rather than the splitter distance, again only once per
    ''' press.
    ''' </summary>
    Private Sub OnSplitterMoved(sender As Object, e As SplitterEventArgs)
        If IsInitialized Then
            IsInitialized = False
            Settings.Item("UNREADABLE_18", "UNREADABLE_19", "") = CStr(Zone4Panel.Height + 4)
        End If
    End Sub

    ''' <summary>
    ''' Arms OnSplitterMoved for the next move. It sets the same flag as OnSplitterPressed.
    ''' </summary>
    Private Sub OnSplitterGrabbed(sender As Object, e As MouseEventArgs)
        IsInitialized = True
    End Sub
End Class
