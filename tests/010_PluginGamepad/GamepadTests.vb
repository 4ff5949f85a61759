Imports garraVan
Imports Microsoft.DirectX.DirectInput
Imports Tests.Tests.Common
Imports Xunit

Namespace Tests.PluginGamepad

    ''' <summary>The gamepad plug-in with a stand-in game controller whose state the tests set.</summary>
    Public Class GamepadTests
        Implements IDisposable

        Private Const SettingsFile As String = "PluginGamepad"
        Private ReadOnly host As New FakeHost
        Private ReadOnly pad As New DeviceInstance(Guid.NewGuid(), "Test Pad")

        Public Sub New()
            IO.Directory.CreateDirectory(IO.Path.Combine(Application.StartupPath, "Plugins"))
            ' Pad readers of earlier tests and loaded plug-ins hold pool threads: room for a new one.
            Threading.ThreadPool.SetMinThreads(64, 64)
            For Each key In {"UP", "DOWN", "LEFT", "RIGHT", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"}
                host.SaveSetting(SettingsFile, key, "0")
            Next
            Manager.Attached.Clear()
            Manager.Attached.Add(pad)
        End Sub

        ''' <summary>Unplugging the pad ends every reader started by a test.</summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            Manager.Attached.Clear()
        End Sub

        Private Function Plugin() As IPlugin
            ' The program calls Initialize on its window thread: the worker reports there.
            Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
            Dim p As IPlugin = New Plugin_Gamepad.ClassPlugin()
            p.Initialize(host)
            Return p
        End Function

        ''' <summary>Waits (pumping messages, where the reader reports) until the condition holds.</summary>
        Private Shared Function WaitFor(condition As Func(Of Boolean)) As Boolean
            Dim until As Date = Now.AddSeconds(3)
            While Now < until
                Application.DoEvents()
                If condition() Then Return True
                Threading.Thread.Sleep(20)
            End While
            Return condition()
        End Function

        ''' <summary>Holds button n down until done holds (at most 3 s), then lets it go.</summary>
        Private Function PressButton(n As Integer, done As Func(Of Boolean)) As Boolean
            pad.State.Buttons(n) = 128
            Dim seen As Boolean = WaitFor(done)
            pad.State.Buttons(n) = 0
            Return seen
        End Function

        <Theory>
        <InlineData(3, "PlayPlaylistTrack 2 True")>
        <InlineData(15, "PlayCartByNumber 5")>
        <InlineData(21, "StopPlaying True")>
        Public Sub ButtonPress_RunsTheStoredCommand(code As Integer, expected As String)
            host.SaveSetting(SettingsFile, "7", code.ToString())
            Plugin()
            Assert.True(PressButton(7, Function() host.Calls.Contains(expected)))
            Assert.Single(host.Calls)
        End Sub

        <Fact>
        Public Sub Directions_ToggleModes_UnassignedDoesNothing()
            host.SaveSetting(SettingsFile, "UP", "23")
            host.SaveSetting(SettingsFile, "LEFT", "24")
            host.SaveSetting(SettingsFile, "RIGHT", "25")
            Plugin()
            pad.State.Y = 0
            Assert.True(WaitFor(Function() host.MainAutoDJ))
            pad.State.Y = 32767
            pad.State.X = 0
            Assert.True(WaitFor(Function() host.MainAssisted))
            pad.State.X = 65535
            Assert.True(WaitFor(Function() host.UnmuteInput))
            pad.State.X = 32767
            pad.State.Y = 65535
            PressButton(1, Function() False)
            Assert.Empty(host.Calls)
            Assert.True(host.MainAutoDJ)
        End Sub

        <Fact>
        Public Sub NoPad_LoadsWithoutReading()
            Manager.Attached.Clear()
            Plugin()
            Assert.Empty(host.Calls)
        End Sub

        <Fact>
        Public Sub SetupDialog_ShowsStoredKeysAndLastPress_OkSaves_RestartReconnects()
            host.SaveSetting(SettingsFile, "DOWN", "21")
            host.SaveSetting(SettingsFile, "9", "12")
            Plugin().ShowConfig()
            Dim f As Form = Application.OpenForms.Cast(Of Form).Last()
            Try
                Assert.Equal("Gamepad Setup", f.Text)
                Dim ctl = Function(name As String) f.Controls.Find(name, True)(0)
                Assert.Equal(21, CType(ctl("cbdown"), ComboBox).SelectedIndex)
                Assert.Equal(12, CType(ctl("cb10"), ComboBox).SelectedIndex)

                Assert.True(PressButton(4, Function() ctl("lbOutput").Text = "4"))
                CType(ctl("butRestart"), Button).PerformClick()
                pad.State.X = 0
                Assert.True(WaitFor(Function() ctl("lbOutput").Text = "LEFT"))
                pad.State.X = 32767

                CType(ctl("cb3"), ComboBox).SelectedIndex = 22
                CType(ctl("butOK"), Button).PerformClick()
                Assert.Equal("22", host.GetSetting(SettingsFile, "2"))
                Assert.Equal("21", host.GetSetting(SettingsFile, "DOWN"))
            Finally
                f.Close()
            End Try
        End Sub

    End Class

End Namespace
