Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports garraVan
Imports Tests.Tests.Common
Imports Xunit

Namespace Tests.PluginPlayingInfo

    ''' <summary>The now-playing export plug-in, driven through IPlugin and its settings window.</summary>
    Public Class PlayingInfoTests
        Private Const SettingsFile As String = "PluginPlayingInfo"
        Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "t008_" & Guid.NewGuid().ToString("N"))
        Private ReadOnly host As New FakeHost
        Private ReadOnly target As String = Path.Combine(dir, "np.txt")

        Public Sub New()
            Directory.CreateDirectory(dir)
            Directory.CreateDirectory(Path.Combine(Application.StartupPath, "Plugins"))
            File.WriteAllText(Path.Combine(dir, "file.txt"), "$artist$ - $title$")
            File.WriteAllText(Path.Combine(dir, "net.txt"), "NET $title$")
            Save("Export2File", "True") : Save("TargetPath", target) : Save("txtFileTemplate", Path.Combine(dir, "file.txt"))
            Save("Export2Web", "False") : Save("Export2Serial", "False") : Save("NetEnable", "False") : Save("txtEncoding", "5")
            Save("CustomTitle", "LIVE SHOW")
        End Sub

        Private Sub Save(key As String, value As String)
            host.SaveSetting(SettingsFile, key, value)
        End Sub

        Private Function Plugin() As IPlugin
            Dim p As IPlugin = New Plugin_PlayingInfo.NewClass()
            p.Initialize(host)
            Return p
        End Function

        Private Shared Function Track(artist As String, title As String) As TrackPlayer
            Dim t As New TrackPlayer()
            t.TrackData.Artist = artist
            t.TrackData.Title = title
            Return t
        End Function

        Private Shared Function FreePort() As Integer
            Dim l As New TcpListener(IPAddress.Loopback, 0)
            l.Start()
            Dim port As Integer = CType(l.LocalEndpoint, IPEndPoint).Port
            l.Stop()
            Return port
        End Function

        ''' <summary>Answers one request and returns "METHOD url body".</summary>
        Private Shared Function ServeOnce(prefix As String) As Task(Of String)
            Dim listener As New HttpListener()
            listener.Prefixes.Add(prefix)
            listener.Start()
            Return Task.Run(Function()
                                Dim ctx = listener.GetContext()
                                Dim body As String = New StreamReader(ctx.Request.InputStream).ReadToEnd()
                                ctx.Response.StatusCode = 200
                                ctx.Response.Close()
                                listener.Stop()
                                Return ctx.Request.HttpMethod & " " & ctx.Request.RawUrl & " " & body
                            End Function)
        End Function

        <Fact>
        Public Sub TrackChanged_ExportsToFileWebAndNetwork()
            Dim webPort As Integer = FreePort()
            Save("Export2Web", "True") : Save("WebMethod", "1") : Save("TargetPassword", "pw")
            Save("TargetURL", "http://127.0.0.1:" & webPort & "/np") : Save("TargetData", "a=$artist$&t=$title$")
            Save("NetEnable", "True") : Save("NetProtocol", "0") : Save("NetIP", "127.0.0.1")
            Save("NetTemplate", Path.Combine(dir, "net.txt"))
            Using udp As New UdpClient(New IPEndPoint(IPAddress.Loopback, 0))
                udp.Client.ReceiveTimeout = 5000
                Save("NetPort", CType(udp.Client.LocalEndPoint, IPEndPoint).Port.ToString())
                Dim web = ServeOnce("http://127.0.0.1:" & webPort & "/")

                Plugin().TrackChanged(Track("Ann Lee", "Rain & Sun"))

                Assert.Equal("Ann Lee - Rain & Sun", File.ReadAllText(target, Text.Encoding.UTF8))
                Assert.True(web.Wait(5000))
                Assert.Equal("GET /np?pass=pw&a=Ann+Lee&t=Rain+%26+Sun ", web.Result)
                Dim from As IPEndPoint = Nothing
                Assert.Equal("NET Rain & Sun", Text.Encoding.UTF8.GetString(udp.Receive(from)))
            End Using
        End Sub

        <Theory>
        <InlineData("0", "POST /np pass=pw&t=Song")>
        <InlineData("2", "GET /np?t=Song ")>
        Public Sub Web_MethodsPostAndCustomGet(method As String, expected As String)
            Dim webPort As Integer = FreePort()
            Save("Export2File", "False") : Save("Export2Web", "True") : Save("WebMethod", method) : Save("TargetPassword", "pw")
            Save("TargetURL", "http://127.0.0.1:" & webPort & If(method = "2", "/np?", "/np")) : Save("TargetData", "t=$title$")
            Dim web = ServeOnce("http://127.0.0.1:" & webPort & "/")

            Plugin().TrackChanged(Track("A", "Song"))

            Assert.True(web.Wait(5000))
            Assert.Equal(expected, web.Result)
        End Sub

        <Fact>
        Public Sub TcpClient_SendsTemplateToListener()
            Dim server As New TcpListener(IPAddress.Loopback, 0)
            server.Start()
            Save("Export2File", "False") : Save("NetEnable", "True") : Save("NetProtocol", "1") : Save("NetIP", "127.0.0.1")
            Save("NetPort", CType(server.LocalEndpoint, IPEndPoint).Port.ToString()) : Save("NetTemplate", Path.Combine(dir, "net.txt"))
            Dim got = Task.Run(Function() New StreamReader(server.AcceptTcpClient().GetStream()).ReadToEnd())

            Plugin().TrackChanged(Track("A", "Tcp"))

            Assert.True(got.Wait(5000))
            Assert.Equal("NET Tcp", got.Result)
            server.Stop()
        End Sub

        <Fact>
        Public Sub LineIn_PushesCustomTitleOnlyWhenEnabled()
            Dim p = Plugin()
            Vars.EnableLineInTitle = False
            p.InputStateChanged(True)
            Assert.False(File.Exists(target))
            Vars.EnableLineInTitle = True
            p.InputStateChanged(True)
            Vars.EnableLineInTitle = False
            Assert.Equal("LIVE SHOW", File.ReadAllText(target))
        End Sub

        <Fact>
        Public Sub Actions_SetAndClearHostTitle()
            Dim p = Plugin()
            Assert.Equal({"Enable Auto Title", "Set Custom Title"}, p.AvailableActions().Select(Function(a) a.ActionName).ToArray())
            p.RunAction("Set Custom Title", {"Morning"})
            Assert.Equal("Morning", host.titleMain)
            p.RunAction("Enable Auto Title", {})
            Assert.Null(host.titleMain)
        End Sub

        Private Shared Function Ctl(Of T As Control)(f As Form, name As String) As T
            Return CType(f.Controls.Find(name, True)(0), T)
        End Function

        ''' <summary>Brings the button's tab to the front, as the user does, and clicks it.</summary>
        Private Shared Sub Click(f As Form, name As String)
            Dim b = Ctl(Of Button)(f, name)
            Dim page As Control = b.Parent
            While page IsNot Nothing AndAlso TypeOf page IsNot TabPage
                page = page.Parent
            End While
            If page IsNot Nothing Then CType(page.Parent, TabControl).SelectedTab = CType(page, TabPage)
            b.PerformClick()
        End Sub

        <Fact>
        Public Sub SettingsWindow_CustomTitleNow_PushesToHostAndFile()
            Dim p = Plugin()
            p.ShowMain()
            Dim f As Form = Application.OpenForms.Cast(Of Form).Last()
            Try
                Ctl(Of TextBox)(f, "txCustomTitle").Text = "Breaking News"
                Click(f, "butUpdateCustomTitle")
                Assert.Equal("Breaking News", host.titleMain)
                Assert.Equal("Breaking News", File.ReadAllText(target))
            Finally
                f.Close()
            End Try
        End Sub

        <Fact>
        Public Sub SettingsWindow_Save_StoresEveryTabAndInitializeReadsItBack()
            Dim p = Plugin()
            p.ShowConfig()
            Dim f As Form = Application.OpenForms.Cast(Of Form).Last()
            Dim newTarget As String = Path.Combine(dir, "sub.txt")
            Ctl(Of TextBox)(f, "txPath").Text = newTarget
            Ctl(Of TextBox)(f, "txCustomTitle").Text = "Saved Title"
            Ctl(Of TextBox)(f, "txNetIp").Text = "127.0.0.1"
            Ctl(Of ComboBox)(f, "cbEncoding").SelectedIndex = 3
            Click(f, "butSave")

            Assert.False(f.Visible)
            Assert.True(File.Exists(newTarget))
            Assert.Equal(newTarget, host.GetSetting(SettingsFile, "TargetPath"))
            Assert.Equal("3", host.GetSetting(SettingsFile, "txtEncoding"))
            Vars.EnableLineInTitle = True
            Plugin().InputStateChanged(True)
            Vars.EnableLineInTitle = False
            Assert.Equal("Saved Title", File.ReadAllText(newTarget, Text.Encoding.Unicode))
        End Sub

        <Fact>
        Public Sub SettingsWindow_Save_KeepsTheWindowForATargetThatCannotBeMade()
            Dim p = Plugin()
            p.ShowConfig()
            Dim f As Form = Application.OpenForms.Cast(Of Form).Last()
            Ctl(Of TextBox)(f, "txPath").Text = Path.Combine(dir, "missing", "np.txt")
            Ctl(Of TextBox)(f, "txNetIp").Text = "127.0.0.1"
            Click(f, "butSave")

            Assert.True(f.Visible)
            Assert.Equal(target, host.GetSetting(SettingsFile, "TargetPath"))
            f.Close()
        End Sub

        <Fact>
        Public Sub SettingsWindow_Save_RefusesInvalidIp_BrowseButtonsPickFiles()
            Dim p = Plugin()
            p.ShowConfig()
            Dim f As Form = Application.OpenForms.Cast(Of Form).Last()
            Dim picked As String = Path.Combine(dir, "picked.txt")
            ' One answerer per dialog: the form's two file dialogs are shown again and again.
            For Each browse In {"butTarget", "butOpenFileTemplate", "butOpenTemplate", "butNetTemplateBrowse"}
                Using New ModalAnswer(Sub(d) ModalAnswer.Accept(d, picked))
                    Click(f, browse)
                End Using
                File.WriteAllText(picked, "")
            Next
            Ctl(Of TextBox)(f, "txNetIp").Text = "not-an-ip"
            Using answer As New ModalAnswer(Sub(d) ModalAnswer.Press(d, "OK"))
                Click(f, "butSave")
                Assert.Equal({"Error"}, answer.Titles)
            End Using
            Assert.True(f.Visible)
            For Each box In {"txPath", "txFileTemplate", "txTemplatePath", "txNetTemplate"}
                Assert.Equal(picked, Ctl(Of TextBox)(f, box).Text)
            Next
            f.Close()
        End Sub

    End Class

End Namespace
