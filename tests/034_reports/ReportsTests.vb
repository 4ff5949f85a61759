Imports System.IO
Imports System.Reflection
Imports Xunit
Imports Tests.Tests.Common

Namespace Tests.reports

    ''' <summary>
    ''' The history reports window (reports.exe's FormReports) on history rows made here, with
    ''' settings_database beside it at the test database; reports go to reports\report templates\
    ''' from the shipped ReportTemplate.txt. The test folder's settings files are put back and the
    ''' report files removed afterwards.
    ''' </summary>
    Public Class ReportsTests
        Implements IDisposable

        Private Const Db As String = "dornelio_reports_test"
        Private ReadOnly Folder As String = Path.Combine(Application.StartupPath, "reports", "report templates")
        Private ReadOnly Kept As New Dictionary(Of String, Byte())
        Private Window As Global.reports.FormReports

        Public Sub New()
            For Each f As String In Directory.GetFiles(Application.StartupPath, "settings_*.xml")
                Kept(f) = File.ReadAllBytes(f)
            Next
            Database.Fresh(Db)
            garraVan.Settings.Item("settings_database", "DbServer") = Database.Server
            garraVan.Settings.Item("settings_database", "DbName") = Db
            garraVan.Settings.Item("settings_database", "DbUsername") = Database.User
            garraVan.Settings.Item("settings_database", "DbPass") = Database.Pass
            Database.Scalar(Db, "INSERT INTO `subcategory` (`ID`,`name`,`parentid`) VALUES (21,'Rock',1),(22,'Pop',1),(41,'IDs',4)")
            Database.Scalar(Db, "INSERT INTO `genre` (`ID`,`name`) VALUES (7,'Hard Rock'),(8,'Dance')")
            Database.Scalar(Db, "INSERT INTO `history` (`date_played`,`song_type`,`id_subcat`,`id_genre`,`duration`,`artist`,`title`,`album`,`isrc`) VALUES " &
                            "('2026-03-02 10:00:00',0,21,7,245,'AC/DC','Hells Bells','Back In Black','AUAP08000046')," &
                            "('2026-03-03 10:00:00',0,21,7,245,'AC/DC','Hells Bells','Back In Black','AUAP08000046')," &
                            "('2026-03-20 10:00:00',0,22,8,200,'Pop Star','Hit','Charts','')," &
                            "('2026-04-05 10:00:00',0,21,7,317,'AC/DC','Shoot to Thrill','Back In Black','')," &
                            "('2026-04-06 10:00:00',1,41,0,12,'Jingle Co','Station ID','Jingles','')")
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If Window IsNot Nothing Then Window.Dispose()
            For Each f As String In Directory.GetFiles(Application.StartupPath, "settings_*.xml")
                If Not Kept.ContainsKey(f) Then File.Delete(f)
            Next
            For Each k In Kept
                File.WriteAllBytes(k.Key, k.Value)
            Next
            File.Delete(Path.Combine(Folder, "report.html"))
            File.Delete(Path.Combine(Folder, "report.csv"))
        End Sub

        Private Function Member(Of T)(name As String) As T
            Dim type As Type = GetType(Global.reports.FormReports)
            Dim p As PropertyInfo = type.GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
            Return CType(If(p IsNot Nothing, p.GetValue(Window), type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Window)), T)
        End Function

        ''' <summary>Opens the window; messages it shows are answered OK and counted.</summary>
        Private Function Open() As Integer
            Dim messages As Integer = 0
            Window = New Global.reports.FormReports()
            Using New ModalAnswer(Sub(f)
                                      If f Is Window Then Return
                                      messages += 1
                                      ModalAnswer.Press(f, "OK")
                                  End Sub)
                Window.Show()
                For i As Integer = 1 To 20
                    Application.DoEvents()
                    Threading.Thread.Sleep(20)
                Next
            End Using
            Return messages
        End Function

        Private Function Items(combo As String) As String()
            Return Member(Of ComboBox)(combo).Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray()
        End Function

        Private Sub Choose(combo As String, item As String)
            Member(Of ComboBox)(combo).SelectedIndex = Array.IndexOf(Items(combo), item)
        End Sub

        ''' <summary>The report's table rows (after the header), cells joined by "|".</summary>
        Private Function Rows() As String()
            Dim html As String = File.ReadAllText(Path.Combine(Folder, "report.html"))
            Return Text.RegularExpressions.Regex.Matches(html, "<tr>(.*?)</tr>", Text.RegularExpressions.RegexOptions.Singleline).Cast(Of Text.RegularExpressions.Match).Skip(1).
                Select(Function(m) String.Join("|", Text.RegularExpressions.Regex.Matches(m.Groups(1).Value, "<td[^>]*>(?:<div[^>]*>)?(.*?)(?:</div>)?</td>").Cast(Of Text.RegularExpressions.Match).Select(Function(c) c.Groups(1).Value))).ToArray()
        End Function

        <Fact>
        Public Sub Load_FillsCategoriesAndGenres()
            Assert.Equal(0, Open())
            Assert.Equal(12, Items("cbCategory").Length)
            Assert.Equal({"Any Category", "Music 1"}, Items("cbCategory").Take(2))
            Assert.Equal({"Any Genre", "Dance", "Hard Rock"}, Items("cbGenre"))
            Assert.Equal({"Any Subcategory"}, Items("cbSubcategory"))
            Assert.Equal({"Any Track Type", "HTML (Hypertext Markup Language)", "By Week"}, {"cbsType", "cbOutFormat", "cbPeriod"}.Select(Function(c) Member(Of ComboBox)(c).Text))
        End Sub

        <Fact>
        Public Sub Load_WithTheServerDown_SaysSoAndCloses()
            garraVan.Settings.Item("settings_database", "DbServer") = "127.0.0.1:1"
            Assert.Equal(2, Open())
            Assert.False(Window.Visible)
        End Sub

        <Fact>
        Public Sub Category_ListsItsSubcategories()
            Open()
            Choose("cbCategory", "Music 1")
            Assert.Equal({"Any Subcategory", "Pop", "Rock"}, Items("cbSubcategory"))
            Choose("cbCategory", "Any Category")
            Assert.Equal({"Any Subcategory"}, Items("cbSubcategory"))
        End Sub

        <Fact>
        Public Sub Generate_Chronological_AppliesDateTypeCategoryAndGenre()
            Open()
            Member(Of CheckBox)("ckISRC").Checked = True
            Member(Of Button)("bGenerate").PerformClick()
            Assert.Equal(5, Rows().Length)
            Assert.Equal("Hells Bells|00:04:05|AUAP08000046", String.Join("|", Rows()(0).Split("|"c).Skip(2)))
            Dim start As DateTimePicker = Member(Of DateTimePicker)("dpStart")
            start.Value = New Date(2026, 3, 3)
            start.Checked = True
            Choose("cbsType", "Music")
            Choose("cbCategory", "Music 1")
            Choose("cbSubcategory", "Rock")
            Choose("cbGenre", "Hard Rock")
            Member(Of Button)("bGenerate").PerformClick()
            Assert.Equal({"Hells Bells", "Shoot to Thrill"}, Rows().Select(Function(r) r.Split("|"c)(2)))
            Assert.Contains("Shoot to Thrill", Member(Of WebBrowserStandIn.WebBrowser)("webPreview").DocumentText)
        End Sub

        <Fact>
        Public Sub Generate_CountByMonth_CountsPlaysPerTitle()
            Open()
            Member(Of RadioButton)("rdPlays").Checked = True
            Assert.True(Member(Of ComboBox)("cbPeriod").Enabled)
            Choose("cbPeriod", "By Month")
            Choose("cbCategory", "Music 1")
            Member(Of Button)("bGenerate").PerformClick()
            Assert.Equal({"3|1|Pop Star|Hit|00:03:20", "3|2|AC/DC|Hells Bells|00:04:05", "4|1|AC/DC|Shoot to Thrill|00:05:17"}, Rows().OrderBy(Function(r) r))
            Assert.Contains("<div align='center' class='head_style'>Month</div>", File.ReadAllText(Path.Combine(Folder, "report.html")))
        End Sub

        <Fact>
        Public Sub Generate_Csv_WritesHeaderAndRows()
            Open()
            Choose("cbOutFormat", "CSV (Comma Separated Values)")
            Choose("cbsType", "Jingle")
            Member(Of Button)("bGenerate").PerformClick()
            Assert.Equal({"Date/Time Played;Artist;Title;Duration;", New Date(2026, 4, 6, 10, 0, 0).ToString & ";Jingle Co;Station ID;00:00:12;", "", ""},
                         File.ReadAllText(Path.Combine(Folder, "report.csv")).Split({Environment.NewLine}, StringSplitOptions.None))
        End Sub

        <Fact>
        Public Sub Generate_Csv_QuotesAFieldHoldingTheSeparator()
            Database.Scalar(Db, "INSERT INTO `history` (`date_played`,`song_type`,`id_subcat`,`id_genre`,`duration`,`artist`,`title`) VALUES ('2026-04-07 10:00:00',1,41,0,5,'Jingle Co','Hello; World')")
            Open()
            Choose("cbOutFormat", "CSV (Comma Separated Values)")
            Choose("cbsType", "Jingle")
            Member(Of Button)("bGenerate").PerformClick()
            Assert.Contains(";Jingle Co;""Hello; World"";00:00:05;", File.ReadAllText(Path.Combine(Folder, "report.csv")))
        End Sub

        <Fact>
        Public Sub Save_CopiesTheLastReport_AndCancelCloses()
            Open()
            Member(Of Button)("bGenerate").PerformClick()
            Dim target As String = Path.Combine(Path.GetTempPath(), "reports-" & Guid.NewGuid().ToString("N") & ".html")
            Try
                Using New ModalAnswer(Sub(f) ModalAnswer.Accept(f, target))
                    Member(Of Button)("bSave").PerformClick()
                End Using
                Assert.Equal(File.ReadAllText(Path.Combine(Folder, "report.html")), File.ReadAllText(target))
            Finally
                File.Delete(target)
            End Try
            Member(Of Button)("bCancel").PerformClick()
            Assert.False(Window.Visible)
        End Sub

        <Fact>
        Public Sub ClearReports_DeletesRowsOlderThanMonthsOrDays_AfterOk()
            Database.Scalar(Db, "DELETE FROM `history`")
            Database.Scalar(Db, "INSERT INTO `history` (`ID`,`date_played`) VALUES (1, NOW() - INTERVAL 1 DAY),(2, NOW() - INTERVAL 3 MONTH + INTERVAL 1 DAY)," &
                            "(4, NOW() - INTERVAL 3 MONTH - INTERVAL 1 DAY),(8, NOW() - INTERVAL 8 MONTH)")
            Open()
            Dim box As TextBox = Member(Of TextBox)("txDeleteNumber")
            Dim typed = Function(c As Char)
                            Dim e As New KeyPressEventArgs(c)
                            GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {e})
                            Return e.Handled
                        End Function
            Assert.Equal({True, False}, {typed("a"c), typed("3"c)})
            box.Text = "3"
            Assert.Equal("Months", Member(Of ComboBox)("cbDays").Text)
            Dim clear = Sub(answer As String)
                            Using New ModalAnswer(Sub(f) ModalAnswer.Press(f, answer))
                                Member(Of Button)("bClearReports").PerformClick()
                            End Using
                        End Sub
            clear("Cancel")
            Assert.Equal(15, Database.Scalar(Db, "SELECT SUM(`ID`) FROM `history`"))
            clear("OK")
            Assert.Equal(3, Database.Scalar(Db, "SELECT SUM(`ID`) FROM `history`"))
            Choose("cbDays", "Days")
            box.Text = "2"
            clear("OK")
            Assert.Equal(1, Database.Scalar(Db, "SELECT SUM(`ID`) FROM `history`"))
        End Sub

    End Class

End Namespace
