' Holds part of the main form's handlers: keyboard shortcuts, clearing a log list, picking a
' rotation table, drawing and clicking the track progress bar, theming a tab control, and saving
' splitter positions. HandleShortcutKey looks up each key press in the configured shortcut list
' and either runs a built-in action picked by a hash of its name or passes the action to a plugin
' with the matching name. The progress bar shows the cue span of NowPlayingPlayer2 as coloured
' segments, and a click on it is turned back into a seek inside that span. The three splitters
' share the IsScanning flag: a mouse-down sets it and the matching moved handler saves the new
' position and clears it.
Imports System.Data.OleDb
Imports Un4seen.Bass
Imports Un4seen.Bass.AddOn.Enc
Imports Un4seen.Bass.AddOn.Tags

Partial Public Class MainForm2
    Inherits Form

    Private Sub HandleShortcutKey(sender As Object, e As KeyEventArgs)
        ' shortcuts
        For Each sc As garraVan.Shortcuts.ShortCutItem In garraVan.Vars.ShortcutsList
            ' A shortcut matches on key code plus the Ctrl and Shift states; Alt is not compared.
            ' The loop keeps going after a built-in action, so every built-in shortcut bound to
            ' the same keys runs.
            If sc.kCode = e.KeyValue Then
                If e.Control = sc.wControl And e.Shift = sc.wShift Then
                    ' An empty Target marks a built-in action; any other value names the plugin
                    ' that owns the action.
                    If sc.Target = "" Then
                        Dim action As String = sc.Name
                        ' The action name is hashed and compared with fixed values, so a built-in
                        ' action runs only if its name hashes to one of the cases below; unmatched
                        ' names do nothing.
                        Dim id As UInteger = FnvHasher.ComputeHash(action)
                        Select Case id
                            Case 451836603UI
                                If Not IsInputUnmuted(False) Then
                                    SetInputUnmuted(False, True)
                                Else
                                    SetInputUnmuted(False, False)
                                End If
                            Case 1273800030UI
                                FadeOutAndStop(True, True)
                            Case 476772367UI
                                If Not IsAssisted(False) Then
                                    SetAssisted(False, True)
                                Else
                                    SetAssisted(False, False)
                                End If
                            Case 3811180514UI
                                ' Sets a flag and does not call the player directly.
                                StopCurrentTrack = True
                            Case 563182698UI
                                ' Frees the VT player if it is playing and marks the state as
                                ' paused, then frees the sweeper and checks again. The loop
                                ' repeats until PlayerSweeper no longer reports playing, and only
                                ' then starts playback with PlayAt(0, True).
                                Do
                                    If PlayerVT.IsPlaying Then
                                        PlayerVT.Free()
                                        IsPaused = True
                                    End If
                                    If PlayerSweeper.IsPlaying Then
                                        PlayerSweeper.Free()
                                    Else
                                        PlayAt(0, True)
                                        Exit Do
                                    End If
                                Loop
                            Case 1205893867UI
                                UnloadCurrentTrack = True
                            Case 1796689354UI
                                If Paused Then
                                    Paused = False
                                Else
                                    Paused = True
                                End If
                            Case 2498798709UI
                                SetPlaying(False, True)
                            Case 943447188UI
                                ' Toggles the form's default property indexed by False.
                                If Me(False) Then
                                    Me(False) = False
                                Else
                                    Me(False) = True
                                End If
                            Case 2665473236UI
                                If Not Locked Then
                                    Locked = True
                                Else
                                    Locked = False
                                End If
                            Case 4161549995UI
                                If LoopButton2.Selected Then
                                    LoopButton2.Selected = False
                                Else
                                    LoopButton2.Selected = True
                                End If
                                ' Copies the button's new state into the player so the loop
                                ' setting and the button stay in step.
                                NowPlayingPlayer2.[Loop] = LoopButton2.Selected
                            Case 1063296884UI
                                If Not AudioEnabled Then
                                    AudioEnabled = True
                                Else
                                    AudioEnabled = False
                                End If
                            Case 793046412UI
                                PlayCurrentTrack = True
                            Case 3823684144UI
                                FadeOutAndStop(False, True)
                        End Select
                    Else
                        ' call plugins
                        For Each item As garraVan.IPlugin In Plugins
                            ' Only the first plugin with this name gets the action. The Return
                            ' also ends the handler, so no later shortcut is checked for this key
                            ' press.
                            If item.PluginName = sc.Target Then
                                item.RunAction(sc.Name, Nothing)
                                Return
                            End If
                        Next
                    End If
                End If
            End If
        Next
    End Sub

    Private Sub ClearPluginList(sender As Object, e As EventArgs)
        ' Does nothing when the list is missing or already empty.
        If LogListBox IsNot Nothing Then
            If LogListBox.Items.Count > 0 Then
                LogListBox.Items.Clear()
            End If
        End If
    End Sub

    Private Sub LoadSelectedTable(sender As Object, e As EventArgs)
        If RotationCombo.Items.Count > 0 Then
            Try
                ' The selection is applied only while IsDragging is set. The combo box is then
                ' hidden and replaced by a label showing the chosen table name in upper case.
                If IsDragging Then
                    RotationNumber = CType(RotationCombo.SelectedItem, garraVan.Utils.TableData).TableID
                    RotationLabel2.Text = "" & UCase(CType(RotationCombo.SelectedItem, garraVan.Utils.TableData).TableName)
                    RotationCombo.Visible = False
                    RotationLabel2.Visible = True
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Function UpdateTrackDisplay() As Boolean
        ' Rebuilds the progress bar only when time remains and the rounded cue-next point is past
        ' the rounded cue-start point. Otherwise the bar keeps its previous settings.
        If NowPlayingPlayer2.Remaining > 0 Then
            If Math.Round(NowPlayingPlayer2.TrackData.CueNext, 2) > Math.Round(NowPlayingPlayer2.TrackData.CueStart, 2) Then
                TrackBar2.MaxValue = 10000
                TrackBar2.MinValue = 0
                If NowPlayingPlayer2.TrackData.CueNext > NowPlayingPlayer2.TrackData.CueStart Then
                    ' The bar covers only the cue span. For example, CueStart 5 and CueNext 185
                    ' give MaxValue 180.
                    TrackBar2.MaxValue = NowPlayingPlayer2.TrackData.CueNext - NowPlayingPlayer2.TrackData.CueStart
                Else
                    TrackBar2.MaxValue = NowPlayingPlayer2.TrackData.CueEnd - NowPlayingPlayer2.TrackData.CueStart
                End If
                If NowPlayingPlayer2.TrackData.CueIntro > 0 Then
                    ' With an intro cue the bar gets three segments. The intro runs from the start
                    ' to CueIntro, green lasts until 10 before the end, and red covers the rest.
                    ' With MaxValue 180 and CueIntro 12 the thresholds are 12 and 170.
                    TrackBar2.SegmentCount = CType(3, JCS.Components.NeroBar.NeroBarSegments)
                    If NowPlayingPlayer2.TrackData.CueIntro < TrackBar2.MaxValue Then
                        TrackBar2.Segment2StartThreshold = NowPlayingPlayer2.TrackData.CueIntro
                    End If
                    If TrackBar2.MaxValue > 13 Then
                        If TrackBar2.MaxValue - 10 > 0 Then
                            TrackBar2.Segment3StartThreshold = TrackBar2.MaxValue - 10
                        End If
                    Else
                        ' For spans of 13 or less, the red zone starts a third of the way in
                        ' instead of 10 before the end. For example, MaxValue 12 gives 4.
                        If TrackBar2.MaxValue / 3 > 0 Then
                            TrackBar2.Segment3StartThreshold = TrackBar2.MaxValue / 3
                        End If
                    End If
                    TrackBar2.Segment1Color = Color.Gold
                    TrackBar2.Segment2Color = Color.LimeGreen
                    TrackBar2.Segment3Color = Color.Red
                Else
                    ' Without an intro cue there are two segments, green then red, with the same
                    ' end-of-span rules for where red begins.
                    TrackBar2.SegmentCount = CType(2, JCS.Components.NeroBar.NeroBarSegments)
                    TrackBar2.Segment1Color = Color.LimeGreen
                    TrackBar2.Segment2Color = Color.Red
                    If TrackBar2.MaxValue > 13 Then
                        If TrackBar2.MaxValue - 10 > TrackBar2.MinValue Then
                            TrackBar2.Segment2StartThreshold = TrackBar2.MaxValue - 10
                        End If
                    Else
                        If TrackBar2.MaxValue / 3 > TrackBar2.MinValue Then
                            TrackBar2.Segment2StartThreshold = TrackBar2.MaxValue / 3
                        End If
                    End If
                End If
            End If
        End If
        ' Always returns True.
        Return True
    End Function

    Private Sub SeekOnMouseClick(sender As Object, e As MouseEventArgs)
        Dim CurPos As Double
        ' get the current point
        If NowPlayingPlayer2.IsPlaying Then
            If NowPlayingPlayer2.TrackData.Duration > 0 Then
                ' Maps the click's x-position onto the cue span. For example, a click at x=100 on
                ' a 400-pixel bar with a span of 180 gives 45, and the player seeks to CueStart +
                ' 45.
                CurPos = (e.Location.X / TrackBar2.Width) * (NowPlayingPlayer2.TrackData.CueNext - NowPlayingPlayer2.TrackData.CueStart)
                ' The seek is skipped while the channel volume is sliding, for example during a
                ' fade. The position-change notification below is still sent.
                If Not Bass.BASS_ChannelIsSliding(NowPlayingPlayer2.TrackData.PlayerID, BASSAttribute.BASS_ATTRIB_VOL) Then
                    NowPlayingPlayer2.SetPosition(CurPos + NowPlayingPlayer2.TrackData.CueStart)
                End If
                NotifyFeature(garraVan.Features.TrackPositionChanged, CurPos + NowPlayingPlayer2.TrackData.CueStart)
            End If
        End If
    End Sub

    Private Sub ApplyTabControlTheme(ByRef e As MdiTabControl.TabControl)
        'add - customize tab control colors
        Dim tc1 As MdiTabControl.TabControl = e
        ' Colours come from the shared colour scheme as ARGB integers. Enabled tabs use the
        ' selected button colours, and disabled tabs use the plain button colours.
        tc1.BackColor = Color.FromArgb(garraVan.Vars.ColorScheme.Lists.ColorBackListsSelected)
        tc1.BackHighColor = Color.FromArgb(garraVan.Vars.ColorScheme.TopBottomButtons.Color1)
        tc1.BackLowColor = Color.FromArgb(garraVan.Vars.ColorScheme.TopBottomButtons.Color2)
        tc1.TabBackHighColor = Color.FromArgb(garraVan.Vars.ColorScheme.TopBottomButtons.Color1Selected)
        tc1.TabBackLowColor = Color.FromArgb(garraVan.Vars.ColorScheme.TopBottomButtons.Color2Selected)
        tc1.TabBackHighColorDisabled = Color.FromArgb(garraVan.Vars.ColorScheme.TopBottomButtons.Color1)
        tc1.TabBackLowColorDisabled = Color.FromArgb(garraVan.Vars.ColorScheme.TopBottomButtons.Color2)
        tc1.BorderColor = Color.FromArgb(garraVan.Vars.ColorScheme.TopBottomButtons.Color2)
        tc1.BorderColorDisabled = Color.FromArgb(garraVan.Vars.ColorScheme.TopBottomButtons.Color2)
        tc1.ForeColor = Color.FromArgb(garraVan.Vars.ColorScheme.TopBottomButtons.TextColor)
        tc1.ForeColorDisabled = Color.FromArgb(garraVan.Vars.ColorScheme.TopBottomButtons.TextColor)
        tc1.Alignment = MdiTabControl.TabControl.TabAlignment.Top
        ' Dock Fill resizes the control to its container, so the fixed size below is only an
        ' initial value.
        tc1.Dock = DockStyle.Fill
        tc1.KeyCloseEnabled = False
        tc1.Location = New Point(0, 0)
        tc1.Margin = New Padding(0)
        tc1.MenuRenderer = Nothing
        tc1.Size = New Size(541, 355)
        tc1.SmoothingMode = Drawing2D.SmoothingMode.None
        tc1.TabBorderEnhanceWeight = CType(3, MdiTabControl.TabControl.Weight)
        tc1.TabCloseButtonImage = Nothing
        tc1.TabCloseButtonImageDisabled = Nothing
        tc1.TabCloseButtonImageHot = Nothing
        ' Close buttons and keyboard closing are both turned off, so tabs cannot be closed from
        ' the tab strip.
        tc1.TabCloseButtonVisible = False
        tc1.TabMinimumWidth = 5
        tc1.TabIndex = 0
        tc1.TabsDirection = CType(2, MdiTabControl.TabControl.FlowDirection)
        tc1.TabTop = 1
        tc1.TabOffset = 0
        tc1.TabHeight = 30
        tc1.TopSeparator = False

    End Sub

    Private Sub SaveFirstSplitterPosition(sender As Object, e As SplitterEventArgs)
        ' save splitter poistion
        If IsScanning Then
            IsScanning = False
            garraVan.Settings.Item("window", "bottom_split_pos", "") = MainSplitter2.SplitterDistance.ToString
        End If
    End Sub

    Private Sub OnFirstSplitterDown(sender As Object, e As MouseEventArgs)
        IsScanning = True
    End Sub

    Private Sub SaveSecondSplitterPosition(sender As Object, e As SplitterEventArgs)
        If IsScanning Then
            IsScanning = False
            ' Writes the same setting key as the first splitter, storing the tab panel height plus
            ' 4 instead of a splitter distance.
            garraVan.Settings.Item("window", "bottom_split_pos", "") = CStr(Zone4Tabs2.Height + 4)
        End If
    End Sub

    Private Sub OnSecondSplitterDown(sender As Object, e As MouseEventArgs)
        IsScanning = True
    End Sub

    Private Sub SaveThirdSplitterPosition(sender As Object, e As SplitterEventArgs)
        If IsScanning Then
            IsScanning = False
            ' The left-panel position is saved from FirstSplitter's distance under its own key.
            garraVan.Settings.Item("window", "left_split_pos", "") = CStr(FirstSplitter.SplitterDistance)
        End If
    End Sub

    Private Sub OnThirdSplitterDown(sender As Object, e As MouseEventArgs)
        IsScanning = True
    End Sub
End Class
