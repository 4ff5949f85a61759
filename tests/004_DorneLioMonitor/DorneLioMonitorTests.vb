Imports System.Net
Imports System.Runtime.Serialization
Imports garraVan
Imports Xunit
Imports Tests.Tests.Common

Namespace Tests.DorneLioMonitor

    ''' <summary>
    ''' The monitor window against a local listener on 127.0.0.1 that answers /p the way the REST
    ''' plug-in does: its List(Of SongData) in WCF's XML.
    ''' </summary>
    Public Class DorneLioMonitorTests
        Implements IDisposable

        Private Const Port As Integer = 47313
        Private ReadOnly Listener As New HttpListener
        Private ReadOnly Requests As New List(Of String)
        Private ReadOnly Window As New DorneLio_Monitor.MainForm

        Public Sub New()
            Listener.Prefixes.Add("http://127.0.0.1:" & Port & "/")
            Listener.Start()
            Dim answer As Byte() = PlaylistXml()
            Dim serve As New Threading.Thread(Sub()
                                                  Try
                                                      Do
                                                          Dim c As HttpListenerContext = Listener.GetContext()
                                                          SyncLock Requests
                                                              Requests.Add(c.Request.RawUrl)
                                                          End SyncLock
                                                          c.Response.ContentType = "application/xml"
                                                          c.Response.OutputStream.Write(answer, 0, answer.Length)
                                                          c.Response.Close()
                                                      Loop
                                                  Catch ex As Exception
                                                  End Try
                                              End Sub) With {.IsBackground = True}
            serve.Start()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Window.Dispose()
            Listener.Close()
        End Sub

        ''' <summary>Now playing (intro 12.5 s, 4 s in) and two queued tracks, serialized as WCF does.</summary>
        Private Shared Function PlaylistXml() As Byte()
            Dim list As New List(Of SongData)
            For Each t In {({"Now Artist", "Now Title"}), ({"Next Artist", "Next Title"}), ({"Last Artist", "Last Title"})}
                list.Add(New SongData With {.Artist = t(0), .Title = t(1), .Duration = 200.5, .cueIntro = 12.5, .Elapsed = 4, .Remaining = 196.5})
            Next
            Using ms As New IO.MemoryStream
                Dim serializer As New DataContractSerializer(GetType(List(Of SongData)))
                serializer.WriteObject(ms, list)
                Return ms.ToArray()
            End Using
        End Function

        Private Function Box(name As String) As Control
            Return Window.Controls.Find(name, True).Single()
        End Function

        Private Sub Connect(pass As String, Optional toPort As Integer = Port)
            Box("txHost").Text = "127.0.0.1"
            Box("txPort").Text = toPort.ToString
            Box("txPassword").Text = pass
            CType(Box("butConnect"), Button).PerformClick()
        End Sub

        Private Sub Tick()
            Window.GetType.GetMethod("Timer1_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Window, {Nothing, EventArgs.Empty})
        End Sub

        <Fact>
        Public Sub Connect_TestsTheServerAndSavesTheValues()
            Window.Show()
            Connect("pw")
            Assert.Equal({"/p?auth=pw"}, Requests)
            Assert.Equal("127.0.0.1", DorneLio_Monitor.Settings.GetSetting("host"))
            Assert.Equal(Port.ToString, DorneLio_Monitor.Settings.GetSetting("port"))
            Assert.Equal("pw", DorneLio_Monitor.Settings.GetSetting("pass"))
        End Sub

        <Fact>
        Public Sub Connect_ToNoServer_SavesNothing()
            DorneLio_Monitor.Settings.SetSetting("pass", "kept")
            Window.Show()
            Dim answered As New ModalAnswer(Sub(f) ModalAnswer.Press(f, "OK"))
            Using answered
                Connect("other", Port + 1)
            End Using
            Assert.Single(answered.Titles)
            Assert.Equal("kept", DorneLio_Monitor.Settings.GetSetting("pass"))
        End Sub

        <Fact>
        Public Sub Connect_AndPoll_SendThePasswordWhole()
            Window.Show()
            Connect("a&b #c")
            Tick()
            Assert.Equal({"/p?auth=a%26b%20%23c", "/p?auth=a%26b%20%23c"}, Requests)
        End Sub

        <Fact>
        Public Sub Connect_WithThePasswordCleared_KeepsTheSavedValues()
            Window.Show()
            Connect("pw")
            Connect("")
            Assert.Equal("pw", DorneLio_Monitor.Settings.GetSetting("pass"))
        End Sub

        <Fact>
        Public Sub Load_RestoresTheSavedValues()
            DorneLio_Monitor.Settings.SetSetting("host", "localhost")
            DorneLio_Monitor.Settings.SetSetting("port", "8123")
            DorneLio_Monitor.Settings.SetSetting("pass", "saved")
            Window.Show()
            Assert.Equal({"localhost", "8123", "saved"}, {Box("txHost").Text, Box("txPort").Text, Box("txPassword").Text})
        End Sub

        <Fact>
        Public Sub Poll_ShowsNowPlayingAndQueue_AndKeepsPolling()
            Window.Show()
            Connect("pw")
            For i As Integer = 1 To 4
                Tick()
            Next
            Assert.Equal(5, Requests.Count)
            Assert.Equal("Now Title", Box("lbNowTitle").Text)
            Assert.Equal("Now Artist", Box("lbNowArtist").Text)
            Assert.Equal("00:00:08", Box("lbIntroTime").Text)
            Assert.Equal("00:03:20", Box("lbDurationTime").Text)
            Assert.Equal("00:00:04", Box("lbElapsedTime").Text)
            Assert.Equal("00:03:16", Box("lbRemainingTime").Text)
            Dim grid As DataGridView = CType(Box("dtNext"), DataGridView)
            Assert.Equal({"Next Title", "Last Title"}, grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(1).Value.ToString))
            Assert.Equal("00:00:12", grid.Rows(0).Cells(2).Value)
        End Sub

    End Class

End Namespace
