Imports System.IO
Imports garraVan
Imports Tests.Tests.Common
Imports Un4seen.Bass
Imports Un4seen.Bass.AddOn.Mix
Imports Xunit

Namespace Tests.PluginSayTime

    ''' <summary>The time announcement: short hrsHH/minMM clips in the plug-in's SayTime folder, a playing main mixer.</summary>
    Public Class SayTimeTests
        Implements IDisposable

        Private ReadOnly host As New FakeHost
        Private ReadOnly clips As String = Path.Combine(Path.GetDirectoryName(GetType(Plugin_SayTime.PluginClass).Assembly.Location), "SayTime")
        Private ReadOnly plugin As New Plugin_SayTime.PluginClass

        Public Sub New()
            Threading.ThreadPool.SetMinThreads(64, 64)
            WriteClips(12)
            Vars.MainMixer = BassMix.BASS_Mixer_StreamCreate(44100, 2, BASSFlag.BASS_DEFAULT)
            Bass.BASS_ChannelPlay(Vars.MainMixer, False)
            CType(plugin, IPlugin).Initialize(host)
        End Sub

        ''' <summary>The program runs the plug-in on its window thread: the announcement reports there.</summary>
        Private Shared Sub OnWindowThread()
            Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Bass.BASS_StreamFree(Vars.MainMixer)
            Vars.MainMixer = 0
        End Sub

        ''' <summary>MPEG-1 layer III frames of silence (128 kbit/s, 44.1 kHz, 26 ms each) for this minute and the next.</summary>
        Private Sub WriteClips(frames As Integer)
            Directory.CreateDirectory(clips)
            Dim frame(416) As Byte
            frame(0) = &HFF : frame(1) = &HFB : frame(2) = &H90
            For Each t In {Now, Now.AddMinutes(1)}
                For Each name In {$"hrs{t:HH}.mp3", $"hrs{t:HH}_o.mp3", $"min{t:mm}.mp3"}
                    Using f = File.Create(Path.Combine(clips, name))
                        For i As Integer = 1 To frames
                            f.Write(frame, 0, frame.Length)
                        Next
                    End Using
                Next
            Next
        End Sub

        Private Function Clock(name As String) As Object
            Dim hour As Object = GetType(Plugin_SayTime.PluginClass).GetField("clsHour", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(plugin)
            Return hour.GetType().GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(hour)
        End Function

        Private ReadOnly Property Busy As Boolean
            Get
                Return CType(Clock("_bgWorker"), ComponentModel.BackgroundWorker).IsBusy
            End Get
        End Property

        Private Shared Function WaitFor(condition As Func(Of Boolean), Optional seconds As Double = 3) As Boolean
            Dim until As Date = Now.AddSeconds(seconds)
            While Now < until
                Application.DoEvents()
                If condition() Then Return True
                Threading.Thread.Sleep(20)
            End While
            Return condition()
        End Function

        ''' <summary>Input on the main card: through the main mixer; else straight on the card.</summary>
        <Theory>
        <InlineData(1, True)>
        <InlineData(0, False)>
        Public Sub SayTime_PlaysTheHourThenTheMinute(inputCard As Integer, throughMixer As Boolean)
            OnWindowThread()
            host.Cards(SoundCards.Input) = {inputCard}
            CType(plugin, IPlugin).RunAction("SayTime", {})
            Dim hourClip As Integer = CInt(Clock("PlayerHour")), minuteClip As Integer = CInt(Clock("PlayerMinute"))
            Dim fullHour As Boolean = CStr(Clock("thisMinute")) = "00"
            Assert.NotEqual(0, hourClip)
            Assert.True(Busy)
            Assert.Equal(throughMixer, BassMix.BASS_Mixer_ChannelIsActive(hourClip) = BASSActive.BASS_ACTIVE_PLAYING)
            Assert.Equal(BASSActive.BASS_ACTIVE_PLAYING, Bass.BASS_ChannelIsActive(hourClip))
            If Not fullHour Then
                Assert.NotEqual(BASSActive.BASS_ACTIVE_PLAYING, If(throughMixer, BassMix.BASS_Mixer_ChannelIsActive(minuteClip), Bass.BASS_ChannelIsActive(minuteClip)))
                Assert.True(WaitFor(Function() Bass.BASS_ChannelIsActive(minuteClip) = BASSActive.BASS_ACTIVE_PLAYING AndAlso Bass.BASS_ChannelIsActive(hourClip) = BASSActive.BASS_ACTIVE_STOPPED))
            End If
            Assert.True(WaitFor(Function() Not Busy))
            Assert.Equal(BASSActive.BASS_ACTIVE_STOPPED, Bass.BASS_ChannelIsActive(minuteClip))
            Assert.Empty(host.Calls)
        End Sub

        <Fact>
        Public Sub PauseVariant_TurnsAssistedOnThenPlaysOnAndRestoresIt_AlsoWhenStopped()
            OnWindowThread()
            host.MainAssisted = False
            CType(plugin, IPlugin).RunAction("SayTime (Pause Playlist)", {})
            Assert.True(host.MainAssisted)
            Assert.True(WaitFor(Function() host.Calls.Contains("PlayPlaylistTrack 0 True")))
            Assert.False(host.MainAssisted)

            ' Key T during the announcement stops it, and the playlist still resumes.
            host.Calls.Clear()
            CType(plugin, IPlugin).RunAction("SayTime (Pause Playlist)", {})
            CType(plugin, IPlugin).KeyDown(Nothing, New KeyEventArgs(Keys.T))
            Assert.True(WaitFor(Function() host.Calls.Contains("PlayPlaylistTrack 0 True")))
            Assert.False(host.MainAssisted)
        End Sub

        <Fact>
        Public Sub ShowAndKeyT_StartThenStopTheAnnouncement_NoClipsNothingPlays()
            OnWindowThread()
            WriteClips(115)
            Dim p As IPlugin = plugin
            p.ShowMain()
            Assert.True(Busy)
            Dim started As Date = Now
            p.KeyDown(Nothing, New KeyEventArgs(Keys.T))
            Assert.True(WaitFor(Function() Not Busy))
            Assert.True((Now - started).TotalSeconds < 2)
            p.KeyDown(Nothing, New KeyEventArgs(Keys.A))
            Assert.False(Busy)

            Directory.Delete(clips, True)
            p.RunAction("SayTime", {})
            Assert.False(Busy)
        End Sub

    End Class

End Namespace
