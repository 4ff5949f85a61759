Imports System.IO
Imports System.Reflection
Imports Xunit
Imports Tests.Tests.Common

Namespace Tests.AlbumArt

    ''' <summary>
    ''' The album-art window as the README starts it: settings files beside it (settings_database at
    ''' a test database, settings_general's ArtworkPath at a folder made here,
    ''' settings_albumartdownloader's AppPath at the downloader stand-in aad.exe), songs in the
    ''' database. The settings files of the test folder are put back afterwards.
    ''' </summary>
    Public Class AlbumArtTests
        Implements IDisposable

        Private Const Db As String = "dornelio_albumart_test"
        Private ReadOnly Art As String = Path.Combine(Path.GetTempPath(), "albumart-" & Guid.NewGuid().ToString("N"))
        Private ReadOnly Kept As New Dictionary(Of String, Byte())
        Private Window As Global.AlbumArt.MainForm

        Public Sub New()
            For Each f As String In Directory.GetFiles(Application.StartupPath, "settings_*.xml")
                Kept(f) = File.ReadAllBytes(f)
            Next
            Database.Fresh(Db)
            Setting("settings_database", "DbServer") = Database.Server
            Setting("settings_database", "DbName") = Db
            Setting("settings_database", "DbUsername") = Database.User
            Setting("settings_database", "DbPass") = Database.Pass
            Setting("settings_general", "ArtworkPath") = Art
            Setting("settings_albumartdownloader", "AppPath") = Path.Combine(Application.StartupPath, "aad.exe")
            Database.Scalar(Db, "INSERT INTO `songs` (`path`,`artist`,`title`,`album`,`song_type`,`album_art`) VALUES " &
                            "('/m/1.mp3','AC/DC','Hells Bells','Back In Black',0,''),('/m/2.mp3','AC/DC','Shoot to Thrill','Back In Black',0,'')," &
                            "('/m/3.mp3','Kept','Song','Has Art',0,'existing.jpg'),('/m/4.mp3','Jingle Co','Station ID','Jingles',1,'')," &
                            "('/m/5.mp3','No Album','Track','',0,'')")
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If Window IsNot Nothing Then Window.Close() : Window.Dispose()
            For Each f As String In Directory.GetFiles(Application.StartupPath, "settings_*.xml")
                If Not Kept.ContainsKey(f) Then File.Delete(f)
            Next
            For Each k In Kept
                File.WriteAllBytes(k.Key, k.Value)
            Next
            If Directory.Exists(Art) Then Directory.Delete(Art, True)
        End Sub

        Private Shared Property Setting(sender As String, key As String) As String
            Get
                Return garraVan.Settings.Item(sender, key, "")
            End Get
            Set(value As String)
                garraVan.Settings.Item(sender, key) = value
            End Set
        End Property

        Private Function Member(Of T)(name As String) As T
            Dim type As Type = GetType(Global.AlbumArt.MainForm)
            Dim p As PropertyInfo = type.GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance)
            Return CType(If(p IsNot Nothing, p.GetValue(Window), type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Window)), T)
        End Function

        ''' <summary>Opens the window, answering the messages of its start-up with No; returns their count.</summary>
        Private Function Open() As Integer
            Dim messages As Integer = 0
            Window = New Global.AlbumArt.MainForm()
            Using New ModalAnswer(Sub(f)
                                     If f Is Window Then Return
                                     messages += 1
                                     ModalAnswer.Press(f, "No")
                                 End Sub)
                Window.Show()
                Application.DoEvents()
            End Using
            Return messages
        End Function

        ''' <summary>Presses START SEARCHING and lets the window run until the search thread ends.</summary>
        Private Sub Search()
            Member(Of Button)("butStart").PerformClick()
            Dim until As Date = Now.AddSeconds(60)
            While Member(Of Threading.Thread)("downloadThread").IsAlive AndAlso Now < until
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            End While
        End Sub

        Private Function ArtOf(path As String) As String
            Using conn As New MySqlConnector.MySqlConnection("server=" & Database.Server & ";user=" & Database.User & ";pwd=" & Database.Pass & ";database=" & Db)
                conn.Open()
                Using cmd As New MySqlConnector.MySqlCommand("SELECT `album_art` FROM `songs` WHERE `path`=@p", conn)
                    cmd.Parameters.AddWithValue("@p", path)
                    Return cmd.ExecuteScalar().ToString
                End Using
            End Using
        End Function

        <Fact>
        Public Sub Load_WithoutTheDownloader_Warns_AndRestoresTheOptions()
            Setting("settings_albumartdownloader", "AppPath") = Path.Combine(Art, "missing", "aad.exe")
            Setting("settings_albumartdownloader", "UseTitle") = "True"
            Setting("settings_albumartdownloader", "MinSize") = "150"
            Setting("settings_albumartdownloader", "ResizeImages") = "True"
            Setting("settings_albumartdownloader", "ResizeValue") = "64"
            Assert.Equal(1, Open())
            Assert.True(Member(Of CheckBox)("ckTitleField").Checked)
            Assert.True(Member(Of CheckBox)("ckResize").Checked)
            Assert.False(Member(Of CheckBox)("ckSkipCompletedItems").Checked)
            Assert.Equal(150D, Member(Of NumericUpDown)("nmMinimumSize").Value)
            Assert.Equal(64D, Member(Of NumericUpDown)("nmResize").Value)
        End Sub

        <Fact>
        Public Sub Options_AreSavedWhenChanged()
            Assert.Equal(0, Open())
            Member(Of CheckBox)("ckSkipCompletedItems").Checked = True
            Member(Of CheckBox)("ckTitleField").Checked = True
            Member(Of CheckBox)("ckResize").Checked = True
            Member(Of NumericUpDown)("nmMinimumSize").Value = 120
            Member(Of NumericUpDown)("nmResize").Value = 80
            Assert.Equal({"True", "True", "True", "120", "80"}, {"SkipCompleted", "UseTitle", "ResizeImages", "MinSize", "ResizeValue"}.Select(Function(k) Setting("settings_albumartdownloader", k)))
        End Sub

        <Fact>
        Public Sub Start_FetchesArtForMusicWithAnAlbum_AndSavesTheFileName()
            Open()
            Search()
            Assert.Equal("acdc-backinblack.jpg", ArtOf("/m/1.mp3"))
            Assert.Equal("acdc-backinblack.jpg", ArtOf("/m/2.mp3"))
            Assert.Equal("kept-hasart.jpg", ArtOf("/m/3.mp3"))
            Assert.Equal("", ArtOf("/m/4.mp3"))
            Assert.Equal("", ArtOf("/m/5.mp3"))
            Using img As Image = Image.FromFile(Path.Combine(Art, "acdc-backinblack.jpg"))
                Assert.Equal(100, img.Width)
            End Using
            Assert.Equal(2, Directory.GetFiles(Art).Length)
        End Sub

        <Fact>
        Public Sub Start_WithSkipTitleAndResize_LeavesSongsWithArt_NamesByTitle_AndScales()
            Setting("settings_albumartdownloader", "SkipCompleted") = "True"
            Setting("settings_albumartdownloader", "UseTitle") = "True"
            Setting("settings_albumartdownloader", "ResizeImages") = "True"
            Setting("settings_albumartdownloader", "ResizeValue") = "64"
            Open()
            Search()
            Assert.Equal("existing.jpg", ArtOf("/m/3.mp3"))
            Assert.Equal("acdc-hellsbells.jpg", ArtOf("/m/1.mp3"))
            Assert.Equal("acdc-shoottothrill.jpg", ArtOf("/m/2.mp3"))
            Using img As Image = Image.FromFile(Path.Combine(Art, "acdc-hellsbells.jpg"))
                Assert.Equal(New Size(64, 64), img.Size)
            End Using
        End Sub

        <Fact>
        Public Sub ResizeImage_FitsTheBoxKeepingTheAspect()
            Using source As New Bitmap(500, 400), resized As Image = Global.AlbumArt.MainForm.ResizeImage(source, New Size(250, 250))
                Assert.Equal(New Size(250, 200), resized.Size)
            End Using
        End Sub

        <Fact>
        Public Sub Stop_EndsTheSearch_AndTheButtonsFollow()
            Database.Scalar(Db, "INSERT INTO `songs` (`path`,`artist`,`title`,`album`,`song_type`) SELECT CONCAT('/m/x', `ID`), CONCAT('Band ', `ID`), 'T', CONCAT('Album ', `ID`), 0 FROM `category`")
            Database.Scalar(Db, "INSERT INTO `songs` (`path`,`artist`,`title`,`album`,`song_type`) SELECT CONCAT('/m/y', `ID`), CONCAT('Group ', `ID`), 'T', CONCAT('Record ', `ID`), 0 FROM `category`")
            Open()
            Dim start As Button = Member(Of Button)("butStart"), halt As Button = Member(Of Button)("butStop")
            start.PerformClick()
            Dim until As Date = Now.AddSeconds(3)
            While Now < until
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            End While
            Assert.True(halt.Enabled)
            Assert.False(start.Enabled)
            ' Stopped while the downloader runs, the search shows the abort in a message box.
            Using New ModalAnswer(Sub(f) If f IsNot Window Then ModalAnswer.Press(f, "OK"))
                halt.PerformClick()
                until = Now.AddSeconds(10)
                While Member(Of Threading.Thread)("downloadThread").IsAlive AndAlso Now < until
                    Application.DoEvents()
                    Threading.Thread.Sleep(20)
                End While
            End Using
            Dim done As Long = Database.Scalar(Db, "SELECT COUNT(*) FROM `songs` WHERE `album_art`<>'' AND `path` LIKE '/m/%'")
            Threading.Thread.Sleep(1000)
            Assert.Equal(done, Database.Scalar(Db, "SELECT COUNT(*) FROM `songs` WHERE `album_art`<>'' AND `path` LIKE '/m/%'"))
            Assert.InRange(done, 2L, 20L)
            GetType(Global.AlbumArt.MainForm).GetMethod("Timer1Tick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Window, {Nothing, EventArgs.Empty})
            Assert.True(start.Enabled)
            Assert.False(halt.Enabled)
        End Sub

    End Class

End Namespace
