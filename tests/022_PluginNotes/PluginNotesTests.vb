Imports System.IO
Imports garraVan
Imports Xunit
Imports Tests.Tests.Common

Namespace Tests.PluginNotes

    ''' <summary>The notes panel as the program shows it: the plug-in's LoadGUI control in a window.</summary>
    Public Class PluginNotesTests
        Implements IDisposable

        Private ReadOnly Host As New FakeHost
        Private ReadOnly Plugin As IPlugin
        Private ReadOnly Panel As UserControl
        Private ReadOnly Window As New Form
        Private ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "notes_" & Guid.NewGuid.ToString("N"))

        Public Sub New()
            Directory.CreateDirectory(Dir)
            Directory.CreateDirectory(Path.Combine(Application.StartupPath, "Plugins"))
            Host.SaveSetting("PluginNotes", "LatestPath", Path.Combine(Dir, "last.rtf"))
            Plugin = CType(Activator.CreateInstance(GetType(Plugin_Notes.PluginClass)), IPlugin)
            Plugin.Initialize(Host)
            Panel = Plugin.LoadGUI()
            Panel.Dock = DockStyle.Fill
            Window.Controls.Add(Panel)
            Window.Show()
            Application.DoEvents()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Window.Dispose()
            Directory.Delete(Dir, True)
        End Sub

        Private ReadOnly Property Doc As RichTextBox
            Get
                Return ModalAnswer.Find(Of RichTextBox)(Panel, "doc")
            End Get
        End Property

        Private Function Tool(name As String) As ToolStripItem
            Return ModalAnswer.Find(Of ToolStrip)(Panel, "ToolStrip1").Items(name)
        End Function

        Private Sub Click(name As String, Optional answer As Action(Of Form) = Nothing)
            Using New ModalAnswer(If(answer, Sub(f) ModalAnswer.Accept(f)))
                Tool(name).PerformClick()
            End Using
        End Sub

        <Fact>
        Public Sub LoadGUI_ListsFontsAndStartsInArial12()
            Assert.NotEmpty(CType(Tool("tsFontName"), ToolStripComboBox).Items)
            Assert.Equal("12", CType(Tool("tsFontSize"), ToolStripComboBox).SelectedItem)
            Assert.Equal(New Font("Arial", 12).Name, Doc.SelectionFont.Name)
            Assert.Equal(12.0F, Doc.SelectionFont.Size)
        End Sub

        <Fact>
        Public Sub ReloadLanguage_ReadsTooltipsFromLanguageFile()
            Dim lang As String = Path.Combine(Application.StartupPath, "Languages", Vars.AppplicationLanguage)
            Directory.CreateDirectory(lang)
            Dim file As String = Path.Combine(lang, "PluginNotes.xml")
            IO.File.WriteAllText(file, "<NewDataSet><Settings><key>tsOpen</key><Value>Open a note</Value></Settings></NewDataSet>")
            Try
                Plugin.ReloadLanguage()
                Assert.Equal("Open a note", Tool("tsOpen").ToolTipText)
            Finally
                IO.File.Delete(file)
            End Try
        End Sub

        <Fact>
        Public Sub New_ClearsTheDocument()
            Doc.Text = "draft"
            Click("tlStripNew")
            Assert.Equal("", Doc.Text)
            Assert.False(Tool("tsUndo").Enabled)
        End Sub

        <Fact>
        Public Sub Open_ReadsRtfAndText_ThenSaveWritesOverTheOpenedFile()
            ' An upper-case extension is rich text too.
            Dim rtf As String = Path.Combine(Dir, "a.RTF")
            Dim txt As String = Path.Combine(Dir, "b.txt")
            Using r As New RichTextBox With {.Text = "rich note"}
                r.SaveFile(rtf, RichTextBoxStreamType.RichText)
            End Using
            IO.File.WriteAllText(txt, "plain note")

            Click("tsOpen", Sub(f) ModalAnswer.Accept(f, txt))
            Assert.Equal("plain note", Doc.Text)
            Click("tsOpen", Sub(f) ModalAnswer.Accept(f, rtf))
            Assert.Equal("rich note", Doc.Text.TrimEnd())
            Assert.Equal(rtf, Host.GetSetting("PluginNotes", "LatestPath"))

            Doc.Text = "changed note"
            Dim windows As New ModalAnswer(Sub(f) ModalAnswer.Accept(f))
            Using windows
                Tool("tsSave").PerformClick()
            End Using
            Assert.Equal({"Saved"}, windows.Titles)
            Assert.StartsWith("{\rtf", IO.File.ReadAllText(rtf))
            Assert.Contains("changed note", IO.File.ReadAllText(rtf))
        End Sub

        <Fact>
        Public Sub SaveAfterSaveAs_WritesTheNewFileAndKeepsTheOpenedOne()
            Dim opened As String = Path.Combine(Dir, "a.rtf")
            Dim copy As String = Path.Combine(Dir, "copy.rtf")
            Using r As New RichTextBox With {.Text = "first"}
                r.SaveFile(opened, RichTextBoxStreamType.RichText)
            End Using
            Click("tsOpen", Sub(f) ModalAnswer.Accept(f, opened))
            Click("butSaveAs", Sub(f) ModalAnswer.Accept(f, copy))
            Doc.Text = "second"
            Click("tsSave")
            Assert.Contains("first", IO.File.ReadAllText(opened))
            Assert.Contains("second", IO.File.ReadAllText(copy))
        End Sub

        <Fact>
        Public Sub Dialogs_StartInTheFolderOfTheLastFile()
            Dim txt As String = Path.Combine(Dir, "c.txt")
            IO.File.WriteAllText(txt, "x")
            Click("tsOpen", Sub(f) ModalAnswer.Accept(f, txt))
            Click("butSaveAs", Sub(f) ModalAnswer.Press(f, "Cancel"))
            Dim dialog = CType(Panel.GetType.GetField("_SaveFileDialog1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Panel), SaveFileDialog)
            Assert.Equal(Dir, dialog.InitialDirectory)
        End Sub

        <Fact>
        Public Sub SaveAs_WritesRtfUnderTheChosenName()
            Dim target As String = Path.Combine(Dir, "new.rtf")
            Doc.Text = "save me"
            Click("butSaveAs", Sub(f) ModalAnswer.Accept(f, target))
            Assert.StartsWith("{\rtf", IO.File.ReadAllText(target))
            Assert.Contains("save me", IO.File.ReadAllText(target))
        End Sub

        <Fact>
        Public Sub NewDocument_SaveAsksForAName()
            Dim target As String = Path.Combine(Dir, "asked.rtf")
            Click("tlStripNew")
            Doc.Text = "fresh"
            Click("tsSave", Sub(f) ModalAnswer.Accept(f, target))
            Assert.Contains("fresh", IO.File.ReadAllText(target))
        End Sub

        <Fact>
        Public Sub Edit_UndoRedoCutPaste()
            Doc.SelectedText = "one"
            Assert.True(Tool("tsUndo").Enabled)
            Click("tsUndo")
            Assert.Equal("", Doc.Text)
            Click("tsRedo")
            Assert.Equal("one", Doc.Text)
            Doc.SelectAll()
            Click("tsCut")
            Assert.Equal("", Doc.Text)
            Click("tsPaste")
            Assert.Equal("one", Doc.Text)
        End Sub

        <Fact>
        Public Sub Format_StyleSizeAlignmentAndToolbarFollowsSelection()
            Doc.Text = "some words"
            Doc.Select(5, 5)
            Click("tsBold")
            Click("tsItalic")
            CType(Tool("tsFontSize"), ToolStripComboBox).SelectedItem = "20"
            Click("tsCenter")
            Doc.Select(6, 3)
            Assert.Equal(FontStyle.Bold Or FontStyle.Italic, Doc.SelectionFont.Style)
            Assert.Equal(20.0F, Doc.SelectionFont.Size)
            Assert.Equal(HorizontalAlignment.Center, Doc.SelectionAlignment)
            Click("tsBold")
            Assert.Equal(FontStyle.Italic, Doc.SelectionFont.Style)

            Doc.Select(1, 2)
            Assert.False(CType(Tool("tsItalic"), ToolStripButton).Checked)
            Doc.Select(7, 1)
            Assert.True(CType(Tool("tsItalic"), ToolStripButton).Checked)
            Assert.False(CType(Tool("tsBold"), ToolStripButton).Checked)
        End Sub

        <Fact>
        Public Sub SelectingTextInAnotherFont_KeepsItsSize()
            Dim other As String = CType(Tool("tsFontName"), ToolStripComboBox).Items.Cast(Of String).First(Function(n) n <> Doc.SelectionFont.Name)
            Doc.Text = "some words"
            Doc.Select(0, 4)
            Doc.SelectionFont = New Font(other, 20)
            Doc.Select(6, 3)
            Doc.Select(0, 4)
            Assert.Equal(other & " 20", Doc.SelectionFont?.Name & " " & Doc.SelectionFont?.Size)
            Assert.Equal(other, CType(Tool("tsFontName"), ToolStripComboBox).SelectedItem)
            Assert.Equal("20", CType(Tool("tsFontSize"), ToolStripComboBox).SelectedItem)
        End Sub

        <Fact>
        Public Sub BoldOverMixedSizes_ShowsNoMessage()
            Doc.Text = "some words"
            Doc.Select(0, 4)
            Doc.SelectionFont = New Font(Doc.SelectionFont.FontFamily, 20)
            Doc.Select(0, 10)
            Assert.Null(Doc.SelectionFont)
            Dim windows As New ModalAnswer(Sub(f) ModalAnswer.Accept(f))
            Using windows
                Tool("tsBold").PerformClick()
            End Using
            Assert.Empty(windows.Titles)
            Assert.True(Doc.SelectionFont.Bold)
        End Sub

        <Fact>
        Public Sub TwoEnters_ResetTheParagraph()
            Doc.Text = "title"
            Doc.SelectAll()
            Click("tsBold")
            Click("tsRight")
            Dim press = Panel.GetType.GetMethod("Doc_KeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            press.Invoke(Panel, {Doc, New KeyPressEventArgs(ControlChars.Cr)})
            Assert.Equal(HorizontalAlignment.Right, Doc.SelectionAlignment)
            press.Invoke(Panel, {Doc, New KeyPressEventArgs(ControlChars.Cr)})
            Assert.Equal(HorizontalAlignment.Left, Doc.SelectionAlignment)
            Assert.Equal(FontStyle.Regular, Doc.SelectionFont.Style)
            Doc.Select(0, 2)
            Doc.SelectionFont = New Font(Doc.SelectionFont.FontFamily, 20, FontStyle.Bold)
            Doc.Select(0, 5)
            Assert.Null(Doc.SelectionFont)
            press.Invoke(Panel, {Doc, New KeyPressEventArgs(ControlChars.Cr)})
            Assert.Equal(FontStyle.Regular, Doc.SelectionFont.Style)
        End Sub

        <Fact>
        Public Sub ShowConfig_SavesAChangedZoneAndReloadsZones()
            Using New ModalAnswer(Sub(f)
                                      ModalAnswer.Find(Of NumericUpDown)(f, "nmZone").Value = 5
                                      ModalAnswer.Press(f, "OK")
                                  End Sub)
                Plugin.ShowConfig()
            End Using
            Assert.Equal(5, Plugin.PluginZone)
            Assert.Equal("5", Host.GetSetting("PluginNotes", "PluginZone"))
            Assert.Contains("ReloadZones True", Host.Calls)

            Host.Calls.Clear()
            Using New ModalAnswer(Sub(f) ModalAnswer.Press(f, "OK"))
                Plugin.ShowConfig()
            End Using
            Assert.DoesNotContain("ReloadZones True", Host.Calls)
            Host.SaveSetting("PluginNotes", "PluginZone", "2")
        End Sub

    End Class

End Namespace
