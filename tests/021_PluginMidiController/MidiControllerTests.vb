Imports System.IO
Imports garraVan
Imports radio42.Multimedia.Midi
Imports Tests.Tests.Common
Imports Xunit

Namespace Tests.PluginMidiController

    ''' <summary>The MIDI controller plug-in with a stand-in MIDI input ("Test Keys") the tests play notes on.</summary>
    Public Class MidiControllerTests
        Implements IDisposable

        Private Const SettingsFile As String = "PluginMidiController"
        Private ReadOnly host As New FakeHost
        ' Where the plug-in keeps its key map: its Var.PluginLocation & "Plugins\", a temporary folder here.
        Private ReadOnly location As String = Path.Combine(Path.GetTempPath(), "t021_" & Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar
        Private ReadOnly keysFile As String = location & "Plugins\Plugin_MidiController_Keys.xml"
        Private plugin As Plugin_MidiController.ClassPlugin

        Public Sub New()
            GetType(Plugin_MidiController.ClassPlugin).Assembly.GetType("Plugin_MidiController.Var").GetField("PluginLocation", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).SetValue(Nothing, location)
            Directory.CreateDirectory(location & "Plugins")
            Directory.CreateDirectory(Path.Combine(Application.StartupPath, "Plugins"))
            ' Each loaded plug-in keeps a worker busy for good: room for them in the pool.
            Threading.ThreadPool.SetMinThreads(64, 64)
            Midi.InputDevices.Clear()
            Midi.InputDevices.Add("Test Keys")
            host.SaveSetting(SettingsFile, "mididevice", "Test Keys")
            host.PluginActions.Add(New Events.EventAction("Aux Players", "Play Aux 1", PluginActionTypes.Button, ""))
            host.PluginActions.Add(New Events.EventAction("Aux Players", "Aux 1 Volume", PluginActionTypes.Volume, ""))
            host.PluginActions.Add(New Events.EventAction("Aux Players", "Load File", PluginActionTypes.SelectFile, ""))
            File.WriteAllText(keysFile, "<Keys>" &
                "<MidiKey Name=""MainPlay"" Key=""60"" Target=""Main"" /><MidiKey Name=""MainStop"" Key=""61"" Target=""Main"" />" &
                "<MidiKey Name=""MainStopWithFade"" Key=""62"" Target=""Main"" /><MidiKey Name=""PlayFromIntro"" Key=""63"" Target=""Main"" />" &
                "<MidiKey Name=""Restart"" Key=""64"" Target=""Main"" /><MidiKey Name=""MainPause"" Key=""65"" Target=""Main"" />" &
                "<MidiKey Name=""ToggleAutoDJ"" Key=""66"" Target=""Main"" /><MidiKey Name=""MainVolume"" Key=""67"" Target=""Main"" />" &
                "<MidiKey Name=""Play Aux 1"" Key=""70"" Target=""Aux Players"" /><MidiKey Name=""Aux 1 Volume"" Key=""71"" Target=""Aux Players"" /></Keys>")
        End Sub

        ''' <summary>Closes the input the test's plug-in opened, so the next test can open it.</summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            If plugin IsNot Nothing Then Midi.MIDI_InClose(CType(GetType(Plugin_MidiController.ClassPlugin).GetField("_midiInHandle", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(plugin), IntPtr))
        End Sub

        ''' <summary>Loads the plug-in as the program does: Initialize, then the "LoadActions" action.</summary>
        Private Function Load() As IPlugin
            ' The program calls Initialize on its window thread: the worker reports there.
            Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
            plugin = New Plugin_MidiController.ClassPlugin()
            Dim p As IPlugin = plugin
            p.Initialize(host)
            p.RunAction("LoadActions", Nothing)
            Return p
        End Function

        Private Shared Function WaitFor(condition As Func(Of Boolean)) As Boolean
            Dim until As Date = Now.AddSeconds(3)
            While Now < until
                Application.DoEvents()
                If condition() Then Return True
                Threading.Thread.Sleep(20)
            End While
            Return condition()
        End Function

        ''' <summary>Plays a note-on on the device; the plug-in handles it on its worker's report.</summary>
        Private Shared Sub Note(n As Integer, Optional velocity As Integer = 100, Optional status As Integer = &H90)
            Assert.Equal(1, Midi.InputShortMessage(0, status, n, velocity))
            Threading.Thread.Sleep(100)
            Application.DoEvents()
        End Sub

        <Fact>
        Public Sub Load_OpensTheSavedInputByName()
            Load()
            Assert.Equal(1, Midi.InputShortMessage(0, &H90, 1, 1))
            Dispose()
            host.SaveSetting(SettingsFile, "mididevice", "Other Keys")
            Load()
            Assert.Equal(0, Midi.InputShortMessage(0, &H90, 1, 1))
        End Sub

        <Theory>
        <InlineData(60, "PlayPlaylistTrack 0 True")>
        <InlineData(61, "StopPlayingWithoutFade True")>
        <InlineData(70, "RunPluginAction [Aux Players] Play Aux 1: ")>
        Public Sub Note_RunsTheMappedCommand(n As Integer, expected As String)
            Load()
            Note(n)
            Assert.True(WaitFor(Function() host.Calls.Count > 0))
            Assert.Equal({expected}, host.Calls)
        End Sub

        <Fact>
        Public Sub Note_TogglesAndVolumesFromVelocity_NoteOffIgnored()
            Load()
            Note(65)
            Note(66)
            Assert.True(WaitFor(Function() host.Pause AndAlso host.MainAutoDJ))
            Note(65)
            Assert.True(WaitFor(Function() Not host.Pause))
            Note(67, 127)
            Assert.True(WaitFor(Function() host.MainVolume = 1.0F))
            Note(71, 127)
            Assert.True(WaitFor(Function() host.Calls.Count = 1))
            Assert.Equal("RunPluginAction [Aux Players] Aux 1 Volume:  1", host.Calls(0))
            Note(60, 0, &H80)
            Threading.Thread.Sleep(200)
            Application.DoEvents()
            Assert.Single(host.Calls)
        End Sub

        <Fact>
        Public Sub NoteOnWithVelocityZero_IsTheRelease()
            Load()
            Note(65)
            Note(65, 0)
            Note(60)
            Assert.True(WaitFor(Function() host.Calls.Count > 0))
            Assert.True(host.Pause)
        End Sub

        <Fact>
        Public Sub NoteZero_RunsNoActionLeftOutOfTheKeysFile()
            Load()
            Note(0)
            Note(60)
            Assert.True(WaitFor(Function() host.Calls.Count > 0))
            Assert.False(host.MainMute)
            Assert.Equal({"PlayPlaylistTrack 0 True"}, host.Calls)
        End Sub

        <Fact>
        Public Sub KeyMapEditor_SetClearAndOkSaves()
            Load()
            Using f As New Plugin_MidiController.FormConfig(plugin)
                f.Show()
                Dim grid = CType(f.Controls.Find("dtActions", True)(0), DataGridView)
                Dim rows = grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) $"{r.Cells(0).Value}|{r.Cells(1).Value}|{r.Cells(2).Value}").ToList()
                Assert.Equal(17, rows.Count)
                Assert.Contains("Main|MainPlay|60", rows)
                Assert.Contains("Aux Players|Aux 1 Volume|71", rows)
                Assert.Equal("Test Keys", CType(f.Controls.Find("cbMidiDevices", True)(0), ComboBox).Text)

                Note(90)
                Dim pressed = CType(f.Controls.Find("txButton", True)(0), TextBox)
                Assert.True(WaitFor(Function() pressed.Text = "90"))
                Dim row As Integer = rows.IndexOf("Main|Mute|-1")
                grid.ClearSelection()
                grid.Rows(row).Selected = True
                GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(1, row)})
                CType(f.Controls.Find("butSave", True)(0), Button).PerformClick()
                Assert.Equal("90", grid.Rows(row).Cells(2).Value)

                grid.ClearSelection()
                grid.Rows(0).Selected = True
                GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(1, 0)})
                CType(f.Controls.Find("ckClear", True)(0), CheckBox).Checked = True
                CType(f.Controls.Find("butSave", True)(0), Button).PerformClick()
                Assert.Equal("-1", grid.Rows(0).Cells(2).Value)

                CType(f.Controls.Find("butOk", True)(0), Button).PerformClick()
            End Using
            Assert.Equal("Test Keys", host.GetSetting(SettingsFile, "mididevice"))
            Dim saved = XDocument.Load(keysFile).Root.Elements("MidiKey").ToList()
            Assert.Equal("90", saved.First(Function(k) k.@Name = "Mute").@Key)
            Assert.Equal("-1", saved(0).@Key)
            Note(90)
            Assert.True(WaitFor(Function() host.MainMute))
        End Sub

    End Class

End Namespace
