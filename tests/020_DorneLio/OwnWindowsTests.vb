Imports System.IO
Imports System.Reflection
Imports garraVan
Imports Tests.Tests.Common
Imports Xunit

Namespace Tests.MainOwnWindows

    ''' <summary>
    ''' The main program's windows and helpers that have no built twin, each opened as the program
    ''' opens it (or directly where nothing in the built program opens it) and its job run on a test
    ''' database.
    ''' </summary>
    Public Class OwnWindowsTests
        Implements IDisposable

        Private Const Db As String = "dornelio_town"
        Private Const Flags As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance

        Public Sub New()
            Database.Fresh(Db)
            Database.Scalar(Db, "INSERT INTO `songs` (`path`,`enabled`,`song_type`,`id_subcat`,`id_genre`,`duration`,`artist`,`title`,`count_played`,`weight`,`date_played`) VALUES ('/nowhere/a.mp3',1,0,1,1,8,'A','T',7,20,'2020-01-01 10:00:00')")
            Database.Scalar(Db, "INSERT INTO `history` (`trackID`) VALUES (1)")
            ' The main window, which the colour window reaches, reads its database from here.
            Settings.Item("settings_database", "DbServer", "") = Database.Server
            Settings.Item("settings_database", "DbName", "") = Db
            Settings.Item("settings_database", "DbUsername", "") = Database.User
            Settings.Item("settings_database", "DbPass", "") = Database.Pass
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                f.Dispose()
            Next
        End Sub

        Private Shared Sub Click(f As Object, handler As String)
            f.GetType().GetMethod(handler, Flags).Invoke(f, {f, EventArgs.Empty})
        End Sub

        <Fact>
        Public Sub ShowBaloon_ShowsTheNowPlayingToast()
            Vars.ShowInfoWindow = True
            Dim host As IHost = New Global.DorneLio.ClassIHost
            host.ShowBaloon("Artist X", "Title Y", 3)
            Dim toast As Global.DorneLio.FormMessage = Application.OpenForms.OfType(Of Global.DorneLio.FormMessage)().Single()
            Assert.True(toast.Visible)
            Assert.Equal("Artist X", Database.Find(Of Label)(toast, "lbArtist").Text)
            Assert.Equal("Title Y", Database.Find(Of Label)(toast, "lbTitle").Text)
        End Sub

        <Fact>
        Public Sub SongEditor_StopsAtTheLicenceCheck()
            Dim f As New Global.DorneLio.SongEditorForm(1)
            Assert.True(f.IsDisposed)
        End Sub

        <Fact>
        Public Sub StyleName_SavesTheColourSchemeUnderTheGivenName()
            Dim name As String = "t" & Guid.NewGuid().ToString("N")
            Dim f As New Global.DorneLio.StyleNameForm(New Vars.ProgramColors)
            f.Show()
            Database.Find(Of TextBox)(f, "txStyleName").Text = name
            Click(f, "butSave_Click")
            Dim file As String = Path.Combine(Application.StartupPath, "colors", name & ".color")
            Assert.True(IO.File.Exists(file))
            IO.File.Delete(file)
        End Sub

        <Fact>
        Public Sub ColorSettings_OpensOnTheSchemeAndSavesIt()
            Settings.LoadSettings()
            Vars.CurentColorScheme = "t_current"
            Dim f As New Global.DorneLio.ColorSettingsForm("t_current")
            f.Show()
            Assert.Equal("t_current", f.Text)
            Assert.True(Database.Find(Of DataGridView)(f, "dtStyle").Rows.Count > [Enum].GetValues(GetType(Tracks.TrackTypes)).Length)
            Click(f, "butSave_Click")
            Assert.True(File.Exists(Path.Combine(Application.StartupPath, "colors", "t_current.color")))
        End Sub

        <Fact>
        Public Sub Tools_ResetPlayCountsAndPriority_ClearReports()
            Directory.CreateDirectory(Path.Combine(Application.StartupPath, "Languages", "English"))
            Global.DorneLio.Language.SetString("English", "Tools.xml", "topLabel", "")
            Dim f As New Global.DorneLio.FormTools
            f.Show()
            Using New ModalAnswer(Sub(m) ModalAnswer.Press(m, "OK"))
                Click(f, "ButResetPlayCountsClick")
                Click(f, "ButResetPriorityClick")
                Click(f, "ButClearReportsClick")
            End Using
            Assert.Equal(0, Database.Scalar(Db, "SELECT `count_played` FROM `songs`"))
            Assert.Equal(70, Database.Scalar(Db, "SELECT `weight` FROM `songs`"))
            Assert.Equal(2002, Database.Scalar(Db, "SELECT YEAR(`date_played`) FROM `songs`"))
            Assert.Equal(0, Database.Scalar(Db, "SELECT COUNT(*) FROM `history`"))
        End Sub

        <Fact>
        Public Sub Tools_VerifyTracks_OpensTheVerifyWindow_WhichScansTheLibrary()
            Dim f As New Global.DorneLio.FormTools
            f.Show()
            Click(f, "ButVerifyTracksClick")
            Dim v As Form = Application.OpenForms.OfType(Of Global.DorneLio.FormVerifySongs)().Single()
            Dim scan As Threading.Thread = CType(v.GetType().GetField("verifyThread", Flags).GetValue(v), Threading.Thread)
            Assert.True(scan.Join(10000))
            Assert.Equal(0, Database.Scalar(Db, "SELECT `enabled` FROM `songs` WHERE `path`='/nowhere/a.mp3'"))
        End Sub

    End Class

End Namespace
