Imports System.IO
Imports garraVan
Imports Microsoft.Web.WebView2.WinForms
Imports Tests.Tests.Common
Imports Xunit

Namespace Tests.PluginWebBrowser

    ''' <summary>
    ''' The web browser panel (its WebView2 is the stand-in of stubs/WebView2: it keeps the address
    ''' and loads nothing). The history file lies under the current folder, as in the program.
    ''' </summary>
    Public Class PluginWebBrowserTests
        Implements IDisposable

        Private ReadOnly host As New FakeHost
        Private ReadOnly before As String = Environment.CurrentDirectory
        Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "t013_" & Guid.NewGuid().ToString("N"))
        Private ReadOnly history As String = Path.Combine(dir, "Plugins", "Plugin_WebBrowser_Hist.txt")
        Private ReadOnly Plugin As IPlugin = CType(Activator.CreateInstance(GetType(Plugin_WebBrowser.PluginClass)), IPlugin)
        Private ReadOnly window As New Form

        Public Sub New()
            Directory.CreateDirectory(Path.Combine(dir, "Plugins"))
            Environment.CurrentDirectory = dir
            Directory.CreateDirectory(Path.Combine(Application.StartupPath, "Plugins"))
            File.Delete(Path.Combine(Application.StartupPath, "Plugins", "PluginWebBrowser.xml"))
            Plugin.Initialize(host)
        End Sub

        ''' <summary>Puts the plug-in's home page and zone back to a first run's for the next test.</summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            window.Dispose()
            host.SaveSetting("PluginWebBrowser", "HomePage", "https://google.com")
            host.SaveSetting("PluginWebBrowser", "PluginZone", "2")
            Plugin.Initialize(host)
            Environment.CurrentDirectory = before
        End Sub

        ''' <summary>A new panel from LoadGUI, shown in a window as the host's zone does.</summary>
        Private Function Panel() As UserControl
            Dim p As UserControl = Plugin.LoadGUI()
            window.Controls.Clear()
            window.Controls.Add(p)
            window.Show()
            Application.DoEvents()
            Return p
        End Function

        Private Shared Function Address(p As UserControl) As String
            Return ModalAnswer.Find(Of WebView2)(p, "WebView21").Source.AbsoluteUri
        End Function

        Private Shared Sub Go(p As UserControl, text As String)
            ModalAnswer.Find(Of ComboBox)(p, "cbURL").Text = text
            ModalAnswer.Find(Of Button)(p, "butGo").PerformClick()
        End Sub

        <Fact>
        Public Sub Panel_OpensTheHomePage_GoesToTypedAddresses_AndHome()
            Dim p As UserControl = Panel()
            Assert.Equal("https://google.com/", Address(p))

            Go(p, "example.org/news")
            Assert.Equal("http://example.org/news", Address(p))
            ModalAnswer.Find(Of Button)(p, "butRefresh").PerformClick()
            Assert.Equal("http://example.org/news", Address(p))
            Go(p, "ftp://files.example.org/")
            Assert.Equal("ftp://files.example.org/", Address(p))

            ModalAnswer.Find(Of Button)(p, "butHome").PerformClick()
            Assert.Equal("https://google.com/", Address(p))
        End Sub

        <Fact>
        Public Sub Go_WithAnEmptyBox_SaysSo_AndHostsNamedHttpOrFtpGetTheScheme()
            Dim p As UserControl = Panel()
            Dim boxes As New List(Of String)
            Using New ModalAnswer(Sub(f)
                                      boxes.Add(f.Text)
                                      ModalAnswer.Press(f, "OK")
                                  End Sub)
                Go(p, "")
            End Using
            Assert.Equal({"Web Browser Plugin"}, boxes)
            Assert.Equal("https://google.com/", Address(p))

            Go(p, "httpserver.example.org/news")
            Assert.Equal("http://httpserver.example.org/news", Address(p))
            Go(p, "ftpmirror.example.org")
            Assert.Equal("http://ftpmirror.example.org/", Address(p))
        End Sub

        <Fact>
        Public Sub OpenedAddresses_AreKeptOnce_AndOfferedByTheNextPanel()
            Dim p As UserControl = Panel()
            Go(p, "example.org") : Go(p, "example.org")

            Assert.Equal({"http://example.org"}, File.ReadAllLines(history))
            Assert.Contains("http://example.org", ModalAnswer.Find(Of ComboBox)(Panel(), "cbURL").AutoCompleteCustomSource.Cast(Of String))
        End Sub

        <Fact>
        Public Sub Options_ShowTheDefaults_SaveHomeAndZone_AndClearTheHistory()
            File.WriteAllText(history, "http://example.org" & Environment.NewLine)
            Dim shown As Object() = Nothing
            Using New ModalAnswer(Sub(f)
                                      shown = {ModalAnswer.Find(Of TextBox)(f, "txHomepage").Text, ModalAnswer.Find(Of NumericUpDown)(f, "nmZone").Value}
                                      ModalAnswer.Find(Of Button)(f, "butClearHistory").PerformClick()
                                      ModalAnswer.Find(Of TextBox)(f, "txHomepage").Text = "127.0.0.1/start"
                                      ModalAnswer.Find(Of NumericUpDown)(f, "nmZone").Value = 3
                                      ModalAnswer.Find(Of Button)(f, "ButOk").PerformClick()
                                  End Sub)
                Plugin.ShowConfig()
            End Using

            Assert.Equal(New Object() {"https://google.com", 2D}, shown)
            Assert.Equal(0, New FileInfo(history).Length)
            Assert.Equal({"127.0.0.1/start", "3"}, {host.GetSetting("PluginWebBrowser", "HomePage"), host.GetSetting("PluginWebBrowser", "PluginZone")})
            Assert.Contains("ReloadZones True", host.Calls)
            Assert.Equal(3, Plugin.PluginZone)
            Assert.Equal("http://127.0.0.1/start", Address(Panel()))
        End Sub

    End Class

End Namespace
