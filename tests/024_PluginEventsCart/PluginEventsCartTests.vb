Imports System.IO
Imports garraVan
Imports garraVan.Evritec.Forms.Controls
Imports Xunit
Imports Tests.Tests.Common

Namespace Tests.PluginEventsCart

    ''' <summary>
    ''' The manual events buttons as the program shows them: the plug-in's LoadGUI grid in a window,
    ''' filled from the database's events categories and manual events (type 3).
    ''' </summary>
    Public Class PluginEventsCartTests
        Implements IDisposable

        Private Const Db As String = "dornelio_eventscart"
        Private Shared News, Jingles, NewsOn, NewsOff, Morning As Integer
        Private ReadOnly Host As New FakeHost
        Private ReadOnly Plugin As IPlugin
        Private ReadOnly Grid As UserControl
        Private ReadOnly Window As New Form With {.Size = New Size(640, 480)}

        Public Sub New()
            If News = 0 Then
                Directory.CreateDirectory(Path.Combine(Application.StartupPath, "Plugins"))
                Database.Fresh(Db)
                Jingles = AddCategory("Jingles")
                News = AddCategory("News")
                NewsOn = AddEvent("News on", News, 3)
                NewsOff = AddEvent("News off", News, 3)
                AddEvent("News at nine", News, 1)
                Morning = AddEvent("Morning", Jingles, 3)
            End If
            Host.SaveSetting("PluginEventsCart", "Columns", "2")
            Host.SaveSetting("PluginEventsCart", "Rows", "2")
            Host.SaveSetting("PluginEventsCart", "PluginZone", "2")
            Host.SaveSetting("PluginEventsCart", "SeparateWindow", "False")
            Host.SaveSetting("PluginEventsCart", "DefaultCartID", News.ToString)
            Plugin = CType(Activator.CreateInstance(GetType(Plugin_EventsCart.PluginClass)), IPlugin)
            Plugin.Initialize(Host)
            Grid = Plugin.LoadGUI()
            Grid.Dock = DockStyle.Fill
            Window.Controls.Add(Grid)
            Window.Show()
            Refresh()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Window.Controls.Remove(Grid)
            Window.Dispose()
        End Sub

        Private Shared Function AddCategory(name As String) As Integer
            Database.Scalar(Db, "INSERT INTO `events_categories` SET `name`='" & name & "'")
            Return CInt(Database.Scalar(Db, "SELECT MAX(`ID`) FROM `events_categories`"))
        End Function

        Private Shared Function AddEvent(name As String, cat As Integer, type As Integer) As Integer
            Database.Scalar(Db, "INSERT INTO `events` SET `name`='" & name & "', `catID`=" & cat & ", `type`=" & type & ", `data`='PlayPlaylist'")
            Return CInt(Database.Scalar(Db, "SELECT MAX(`ID`) FROM `events`"))
        End Function

        Private Sub Refresh()
            ModalAnswer.Find(Of HoverGradientButton)(Grid, "butRefresh").PerformClick()
            Application.DoEvents()
        End Sub

        Private Function Buttons() As List(Of HoverGradientButton)
            Return ModalAnswer.Find(Of TableLayoutPanel)(Grid, "CartsPanel").Controls.Cast(Of Control).OrderBy(Function(c) CInt(c.Tag)).Select(Function(c) ModalAnswer.Find(Of HoverGradientButton)(c, "butPlay")).ToList()
        End Function

        Private Function Category() As ComboBox
            Return ModalAnswer.Find(Of ComboBox)(Grid, "cbEventsCategory")
        End Function

        <Fact>
        Public Sub Grid_TheKeptCategoryFillsButtonsWithItsManualEventsByName()
            Assert.Equal("News", Category().Text)
            Assert.Equal({"News off", "News on", "3", "4"}, Buttons().Select(Function(b) b.Text))

            Category().SelectedIndex = Category().FindStringExact("Jingles")
            Assert.Equal({"Morning", "2", "3", "4"}, Buttons().Select(Function(b) b.Text))
            Assert.Equal(Jingles.ToString, Host.GetSetting("PluginEventsCart", "DefaultCartID"))
        End Sub

        <Fact>
        Public Sub RunEvent_ButtonRunsItsEvent_AnEmptyButtonNothing()
            Buttons()(1).PerformClick()
            Buttons()(2).PerformClick()
            Assert.Equal({"RunEvent " & NewsOn}, Host.Calls)
        End Sub

        <Fact>
        Public Sub Refresh_ShowsEventsAddedSince()
            Dim added As Integer = AddEvent("News extra", News, 3)
            Try
                Refresh()
                Assert.Equal("News extra", Buttons()(0).Text)
            Finally
                Database.Scalar(Db, "DELETE FROM `events` WHERE `ID`=" & added)
            End Try
        End Sub

        <Fact>
        Public Sub ColourSchemeChange_RepaintsTheGrid()
            Dim before As Integer = Vars.ColorScheme.Lists.ColorBackLists
            Vars.ColorScheme.Lists.ColorBackLists = Color.DarkBlue.ToArgb
            Try
                Plugin.StateChanged(Features.UserSkinChanged, Nothing)
                Assert.Equal(Color.DarkBlue.ToArgb, Category().BackColor.ToArgb)
            Finally
                Vars.ColorScheme.Lists.ColorBackLists = before
            End Try
        End Sub

        <Fact>
        Public Sub SeparateWindow_HidesOnClose_TrayClickShowsIt()
            Host.SaveSetting("PluginEventsCart", "SeparateWindow", "True")
            Dim separate As IPlugin = CType(Activator.CreateInstance(GetType(Plugin_EventsCart.PluginClass)), IPlugin)
            separate.Initialize(Host)
            Dim own As Plugin_EventsCart.FormWinCarts = CType(Grid.FindForm(), Plugin_EventsCart.FormWinCarts)
            Try
                Assert.Null(separate.LoadGUI())
                own.Close()
                Assert.False(own.Visible)
                own.NotifyIcon1MouseClick(own, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                Assert.True(own.Visible)
            Finally
                own.Controls.Remove(Grid)
                own.Dispose()
            End Try
        End Sub

        <Fact>
        Public Sub Options_OK_SavesReloadsTheZoneAndRebuildsTheGrid()
            Using New ModalAnswer(Sub(f)
                                      ModalAnswer.Find(Of NumericUpDown)(f, "nmZone").Value = 3
                                      ModalAnswer.Find(Of NumericUpDown)(f, "nmColumns").Value = 3
                                      ModalAnswer.Find(Of NumericUpDown)(f, "nmRows").Value = 1
                                      ModalAnswer.Find(Of Button)(f, "butOK").PerformClick()
                                  End Sub)
                Plugin.ShowConfig()
                Dim until As Date = Now.AddSeconds(5)
                While Buttons().Count <> 3 AndAlso Now < until
                    Application.DoEvents()
                End While
            End Using
            Assert.Equal({"News off", "News on", "3"}, Buttons().Select(Function(b) b.Text))
            Assert.Equal({"ReloadZones True"}, Host.Calls)
            Assert.Equal("3", Host.GetSetting("PluginEventsCart", "PluginZone"))
            Assert.Equal(3, Plugin.PluginZone)
        End Sub

    End Class

End Namespace
