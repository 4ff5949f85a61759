' Fires scheduled events from a timer, exports the queued playlist to a database, and runs each
' event's command text on background threads. OnTimerTick looks at the first entry of
' Vars.EventsList on each tick and fires it either by smart timing or by clock time. Smart timing
' matches the now-playing track's time to next against the countdown. Firing goes through
' RunEventAction, which starts a thread running ProcessQueuedCommands, and that thread runs its
' command lines one at a time under commandRunLock. Smart-timed firings are recorded in
' PendingItems, which PurgeOldEntries checks and trims.
Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports garraVan

Partial Public Class MainForm2
    Inherits Form

    ''' <summary>
    ''' Shared by every worker thread, so only one command line from any action is running at a
    ''' time, even when several actions fire close together.
    ''' </summary>
    Private ReadOnly commandRunLock As New Object()

    ''' <summary>
    ''' Builds one insert statement with a row per queued track and sends it. Errors only raise a
    ''' message box, and the result is True in every case.
    ''' </summary>
    Private Function ExportPlaylist() As Boolean
        Try
            Dim mysql As MysqlClass = CreateMysqlClient()
            Dim query As String = ConcatStrings(Dn(1137468013), GetNewLine())
            ' With an empty playlist, only the opening text of the statement is sent.
            If Vars.Playlist.Count > 0 Then
                Dim startTime As Double = 0
                If NowPlayingPlayer2 IsNot Nothing Then startTime = GetSongRemaining(NowPlayingPlayer2.TrackData)
                For i As Integer = 0 To Vars.Playlist.Count - 1
                    ' Each track's start time is the now-playing remaining time plus the durations
                    ' of all earlier queued tracks. For example, remaining 30 and durations 200
                    ' and 180 give starts of 30, 230 and 410.
                    If i > 0 Then startTime += GetSongDuration(Vars.Playlist(i - 1).TrackData)
                    query = ConcatFourStrings(query, Dq(3790450677), ToStringValue(GetSongId(Vars.Playlist(i).TrackData)), Dp(3563954766))
                    ' Numbers use the invariant culture, so the decimal separator stays a period
                    ' whatever the machine's locale.
                    query = query & Dr(620637050) & startTime.ToString(GetInvariantCulture()) & Dm(4058523116)
                    query = query & Dn(3851680421) & Vars.Playlist(i).TrackData.Duration.ToString(CultureInfo.InvariantCulture) & Dr(2233771984)
                    ' Text fields go through QueryFix before being placed inside the statement.
                    query = query & Dm(2248952964) & Utils.QueryFix(Vars.Playlist(i).TrackData.Artist) & Dp(3563954766)
                    query = query & Dr(231013359) & Utils.QueryFix(Vars.Playlist(i).TrackData.AssociatedArtists) & Dq(3983715118)
                    query = query & Dn(1898566632) & Utils.QueryFix(Vars.Playlist(i).TrackData.Title) & Dm(1766939055)
                    query = query & Dq(3915000998) & Utils.QueryFix(Vars.Playlist(i).TrackData.Album) & Dp(2166105094) & Environment.NewLine
                Next
            End If
            mysql.SQLInsert(query)
            If Vars.DebugOn Then
                ' This writer replaces the file's contents on each export.
                Using writer As New StreamWriter(Dr(3623931432))
                    writer.Write(query & Environment.NewLine & Environment.NewLine)
                End Using
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Returns True when a pending entry with this id was tried within SmatEventInterval of now,
    ''' and eventTime itself is within that interval of now. It also drops stale entries.
    ''' </summary>
    Private Function PurgeOldEntries(eventId As Integer, eventTime As Date) As Boolean
        Dim found As Boolean = False
        Dim current As DateTime = DateTime.Now
        ' Round-tripping through a format string trims the current time to the precision that
        ' format keeps.
        Dim nowTime As Date = CDate(current.ToString(Dq(2051357676)))
        Dim interval As Long
        Dim lastTry As Date
        For Each item As CueEvent In PendingItems
            interval = DateDiff(Dn(1697747769), eventTime, nowTime)
            If item.Number = eventId Then
                If interval >= -Vars.SmatEventInterval And interval <= Vars.SmatEventInterval Then
                    lastTry = CDate(item.Timestamp.ToString(Dq(2051357676)))
                    If DateDiff(Dq(1136164523), lastTry, nowTime) < Vars.SmatEventInterval Then found = True
                End If
            End If
        Next
        'remove any events that are older than now
        For i As Integer = PendingItems.Count - 1 To 0 Step -1
            'convert last try time from smat event to datetime object
            Dim lastAttempt As Date = CDate(PendingItems(i).Timestamp.ToString(Dm(3386879833)))
            'get interval from last attempt
            Dim elapsed As Long = DateDiff(Dq(1136164523), lastAttempt, nowTime)
            If elapsed < -Vars.SmatEventInterval * 2 Or elapsed > Vars.SmatEventInterval * 2 Then
                PendingItems.RemoveAt(i)
            End If
        Next
        Return found
    End Function

    Private Sub OnTimerTick(sender As Object, e As EventArgs)
        ' In passive mode the label is set and no event is ever fired.
        If Vars.IsPassiveMode Then
            If EventsListButton2 IsNot Nothing Then EventsListButton2.Text = Dm(4012330855)
            Exit Sub
        End If
        If Vars.EventsList.Count <> 0 Then
            ' Only the first event is examined on each tick.
            Dim stamp As DateTime = DateTime.Parse(CStr(Vars.EventsList(0).EventTime))
            Dim eventTime As DateTime = CDate(stamp.ToString(Dr(2964573474)))
            stamp = DateTime.Now
            Dim currentTime As DateTime = CDate(stamp.ToString(Dn(3545611038)))
            Dim compareResult As Integer
            If Vars.EventsList(0).SmartTiming Then
                ' The negated difference becomes the countdown in seconds. A difference of -90
                ' gives 00:01:30.
                ByteCounter = DateDiff(Dm(2488958308), eventTime, currentTime)
                Dim untilEvent As New TimeSpan(0, 0, CInt(-ByteCounter))
                'check for event that trigger seconds before or after their set time
                If NowPlayingPlayer2 IsNot Nothing AndAlso NowPlayingPlayer2.IsPlaying And NowPlayingPlayer2.RemainingToNext >= (untilEvent.TotalSeconds - Vars.SmatEventInterval) And NowPlayingPlayer2.RemainingToNext <= (untilEvent.TotalSeconds + Vars.SmatEventInterval) Then
                    'set timer label
                    If EventsListButton2 IsNot Nothing Then EventsListButton2.Text = Utils.FixThisTimespan(NowPlayingPlayer2.RemainingToNext, Dp(1450937700)) & Dp(536964968) & Vars.EventsList(0).EventName
                    compareResult = DateTime.Compare(eventTime, currentTime)
                    ' Fires as the current track is about to end, so the event lands at a track
                    ' boundary rather than at the exact clock time.
                    If NowPlayingPlayer2.RemainingToNext - 1 <= 0 Then
                        ' While the form is resizing, a due event is dropped without running its
                        ' action.
                        If IsResizing Then
                            Vars.EventsList.RemoveAt(0)
                        Else
                            RunEventAction(Vars.EventsList(0).EventAction)
                            Utils.LogMe(Dq(955778001) & Vars.EventsList(0).EventName, False)
                            ' Recording the firing lets PurgeOldEntries detect repeats of this
                            ' event id.
                            Dim cue As New CueEvent(Vars.EventsList(0).EventID, CDate(DateTime.Now.ToString(Dq(2051357676))))
                            PendingItems.Add(cue)
                            Vars.EventsList.RemoveAt(0)
                        End If
                    End If
                Else
                    ' Outside the smart window, the event falls back to the plain clock
                    ' comparison.
                    ByteCounter = DateDiff(Dr(67277571), eventTime, currentTime)
                    untilEvent = New TimeSpan(0, 0, CInt(-ByteCounter))
                    'set timer label
                    If EventsListButton2 IsNot Nothing Then EventsListButton2.Text = untilEvent.ToString() & Dp(2046119763) & Vars.EventsList(0).EventName
                    compareResult = DateTime.Compare(eventTime, currentTime)
                    ' Fires when the event time is equal to or earlier than now.
                    If compareResult = 0 Or compareResult = -1 Then
                        If IsResizing Then
                            Vars.EventsList.RemoveAt(0)
                        Else
                            RunEventAction(Vars.EventsList(0).EventAction)
                            Utils.LogMe(Dm(3279264342) & Vars.EventsList(0).EventName, False)
                            Vars.EventsList.RemoveAt(0)
                        End If
                    End If
                End If
            Else
                ByteCounter = DateDiff(Dr(67277571), eventTime, currentTime)
                Dim remaining As New TimeSpan(0, 0, CInt(-ByteCounter))
                'set timer label
                If EventsListButton2 IsNot Nothing Then EventsListButton2.Text = remaining.ToString() & Dp(2046119763) & Vars.EventsList(0).EventName
                compareResult = DateTime.Compare(eventTime, currentTime)
                If compareResult = 0 Or compareResult = -1 Then
                    If Not IsResizing Then
                        RunEventAction(Vars.EventsList(0).EventAction)
                        Utils.LogMe(Dr(2045720889) & Vars.EventsList(0).EventName, False)
                        Vars.EventsList.RemoveAt(0)
                    Else
                        Vars.EventsList.RemoveAt(0)
                    End If
                End If
            End If
            eventTime = DateTime.MinValue
            currentTime = DateTime.MinValue
        Else
            If EventsListButton2 IsNot Nothing Then SetButtonText(EventsListButton2, Dr(1871376017))
            ' -1000 marks that no event is queued.
            ByteCounter = -1000
            ' For the whole first minute of the day, every tick with an empty list reloads the
            ' list with today's events.
            If DateTime.Now.Hour = 0 And DateTime.Now.Minute = 0 Then
                Vars.EventsList = EventQueries.GetEventsForDate(DateTime.Now, 0, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Strips a marker string and any newline text, including a stray half of a two-character line
    ''' break left by splitting.
    ''' </summary>
    Private Function RemoveTokens(text As String) As String
        text = ReplaceText(text, Dm(1832427816), "")
        text = ReplaceText(text, GetNewLine(), "")
        Return text
    End Function

    Friend Sub RunEventAction(action As String)
        'launch a new thread for multiple events
        If IsInvokeRequired() Then
            ' Calls from other threads are re-sent to the form's thread before a worker is
            ' started.
            InvokeDelegate(New ActionDispatcher(AddressOf RunEventAction), New Object() {action})
        Else
            Dim worker As Thread = CreateThread(New ParameterizedThreadStart(AddressOf ProcessQueuedCommands))
            ' A background thread does not keep the process alive on exit, and the timer tick
            ' returns without waiting for the commands.
            SetIsBackground(worker, True)
            StartThread(worker, action)
        End If
    End Sub

    Private Sub ProcessQueuedCommands(data As Object)
        Try
            ' Splits on the first character of the newline string only, and RemoveTokens later
            ' removes what is left over.
            Dim lines As String() = SplitText(ToStringValue(data), New Char() {ToChar(GetNewLine())})
            Dim parts As New List(Of String)
            For i As Integer = 0 To GetUpperBound(lines, 1)
                parts.Clear()
                lines(i) = RemoveTokens(lines(i))
                parts.AddRange(SplitString(lines(i), New Char() {"|"c}, StringSplitOptions.RemoveEmptyEntries))
                If parts.Count > 0 Then
                    ' A delay line must hold exactly two parts, and the second must be numeric. It
                    ' pauses this thread for that many seconds, and other non-numeric forms are
                    ' ignored.
                    If parts.Contains(Dr(2370280048)) Then
                        If parts.Count = 2 Then
                            If IsNumericValue(RemoveTokens(parts(1))) Then
                                SleepThread(ToInt(RemoveTokens(parts(1))) * 1000)
                            End If
                        End If
                    Else
                        SyncLock commandRunLock
                            ' RunCommand is expected to clear IsReady when it is finished. Until
                            ' then the worker polls every 100 ms while still holding the lock,
                            ' which blocks other workers.
                            IsReady = True
                            RunCommand(parts)
                            While IsReady
                                SleepThread(100)
                            End While
                        End SyncLock
                    End If
                Else
                    ' Empty lines cause a short pause.
                    SleepThread(100)
                End If
            Next
        Catch ex As Exception
            LogMessage(ConcatStrings(Dm(1355215148), GetExceptionMessage(ex)), True)
        End Try
        ' Every run ends by stopping its own thread, including after a logged exception.
        AbortThread(GetCurrentThread())
    End Sub

End Class
