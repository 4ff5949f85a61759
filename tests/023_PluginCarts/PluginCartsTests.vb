Imports System.IO
Imports garraVan
Imports garraVan.Evritec.Forms.Controls
Imports Xunit
Imports Tests.Tests.Common

Namespace Tests.PluginCarts

    ''' <summary>
    ''' The cart players as the program shows them: the plug-in's LoadGUI grid in a window, its
    ''' carts on the database's songs (WAV files of silence) playing through the main mixer.
    ''' </summary>
    Public Class PluginCartsTests
        Implements IDisposable

        Private Const Db As String = "dornelio_carts"
        Private Shared Song1, Song2, SetA, SetB As Integer
        Private ReadOnly Host As New FakeHost
        Private ReadOnly Plugin As IPlugin
        Private ReadOnly Grid As UserControl
        Private ReadOnly Window As New Form With {.Size = New Size(640, 480)}

        Public Sub New()
            If Song1 = 0 Then
                Directory.CreateDirectory(Path.Combine(Application.StartupPath, "Plugins"))
                Database.Fresh(Db)
                Audio.Start()
                Dim dir As String = Path.Combine(Path.GetTempPath(), "carts_audio")
                Directory.CreateDirectory(dir)
                Song1 = AddSong(Audio.Wav(Path.Combine(dir, "one.wav"), 6), "Jingle One")
                Song2 = AddSong(Audio.Wav(Path.Combine(dir, "two.wav"), 4), "Jingle Two")
                SetA = AddSet("A set", Song1)
                SetB = AddSet("B set", Song2)
            End If
            Host.SaveSetting("PluginCarts", "Columns", "2")
            Host.SaveSetting("PluginCarts", "Rows", "2")
            Host.SaveSetting("PluginCarts", "SeparateWindow", "False")
            Host.SaveSetting("PluginCarts", "DefaultCartID", SetB.ToString)
            Plugin = CType(Activator.CreateInstance(GetType(Plugin_Carts.PluginClass)), IPlugin)
            Plugin.Initialize(Host)
            Grid = Plugin.LoadGUI()
            Grid.Dock = DockStyle.Fill
            Window.Controls.Add(Grid)
            Window.Show()
            ' The grid is built when first shown; later tests rebuild it as a reload of the plug-ins does.
            Plugin.StateChanged(Features.ReloadPlugins, Nothing)
            Application.DoEvents()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            For Each c As Control In Carts()
                If Playing(c) Then Cart(c).PerformClick()
            Next
            Window.Controls.Remove(Grid)
            Window.Dispose()
        End Sub

        Private Shared Function AddSong(file As String, title As String) As Integer
            Database.Scalar(Db, "INSERT INTO `songs` SET `path`='" & file & "', `artist`='Station', `title`='" & title & "', `song_type`=1, `cue_times`='&sta=0&end=3'")
            Return CInt(Database.Scalar(Db, "SELECT MAX(`ID`) FROM `songs`"))
        End Function

        Private Shared Function AddSet(name As String, song As Integer) As Integer
            Database.Scalar(Db, "INSERT INTO `carts` SET `name`='" & name & "'")
            Dim id As Integer = CInt(Database.Scalar(Db, "SELECT MAX(`ID`) FROM `carts`"))
            Database.Scalar(Db, "INSERT INTO `carts_list` SET `pID`=" & id & ", `swID`=" & song & ", `swButton`=1, `color`=-16776961")
            Return id
        End Function

        Private Function Carts() As List(Of Control)
            Return ModalAnswer.Find(Of TableLayoutPanel)(Grid, "CartsPanel").Controls.Cast(Of Control).OrderBy(Function(c) CInt(c.Tag)).ToList()
        End Function

        Private Shared Function Cart(c As Control) As HoverGradientButton
            Return ModalAnswer.Find(Of HoverGradientButton)(c, "butPlay")
        End Function

        Private Shared Function Player(c As Control) As TrackPlayer
            Return CType(c.GetType().GetField("_SweeperTrack", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(c), TrackPlayer)
        End Function

        Private Shared Function Playing(c As Control) As Boolean
            Return Player(c).IsPlaying
        End Function

        ''' <summary>
        ''' Players report to the window's thread, as in the program, rather than to the test
        ''' framework's context, which would wait for their polling to end.
        ''' </summary>
        Private Shared Sub OnWindowThread()
            Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        End Sub

        Private Function Button(name As String) As HoverGradientButton
            Return ModalAnswer.Find(Of HoverGradientButton)(Grid, name)
        End Function

        Private Function SetName() As String
            Return ModalAnswer.Find(Of Label)(Grid, "lbCartName").Text
        End Function

        <Fact>
        Public Sub Grid_ColumnsByRows_ShowsTheKeptSetAndItsCarts()
            Assert.Equal({"1", "2", "3", "4"}, Carts().Select(Function(c) CStr(c.Tag)))
            Assert.Equal("B set", SetName())
            Assert.Contains("Jingle Two", Cart(Carts()(0)).Text)
            Assert.Equal("2", Cart(Carts()(1)).Text)
            Assert.Equal(2 + 4, Plugin.AvailableActions().Count)
        End Sub

        <Fact>
        Public Sub Sets_NextAndPrevious_LoadTheSetAndKeepIt()
            Button("butPrevious").PerformClick()
            Assert.Equal("A set", SetName())
            Assert.Contains("Jingle One", Cart(Carts()(0)).Text)
            Assert.Equal(SetA.ToString, Host.GetSetting("PluginCarts", "DefaultCartID"))
            Button("butNext").PerformClick()
            Assert.Equal("B set", SetName())
        End Sub

        <Fact>
        Public Sub Sets_SaveAsNew_ThenDelete()
            Using New ModalAnswer(Sub(f)
                                      ModalAnswer.Find(Of TextBox)(f, "txNewCartsName").Text = "C set"
                                      ModalAnswer.Find(Of Button)(f, "butOk").PerformClick()
                                      f.Close()
                                  End Sub)
                Button("butSave").PerformClick()
            End Using
            Dim id As Long = Database.Scalar(Db, "SELECT `ID` FROM `carts` WHERE `name`='C set'")
            Assert.Equal(1L, Database.Scalar(Db, "SELECT COUNT(*) FROM `carts_list` WHERE `pID`=" & id & " AND `swID`=" & Song2 & " AND `swButton`=1"))
            Assert.Equal("C set", SetName())

            Using New ModalAnswer(Sub(f) ModalAnswer.Press(f, "Yes"))
                Button("butDelete").PerformClick()
            End Using
            Assert.Equal(0L, Database.Scalar(Db, "SELECT COUNT(*) FROM `carts` WHERE `ID`=" & id))
            Assert.Equal(0L, Database.Scalar(Db, "SELECT COUNT(*) FROM `carts_list` WHERE `pID`=" & id))
            Assert.Equal("A set", SetName())
        End Sub

        <Fact>
        Public Sub Sets_SaveAsNew_UnderANameInUse_KeepsTheOldSet()
            Dim old As Integer = AddSet("D set", Song1)
            Using New ModalAnswer(Sub(f)
                                      ModalAnswer.Find(Of TextBox)(f, "txNewCartsName").Text = "D set"
                                      ModalAnswer.Find(Of Button)(f, "butOk").PerformClick()
                                      f.Close()
                                  End Sub)
                Button("butSave").PerformClick()
            End Using
            Dim id As Long = Database.Scalar(Db, "SELECT MAX(`ID`) FROM `carts` WHERE `name`='D set'")
            Dim kept As Long = Database.Scalar(Db, "SELECT COUNT(*) FROM `carts_list` WHERE `pID`=" & old & " AND `swID`=" & Song1)
            Dim saved As Long = Database.Scalar(Db, "SELECT COUNT(*) FROM `carts_list` WHERE `pID`=" & id & " AND `swID`=" & Song2)
            Database.Scalar(Db, "DELETE FROM `carts_list` WHERE `pID` IN (SELECT `ID` FROM `carts` WHERE `name`='D set')")
            Database.Scalar(Db, "DELETE FROM `carts` WHERE `name`='D set'")
            Assert.Equal(1L, kept)
            Assert.Equal(1L, saved)
        End Sub

        <Fact>
        Public Sub ButtonMenu_LoadAsksTheHostAndTakesItsTrack_ClearEmpties()
            Dim second As Control = Carts()(1)
            CType(Cart(second).ContextMenuStrip.Items("crtMenuLoad"), ToolStripMenuItem).PerformClick()
            Assert.Contains("ShowTracksWindow Cart Players -1 0 -1", Host.Calls)
            Plugin.AddTrack2Plugin(Song1, 0)
            Assert.Contains("Jingle One", Cart(second).Text)
            Assert.Equal("CartsChanged True", Host.Calls.Last())

            CType(Cart(second).ContextMenuStrip.Items("crtMenuClear"), ToolStripMenuItem).PerformClick()
            Assert.Equal("2", Cart(second).Text)
        End Sub

        <Fact>
        Public Sub Play_ClickToggles_TellsTheHost_AndDucksTheTrackPlaying()
            OnWindowThread()
            Dim onAir As New TrackPlayer
            onAir.LoadInfo(Song1, True, True)
            onAir.Create(SoundCards.Main, False, False)
            onAir.Play(True)
            Plugin.TrackChanged(onAir)

            Dim first As Control = Carts()(0)
            Cart(first).PerformClick()
            Assert.True(Playing(first))
            Assert.Contains("CartStarted 1", Host.Calls)
            Assert.Contains("UpdateHistory " & Song2, Host.Calls)
            ' Ducked to the sweeper level (vol_onsweeper / 10) for the cart's length.
            Dim vol As Single
            Un4seen.Bass.AddOn.Mix.BassMix.BASS_Mixer_ChannelGetEnvelopePos(onAir.TrackData.PlayerID, Un4seen.Bass.AddOn.Mix.BASSMIXEnvelope.BASS_MIXER_ENV_VOL, vol)
            Assert.Equal(Vars.vol_onsweeper / 10.0F, vol)

            Cart(first).PerformClick()
            Assert.False(Playing(first))
            onAir.StopPlayer()
            onAir.Dispose()
        End Sub

        <Fact>
        Public Sub Play_ByActionKeyAndHost_AnEmptyCartAsksForATrack()
            OnWindowThread()
            Dim first As Control = Carts()(0)
            Plugin.RunAction("PlayCartNumber", {"1"})
            Assert.True(Playing(first))
            Plugin.KeyDown(Grid, New KeyEventArgs(Keys.NumPad1))
            Assert.False(Playing(first))
            Plugin.RunAction("Play Cart 1", Nothing)
            Assert.True(Playing(first))
            Button("butStop").PerformClick()
            Assert.False(Playing(first))
            Plugin.RunAction("Play Cart 1", Nothing)
            Button("butFade").PerformClick()
            Button("butStop").PerformClick()
            Button("butFade").PerformClick()
            Assert.True(Un4seen.Bass.Bass.BASS_ChannelIsSliding(Player(first).TrackData.PlayerID, Un4seen.Bass.BASSAttribute.BASS_ATTRIB_VOL))

            Cart(Carts()(3)).PerformClick()
            Assert.Equal("ShowTracksWindow Cart Players -1 0 -1", Host.Calls.Last())
        End Sub

        <Fact>
        Public Sub OneAtATime_StartingACartStopsTheOthers_LoadCartSetAction()
            OnWindowThread()
            Plugin.RunAction("LoadCartSetID", {SetA.ToString})
            Assert.Equal("A set", SetName())
            CType(Cart(Carts()(1)).ContextMenuStrip.Items("crtMenuLoad"), ToolStripMenuItem).PerformClick()
            Plugin.AddTrack2Plugin(Song2, 0)
            Button("butContinuous").PerformClick()
            Try
                Cart(Carts()(0)).PerformClick()
                Cart(Carts()(1)).PerformClick()
                Assert.False(Playing(Carts()(0)))
                Assert.True(Playing(Carts()(1)))
            Finally
                Button("butContinuous").PerformClick()
            End Try
        End Sub

        <Fact>
        Public Sub SeparateWindow_HoldsTheGrid_ClosingHidesIt()
            Host.SaveSetting("PluginCarts", "SeparateWindow", "True")
            Dim separate As IPlugin = CType(Activator.CreateInstance(GetType(Plugin_Carts.PluginClass)), IPlugin)
            separate.Initialize(Host)
            Dim own As Form = Grid.FindForm()
            Try
                Assert.Null(separate.LoadGUI())
                Assert.NotSame(Window, own)
                Assert.True(own.Visible)
                own.Close()
                Assert.False(own.Visible)
                Assert.False(own.IsDisposed)
                separate.ShowMain()
                Assert.True(own.Visible)
            Finally
                own.Controls.Remove(Grid)
                own.Dispose()
            End Try
        End Sub

        <Fact>
        Public Sub Options_OK_SavesAndRebuildsTheGrid()
            Using New ModalAnswer(Sub(f)
                                      ModalAnswer.Find(Of NumericUpDown)(f, "nmColumns").Value = 3
                                      ModalAnswer.Find(Of NumericUpDown)(f, "nmRows").Value = 1
                                      ModalAnswer.Find(Of Button)(f, "butOK").PerformClick()
                                  End Sub)
                Plugin.ShowConfig()
                Dim until As Date = Now.AddSeconds(5)
                While Carts().Count <> 3 AndAlso Now < until
                    Application.DoEvents()
                End While
            End Using
            Assert.Equal(3, Carts().Count)
            Assert.Equal("3", Host.GetSetting("PluginCarts", "Columns"))
            Assert.Equal("1", Host.GetSetting("PluginCarts", "Rows"))
        End Sub

    End Class

End Namespace
