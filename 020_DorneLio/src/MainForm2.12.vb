' Runs the form's scheduled events and exports the queued playlist as one SQL insert. A timer tick
' looks at the first entry of Vars.EventsList, shows a countdown on EventsListButton, and once the
' event is due passes its action text to DispatchMessage. DispatchMessage moves to the form's
' thread if needed, then starts a background thread running ProcessIncomingMessages. That thread
' handles the action line by line, either pausing or calling ExecuteCommand and waiting until
' IsSwitching turns False. Smart-timed events are logged in Entries, which PurgeExpiredItems
' checks and prunes.
Imports System.Threading
Imports garraVan

Partial Public Class MainForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False after showing the exception message if building or inserting fails, and True
    ''' otherwise. With an empty playlist only the header text from cocdp.pED is inserted.
    ''' </summary>
    Private Function ExportPlaylistToFile() As Boolean
        Try
            Dim dbm As garraVan.MysqlClass = CreateMysqlClient()

            Dim sql As String = ConcatText(cocdp.pED, GetNewLine())

            If Vars.Playlist.Count > 0 Then
                Dim endtime As Double = 0
                ' endtime starts at the playing track's remaining time, so each row gets its
                ' expected start offset from now. Example: 30 s remaining and queued durations 200
                ' and 180 give offsets 30, 230 and 410.
                If NowPlayingPlayer IsNot Nothing Then endtime = GetRemainingTime(NowPlayingPlayer.TrackData)

                For i As Integer = 0 To Vars.Playlist.Count - 1

                    ' The previous item's duration is added before writing the current row, so the
                    ' first row keeps the base offset.
                    If i > 0 Then endtime += GetDuration(Vars.Playlist(i - 1).TrackData)

                    sql = JoinFourTexts(sql, gac, ToStringValue(GetSongId(Vars.Playlist(i).TrackData)), gad)
                    ' Invariant culture keeps the decimal separator the same whatever the
                    ' machine's locale.
                    sql &= gak & endtime.ToString(GetInvariantCulture()) & gai
                    sql &= gal & Vars.Playlist(i).TrackData.Duration.ToString(Globalization.CultureInfo.InvariantCulture) & gaj
                    ' Each text field goes through Utils.QueryFix before being concatenated into
                    ' the SQL text.
                    sql &= gan & Utils.QueryFix(Vars.Playlist(i).TrackData.Artist) & gad
                    sql &= gab & Utils.QueryFix(Vars.Playlist(i).TrackData.AssociatedArtists) & gad
                    sql &= gag & Utils.QueryFix(Vars.Playlist(i).TrackData.Title) & gaf
                    sql &= gae & Utils.QueryFix(Vars.Playlist(i).TrackData.Album) & gah & Environment.NewLine

                Next
            End If

            dbm.SQLInsert(sql)

            If Vars.DebugOn = True Then
                ' StreamWriter given a path overwrites the file, so only the latest export is
                ' kept.
                Using sw As New System.IO.StreamWriter(gam)
                    sw.Write(sql & Environment.NewLine & Environment.NewLine)
                End Using
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Returns True when an entry whose Value equals flag was logged within SmatEventInterval of
    ''' the current time, but only if nowdate itself is within that interval of now. The nowdate
    ''' check does not depend on the entry.
    ''' </summary>
    Private Function PurgeExpiredItems(ByVal flag As Integer, ByVal nowdate As Date) As Boolean
        Dim EventAlreadyPlayed As Boolean = False
        Dim currentTime As Date = DateTime.Now.ToString(gqo)
        For Each TrackLogged As PlaylistEntry In Entries
            Dim event_diff As Long = DateDiff(gqp, nowdate, currentTime)
            If TrackLogged.Value = flag Then
                If event_diff >= -Vars.SmatEventInterval And event_diff <= Vars.SmatEventInterval Then
                    Dim lastplay As Date = TrackLogged.Timestamp.ToString(gqm)
                    If DateDiff(gqp, lastplay, currentTime) < Vars.SmatEventInterval Then
                        EventAlreadyPlayed = True
                    End If
                End If
            End If
        Next

        ' Walks backwards so RemoveAt does not shift entries still to be visited. With an interval
        ' of 60, entries more than 120 units away (units set by gqr) are dropped.
        For i As Integer = Entries.Count - 1 To 0 Step -1
            Dim lastplay As Date = Entries(i).Timestamp.ToString(gql)
            Dim event_diff As Long = DateDiff(gqr, lastplay, currentTime)
            ' Remove from list if the difference is twice what we planned X to be played
            If (event_diff < -(Vars.SmatEventInterval * 2)) Or (event_diff > Vars.SmatEventInterval * 2) Then Entries.RemoveAt(i)
        Next
        Return EventAlreadyPlayed
    End Function


    Private Sub OnTimerTick(ByVal sender As Object, ByVal e As EventArgs)
        ' In passive mode the button only shows fixed text and no event is run.
        If Vars.IsPassiveMode Then
            If EventsListButton IsNot Nothing Then EventsListButton.Text = glc
            Return
        End If

        If Vars.EventsList.Count = 0 Then
            If EventsListButton IsNot Nothing Then SetHoverButtonText(EventsListButton, gle)
            ' With no events, the list is reloaded only during minute 00:00. Every tick in that
            ' minute reloads while the list stays empty.
            _bytesWritten = -1000
            If DateTime.Now.Hour = 0 And DateTime.Now.Minute = 0 Then
                Vars.EventsList = DatabaseHelpers.GetEvents(DateTime.Now, 0, Nothing)
            End If
            Exit Sub
        End If

        ' Only the first event is examined, so the list is expected to be ordered by time.
        Dim evtime As DateTime = DateTime.Parse(Vars.EventsList(0).EventTime)
        Dim date_evtime As Date = evtime.ToString(gqs)
        Dim date_now As Date = DateTime.Now.ToString(gqt)
        Dim mymath As Integer

        If Vars.EventsList(0).SmartTiming Then
            _bytesWritten = DateDiff(gqn, date_evtime, date_now)
            ' The sign is flipped because DateDiff from the event time to now is negative while
            ' the event is still ahead.
            Dim timeLeft As New TimeSpan(0, 0, CInt(-_bytesWritten))

            ' Smart timing waits for the current track's end when that end falls within
            ' SmatEventInterval of the event time. Example: event in 95 s and interval 10 give a
            ' window of 85 to 105. A track with 90 s left qualifies, and the event fires when
            ' RemainingToNext reaches 1 or less.
            If NowPlayingPlayer IsNot Nothing AndAlso NowPlayingPlayer.IsPlaying And NowPlayingPlayer.RemainingToNext >= timeLeft.TotalSeconds - Vars.SmatEventInterval And NowPlayingPlayer.RemainingToNext <= timeLeft.TotalSeconds + Vars.SmatEventInterval Then
                If EventsListButton IsNot Nothing Then
                    EventsListButton.Text = Utils.FixThisTimespan(NowPlayingPlayer.RemainingToNext, gqm) & gkz & Vars.EventsList(0).EventName
                End If

                mymath = DateTime.Compare(date_evtime, date_now)

                If NowPlayingPlayer.RemainingToNext - 1 <= 0 Then
                    ' While IsFlashing is set, a due event is removed without being run.
                    If Not IsFlashing Then
                        DispatchMessage(Vars.EventsList(0).EventAction)
                        Utils.LogMe(glb & Vars.EventsList(0).EventName, False)
                        ' Only events fired at a track end are recorded in Entries.
                        Entries.Add(New PlaylistEntry(Vars.EventsList(0).EventID, DateTime.Now.ToString(gqm)))
                        Vars.EventsList.RemoveAt(0)
                    Else
                        Vars.EventsList.RemoveAt(0)
                    End If
                End If
            Else
                ' Outside the track window, the smart event falls back to firing by the clock.
                _bytesWritten = DateDiff(gqu, date_evtime, date_now)
                timeLeft = New TimeSpan(0, 0, CInt(-_bytesWritten))

                If EventsListButton IsNot Nothing Then
                    EventsListButton.Text = timeLeft.ToString() & gla & Vars.EventsList(0).EventName
                End If

                mymath = DateTime.Compare(date_evtime, date_now)

                If mymath = 0 Or mymath = -1 Then
                    If Not IsFlashing Then
                        DispatchMessage(Vars.EventsList(0).EventAction)
                        Utils.LogMe(glb & Vars.EventsList(0).EventName, False)
                        Vars.EventsList.RemoveAt(0)
                    Else
                        Vars.EventsList.RemoveAt(0)
                    End If
                End If
            End If
        Else
            ' Events without smart timing fire once their time is reached or passed, when Compare
            ' returns 0 or -1.
            _bytesWritten = DateDiff(gqr, date_evtime, date_now)
            Dim timeToNext As New TimeSpan(0, 0, CInt(-_bytesWritten))

            If EventsListButton IsNot Nothing Then
                EventsListButton.Text = timeToNext.ToString() & gld & Vars.EventsList(0).EventName
            End If

            mymath = DateTime.Compare(date_evtime, date_now)

            If mymath = 0 Or mymath = -1 Then
                If Not IsFlashing Then
                    DispatchMessage(Vars.EventsList(0).EventAction)
                    Utils.LogMe(glf & Vars.EventsList(0).EventName, False)
                    Vars.EventsList.RemoveAt(0)
                Else
                    Vars.EventsList.RemoveAt(0)
                End If
            End If
        End If

        date_evtime = DateTime.MinValue
        date_now = DateTime.MinValue
    End Sub

    Private Function StripDelimiters(ByVal aap As String) As String
        aap = ReplaceText(aap, glg, "")
        aap = ReplaceText(aap, GetNewLine(), "")
        Return aap
    End Function

    ''' <summary>
    ''' Work runs on a background thread so that pauses and waits do not block the form, and that
    ''' thread does not keep the process alive.
    ''' </summary>
    Friend Sub DispatchMessage(ByVal ThreadCommand As String)
        If IsInvokeRequired() Then
            InvokeOnForm(New EventDataHandler(AddressOf DispatchMessage), New Object() {ThreadCommand})
        Else
            Dim myThread As Thread = CreateThread(New ParameterizedThreadStart(AddressOf ProcessIncomingMessages))
            SetThreadBackground(myThread, True)
            StartThread(myThread, ThreadCommand)
        End If
    End Sub

    Private Sub ProcessIncomingMessages(ByVal ThreadCommand As Object)
        Try
            ' Splits on the first character of the newline string.
            Dim sp() As String = SplitText(ConvertObjectToString2(ThreadCommand), New Char() {ConvertToChar(GetNewLine())})
            Dim commandLine As New List(Of String)()

            For j As Integer = 0 To GetArrayUpperBound(sp, 1)
                commandLine.Clear()
                sp(j) = StripDelimiters(sp(j))

                commandLine.AddRange(SplitText(sp(j), New Char() {"|"c}, StringSplitOptions.RemoveEmptyEntries))

                If commandLine.Count > 0 Then
                    ' A line containing the gli token with exactly two fields and a numeric second
                    ' field pauses the thread. For example, a second field of 5 sleeps 5000 ms.
                    If commandLine.Contains(gli) Then
                        If commandLine.Count = 2 Then
                            If IsNumericValue(StripDelimiters(commandLine(1))) Then
                                SleepThread(ToInt(StripDelimiters(commandLine(1))) * 1000)
                            End If
                        End If
                    Else
                        ' IsSwitching is set before ExecuteCommand, and the loop polls every 100
                        ' ms until it is False again. This method never clears it.
                        IsSwitching = True
                        ExecuteCommand(commandLine)
                        Do
                            SleepThread(100)
                        Loop While IsSwitching
                    End If
                Else
                    SleepThread(100)
                End If
            Next
        Catch ex As Exception
            ' Errors are logged instead of shown, because this runs off the UI thread.
            WriteLog(ConcatText("Thread error: ", GetExceptionMessage(ex)), True)
        End Try

        AbortThread(GetCurrentThread())
    End Sub

End Class
