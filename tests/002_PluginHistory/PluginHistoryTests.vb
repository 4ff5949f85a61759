Imports System.IO
Imports System.Reflection
Imports garraVan
Imports Tests.Tests.Common
Imports Xunit

Namespace Tests.PluginHistory

    ''' <summary>
    ''' The played-tracks history panel, driven through IPlugin as the host does, on a test
    ''' database on the local MariaDB (bash .ci/db). Settings go to Plugins\PluginHistory.xml.
    ''' </summary>
    Public Class PluginHistoryTests
        Private Const Db As String = "dornelio_t002"
        Private Const SettingsFile As String = "PluginHistory"
        Private ReadOnly host As New FakeHost
        Private ReadOnly listeners As String = Path.Combine(Path.GetTempPath(), "t002_" & Guid.NewGuid().ToString("N") & ".txt")

        Public Sub New()
            Database.Fresh(Db)
            Database.Scalar(Db, "TRUNCATE `history`")
            Directory.CreateDirectory(Path.Combine(Application.StartupPath, "Plugins"))
            Save("RowsDisplay", "2") : Save("PluginZone", "3") : Save("ShowListeners", "False") : Save("ListenersFile", "")
        End Sub

        Private Sub Save(key As String, value As String)
            host.SaveSetting(SettingsFile, key, value)
        End Sub

        Private Function Plugin() As IPlugin
            Dim p As IPlugin = CType(Activator.CreateInstance(GetType(Plugin_History.PluginClass)), IPlugin)
            p.Initialize(host)
            Return p
        End Function

        Private Shared Function Grid(p As IPlugin) As DataGridView
            Return ModalAnswer.Find(Of DataGridView)(p.LoadGUI(), "dtHistory")
        End Function

        Private Shared Function Column(g As DataGridView, name As String) As String()
            Return g.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(name).Value)).ToArray()
        End Function

        Private Shared Function Track(id As Integer, title As String, Optional path As String = "/music/x.mp3") As TrackPlayer
            Dim t As New TrackPlayer
            t.TrackData.ID = id : t.TrackData.Artist = "Ann Lee" : t.TrackData.Title = title : t.TrackData.Path = path : t.TrackData.Duration = 65
            Return t
        End Function

        Private Shared Sub Invoke(target As Object, handler As String, e As EventArgs)
            target.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {target, e})
        End Sub

        <Fact>
        Public Sub TrackChanged_PutsThePlayedTrackOnTopOfThePanel_KeepingRowsDisplayRows()
            Dim p As IPlugin = Plugin()
            Assert.True(p.NotifyOnTrackChange)
            Assert.Equal(3, p.PluginZone)
            p.TrackChanged(Track(1, "One")) : p.TrackChanged(Track(2, "Two")) : p.TrackChanged(Track(3, "Three"))

            Assert.Equal({"Three", "Two"}, Column(Grid(p), "cTitle"))
        End Sub

        <Fact>
        Public Sub Initialize_ShowsTheLastRowsDisplayPlaysOfThePreviousSession()
            Database.Scalar(Db, "INSERT INTO `history` (`trackID`, `date_played`, `artist`, `title`, `duration`, `listeners`) VALUES " &
                            "(1, '2024-05-01 10:00:00', 'A', 'Old', 60, 1), (2, '2024-05-01 11:00:00', 'A', 'Newer', 60, 2), (3, '2024-05-01 12:00:00', 'A', 'Newest', 60, 3)")

            Dim g As DataGridView = Grid(Plugin())

            Assert.Equal({"Newest", "Newer"}, Column(g, "cTitle"))
            Assert.Equal({"3", "2"}, Column(g, "cListeners"))
        End Sub

        <Fact>
        Public Sub ClearDatabaseHistoryAction_TruncatesTheTableAndEmptiesThePanel()
            Database.Scalar(Db, "INSERT INTO `history` (`trackID`, `date_played`, `artist`, `title`) VALUES (1, NOW(), 'A', 'T')")
            Dim p As IPlugin = Plugin()
            Assert.Equal(1, Grid(p).Rows.Count)

            Dim action As Events.EventAction = p.AvailableActions().Single()
            Assert.Equal({"History", "Clear Database History"}, {action.PluginName, action.ActionName})
            p.RunAction(action.ActionName, Nothing)

            Assert.Equal(0, Database.Scalar(Db, "SELECT COUNT(*) FROM `history`"))
            Assert.Equal(0, Grid(p).Rows.Count)
        End Sub

        <Fact>
        Public Sub TimerTick_ShowsTheListenersFromTheFileAndThePeak()
            Save("ShowListeners", "True") : Save("ListenersFile", listeners)
            Dim panel As UserControl = Plugin().LoadGUI()
            Dim label As Label = ModalAnswer.Find(Of Label)(panel, "lbListeners")

            For Each count As String In {"7", "3", "not a number"}
                File.WriteAllText(listeners, count)
                Invoke(panel, "Timer1_Tick", EventArgs.Empty)
            Next

            Assert.EndsWith("3 (7)", label.Text)
        End Sub

        <Fact>
        Public Sub DoubleClickOnARow_OpensTheTrackInTheHostsDetails()
            Database.Scalar(Db, "INSERT INTO `songs` SET `path`='/music/rain.mp3', `artist`='Ann Lee', `title`='Rain'")
            Dim id As Integer = CInt(Database.Scalar(Db, "SELECT `ID` FROM `songs` WHERE `path`='/music/rain.mp3'"))
            Dim p As IPlugin = Plugin()
            p.TrackChanged(Track(id, "Rain"))
            Dim g As DataGridView = Grid(p)
            g.Rows(0).Selected = True

            Invoke(p.LoadGUI(), "DtHistory_MouseDown", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))

            Assert.Contains("ShowTrackDetails " & id & " False -1", host.Calls)
        End Sub

        <Fact>
        Public Sub DraggingARowOut_HandsOverTheTrackIDAndTheSearchMarker()
            ' A real drag under Xvfb: the press goes through the panel's MouseDown, xdotool moves
            ' the pointer and releases it, and the grid itself (made a drop target here) receives
            ' what MouseMove's DoDragDrop handed over.
            Dim p As IPlugin = Plugin()
            p.TrackChanged(Track(5, "Rain"))
            Dim panel As UserControl = p.LoadGUI()
            Dim g As DataGridView = Grid(p)
            Dim dropped As IDataObject = Nothing
            g.AllowDrop = True
            AddHandler g.DragEnter, Sub(s, e) e.Effect = DragDropEffects.Copy
            AddHandler g.DragDrop, Sub(s, e) dropped = e.Data
            Using f As New Form With {.StartPosition = FormStartPosition.Manual, .Location = New Point(0, 0), .Size = New Size(600, 400)}
                panel.Dock = DockStyle.Fill
                f.Controls.Add(panel)
                f.Show()
                Application.DoEvents()
                Dim r As Rectangle = g.GetRowDisplayRectangle(0, False)
                Dim x As Integer = r.X + 40, y As Integer = r.Y + r.Height \ 2
                Dim target As Point = g.PointToScreen(New Point(x + 30, y))
                Invoke(panel, "DtHistory_MouseDown", New MouseEventArgs(MouseButtons.Left, 1, x, y, 0))
                Dim pointer As New Threading.Thread(Sub()
                                                        Threading.Thread.Sleep(500)
                                                        Process.Start("xdotool", $"mousemove {target.X} {target.Y} sleep 0.3 mousemove {target.X + 5} {target.Y} sleep 0.3 mousedown 1 sleep 0.2 mouseup 1").WaitForExit()
                                                    End Sub)
                pointer.Start()
                Invoke(panel, "DtHistory_MouseMove", New MouseEventArgs(MouseButtons.Left, 0, x + 20, y + 20, 0))
                pointer.Join()
            End Using

            Assert.Equal({"5"}, CType(dropped.GetData(DataFormats.FileDrop), IEnumerable).Cast(Of String)().ToArray())
            Assert.Equal("SEARCH", dropped.GetData(DataFormats.Text))
        End Sub

        <Fact>
        Public Sub TracksWithoutPath_AreNotRecorded()
            Dim p As IPlugin = Plugin()
            p.TrackChanged(Track(1, "Stream", ""))
            Assert.Equal(0, Grid(p).Rows.Count)
        End Sub

        <Fact>
        Public Sub ConfigOk_SavesAndAppliesTheOptions_AndReloadsZonesOnAZoneChange()
            Dim p As IPlugin = Plugin()
            File.WriteAllText(listeners, "42")
            Using New ModalAnswer(Sub(f)
                                      ModalAnswer.Find(Of NumericUpDown)(f, "nmZone").Value = 4
                                      ModalAnswer.Find(Of NumericUpDown)(f, "nmRows").Value = 10
                                      ModalAnswer.Find(Of CheckBox)(f, "ckShowListeners").Checked = True
                                      ModalAnswer.Find(Of TextBox)(f, "txBrowseFile").Text = listeners
                                      ModalAnswer.Find(Of Button)(f, "butOK").PerformClick()
                                  End Sub)
                p.ShowConfig()
            End Using

            Assert.Equal({"4", "10", "True", listeners}, {"PluginZone", "RowsDisplay", "ShowListeners", "ListenersFile"}.Select(Function(k) host.GetSetting(SettingsFile, k)).ToArray())
            Assert.Equal(4, p.PluginZone)
            Assert.Contains("ReloadZones True", host.Calls)
            Dim panel As UserControl = p.LoadGUI()
            Invoke(panel, "Timer1_Tick", EventArgs.Empty)
            Assert.EndsWith("42 (42)", ModalAnswer.Find(Of Label)(panel, "lbListeners").Text)
        End Sub

        <Fact>
        Public Sub ConfigOk_WithListenersOnButNoFile_WarnsAndKeepsTheDialogOpen()
            Dim p As IPlugin = Plugin()
            Dim config As Form = Nothing
            Dim titles As List(Of String)
            Using answer As New ModalAnswer(Sub(f)
                                                If config Is Nothing Then
                                                    config = f
                                                    ModalAnswer.Find(Of CheckBox)(f, "ckShowListeners").Checked = True
                                                    ModalAnswer.Find(Of Button)(f, "butOK").PerformClick()
                                                Else
                                                    ModalAnswer.Press(f, "OK")
                                                    config.Close()
                                                End If
                                            End Sub)
                p.ShowConfig()
                titles = answer.Titles
            End Using

            Assert.Equal(2, titles.Count)
            Assert.DoesNotContain("ReloadZones True", host.Calls)
        End Sub

    End Class

End Namespace
