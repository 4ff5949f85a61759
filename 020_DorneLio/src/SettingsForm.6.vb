Imports garraVan

Partial Public Class SettingsForm
    Inherits Form

#Region "Vars"
#End Region

#Region "Other Functions"
    ''' <summary>
    ''' Starts a process from a path built on the startup folder; nothing is saved and the dialog
    ''' stays open.
    ''' </summary>
    Private Sub OnApplyClicked(sender As Object, e As EventArgs)
        Try
            StartProcess(CombinePaths(GetStartupPath(), ""))
        Catch ex As Exception
            ShowMessageBox(GetExceptionMessage(ex), MsgBoxStyle.OkOnly, Nothing)
        End Try
    End Sub

    Private Sub OnColorSchemeChanged(sender As Object, e As EventArgs)
        ' Skips the preview until _isLoaded is set, so selection changes made before then do
        ' nothing.
        If _isLoaded Then
            ' The scheme is applied as soon as it is picked, before Save is pressed; SaveSettings
            ' repeats the same steps, so a previewed scheme is still stored only on save.
            Vars.CurentColorScheme = ObjectToString(GetSelectedItem(StyleCombo))
            LoadColorScheme(Vars.ColorScheme, Vars.CurentColorScheme)
            ' Calls gfj on PlaybackEngine after loading the scheme, the same call SaveSettings
            ' makes after it applies a scheme.
            My.Forms.PlaybackEngine.gfj()
        End If
    End Sub

    ''' <summary>
    ''' Copies every control back into Vars in a fixed order: general options, then the sound card
    ''' list when changed, then playback, rotation, station and artwork values, then the colour
    ''' scheme. It then persists everything and closes the form.
    ''' </summary>
    Private Sub SaveSettings(sender As Object, e As EventArgs)
        Dim wasapiBuffer As Integer
        Dim wdmBuffer As Integer
        Dim cardItem As SoundCard.Item

        ' These general options are written on every save, whether or not the audio settings
        ' changed.
        Vars.IsPassiveMode = IsChecked(PassiveModeCheckBox)
        Vars.AppplicationLanguage = ObjectToString(GetSelectedItem(_languageCombo))
        Vars.DateFormat = GetTextBoxValue(_dateFormatBox)

        Vars.ProgramPriority = GetSelectedIndex(_miscFirstCombo)
        Vars.SearchResult = DecimalToInt(GetNumericValue(_miscNumeric))
        Vars.LogActive = IsChecked(EnableErrorLogCheckBox)
        Vars.AlwaysOnTop = IsChecked(_alwaysOnTopCheckBox)
        Vars.Minimize2Tray = IsChecked(_minimize2TrayCheckBox)
        Vars.PreventDoubleStart = IsChecked(PreventDoubleStartCheckBox)
        Vars.KeepInPlaylistCount = DecimalToInt(GetNumericValue(KeepInPlaylistInput))
        Vars.EventsStopButton = IsChecked(EventsStopCheck)

        ' Or does not short-circuit, so HasUnsavedChanges is always called even when _isDirty is
        ' already True.
        If HasUnsavedChanges() Or _isDirty Then
            ' The warning is shown when either the stored or the newly selected audio mode has
            ' index 0. It does not stop the save.
            If Vars.AudioMode = 0 Or GetSelectedIndex(AudioModeCombo) = 0 Then
                ShowMessageBox(GetLangString(_installPath, "", ""), MsgBoxStyle.Exclamation, Nothing)
            End If

            ' Every existing card's engine is released before the list is emptied and rebuilt.
            For Each card As SoundCard.Item In Vars.sound_cards.SoundCardsList
                ReleaseSoundEngine(card)
            Next

            ' Both buffer sizes are read from the current Main1 entry. This has to happen before
            ' the Clear on the next lines, which discards that entry.
            wasapiBuffer = GetCard(Vars.sound_cards, SoundCard.CardTypes.Main1).WASAPI_BUFFER
            wdmBuffer = GetCard(Vars.sound_cards, SoundCard.CardTypes.Main1).WDM_BUFFER
            Vars.sound_cards.SoundCardsList.Clear()

            ' Only one of the two buffers takes the dialog value, chosen by the mode index; the
            ' other keeps Main1's previous value. For example, with mode index 0 and 200 in the
            ' box, wdmBuffer becomes 200 while wasapiBuffer stays as it was.
            If GetSelectedIndex(AudioModeCombo) = 0 Then
                wdmBuffer = DecimalToInt(GetNumericValue(BufferNumericUpDown))
            Else
                wasapiBuffer = DecimalToInt(GetNumericValue(BufferNumericUpDown))
            End If

            ' Each output entry takes the display text and key of the selected DeviceEntry, the
            ' shared audio mode index, its own channel index, both buffer sizes, and the shared
            ' input and mixer buffer values. All 18 entries use the same buffer and mode values.
            cardItem = CreateSoundCardItem(SoundCard.CardTypes.Main1, CType(GetSelectedItem(MainCard1ComboBox), DeviceEntry).Text, GetSelectedIndex(AudioModeCombo), GetSelectedIndex(MainChannel1ComboBox), CType(GetSelectedItem(MainCard1ComboBox), DeviceEntry).Key, wasapiBuffer, wdmBuffer, DecimalToInt(GetNumericValue(InputBufferNumericUpDown)), DecimalToInt(GetNumericValue(MixerBufferNumericUpDown)))
            Vars.sound_cards.SoundCardsList.Add(cardItem)

            cardItem = CreateSoundCardItem(SoundCard.CardTypes.Main2, CType(GetSelectedItem(MainCard2Box), DeviceEntry).Text, GetSelectedIndex(AudioModeCombo), GetSelectedIndex(MainChannel2Box), CType(GetSelectedItem(MainCard2Box), DeviceEntry).Key, wasapiBuffer, wdmBuffer, DecimalToInt(GetNumericValue(InputBufferNumericUpDown)), DecimalToInt(GetNumericValue(MixerBufferNumericUpDown)))
            Vars.sound_cards.SoundCardsList.Add(cardItem)

            cardItem = CreateSoundCardItem(SoundCard.CardTypes.Main3, CType(GetSelectedItem(MainCard3Box), DeviceEntry).Text, GetSelectedIndex(AudioModeCombo), GetSelectedIndex(MainChannel3Box), CType(GetSelectedItem(MainCard3Box), DeviceEntry).Key, wasapiBuffer, wdmBuffer, DecimalToInt(GetNumericValue(InputBufferNumericUpDown)), DecimalToInt(GetNumericValue(MixerBufferNumericUpDown)))
            Vars.sound_cards.SoundCardsList.Add(cardItem)

            cardItem = CreateSoundCardItem(SoundCard.CardTypes.Main4, CType(GetSelectedItem(MainCard4Box), DeviceEntry).Text, GetSelectedIndex(AudioModeCombo), GetSelectedIndex(MainChannel4Box), CType(GetSelectedItem(MainCard4Box), DeviceEntry).Key, wasapiBuffer, wdmBuffer, DecimalToInt(GetNumericValue(InputBufferNumericUpDown)), DecimalToInt(GetNumericValue(MixerBufferNumericUpDown)))
            Vars.sound_cards.SoundCardsList.Add(cardItem)

            cardItem = CreateSoundCardItem(SoundCard.CardTypes.Main5, CType(GetSelectedItem(MainCard5Box), DeviceEntry).Text, GetSelectedIndex(AudioModeCombo), GetSelectedIndex(MainChannel5Box), CType(GetSelectedItem(MainCard5Box), DeviceEntry).Key, wasapiBuffer, wdmBuffer, DecimalToInt(GetNumericValue(InputBufferNumericUpDown)), DecimalToInt(GetNumericValue(MixerBufferNumericUpDown)))
            Vars.sound_cards.SoundCardsList.Add(cardItem)

            cardItem = CreateSoundCardItem(SoundCard.CardTypes.Main6, CType(GetSelectedItem(MainCard6Box), DeviceEntry).Text, GetSelectedIndex(AudioModeCombo), GetSelectedIndex(MainChannel6Box), CType(GetSelectedItem(MainCard6Box), DeviceEntry).Key, wasapiBuffer, wdmBuffer, DecimalToInt(GetNumericValue(InputBufferNumericUpDown)), DecimalToInt(GetNumericValue(MixerBufferNumericUpDown)))
            Vars.sound_cards.SoundCardsList.Add(cardItem)

            cardItem = CreateSoundCardItem(SoundCard.CardTypes.Main7, CType(GetSelectedItem(MainCard7Box), DeviceEntry).Text, GetSelectedIndex(AudioModeCombo), GetSelectedIndex(MainChannel7Box), CType(GetSelectedItem(MainCard7Box), DeviceEntry).Key, wasapiBuffer, wdmBuffer, DecimalToInt(GetNumericValue(InputBufferNumericUpDown)), DecimalToInt(GetNumericValue(MixerBufferNumericUpDown)))
            Vars.sound_cards.SoundCardsList.Add(cardItem)

            cardItem = CreateSoundCardItem(SoundCard.CardTypes.Main8, CType(GetSelectedItem(MainCard8Box), DeviceEntry).Text, GetSelectedIndex(AudioModeCombo), GetSelectedIndex(MainChannel8Box), CType(GetSelectedItem(MainCard8Box), DeviceEntry).Key, wasapiBuffer, wdmBuffer, DecimalToInt(GetNumericValue(InputBufferNumericUpDown)), DecimalToInt(GetNumericValue(MixerBufferNumericUpDown)))
            Vars.sound_cards.SoundCardsList.Add(cardItem)

            ' Monitor, sweeper, voice track and carts outputs follow the eight main outputs, built
            ' the same way from their own card and channel combos.
            cardItem = CreateSoundCardItem(SoundCard.CardTypes.Monitor, CType(GetSelectedItem(MonitorCardComboBox), DeviceEntry).Text, GetSelectedIndex(AudioModeCombo), GetSelectedIndex(MonitorChannelComboBox), CType(GetSelectedItem(MonitorCardComboBox), DeviceEntry).Key, wasapiBuffer, wdmBuffer, DecimalToInt(GetNumericValue(InputBufferNumericUpDown)), DecimalToInt(GetNumericValue(MixerBufferNumericUpDown)))
            Vars.sound_cards.SoundCardsList.Add(cardItem)

            cardItem = CreateSoundCardItem(SoundCard.CardTypes.Sweeper, CType(GetSelectedItem(SweeperCardComboBox), DeviceEntry).Text, GetSelectedIndex(AudioModeCombo), GetSelectedIndex(SweeperChannelComboBox), CType(GetSelectedItem(SweeperCardComboBox), DeviceEntry).Key, wasapiBuffer, wdmBuffer, DecimalToInt(GetNumericValue(InputBufferNumericUpDown)), DecimalToInt(GetNumericValue(MixerBufferNumericUpDown)))
            Vars.sound_cards.SoundCardsList.Add(cardItem)

            cardItem = CreateSoundCardItem(SoundCard.CardTypes.VoiceTrack, CType(GetSelectedItem(VtCardCombo), DeviceEntry).Text, GetSelectedIndex(AudioModeCombo), GetSelectedIndex(VtChannelCombo), CType(GetSelectedItem(VtCardCombo), DeviceEntry).Key, wasapiBuffer, wdmBuffer, DecimalToInt(GetNumericValue(InputBufferNumericUpDown)), DecimalToInt(GetNumericValue(MixerBufferNumericUpDown)))
            Vars.sound_cards.SoundCardsList.Add(cardItem)

            cardItem = CreateSoundCardItem(SoundCard.CardTypes.Carts, CType(GetSelectedItem(CartsCardCombo), DeviceEntry).Text, GetSelectedIndex(AudioModeCombo), GetSelectedIndex(CartsChannelCombo), CType(GetSelectedItem(CartsCardCombo), DeviceEntry).Key, wasapiBuffer, wdmBuffer, DecimalToInt(GetNumericValue(InputBufferNumericUpDown)), DecimalToInt(GetNumericValue(MixerBufferNumericUpDown)))
            Vars.sound_cards.SoundCardsList.Add(cardItem)

            ' The five auxiliary outputs are added in order Aux1 to Aux5, each with its own card
            ' and channel combo.
            cardItem = CreateSoundCardItem(SoundCard.CardTypes.Aux1, CType(GetSelectedItem(Aux1CardComboBox), DeviceEntry).Text, GetSelectedIndex(AudioModeCombo), GetSelectedIndex(Aux1ChannelComboBox), CType(GetSelectedItem(Aux1CardComboBox), DeviceEntry).Key, wasapiBuffer, wdmBuffer, DecimalToInt(GetNumericValue(InputBufferNumericUpDown)), DecimalToInt(GetNumericValue(MixerBufferNumericUpDown)))
            Vars.sound_cards.SoundCardsList.Add(cardItem)

            cardItem = CreateSoundCardItem(SoundCard.CardTypes.Aux2, CType(GetSelectedItem(Aux2CardCombo), DeviceEntry).Text, GetSelectedIndex(AudioModeCombo), GetSelectedIndex(Aux2ChannelCombo), CType(GetSelectedItem(Aux2CardCombo), DeviceEntry).Key, wasapiBuffer, wdmBuffer, DecimalToInt(GetNumericValue(InputBufferNumericUpDown)), DecimalToInt(GetNumericValue(MixerBufferNumericUpDown)))
            Vars.sound_cards.SoundCardsList.Add(cardItem)

            cardItem = CreateSoundCardItem(SoundCard.CardTypes.Aux3, CType(GetSelectedItem(Aux3CardCombo), DeviceEntry).Text, GetSelectedIndex(AudioModeCombo), GetSelectedIndex(Aux3ChannelCombo), CType(GetSelectedItem(Aux3CardCombo), DeviceEntry).Key, wasapiBuffer, wdmBuffer, DecimalToInt(GetNumericValue(InputBufferNumericUpDown)), DecimalToInt(GetNumericValue(MixerBufferNumericUpDown)))
            Vars.sound_cards.SoundCardsList.Add(cardItem)

            cardItem = CreateSoundCardItem(SoundCard.CardTypes.Aux4, CType(GetSelectedItem(Aux4CardCombo), DeviceEntry).Text, GetSelectedIndex(AudioModeCombo), GetSelectedIndex(Aux4ChannelCombo), CType(GetSelectedItem(Aux4CardCombo), DeviceEntry).Key, wasapiBuffer, wdmBuffer, DecimalToInt(GetNumericValue(InputBufferNumericUpDown)), DecimalToInt(GetNumericValue(MixerBufferNumericUpDown)))
            Vars.sound_cards.SoundCardsList.Add(cardItem)

            cardItem = CreateSoundCardItem(SoundCard.CardTypes.Aux5, CType(GetSelectedItem(Aux5CardCombo), DeviceEntry).Text, GetSelectedIndex(AudioModeCombo), GetSelectedIndex(Aux5ChannelCombo), CType(GetSelectedItem(Aux5CardCombo), DeviceEntry).Key, wasapiBuffer, wdmBuffer, DecimalToInt(GetNumericValue(InputBufferNumericUpDown)), DecimalToInt(GetNumericValue(MixerBufferNumericUpDown)))
            Vars.sound_cards.SoundCardsList.Add(cardItem)

            ' The input entry has no channel combo and always gets channel index 0.
            cardItem = CreateSoundCardItem(SoundCard.CardTypes.Input, CType(GetSelectedItem(InputCardComboBox), DeviceEntry).Text, GetSelectedIndex(AudioModeCombo), 0, CType(GetSelectedItem(InputCardComboBox), DeviceEntry).Key, wasapiBuffer, wdmBuffer, DecimalToInt(GetNumericValue(InputBufferNumericUpDown)), DecimalToInt(GetNumericValue(MixerBufferNumericUpDown)))
            Vars.sound_cards.SoundCardsList.Add(cardItem)
            ' Saved only after all 18 entries are added, so the stored list always holds one entry
            ' for each card type.
            SaveSoundCards(Vars.sound_cards)

            ' The flag on PlaybackEngine is set only when the sound card list was rebuilt.
            My.Forms.PlaybackEngine.iwg = True
        End If

        Vars.in_Fade2Input = IsChecked(_fadeTwoInputCheckBox)
        ' The input fade times are kept as Double, while the other fade and volume values are
        ' converted to Integer.
        Vars.InputFadeIn = DecimalToDouble(GetNumericValue(InputFadeInBox))
        Vars.InputFadeOut = DecimalToDouble(GetNumericValue(InputFadeOutBox))
        Vars.dur_fadeout = DecimalToInt(GetNumericValue(FadeOutDurationNumeric))
        Vars.vol_overlay = DecimalToInt(GetNumericValue(OverlayNumeric))
        Vars.vol_onsweeper = DecimalToInt(GetNumericValue(SweeperSongVolumeNumeric))
        Vars.vol_vt = DecimalToInt(GetNumericValue(VtVolumeNumeric))
        Vars.AutoDJStart = IsChecked(_autoDjStartCheckBox)
        Vars.AutoPlay = IsChecked(_autoPlayCheckBox)
        Vars.HighPlayedArtists = IsChecked(HighlightPlayedArtistCheck)
        Vars.RepeatTrackInterval = DecimalToInt(GetNumericValue(_optionsNumeric))
        Vars.RepeatArtistInteval = DecimalToInt(GetNumericValue(_optionsSecondNumeric))
        Vars.RepeatTitleInteval = DecimalToInt(GetNumericValue(TitleRepeatBox))
        Vars.RepeatAlbumInteval = DecimalToInt(GetNumericValue(AlbumRepeatBox))
        Vars.ArtistSeparation = IsChecked(ArtistSeparationCheck)
        Vars.ResetSubcategories = IsChecked(ResetSubcategoryCheck)
        Vars.SweeperIntroOverride = DecimalToInt(GetNumericValue(_advancedNumeric))
        Vars.SweeperOverrideFit = IsChecked(SweeperFitCheckBox)
        Vars.remove_silence = IsChecked(_advancedCheck)
        Vars.ThresholdStart = DecimalToInt(GetNumericValue(_advancedFirstNumeric))
        Vars.ThresholdNext = DecimalToInt(GetNumericValue(_inputNumeric))
        Vars.ThresholdEnd = DecimalToInt(GetNumericValue(_advancedSecondNumeric))
        Vars.StationName = GetTextBoxValue(_overlayTextBox)
        Vars.StationSlogan = GetTextBoxValue(_fadeTextBox)

        ' When ReadVarsFlag returns False, the stopped artist and title copy the station name and
        ' slogan saved just above. Otherwise they come from their own text boxes.
        If Not ReadVarsFlag() Then
            Vars.Stopped_Artist = Vars.StationName
            Vars.Stopped_Title = Vars.StationSlogan
        Else
            Vars.Stopped_Artist = GetTextBoxValue(StationNameTextBox)
            Vars.Stopped_Title = GetTextBoxValue(SloganTextBox)
        End If
        Vars.LineInTitle = GetTextBoxValue(LineInTitleTextBox)
        Vars.EnableLineInTitle = IsChecked(LineInEnableCheckBox)

        Vars.EnableArtwork = IsChecked(ArtworkCheck)
        Vars.ArtworkPath = GetTextBoxValue(ArtworkPathBox)
        Vars.preLoadTrack = DecimalToInt(GetNumericValue(PreloadBox))
        Vars.stopFadeDuration = DecimalToInt(GetNumericValue(StopFadeOutBox))
        Vars.SmatEventInterval = DecimalToInt(GetNumericValue(SmartEventsIntervalBox))
        Vars.DAYS_2_KEEP_HISTORY = DecimalToInt(GetNumericValue(HistoryDaysBox))
        ' Stored as the raw Decimal from the control, unlike the neighbouring values, which are
        ' converted.
        Vars.ReducePriorityBy = GetNumericValue(ReducePriorityInput)
        Vars.DefaultTrackPriority = DecimalToDouble(GetNumericValue(DefaultPriorityBox))

        ' Applies the selected scheme whether or not _isLoaded is set. Unlike the preview, it also
        ' calls gfg after gfj.
        Vars.CurentColorScheme = ObjectToString(GetSelectedItem(StyleCombo))
        LoadColorScheme(Vars.ColorScheme, Vars.CurentColorScheme)
        My.Forms.PlaybackEngine.gfj()
        My.Forms.PlaybackEngine.gfg()

        ' Items are exported before the general settings are saved. The form closes only after
        ' both calls return.
        XmlItemStore.ExportItems()
        ' Calls the parameterless SaveSettings, a different overload from this handler, which
        ' takes sender and e.
        SaveSettings()
        CloseForm(Me)
    End Sub
#End Region

End Class
