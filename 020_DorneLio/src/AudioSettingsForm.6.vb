' Compares the audio settings form's controls with the stored values in garraVan.Vars to tell
' whether anything is unsaved, and runs a plugin list built from App.Core.AppSession.Plugins.
' ExportPluginList fills PluginsListBox in the same order as the Plugins collection. The plugin
' button handlers rely on that order by using the list box's SelectedIndex directly as an index
' into Plugins. The artwork handlers write straight into garraVan.Vars as the user acts, so those
' two settings never pass through HasUnsavedChanges. Closing the form disposes it.
Partial Public Class AudioSettingsForm
    Inherits Form

    ''' <summary>
    ''' Every check runs in full rather than returning early, and the flag only ever moves from
    ''' False to True, so one mismatch anywhere gives True. For example, with the mode combo at
    ''' index 0, a stored WDM_BUFFER of 500 and the buffer box showing 400, the result is True even
    ''' if every other control matches.
    ''' </summary>
    Private Function HasUnsavedChanges() As Boolean

        Dim haschanged As Boolean = False

        ' // Audio mode
        If AudioModeCombo.SelectedIndex <> garraVan.Vars.AudioMode Then haschanged = True

        ' // Buffers
        If AudioModeCombo.SelectedIndex = 0 Then
            ' Mode index 0 compares the single shared buffer box with the WDM buffer, and any
            ' other index compares it with the WASAPI buffer, both read from the Main1 card. The
            ' choice follows the mode currently picked in the combo, not the stored mode.
            If BufferNumericUpDown.Value <> garraVan.Vars.sound_cards.Card(garraVan.SoundCard.CardTypes.Main1).WDM_BUFFER Then haschanged = True
        Else
            If BufferNumericUpDown.Value <> garraVan.Vars.sound_cards.Card(garraVan.SoundCard.CardTypes.Main1).WASAPI_BUFFER Then haschanged = True
        End If
        ' The record and mixer buffers are also compared only against the Main1 card's values.
        If InputBufferNumericUpDown.Value <> garraVan.Vars.sound_cards.Card(garraVan.SoundCard.CardTypes.Main1).BASS_CONFIG_REC_BUFFER Then haschanged = True
        If MixerBufferNumericUpDown.Value <> garraVan.Vars.sound_cards.Card(garraVan.SoundCard.CardTypes.Main1).BASS_CONFIG_MIXER_BUFFER Then haschanged = True

        ' // Selected cards
        For i As Integer = 0 To garraVan.Vars.sound_cards.SoundCardsList.Count - 1

            ' Each entry in SoundCardsList is matched by its soundcardType to the combo for that
            ' role, and the Value of that combo's selected CardSettings is compared with the
            ' entry's stored ID. Every such combo needs a selected item, because a Nothing
            ' SelectedItem would make the Value access throw. Entries of any type not listed here
            ' are passed over.
            Select Case garraVan.Vars.sound_cards.SoundCardsList(i).soundcardType

                Case garraVan.SoundCard.CardTypes.Main1
                    If CType(MainCard1ComboBox.SelectedItem, CardSettings).Value <> garraVan.Vars.sound_cards.SoundCardsList(i).ID Then haschanged = True
                Case garraVan.SoundCard.CardTypes.Main2
                    If CType(MainCard2ComboBox.SelectedItem, CardSettings).Value <> garraVan.Vars.sound_cards.SoundCardsList(i).ID Then haschanged = True
                Case garraVan.SoundCard.CardTypes.Main3
                    If CType(MainCard3ComboBox.SelectedItem, CardSettings).Value <> garraVan.Vars.sound_cards.SoundCardsList(i).ID Then haschanged = True
                Case garraVan.SoundCard.CardTypes.Main4
                    If CType(MainCard4ComboBox.SelectedItem, CardSettings).Value <> garraVan.Vars.sound_cards.SoundCardsList(i).ID Then haschanged = True
                Case garraVan.SoundCard.CardTypes.Main5
                    If CType(MainCard5ComboBox.SelectedItem, CardSettings).Value <> garraVan.Vars.sound_cards.SoundCardsList(i).ID Then haschanged = True
                Case garraVan.SoundCard.CardTypes.Main6
                    If CType(MainCard6ComboBox.SelectedItem, CardSettings).Value <> garraVan.Vars.sound_cards.SoundCardsList(i).ID Then haschanged = True
                Case garraVan.SoundCard.CardTypes.Main7
                    If CType(MainCard7ComboBox.SelectedItem, CardSettings).Value <> garraVan.Vars.sound_cards.SoundCardsList(i).ID Then haschanged = True
                Case garraVan.SoundCard.CardTypes.Main8
                    If CType(MainCard8ComboBox.SelectedItem, CardSettings).Value <> garraVan.Vars.sound_cards.SoundCardsList(i).ID Then haschanged = True
                Case garraVan.SoundCard.CardTypes.Monitor
                    If CType(MonitorCardComboBox.SelectedItem, CardSettings).Value <> garraVan.Vars.sound_cards.SoundCardsList(i).ID Then haschanged = True
                Case garraVan.SoundCard.CardTypes.Sweepers
                    If CType(SweeperCardComboBox.SelectedItem, CardSettings).Value <> garraVan.Vars.sound_cards.SoundCardsList(i).ID Then haschanged = True
                Case garraVan.SoundCard.CardTypes.VoiceTracking
                    If CType(VtCardCombo.SelectedItem, CardSettings).Value <> garraVan.Vars.sound_cards.SoundCardsList(i).ID Then haschanged = True
                Case garraVan.SoundCard.CardTypes.Carts
                    If CType(CartsCardCombo.SelectedItem, CardSettings).Value <> garraVan.Vars.sound_cards.SoundCardsList(i).ID Then haschanged = True
                Case garraVan.SoundCard.CardTypes.Aux1
                    If CType(Aux1CardComboBox.SelectedItem, CardSettings).Value <> garraVan.Vars.sound_cards.SoundCardsList(i).ID Then haschanged = True
                Case garraVan.SoundCard.CardTypes.Aux2
                    If CType(Aux2CardCombo.SelectedItem, CardSettings).Value <> garraVan.Vars.sound_cards.SoundCardsList(i).ID Then haschanged = True
                Case garraVan.SoundCard.CardTypes.Aux3
                    If CType(Aux3CardCombo.SelectedItem, CardSettings).Value <> garraVan.Vars.sound_cards.SoundCardsList(i).ID Then haschanged = True
                Case garraVan.SoundCard.CardTypes.Aux4
                    If CType(Aux4CardCombo.SelectedItem, CardSettings).Value <> garraVan.Vars.sound_cards.SoundCardsList(i).ID Then haschanged = True
                Case garraVan.SoundCard.CardTypes.Aux5
                    If CType(Aux5CardCombo.SelectedItem, CardSettings).Value <> garraVan.Vars.sound_cards.SoundCardsList(i).ID Then haschanged = True
                ' Input1 through Input5 all compare against the same InputCardComboBox, so its one
                ' selection is checked against every input entry's ID.
                Case garraVan.SoundCard.CardTypes.Input1
                    If CType(InputCardComboBox.SelectedItem, CardSettings).Value <> garraVan.Vars.sound_cards.SoundCardsList(i).ID Then haschanged = True
                Case garraVan.SoundCard.CardTypes.Input2
                    If CType(InputCardComboBox.SelectedItem, CardSettings).Value <> garraVan.Vars.sound_cards.SoundCardsList(i).ID Then haschanged = True
                Case garraVan.SoundCard.CardTypes.Input3
                    If CType(InputCardComboBox.SelectedItem, CardSettings).Value <> garraVan.Vars.sound_cards.SoundCardsList(i).ID Then haschanged = True
                Case garraVan.SoundCard.CardTypes.Input4
                    If CType(InputCardComboBox.SelectedItem, CardSettings).Value <> garraVan.Vars.sound_cards.SoundCardsList(i).ID Then haschanged = True
                Case garraVan.SoundCard.CardTypes.Input5
                    If CType(InputCardComboBox.SelectedItem, CardSettings).Value <> garraVan.Vars.sound_cards.SoundCardsList(i).ID Then haschanged = True

            End Select

        Next

        ' // Selected channels
        If MainChannel1ComboBox.SelectedIndex <> garraVan.Vars.sound_cards.Card(garraVan.SoundCard.CardTypes.Main1).channel Then haschanged = True
        ' Each channel combo's SelectedIndex is compared with a stored channel number, so the item
        ' order in each channel combo must line up with the channel numbering; index 1 matches
        ' channel 1.
        If MainChannel2ComboBox.SelectedIndex <> garraVan.Vars.sound_cards.Card(garraVan.SoundCard.CardTypes.Main2).channel Then haschanged = True
        If MainChannel3ComboBox.SelectedIndex <> garraVan.Vars.sound_cards.Card(garraVan.SoundCard.CardTypes.Main3).channel Then haschanged = True
        If MainChannel4ComboBox.SelectedIndex <> garraVan.Vars.sound_cards.Card(garraVan.SoundCard.CardTypes.Main4).channel Then haschanged = True
        If MainChannel5ComboBox.SelectedIndex <> garraVan.Vars.sound_cards.Card(garraVan.SoundCard.CardTypes.Main5).channel Then haschanged = True
        If MainChannel6ComboBox.SelectedIndex <> garraVan.Vars.sound_cards.Card(garraVan.SoundCard.CardTypes.Main6).channel Then haschanged = True
        If MainChannel7ComboBox.SelectedIndex <> garraVan.Vars.sound_cards.Card(garraVan.SoundCard.CardTypes.Main7).channel Then haschanged = True
        If MainChannel8ComboBox.SelectedIndex <> garraVan.Vars.sound_cards.Card(garraVan.SoundCard.CardTypes.Main8).channel Then haschanged = True
        If MonitorChannelComboBox.SelectedIndex <> garraVan.Vars.sound_cards.Card(garraVan.SoundCard.CardTypes.Monitor).channel Then haschanged = True
        If SweeperChannelComboBox.SelectedIndex <> garraVan.Vars.sound_cards.Card(garraVan.SoundCard.CardTypes.Sweepers).channel Then haschanged = True
        If VtChannelCombo.SelectedIndex <> garraVan.Vars.sound_cards.Card(garraVan.SoundCard.CardTypes.VoiceTracking).channel Then haschanged = True
        If CartsChannelCombo.SelectedIndex <> garraVan.Vars.sound_cards.Card(garraVan.SoundCard.CardTypes.Carts).channel Then haschanged = True
        If Aux1ChannelComboBox.SelectedIndex <> garraVan.Vars.sound_cards.Card(garraVan.SoundCard.CardTypes.Aux1).channel Then haschanged = True
        If Aux2ChannelCombo.SelectedIndex <> garraVan.Vars.sound_cards.Card(garraVan.SoundCard.CardTypes.Aux2).channel Then haschanged = True
        If Aux3ChannelCombo.SelectedIndex <> garraVan.Vars.sound_cards.Card(garraVan.SoundCard.CardTypes.Aux3).channel Then haschanged = True
        If Aux4ChannelCombo.SelectedIndex <> garraVan.Vars.sound_cards.Card(garraVan.SoundCard.CardTypes.Aux4).channel Then haschanged = True
        If Aux5ChannelCombo.SelectedIndex <> garraVan.Vars.sound_cards.Card(garraVan.SoundCard.CardTypes.Aux5).channel Then haschanged = True

        Return haschanged

    End Function

    Private Sub HandleFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        ' Disposes the form as it closes, so this instance cannot be shown again and must be
        ' recreated.
        Me.Dispose()
    End Sub

    Private Sub HandleApplyClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Any exception from the start attempt is shown to the user in a message box instead of
        ' propagating to the caller.
        Try
            Process.Start("")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one PluginsListBox row and one ButtonPluginsList record per plugin, in the order
    ''' Plugins enumerates them, then one more record, and finally calls RefreshRows. Neither list
    ''' is cleared first, so a second call would append every plugin again and break the index match
    ''' the button handlers depend on.
    ''' </summary>
    Private Sub ExportPluginList()

        For Each plugin As garraVan.IPlugin In App.Core.AppSession.Plugins
            PluginsListBox.Items.Add(GetPluginTitle(plugin) & "" & GetPluginDescription(plugin) & "" & GetPluginVersion(plugin))
            ' Each record carries the plugin's title and its name.
            ButtonPluginsList.Items.Add(New XmlExporter.RecordItem(GetPluginTitle(plugin), GetPluginName(plugin), ""))
        Next

        ' This record is added after the loop, so it is present even when no plugins are loaded.
        ButtonPluginsList.Items.Add(New XmlExporter.RecordItem("", "", ""))

        RefreshRows()

    End Sub

    Private Sub HandleEnableClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' VB's And evaluates both operands; the call happens only with a plugin host present and a
        ' row selected. SelectedIndex picks the Plugins entry directly, which holds only while the
        ' list rows mirror the Plugins order. This handler opens the selected plugin's main view.
        If App.Core.AppSession.PluginHost IsNot Nothing And PluginsListBox.SelectedItems.Count > 0 Then
            ShowPluginMain(App.Core.AppSession.Plugins(PluginsListBox.SelectedIndex))
        End If
    End Sub

    Private Sub HandleDisableClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Same guard and index mapping as above, but this handler opens the selected plugin's
        ' configuration.
        If App.Core.AppSession.PluginHost IsNot Nothing And PluginsListBox.SelectedItems.Count > 0 Then
            ShowPluginConfig(App.Core.AppSession.Plugins(PluginsListBox.SelectedIndex))
        End If
    End Sub

    Private Sub HandleRemoveClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Same guard and index mapping; this handler shows the selected plugin's about view.
        If App.Core.AppSession.PluginHost IsNot Nothing And PluginsListBox.SelectedItems.Count > 0 Then
            ShowPluginAbout(App.Core.AppSession.Plugins(PluginsListBox.SelectedIndex))
        End If
    End Sub

    Private Sub HandleClearClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Same effect as HandleRemoveClick, showing the about view of the selected plugin.
        If App.Core.AppSession.PluginHost IsNot Nothing And PluginsListBox.SelectedItems.Count > 0 Then
            ShowPluginAbout(App.Core.AppSession.Plugins(PluginsListBox.SelectedIndex))
        End If
    End Sub

    Private Sub HandleDisableAllClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Same effect as HandleDisableClick, opening the selected plugin's configuration.
        If App.Core.AppSession.PluginHost IsNot Nothing And PluginsListBox.SelectedItems.Count > 0 Then
            ShowPluginConfig(App.Core.AppSession.Plugins(PluginsListBox.SelectedIndex))
        End If
    End Sub

    Private Sub HandleArtworkBrowseClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Only an OK result changes anything, so cancelling leaves both the text box and the
        ' stored path as they were.
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ArtworkPathBox.Text = FolderBrowserDialog1.SelectedPath
            ' The path is stored at once rather than on a later save, and HasUnsavedChanges does
            ' not look at it.
            garraVan.Vars.ArtworkPath = FolderBrowserDialog1.SelectedPath
        End If

    End Sub

    Private Sub HandleEnableArtworkChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Stores the checkbox state on every change, so the setting applies immediately and is not
        ' part of the unsaved-change check.
        garraVan.Vars.EnableArtwork = ArtworkCheck.Checked
    End Sub

End Class
