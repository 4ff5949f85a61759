Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports garraVan
Imports Xunit
Imports Tests.Tests.Common

Namespace Tests.TCPServer

    ''' <summary>
    ''' The TCP remote control on 127.0.0.1: settings stored as the program stores them, Initialize
    ''' starts the server (AutoStart), and each request is sent as "clientIP&amp;password&amp;Command&amp;Args".
    ''' </summary>
    Public Class TCPServerTests
        Implements IDisposable

        Private Const Port As Integer = 47311
        Private ReadOnly Host As New FakeHost
        Private ReadOnly Plugin As IPlugin

        Public Sub New()
            IO.Directory.CreateDirectory(Path.Combine(Application.StartupPath, "Plugins"))
            Host.SaveSetting("TCPServer", "IP", "127.0.0.1")
            Host.SaveSetting("TCPServer", "Port", Port.ToString)
            Host.SaveSetting("TCPServer", "Pass", "secret")
            Host.SaveSetting("TCPServer", "AutoStart", "True")
            Host.SaveSetting("TCPServer", "LogEnabled", "True")
            Plugin = CType(Activator.CreateInstance(GetType(Global.TCPServer.TCPServer)), IPlugin)
            Outside(Sub() Plugin.Initialize(Host))
        End Sub

        ''' <summary>Stops the server and waits until its port is closed (its worker would still run when the test domain unloads).</summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            Plugin.RunAction("StopServer", Nothing)
            Dim deadline As Date = Now.AddSeconds(3)
            Do While Now < deadline
                Try
                    Call New TcpClient("127.0.0.1", Port).Close()
                    Threading.Thread.Sleep(50)
                Catch ex As SocketException
                    Exit Do
                End Try
            Loop
            Threading.Thread.Sleep(100)
        End Sub

        ''' <summary>
        ''' Starts the server's worker outside xunit's synchronization context, which would wait for
        ''' the worker to end before ending the test; the program starts it on its UI thread.
        ''' </summary>
        Private Shared Sub Outside(start As Action)
            Dim context As Threading.SynchronizationContext = Threading.SynchronizationContext.Current
            Threading.SynchronizationContext.SetSynchronizationContext(Nothing)
            Try
                start()
            Finally
                Threading.SynchronizationContext.SetSynchronizationContext(context)
            End Try
        End Sub

        ''' <summary>Sends one request and returns the whole reply ("" when the server closes without one).</summary>
        Private Shared Function Send(request As String) As String
            Dim deadline As Date = Now.AddSeconds(5)
            Do
                Try
                    Using client As New TcpClient("127.0.0.1", Port)
                        client.ReceiveTimeout = 5000
                        Dim s As NetworkStream = client.GetStream()
                        Dim data() As Byte = Encoding.UTF8.GetBytes(request)
                        s.Write(data, 0, data.Length)
                        Using r As New StreamReader(s, Encoding.UTF8)
                            Return r.ReadToEnd()
                        End Using
                    End Using
                Catch ex As SocketException When Now < deadline
                    Threading.Thread.Sleep(100)
                End Try
            Loop
        End Function

        ''' <summary>Waits until the server has run the command on the host.</summary>
        Private Shared Function Done(test As Func(Of Boolean)) As Boolean
            Dim deadline As Date = Now.AddSeconds(3)
            Do Until test()
                If Now > deadline Then Return False
                Threading.Thread.Sleep(20)
            Loop
            Return True
        End Function

        Private Sub Expect(command As String, args As String, done As Func(Of Boolean))
            Assert.Equal("OK", Send("127.0.0.1&secret&" & command & "&" & args))
            Assert.True(TCPServerTests.Done(done), command)
        End Sub

        Private Sub Expect(command As String, args As String, hostCall As String)
            Expect(command, args, Function()
                                      SyncLock Host.Calls
                                          Return Host.Calls.Contains(hostCall)
                                      End SyncLock
                                  End Function)
        End Sub

        <Fact>
        Public Sub Actions_StopAndStartTheServer()
            Assert.Equal({"StartServer", "StopServer"}, Plugin.AvailableActions.Select(Function(a) a.ActionName))
            ' Dispose runs the StopServer action and waits for the port to close.
            Dispose()
            Assert.Throws(Of SocketException)(Sub() Call New TcpClient("127.0.0.1", Port).Close())
            Outside(Sub() Plugin.RunAction("StartServer", Nothing))
            Assert.Equal("OK", Send("127.0.0.1&secret&StopPlayer&"))
        End Sub

        <Fact>
        Public Sub NowPlaying_AnswersXmlOrText()
            Dim track As New TrackPlayer
            track.TrackData.Artist = "Some Artist"
            track.TrackData.Title = "Some Title"
            track.TrackData.Duration = 125
            Plugin.TrackChanged(track)

            Dim xml As XElement = XElement.Parse(Send("127.0.0.1&secret&NowPlaying&xml"))
            Assert.Equal("Some Artist", xml.Element("artist").Value)
            Assert.Equal("Some Title", xml.Element("title").Value)
            Assert.Equal("00:02:05", xml.Element("duration").Value)
            Assert.Contains("Title: Some Title", Send("127.0.0.1&secret&NowPlaying&text"))
        End Sub

        <Fact>
        Public Sub NowPlaying_XmlKeepsAmpersandsAndBrackets()
            Dim track As New TrackPlayer
            track.TrackData.Artist = "Simon & Garfunkel"
            track.TrackData.Title = "<Live>"
            track.TrackData.Album = "Rock & Roll"
            Plugin.TrackChanged(track)

            Dim xml As XElement = XElement.Parse(Send("127.0.0.1&secret&NowPlaying&xml"))
            Assert.Equal("Simon & Garfunkel", xml.Element("artist").Value)
            Assert.Equal("<Live>", xml.Element("title").Value)
            Assert.Equal("Rock & Roll", xml.Element("album").Value)
        End Sub

        ''' <summary>A server that has had no track yet (a fresh one on the same port) and a request without a format.</summary>
        <Fact>
        Public Sub NowPlaying_AnswersBeforeAnyTrackAndWithoutAFormat()
            Assert.Equal("", Send("127.0.0.1&secret&NowPlaying&"))
            Dispose()
            Dim fresh As New Global.TCPServer.ClassServer
            Outside(Sub() fresh.ServerEnabled = True)
            Try
                Assert.Equal("", XElement.Parse(Send("127.0.0.1&secret&NowPlaying&xml")).Element("artist").Value)
            Finally
                fresh.ServerEnabled = False
                Done(Function() Not fresh.ServerEnabled)
            End Try
        End Sub

        <Fact>
        Public Sub PlayerCommands_RunOnTheHost()
            Expect("PlayPlaylistTrack", "3", "PlayPlaylistTrack 3 True")
            Expect("PlayFromIntro", "", "PlayFromIntro True")
            Expect("RestartPlayer", "", "RestartTrack True")
            Expect("StopPlayer", "", "StopPlaying True")
            Expect("PausePlayer", "", Function() Host.Pause)
            Expect("UnpausePlayer", "", Function() Not Host.Pause)
        End Sub

        <Fact>
        Public Sub PlaylistCommands_LoadTracksAndPlaylistsAtTheirPlace()
            Host.Playlist.AddRange({New TrackPlayer, New TrackPlayer})
            Expect("LoadTrackToTop", "12", "Add2Playlist 12 0")
            Expect("LoadTrackToBottom", "13", "Add2Playlist 13 2")
            Expect("LoadPlaylist", "4", "AddPlaylist 4 1")
            Expect("ClearPlaylist", "", "ClearPlaylist True")
        End Sub

        <Fact>
        Public Sub ModeCommands_SetTheHostModes()
            Expect("EnableAutoDJ", "", Function() Host.MainAutoDJ)
            Expect("DisableAutoDJ", "", Function() Not Host.MainAutoDJ)
            Expect("EnableAssisted", "", Function() Host.MainAssisted)
            Expect("DisableAssisted", "", Function() Not Host.MainAssisted)
            Expect("DisableEvents", "", Function() Host.PauseEvents)
            Expect("EnableEvents", "", Function() Not Host.PauseEvents)
            Expect("EnableInput", "", Function() Host.UnmuteInput)
            Expect("DisableInput", "", Function() Not Host.UnmuteInput)
            Expect("RefreshEvents", "", "RefreshEvents True")
            Expect("PlaycartByNumber", "7", "PlayCartByNumber 7")
        End Sub

        <Fact>
        Public Sub Refusals_WrongPasswordShortRequestOtherCaller()
            Assert.Equal("UNAUTHORIZED", Send("127.0.0.1&wrong&StopPlayer&"))
            Assert.Equal("BAD REQUEST", Send("127.0.0.1&secret&StopPlayer"))
            Host.SaveSetting("TCPServer", "IP", "127.0.0.2")
            Outside(Sub() Plugin.Initialize(Host))
            Assert.Equal("", Send("127.0.0.1&secret&StopPlayer&"))
            Threading.Thread.Sleep(300)
            Assert.Empty(Host.Calls)
            Host.SaveSetting("TCPServer", "IP", "*.*.*.*")
            Outside(Sub() Plugin.Initialize(Host))
            Expect("StopPlayer", "", "StopPlaying True")
        End Sub

        <Fact>
        Public Sub Commands_AreLogged()
            Dim log As String = Path.Combine(Application.StartupPath, "Plugins", "Plugin_TCPServer_log.txt")
            Expect("PlayPlaylistTrack", "9", "PlayPlaylistTrack 9 True")
            Threading.Thread.Sleep(100)
            Assert.Contains("127.0.0.1 - TCP Command 0 (9)", IO.File.ReadAllText(log))
        End Sub

        <Fact>
        Public Sub ShowConfig_ListsCommandsAndSavesSettings()
            Dim commands As Integer = 0
            Using New ModalAnswer(Sub(f)
                                      commands = ModalAnswer.Find(Of ListBox)(f, "lsCommands").Items.Count
                                      ModalAnswer.Find(Of TextBox)(f, "txPassword").Text = "other"
                                      ModalAnswer.Press(f, "Save")
                                  End Sub)
                Plugin.ShowConfig()
            End Using
            Assert.Equal(21, commands)
            Assert.Equal("other", Host.GetSetting("TCPServer", "Pass"))
            Assert.Equal("UNAUTHORIZED", Send("127.0.0.1&secret&StopPlayer&"))
            Assert.Equal("OK", Send("127.0.0.1&other&StopPlayer&"))
        End Sub

    End Class

End Namespace
