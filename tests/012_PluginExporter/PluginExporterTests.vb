Imports System.IO
Imports garraVan
Imports Tests.Tests.Common
Imports Xunit

Namespace Tests.PluginExporter

    ''' <summary>
    ''' The CSV library export: its window opened by ShowMain and used as a user does ("Export
    ''' Completed!" answered OK), on a test database on the local MariaDB (bash .ci/db).
    ''' </summary>
    Public Class PluginExporterTests
        Private Const Db As String = "dornelio_t012"
        Private ReadOnly host As New FakeHost
        Private ReadOnly csv As String = Path.Combine(Path.GetTempPath(), "t012_" & Guid.NewGuid().ToString("N") & ".csv")
        Private ReadOnly Plugin As IPlugin = CType(Activator.CreateInstance(GetType(Plugin_Exporter.PluginClass)), IPlugin)

        Public Sub New()
            Database.Fresh(Db)
            Database.Scalar(Db, "TRUNCATE `songs`")
            Database.Scalar(Db, "INSERT INTO `subcategory` (`ID`, `parentid`, `name`) VALUES (21, 1, 'Pop')")
            Database.Scalar(Db, "INSERT INTO `genre` (`ID`, `name`) VALUES (31, 'Dance')")
            Database.Scalar(Db, "INSERT INTO `songs` (`path`, `artist`, `title`, `id_subcat`, `id_genre`, `duration`, `enabled`) VALUES " &
                            "('/m/b.mp3', 'Ann', 'Rain', 21, 31, 125.5, 1), ('/m/a.mp3', 'Bob', 'Sun', 99, 0, 61, 1), ('/m/c.mp3', 'Cy', 'Off', 21, 31, 10, 0)")
            Directory.CreateDirectory(Path.Combine(Application.StartupPath, "Plugins"))
            host.SaveSetting("PluginExporter", "txArtist", "Artist")
            Plugin.Initialize(host)
        End Sub

        Private Shared Function C(Of T As Control)(f As Form, name As String) As T
            Return ModalAnswer.Find(Of T)(f, name)
        End Function

        ''' <summary>
        ''' Opens the window through ShowMain, lets setup fill it, presses Export runs times (each
        ''' "Done" box answered OK), then Close. A file dialog gets fileAnswer. Returns the titles of
        ''' the "Done" boxes.
        ''' </summary>
        Private Function Export(setup As Action(Of Form), Optional runs As Integer = 1, Optional fileAnswer As String = Nothing) As List(Of String)
            Dim window As Form = Nothing
            Dim boxes As New List(Of String)
            Using New ModalAnswer(Sub(f)
                                      If TypeOf f Is Plugin_Exporter.FormExport Then
                                          window = f
                                          C(Of TextBox)(f, "txCSVPath").Text = csv
                                          setup(f)
                                          C(Of Button)(f, "butExport").PerformClick()
                                      ElseIf f.Text <> "Done" Then
                                          ModalAnswer.Accept(f, fileAnswer)
                                      Else
                                          boxes.Add(f.Text)
                                          ModalAnswer.Press(f, "OK")
                                          C(Of Button)(window, If(boxes.Count < runs, "butExport", "butClose")).PerformClick()
                                      End If
                                  End Sub)
                Plugin.ShowMain()
            End Using
            Return boxes
        End Function

        <Fact>
        Public Sub Export_WritesTheCheckedFieldsOfEveryEnabledTrack_ByPath()
            Dim boxes = Export(Sub(f)
                                   For Each box As String In {"ckArtist", "ckTitle", "ckSubcategory", "ckGenre", "ckDuration"}
                                       C(Of CheckBox)(f, box).Checked = True
                                   Next
                               End Sub)

            Assert.Equal({"Done"}, boxes)
            Assert.Equal("Path, Artist, Title, Subcategory, Genre, Duration" & Environment.NewLine &
                         """/m/a.mp3"",""Bob"",""Sun"",""Uncategorised"","""",""01:01""" & Environment.NewLine &
                         """/m/b.mp3"",""Ann"",""Rain"",""Pop"",""Dance"",""02:05""" & Environment.NewLine & Environment.NewLine, File.ReadAllText(csv))
        End Sub

        <Fact>
        Public Sub Export_DoublesAQuoteInAField()
            Database.Scalar(Db, "UPDATE `songs` SET `title`='Say ""Hi""' WHERE `path`='/m/a.mp3'")
            Export(Sub(f) C(Of CheckBox)(f, "ckTitle").Checked = True)

            Assert.Equal({"Path, Title", """/m/a.mp3"",""Say """"Hi""""""", """/m/b.mp3"",""Rain""", ""}, File.ReadAllLines(csv))
        End Sub

        <Fact>
        Public Sub Export_IntoAFolderThatIsMissing_ShowsTheError()
            Dim window As Form = Nothing
            Dim boxes As New List(Of String)
            Using New ModalAnswer(Sub(f)
                                      If TypeOf f Is Plugin_Exporter.FormExport Then
                                          window = f
                                          C(Of TextBox)(f, "txCSVPath").Text = Path.Combine(csv & ".missing", "out.csv")
                                          C(Of Button)(f, "butExport").PerformClick()
                                      Else
                                          boxes.Add(f.Text)
                                          ModalAnswer.Press(f, "OK")
                                          C(Of Button)(window, "butClose").PerformClick()
                                      End If
                                  End Sub)
                Plugin.ShowMain()
            End Using

            Assert.Equal({"Error"}, boxes)
        End Sub

        <Fact>
        Public Sub Filters_PickTheSubcategoryAndGenre_AndASecondRunRepeatsNoRows()
            Export(Sub(f)
                       C(Of CheckBox)(f, "ckEnabled").Checked = False
                       Dim subcats As ComboBox = C(Of ComboBox)(f, "cbSubcategory")
                       C(Of ComboBox)(f, "cbCategory").SelectedIndex = C(Of ComboBox)(f, "cbCategory").FindStringExact("Music 1")
                       subcats.SelectedIndex = subcats.FindStringExact("Pop")
                       C(Of ComboBox)(f, "cbGenre").SelectedIndex = C(Of ComboBox)(f, "cbGenre").FindStringExact("Dance")
                   End Sub, runs:=2)

            Assert.Equal({"Path", """/m/b.mp3""", """/m/c.mp3""", ""}, File.ReadAllLines(csv))
        End Sub

        <Fact>
        Public Sub Close_WhileExporting_CancelsTheExport_AndWritesOnlyTheRowsDone()
            Database.Scalar(Db, "INSERT INTO `songs` (`path`, `artist`, `title`, `id_subcat`, `id_genre`, `duration`, `enabled`) " &
                            "SELECT CONCAT('/m/n', seq, '.mp3'), 'N', 'N', 21, 31, 60, 1 FROM seq_1_to_3000")
            Dim busy As Boolean = False
            Dim boxes As New List(Of String)
            Using New ModalAnswer(Sub(f)
                                      If TypeOf f Is Plugin_Exporter.FormExport Then
                                          C(Of TextBox)(f, "txCSVPath").Text = csv
                                          C(Of CheckBox)(f, "ckSubcategory").Checked = True
                                          C(Of Button)(f, "butExport").PerformClick()
                                          busy = CType(f.GetType().GetProperty("BackgroundWorker1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), ComponentModel.BackgroundWorker).IsBusy
                                          C(Of Button)(f, "butClose").PerformClick()
                                      Else
                                          boxes.Add(f.Text)
                                          ModalAnswer.Press(f, "OK")
                                      End If
                                  End Sub)
                Plugin.ShowMain()
                Dim until As Date = Now.AddSeconds(30)
                While boxes.Count = 0 AndAlso Now < until
                    Application.DoEvents()
                    Threading.Thread.Sleep(20)
                End While
            End Using

            Assert.True(busy)
            Assert.Equal({"Done"}, boxes)
            Dim lines As String() = File.ReadAllLines(csv)
            Assert.Equal("Path, Subcategory", lines(0))
            Assert.True(lines.Length < 3002 + 2, "all rows were written")
        End Sub

        <Fact>
        Public Sub HeadingsAndTheChosenPath_AreRemembered()
            Dim chosen As String = csv & ".chosen.csv"
            Export(Sub(f)
                       C(Of TextBox)(f, "txArtist").Text = "Singer"
                       C(Of Button)(f, "butPath").PerformClick()
                   End Sub, fileAnswer:=chosen)

            Dim shown As String() = Nothing
            Using New ModalAnswer(Sub(f)
                                      shown = {C(Of TextBox)(f, "txArtist").Text, C(Of TextBox)(f, "txCSVPath").Text}
                                      f.Close()
                                  End Sub)
                Plugin.ShowMain()
            End Using
            Assert.Equal({"Singer", chosen}, shown)
        End Sub

    End Class

End Namespace
