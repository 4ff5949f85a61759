' Turns scheduled event text and keyboard shortcuts into playback, playlist, database and plug-in
' actions on the main form. ThreadProcess runs on a worker thread: it splits the event text into
' lines and each line into pipe-separated fields. It either sleeps for a "Seconds To Wait" row or
' raises EventBusy and hands the fields to ProcessEvent, then polls until EventBusy drops.
' ProcessEvent moves itself onto the UI thread with a synchronous Invoke, dispatches on the first
' field, and clears EventBusy when done, which lets the worker go on to the next line.
' MainFormKeyDown matches a key press against ShortcutsList and runs the first match, either as a
' built-in action or as a plug-in action.
Imports garraVan
Imports garraVan.Shortcuts
Imports garraVan.Evritec.Forms.Controls
Imports System.Threading
Imports System.IO
Imports System.Windows.Forms.ToolStripMenuItem

Partial Public Class MainForm

    Inherits Form

    ''' <summary>
    ''' Worker-thread entry point; thArgs is the whole event text, one action per line, and the
    ''' lines are run strictly in order because each line waits for the previous one to finish.
    ''' </summary>
    Private Sub ThreadProcess(ByVal thArgs As Object)
        Try
            Dim EventString As String = thArgs
            ' Each line is later cleaned by FixEventString before being split into fields.
            Dim EventArray() As String = EventString.Split(Environment.NewLine)
            Dim EventArrayRow() As String = Nothing
            Dim EventstringArray As String = Nothing
            Dim rowFields As New List(Of String)
            For i As Integer = 0 To UBound(EventArray)
                ' rowFields is reused for every line, so it must be cleared before the next line's
                ' fields are added.
                rowFields.Clear()
                EventArray(i) = FixEventString(EventArray(i))
                ' RemoveEmptyEntries drops empty fields, so field positions shift: "Load Track By
                ' ID||42" yields only two fields, not three.
                rowFields.AddRange(EventArray(i).Split(New Char() {"|"c}, StringSplitOptions.RemoveEmptyEntries))

                If rowFields.Count > 0 Then
                    ' The marker is matched against any field, not only the first; a row
                    ' containing it with other than exactly two fields is skipped without waiting.
                    If rowFields.Contains("Seconds To Wait") Then
                        If rowFields.Count = 2 Then
                            Dim waitSeconds As Integer = 0
                            ' A non-numeric value leaves waitSeconds at 0, so Sleep(0) returns at
                            ' once; CInt rounds, so "2.5" becomes 2 (banker's rounding).
                            If IsNumeric(FixEventString(rowFields(1))) Then waitSeconds = CInt(FixEventString(rowFields(1)))
                            ' "Seconds To Wait|5" sleeps 5000 ms. Values above 2147483 overflow
                            ' the Integer multiplication, and the exception lands in the outer
                            ' Catch, which ends the remaining lines.
                            Thread.Sleep(waitSeconds * 1000)
                        End If
                    Else
                        ' EventBusy must be set before ProcessEvent runs, because ProcessEvent
                        ' clears it at its end and the loop below waits for that.
                        EventBusy = True
                        ProcessEvent(rowFields)
                        ' Invoke in ProcessEvent is synchronous, so EventBusy is normally already
                        ' False here; the poll covers any case where it is not yet cleared.
                        Do Until EventBusy = False
                            Thread.Sleep(100)
                        Loop
                    End If
                Else
                    ' A blank or all-empty line still costs a 100 ms pause.
                    Thread.Sleep(100)
                End If
            Next
        Catch ex As Exception
            ' Any exception escaping the loop stops all remaining lines of this event text; it is
            ' logged, not rethrown.
            LogMe("Event Thread Error: " & ex.Message, True)
        End Try
        ' The abort sits outside the Try, so the Catch above does not swallow the
        ' ThreadAbortException it raises; the worker thread ends here after the last line or after
        ' an error.
        Thread.CurrentThread.Abort()
    End Sub

    ''' <summary>
    ''' Runs one parsed event line: field 0 names the action and later fields are its arguments,
    ''' each usually cleaned with FixEventString first. Every case catches and logs its own errors,
    ''' so a bad argument or a missing field does not stop EventBusy from being cleared.
    ''' </summary>
    Private Sub ProcessEvent(ByVal EventContent As List(Of String))
        ' When called from the worker thread, the method re-enters itself on the UI thread through
        ' Invoke, which blocks the caller until the UI-thread run finishes; the UI-thread run is
        ' the one that clears EventBusy.
        If Me.InvokeRequired Then
            Dim d As New EventRunDelegate(AddressOf ProcessEvent)
            Me.Invoke(d, New Object() {EventContent})
        Else
            If EventContent.Count > 0 Then
                Select Case EventContent(0)

                    ' Field 1 is the placement mode (0 front, 1 end, 2 replace) and field 2 is the
                    ' track id; for example "Load Track By ID|1|42" appends track 42.
                    Case "Load Track By ID"
                        Try
                            If EventContent.Count >= 2 Then
                                Dim NewPlayer As New TrackPlayer()
                                NewPlayer.LoadInfo(CInt(FixEventString(EventContent(2))), True, True)
                                ' A track is placed only when LoadInfo produced a path, and a mode
                                ' outside 0 to 2 leaves the playlist untouched.
                                If NewPlayer.TrackData.Path IsNot Nothing Then
                                    Select Case CInt(FixEventString(EventContent(1)))
                                        Case 0 'First in the list
                                            MainPlaylist.Insert(0, NewPlayer)
                                            Me.PlaylistChanged = True
                                        Case 1 'Last in the list
                                            MainPlaylist.Add(NewPlayer)
                                            Me.PlaylistChanged = True
                                        Case 2 'Clear list and add
                                            MainPlaylist.Clear()
                                            MainPlaylist.Add(NewPlayer)
                                            Me.PlaylistChanged = True
                                    End Select
                                End If
                                NewPlayer = Nothing
                            End If
                        Catch ex As Exception
                            LogMe("Event actions Error! #Load Track By ID: " & ex.Message, True)
                        End Try

                    ' Needs at least seven fields; fields 2, 3 and 4 go to GetTrackFromCategory in
                    ' order, but fields 6 and 5 are passed in that swapped order.
                    Case "Load Track From Category"
                        Try
                            If EventContent.Count >= 7 Then
                                Dim trackIds As New List(Of Integer)
                                trackIds = GetTrackFromCategory(FixEventString(EventContent(2)), FixEventString(EventContent(3)), FixEventString(EventContent(4)), FixEventString(EventContent(6)), FixEventString(EventContent(5)))
                                If trackIds.Count > 0 Then
                                    For Each ID As Integer In trackIds
                                        Dim NewPlayer As New TrackPlayer()
                                        NewPlayer.LoadInfo(ID, True, True)
                                        If NewPlayer.TrackData.Path IsNot Nothing Then
                                            ' The mode is applied per track, so with mode 0 ids 1,
                                            ' 2, 3 end up at the top as 3, 2, 1.
                                            Select Case CInt(FixEventString(EventContent(1)))
                                                Case 0 'First in the list
                                                    MainPlaylist.Insert(0, NewPlayer)
                                                    Me.PlaylistChanged = True
                                                Case 1 'Last in the list
                                                    MainPlaylist.Add(NewPlayer)
                                                    Me.PlaylistChanged = True
                                                Case 2 'Clear list and add
                                                    MainPlaylist.Clear()
                                                    MainPlaylist.Add(NewPlayer)
                                                    Me.PlaylistChanged = True
                                            End Select
                                        End If
                                        NewPlayer = Nothing
                                    Next
                                End If
                            End If
                        Catch ex As Exception
                            LogMe("Event actions Error! #Load Track From Category: " & ex.Message, True)
                        End Try

                    ' Field 1 is the mode and field 2 names the playlist given to LoadPlaylist.
                    Case "Load Playlist"
                        Try
                            If EventContent.Count >= 2 Then
                                Select Case CInt(FixEventString(EventContent(1)))
                                    Case 0 'First in the list
                                        MainPlaylist.InsertRange(0, LoadPlaylist(FixEventString(EventContent(2)), True))
                                        Me.PlaylistChanged = True
                                    Case 1 'Last in the list
                                        MainPlaylist.AddRange(LoadPlaylist(FixEventString(EventContent(2)), True))
                                        Me.PlaylistChanged = True
                                    Case 2 'Clear list and add
                                        ' Mode 2 replaces the MainPlaylist object with the loaded
                                        ' list instead of clearing and refilling the existing one.
                                        MainPlaylist = LoadPlaylist(FixEventString(EventContent(2)), True)
                                End Select
                            End If
                        Catch ex As Exception
                            LogMe("Event actions Error! #Load Playlist: " & ex.Message, True)
                        End Try

                    ' The field order is reversed compared with "Load Playlist": field 1 is the
                    ' M3U path and field 2 is the mode.
                    Case "Load M3U Playlist"
                        Try
                            If EventContent.Count >= 3 Then
                                Select Case CInt(FixEventString(EventContent(2)))
                                    Case 0 'First in the list
                                        MainPlaylist.InsertRange(0, LoadM3UPlaylist(FixEventString(EventContent(1)), True))
                                        Me.PlaylistChanged = True
                                    Case 1 'Last in the list
                                        MainPlaylist.AddRange(LoadM3UPlaylist(FixEventString(EventContent(1)), True))
                                        Me.PlaylistChanged = True
                                    Case 2 'Clear list and add
                                        MainPlaylist = LoadM3UPlaylist(FixEventString(EventContent(1)), True)
                                End Select
                            End If
                        Catch ex As Exception
                            LogMe("Event actions Error! #Load M3U Playlist: " & ex.Message, True)
                        End Try

                    Case "Load M3U Playlist By Date Mask"
                        Try
                            If EventContent.Count >= 3 Then
                                Dim filePath As String = FixEventString(EventContent(1))
                                If Not String.IsNullOrEmpty(filePath) Then
                                    Dim directoryPath As String = Path.GetDirectoryName(filePath)
                                    Dim FileMask As String = Nothing
                                    Try
                                        ' The file name without its extension is used as a
                                        ' DateTime format string, so a file named yyyyMMdd.m3u
                                        ' becomes today's year, month and day digits followed by
                                        ' .m3u.
                                        FileMask = DateTime.Now.ToString(Path.GetFileNameWithoutExtension(filePath))
                                        If FileMask IsNot Nothing Then
                                            filePath = filePath.Replace(Path.GetFileNameWithoutExtension(filePath), FileMask)
                                            ' When no playlist file exists for the current date,
                                            ' nothing is loaded and nothing is logged.
                                            If File.Exists(filePath) Then
                                                Select Case CInt(FixEventString(EventContent(2)))
                                                    Case 0 'First in the list
                                                        MainPlaylist.InsertRange(0, LoadM3UPlaylist(filePath, True))
                                                        Me.PlaylistChanged = True
                                                    Case 1 'Last in the list
                                                        MainPlaylist.AddRange(LoadM3UPlaylist(filePath, True))
                                                        Me.PlaylistChanged = True
                                                    Case 2 'Clear list and add
                                                        MainPlaylist = LoadM3UPlaylist(filePath, True)
                                                End Select
                                            End If
                                        End If
                                    Catch ex As Exception
                                        ' Errors here go to a message box on the UI thread rather
                                        ' than the log, and while the box is open the worker
                                        ' thread stays blocked inside Invoke.
                                        MsgBox(ex.Message)
                                    End Try
                                Else
                                    LogMe("Event actions Error! #Load M3U Playlist By Date Mask: " & "No playlist was specified!", True)
                                End If
                            End If
                        Catch ex As Exception
                            LogMe("Event actions Error! #Load M3U Playlist By Date Mask: " & ex.Message, True)
                        End Try

                    ' Most cases from here on only assign form properties, so their real effect
                    ' depends on those properties' setters or on the code that reads them.
                    Case "Clear Playlist!"
                        Try
                            Me.ClearPlaylist = True
                        Catch ex As Exception
                            LogMe("Event actions Error! #Clear Playlist!: " & ex.Message, True)
                        End Try

                    Case "Play!"
                        Try
                            Me.PlayNextTrack = True
                        Catch ex As Exception
                            LogMe("Event actions Error! #Play!: " & ex.Message, True)
                        End Try

                    Case "Pause!"
                        Try
                            Me.PausePlayers = True
                        Catch ex As Exception
                            LogMe("Event actions Error! #Pause!: " & ex.Message, True)
                        End Try

                    Case "UnPause!"
                        Try
                            Me.PausePlayers = False
                        Catch ex As Exception
                            LogMe("Event actions Error! #UnPause!: " & ex.Message, True)
                        End Try

                    Case "Stop!"
                        Try
                            ' The default indexed property is set with argument True, the same
                            ' form the shortcut named MainStopWithFade uses; MainStop uses False.
                            Me(True) = True
                        Catch ex As Exception
                            LogMe("Event actions Error! #Stop!: " & ex.Message, True)
                        End Try

                    Case "AutoDJ Disable!"
                        Try
                            Me.AutoDJ = False
                        Catch ex As Exception
                            LogMe("Event actions Error! #AutoDJ Disable!: " & ex.Message, True)
                        End Try

                    Case "AutoDJ Enable!"
                        Try
                            Me.AutoDJ = True
                        Catch ex As Exception
                            LogMe("Event actions Error! #AutoDJ Enable!: " & ex.Message, True)
                        End Try

                    Case "Assisted Enable!"
                        Try
                            Me.PlayAssisted = True
                        Catch ex As Exception
                            LogMe("Event actions Error! #Assisted Enable!: " & ex.Message, True)
                        End Try

                    Case "Assisted Disable!"
                        Try
                            Me.PlayAssisted = False
                        Catch ex As Exception
                            LogMe("Event actions Error! #Assisted Disable!: " & ex.Message, True)
                        End Try

                    ' IsNumeric and CInt ensure that only an integer reaches the SQL text; for
                    ' example "Enable Events Category|3.7" updates catID 4.
                    Case "Enable Events Category"
                        Try
                            If IsNumeric(FixEventString(EventContent(1))) Then
                                Dim dbs As New MysqlClass()
                                dbs.SQLInsert("UPDATE `events` SET `enabled`='True' WHERE `catID`=" & CInt(FixEventString(EventContent(1))) & ";")
                                ' Events are reloaded after the update so that the enabled flags
                                ' just written take effect in the loaded event list.
                                ModuleEvents.LoadEvents()
                            End If
                        Catch ex As Exception
                            LogMe("Event actions Error! #Enable Events Category!: " & ex.Message, True)
                        End Try

                    Case "Disable Events Category"
                        Try
                            If IsNumeric(FixEventString(EventContent(1))) Then
                                Dim dbs As New MysqlClass()
                                dbs.SQLInsert("UPDATE `events` SET `enabled`='False' WHERE `catID`=" & CInt(FixEventString(EventContent(1).ToString)) & ";")
                                ModuleEvents.LoadEvents()
                            End If
                        Catch ex As Exception
                            LogMe("Event actions Error! #Disable Events Category: " & ex.Message, True)
                        End Try

                    ' A non-numeric argument is silently ignored, leaving LoadRotation unchanged;
                    ' the same holds for the sweeper category below.
                    Case "Load Rotation"
                        Try
                            If IsNumeric(FixEventString(EventContent(1))) Then
                                Me.LoadRotation = CInt(FixEventString(EventContent(1)))
                            End If
                        Catch ex As Exception
                            LogMe("Event actions Error! #Load Rotation: " & ex.Message, True)
                        End Try

                    Case "Set Sweeper Category"
                        Try
                            If IsNumeric(FixEventString(EventContent(1))) Then
                                Me.SweeperCategory = CInt(FixEventString(EventContent(1)))
                            End If
                        Catch ex As Exception
                            LogMe("Event actions Error! #Set Sweeper Category: " & ex.Message, True)
                        End Try

                    ' Unlike "Pause!" and "UnPause!", this action toggles, so running it twice
                    ' restores the previous state.
                    Case "Pause Events!"
                        Try
                            If Me.PauseEvents = True Then
                                Me.PauseEvents = False
                            Else
                                Me.PauseEvents = True
                            End If
                        Catch ex As Exception
                            LogMe("Event actions Error! #Pause Events!: " & ex.Message, True)
                        End Try

                    Case "Mute Input!"
                        Try
                            Me.UnmuteInput = False
                        Catch ex As Exception
                            LogMe("Event actions Error! #Mute Input!: " & ex.Message, True)
                        End Try

                    Case "Unmute Input!"
                        Try
                            Me.UnmuteInput = True
                        Catch ex As Exception
                            LogMe("Event actions Error! #Unmute Input!: " & ex.Message, True)
                        End Try

                    ' Both arguments are passed as written, without FixEventString; exactly three
                    ' fields supply a second argument, otherwise Nothing is passed.
                    Case "Run Application"
                        Try
                            If EventContent.Count = 3 Then
                                RunApplication(EventContent(1), EventContent(2))
                            Else
                                RunApplication(EventContent(1), Nothing)
                            End If
                        Catch ex As Exception
                            LogMe("Event actions Error! #Run Application: " & ex.Message, True)
                        End Try

                    Case "Launch Internet Link"
                        Try
                            LaunchInternetLink(EventContent(1))
                        Catch ex As Exception
                            LogMe("Event actions Error! #Launch Internet Link: " & ex.Message, True)
                        End Try

                    ' Field 1 is the plug-in name, field 2 the action, and an optional field 3 the
                    ' value, which is used only when there are exactly four fields.
                    Case "PluginAction"
                        Try
                            For Each xPlugin As IPlugin In PluginList
                                If xPlugin.PluginName = FixEventString(EventContent(1)) Then
                                    Dim eventValue As String = ""
                                    If EventContent.Count = 4 Then eventValue = FixEventString(EventContent(3))
                                    If Not String.IsNullOrEmpty(eventValue) Then
                                        eventValue = eventValue.Trim
                                        ' A value such as "a;b;;c" is split into {"a", "b", "c"},
                                        ' since empty parts are dropped; a value without a
                                        ' semicolon is passed as a one-element array.
                                        If eventValue.Contains(";") Then
                                            xPlugin.RunAction(FixEventString(EventContent(2)), eventValue.Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries))
                                        Else
                                            xPlugin.RunAction(FixEventString(EventContent(2)), {eventValue})
                                        End If
                                    Else
                                        xPlugin.RunAction(FixEventString(EventContent(2)), Nothing)
                                    End If
                                    ' Only the first plug-in whose name matches receives the
                                    ' action.
                                    Exit For
                                End If
                            Next
                        Catch ex As Exception
                            LogMe("Event actions Error! #PluginAction: " & ex.Message, True)
                        End Try

                    ' Unknown actions are logged and then fall through to clearing EventBusy like
                    ' any other.
                    Case Else
                        LogMe("Unknown Event Action: " & EventContent(0), True)
                End Select
            End If
            ' Reached only in the UI-thread run; clearing the flag releases the polling loop in
            ' ThreadProcess.
            EventBusy = False
        End If
    End Sub


    ''' <summary>
    ''' A shortcut matches on key code plus the exact Control and Shift state; Alt is not compared,
    ''' so a key pressed with Alt still matches.
    ''' </summary>
    Private Sub MainFormKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        For Each xKey As ShortCutItem In ShortcutsList
            If e.KeyCode = xKey.kCode And e.Control = xKey.wControl And e.Shift = xKey.wShift Then
                ' Target "Main" selects a built-in action by the shortcut's Name; any other Target
                ' is taken as a plug-in name, with Name as the action.
                If xKey.Target = "Main" Then
                    Select Case xKey.Name
                        ' Any playing PlayerVT or PlayerSweeper is freed and marked as played
                        ' before PlayNext(0, True) starts the next track.
                        Case "MainPlay"
                            If PlayerVT.IsPlaying = True Then
                                PlayerVT.FreePlayer()
                                VTPlayed = True
                            End If
                            If PlayerSweeper.IsPlaying = True Then
                                PlayerSweeper.FreePlayer()
                                SweeperPlayed = True
                            End If
                            PlayNext(0, True)
                        Case "MainPause"
                            If Me.PausePlayers = True Then
                                Me.PausePlayers = False
                            Else
                                Me.PausePlayers = True
                            End If
                        Case "MainStop"
                            ' Argument False is the plain stop; the next case passes True for the
                            ' fade variant.
                            Me(False) = True
                        Case "MainStopWithFade"
                            Me(True) = True
                        Case "Restart"
                            ' These only raise a form property; the restart or jump itself happens
                            ' wherever that property is handled.
                            Me.RestartTrack = True
                        Case "PlayFromIntro"
                            Me.PlayFromIntro = True
                        Case "PlayFromLoop"
                            Me.PlayFromLoop = True
                        Case "PlayFromOutro"
                            Me.PlayFromOutro = True
                        Case "ToggleAutoDJ"
                            If Me.AutoDJ = True Then
                                Me.AutoDJ = False
                            Else
                                Me.AutoDJ = True
                            End If
                        Case "ToggleAssisted"
                            If Me.PlayAssisted = True Then
                                Me.PlayAssisted = False
                            Else
                                Me.PlayAssisted = True
                            End If
                        Case "TooglePauseEvents"
                            If Me.PauseEvents = True Then
                                Me.PauseEvents = False
                            Else
                                Me.PauseEvents = True
                            End If
                        Case "ToggleInput"
                            If Me.UnmuteInput = True Then
                                Me.UnmuteInput = False
                            Else
                                Me.UnmuteInput = True
                            End If

                        ' The loop state is held in the button's Selected state, so toggling it
                        ' here is the same as clicking it.
                        Case "ToggleLoop"
                            If butLoop.Selected = True Then
                                butLoop.Selected = False
                            Else
                                butLoop.Selected = True
                            End If

                        Case "Mute"
                            If Me.MainMute = True Then
                                Me.MainMute = False
                            Else
                                Me.MainMute = True
                            End If

                    End Select
                Else
                    'Get event/shortcut plugin action
                    For Each xPlugin As IPlugin In PluginList
                        ' Only the first plug-in whose name equals the shortcut's Target runs the
                        ' action, with no values.
                        If xPlugin.PluginName = xKey.Target Then
                            xPlugin.RunAction(xKey.Name, Nothing)
                            Exit For
                        End If
                    Next
                End If
                ' Only the first matching shortcut in ShortcutsList runs, so a later duplicate key
                ' binding is never reached.
                Exit For
            End If
        Next
        ' Every plug-in also sees the key press (cart keys, announcements).
        For Each xPlugin As IPlugin In PluginList
            ' Plug-ins receive the key even when a shortcut has already handled it.
            xPlugin.KeyDown(sender, e)
        Next

    End Sub


End Class
