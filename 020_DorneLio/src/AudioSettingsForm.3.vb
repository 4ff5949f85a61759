' Fills the audio settings dialog from the shared Vars values when it loads, and translates its
' captions from a per-language XML file. The Load handler calls four steps in a fixed order:
' device loading, localization, copying settings into controls, and plugin export. It then locks
' several controls when GetVarsFlag returns False. LocalizeControls walks the control tree to set
' captions, then sets container captions by hand. LoadSettingsIntoControls copies values in
' separate Try blocks, so a failure in one group does not stop the later groups.
Imports System.IO
Imports garraVan
Imports garraVan.Evritec.Forms.Controls

Partial Public Class AudioSettingsForm
    Inherits Form

    Private WithEvents StopTitleGroupProperty As GroupBox
    Private WithEvents StoppedTitleBoxProperty As TextBox
    Private WithEvents StoppedTitleLabelProperty As Label
    Private WithEvents StoppedArtistBoxProperty As TextBox
    Private WithEvents StoppedArtistLabelProperty As Label
    Private WithEvents MainButtonsGroupProperty As GroupBox

    ''' <summary>
    ''' The file name is built once, when the form is created, so choosing another language in the
    ''' combo does not re-translate this open form.
    ''' </summary>
    Private ReadOnly _languageFile As String = "lang_" & Vars.AppplicationLanguage & ".xml"
    Private _isInitialized As Boolean = False
    Private _isDirty As Boolean = False

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Sets TopMost from the shared setting before the form is shown.
        Me.TopMost = Vars.AlwaysOnTop
    End Sub


    Private Sub OnFormLoad(sender As Object, e As EventArgs) Handles Me.Load
        ' Stays False for the whole load sequence and becomes True only after every control has
        ' been filled and any restrictions applied.
        _isInitialized = False

        LoadAudioDevices(Vars.AudioMode)
        ' Must run before LoadSettingsIntoControls, which selects index 0 of _monitorOptionCombo;
        ' that combo gets its item inside LocalizeControls.
        LocalizeControls()
        LoadSettingsIntoControls()
        ExportPluginList()

        ' CBool accepts True/False text or a number; any non-zero number counts as checked.
        OneInstanceCheck.Checked = CBool(ReadSettingValue("", "", ""))
        EnableEventsStopButtonCheckBox.Checked = Vars.EventsStopButton

        ' This block runs after LoadSettingsIntoControls, so its values replace the loaded ones.
        ' For example, the stopped artist and title boxes end up showing the station name and
        ' slogan, and the events stop box is forced on.
        If Not GetVarsFlag() Then
            AudioModeCombo.Enabled = False

            ' Selecting index 0 needs at least one item in each combo; an empty combo throws
            ' ArgumentOutOfRangeException here, outside any Try.
            MainCard8ComboBox.SelectedIndex = 0
            MainCard7ComboBox.SelectedIndex = 0
            MainCard6ComboBox.SelectedIndex = 0
            MainCard5ComboBox.SelectedIndex = 0
            MainCard4ComboBox.SelectedIndex = 0
            MainCard3ComboBox.SelectedIndex = 0
            MainCard2ComboBox.SelectedIndex = 0

            MainCard8ComboBox.Enabled = False
            MainCard7ComboBox.Enabled = False
            MainCard6ComboBox.Enabled = False
            MainCard5ComboBox.Enabled = False
            MainCard4ComboBox.Enabled = False
            MainCard3ComboBox.Enabled = False
            MainCard2ComboBox.Enabled = False
            EventsButtonGroup.Enabled = False
            EnableEventsStopButtonCheckBox.Checked = True

            StoppedArtistBoxProperty.Text = Vars.StationName
            StoppedTitleBoxProperty.Text = Vars.StationSlogan
            StoppedArtistBoxProperty.Enabled = False
            StoppedTitleBoxProperty.Enabled = False
        End If

        _isInitialized = True
    End Sub

    Private Sub LocalizeControls()
        Me.Text = Lang.GetString(_languageFile, "", "")
        _colorLabel.Text = Lang.GetString(_languageFile, "", "")

        ' GetNextControl with True moves forward in tab order and descends into containers, so
        ' controls nested in tabs and groups are visited too.
        Dim ctrl As Control = Me.GetNextControl(Me, True)

        'goes though every control on the window
        While Not ctrl Is Nothing
            ' Tab pages and group boxes do not match these types, so their captions are set one by
            ' one in the Try block below.
            If (TypeOf ctrl Is Button) Or
               (TypeOf ctrl Is Label) Or
               (TypeOf ctrl Is CheckBox) Or
               (TypeOf ctrl Is HoverGradientButton) _
               Or (TypeOf ctrl Is GradientLabel) Then

                ' The lookup key is the control's Name. An empty result keeps the designer text.
                If Len(Lang.GetString(_languageFile, ctrl.Name, "")) > 0 Then
                    ctrl.Text = Lang.GetString(_languageFile, ctrl.Name, "")
                End If
            End If

            ctrl = Me.GetNextControl(ctrl, True)
        End While

        ' A failure on any line skips the remaining captions without any message.
        Try
            _advancedTab.Text = Lang.GetString(_languageFile, "", "")
            _lineInGroup.Text = Lang.GetString(_languageFile, "", "")
            _languageGroup.Text = Lang.GetString(_languageFile, "", "")
            _monitorTab.Text = Lang.GetString(_languageFile, "", "")
            _repeatGroup.Text = Lang.GetString(_languageFile, "", "")
            _repeatGroup.Text = Lang.GetString(_languageFile, "", "")
            _artistGroup.Text = Lang.GetString(_languageFile, "", "")
            _artistGroup2.Text = Lang.GetString(_languageFile, "", "")
            _albumGroup.Text = Lang.GetString(_languageFile, "", "")
            _generalGroup.Text = Lang.GetString(_languageFile, "", "")
            _optionsTab.Text = Lang.GetString(_languageFile, "", "")
            _fadeOptionsGroup.Text = Lang.GetString(_languageFile, "", "")
            _cartsGroup.Text = Lang.GetString(_languageFile, "", "")
            PriorityGroup.Text = Lang.GetString(_languageFile, "", "")
            _generalTab.Text = Lang.GetString(_languageFile, "", "")
            _generalOptionsGroup.Text = Lang.GetString(_languageFile, "", "")
            _auxGroup.Text = Lang.GetString(_languageFile, "", "")
            _outputGroup.Text = Lang.GetString(_languageFile, "", "")
            _cardsTab.Text = Lang.GetString(_languageFile, "", "")
            _pluginsTab.Text = Lang.GetString(_languageFile, "", "")
            MainButtonsGroupProperty.Text = Lang.GetString(_languageFile, "", "")
            ColorsGroup.Text = Lang.GetString(_languageFile, "", "")
            LineInTitleGroup.Text = Lang.GetString(_languageFile, "", "")
            ArtworkGroup.Text = Lang.GetString(_languageFile, "", "")
            RecordingGroup.Text = Lang.GetString(_languageFile, "", "")

            ' The combo is rebuilt with exactly one entry, so later only index 0 is valid.
            _monitorOptionCombo.Items.Clear()
            _monitorOptionCombo.Items.Add(Lang.GetString(_languageFile, "", ""))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LoadSettingsIntoControls()
        _monitorOptionCombo.SelectedIndex = 0
        PreventDoubleStartCheckBox.Checked = Vars.PreventDoubleStart

        ' Each subfolder of Data\lang becomes one language entry. A missing folder throws here,
        ' outside any Try.
        Dim languageDirs() As String = Directory.GetDirectories(Application.StartupPath & "\Data\lang\")
        _applicationLanguageCombo.Items.Clear()
        For Each languageDir As String In languageDirs
            _applicationLanguageCombo.Items.Add(Path.GetFileName(languageDir))
        Next

        Try
            _applicationLanguageCombo.SelectedItem = Vars.AppplicationLanguage
        Catch ex As Exception
        End Try

        Try
            PassiveModeCheckBox.Checked = Vars.IsPassiveMode

            ' Guarded by the item count of _monitorOptionCombo. With one item, a ProgramPriority
            ' of 2 fails the test 2 < 1, so index 0 stays selected.
            If Vars.ProgramPriority < _monitorOptionCombo.Items.Count Then
                _monitorOptionCombo.SelectedIndex = Vars.ProgramPriority
            End If
            ' A NumericUpDown throws ArgumentOutOfRangeException for a value outside its
            ' Minimum..Maximum range. That skips the rest of this Try block without any message.
            _searchResultBox.Value = Vars.SearchResult
            _alwaysOnTopCheck.Checked = Vars.AlwaysOnTop

            _minimizeToTrayCheck.Checked = Vars.Minimize2Tray
            _dateFormatBox.Text = Vars.DateFormat
            EnableErrorLogCheckBox.Checked = Vars.LogActive

            ' Mode 0 shows the WDM buffer and any other mode shows the WASAPI buffer. The mixer
            ' and record buffers come from the same fields in both branches.
            If Vars.AudioMode = 0 Then
                BufferNumericUpDown.Value = Vars.sound_cards.Card(SoundCard.CardTypes.Main).WDM_BUFFER
                MixerBufferNumericUpDown.Value = Vars.sound_cards.Card(SoundCard.CardTypes.Main).BASS_CONFIG_MIXER_BUFFER
                InputBufferNumericUpDown.Value = Vars.sound_cards.Card(SoundCard.CardTypes.Main).BASS_CONFIG_REC_BUFFER
            Else
                BufferNumericUpDown.Value = Vars.sound_cards.Card(SoundCard.CardTypes.Main).WASAPI_BUFFER
                MixerBufferNumericUpDown.Value = Vars.sound_cards.Card(SoundCard.CardTypes.Main).BASS_CONFIG_MIXER_BUFFER
                InputBufferNumericUpDown.Value = Vars.sound_cards.Card(SoundCard.CardTypes.Main).BASS_CONFIG_REC_BUFFER
            End If

            HistoryDaysBox.Value = Vars.DAYS_2_KEEP_HISTORY
            InputFadeInNumeric.Value = Vars.InputFadeIn
            InputFadeOutNumeric.Value = Vars.InputFadeOut

            ' Only .rdtheme files directly in Schemes are listed, shown by their name without the
            ' extension. The combo is not cleared first, so entries add to whatever it already
            ' holds.
            Dim TagDBS() As String = Directory.GetFiles(Application.StartupPath & "\Schemes", "*.rdtheme", SearchOption.TopDirectoryOnly)
            For Each dburi As String In TagDBS
                Dim ctlName As String = dburi
                StyleCombo.Items.Add(Path.GetFileNameWithoutExtension(ctlName))
            Next

            If StyleCombo.Items.Count > 0 Then
                Dim schemeFound As Boolean = False
                Dim Ded As Integer = 0
                Dim maxd As Integer = StyleCombo.Items.Count - 1
                ' The scan does not stop at a match, so if two entries equal the saved scheme, the
                ' later index is the one selected.
                While Ded <= maxd
                    If StyleCombo.Items(Ded).ToString() = Vars.CurentColorScheme Then 'find the saved
                        StyleCombo.SelectedIndex = Ded
                        schemeFound = True
                    End If
                    Ded += 1
                End While

                ' Falls back to the first scheme when the saved name is not among the files.
                If Not schemeFound Then
                    StyleCombo.SelectedIndex = 0
                End If
            Else
                ' When no scheme files exist, a single blank item is added so the combo has an
                ' entry.
                StyleCombo.Items.Add("")
            End If
        Catch xc As Exception

        End Try

        ' From here on, failures are shown in a message box instead of being ignored.
        Try

            ' An out-of-range mode falls back to 0. For example, AudioMode 3 with two items gives
            ' 3 < 2 false, so index 0 is selected.
            If Vars.AudioMode < AudioModeCombo.Items.Count Then
                AudioModeCombo.SelectedIndex = Vars.AudioMode
            Else

                AudioModeCombo.SelectedIndex = 0
            End If

            _removeSilenceCheck.Checked = Vars.remove_silence
            _thresholdStartBox.Value = Vars.ThresholdStart
            _thresholdNextBox.Value = Vars.ThresholdNext
            _thresholdEndBox.Value = Vars.ThresholdEnd
            _enablePluginCheck.Checked = Vars.in_Fade2Input
            _sweeperIntroBox.Value = Vars.SweeperIntroOverride
            SweeperFitCheck.Checked = Vars.SweeperOverrideFit
            FadeOutDurationSelector.Value = Vars.dur_fadeout
            OverlayNumericUpDown.Value = Vars.vol_overlay
            VtVolumeNumeric.Value = Vars.vol_vt
            SweeperSongVolumeNumericUpDown.Value = Vars.vol_onsweeper

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Try
            _autoDjCheck.Checked = Vars.AutoDJStart
            _autoPlayCheck.Checked = Vars.AutoPlay
            ' The track and artist repeat intervals go into _fadeInValue and _fadeOutValue.
            _fadeInValue.Value = Vars.RepeatTrackInterval
            _fadeOutValue.Value = Vars.RepeatArtistInteval
            TitleRepeatBox.Value = Vars.RepeatTitleInteval
            AlbumRepeatBox.Value = Vars.RepeatAlbumInteval
            ArtistSeparationCheck.Checked = Vars.ArtistSeparation
            ResetSubcategoryCheck.Checked = Vars.ResetSubcategories
            ReducePriorityBox.Value = Vars.ReducePriorityBy
            DefaultPriorityBox.Value = Vars.DefaultTrackPriority
            HighlightPlayedArtistCheck.Checked = Vars.HighPlayedArtists
            KeepInPlaylistUpDown.Value = Vars.KeepInPlaylistCount

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Try
            _stationNameBox.Text = Vars.StationName
            _stationSloganBox.Text = Vars.StationSlogan
            StoppedArtistBoxProperty.Text = Vars.Stopped_Artist
            StoppedTitleBoxProperty.Text = Vars.Stopped_Title

            Dim i As Integer
            ' The highest index is the number of enum members minus one. For example, five members
            ' give i = 0 to 4.
            Dim maxTracks As Integer = [Enum].GetValues(GetType(Tracks.TrackTypes)).Length - 1

            For i = 0 To maxTracks
                ' The integer i is passed to GetName, so list position i matches the enum value i
                ' only when the values run 0, 1, 2… without gaps. Captions come from the
                ' "TrackTypes" language file.
                TrackTypesList.Items.Add(Lang.GetString("TrackTypes", [Enum].GetName(GetType(Tracks.TrackTypes), i), ""))
            Next

            If TrackTypesList.Items.Count > 0 Then
                TrackTypesList.SelectedIndex = 0
            End If

            LineInEnableCheck.Checked = Vars.EnableLineInTitle
            LineInTitleText.Text = Vars.LineInTitle
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Try

            ArtworkCheck.Checked = Vars.EnableArtwork

            ArtworkPathBox.Text = Vars.ArtworkPath
            PreloadSecondsBox.Value = Vars.preLoadTrack

            StopFadeOutBox.Value = Vars.stopFadeDuration

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' These last two assignments sit outside any Try, so an out-of-range interval throws from
        ' the Load handler.
        RecordsPathTextBox.Text = Vars.RecordsFolder

        SmartEventsIntervalBox.Value = Vars.SmatEventInterval
    End Sub

End Class
