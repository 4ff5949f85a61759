Imports System.IO
Imports garraVan
Imports Tests.Tests.Common
Imports Un4seen.Bass
Imports Un4seen.Bass.AddOn.Mix
Imports Xunit

Namespace Tests.PluginTTS

    ''' <summary>The TTS panel as the program shows it (LoadGUI in a window), speaking onto a playing main mixer.</summary>
    Public Class TTSTests
        Implements IDisposable

        Private Const SettingsFile As String = "PluginTTS"
        Private ReadOnly host As New FakeHost
        Private ReadOnly plugin As IPlugin = New Plugin_TTS.PluginClass()
        Private ReadOnly window As New Form
        Private ReadOnly panel As UserControl

        Public Sub New()
            Directory.CreateDirectory(Path.Combine(Application.StartupPath, "Plugins"))
            host.SaveSetting(SettingsFile, "rate", "5")
            host.SaveSetting(SettingsFile, "volume", "50")
            host.SaveSetting(SettingsFile, "oncomments", "False")
            Vars.MainMixer = BassMix.BASS_Mixer_StreamCreate(44100, 2, BASSFlag.BASS_DEFAULT)
            Bass.BASS_ChannelPlay(Vars.MainMixer, False)
            plugin.Initialize(host)
            panel = plugin.LoadGUI()
            window.Controls.Add(panel)
            window.Show()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            window.Close()
            Bass.BASS_StreamFree(Vars.MainMixer)
            Vars.MainMixer = 0
        End Sub

        Private Function Ctl(Of T As Control)(name As String) As T
            Return CType(panel.Controls.Find(name, True)(0), T)
        End Function

        ''' <summary>The mixer channel of the last speech.</summary>
        Private ReadOnly Property Speech As Integer
            Get
                Return CInt(panel.GetType().GetField("Player", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(panel))
            End Get
        End Property

        Private Shared Function Playing() As TrackPlayer
            Dim t As New TrackPlayer()
            t.TrackData.Artist = "Ann"
            t.TrackData.Title = "Rain"
            Return t
        End Function

        <Fact>
        Public Sub Panel_ListsVoicesRestoresAndSavesOptions()
            Assert.Equal({"Stand-in Silent Voice"}, Ctl(Of ComboBox)("cbVoice").Items.Cast(Of String).ToArray())
            Assert.Equal(5D, Ctl(Of NumericUpDown)("nmRate").Value)
            Assert.Equal(50D, Ctl(Of NumericUpDown)("nmVolume").Value)
            Ctl(Of NumericUpDown)("nmRate").Value = -3
            Ctl(Of NumericUpDown)("nmVolume").Value = 120
            Ctl(Of CheckBox)("ckSpeakComments").Checked = True
            Assert.Equal("-3", host.GetSetting(SettingsFile, "rate"))
            Assert.Equal("120", host.GetSetting(SettingsFile, "volume"))
            Assert.Equal("True", host.GetSetting(SettingsFile, "oncomments"))
        End Sub

        <Fact>
        Public Sub Speak_PlaysTheTextOnTheMainMixerAtTheSetVolume_StopEndsIt()
            plugin.TrackChanged(Playing())
            Ctl(Of TextBox)("rcText").Text = "Good morning, this is the news."
            Ctl(Of Button)("butSpeak").PerformClick()
            Dim channel As Integer = Speech
            Assert.Equal(BASSActive.BASS_ACTIVE_PLAYING, BassMix.BASS_Mixer_ChannelIsActive(channel))
            Dim vol As Single
            Bass.BASS_ChannelGetAttribute(channel, BASSAttribute.BASS_ATTRIB_VOL, vol)
            Assert.Equal(0.5F, vol)
            ' 31 characters at 14 a second, rate 5 speeds up by 3^0.5.
            Assert.InRange(Bass.BASS_ChannelBytes2Seconds(channel, Bass.BASS_ChannelGetLength(channel)), 1.2, 1.35)

            Ctl(Of Button)("butStop").PerformClick()
            Assert.Equal(BASSActive.BASS_ACTIVE_STOPPED, BassMix.BASS_Mixer_ChannelIsActive(channel))
        End Sub

        <Fact>
        Public Sub Time_SpeaksTheFilledTemplate()
            Dim templates As String = AppDomain.CurrentDomain.BaseDirectory & "\Plugins\Plugin_TTS"
            Directory.CreateDirectory(templates)
            File.WriteAllText(templates & "\Current Time.txt", "$now-shorttime$ $title$")
            plugin.TrackChanged(Playing())
            Ctl(Of Button)("butTime").PerformClick()
            Assert.Equal(BASSActive.BASS_ACTIVE_PLAYING, BassMix.BASS_Mixer_ChannelIsActive(Speech))
            Dim expected As Double = (Now.ToShortTimeString() & " Rain").Length / 14 / Math.Pow(3, 0.5)
            Assert.InRange(Bass.BASS_ChannelBytes2Seconds(Speech, Bass.BASS_ChannelGetLength(Speech)), expected - 0.05, expected + 0.05)
        End Sub

        <Fact>
        Public Sub Disable_MutesSpeak()
            Ctl(Of TextBox)("rcText").Text = "Hello"
            plugin.TrackChanged(Playing())
            Ctl(Of Button)("butDisable").PerformClick()
            Assert.Equal("DISABLED", Ctl(Of Button)("butDisable").Text)
            Dim before As Integer = Speech
            Ctl(Of Button)("butSpeak").PerformClick()
            Assert.Equal(before, Speech)
            Ctl(Of Button)("butDisable").PerformClick()
            Assert.Equal("ENABLED", Ctl(Of Button)("butDisable").Text)
            Ctl(Of Button)("butSpeak").PerformClick()
            Assert.Equal(BASSActive.BASS_ACTIVE_PLAYING, BassMix.BASS_Mixer_ChannelIsActive(Speech))
        End Sub

        <Fact>
        Public Sub Comments_OfEachNewTrackAreSpokenWhenTheOptionIsOn()
            Dim track = Playing()
            track.TrackData.Comments = "A song about rain"
            plugin.TrackChanged(track)
            Assert.Equal(0, Speech)
            Ctl(Of CheckBox)("ckSpeakComments").Checked = True
            plugin.TrackChanged(track)
            Assert.Equal(BASSActive.BASS_ACTIVE_PLAYING, BassMix.BASS_Mixer_ChannelIsActive(Speech))
        End Sub

    End Class

End Namespace
