Imports System.IO
Imports System.Reflection
Imports Xunit
Imports Tests.Tests.Common

Namespace Tests.DorneLioTranslator

    ''' <summary>
    ''' The translator window on a language file made here (table Settings, key/value, the format
    ''' garraVan's Lang reads) under the test folder's Languages\, driven through its menus and
    ''' buttons; file dialogs and message boxes are answered as a person would.
    ''' </summary>
    Public Class TranslatorTests
        Implements IDisposable

        Private Const Culture As String = "German (Germany)"
        Private ReadOnly Source As String = Path.Combine(Application.StartupPath, "Languages", "English (United States)", "TranslatorTest.xml")
        Private ReadOnly Target As String = Path.Combine(Application.StartupPath, "Languages", Culture, "TranslatorTest.xml")
        Private ReadOnly Window As New DorneLio_Translator.MainForm

        Public Sub New()
            Directory.CreateDirectory(Path.GetDirectoryName(Source))
            File.WriteAllText(Source, "<?xml version=""1.0"" standalone=""yes""?><NewDataSet>" &
                              "<Settings><key>Culture</key><value>en-US</value></Settings>" &
                              "<Settings><key>MainTitle</key><value>Track history</value></Settings>" &
                              "<Settings><key>butClose</key><value>Close</value></Settings></NewDataSet>")
            If File.Exists(Target) Then File.Delete(Target)
            Window.Show()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Window.Dispose()
            File.Delete(Source)
            If File.Exists(Target) Then File.Delete(Target)
            If Directory.Exists(Path.GetDirectoryName(Target)) AndAlso Not Directory.EnumerateFileSystemEntries(Path.GetDirectoryName(Target)).Any() Then Directory.Delete(Path.GetDirectoryName(Target))
        End Sub

        Private Function Member(Of T)(name As String) As T
            Dim p As PropertyInfo = GetType(DorneLio_Translator.MainForm).GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance)
            Return CType(If(p IsNot Nothing, p.GetValue(Window), GetType(DorneLio_Translator.MainForm).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Window)), T)
        End Function

        Private ReadOnly Property Grid As DataGridView
            Get
                Return Member(Of DataGridView)("dtTranslations")
            End Get
        End Property

        ''' <summary>Clicks a menu item; each dialog it opens gets the next answer (a path for a file dialog, a button text otherwise).</summary>
        Private Function Menu(name As String, ParamArray answers() As String) As List(Of String)
            Dim pending As New Queue(Of String)(answers)
            Using m As New ModalAnswer(Sub(d)
                                           Dim reply As String = pending.Dequeue()
                                           If reply.Contains(Path.DirectorySeparatorChar) Then ModalAnswer.Accept(d, reply) Else ModalAnswer.Press(d, reply)
                                       End Sub)
                Member(Of ToolStripMenuItem)(name).PerformClick()
                Application.DoEvents()
                Return m.Titles
            End Using
        End Function

        Private Sub ChooseCulture(englishName As String)
            Dim combo As ToolStripComboBox = Member(Of ToolStripComboBox)("cbLang")
            combo.SelectedIndex = combo.Items.Cast(Of Object).Select(Function(x) x.ToString).ToList().IndexOf(englishName)
        End Sub

        Private Function Column(index As Integer) As String()
            Return Grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) If(r.Cells(index).Value, "").ToString).ToArray()
        End Function

        <Fact>
        Public Sub Load_SelectsTheCurrentCulture_AndChoosingOneShowsItsCode()
            Assert.Equal(Threading.Thread.CurrentThread.CurrentCulture.EnglishName, Member(Of ToolStripComboBox)("cbLang").SelectedItem.ToString)
            ChooseCulture(Culture)
            Assert.Equal("de-DE", Member(Of TextBox)("txCulture").Text)
        End Sub

        <Fact>
        Public Sub Open_FillsKeysAndOriginals_AndTheChosenCultureCode()
            ChooseCulture(Culture)
            Menu("openToolStripMenuItem", Source)
            Assert.Equal({"1", "2", "3"}, Column(0))
            Assert.Equal({"Culture", "MainTitle", "butClose"}, Column(1))
            Assert.Equal({"en-US", "Track history", "Close"}, Column(2))
            Assert.Equal({"de-DE", "", ""}, Column(3))
        End Sub

        <Fact>
        Public Sub Open_WithASavedTranslation_ShowsItsValues_ButTheChosenCode()
            Directory.CreateDirectory(Path.GetDirectoryName(Target))
            File.WriteAllText(Target, "<?xml version=""1.0"" standalone=""yes""?><NewDataSet>" &
                              "<Settings><key>Culture</key><value>xx-XX</value></Settings>" &
                              "<Settings><key>MainTitle</key><value>Verlauf</value></Settings></NewDataSet>")
            ChooseCulture(Culture)
            Menu("openToolStripMenuItem", Source)
            Assert.Equal({"de-DE", "Verlauf", ""}, Column(3))
        End Sub

        <Fact>
        Public Sub SaveAs_WritesEveryKey_ForLangToRead_AndWarnsOfEmptyCells()
            ChooseCulture(Culture)
            Menu("openToolStripMenuItem", Source)
            Grid.Rows(1).Cells(3).Value = "Verlauf"
            Dim titles As List(Of String) = Menu("saveToolStripMenuItem", Target, "OK")
            Assert.Equal(2, titles.Count)
            Dim language As String = garraVan.Vars.AppplicationLanguage
            Try
                garraVan.Vars.AppplicationLanguage = Culture
                Assert.Equal("de-DE", garraVan.Lang.GetString("TranslatorTest", "Culture"))
                Assert.Equal("Verlauf", garraVan.Lang.GetString("TranslatorTest", "MainTitle"))
                Assert.Equal("none", garraVan.Lang.GetString("TranslatorTest", "butClose", "none"))
            Finally
                garraVan.Vars.AppplicationLanguage = language
            End Try
            Assert.Equal(3, XDocument.Load(Target).Root.Elements("Settings").Count)
        End Sub

        <Fact>
        Public Sub ComposerMode_UnlocksKeyAndOriginal_AndAddsAndDeletesRows()
            Menu("openToolStripMenuItem", Source)
            Dim add As Button = Member(Of Button)("button1"), delete As Button = Member(Of Button)("button2")
            Assert.True(Grid.Columns(1).ReadOnly)
            Assert.False(add.Enabled)
            Menu("menuComposerMode")
            Assert.False(Grid.Columns(1).ReadOnly)
            Assert.False(Grid.Columns(2).ReadOnly)
            add.PerformClick()
            Assert.Equal({"1", "2", "3", "4"}, Column(0))
            Grid.Rows(1).Selected = True
            delete.PerformClick()
            Assert.Equal({"Culture", "butClose", ""}, Column(1))
            Menu("menuComposerMode")
            Assert.True(Grid.Columns(2).ReadOnly)
            Assert.False(delete.Enabled)
        End Sub

        <Fact>
        Public Sub CopyFromOriginal_FillsTranslationsFromTheSecondRowOn()
            ChooseCulture(Culture)
            Menu("openToolStripMenuItem", Source)
            Member(Of Button)("button3").PerformClick()
            Assert.Equal({"de-DE", "Track history", "Close"}, Column(3))
        End Sub

        <Fact>
        Public Sub AlwaysOnTop_Toggles()
            Menu("alwaysOnTopToolStripMenuItem")
            Assert.True(Window.TopMost)
            Menu("alwaysOnTopToolStripMenuItem")
            Assert.False(Window.TopMost)
        End Sub

    End Class

End Namespace
