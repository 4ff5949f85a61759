Partial Public Class SettingsForm
    Inherits Form

    ''' <summary>
    ''' Opens the about page of the plugin selected in PluginsListBox. The list box index is used
    ''' directly as the PluginInstances index, so both lists must keep the same order. Nothing
    ''' happens when no plugins are loaded or nothing is selected.
    ''' </summary>
    Private Sub ApplyFirstSelection(sender As Object, e As EventArgs)
        If My.Forms.PlaybackEngine.LoadedPlugins IsNot Nothing And GetSelectedItemCount(GetSelectedItems(PluginsListBox)) > 0 Then
            ShowPluginAbout(My.Forms.PlaybackEngine.PluginInstances(GetSelectedIndex(PluginsListBox)))
        End If
    End Sub

    ''' <summary>
    ''' Same guard and index mapping as ApplyFirstSelection, but opens the plugin's setup page.
    ''' </summary>
    Private Sub ApplySecondSelection(sender As Object, e As EventArgs)
        If My.Forms.PlaybackEngine.LoadedPlugins IsNot Nothing And GetSelectedItemCount(GetSelectedItems(PluginsListBox)) > 0 Then
            ShowPluginConfig(My.Forms.PlaybackEngine.PluginInstances(GetSelectedIndex(PluginsListBox)))
        End If
    End Sub

    Private Sub OnBrowseArtworkClick(sender As Object, e As EventArgs)
        ' Only an OK result changes anything; the chosen folder goes both to the visible text box
        ' and to garraVan.Vars.ArtworkPath.
        If ShowCommonDialog(FolderBrowserDialog) = DialogResult.OK Then
            SetTextBoxValue(ArtworkPathBox, GetSelectedFolderPath(FolderBrowserDialog))
            garraVan.Vars.ArtworkPath = GetSelectedFolderPath(FolderBrowserDialog)
        End If
    End Sub

    Private Sub OnEnableArtworkChanged(sender As Object, e As EventArgs)
        garraVan.Vars.EnableArtwork = IsChecked(ArtworkCheck)
    End Sub

    Private Sub OnTitleTextChanged(sender As Object, e As EventArgs)
        ' TypesData is indexed by the combo's selected index, so its entries must follow the
        ' combo's item order. An empty combo skips the write.
        If GetItemCount(GetComboItems(TrackTypesCombo)) > 0 Then
            garraVan.Vars.TypesData(GetSelectedIndex(TrackTypesCombo)).TypeTitle = GetTextBoxValue(_previewTextBox)
        End If
    End Sub

    Private Sub OnTitleSelectionChanged(sender As Object, e As EventArgs)
        If GetItemCount(GetComboItems(TrackTypesCombo)) > 0 Then
            ' Loads the stored title of the newly selected track type into the preview box, the
            ' reverse of OnTitleTextChanged.
            SetTextBoxValue(_previewTextBox, garraVan.Vars.TypesData(GetSelectedIndex(TrackTypesCombo)).TypeTitle)
        End If
    End Sub

    Private Sub OnOpenFileClick(sender As Object, e As EventArgs)
        Dim filePath As String = CombinePaths2(GetStartupPath(), "")
        ' Starts the file only when it exists. Any error from launching it is shown in a message
        ' box instead of escaping the handler.
        If FileExists(filePath) Then
            Try
                StartProcess(filePath)
            Catch ex As Exception
                ShowMessageBox(GetExceptionMessage(ex), MsgBoxStyle.OkOnly, Nothing)
            End Try
        End If
    End Sub

    Private Sub OnToggleOptionChanged(sender As Object, e As EventArgs)
        ' The line-in title box is editable exactly while line-in is checked.
        If IsChecked(LineInEnableCheckBox) Then
            SetEnabledState(LineInTitleTextBox, True)
        Else
            SetEnabledState(LineInTitleTextBox, False)
        End If
    End Sub

    Private Sub OnSaveSettingChanged(sender As Object, e As EventArgs)
        ' Stores the checkbox state as the text "True" or "False".
        garraVan.Settings.Item("", "", "") = IsChecked(OneInstanceCheck).ToString()
    End Sub

    ''' <summary>
    ''' Sets the audio output mode and enables or disables the per-output channel combos for it. It
    ''' then reloads the device lists and shows the main card's buffer sizes for that mode.
    ''' </summary>
    Private Sub ApplyAudioSettings(sender As Object, e As EventArgs)
        ' When ReadVarsFlag returns True, the combo's index becomes the mode. Modes 1 and 2
        ' disable every channel combo, and every other index enables them.
        If ReadVarsFlag() Then
            garraVan.Vars.AudioMode = GetSelectedIndex(AudioModeCombo)
            Select Case GetSelectedIndex(AudioModeCombo)
                Case 1, 2
                    SetEnabledState(MainChannel1ComboBox, False)
                    SetEnabledState(MainChannel2Box, False)
                    SetEnabledState(MainChannel3Box, False)
                    SetEnabledState(MainChannel4Box, False)
                    SetEnabledState(MainChannel5Box, False)
                    SetEnabledState(MainChannel6Box, False)
                    SetEnabledState(MainChannel7Box, False)
                    SetEnabledState(MainChannel8Box, False)
                    SetEnabledState(MonitorChannelComboBox, False)
                    SetEnabledState(SweeperChannelComboBox, False)
                    SetEnabledState(VtChannelCombo, False)
                    SetEnabledState(CartsChannelCombo, False)
                    SetEnabledState(Aux1ChannelComboBox, False)
                    SetEnabledState(Aux2ChannelCombo, False)
                    SetEnabledState(Aux3ChannelCombo, False)
                    SetEnabledState(Aux4ChannelCombo, False)
                    SetEnabledState(Aux5ChannelCombo, False)
                Case Else
                    SetEnabledState(MainChannel1ComboBox, True)
                    SetEnabledState(MainChannel2Box, True)
                    SetEnabledState(MainChannel3Box, True)
                    SetEnabledState(MainChannel4Box, True)
                    SetEnabledState(MainChannel5Box, True)
                    SetEnabledState(MainChannel6Box, True)
                    SetEnabledState(MainChannel7Box, True)
                    SetEnabledState(MainChannel8Box, True)
                    SetEnabledState(MonitorChannelComboBox, True)
                    SetEnabledState(SweeperChannelComboBox, True)
                    SetEnabledState(VtChannelCombo, True)
                    SetEnabledState(CartsChannelCombo, True)
                    SetEnabledState(Aux1ChannelComboBox, True)
                    SetEnabledState(Aux2ChannelCombo, True)
                    SetEnabledState(Aux3ChannelCombo, True)
                    SetEnabledState(Aux4ChannelCombo, True)
                    SetEnabledState(Aux5ChannelCombo, True)
            End Select
        Else
            ' Otherwise the mode is forced to 0 with all channel combos enabled. A combo left on
            ' another mode is moved back to 0 and a warning is shown.
            garraVan.Vars.AudioMode = 0
            SetEnabledState(MainChannel1ComboBox, True)
            SetEnabledState(MainChannel2Box, True)
            SetEnabledState(MainChannel3Box, True)
            SetEnabledState(MainChannel4Box, True)
            SetEnabledState(MainChannel5Box, True)
            SetEnabledState(MainChannel6Box, True)
            SetEnabledState(MainChannel7Box, True)
            SetEnabledState(MainChannel8Box, True)
            SetEnabledState(MonitorChannelComboBox, True)
            SetEnabledState(SweeperChannelComboBox, True)
            SetEnabledState(VtChannelCombo, True)
            SetEnabledState(CartsChannelCombo, True)
            SetEnabledState(Aux1ChannelComboBox, True)
            SetEnabledState(Aux2ChannelCombo, True)
            SetEnabledState(Aux3ChannelCombo, True)
            SetEnabledState(Aux4ChannelCombo, True)
            SetEnabledState(Aux5ChannelCombo, True)
            If GetSelectedIndex(AudioModeCombo) > 0 Then
                SetSelectedIndex(AudioModeCombo, 0)
                ShowMessageBox("", MsgBoxStyle.Exclamation, "")
            End If
        End If
        ' Devices are reloaded for the mode actually stored, so after a forced fallback they
        ' follow mode 0 and not the combo's earlier choice.
        LoadDevices(garraVan.Vars.AudioMode)
        ' Any nonzero mode shows the main card's WASAPI buffer, and mode 0 shows its WDM buffer.
        ' The mixer and record buffers come from the same fields either way. Setting
        ' NumericUpDown.Value outside the control's Minimum to Maximum range throws
        ' ArgumentOutOfRangeException.
        If garraVan.Vars.AudioMode <> 0 Then
            BufferNumericUpDown.Value = garraVan.Vars.sound_cards.Card(garraVan.SoundCard.CardTypes.Main).WASAPI_BUFFER
            MixerBufferNumericUpDown.Value = garraVan.Vars.sound_cards.Card(garraVan.SoundCard.CardTypes.Main).BASS_CONFIG_MIXER_BUFFER
            InputBufferNumericUpDown.Value = garraVan.Vars.sound_cards.Card(garraVan.SoundCard.CardTypes.Main).BASS_CONFIG_REC_BUFFER
        Else
            BufferNumericUpDown.Value = GetCard(garraVan.Vars.sound_cards, garraVan.SoundCard.CardTypes.Main).WDM_BUFFER
            MixerBufferNumericUpDown.Value = garraVan.Vars.sound_cards.Card(garraVan.SoundCard.CardTypes.Main).BASS_CONFIG_MIXER_BUFFER
            InputBufferNumericUpDown.Value = garraVan.Vars.sound_cards.Card(garraVan.SoundCard.CardTypes.Main).BASS_CONFIG_REC_BUFFER
        End If
        ' Marks unsaved changes only after the form has loaded.
        If _isLoaded Then
            _isDirty = True
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from XmlItemStore.Items in list order, so after each rebuild a row's index
    ''' equals its item's list index; the remove and drag handlers depend on this. The first column
    ''' is the 1-based position: three items give rows numbered 1, 2 and 3.
    ''' </summary>
    Private Sub RebuildRowList()
        ClearGridRows(GetGridRows(ButtonsGrid))
        For index As Integer = 0 To XmlItemStore.Items.Count - 1
            AddGridRow(GetGridRows(ButtonsGrid), New String() {IntToString(index + 1), XmlItemStore.Items(index).Name, XmlItemStore.Items(index).Value})
        Next
    End Sub

    ''' <summary>
    ''' Adds a copy of the plugin chosen in ButtonPluginsList to the button list, unless an entry
    ''' with the same name already exists. The grid is rebuilt even when nothing is selected.
    ''' </summary>
    Private Sub ImportFiles(sender As Object, e As EventArgs)
        If GetSelectedIndex(ButtonPluginsList) > -1 Then
            ' Builds a new StoredItem from the selection's fields, so the name and value set below
            ' change the copy and not the entry in ButtonPluginsList.
            Dim item As New XmlItemStore.StoredItem(DirectCast(GetSelectedItem(ButtonPluginsList), XmlItemStore.StoredItem).Name, DirectCast(GetSelectedItem(ButtonPluginsList), XmlItemStore.StoredItem).Value, DirectCast(GetSelectedItem(ButtonPluginsList), XmlItemStore.StoredItem).Description)
            ' When the name matches the literal compared here, an open-file dialog supplies the
            ' name (the file name without extension) and the value (the file name). Cancelling
            ' keeps the copied fields.
            If CompareStrings(item.Name, "", False) = 0 Then
                Dim dialog As OpenFileDialog = CreateOpenFileDialog()
                If ShowCommonDialog(dialog) = DialogResult.OK Then
                    item.Name = GetFileNameWithoutExt(GetFileName(dialog))
                    item.Value = GetFileName(dialog)
                End If
            End If
            Dim exists As Boolean = False
            ' Linear search by name. The first match shows a warning and stops the loop, and the
            ' item is not added.
            For index As Integer = 0 To XmlItemStore.Items.Count - 1
                If CompareStrings(XmlItemStore.Items(index).Name, item.Name, False) = 0 Then
                    ShowMessageBox("", MsgBoxStyle.Exclamation, "")
                    exists = True
                    Exit For
                End If
            Next
            If Not exists Then
                XmlItemStore.Items.Add(item)
            End If
        End If
        RebuildRowList()
    End Sub

    Private Sub OnRemoveRowClick(sender As Object, e As EventArgs)
        If GetCollectionCount(GetSelectedRows(ButtonsGrid)) > 0 Then
            ' Because rows mirror the list order, the first selected row's index is the index of
            ' the item to remove. With no selection, the grid is only rebuilt.
            XmlItemStore.Items.RemoveAt(GetBandIndex(GetSelectedRow(GetSelectedRows(ButtonsGrid), 0)))
        End If
        RebuildRowList()
    End Sub

    Private Sub OnRowDragDrop(sender As Object, e As DragEventArgs)
        ' DragEventArgs coordinates are in screen space, so they are converted to grid client
        ' coordinates before hit testing the target row.
        Dim clientPoint As Point = ButtonsGrid.PointToClient(New Point(GetDragX(e), GetDragY(e)))
        _dropRowIndex = ButtonsGrid.HitTest(clientPoint.X, clientPoint.Y).RowIndex
        If e.Effect = DragDropEffects.Move Then
            Try
                ' Moves the item by removing it and then inserting it at the target index. For
                ' example, items A, B, C, D dragged from 0 to row 2: removal gives B, C, D, and
                ' insertion at 2 gives B, C, A, D. Any exception is shown in a message box.
                Dim item As XmlItemStore.StoredItem = XmlItemStore.Items(_dragSourceIndex)
                XmlItemStore.Items.RemoveAt(_dragSourceIndex)
                XmlItemStore.Items.Insert(_dropRowIndex, item)
                RebuildRowList()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.OkOnly, Nothing)
            End Try
        End If
    End Sub

    Private Sub OnRowDragOver(sender As Object, e As DragEventArgs)
        ' Always allows a move, which OnRowDragDrop requires before it reorders anything.
        SetDragEffect(e, DragDropEffects.Move)
    End Sub

    Private Sub OnRowMouseDown(sender As Object, e As MouseEventArgs)
        ' Records the pressed row and sets up the drag threshold box.
        _dragSourceIndex = GetHitRowIndex(HitTestGrid(ButtonsGrid, GetMouseX(e), GetMouseY(e)))
        If _dragSourceIndex > -1 Then
            Dim dragSize As Size = GetDragSize()
            ' The box has the system drag size centered on the press point. With a 4 by 4 size and
            ' a press at (100, 50), it spans from (98, 48) to (102, 52).
            _bounds = New Rectangle(New Point(CInt(GetMouseX(e) - dragSize.Width / 2), CInt(e.Y - dragSize.Height / 2)), dragSize)
        Else
            _bounds = Rectangle.Empty
        End If
    End Sub

    Private Sub OnRowMouseMove(sender As Object, e As MouseEventArgs)
        ' A drag starts only while the left button is held and the pointer has left the threshold
        ' box, so a plain click or small jitter selects without dragging.
        If (GetMouseButton(e) And MouseButtons.Left) = MouseButtons.Left Then
            If _bounds <> Rectangle.Empty AndAlso Not _bounds.Contains(GetMouseX(e), GetMouseY(e)) Then
                ButtonsGrid.DoDragDrop(ButtonsGrid.Rows(_dragSourceIndex), DragDropEffects.Move)
            End If
        End If
    End Sub

    Private Sub OnShowDetailsClick(sender As Object, e As EventArgs)
        ' Opens the color scheme window modally for the style currently selected in StyleCombo.
        ShowFormDialog(New ColorSchemeForm(ObjectToString(GetSelectedItem(StyleCombo))))
    End Sub

    Private Sub OnBrowseRecordsFolderClick(sender As Object, e As EventArgs)
        ' Works like the artwork browse, but sets garraVan.Vars.RecordsFolder.
        If ShowCommonDialog(FolderBrowserDialog) = DialogResult.OK Then
            SetTextBoxValue(RecordsPathBox, GetSelectedFolderPath(FolderBrowserDialog))
            garraVan.Vars.RecordsFolder = GetSelectedFolderPath(FolderBrowserDialog)
        End If
    End Sub

    ''' <summary>
    ''' Cascades the main card combos so cards are filled in order. Index 0 on card 2 disables its
    ''' channel and every later card, resetting them to 0. Any other choice enables channel 2 and
    ''' card 3 only, keeping cards 4 to 8 disabled until card 3 is set.
    ''' </summary>
    Private Sub UpdateControlStates(sender As Object, e As EventArgs)
        If GetSelectedIndex(MainCard2Box) = 0 Then
            SetEnabledState(MainChannel2Box, False)
            SetSelectedIndex(MainChannel2Box, 0)
            SetEnabledState(MainCard3Box, False)
            SetEnabledState(MainCard4Box, False)
            SetEnabledState(MainCard5Box, False)
            SetEnabledState(MainCard6Box, False)
            SetEnabledState(MainCard7Box, False)
            SetEnabledState(MainCard8Box, False)
            SetSelectedIndex(MainCard3Box, 0)
            SetSelectedIndex(MainCard4Box, 0)
            SetSelectedIndex(MainCard5Box, 0)
            SetSelectedIndex(MainCard6Box, 0)
            SetSelectedIndex(MainCard7Box, 0)
            SetSelectedIndex(MainCard8Box, 0)
        Else
            SetEnabledState(MainChannel2Box, True)
            SetEnabledState(MainCard3Box, True)
            SetEnabledState(MainCard4Box, False)
            SetEnabledState(MainCard5Box, False)
            SetEnabledState(MainCard6Box, False)
            SetEnabledState(MainCard7Box, False)
            SetEnabledState(MainCard8Box, False)
        End If
        If _isLoaded Then
            _isDirty = True
        End If
    End Sub

    ''' <summary>
    ''' Same cascade one step down: card 3 controls channel 3 and card 4, and index 0 here resets
    ''' cards 4 to 8.
    ''' </summary>
    Private Sub UpdateOptionStates(sender As Object, e As EventArgs)
        If GetSelectedIndex(MainCard3Box) = 0 Then
            SetEnabledState(MainChannel3Box, False)
            SetSelectedIndex(MainChannel3Box, 0)
            SetEnabledState(MainCard4Box, False)
            SetEnabledState(MainCard5Box, False)
            SetEnabledState(MainCard6Box, False)
            SetEnabledState(MainCard7Box, False)
            SetEnabledState(MainCard8Box, False)
            SetSelectedIndex(MainCard4Box, 0)
            SetSelectedIndex(MainCard5Box, 0)
            SetSelectedIndex(MainCard6Box, 0)
            SetSelectedIndex(MainCard7Box, 0)
            SetSelectedIndex(MainCard8Box, 0)
        Else
            SetEnabledState(MainChannel3Box, True)
            SetEnabledState(MainCard4Box, True)
            SetEnabledState(MainCard5Box, False)
            SetEnabledState(MainCard6Box, False)
            SetEnabledState(MainCard7Box, False)
            SetEnabledState(MainCard8Box, False)
        End If
        If _isLoaded Then
            _isDirty = True
        End If
    End Sub

    ''' <summary>
    ''' Same cascade for card 4, which gates channel 4 and card 5; index 0 resets cards 5 to 8.
    ''' </summary>
    Private Sub UpdateDisplayStates(sender As Object, e As EventArgs)
        If GetSelectedIndex(MainCard4Box) = 0 Then
            SetEnabledState(MainChannel4Box, False)
            SetSelectedIndex(MainChannel4Box, 0)
            SetEnabledState(MainCard5Box, False)
            SetEnabledState(MainCard6Box, False)
            SetEnabledState(MainCard7Box, False)
            SetEnabledState(MainCard8Box, False)
            SetSelectedIndex(MainCard5Box, 0)
            SetSelectedIndex(MainCard6Box, 0)
            SetSelectedIndex(MainCard7Box, 0)
            SetSelectedIndex(MainCard8Box, 0)
        Else
            SetEnabledState(MainChannel4Box, True)
            SetEnabledState(MainCard5Box, True)
            SetEnabledState(MainCard6Box, False)
            SetEnabledState(MainCard7Box, False)
            SetEnabledState(MainCard8Box, False)
        End If
        If _isLoaded Then
            _isDirty = True
        End If
    End Sub

    ''' <summary>
    ''' Same cascade for card 5, which gates channel 5 and card 6. For example, choosing a card here
    ''' enables card 6 while 7 and 8 stay disabled.
    ''' </summary>
    Private Sub UpdateRecordStates(sender As Object, e As EventArgs)
        If GetSelectedIndex(MainCard5Box) = 0 Then
            SetEnabledState(MainChannel5Box, False)
            SetSelectedIndex(MainChannel5Box, 0)
            SetEnabledState(MainCard6Box, False)
            SetEnabledState(MainCard7Box, False)
            SetEnabledState(MainCard8Box, False)
            SetSelectedIndex(MainCard6Box, 0)
            SetSelectedIndex(MainCard7Box, 0)
            SetSelectedIndex(MainCard8Box, 0)
        Else
            SetEnabledState(MainChannel5Box, True)
            SetEnabledState(MainCard6Box, True)
            SetEnabledState(MainCard7Box, False)
            SetEnabledState(MainCard8Box, False)
        End If
        If _isLoaded Then
            _isDirty = True
        End If
    End Sub

End Class
