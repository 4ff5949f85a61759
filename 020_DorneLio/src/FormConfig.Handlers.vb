' Event handlers for the settings dialog. The save button copies each control's value into the
' shared Vars fields, sets MainForm.ReloadButtons, calls Settings.SaveSettings and closes the
' form, while cancel only closes it. Choosing a recording device refills the input-channel list
' from BASS. PluginsSetup fills the plugin list and five shortcut combos from MainForm.PluginList,
' and the plugin buttons index that same list by the list-box row, so both must keep one order.
' Several handlers write Vars or Settings at once (artwork, track types, single instance), so
' those changes stay even if the dialog is cancelled.
Imports System.IO
Imports Un4seen.Bass
Imports garraVan

Partial Public Class FormConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads each combo's SelectedItem without a check, so every combo needs a selection. A Nothing
    ''' item makes the cast or ToString throw before SaveSettings runs, leaving the Vars fields
    ''' assigned so far already changed. Settings are saved only after every field has been copied.
    ''' </summary>
    Private Sub BSaveGenSettingsClick(ByVal sender As Object, ByVal e As EventArgs) Handles bSaveGenSettings.Click
        'general settings section
        Vars.AppplicationLanguage = cbLanguage.SelectedItem.ToString()
        Vars.DateFormat = txDateFormat.Text
        Vars.ProgramPriority = cbProgramPriority.SelectedIndex
        Vars.SearchResult = CInt(nmSearchResults.Value)
        Vars.BASS_CONFIG_BUFFER = CInt(nmBuffer.Value)
        Vars.BASS_CONFIG_MIXER_BUFFER = CInt(nmMixerBuffer.Value)
        Vars.BASS_CONFIG_REC_BUFFER = CInt(nmInputBuffer.Value)
        Vars.LogActive = ckEnableErrorLog.Checked
        Vars.AlwaysOnTop = ckOnTop.Checked
        Vars.Minimize2Tray = ckMinimize.Checked
        'sound devices section
        Vars.sc_main(0) = CType(cbMainSoundcard.SelectedItem, garraVan.Utils.TableData).TableID
        Vars.sc_main(1) = cbMainChannel.SelectedIndex
        Vars.sc_cue(0) = CType(cbCueSoundcard.SelectedItem, garraVan.Utils.TableData).TableID
        Vars.sc_cue(1) = cbMonitorChannel.SelectedIndex
        Vars.sc_sweeper(0) = CType(cbSweeperCard.SelectedItem, garraVan.Utils.TableData).TableID
        Vars.sc_sweeper(1) = cbSweeperChannel.SelectedIndex
        Vars.sc_vt(0) = CType(cbVT.SelectedItem, garraVan.Utils.TableData).TableID
        Vars.sc_vt(1) = cbVTChannel.SelectedIndex
        Vars.sc_carts(0) = CType(cbCarts.SelectedItem, garraVan.Utils.TableData).TableID
        Vars.sc_carts(1) = cbCartsChannel.SelectedIndex
        Vars.sc_aux1(0) = CType(cbAux1Card.SelectedItem, garraVan.Utils.TableData).TableID
        Vars.sc_aux1(1) = cbAux1Channel.SelectedIndex
        Vars.sc_aux2(0) = CType(cbAux2Card.SelectedItem, garraVan.Utils.TableData).TableID
        Vars.sc_aux2(1) = cbAux2Channel.SelectedIndex
        Vars.sc_aux3(0) = CType(cbAux3Card.SelectedItem, garraVan.Utils.TableData).TableID
        Vars.sc_aux3(1) = cbAux3Channel.SelectedIndex
        Vars.sc_aux4(0) = CType(cbAux4Card.SelectedItem, garraVan.Utils.TableData).TableID
        Vars.sc_aux4(1) = cbAux4Channel.SelectedIndex
        Vars.sc_aux5(0) = CType(cbAux5Card.SelectedItem, garraVan.Utils.TableData).TableID
        Vars.sc_aux5(1) = cbAux5Channel.SelectedIndex
        Vars.sc_input(0) = CType(cbInputSound.SelectedItem, garraVan.Utils.TableData).TableID
        ' Unlike the other pairs, index 1 here stores the channel item's TableID. That is the BASS
        ' input number i set in CbInputSoundSelectedIndexChanged, or -100 for the "No Input
        ' Available!" placeholder.
        Vars.sc_input(1) = CType(cbInputChannel.SelectedItem, garraVan.Utils.TableData).TableID
        'inputs settings
        Vars.in_Fade2Input = ckFade2Input.Checked
        Vars.InputFadeIn = CDbl(nmInputFadeIn.Value)
        Vars.InputFadeOut = CDbl(nmInputFadeOut.Value)
        ' Colours are stored as ARGB integers, and lsTrackTypes_SelectedIndexChanged turns its
        ' stored colours back with Color.FromArgb the same way.
        Vars.ColorDisabled = butColorDisabledTracks.BackColor.ToArgb
        Vars.ColorPlayed = butColorPlayedTracks.BackColor.ToArgb
        'sweeper section
        Vars.dur_fadeout = CInt(selFadeOutDur.Value)
        Vars.vol_overlay = CInt(nmOverlay.Value)
        Vars.vol_onsweeper = CInt(nmSweeperSongVolume.Value)
        Vars.vol_vt = CInt(nmVTVolume.Value)
        'playback
        Vars.AutoDJStart = ckAutoDJ.Checked
        Vars.AutoPlay = ckAutoPlay.Checked
        Vars.HighPlayedArtists = ckHisghlightPlayedArtist.Checked
        'tracks
        Vars.RepeatTrackInterval = CInt(nmTrackRepeat.Value)
        Vars.RepeatArtistInteval = CInt(nmArtistRepeat.Value)
        Vars.ArtistSeparation = ckArtistSeparation.Checked
        Vars.ResetSubcategories = ckResetSubcategory.Checked
        Vars.SweeperIntroOverride = CInt(nmSweeperIntro.Value)
        Vars.SweeperOverrideFit = ckSweeperFit.Checked
        'audio silence remover
        Vars.remove_silence = ckSilenceRemover.Checked
        Vars.ThresholdStart = CInt(selDbIn.Value)
        Vars.ThresholdNext = CInt(selDbNext.Value)
        Vars.ThresholdEnd = CInt(selDbOut.Value)
        'info window
        Vars.StationName = txStationName.Text
        Vars.StationSlogan = txStationSlogan.Text
        Vars.LineInTitle = txLineInTitle.Text
        Vars.EnableLineInTitle = ckLineInEnable.Checked
        Vars.ShowInfoWindow = ckShowInfo.Checked
        'auto playlist
        Vars.DAYS_2_KEEP_HISTORY = CInt(nmHistoryDays.Value)
        Vars.ReducePriorityBy = nmReducePriority.Value
        Vars.DefaultTrackPriority = CDbl(nmDefaultPriority.Value)
        'shortcut buttons
        Vars.ShortcutButton1 = cbButton1.SelectedItem.ToString
        Vars.ShortcutButton2 = cbButton2.SelectedItem.ToString
        Vars.ShortcutButton3 = cbButton3.SelectedItem.ToString
        Vars.ShortcutButton4 = cbButton4.SelectedItem.ToString
        Vars.ShortcutButton5 = cbButton5.SelectedItem.ToString
        'artworks
        Vars.EnableArtwork = ckArtwork.Checked
        Vars.ArtworkPath = txArtworkPath.Text
        'auto cue
        Vars.preLoadTrack = CInt(nmPreload.Value)
        Vars.stopFadeDuration = CInt(nmStopFadeOut.Value)
        'reload buttons
        MainForm.ReloadButtons = True
        'save settings
        Settings.SaveSettings()
        ' Close raises FormClosing, which disposes this instance.
        Me.Close()
    End Sub

    Private Sub BCancelGenSetClick(ByVal sender As Object, ByVal e As EventArgs) Handles bCancelGenSet.Click
        Me.Close()
    End Sub

    Private Sub FormConfigFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Every close path (save, cancel, title bar) ends here, so a closed FormConfig cannot be
        ' shown again and a new instance is needed each time.
        Me.Dispose()
    End Sub

    Private Sub ButHelpDateTimeClick(ByVal sender As Object, ByVal e As EventArgs) Handles butHelpDateTime.Click
        Try
            ' Any failure to launch the external reference, such as no registered handler, is
            ' shown in a message box instead of propagating.
            System.Diagnostics.Process.Start("http://msdn.microsoft.com/en-us/library/8kb3ddd4.aspx")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub CbInputSoundSelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbInputSound.SelectedIndexChanged
        cbInputChannel.Items.Clear()
        ' -100 marks the "no device" entry, which skips BASS entirely and yields only the
        ' placeholder channel.
        Dim dev As Integer = CType(cbInputSound.SelectedItem, garraVan.Utils.TableData).TableID
        If dev <> -100 Then
            Dim i As Integer = 0
            ' When BASS_RecordInit returns False, for example because the device is already
            ' initialised, BASS_RecordSetDevice makes it current so the following input queries
            ' target this device.
            If Not Bass.BASS_RecordInit(dev) Then Bass.BASS_RecordSetDevice(dev)
            Dim inputName As String = ""
            ' inputName starts as "" so the loop runs at least once. Inputs are read from 0 until
            ' BASS returns Nothing; with two inputs it adds "0. name" and "1. name", the third
            ' call returns Nothing, and the loop ends with i = 3.
            Do Until inputName Is Nothing
                inputName = Bass.BASS_RecordGetInputName(i)
                If Not inputName Is Nothing Then
                    Dim level As Single = 0
                    Dim v As Integer = Bass.BASS_RecordGetInput(i, level)
                    ' The item's TableID is the BASS input index, which the save handler stores in
                    ' sc_input(1).
                    cbInputChannel.Items.Add(New garraVan.Utils.TableData(i, i & ". " & inputName))
                End If
                i = i + 1
            Loop
            If cbInputChannel.Items.Count > 0 Then
                cbInputChannel.SelectedIndex = 0
            Else
                ' Used when the device reported no inputs, so the combo never ends up empty.
                cbInputChannel.Items.Add(New garraVan.Utils.TableData(-100, "No Input Available!"))
            End If
        Else
            cbInputChannel.Items.Add(New garraVan.Utils.TableData(-100, "No Input Available!"))
        End If
        ' Repeats the selection for both placeholder branches; in the populated branch it sets
        ' index 0 again.
        If cbInputChannel.Items.Count > 0 Then
            cbInputChannel.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Each shortcut combo gets "---" first, so it always holds at least one entry, selected by
    ''' default. Plugin names are then appended in PluginList order, and lsPlugins gets one row per
    ''' plugin in that same order. The stored shortcut names are restored last, once the names exist
    ''' as items.
    ''' </summary>
    Private Sub PluginsSetup()
        'shortcuts buttons
        cbButton1.Items.Add("---")
        cbButton2.Items.Add("---")
        cbButton3.Items.Add("---")
        cbButton4.Items.Add("---")
        cbButton5.Items.Add("---")
        If cbButton1.Items.Count > 0 Then cbButton1.SelectedIndex = 0
        If cbButton2.Items.Count > 0 Then cbButton2.SelectedIndex = 0
        If cbButton3.Items.Count > 0 Then cbButton3.SelectedIndex = 0
        If cbButton4.Items.Count > 0 Then cbButton4.SelectedIndex = 0
        If cbButton5.Items.Count > 0 Then cbButton5.SelectedIndex = 0
        For Each plugin As IPlugin In MainForm.PluginList
            lsPlugins.Items.Add(plugin.PluginName & " - " & plugin.PluginDescription & " " & plugin.PluginVersion)
            cbButton1.Items.Add(plugin.PluginName)
            cbButton2.Items.Add(plugin.PluginName)
            cbButton3.Items.Add(plugin.PluginName)
            cbButton4.Items.Add(plugin.PluginName)
            cbButton5.Items.Add(plugin.PluginName)
        Next
        If cbButton1.Items.Count > 0 Then cbButton1.SelectedItem = Vars.ShortcutButton1
        If cbButton2.Items.Count > 0 Then cbButton2.SelectedItem = Vars.ShortcutButton2
        If cbButton3.Items.Count > 0 Then cbButton3.SelectedItem = Vars.ShortcutButton3
        If cbButton4.Items.Count > 0 Then cbButton4.SelectedItem = Vars.ShortcutButton4
        If cbButton5.Items.Count > 0 Then cbButton5.SelectedItem = Vars.ShortcutButton5
    End Sub

    Private Sub ButShowClick(ByVal sender As Object, ByVal e As EventArgs) Handles butShow.Click
        ' And (not AndAlso) evaluates both sides. The check is on MainForm.Plugins, but the lookup
        ' goes through MainForm.PluginList at the list-box row, relying on PluginsSetup having
        ' added rows in PluginList order.
        If MainForm.Plugins IsNot Nothing And lsPlugins.SelectedItems.Count > 0 Then
            MainForm.PluginList(lsPlugins.SelectedIndex).ShowMain()
        End If
    End Sub

    Private Sub ButConfigureClick(ByVal sender As Object, ByVal e As EventArgs) Handles butConfigure.Click
        If MainForm.Plugins IsNot Nothing And lsPlugins.SelectedItems.Count > 0 Then
            MainForm.PluginList(lsPlugins.SelectedIndex).ShowConfig()
        End If
    End Sub

    ''' <summary>
    ''' The Description and About buttons both call ShowAbout on the selected plugin.
    ''' </summary>
    Private Sub ButDescriptionClick(ByVal sender As Object, ByVal e As EventArgs) Handles butDescription.Click
        If MainForm.Plugins IsNot Nothing And lsPlugins.SelectedItems.Count > 0 Then
            MainForm.PluginList(lsPlugins.SelectedIndex).ShowAbout()
        End If
    End Sub

    Private Sub ButAboutClick(ByVal sender As Object, ByVal e As EventArgs) Handles butAbout.Click
        If MainForm.Plugins IsNot Nothing And lsPlugins.SelectedItems.Count > 0 Then
            MainForm.PluginList(lsPlugins.SelectedIndex).ShowAbout()
        End If
    End Sub

    Private Sub LsPluginsDoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lsPlugins.DoubleClick
        ' Double-clicking a plugin row opens its configuration, the same as the Configure button.
        If MainForm.Plugins IsNot Nothing And lsPlugins.SelectedItems.Count > 0 Then
            MainForm.PluginList(lsPlugins.SelectedIndex).ShowConfig()
        End If
    End Sub

    Private Sub butArtBrowse_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butArtBrowse.Click
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            txArtworkPath.Text = FolderBrowserDialog1.SelectedPath
            ' Vars is updated at once, so the new path stays in memory even if Cancel is pressed;
            ' only the save handler here calls SaveSettings.
            Vars.ArtworkPath = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub ckArtwork_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ckArtwork.CheckedChanged
        Vars.EnableArtwork = ckArtwork.Checked
    End Sub

    Private Sub butTypeSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butTypeSave.Click
        ' The guard checks only the item count; with items present but no row selected,
        ' SelectedIndex is -1. Edits go straight into Vars.TypesData in memory, using the list row
        ' as the TypesData index.
        If lsTrackTypes.Items.Count > 0 Then
            Vars.TypesData(lsTrackTypes.SelectedIndex).TypeTitle = txTypeTitle.Text
            Vars.TypesData(lsTrackTypes.SelectedIndex).TypeColor = butTypeColor.BackColor.ToArgb
        End If
    End Sub

    Private Sub lsTrackTypes_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lsTrackTypes.SelectedIndexChanged
        If lsTrackTypes.Items.Count > 0 Then
            ' Mirrors butTypeSave_Click: the list row selects the TypesData entry, and the stored
            ' ARGB integer becomes the button colour.
            txTypeTitle.Text = Vars.TypesData(lsTrackTypes.SelectedIndex).TypeTitle
            butTypeColor.BackColor = Color.FromArgb(Vars.TypesData(lsTrackTypes.SelectedIndex).TypeColor)
        End If
    End Sub

    Private Sub butHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butHelp.Click
        ' Resolved against the application's startup folder; if the file is missing the click does
        ' nothing and shows no message.
        Dim docs As String = Path.Combine(Application.StartupPath, "Docs\Stream Variables.txt")
        If File.Exists(docs) Then
            Try
                System.Diagnostics.Process.Start(docs)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub ckLineInEnable_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ckLineInEnable.CheckedChanged
        ' The title box is editable only while the line-in title is enabled, but the save handler
        ' stores its text either way.
        If ckLineInEnable.Checked Then
            txLineInTitle.Enabled = True
        Else
            txLineInTitle.Enabled = False
        End If
    End Sub

    Private Sub butColorPlayedTracks_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butColorPlayedTracks.Click
        If colorDialog1.ShowDialog() = DialogResult.OK Then
            ' Rebuilding the colour from its ARGB value keeps only the numeric colour, which is
            ' what the save handler reads back with ToArgb.
            butColorPlayedTracks.BackColor = Color.FromArgb(colorDialog1.Color.ToArgb)
        End If
    End Sub

    Private Sub butColorDisabledTracks_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butColorDisabledTracks.Click
        If colorDialog1.ShowDialog() = DialogResult.OK Then
            butColorDisabledTracks.BackColor = Color.FromArgb(colorDialog1.Color.ToArgb)
        End If
    End Sub

    Private Sub ckOneInstance_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ckOneInstance.CheckedChanged
        ' Written straight to Settings as the string "True" or "False" on every toggle, bypassing
        ' Vars and the save button, so cancelling does not undo it.
        Settings.Item("settings_database", "OnlyOneInstance") = ckOneInstance.Checked.ToString
    End Sub

End Class
