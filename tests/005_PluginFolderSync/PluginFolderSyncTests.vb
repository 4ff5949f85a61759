Imports System.IO
Imports System.Reflection
Imports garraVan
Imports Tests.Tests.Common
Imports Xunit

Namespace Tests.PluginFolderSync

    ''' <summary>
    ''' The folder-sync plug-in: its rule window (opened by ShowMain, driven as a user would, boxes
    ''' answered Yes/OK) and its sync, on a test database on the local MariaDB (bash .ci/db).
    ''' </summary>
    Public Class PluginFolderSyncTests
        Private Const Db As String = "dornelio_t005"
        Private ReadOnly rules As String = Path.Combine(Path.GetDirectoryName(GetType(Plugin_FolderSync.FormFolderSync).Assembly.Location), "Plugin_FolderSyncList.xml")
        Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "t005_" & Guid.NewGuid().ToString("N"))
        Private ReadOnly Plugin As IPlugin = CType(Activator.CreateInstance(GetType(Plugin_FolderSync.PluginClass)), IPlugin)
        Private ReadOnly Boxes As New List(Of String)

        Public Sub New()
            Database.Fresh(Db)
            Database.Scalar(Db, "INSERT INTO `subcategory` (`ID`, `parentid`, `name`) VALUES (21, 1, 'Pop'), (22, 1, 'Rock')")
            Database.Scalar(Db, "INSERT INTO `genre` (`ID`, `name`) VALUES (31, 'Dance'), (32, 'Ballad')")
            Directory.CreateDirectory(folder)
            Vars.PlayFormats = "*.wav;*.mp3"
            File.Delete(rules)
            Plugin.Initialize(New FakeHost)
        End Sub

        Private Shared Function C(Of T As Control)(f As Form, name As String) As T
            Return ModalAnswer.Find(Of T)(f, name)
        End Function

        ''' <summary>Opens the window through ShowMain, runs work on it, then closes it with Close (saving the rules).</summary>
        Private Sub WithWindow(work As Action(Of Form))
            Using New ModalAnswer(Sub(f)
                                      If TypeOf f Is Plugin_FolderSync.FormFolderSync Then
                                          work(f)
                                          C(Of Button)(f, "butClose").PerformClick()
                                      Else
                                          Boxes.Add(f.Text)
                                          ModalAnswer.Press(f, "Yes", "OK")
                                      End If
                                  End Sub)
                Plugin.ShowMain()
            End Using
        End Sub

        ''' <summary>Fills the rule inputs (category Music 1) and presses the save button.</summary>
        Private Shared Sub Rule(f As Form, subcat As String, genre As String, path As String)
            C(Of ComboBox)(f, "cbSubcategory").SelectedIndex = C(Of ComboBox)(f, "cbSubcategory").FindStringExact(subcat)
            C(Of ComboBox)(f, "cbGenre").SelectedIndex = C(Of ComboBox)(f, "cbGenre").FindStringExact(genre)
            C(Of TextBox)(f, "txFolderPath").Text = path
            C(Of Button)(f, "butSaveSync").PerformClick()
        End Sub

        Private Shared Function Grid(f As Form) As String()
            Return C(Of DataGridView)(f, "dgSyncs").Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", {r.Cells(0).Value, r.Cells(1).Value, r.Cells(2).Value, r.Cells(4).Value})).ToArray()
        End Function

        Private Shared Sub CellClick(f As Form, column As Integer, row As Integer)
            f.GetType().GetMethod("DgSyncs_CellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f, New DataGridViewCellEventArgs(column, row)})
        End Sub

        Private Shared Sub WaitFor(done As Func(Of Boolean))
            Dim until As Date = Now.AddSeconds(60)
            Do While Not done() AndAlso Now < until
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            Loop
        End Sub

        <Fact>
        Public Sub AddedRules_ShowInTheGrid_AreSavedOnClose_AndLoadedByTheNextStart()
            Dim shown As String() = Nothing
            WithWindow(Sub(f)
                           Rule(f, "Pop", "Dance", folder)
                           shown = Grid(f)
                       End Sub)
            Assert.Equal({"Music 1|Pop|Dance|" & folder}, shown)

            Dim again As IPlugin = CType(Activator.CreateInstance(GetType(Plugin_FolderSync.PluginClass)), IPlugin)
            again.Initialize(New FakeHost)
            WithWindow(Sub(f) shown = Grid(f))
            Assert.Equal({"Music 1|Pop|Dance|" & folder}, shown)
        End Sub

        <Fact>
        Public Sub Rules_RefuseASecondMappingOfASubcategoryOrFolder_AndCanBeEditedAndDeleted()
            Dim shown As New List(Of String())
            WithWindow(Sub(f)
                           Rule(f, "Pop", "Dance", folder)
                           Rule(f, "Rock", "Dance", folder)
                           Rule(f, "Pop", "Dance", folder & "2")
                           shown.Add(Grid(f))
                           CellClick(f, 5, 0)
                           Rule(f, "Rock", "Ballad", folder & "3")
                           shown.Add(Grid(f))
                           CellClick(f, 6, 0)
                           shown.Add(Grid(f))
                       End Sub)

            Assert.Equal(2, Boxes.FindAll(Function(t) t = "Error").Count)
            Assert.Equal({"Music 1|Pop|Dance|" & folder}, shown(0))
            Assert.Equal({"Music 1|Rock|Ballad|" & folder & "3"}, shown(1))
            Assert.Empty(shown(2))
        End Sub

        <Fact>
        Public Sub Edit_SavedWithNoFolder_StaysOpenForTheFolder()
            Dim shown As String() = Nothing
            WithWindow(Sub(f)
                           Rule(f, "Pop", "Dance", folder)
                           CellClick(f, 5, 0)
                           Rule(f, "Rock", "Ballad", "")
                           Rule(f, "Rock", "Ballad", folder & "3")
                           shown = Grid(f)
                       End Sub)

            Assert.Equal({"Missing Folder"}, Boxes.FindAll(Function(t) t <> "Confirmation"))
            Assert.Equal({"Music 1|Rock|Ballad|" & folder & "3"}, shown)
        End Sub

        <Fact>
        Public Sub BrowseButton_PutsTheChosenFolderInTheRule()
            Dim picked As String = Nothing
            WithWindow(Sub(f)
                           CType(f.GetType().GetField("_FolderBrowserDialog1", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), FolderBrowserDialog).SelectedPath = folder
                           C(Of Button)(f, "butBrowse").PerformClick()
                           picked = C(Of TextBox)(f, "txFolderPath").Text
                       End Sub)
            Assert.Equal(folder, picked)
        End Sub

        <Fact>
        Public Sub TypesThatCannotSync_AreRefused()
            Dim kept As New List(Of Integer)
            WithWindow(Sub(f)
                           Dim types As ComboBox = C(Of ComboBox)(f, "cbTrackType")
                           For Each i As Integer In {5, 8, 9, 11, 12, 13, 14, 3}
                               types.SelectedIndex = i
                               kept.Add(types.SelectedIndex)
                           Next
                       End Sub)
            Assert.Equal({0, 0, 0, 0, 0, 0, 0, 3}, kept)
            Assert.Equal(7, Boxes.FindAll(Function(t) t = "Wrong Type").Count)
        End Sub

        <Fact>
        Public Sub SyncNow_DropsGoneFiles_FixesGenreAndType_AndImportsNewFiles()
            Dim kept As String = Audio.Wav(Path.Combine(folder, "kept.wav"), 1)
            Dim added As String = Audio.Wav(Path.Combine(folder, "added.wav"), 1)
            Database.Scalar(Db, "INSERT INTO `songs` (`path`, `id_subcat`, `id_genre`, `song_type`) VALUES ('" & Utils.QueryFix(kept) & "', 21, 32, 1), ('/gone/old.wav', 21, 31, 0)")

            WithWindow(Sub(f)
                           Rule(f, "Pop", "Dance", folder)
                           C(Of Button)(f, "butSyncNow").PerformClick()
                           WaitFor(Function() C(Of Button)(f, "butSyncNow").Enabled)
                       End Sub)

            Assert.Equal(0, Database.Scalar(Db, "SELECT COUNT(*) FROM `songs` WHERE `path`='/gone/old.wav'"))
            Assert.Equal(1, Database.Scalar(Db, "SELECT COUNT(*) FROM `songs` WHERE `path`='" & Utils.QueryFix(kept) & "' AND `id_genre`=31 AND `song_type`=0"))
            Assert.Equal(1, Database.Scalar(Db, "SELECT COUNT(*) FROM `songs` WHERE `path`='" & Utils.QueryFix(added) & "' AND `id_subcat`=21 AND `id_genre`=31 AND `enabled`=1"))
        End Sub

        <Fact>
        Public Sub SyncFoldersAction_SyncsTheSavedRules_AndClosesItsWindow()
            Dim added As String = Audio.Wav(Path.Combine(folder, "added.wav"), 1)
            WithWindow(Sub(f) Rule(f, "Rock", "Ballad", folder))
            Assert.True(Plugin.HasActions)
            Dim action As Events.EventAction = Plugin.AvailableActions().Single()

            Assert.True(Plugin.RunAction(action.ActionName, Nothing))
            WaitFor(Function() Not Application.OpenForms.OfType(Of Plugin_FolderSync.FormFolderSync).Any())

            Assert.Empty(Application.OpenForms.OfType(Of Plugin_FolderSync.FormFolderSync))
            Assert.Equal(1, Database.Scalar(Db, "SELECT COUNT(*) FROM `songs` WHERE `path`='" & Utils.QueryFix(added) & "' AND `id_subcat`=22 AND `id_genre`=32"))
        End Sub

    End Class

End Namespace
