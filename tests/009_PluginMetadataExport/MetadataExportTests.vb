Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports garraVan
Imports Tests.Tests.Common
Imports Xunit

Namespace Tests.PluginMetadataExport

    ''' <summary>The metadata-export plug-in: its window, lists and saved files, and what it sends.</summary>
    Public Class MetadataExportTests
        Implements IDisposable

        Private Const SettingsFile As String = "PluginMetadataExport"
        Private ReadOnly host As New FakeHost
        ' The plug-in keeps its lists in its Var.PluginLocation & "Plugins\": a temporary folder here.
        Private ReadOnly location As String = Path.Combine(Path.GetTempPath(), "t009_" & Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar
        Private ReadOnly plugins As String = location & "Plugins"
        Private ReadOnly template As String = Path.Combine(Path.GetTempPath(), "t009_" & Guid.NewGuid().ToString("N") & ".txt")
        Private ReadOnly target As String = Path.Combine(Path.GetTempPath(), "t009_" & Guid.NewGuid().ToString("N") & ".txt")
        Private form As Form
        Private plugin As IPlugin

        Public Sub New()
            GetType(Plugin_MetadataExport.PluginClass).Assembly.GetType("Plugin_MetadataExport.Var").GetField("PluginLocation", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).SetValue(Nothing, location)
            Directory.CreateDirectory(plugins)
            Directory.CreateDirectory(Path.Combine(Application.StartupPath, "Plugins"))
            ' The type names come from the program's TrackTypes language file.
            Dim lang As String = Path.Combine(Application.StartupPath, "Languages", Vars.AppplicationLanguage)
            Directory.CreateDirectory(lang)
            Dim names As New Data.DataSet()
            names.Tables.Add("Settings").Columns.Add("key")
            names.Tables(0).Columns.Add("Value")
            For Each name In [Enum].GetNames(GetType(Tracks.TrackTypes))
                names.Tables(0).Rows.Add(name, name)
            Next
            names.WriteXml(Path.Combine(lang, "TrackTypes.xml"))
            File.WriteAllText(template, "$artist$ - $title$")
            host.SaveSetting(SettingsFile, "TypesToExport", "0;2;")
            host.SaveSetting(SettingsFile, "CustomTitle", "")
            host.SaveSetting(SettingsFile, "Export2File", "False")
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            form?.Close()
            File.Delete(template)
            File.Delete(target)
            Directory.Delete(location, True)
        End Sub

        ''' <summary>Loads the plug-in as the host does and opens its window (ShowMain).</summary>
        Private Function Open() As Form
            form?.Close()
            plugin = New Plugin_MetadataExport.PluginClass()
            plugin.Initialize(host)
            plugin.ShowMain()
            form = Application.OpenForms.Cast(Of Form).Last()
            Return form
        End Function

        Private Function Ctl(Of T As Control)(name As String) As T
            Return CType(form.Controls.Find(name, True)(0), T)
        End Function

        ''' <summary>Brings the button's tab to the front, as the user does, and clicks it.</summary>
        Private Sub Click(name As String)
            Dim b = Ctl(Of Button)(name)
            Front(b)
            b.PerformClick()
        End Sub

        Private Shared Sub Front(c As Control)
            Dim page As Control = c.Parent
            While page IsNot Nothing AndAlso TypeOf page IsNot TabPage
                page = page.Parent
            End While
            If page IsNot Nothing Then CType(page.Parent, TabControl).SelectedTab = CType(page, TabPage)
        End Sub

        Private Shared Sub SelectRow(grid As DataGridView, row As Integer)
            Front(grid)
            grid.ClearSelection()
            grid.Rows(row).Selected = True
        End Sub

        Private Shared Sub DoubleClickRow(grid As DataGridView, row As Integer)
            SelectRow(grid, row)
            GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(0, row)})
        End Sub

        Private Function Cells(grid As String) As String()
            Return Ctl(Of DataGridView)(grid).Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)))).ToArray()
        End Function

        <Fact>
        Public Sub Load_FillsTabsFromSettings_StreamServerTabLocked()
            host.SaveSetting(SettingsFile, "CustomTitle", "On Air")
            host.SaveSetting(SettingsFile, "TargetPath", target)
            Open()
            Assert.Equal("On Air", Ctl(Of TextBox)("txCustomTitle").Text)
            Assert.Equal(target, Ctl(Of TextBox)("txPath").Text)
            Assert.Equal({0, 2}, Ctl(Of CheckedListBox)("ckTrackTypes").CheckedIndices.Cast(Of Integer).ToArray())
            Assert.False(Ctl(Of TabPage)("TabStreamServer").Enabled)
        End Sub

        <Fact>
        Public Sub TitleNow_SetsHostTitle()
            Open()
            Ctl(Of TextBox)("txCustomTitle").Text = "Live"
            Click("butUpdateCustomTitle")
            Assert.Equal("Live", host.titleMain)
            Ctl(Of TextBox)("txCustomTitle").Text = ""
            Click("butUpdateCustomTitle")
            Assert.Null(host.titleMain)
        End Sub

        <Fact>
        Public Sub Export_TracksOfCheckedTypesAndTheTitleGoToFileAndNetwork()
            Using udp As New UdpClient(New IPEndPoint(IPAddress.Loopback, 0))
                udp.Client.ReceiveTimeout = 5000
                Dim from As IPEndPoint = Nothing
                Open()
                Ctl(Of CheckBox)("ckFile").Checked = True
                Ctl(Of TextBox)("txPath").Text = target
                Ctl(Of TextBox)("txFileTemplate").Text = template
                Ctl(Of TextBox)("txNetIp").Text = "127.0.0.1"
                Ctl(Of NumericUpDown)("nmNetPort").Value = CType(udp.Client.LocalEndPoint, IPEndPoint).Port
                Ctl(Of TextBox)("txNetTemplate").Text = template
                Ctl(Of CheckBox)("ckNetEnable").Checked = True
                Click("butAddNetwork")
                Ctl(Of CheckBox)("ckActivateNetworkExport").Checked = True
                Click("butSave")

                For Each t In {Tracks.TrackTypes.Music, Tracks.TrackTypes.Jingle}
                    Dim track As New TrackPlayer()
                    track.TrackData.Artist = "Ann" : track.TrackData.Title = t.ToString : track.TrackData.TrackType = t
                    plugin.TrackChanged(track)
                Next
                Assert.Equal("Ann - Music", File.ReadAllText(target))
                Assert.Equal("Ann - Music", Text.Encoding.Default.GetString(udp.Receive(from)))

                plugin.ShowMain()
                form = Application.OpenForms.Cast(Of Form).Last()
                Ctl(Of TextBox)("txCustomTitle").Text = "Live"
                Click("butUpdateCustomTitle")
                Assert.Equal("Live", File.ReadAllText(target))
                Assert.Equal("Live", Text.Encoding.Default.GetString(udp.Receive(from)))
                ' A cleared title resends the last track sent.
                Ctl(Of TextBox)("txCustomTitle").Text = ""
                Click("butUpdateCustomTitle")
                Assert.Equal("Ann - Music", Text.Encoding.Default.GetString(udp.Receive(from)))
            End Using
        End Sub

        <Fact>
        Public Sub WebList_AddEditSave()
            Open()
            Ctl(Of CheckBox)("ckWeb").Checked = True
            Ctl(Of TextBox)("txTarget").Text = "http://127.0.0.1/a"
            Click("butWebAdd")
            Ctl(Of TextBox)("txTarget").Text = "http://127.0.0.1/b"
            Ctl(Of ComboBox)("cbWebMethod").SelectedIndex = 1
            Click("butWebAdd")
            Assert.Equal({"http://127.0.0.1/a|||POST|True", "http://127.0.0.1/b|||GET|True"}, Cells("dtWeb"))

            DoubleClickRow(Ctl(Of DataGridView)("dtWeb"), 1)
            Assert.Equal("http://127.0.0.1/b", Ctl(Of TextBox)("txTarget").Text)
            Assert.True(Ctl(Of Button)("butWebSave").Enabled)
            Assert.False(Ctl(Of Button)("butWebAdd").Enabled)
            Ctl(Of TextBox)("txTarget").Text = "http://127.0.0.1/c"
            Click("butWebSave")
            Assert.Equal("http://127.0.0.1/c", Cells("dtWeb")(1).Split("|"c)(0))
            Assert.Equal(2, Cells("dtWeb").Length)

            ' Three at most; Remove asks first.
            Using answer As New ModalAnswer(Sub(d) ModalAnswer.Press(d, "OK", "Yes"))
                For Each url In {"http://127.0.0.1/d", "http://127.0.0.1/e"}
                    Ctl(Of TextBox)("txTarget").Text = url
                    Click("butWebAdd")
                Next
                Assert.Equal({"Free Version Limitation"}, answer.Titles)
                Assert.Equal(3, Cells("dtWeb").Length)
                SelectRow(Ctl(Of DataGridView)("dtWeb"), 0)
                Click("butWebRemove")
            End Using
            Assert.Equal({"http://127.0.0.1/c", "http://127.0.0.1/d"}, Cells("dtWeb").Select(Function(r) r.Split("|"c)(0)).ToArray())
        End Sub

        <Fact>
        Public Sub WebList_GridLockedWhileAnEntryIsEdited()
            Open()
            For Each url In {"http://127.0.0.1/a", "http://127.0.0.1/b"}
                Ctl(Of TextBox)("txTarget").Text = url
                Click("butWebAdd")
            Next
            DoubleClickRow(Ctl(Of DataGridView)("dtWeb"), 1)
            ' Save writes to the selected row, so no other row can be picked until it is done.
            Assert.False(Ctl(Of DataGridView)("dtWeb").Enabled)
            Ctl(Of TextBox)("txTarget").Text = "http://127.0.0.1/c"
            Click("butWebSave")
            Assert.True(Ctl(Of DataGridView)("dtWeb").Enabled)
            Assert.Equal({"http://127.0.0.1/a", "http://127.0.0.1/c"}, Cells("dtWeb").Select(Function(r) r.Split("|"c)(0)).ToArray())
        End Sub

        <Fact>
        Public Sub FileTab_TargetAndTemplatePickedInDialogs()
            Open()
            Dim picked As String = Path.Combine(Path.GetTempPath(), "t009_" & Guid.NewGuid().ToString("N") & ".txt")
            Using New ModalAnswer(Sub(d) ModalAnswer.Accept(d, picked))
                Click("butTarget")
            End Using
            File.WriteAllText(picked, "")
            Using New ModalAnswer(Sub(d) ModalAnswer.Accept(d, picked))
                Click("butOpenFileTemplate")
            End Using
            Assert.Equal(picked, Ctl(Of TextBox)("txPath").Text)
            Assert.Equal(picked, Ctl(Of TextBox)("txFileTemplate").Text)
            File.Delete(picked)
        End Sub

        <Fact>
        Public Sub Save_FileTargetThatCannotBeMadeIsReportedAndNotSaved()
            Open()
            Dim missing As String = Path.Combine(location, "missing", "now.txt")
            Ctl(Of CheckBox)("ckFile").Checked = True
            Ctl(Of TextBox)("txPath").Text = missing
            Using answer As New ModalAnswer(Sub(d) ModalAnswer.Press(d, "OK"))
                Click("butSave")
                Assert.Equal({"Error"}, answer.Titles)
            End Using
            Assert.True(form.Visible)
            Assert.NotEqual(missing, host.GetSetting(SettingsFile, "TargetPath"))
        End Sub

        <Fact>
        Public Sub NetworkList_AddEditSave()
            Open()
            Ctl(Of CheckBox)("ckNetEnable").Checked = True
            Ctl(Of TextBox)("txNetIp").Text = "127.0.0.1"
            Ctl(Of NumericUpDown)("nmNetPort").Value = 9000
            Ctl(Of TextBox)("txNetTemplate").Text = template
            Click("butAddNetwork")
            Assert.Equal({template & "|UDP-IP|127.0.0.1|9000|True"}, Cells("dtNetwork"))

            SelectRow(Ctl(Of DataGridView)("dtNetwork"), 0)
            Click("butEditNetwork")
            Assert.Equal(9000D, Ctl(Of NumericUpDown)("nmNetPort").Value)
            Ctl(Of ComboBox)("cbNetProtocol").SelectedIndex = 1
            Click("butSaveNetwork")
            Assert.Equal({template & "|TCP-IP|127.0.0.1|9000|True"}, Cells("dtNetwork"))
        End Sub

        <Fact>
        Public Sub SerialList_AddEditSaveWithItsSaveButton()
            Open()
            Dim ports = Ctl(Of ComboBox)("cbSerial")
            Assert.NotEmpty(ports.Items)
            ports.Items.AddRange({"COM3", "COM4"})
            ports.SelectedItem = "COM3"
            Ctl(Of TextBox)("txSerialTemplatePath").Text = template
            Click("ButAddSerial")
            Assert.Equal({"COM3|" & template & "|False"}, Cells("DTSerial"))
            Assert.False(Ctl(Of Button)("ButSaveSerial").Enabled)

            DoubleClickRow(Ctl(Of DataGridView)("DTSerial"), 0)
            Assert.True(Ctl(Of Button)("ButSaveSerial").Enabled)
            Assert.False(Ctl(Of DataGridView)("DTSerial").Enabled)
            Assert.Equal(template, Ctl(Of TextBox)("txSerialTemplatePath").Text)
            ports.SelectedItem = "COM4"
            Ctl(Of CheckBox)("ckEnableSerial").Checked = True
            Click("ButSaveSerial")
            Assert.Equal({"COM4|" & template & "|True"}, Cells("DTSerial"))
            Assert.True(Ctl(Of DataGridView)("DTSerial").Enabled)
            Assert.False(Ctl(Of Button)("ButSaveSerial").Enabled)
        End Sub

        <Fact>
        Public Sub Filters_SelectAllAndNone()
            Open()
            Dim types = Ctl(Of CheckedListBox)("ckTrackTypes")
            Assert.Equal([Enum].GetValues(GetType(Tracks.TrackTypes)).Length, types.Items.Count)
            types.ContextMenuStrip.Items("SelectAllToolStripMenuItem").PerformClick()
            Assert.Equal(types.Items.Count, types.CheckedIndices.Count)
            types.ContextMenuStrip.Items("SelectNoneToolStripMenuItem").PerformClick()
            Assert.Equal(0, types.CheckedIndices.Count)
        End Sub

        <Fact>
        Public Sub Save_WritesSettingsAndLists_InitializeReadsThemBack()
            Open()
            Ctl(Of TextBox)("txTarget").Text = "http://127.0.0.1/w"
            Click("butWebAdd")
            Ctl(Of TextBox)("txNetIp").Text = "127.0.0.1"
            Ctl(Of TextBox)("txNetTemplate").Text = template
            Click("butAddNetwork")
            Ctl(Of ComboBox)("cbSerial").Items.Add("COM5")
            Ctl(Of ComboBox)("cbSerial").SelectedItem = "COM5"
            Ctl(Of TextBox)("txSerialTemplatePath").Text = template
            Click("ButAddSerial")
            Ctl(Of CheckedListBox)("ckTrackTypes").SetItemChecked(5, True)
            Ctl(Of TextBox)("txCustomTitle").Text = "Kept"
            Click("butSave")

            Assert.False(form.Visible)
            Assert.Equal("0;2;5;", host.GetSetting(SettingsFile, "TypesToExport"))
            Assert.True(File.Exists(plugins & "\Plugin_MetadataExport_web_items.xml"))

            Open()
            Assert.Equal("Kept", Ctl(Of TextBox)("txCustomTitle").Text)
            Assert.Single(Cells("dtWeb"))
            Assert.Single(Cells("dtNetwork"))
            Assert.Equal("COM5", Cells("DTSerial")(0).Split("|"c)(0))
            Assert.Equal({0, 2, 5}, Ctl(Of CheckedListBox)("ckTrackTypes").CheckedIndices.Cast(Of Integer).ToArray())
        End Sub

    End Class

End Namespace
