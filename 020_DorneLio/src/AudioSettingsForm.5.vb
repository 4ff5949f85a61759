' Partial form class holding the audio settings dialog's handlers: one starts a process from the
' startup folder path, one previews a colour scheme, and SaveSettings commits the form's fields
' into the shared garraVan.Vars state. SaveSettings copies general options first. Only when
' HasUnsavedChanges or _isDirty reports a change does it release every card engine, rebuild the
' sound-card list from the card and channel combos, persist it and have AppSession reload the
' cards. It then copies playback, rotation, station and artwork options, reapplies the colour
' scheme, exports to XML, stores the settings, sets SettingsSaved and closes. ApplyColorScheme and
' the end of SaveSettings run the same store, load and refresh colour steps.
Partial Public Class AudioSettingsForm
    Inherits Form

    ''' <summary>
    ''' Passes a path built from Application.StartupPath to Process.Start; any exception it throws
    ''' is caught and shown as an OK-only message box rather than escaping the click handler.
    ''' </summary>
    Private Sub OnSaveButtonClick(sender As Object, e As EventArgs)
        Try
            Process.Start(Application.StartupPath & "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Live preview of the style combo: stores the chosen scheme name, loads that scheme into
    ''' garraVan.Vars.ColorScheme and asks AppSession to repaint, so the user sees the colours
    ''' before saving.
    ''' </summary>
    Private Sub ApplyColorScheme(sender As Object, e As EventArgs)
        ' Does nothing until _isInitialized is true, so selection changes made while the form is
        ' still being filled in do not reload or repaint colours.
        If _isInitialized Then
            garraVan.Vars.CurentColorScheme = CStr(StyleCombo.SelectedItem)
            ' The name must be stored in CurentColorScheme before LoadColorScheme reads it, and
            ' RefreshColors comes last so the repaint uses the newly loaded scheme.
            LoadColorScheme(garraVan.Vars.ColorScheme, garraVan.Vars.CurentColorScheme)
            App.Core.AppSession.RefreshColors()
        End If
    End Sub

    ''' <summary>
    ''' Writes every setting from the form into garraVan.Vars, rebuilds the sound-card list only
    ''' when audio settings changed, then exports, stores and closes. Nothing here is wrapped in a
    ''' Try, so an exception leaves the form open and SettingsSaved unset.
    ''' </summary>
    Private Sub SaveSettings(sender As Object, e As EventArgs)
        Dim wasapiBuffer As Integer
        Dim wdmBuffer As Integer
        Dim card As garraVan.SoundCard.Item

        ' These general options are copied every time, whether or not the audio configuration
        ' below is rebuilt.
        garraVan.Vars.IsPassiveMode = PassiveModeCheckBox.Checked
        garraVan.Vars.AppplicationLanguage = CStr(_applicationLanguageCombo.SelectedItem)
        garraVan.Vars.DateFormat = _dateFormatBox.Text
        ' ProgramPriority stores the combo's position, not its text, so reordering that combo's
        ' items changes what saved numbers mean; with nothing selected it stores -1.
        garraVan.Vars.ProgramPriority = _monitorOptionCombo.SelectedIndex
        garraVan.Vars.SearchResult = CInt(_searchResultBox.Value)
        garraVan.Vars.LogActive = EnableErrorLogCheckBox.Checked
        garraVan.Vars.AlwaysOnTop = _alwaysOnTopCheck.Checked
        garraVan.Vars.Minimize2Tray = _minimizeToTrayCheck.Checked
        garraVan.Vars.PreventDoubleStart = PreventDoubleStartCheckBox.Checked
        ' CInt on a NumericUpDown Decimal rounds to the nearest even integer at .5, so 2.5 becomes
        ' 2 and 3.5 becomes 4.
        garraVan.Vars.KeepInPlaylistCount = CInt(KeepInPlaylistUpDown.Value)
        garraVan.Vars.EventsStopButton = EnableEventsStopButtonCheckBox.Checked

        ' VB's Or evaluates both operands, so HasUnsavedChanges() always runs even when _isDirty
        ' is already true.
        If HasUnsavedChanges() Or _isDirty Then
            ' The exclamation box appears when either the stored mode or the newly selected mode
            ' is index 0; it only informs and does not stop the rebuild.
            If garraVan.Vars.AudioMode = 0 Or AudioModeCombo.SelectedIndex = 0 Then
                MsgBox(GetLocalizedString(_languageFile, "", ""), MsgBoxStyle.Exclamation)
            End If

            ' Every engine belonging to the current card list is released before the list is
            ' emptied and replaced.
            For Each existingCard As garraVan.SoundCard.Item In garraVan.Vars.sound_cards.SoundCardsList
                ReleaseCardEngine(existingCard)
            Next

            ' Both buffer values are read from the old Main1 entry before Clear below; after the
            ' clear GetCard would have no Main1 entry to read.
            wasapiBuffer = GetCard(garraVan.Vars.sound_cards, garraVan.SoundCard.CardTypes.Main1).WASAPI_BUFFER
            wdmBuffer = GetCard(garraVan.Vars.sound_cards, garraVan.SoundCard.CardTypes.Main1).WDM_BUFFER

            garraVan.Vars.sound_cards.SoundCardsList.Clear()
            ' Only the buffer for the selected mode takes the box value and the other keeps the
            ' old Main1 value. For example, mode 0 with a box value of 200 and an old WASAPI
            ' buffer of 50 saves WDM 200 and WASAPI 50.
            If AudioModeCombo.SelectedIndex = 0 Then
                wdmBuffer = CInt(BufferNumericUpDown.Value)
            Else
                wasapiBuffer = CInt(BufferNumericUpDown.Value)
            End If

            ' Each card combo must hold a CardSettings item: CType fails on any other type and a
            ' Nothing selection fails on .Name. Any failure stops the save with the list only
            ' partly rebuilt.
            card = CreateSoundCardItem(garraVan.SoundCard.CardTypes.Main1, CType(MainCard1ComboBox.SelectedItem, CardSettings).Name, AudioModeCombo.SelectedIndex, MainChannel1ComboBox.SelectedIndex, CType(MainCard1ComboBox.SelectedItem, CardSettings).Value, wasapiBuffer, wdmBuffer, CInt(InputBufferNumericUpDown.Value), CInt(MixerBufferNumericUpDown.Value))
            garraVan.Vars.sound_cards.SoundCardsList.Add(card)
            ' Every entry shares the same mode, WASAPI, WDM, input and mixer buffer values; only
            ' the card type, card name and value, and channel index differ.
            card = CreateSoundCardItem(garraVan.SoundCard.CardTypes.Main2, CType(MainCard2ComboBox.SelectedItem, CardSettings).Name, AudioModeCombo.SelectedIndex, MainChannel2ComboBox.SelectedIndex, CType(MainCard2ComboBox.SelectedItem, CardSettings).Value, wasapiBuffer, wdmBuffer, CInt(InputBufferNumericUpDown.Value), CInt(MixerBufferNumericUpDown.Value))
            garraVan.Vars.sound_cards.SoundCardsList.Add(card)
            card = CreateSoundCardItem(garraVan.SoundCard.CardTypes.Main3, CType(MainCard3ComboBox.SelectedItem, CardSettings).Name, AudioModeCombo.SelectedIndex, MainChannel3ComboBox.SelectedIndex, CType(MainCard3ComboBox.SelectedItem, CardSettings).Value, wasapiBuffer, wdmBuffer, CInt(InputBufferNumericUpDown.Value), CInt(MixerBufferNumericUpDown.Value))
            garraVan.Vars.sound_cards.SoundCardsList.Add(card)
            card = CreateSoundCardItem(garraVan.SoundCard.CardTypes.Main4, CType(MainCard4ComboBox.SelectedItem, CardSettings).Name, AudioModeCombo.SelectedIndex, MainChannel4ComboBox.SelectedIndex, CType(MainCard4ComboBox.SelectedItem, CardSettings).Value, wasapiBuffer, wdmBuffer, CInt(InputBufferNumericUpDown.Value), CInt(MixerBufferNumericUpDown.Value))
            garraVan.Vars.sound_cards.SoundCardsList.Add(card)
            card = CreateSoundCardItem(garraVan.SoundCard.CardTypes.Main5, CType(MainCard5ComboBox.SelectedItem, CardSettings).Name, AudioModeCombo.SelectedIndex, MainChannel5ComboBox.SelectedIndex, CType(MainCard5ComboBox.SelectedItem, CardSettings).Value, wasapiBuffer, wdmBuffer, CInt(InputBufferNumericUpDown.Value), CInt(MixerBufferNumericUpDown.Value))
            garraVan.Vars.sound_cards.SoundCardsList.Add(card)
            card = CreateSoundCardItem(garraVan.SoundCard.CardTypes.Main6, CType(MainCard6ComboBox.SelectedItem, CardSettings).Name, AudioModeCombo.SelectedIndex, MainChannel6ComboBox.SelectedIndex, CType(MainCard6ComboBox.SelectedItem, CardSettings).Value, wasapiBuffer, wdmBuffer, CInt(InputBufferNumericUpDown.Value), CInt(MixerBufferNumericUpDown.Value))
            garraVan.Vars.sound_cards.SoundCardsList.Add(card)
            card = CreateSoundCardItem(garraVan.SoundCard.CardTypes.Main7, CType(MainCard7ComboBox.SelectedItem, CardSettings).Name, AudioModeCombo.SelectedIndex, MainChannel7ComboBox.SelectedIndex, CType(MainCard7ComboBox.SelectedItem, CardSettings).Value, wasapiBuffer, wdmBuffer, CInt(InputBufferNumericUpDown.Value), CInt(MixerBufferNumericUpDown.Value))
            garraVan.Vars.sound_cards.SoundCardsList.Add(card)
            card = CreateSoundCardItem(garraVan.SoundCard.CardTypes.Main8, CType(MainCard8ComboBox.SelectedItem, CardSettings).Name, AudioModeCombo.SelectedIndex, MainChannel8ComboBox.SelectedIndex, CType(MainCard8ComboBox.SelectedItem, CardSettings).Value, wasapiBuffer, wdmBuffer, CInt(InputBufferNumericUpDown.Value), CInt(MixerBufferNumericUpDown.Value))
            garraVan.Vars.sound_cards.SoundCardsList.Add(card)
            ' After the eight main outputs come Monitor, Sweepers, VoiceTrack and Carts, then Aux1
            ' to Aux5 and Input, giving 18 entries in this fixed order.
            card = CreateSoundCardItem(garraVan.SoundCard.CardTypes.Monitor, CType(MonitorCardComboBox.SelectedItem, CardSettings).Name, AudioModeCombo.SelectedIndex, MonitorChannelComboBox.SelectedIndex, CType(MonitorCardComboBox.SelectedItem, CardSettings).Value, wasapiBuffer, wdmBuffer, CInt(InputBufferNumericUpDown.Value), CInt(MixerBufferNumericUpDown.Value))
            garraVan.Vars.sound_cards.SoundCardsList.Add(card)
            card = CreateSoundCardItem(garraVan.SoundCard.CardTypes.Sweepers, CType(SweeperCardComboBox.SelectedItem, CardSettings).Name, AudioModeCombo.SelectedIndex, SweeperChannelComboBox.SelectedIndex, CType(SweeperCardComboBox.SelectedItem, CardSettings).Value, wasapiBuffer, wdmBuffer, CInt(InputBufferNumericUpDown.Value), CInt(MixerBufferNumericUpDown.Value))
            garraVan.Vars.sound_cards.SoundCardsList.Add(card)
            card = CreateSoundCardItem(garraVan.SoundCard.CardTypes.VoiceTrack, CType(VtCardCombo.SelectedItem, CardSettings).Name, AudioModeCombo.SelectedIndex, VtChannelCombo.SelectedIndex, CType(VtCardCombo.SelectedItem, CardSettings).Value, wasapiBuffer, wdmBuffer, CInt(InputBufferNumericUpDown.Value), CInt(MixerBufferNumericUpDown.Value))
            garraVan.Vars.sound_cards.SoundCardsList.Add(card)
            card = CreateSoundCardItem(garraVan.SoundCard.CardTypes.Carts, CType(CartsCardCombo.SelectedItem, CardSettings).Name, AudioModeCombo.SelectedIndex, CartsChannelCombo.SelectedIndex, CType(CartsCardCombo.SelectedItem, CardSettings).Value, wasapiBuffer, wdmBuffer, CInt(InputBufferNumericUpDown.Value), CInt(MixerBufferNumericUpDown.Value))
            garraVan.Vars.sound_cards.SoundCardsList.Add(card)
            card = CreateSoundCardItem(garraVan.SoundCard.CardTypes.Aux1, CType(Aux1CardComboBox.SelectedItem, CardSettings).Name, AudioModeCombo.SelectedIndex, Aux1ChannelComboBox.SelectedIndex, CType(Aux1CardComboBox.SelectedItem, CardSettings).Value, wasapiBuffer, wdmBuffer, CInt(InputBufferNumericUpDown.Value), CInt(MixerBufferNumericUpDown.Value))
            garraVan.Vars.sound_cards.SoundCardsList.Add(card)
            card = CreateSoundCardItem(garraVan.SoundCard.CardTypes.Aux2, CType(Aux2CardCombo.SelectedItem, CardSettings).Name, AudioModeCombo.SelectedIndex, Aux2ChannelCombo.SelectedIndex, CType(Aux2CardCombo.SelectedItem, CardSettings).Value, wasapiBuffer, wdmBuffer, CInt(InputBufferNumericUpDown.Value), CInt(MixerBufferNumericUpDown.Value))
            garraVan.Vars.sound_cards.SoundCardsList.Add(card)
            card = CreateSoundCardItem(garraVan.SoundCard.CardTypes.Aux3, CType(Aux3CardCombo.SelectedItem, CardSettings).Name, AudioModeCombo.SelectedIndex, Aux3ChannelCombo.SelectedIndex, CType(Aux3CardCombo.SelectedItem, CardSettings).Value, wasapiBuffer, wdmBuffer, CInt(InputBufferNumericUpDown.Value), CInt(MixerBufferNumericUpDown.Value))
            garraVan.Vars.sound_cards.SoundCardsList.Add(card)
            card = CreateSoundCardItem(garraVan.SoundCard.CardTypes.Aux4, CType(Aux4CardCombo.SelectedItem, CardSettings).Name, AudioModeCombo.SelectedIndex, Aux4ChannelCombo.SelectedIndex, CType(Aux4CardCombo.SelectedItem, CardSettings).Value, wasapiBuffer, wdmBuffer, CInt(InputBufferNumericUpDown.Value), CInt(MixerBufferNumericUpDown.Value))
            garraVan.Vars.sound_cards.SoundCardsList.Add(card)
            card = CreateSoundCardItem(garraVan.SoundCard.CardTypes.Aux5, CType(Aux5CardCombo.SelectedItem, CardSettings).Name, AudioModeCombo.SelectedIndex, Aux5ChannelCombo.SelectedIndex, CType(Aux5CardCombo.SelectedItem, CardSettings).Value, wasapiBuffer, wdmBuffer, CInt(InputBufferNumericUpDown.Value), CInt(MixerBufferNumericUpDown.Value))
            garraVan.Vars.sound_cards.SoundCardsList.Add(card)
            ' The Input entry has no channel combo and always gets channel index 0.
            card = CreateSoundCardItem(garraVan.SoundCard.CardTypes.Input, CType(InputCardComboBox.SelectedItem, CardSettings).Name, AudioModeCombo.SelectedIndex, 0, CType(InputCardComboBox.SelectedItem, CardSettings).Value, wasapiBuffer, wdmBuffer, CInt(InputBufferNumericUpDown.Value), CInt(MixerBufferNumericUpDown.Value))
            garraVan.Vars.sound_cards.SoundCardsList.Add(card)
            ' The rebuilt list is persisted before AppSession reloads sound cards, so the reload
            ' sees the new configuration.
            SaveSoundCards(garraVan.Vars.sound_cards)
            App.Core.AppSession.ReloadSoundCards()
        End If

        ' From here the rest of the options are copied every time, after any sound-card rebuild
        ' has finished.
        garraVan.Vars.in_Fade2Input = _enablePluginCheck.Checked
        ' The input fade values go through CDbl, so fractions entered in those boxes are kept,
        ' unlike the CInt fields around them.
        garraVan.Vars.InputFadeIn = CDbl(InputFadeInNumeric.Value)
        garraVan.Vars.InputFadeOut = CDbl(InputFadeOutNumeric.Value)
        garraVan.Vars.dur_fadeout = CInt(FadeOutDurationSelector.Value)
        garraVan.Vars.vol_overlay = CInt(OverlayNumericUpDown.Value)
        garraVan.Vars.vol_onsweeper = CInt(SweeperSongVolumeNumericUpDown.Value)
        garraVan.Vars.vol_vt = CInt(VtVolumeNumeric.Value)
        garraVan.Vars.AutoDJStart = _autoDjCheck.Checked
        garraVan.Vars.AutoPlay = _autoPlayCheck.Checked
        garraVan.Vars.HighPlayedArtists = HighlightPlayedArtistCheck.Checked
        ' The repeat intervals for track, artist, title and album each come from their own box and
        ' are stored as whole numbers.
        garraVan.Vars.RepeatTrackInterval = CInt(_fadeInValue.Value)
        garraVan.Vars.RepeatArtistInteval = CInt(_fadeOutValue.Value)
        garraVan.Vars.RepeatTitleInteval = CInt(TitleRepeatBox.Value)
        garraVan.Vars.RepeatAlbumInteval = CInt(AlbumRepeatBox.Value)
        garraVan.Vars.ArtistSeparation = ArtistSeparationCheck.Checked
        garraVan.Vars.ResetSubcategories = ResetSubcategoryCheck.Checked
        garraVan.Vars.SweeperIntroOverride = CInt(_sweeperIntroBox.Value)
        garraVan.Vars.SweeperOverrideFit = SweeperFitCheck.Checked
        garraVan.Vars.remove_silence = _removeSilenceCheck.Checked
        garraVan.Vars.ThresholdStart = CInt(_thresholdStartBox.Value)
        garraVan.Vars.ThresholdNext = CInt(_thresholdNextBox.Value)
        garraVan.Vars.ThresholdEnd = CInt(_thresholdEndBox.Value)
        garraVan.Vars.StationName = _stationNameBox.Text
        garraVan.Vars.StationSlogan = _stationSloganBox.Text
        ' When GetVarsFlag() is false the stopped artist and title are not taken from their boxes.
        ' They copy the station name and slogan instead, which is why StationName and
        ' StationSlogan are assigned first.
        If GetVarsFlag() Then
            garraVan.Vars.Stopped_Artist = StoppedArtistBoxProperty.Text
            garraVan.Vars.Stopped_Title = StoppedTitleBoxProperty.Text
        Else
            garraVan.Vars.Stopped_Artist = garraVan.Vars.StationName
            garraVan.Vars.Stopped_Title = garraVan.Vars.StationSlogan
        End If
        garraVan.Vars.LineInTitle = LineInTitleText.Text
        garraVan.Vars.EnableLineInTitle = LineInEnableCheck.Checked
        ' The history retention in days comes straight from the box, with no further range check
        ' in this method.
        garraVan.Vars.DAYS_2_KEEP_HISTORY = CInt(HistoryDaysBox.Value)
        garraVan.Vars.ReducePriorityBy = ReducePriorityBox.Value
        garraVan.Vars.DefaultTrackPriority = CDbl(DefaultPriorityBox.Value)
        garraVan.Vars.EnableArtwork = ArtworkCheck.Checked
        garraVan.Vars.ArtworkPath = ArtworkPathBox.Text
        garraVan.Vars.preLoadTrack = CInt(PreloadSecondsBox.Value)
        garraVan.Vars.stopFadeDuration = CInt(StopFadeOutBox.Value)
        garraVan.Vars.SmatEventInterval = CInt(SmartEventsIntervalBox.Value)
        ' Same three colour steps as ApplyColorScheme but without the _isInitialized check, so the
        ' chosen scheme is always applied on save.
        garraVan.Vars.CurentColorScheme = CStr(StyleCombo.SelectedItem)
        LoadColorScheme(garraVan.Vars.ColorScheme, garraVan.Vars.CurentColorScheme)
        App.Core.AppSession.RefreshColors()
        ' The XML export and the parameterless SaveSettings overload run only after every Vars
        ' field above has been written, so both see the final values.
        XmlExporter.ExportToXml()
        SaveSettings()
        ' SettingsSaved is set only once both the export and the store return without an
        ' exception; Close then ends the dialog.
        App.Core.AppSession.SettingsSaved = True
        Close()
    End Sub

End Class
