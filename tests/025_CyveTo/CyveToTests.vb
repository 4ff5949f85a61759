Imports System.IO
Imports System.Reflection
Imports Xunit
Imports Tests.Tests.Common

Namespace Tests.CyveTo

    ''' <summary>
    ''' The template reports window ("DorneLio Reports") on history rows made here, with the
    ''' template the part ships (templates\reports\Played Tracks.html) and a one-row summary
    ''' template written by the test. settings_database beside it points at the test database;
    ''' the test folder's settings files are put back afterwards.
    ''' </summary>
    Public Class CyveToTests
        Implements IDisposable

        Private Const Db As String = "dornelio_cyveto_test"
        Private ReadOnly Summary As String = Path.Combine(Application.StartupPath, "templates", "reports", "Test Summary.html")
        Private ReadOnly Kept As New Dictionary(Of String, Byte())
        Private ReadOnly Context As Threading.SynchronizationContext = Threading.SynchronizationContext.Current
        Private Window As Global.CyveTo.MainForm

        Public Sub New()
            For Each f As String In Directory.GetFiles(Application.StartupPath, "settings_*.xml")
                Kept(f) = File.ReadAllBytes(f)
            Next
            Database.Fresh(Db)
            garraVan.Settings.Item("settings_database", "DbServer") = Database.Server
            garraVan.Settings.Item("settings_database", "DbName") = Db
            garraVan.Settings.Item("settings_database", "DbUsername") = Database.User
            garraVan.Settings.Item("settings_database", "DbPass") = Database.Pass
            Database.Scalar(Db, "INSERT INTO `history` (`date_played`,`song_type`,`duration`,`artist`,`title`,`album`) VALUES " &
                            "(NOW() - INTERVAL 1 DAY,0,215,'AC/DC','Hells Bells','Back In Black'),(NOW() - INTERVAL 2 DAY,0,317,'AC/DC','Shoot to Thrill','Back In Black')," &
                            "(NOW() - INTERVAL 3 DAY,1,12,'Jingle Co','Station ID','Jingles'),(NOW() - INTERVAL 4 DAY,4,30,'Shop','Spot 1','')," &
                            "(NOW() - INTERVAL 90 DAY,0,200,'Solo','Single','Only One')")
            File.WriteAllText(Summary, "<html><head><title>Test Summary</title>" &
                              "<meta name=""query"" content=""SELECT COUNT(*) AS `Plays`, ROUND(SUM(`duration`)) AS `Seconds` FROM `history`"">" &
                              "<meta name=""date_selection"" content=""none""></head><body>%Plays% plays, %Seconds% s. %results_table%</body></html>")
            Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
            Window = New Global.CyveTo.MainForm()
            Window.Show()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Window.Dispose()
            Threading.SynchronizationContext.SetSynchronizationContext(Context)
            File.Delete(Summary)
            For Each f As String In Directory.GetFiles(Application.StartupPath, "settings_*.xml")
                If Not Kept.ContainsKey(f) Then File.Delete(f)
            Next
            For Each k In Kept
                File.WriteAllBytes(k.Key, k.Value)
            Next
        End Sub

        Private Function Member(Of T)(name As String) As T
            Dim type As Type = GetType(Global.CyveTo.MainForm)
            Dim p As PropertyInfo = type.GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance)
            Return CType(If(p IsNot Nothing, p.GetValue(Window), type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Window)), T)
        End Function

        Private Function Preview() As String
            Return Member(Of WebBrowserStandIn.WebBrowser)("webPreview").DocumentText
        End Function

        Private Sub Choose(template As String)
            Dim list As ComboBox = Member(Of ComboBox)("lsTemplates")
            list.SelectedIndex = list.Items.IndexOf(template)
        End Sub

        ''' <summary>Presses Generate Report and lets the window run until the report is shown.</summary>
        Private Sub Generate()
            Dim button As ToolStripButton = Member(Of ToolStripButton)("butGenerateReport")
            button.PerformClick()
            Dim until As Date = Now.AddSeconds(30)
            Do
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            Loop Until button.Enabled OrElse Now > until
        End Sub

        <Fact>
        Public Sub Load_SetsTheDatabase_AndListsTheTemplates()
            Assert.Equal(Db, garraVan.Vars.db_Name)
            Assert.Equal(Database.User, garraVan.Vars.db_User)
            Assert.Contains("Played Tracks", Member(Of ComboBox)("lsTemplates").Items.Cast(Of String))
            Assert.Contains("Test Summary", Member(Of ComboBox)("lsTemplates").Items.Cast(Of String))
        End Sub

        <Fact>
        Public Sub ChooseTemplate_ReadsItsMeta()
            Choose("Played Tracks")
            Assert.Equal({"Date Played", "Artist", "Title", "Album", "Type"}, Member(Of ComboBox)("cbSortBy").Items.Cast(Of Object).Select(Function(x) x.ToString))
            Assert.True(Member(Of ComboBox)("cbSortBy").Enabled)
            Assert.True(Member(Of DateTimePicker)("dpEnd").Enabled)
            Assert.True(Member(Of GroupBox)("grTypes").Enabled)
            Assert.Contains("Every track played in the chosen period", Preview())
            Member(Of CheckBox)("ckMusic").Checked = True
            Choose("Test Summary")
            Assert.True(Member(Of CheckBox)("ckAllTracks").Checked)
            Assert.False(Member(Of GroupBox)("grTypes").Enabled)
            Assert.False(Member(Of DateTimePicker)("dpStart").Enabled)
            Assert.False(Member(Of ComboBox)("cbSortBy").Enabled)
        End Sub

        <Fact>
        Public Sub TypeFilters_AllTracksExcludesTheOthers()
            Dim all As CheckBox = Member(Of CheckBox)("ckAllTracks"), music As CheckBox = Member(Of CheckBox)("ckMusic"), spots As CheckBox = Member(Of CheckBox)("ckCommercial")
            music.Checked = True
            spots.Checked = True
            Assert.False(all.Checked)
            all.Checked = True
            Assert.False(music.Checked)
            Assert.False(spots.Checked)
        End Sub

        <Fact>
        Public Sub Generate_Html_KeepsThePeriodAndTypes_InOrder_WithTypeNames()
            Choose("Played Tracks")
            Member(Of CheckBox)("ckMusic").Checked = True
            Member(Of CheckBox)("ckCommercial").Checked = True
            Member(Of CheckBox)("CKNumberItems").Checked = True
            Generate()
            Dim html As String = Preview()
            Assert.Contains("Types: 'Music','Commercial'", html)
            Dim order As Integer() = {"Spot 1", "Shoot to Thrill", "Hells Bells"}.Select(Function(t) html.IndexOf(">" & t & "<")).ToArray()
            Assert.True(order(0) > 0 AndAlso order(0) < order(1) AndAlso order(1) < order(2))
            Assert.DoesNotContain("Station ID", html)
            Assert.DoesNotContain("Only One", html)
            Assert.Contains("<td class=""Type"">Commercial</td>", html)
            Assert.Contains("<td class=""no"">3</td>", html)
            Assert.Contains("<td class=""Duration"">00:05:17</td>", html)
        End Sub

        <Fact>
        Public Sub Generate_CsvAndText_ReplaceTheTemplateWithLines()
            Choose("Played Tracks")
            Member(Of ComboBox)("cbSortBy").SelectedIndex = 1
            Member(Of ComboBox)("cbSortType").SelectedIndex = 1
            Member(Of ComboBox)("cbReportFormat").SelectedIndex = 1
            Generate()
            Dim csv As String = Preview()
            Assert.StartsWith(""" Played Tracks"",<br />", csv)
            Assert.Contains("""Report Items Count: 4"",", csv)
            Assert.Contains("""Date Played"",""Artist"",""Title"",""Album"",""Type"",""Duration"",", csv)
            Assert.True(csv.IndexOf("""Shop""") < csv.IndexOf("""Jingle Co""") AndAlso csv.IndexOf("""Jingle Co""") < csv.IndexOf("""AC/DC"""))
            Member(Of ComboBox)("cbReportFormat").SelectedIndex = 2
            Generate()
            Assert.Contains("^Station ID^|^Jingles^|^Jingle^|", Preview())
        End Sub

        <Fact>
        Public Sub Generate_OneRowWithoutWhere_FillsTheTemplateFields()
            Choose("Test Summary")
            Generate()
            Assert.Contains("5 plays, 774 s.", Preview())
        End Sub

        <Fact>
        Public Sub Save_WritesTheReportAsUtf8_WithoutLineMarks()
            Choose("Played Tracks")
            Member(Of ComboBox)("cbReportFormat").SelectedIndex = 1
            Generate()
            Dim target As String = Path.Combine(Path.GetTempPath(), "cyveto-" & Guid.NewGuid().ToString("N") & ".csv")
            Try
                Using New ModalAnswer(Sub(f) ModalAnswer.Accept(f, target))
                    Member(Of ToolStripButton)("butSave").PerformClick()
                End Using
                Dim bytes As Byte() = File.ReadAllBytes(target)
                Assert.Equal(New Byte() {&HEF, &HBB, &HBF}, bytes.Take(3).ToArray())
                Dim text As String = File.ReadAllText(target)
                Assert.Equal(Preview().Replace("<br />", ""), text)
                Assert.Contains("""AC/DC"",""Hells Bells""", text)
            Finally
                File.Delete(target)
            End Try
        End Sub

    End Class

End Namespace
