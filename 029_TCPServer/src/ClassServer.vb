' Runs a small TCP command server on a BackgroundWorker. The worker thread listens on the
' configured port and accepts one client at a time. For each client it reads a single
' '&'-separated request, checks the caller's IP and password, writes a text reply and closes the
' connection. Requests for the current track are answered directly from NowPlaying and
' TrackStarted, which the host sets through SetNowPlaying. Every other command is wrapped in a
' tcpCommand and passed through ReportProgress to tcpWorker_ProgressChanged, which drives
' Var.MyHost and appends to the plugin log, while ServerEnabled starts the worker and the ServerOn
' flag tells its loop when to stop.
Imports System.Net.Sockets
Imports System.Text
Imports System.IO
Imports System.ComponentModel
Imports garraVan
Imports garraVan.Utils
Imports System.Net


Public Class ClassServer
    ''' <summary>
    ''' Hosts the listen loop off the caller's thread; DoWork and ProgressChanged are attached
    ''' through Handles, and progress reporting is what carries commands out of the loop.
    ''' </summary>
    Private WithEvents tcpWorker As BackgroundWorker
    ''' <summary>
    ''' Read by the worker loop on each pass; setting it False ends the loop at the next check,
    ''' after which the listener is stopped.
    ''' </summary>
    Private ServerOn As Boolean = True
    Private NowPlaying As New SongData
    ''' <summary>
    ''' Paired with NowPlaying so the reported start time and end time (start plus Duration in
    ''' seconds) refer to the moment the track was handed in.
    ''' </summary>
    Private TrackStarted As Date


    ''' <summary>
    ''' Stamping TrackStarted in the setter keeps it tied to the song; replacing NowPlaying any
    ''' other way would leave Started and Ends describing the previous track.
    ''' </summary>
    Friend WriteOnly Property SetNowPlaying() As SongData
        Set(ByVal value As SongData)
            NowPlaying = value
            TrackStarted = Now
        End Set
    End Property



    Public Sub New()
        ' Only prepares the worker; nothing listens until ServerEnabled is set.
        tcpWorker = New BackgroundWorker()
        tcpWorker.WorkerReportsProgress = True
        tcpWorker.WorkerSupportsCancellation = True

    End Sub

    ''''''''Server on or off   
    Public Property ServerEnabled() As Boolean
        Get
            ' Reports whether the worker is running, not the last value written to the property.
            Return tcpWorker.IsBusy
        End Get
        Set(ByVal value As Boolean)
            ServerOn = value
            ' Any set starts the worker when it is idle, so setting False while stopped still runs
            ' DoWork once: the listener starts, the loop is skipped because ServerOn is False, and
            ' the listener is stopped again.
            If Not tcpWorker.IsBusy Then
                tcpWorker.RunWorkerAsync()
            End If
        End Set

    End Property

    Private Sub tcpWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles tcpWorker.DoWork
        ' 4444 is used when Var.sPort is not numeric; in that case ServerOn is cleared, so the
        ' listener is started and stopped without accepting any client.
        Dim sPort As Integer = 4444

        If IsNumeric(Var.sPort) Then
            sPort = Var.sPort
        Else
            MsgBox("Please enter a valid port!")
            ServerOn = False
        End If

        Dim sMessage As String
        Dim sBuffer() As Byte
        Dim sClient As System.Net.Sockets.TcpClient
        Dim sServer As New TcpListener(IPAddress.Any, sPort)
        sClient = Nothing
        sMessage = Nothing
        Dim sHost As IPEndPoint

        Try
            ' A start failure, such as the port already being in use, clears ServerOn so the loop
            ' is skipped and only Stop runs.
            sServer.Start()
        Catch ex As SocketException
            MsgBox("Server Error #001: " & ex.Message)
            ServerOn = False
        End Try

        Do While ServerOn
            Try

                ' Polling Pending with the 200 ms sleep below keeps AcceptTcpClient from blocking,
                ' so while idle a change to ServerOn is seen within one poll.
                If sServer.Pending() Then
                    If ServerOn = False Then Exit Do
                    sClient = sServer.AcceptTcpClient
                    sHost = CType(sClient.Client.RemoteEndPoint, IPEndPoint)
                    Dim sIP As IPAddress = sHost.Address

                    Dim sStream As NetworkStream = sClient.GetStream
                    ' VB array bounds are upper indexes, so this holds ReceiveBufferSize + 1
                    ' bytes; only one Read is made, so the request is whatever arrived in that
                    ' first read.
                    Dim iBufferReceive(sClient.ReceiveBufferSize) As Byte
                    Dim iRead As Integer = sStream.Read(iBufferReceive, 0, sClient.ReceiveBufferSize)
                    Dim sDataReceived As String = Encoding.UTF8.GetString(iBufferReceive, 0, iRead)
                    ' Expected layout is field0&password&command&argument; for example
                    ' 'x&secret&PausePlayer&' splits into four fields with an empty argument,
                    ' while fewer than four fields gets BAD REQUEST.
                    Dim sUser() As String = sDataReceived.Split("&"c)
                    Erase iBufferReceive
                    ' Var.sIP must equal the peer's address text exactly, or be the literal
                    ' *.*.*.* to accept any address; rejected peers get no reply, only a log line
                    ' when Var.LogMe is set.
                    If Var.sIP = sIP.ToString Or Var.sIP = "*.*.*.*" Then
                        ''''''''''''''''''''process command

                        If sUser.Length >= 4 Then
                            If sUser(1) = Var.xPass Then

                                ' The tcpCommand's userIP comes from the first request field, not
                                ' from the socket's sIP.
                                Dim tcpMsg As New tcpCommand(sUser(0), sUser(2), sUser(3))

                                ' NowPlaying is answered here on the worker thread and never
                                ' reaches ProgressChanged; the reply is XML when the argument is
                                ' xml or XML, and plain text lines for any other non-empty
                                ' argument.
                                Select Case sUser(2).ToString
                                    Case "NowPlaying"
                                        ' With an empty argument sMessage stays Nothing, since it
                                        ' is reset after each client, so the client receives an
                                        ' empty reply.
                                        If Not String.IsNullOrEmpty(sUser(3)) Then
                                            Select Case sUser(3).ToString
                                                Case "xml", "XML"
                                                    sMessage = "<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?>" & Environment.NewLine
                                                    sMessage += "<track>" & Environment.NewLine
                                                    ' SecurityElement.Escape turns markup characters in
                                                    ' the values into entities so the XML stays well
                                                    ' formed.
                                                    sMessage += " <artist>" & System.Security.SecurityElement.Escape(NowPlaying.Artist) & "</artist>" & Environment.NewLine
                                                    sMessage += " <title>" & System.Security.SecurityElement.Escape(NowPlaying.Title) & "</title>" & Environment.NewLine
                                                    sMessage += " <album>" & System.Security.SecurityElement.Escape(NowPlaying.Album) & "</album>" & Environment.NewLine
                                                    sMessage += " <duration>" & FixThisTimespan(NowPlaying.Duration, "HH:mm:ss") & "</duration>" & Environment.NewLine
                                                    sMessage += " <elapsed>" & FixThisTimespan(NowPlaying.Elapsed, "HH:mm:ss") & "</elapsed>" & Environment.NewLine
                                                    sMessage += " <remaining>" & FixThisTimespan(NowPlaying.Remaining, "HH:mm:ss") & "</remaining>" & Environment.NewLine
                                                    ' TrackStarted uses the default Date to String
                                                    ' conversion, so its format follows the current
                                                    ' culture; Ends adds Duration as seconds, e.g. a
                                                    ' start of 10:00:00 with Duration 215 gives
                                                    ' 10:03:35.
                                                    sMessage += " <started>" & TrackStarted & "</started>" & Environment.NewLine
                                                    sMessage += " <ends>" & TrackStarted.AddSeconds(NowPlaying.Duration) & "</ends>" & Environment.NewLine
                                                    sMessage += "</track>"
                                                Case Else
                                                    sMessage = "Artist: " & NowPlaying.Artist & Environment.NewLine
                                                    sMessage += "Title: " & NowPlaying.Title & Environment.NewLine
                                                    sMessage += "Album: " & NowPlaying.Album & Environment.NewLine
                                                    sMessage += "Duration: " & FixThisTimespan(NowPlaying.Duration, "HH:mm:ss") & Environment.NewLine
                                                    sMessage += "Elapsed: " & FixThisTimespan(NowPlaying.Elapsed, "HH:mm:ss") & Environment.NewLine
                                                    sMessage += "Remaining: " & FixThisTimespan(NowPlaying.Remaining, "HH:mm:ss") & Environment.NewLine
                                                    sMessage += "Started: " & TrackStarted & Environment.NewLine
                                                    sMessage += "Ends: " & TrackStarted.AddSeconds(NowPlaying.Duration) & Environment.NewLine

                                            End Select
                                        End If

                                    ' Every other command is answered OK before it runs, including
                                    ' names that become UnknownCommand; it is only carried out
                                    ' later, when ProgressChanged is raised.
                                    Case Else
                                        sMessage = "OK"
                                        tcpWorker.ReportProgress(0, tcpMsg)
                                End Select
                                tcpMsg = Nothing
                                ' The If operator covers the case where sMessage is still Nothing,
                                ' sending zero bytes.
                                sBuffer = Encoding.UTF8.GetBytes(If(sMessage, ""))
                                sStream.Write(sBuffer, 0, sBuffer.Length)
                                sStream.Dispose()
                            Else
                                sMessage = "UNAUTHORIZED"
                                sBuffer = Encoding.UTF8.GetBytes(sMessage)
                                sMessage = Nothing
                                sStream.Write(sBuffer, 0, sBuffer.Length)
                                sStream.Dispose()

                                Try
                                    ' Errors writing the log are caught and discarded, so logging
                                    ' does not interrupt the serving loop.
                                    Using sWriter As New StreamWriter(System.Windows.Forms.Application.StartupPath & "\Plugins\Plugin_TCPServer_log.txt", True)
                                        sWriter.WriteLine(DateTime.Now.ToString("dd/MM/yyyy hh:mm:ss") & ": Wrong password sent from IP: " & sIP.ToString)
                                    End Using
                                Catch ex As Exception
                                End Try
                            End If

                        Else
                            sMessage = "BAD REQUEST"
                            sBuffer = Encoding.UTF8.GetBytes(sMessage)
                            sMessage = Nothing
                            sStream.Write(sBuffer, 0, sBuffer.Length)
                            sStream.Dispose()
                        End If


                    Else

                        If Var.LogMe Then
                            Try
                                Using sWriter As New StreamWriter(System.Windows.Forms.Application.StartupPath & "\Plugins\Plugin_TCPServer_log.txt", True)
                                    sWriter.WriteLine(DateTime.Now.ToString("dd/MM/yyyy hh:mm:ss") & ": Unauthorized IP connection from " & sIP.ToString)
                                End Using
                            Catch ex As Exception

                            End Try
                        End If


                    End If
                    sMessage = Nothing
                    sBuffer = Nothing
                    sUser = Nothing
                    ' Closing the client here ends every accepted connection after at most one
                    ' reply.
                    sClient.Close()

                End If
                Threading.Thread.Sleep(200)

            Catch ex As Exception
                ' An error in one pass is shown and the loop carries on with the next poll.
                MsgBox("Server Error #002: " & ex.Message)
            End Try
        Loop

        Try
            ' Stopping the listener frees the port for a later RunWorkerAsync.
            sServer.Stop()
        Catch ex As Exception
            MsgBox("Server Error #003: " & ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Carries one parsed command from the worker thread to ProgressChanged as ReportProgress's
    ''' user state.
    ''' </summary>
    Private Class tcpCommand
        Public userIP As String
        Public CommandName As Var.WebScriptCommand
        Public Arguments As String
        Sub New(ByVal uIP As String, ByVal ucName As String, ByVal uArgs As String)
            ' IsDefined with a string matches member names only and is case sensitive, so
            ' 'pauseplayer' or a numeric string such as '3' falls to the UnknownCommand branch.
            If System.Enum.IsDefined(GetType(Var.WebScriptCommand), ucName.Trim) Then
                Try
                    Me.userIP = uIP.Trim
                    ' Enum.Parse returns Object, assigned here by implicit conversion; if anything
                    ' in this block throws, the fields keep their defaults.
                    Me.CommandName = System.Enum.Parse(GetType(Var.WebScriptCommand), ucName.Trim())
                    Me.Arguments = uArgs.Trim
                Catch ex As Exception

                End Try
            Else
                Me.userIP = uIP.Trim
                Me.CommandName = System.Enum.Parse(GetType(Var.WebScriptCommand), "UnknownCommand")
                Me.Arguments = uArgs.Trim
            End If

        End Sub
    End Class

    ''' <summary>
    ''' ReportProgress raises this on the synchronization context captured when the worker started,
    ''' so when that is the UI thread, Var.MyHost is driven from there rather than from the socket
    ''' loop.
    ''' </summary>
    Private Sub tcpWorker_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles tcpWorker.ProgressChanged
        Dim uLog As String
        Dim tcpArgs As tcpCommand = CType(e.UserState, tcpCommand)
        Select Case tcpArgs.CommandName
            Case Var.WebScriptCommand.PlayPlaylistTrack
                ' IsNumeric accepts values such as '3.7', which CInt rounds to 4; a non-numeric
                ' argument plays track 0 instead.
                If IsNumeric(tcpArgs.Arguments) Then
                    Var.MyHost.PlayPlaylistTrack(CInt(tcpArgs.Arguments), True)
                Else
                    Var.MyHost.PlayPlaylistTrack(0, True)
                End If
            Case Var.WebScriptCommand.PlayFromIntro
                Var.MyHost.PlayFromIntro = True
            Case Var.WebScriptCommand.RestartPlayer
                Var.MyHost.RestartTrack = True
            Case Var.WebScriptCommand.PausePlayer
                Var.MyHost.Pause = True
            Case Var.WebScriptCommand.UnpausePlayer
                Var.MyHost.Pause = False
            Case Var.WebScriptCommand.StopPlayer
                Var.MyHost.StopPlaying = True
            Case Var.WebScriptCommand.EnableInput
                Var.MyHost.UnmuteInput = True
            Case Var.WebScriptCommand.DisableInput
                Var.MyHost.UnmuteInput = False
            ' Top and bottom loads make the same call and differ only in the second argument: 0
            ' here, the current MainPlaylist count below; non-numeric arguments are ignored.
            Case Var.WebScriptCommand.LoadTrackToTop
                If IsNumeric(tcpArgs.Arguments) Then
                    Var.MyHost.Add2Playlist(CInt(tcpArgs.Arguments), 0)
                End If
            Case Var.WebScriptCommand.LoadTrackToBottom
                If IsNumeric(tcpArgs.Arguments) Then
                    Var.MyHost.Add2Playlist(CInt(tcpArgs.Arguments), Var.MyHost.MainPlaylist.Count)
                End If
            Case Var.WebScriptCommand.LoadPlaylist
                If IsNumeric(tcpArgs.Arguments) Then
                    Var.MyHost.AddPlaylist(CInt(tcpArgs.Arguments), 1)
                End If
            Case Var.WebScriptCommand.RefreshEvents
                Var.MyHost.RefreshEvents = True
            Case Var.WebScriptCommand.PlaycartByNumber
                If IsNumeric(tcpArgs.Arguments) Then
                    Var.MyHost.PlayCartByNumber(CInt(tcpArgs.Arguments))
                End If
            Case Var.WebScriptCommand.EnableAutoDJ
                Var.MyHost.MainAutoDJ = True
            Case Var.WebScriptCommand.DisableAutoDJ
                Var.MyHost.MainAutoDJ = False
            Case Var.WebScriptCommand.EnableAssisted
                Var.MyHost.MainAssisted = True
            Case Var.WebScriptCommand.DisableAssisted
                Var.MyHost.MainAssisted = False
            Case Var.WebScriptCommand.DisableEvents
                Var.MyHost.PauseEvents = True
            Case Var.WebScriptCommand.EnableEvents
                Var.MyHost.PauseEvents = False
            Case Var.WebScriptCommand.ClearPlaylist
                Var.MyHost.ClearPlaylist = True


        End Select


        ' The command is logged as its numeric enum value with the request's userIP field; unknown
        ' commands and ignored arguments are logged as well.
        uLog = DateTime.Now.ToString("dd/MM/yyyy hh:mm:ss") & ": " & tcpArgs.userIP & " - TCP Command " & CInt(tcpArgs.CommandName) & " (" & tcpArgs.Arguments & ")" & Environment.NewLine
        Try
            Using sWriter As New StreamWriter(System.Windows.Forms.Application.StartupPath & "\Plugins\Plugin_TCPServer_log.txt", True)
                sWriter.Write(uLog)
            End Using
        Catch ex As Exception

        End Try
        tcpArgs = Nothing


    End Sub

End Class
