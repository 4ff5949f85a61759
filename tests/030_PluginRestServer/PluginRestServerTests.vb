Imports System.IO
Imports System.Net
Imports garraVan
Imports Xunit
Imports Tests.Tests.Common

Namespace Tests.PluginRestServer

    ''' <summary>
    ''' The REST remote control on http://127.0.0.1: settings stored as the program stores them,
    ''' Initialize opens the server (AutoStart) and each request goes to it over HTTP.
    ''' </summary>
    Public Class PluginRestServerTests
        Implements IDisposable

        Private Const Url As String = "http://127.0.0.1:47312/"
        Private ReadOnly Host As New FakeHost
        Private ReadOnly Plugin As IPlugin

        Public Sub New()
            Directory.CreateDirectory(Path.Combine(Application.StartupPath, "Plugins"))
            Host.SaveSetting("PluginRestServer", "IP", Url)
            Host.SaveSetting("PluginRestServer", "Pass", "secret")
            Host.SaveSetting("PluginRestServer", "AutoStart", "True")
            Host.SaveSetting("PluginRestServer", "LogEnabled", "True")
            Plugin = CType(Activator.CreateInstance(GetType(Plugin_RestServer.PluginClass)), IPlugin)
            Plugin.Initialize(Host)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Server.ServerState = False
        End Sub

        Private ReadOnly Property Server As Plugin_RestServer.PluginClass
            Get
                Return CType(Plugin, Plugin_RestServer.PluginClass)
            End Get
        End Property

        Private Shared Function [Get](path As String) As String
            Using wc As New WebClient
                Return wc.DownloadString(Url & path)
            End Using
        End Function

        ''' <summary>The answer of /opt: the text inside its XML string element.</summary>
        Private Shared Function Opt(command As String, Optional arg As String = Nothing, Optional auth As String = "secret") As String
            Return XElement.Parse([Get]("opt?auth=" & auth & "&command=" & command & If(arg Is Nothing, "", "&arg=" & arg))).Value
        End Function

        Private Shared Function Track(title As String) As TrackPlayer
            Dim t As New TrackPlayer
            t.TrackData.Artist = "Artist " & title
            t.TrackData.Title = title
            t.TrackData.Duration = 200
            Return t
        End Function

        <Fact>
        Public Sub ServerState_OpensAndClosesTheServer()
            Assert.True(Server.ServerState)
            Server.ServerState = False
            Assert.False(Server.ServerState)
            Assert.Throws(Of WebException)(Sub() Opt("StatusQueue"))
            Server.ServerState = True
            Assert.Equal("0", Opt("StatusQueue"))
        End Sub

        <Fact>
        Public Sub Opt_PlayerCommands()
            Assert.Equal("200", Opt("PlayPlaylistTrack", "2"))
            Assert.Equal("200", Opt("RemovePlaylistTrack", "1"))
            Assert.Equal("200", Opt("StopPlayer"))
            Assert.Equal("200", Opt("RestartPlayer"))
            Assert.Equal("200", Opt("PlayFromIntro"))
            Assert.Equal({"PlayPlaylistTrack 2 True", "DeleteFromPlaylist 1", "StopPlaying True", "RestartTrack True", "PlayFromIntro True"}, Host.Calls)
            Opt("PausePlayer")
            Assert.True(Host.Pause)
            Opt("PausePlayer", "0")
            Assert.False(Host.Pause)
            Opt("Loop")
            Assert.True(Host.TrackLoop)
            Opt("Record", "1")
            Opt("Record", "1")
            Assert.True(Host.Record)
        End Sub

        <Fact>
        Public Sub Opt_WithoutCommandOrIndex_AnswersAnError()
            Assert.Equal("404", XElement.Parse([Get]("opt?auth=secret")).Value)
            Assert.Equal("400", Opt("RemovePlaylistTrack"))
            Assert.Empty(Host.Calls)
        End Sub

        <Fact>
        Public Sub Opt_PlaylistCommands()
            Host.Playlist.AddRange({Track("a"), Track("b"), Track("c")})
            Assert.Equal("200", Opt("LoadTrackToTop", "5"))
            Assert.Equal("200", Opt("LoadTrackToBottom", "6"))
            Assert.Equal("200", Opt("LoadPlaylist", "3"))
            Assert.Equal("400", Opt("LoadPlaylist"))
            Assert.Equal("200", Opt("ClearPlaylist"))
            Assert.Equal({"Add2Playlist 5 0", "Add2Playlist 6 3", "AddPlaylist 3 1", "ClearPlaylist True"}, Host.Calls)
        End Sub

        <Fact>
        Public Sub Opt_ModesAndEvents()
            Opt("EnableAutoDJ", "1")
            Opt("EnableAssisted")
            Opt("EnableInput", "1")
            Opt("EnableEvents", "0")
            Assert.True(Host.MainAutoDJ AndAlso Host.MainAssisted AndAlso Host.UnmuteInput AndAlso Host.PauseEvents)
            Opt("EnableAutoDJ")
            Assert.False(Host.MainAutoDJ)
            Assert.Equal("200", Opt("RefreshEvents"))
            Assert.Equal("200", Opt("RunEvent", "8"))
            Host.RunEventResult = False
            Assert.Equal("400", Opt("RunEvent", "9"))
            Assert.Equal("200", Opt("PlaycartByNumber", "4"))
            Assert.Equal({"RefreshEvents True", "RunEvent 8", "RunEvent 9", "PlayCartByNumber 4"}, Host.Calls)
        End Sub

        <Fact>
        Public Sub Status_OptAndState()
            Host.MainAssisted = True
            Host.Playlist.Add(Track("a"))
            Assert.Equal("False", Opt("StatusAutoDJ"))
            Assert.Equal("True", Opt("StatusAssisted"))
            Assert.Equal("False", Opt("StatusInput"))
            Assert.Equal("1", Opt("StatusQueue"))
            Dim state As XElement = XElement.Parse([Get]("state?auth=secret"))
            Assert.Equal("true", state.Elements.Single(Function(e) e.Name.LocalName = "Assisted").Value)
            Assert.Equal("1", state.Elements.Single(Function(e) e.Name.LocalName = "QueueCount").Value)
        End Sub

        <Fact>
        Public Sub NowPlaying_NpNpjsonPitemP()
            Plugin.TrackChanged(Track("now"))
            Host.Playlist.AddRange({Track("next"), Track("last")})

            Assert.Contains("<Title>now</Title>", [Get]("np?auth=secret"))
            Dim json As Newtonsoft.Json.Linq.JObject = Newtonsoft.Json.Linq.JObject.Parse([Get]("npjson?auth=secret"))
            Assert.Equal("now", json("CurrentTrack")("Title").ToString)
            Assert.Equal({"next", "last"}, json("Playlist").Select(Function(t) t("Title").ToString))
            Assert.Contains("<Title>last</Title>", [Get]("pitem?auth=secret&arg=1"))
            Dim p As XElement = XElement.Parse([Get]("p?auth=secret"))
            Assert.Equal({"now", "next", "last"}, p.Elements.Select(Function(e) e.Elements.Single(Function(x) x.Name.LocalName = "Title").Value))
        End Sub

        <Fact>
        Public Sub Refusals_WrongAuthUnknownCommand_AndLog()
            Dim log As String = Path.Combine(Application.StartupPath, "Plugins", "Plugin_RestServer_log.txt")
            Assert.Equal("401", Opt("StopPlayer", auth:="wrong"))
            Assert.Equal("404", Opt("Dance"))
            Assert.Empty(Host.Calls)
            Opt("PlaycartByNumber", "12")
            Assert.Contains("Command received, command: PlaycartByNumber, argument: 12", IO.File.ReadAllText(log))
        End Sub

        <Fact>
        Public Sub HostCalls_RunOnTheProgramsUiThread()
            ' The test thread plays the program's UI thread: a WinForms context, messages pumped.
            Dim previous As Threading.SynchronizationContext = Threading.SynchronizationContext.Current
            Using window As New Form
                window.Show()
                Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
                Try
                    Server.ServerState = False
                    Plugin.Initialize(Host)
                    Dim request = Threading.Tasks.Task.Run(Function() Opt("StopPlayer"))
                    Do Until request.Wait(10)
                        Application.DoEvents()
                    Loop
                    Assert.Equal("200", request.Result)
                    Assert.Equal(Threading.Thread.CurrentThread.ManagedThreadId, Host.LastThread)
                Finally
                    Threading.SynchronizationContext.SetSynchronizationContext(previous)
                End Try
            End Using
        End Sub

        <Fact>
        Public Sub ShowConfig_SavesSettingsAndStartsStops()
            Using New ModalAnswer(Sub(f)
                                      Assert.Equal(Url, ModalAnswer.Find(Of TextBox)(f, "txIP").Text)
                                      ModalAnswer.Find(Of TextBox)(f, "txPassword").Text = "other"
                                      ModalAnswer.Press(f, "Save")
                                  End Sub)
                Plugin.ShowConfig()
            End Using
            Assert.Equal("other", Host.GetSetting("PluginRestServer", "Pass"))
            Assert.Equal("401", Opt("StatusQueue"))
            Assert.Equal("0", Opt("StatusQueue", auth:="other"))
        End Sub

    End Class

End Namespace
