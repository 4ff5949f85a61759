Imports garraVan

Partial Public Class SettingsForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts False and is only ever set to True, so the result is True if any one comparison below
    ''' finds a difference. Every check runs even after a difference is found, since nothing returns
    ''' early.
    ''' </summary>
    Private Function HasUnsavedChanges() As Boolean
        Dim Success As Boolean = False

        ' The combo's index is compared directly with the saved mode number, so combo item order
        ' must match the saved mode numbering.
        If GetSelectedIndex(AudioModeCombo) <> Vars.AudioMode Then Success = True

        ' One numeric control holds the buffer for whichever mode is selected. Index 0 is compared
        ' with the saved WDM buffer and any other index with the WASAPI buffer. For example, mode
        ' 1 with the box at 20 and a saved WASAPI buffer of 30 reports a change. The branch
        ' follows the selected mode, not the saved one, but a mode switch is already caught above.
        If GetSelectedIndex(AudioModeCombo) = 0 Then
            If GetNumericValue(BufferNumericUpDown) <> GetCard(Vars.sound_cards, SoundCard.CardTypes.Main1).WDM_BUFFER Then Success = True
        Else
            If BufferNumericUpDown.Value <> Vars.sound_cards.Card(SoundCard.CardTypes.Main1).WASAPI_BUFFER Then Success = True
        End If

        ' Input and mixer buffers are saved only on the Main1 card, so both are compared with that
        ' card's values.
        If InputBufferNumericUpDown.Value <> Vars.sound_cards.Card(SoundCard.CardTypes.Main1).BASS_CONFIG_REC_BUFFER Then Success = True
        If MixerBufferNumericUpDown.Value <> Vars.sound_cards.Card(SoundCard.CardTypes.Main1).BASS_CONFIG_MIXER_BUFFER Then Success = True

        ' Only card types present in the saved list are compared. A type that has no saved entry
        ' is never checked, whatever its combo shows. Each selected DeviceEntry's Key is matched
        ' against the saved device ID.
        For C As Integer = 0 To Vars.sound_cards.SoundCardsList.Count - 1
            Select Case Vars.sound_cards.SoundCardsList(C).soundcardType

                Case SoundCard.CardTypes.Main1
                    If CType(MainCard1ComboBox.SelectedItem, DeviceEntry).Key <> Vars.sound_cards.SoundCardsList(C).ID Then Success = True

                Case SoundCard.CardTypes.Main2
                    If CType(MainCard2Box.SelectedItem, DeviceEntry).Key <> Vars.sound_cards.SoundCardsList(C).ID Then Success = True

                Case SoundCard.CardTypes.Main3
                    If CType(MainCard3Box.SelectedItem, DeviceEntry).Key <> Vars.sound_cards.SoundCardsList(C).ID Then Success = True

                Case SoundCard.CardTypes.Main4
                    If CType(MainCard4Box.SelectedItem, DeviceEntry).Key <> Vars.sound_cards.SoundCardsList(C).ID Then Success = True

                Case SoundCard.CardTypes.Main5
                    If CType(MainCard5Box.SelectedItem, DeviceEntry).Key <> Vars.sound_cards.SoundCardsList(C).ID Then Success = True

                Case SoundCard.CardTypes.Main6
                    If CType(MainCard6Box.SelectedItem, DeviceEntry).Key <> Vars.sound_cards.SoundCardsList(C).ID Then Success = True

                Case SoundCard.CardTypes.Main7
                    If CType(MainCard7Box.SelectedItem, DeviceEntry).Key <> Vars.sound_cards.SoundCardsList(C).ID Then Success = True

                Case SoundCard.CardTypes.Main8
                    If CType(MainCard8Box.SelectedItem, DeviceEntry).Key <> Vars.sound_cards.SoundCardsList(C).ID Then Success = True

                Case SoundCard.CardTypes.Monitor
                    If CType(MonitorCardComboBox.SelectedItem, DeviceEntry).Key <> Vars.sound_cards.SoundCardsList(C).ID Then Success = True

                Case SoundCard.CardTypes.Sweepers
                    If CType(SweeperCardComboBox.SelectedItem, DeviceEntry).Key <> Vars.sound_cards.SoundCardsList(C).ID Then Success = True

                Case SoundCard.CardTypes.VoiceTracks
                    If CType(VtCardCombo.SelectedItem, DeviceEntry).Key <> Vars.sound_cards.SoundCardsList(C).ID Then Success = True

                Case SoundCard.CardTypes.Carts
                    If CType(CartsCardCombo.SelectedItem, DeviceEntry).Key <> Vars.sound_cards.SoundCardsList(C).ID Then Success = True

                Case SoundCard.CardTypes.Aux1
                    If CType(Aux1CardComboBox.SelectedItem, DeviceEntry).Key <> Vars.sound_cards.SoundCardsList(C).ID Then Success = True

                Case SoundCard.CardTypes.Aux2
                    If CType(Aux2CardCombo.SelectedItem, DeviceEntry).Key <> Vars.sound_cards.SoundCardsList(C).ID Then Success = True

                Case SoundCard.CardTypes.Aux3
                    If CType(Aux3CardCombo.SelectedItem, DeviceEntry).Key <> Vars.sound_cards.SoundCardsList(C).ID Then Success = True

                Case SoundCard.CardTypes.Aux4
                    If CType(Aux4CardCombo.SelectedItem, DeviceEntry).Key <> Vars.sound_cards.SoundCardsList(C).ID Then Success = True

                Case SoundCard.CardTypes.Aux5
                    If CType(Aux5CardCombo.SelectedItem, DeviceEntry).Key <> Vars.sound_cards.SoundCardsList(C).ID Then Success = True

                ' Input1 through Input5 are all compared with the single input combo. Any saved
                ' input card whose ID differs from that combo's key therefore counts as a change.
                Case SoundCard.CardTypes.Input1
                    If CType(InputCardComboBox.SelectedItem, DeviceEntry).Key <> Vars.sound_cards.SoundCardsList(C).ID Then Success = True

                Case SoundCard.CardTypes.Input2
                    If CType(InputCardComboBox.SelectedItem, DeviceEntry).Key <> Vars.sound_cards.SoundCardsList(C).ID Then Success = True

                Case SoundCard.CardTypes.Input3
                    If CType(InputCardComboBox.SelectedItem, DeviceEntry).Key <> Vars.sound_cards.SoundCardsList(C).ID Then Success = True

                Case SoundCard.CardTypes.Input4
                    If CType(InputCardComboBox.SelectedItem, DeviceEntry).Key <> Vars.sound_cards.SoundCardsList(C).ID Then Success = True

                Case SoundCard.CardTypes.Input5
                    If CType(InputCardComboBox.SelectedItem, DeviceEntry).Key <> Vars.sound_cards.SoundCardsList(C).ID Then Success = True
            End Select
        Next

        ' Channels are compared by list position. An empty selection gives SelectedIndex -1, so it
        ' counts as a change unless the stored channel is also -1. Input cards have no channel
        ' check here.
        If MainChannel1ComboBox.SelectedIndex <> Vars.sound_cards.Card(SoundCard.CardTypes.Main1).channel Then Success = True
        If MainChannel2Box.SelectedIndex <> Vars.sound_cards.Card(SoundCard.CardTypes.Main2).channel Then Success = True
        If MainChannel3Box.SelectedIndex <> Vars.sound_cards.Card(SoundCard.CardTypes.Main3).channel Then Success = True
        If MainChannel4Box.SelectedIndex <> Vars.sound_cards.Card(SoundCard.CardTypes.Main4).channel Then Success = True
        If MainChannel5Box.SelectedIndex <> Vars.sound_cards.Card(SoundCard.CardTypes.Main5).channel Then Success = True
        If MainChannel6Box.SelectedIndex <> Vars.sound_cards.Card(SoundCard.CardTypes.Main6).channel Then Success = True
        If MainChannel7Box.SelectedIndex <> Vars.sound_cards.Card(SoundCard.CardTypes.Main7).channel Then Success = True
        If MainChannel8Box.SelectedIndex <> Vars.sound_cards.Card(SoundCard.CardTypes.Main8).channel Then Success = True
        If MonitorChannelComboBox.SelectedIndex <> Vars.sound_cards.Card(SoundCard.CardTypes.Monitor).channel Then Success = True
        If SweeperChannelComboBox.SelectedIndex <> Vars.sound_cards.Card(SoundCard.CardTypes.Sweepers).channel Then Success = True
        If VtChannelCombo.SelectedIndex <> Vars.sound_cards.Card(SoundCard.CardTypes.VoiceTracks).channel Then Success = True
        If CartsChannelCombo.SelectedIndex <> Vars.sound_cards.Card(SoundCard.CardTypes.Carts).channel Then Success = True
        If Aux1ChannelComboBox.SelectedIndex <> Vars.sound_cards.Card(SoundCard.CardTypes.Aux1).channel Then Success = True
        If Aux2ChannelCombo.SelectedIndex <> Vars.sound_cards.Card(SoundCard.CardTypes.Aux2).channel Then Success = True
        If Aux3ChannelCombo.SelectedIndex <> Vars.sound_cards.Card(SoundCard.CardTypes.Aux3).channel Then Success = True
        If Aux4ChannelCombo.SelectedIndex <> Vars.sound_cards.Card(SoundCard.CardTypes.Aux4).channel Then Success = True
        If Aux5ChannelCombo.SelectedIndex <> Vars.sound_cards.Card(SoundCard.CardTypes.Aux5).channel Then Success = True

        Return Success

    End Function
    ''' <summary>
    ''' Resources are released on every close, whatever the reason for closing.
    ''' </summary>
    Private Sub HandleFormClosing(sender As Object, e As FormClosingEventArgs)
        ReleaseResources()
    End Sub
    ''' <summary>
    ''' Any exception from starting the process is shown to the user instead of escaping the click
    ''' handler.
    ''' </summary>
    Private Sub ApplyButtonClick(sender As Object, e As EventArgs)
        Try
            StartProcess(dl(480743864))
        Catch ex As Exception
            MsgBox(GetExceptionMessage(ex), MsgBoxStyle.OkOnly)
        End Try
    End Sub
    ''' <summary>
    ''' Fills two lists from the same plugin collection gdh, in its enumeration order.
    ''' PluginsListBox rows must stay in that order, because the handlers below use the selected row
    ''' index directly as an index into gdh.
    ''' </summary>
    Private Sub RegisterPlugins()
        For Each p As IPlugin In MyServices.Forms.PlaybackEngine.gdh
            ' The display row is built from the plugin's title, description and version, with
            ' separator strings between them.
            AddListItem(GetListItems(PluginsListBox), JoinStrings(New String() {ReadPluginTitle(p), dm(1241864154), ReadPluginDescription(p), dp(3394743045), ReadPluginVersion(p)}))
            ' Each plugin also gets a StoredItem in ButtonPluginsList, built from its title and
            ' its name.
            AddListItem(GetListItems(ButtonPluginsList), New XmlItemStore.StoredItem(ReadPluginTitle(p), GetPluginName(p), dp(1541194105)))
        Next

        ' After all plugins, one more fixed entry is appended, so ButtonPluginsList always has one
        ' item more than there are plugins.
        AddListItem(GetListItems(ButtonPluginsList), New XmlItemStore.StoredItem(dm(892558785), dl(3045369795), dl(1406564064)))

        ' Refreshes the row list once both lists are filled.
        RebuildRowList()
    End Sub
    Private Sub ShowPluginSettings(sender As Object, e As EventArgs)
        ' Runs only when gdf is set and a row is selected. Because `And` is used, both conditions
        ' are always evaluated. The selected index picks the matching plugin from gdh, which
        ' relies on the row order set in RegisterPlugins.
        If MyServices.Forms.PlaybackEngine.gdf IsNot Nothing And GetSelectedItemCount(GetSelectedItems(PluginsListBox)) > 0 Then
            ShowPluginMain(MyServices.Forms.PlaybackEngine.gdh(GetSelectedIndex(PluginsListBox)))
        End If
    End Sub
    ''' <summary>
    ''' Uses the same guard and index mapping as ShowPluginSettings, but hands the selected plugin
    ''' to ShowPluginConfig.
    ''' </summary>
    Private Sub ResetPlugin(sender As Object, e As EventArgs)
        If MyServices.Forms.PlaybackEngine.gdf IsNot Nothing And GetSelectedItemCount(GetSelectedItems(PluginsListBox)) > 0 Then
            ShowPluginConfig(MyServices.Forms.PlaybackEngine.gdh(GetSelectedIndex(PluginsListBox)))
        End If
    End Sub
    ''' <summary>
    ''' Uses the same guard and index mapping as ShowPluginSettings, but hands the selected plugin
    ''' to ShowPluginAbout. Nothing is removed from either list here.
    ''' </summary>
    Private Sub RemovePlugin(sender As Object, e As EventArgs)
        If MyServices.Forms.PlaybackEngine.gdf IsNot Nothing And GetSelectedItemCount(GetSelectedItems(PluginsListBox)) > 0 Then
            ShowPluginAbout(MyServices.Forms.PlaybackEngine.gdh(GetSelectedIndex(PluginsListBox)))
        End If
    End Sub
End Class
