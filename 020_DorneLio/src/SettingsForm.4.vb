Imports System.IO
Imports garraVan

Partial Public Class SettingsForm
    Inherits Form

    Private WithEvents SettingsGroup As GroupBox

    Friend WithEvents EventsStopCheck As CheckBox

    Private WithEvents PlaybackGroup As GroupBox

    Private WithEvents SloganTextBox As TextBox

    Private WithEvents SloganLabel As Label

    Private WithEvents StationNameTextBox As TextBox

    Private WithEvents StationNameLabel As Label

    Private WithEvents ArtworkGroup2 As GroupBox

    ''' <summary>
    ''' The constructor sets fields before InitializeComponent runs. _installPath is the section key
    ''' for every Lang.GetString call in this class. _isLoaded stays False until OnFormLoad has
    ''' filled the controls.
    ''' </summary>
    Public Sub New()
        Me._installPath = "bd.vb"
        Me._isLoaded = False
        Me._isDirty = False
        InitializeComponent()
        ' Set after InitializeComponent, so the stored option replaces whatever TopMost value the
        ' designer gave.
        Me.TopMost = Vars.AlwaysOnTop
    End Sub


    ''' <summary>
    ''' Order matters. ApplyLocalizedText puts the three items into _miscFirstCombo before
    ''' LoadSettingsIntoControls sets its SelectedIndex. The restricted block runs last, so it
    ''' overrides values that LoadSettingsIntoControls wrote into the same controls.
    ''' </summary>
    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' _isLoaded is False while the controls are filled and becomes True only after every step,
        ' including the restricted block, has finished.
        Me._isLoaded = False
        Me.LoadDevices(Vars.AudioMode)
        Me.ApplyLocalizedText()
        Me.LoadSettingsIntoControls()
        Me.RegisterPlugins()
        Me.OneInstanceCheck.Checked = CBool(GetSettingItem("", "", ""))
        Me.EventsStopCheck.Checked = Vars.EventsStopButton
        ' Restricted mode applies when ReadVarsFlag returns False. The audio mode and cards 2 to 8
        ' are set to their first entry and disabled, event stopping is forced on, and
        ' SettingsGroup is disabled as a whole.
        If Not ReadVarsFlag() Then
            Me.AudioModeCombo.Enabled = False
            ' Setting SelectedIndex to 0 throws if a combo has no items, so each card combo must
            ' already hold at least one entry.
            Me.MainCard8Box.SelectedIndex = 0
            Me.MainCard7Box.SelectedIndex = 0
            Me.MainCard6Box.SelectedIndex = 0
            Me.MainCard5Box.SelectedIndex = 0
            Me.MainCard4Box.SelectedIndex = 0
            Me.MainCard3Box.SelectedIndex = 0
            Me.MainCard2Box.SelectedIndex = 0
            Me.MainCard8Box.Enabled = False
            Me.MainCard7Box.Enabled = False
            ' These replace the Stopped_Artist and Stopped_Title values that
            ' LoadSettingsIntoControls put in these boxes. The boxes then show the station name
            ' and slogan, locked.
            Me.StationNameTextBox.Text = Vars.StationName
            Me.SloganTextBox.Text = Vars.StationSlogan
            Me.StationNameTextBox.Enabled = False
            Me.SloganTextBox.Enabled = False
            Me.MainCard3Box.Enabled = False
            Me.MainCard2Box.Enabled = False
            Me.MainCard6Box.Enabled = False
            Me.MainCard5Box.Enabled = False
            Me.MainCard4Box.Enabled = False
            Me.EventsStopCheck.Checked = True
            Me.SettingsGroup.Enabled = False
        End If
        Me._isLoaded = True
    End Sub

    ''' <summary>
    ''' The method walks every control in tab order, nested ones included, starting from the form.
    ''' Buttons, labels, check boxes and the two gradient control types get a translation keyed by
    ''' the control's name. Group boxes and tabs are not in that type filter, so their captions are
    ''' set one by one afterwards.
    ''' </summary>
    Private Sub ApplyLocalizedText()
        Dim ctl As Control
        Me.Text = Lang.GetString(Me._installPath, "", "")
        Me._colorLabel.Text = Lang.GetString(Me._installPath, "", "")
        ctl = Me.GetNextControl(Me, True)
        Do While ctl IsNot Nothing
            If TypeOf ctl Is Button Or TypeOf ctl Is Label Or TypeOf ctl Is CheckBox Or TypeOf ctl Is garraVan.Evritec.Forms.Controls.HoverGradientButton Or TypeOf ctl Is garraVan.Evritec.Forms.Controls.GradientLabel Then
                ' An empty translation means there is none for that control, so the control keeps
                ' its designer text.
                If Len(Lang.GetString(Me._installPath, ctl.Name, "")) > 0 Then
                    ctl.Text = Lang.GetString(Me._installPath, ctl.Name, "")
                End If
            End If
            ctl = Me.GetNextControl(ctl, True)
        Loop
        ' Any exception here is swallowed. A failure stops the remaining captions and leaves
        ' _miscFirstCombo without its items.
        Try
            Me._generalTab.Text = Lang.GetString(Me._installPath, "", "")
            Me._miscOptionsGroup.Text = Lang.GetString(Me._installPath, "", "")
            Me._miscGroup.Text = Lang.GetString(Me._installPath, "", "")
            Me._miscTab.Text = Lang.GetString(Me._installPath, "", "")
            Me._pluginsTab.Text = Lang.GetString(Me._installPath, "", "")
            Me._optionsTab.Text = Lang.GetString(Me._installPath, "", "")
            Me._soundCardGroup.Text = Lang.GetString(Me._installPath, "", "")
            Me._cardsTab.Text = Lang.GetString(Me._installPath, "", "")
            Me._channelGroup.Text = Lang.GetString(Me._installPath, "", "")
            Me._mixerGroup.Text = Lang.GetString(Me._installPath, "", "")
            Me._bufferGroup.Text = Lang.GetString(Me._installPath, "", "")
            Me._inputGroup.Text = Lang.GetString(Me._installPath, "", "")
            Me._volumeGroup.Text = Lang.GetString(Me._installPath, "", "")
            Me._volumeGroup.Text = Lang.GetString(Me._installPath, "", "")
            Me._fadeGroup.Text = Lang.GetString(Me._installPath, "", "")
            Me._overlayGroup.Text = Lang.GetString(Me._installPath, "", "")
            Me._previewGroup.Text = Lang.GetString(Me._installPath, "", "")
            Me._pluginsGroup.Text = Lang.GetString(Me._installPath, "", "")
            Me._advancedTab.Text = Lang.GetString(Me._installPath, "", "")
            Me.LineInTitleGroup.Text = Lang.GetString(Me._installPath, "", "")
            Me.ArtworkGroup.Text = Lang.GetString(Me._installPath, "", "")
            Me.RecordingGroup.Text = Lang.GetString(Me._installPath, "", "")
            Me.ColorsGroup.Text = Lang.GetString(Me._installPath, "", "")
            Me.PriorityGroup.Text = Lang.GetString(Me._installPath, "", "")
            Me.ArtworkGroup2.Text = Lang.GetString(Me._installPath, "", "")
            ' The list is cleared first so that a repeated call does not duplicate entries. The
            ' three entries line up by index with the values of Vars.ProgramPriority.
            Me._miscFirstCombo.Items.Clear()
            Me._miscFirstCombo.Items.Add(Lang.GetString(Me._installPath, "", ""))
            Me._miscFirstCombo.Items.Add(Lang.GetString(Me._installPath, "", ""))
            Me._miscFirstCombo.Items.Add(Lang.GetString(Me._installPath, "", ""))
        Catch exception As System.Exception
        End Try
    End Sub

    ''' <summary>
    ''' The controls are filled from Vars in separate Try blocks, so an exception skips only the
    ''' rest of its own block. The first block fails silently. Later blocks show the message in
    ''' a box. The last two assignments are not guarded, so their exceptions reach the caller.
    ''' </summary>
    Private Sub LoadSettingsIntoControls()
        Dim num1 As Integer
        Dim schemeFound As Boolean
        Dim num4 As Integer
        ' This default stays if the guarded assignment of the stored priority below throws.
        Me._miscFirstCombo.SelectedIndex = 0
        Me.PreventDoubleStartCheckBox.Checked = Vars.PreventDoubleStart
        ' The language list holds what GetDirectoryName returns for each subfolder under lang in
        ' the startup folder.
        Dim strArrays As String() = GetSubdirectories(CombinePaths(Application.StartupPath, "lang"))
        Me._languageCombo.Items.Clear()
        For Each str As String In strArrays
            Me._languageCombo.Items.Add(GetDirectoryName(str))
        Next
        Try
            Me._languageCombo.SelectedItem = Vars.AppplicationLanguage
        Catch exception As System.Exception
        End Try
        Try
            Me.PassiveModeCheckBox.Checked = Vars.IsPassiveMode
            ' An out-of-range value throws, and the rest of this block is skipped after a message box. For
            ' example, ProgramPriority 3 with three items throws here, so the buffers, history,
            ' fades and skin list are never filled.
            Me._miscFirstCombo.SelectedIndex = Vars.ProgramPriority
            Me._miscNumeric.Value = Vars.SearchResult
            Me._alwaysOnTopCheckBox.Checked = Vars.AlwaysOnTop
            Me._minimize2TrayCheckBox.Checked = Vars.Minimize2Tray
            Me._dateFormatBox.Text = Vars.DateFormat
            Me.EnableErrorLogCheckBox.Checked = Vars.LogActive
            ' Mode 0 takes the deck card's WDM buffer. Any other mode takes its WASAPI buffer. The
            ' mixer and record buffers come from the same fields in both cases.
            If (Vars.AudioMode = 0) Then
                Me.BufferNumericUpDown.Value = garraVan.Vars.sound_cards.Card(SoundCard.CardTypes.decks).WDM_BUFFER
                Me.MixerBufferNumericUpDown.Value = garraVan.Vars.sound_cards.Card(SoundCard.CardTypes.decks).BASS_CONFIG_MIXER_BUFFER
                Me.InputBufferNumericUpDown.Value = garraVan.Vars.sound_cards.Card(SoundCard.CardTypes.decks).BASS_CONFIG_REC_BUFFER
            Else
                Me.BufferNumericUpDown.Value = garraVan.Vars.sound_cards.Card(SoundCard.CardTypes.decks).WASAPI_BUFFER
                Me.MixerBufferNumericUpDown.Value = garraVan.Vars.sound_cards.Card(SoundCard.CardTypes.decks).BASS_CONFIG_MIXER_BUFFER
                Me.InputBufferNumericUpDown.Value = garraVan.Vars.sound_cards.Card(SoundCard.CardTypes.decks).BASS_CONFIG_REC_BUFFER
            End If
            Me.HistoryDaysBox.Value = Vars.DAYS_2_KEEP_HISTORY
            Me.InputFadeInBox.Value = Vars.InputFadeIn
            Me.InputFadeOutBox.Value = Vars.InputFadeOut
            ' Skins are the .xml files directly inside Skins, listed without their extension. If
            ' the folder is missing, GetFiles throws, the exception is swallowed, and StyleCombo
            ' stays empty.
            Dim strArrays2 As String() = Directory.GetFiles(Application.StartupPath & "\Skins", "*.xml", SearchOption.TopDirectoryOnly)
            For Each str2 As String In strArrays2
                Me.StyleCombo.Items.Add(Path.GetFileNameWithoutExtension(str2))
            Next
            ' The skin match is exact and case-sensitive. With Blue and Dark present and Dark
            ' stored, index 1 is chosen. With no match, index 0 is chosen. With no files, one
            ' empty item is added and nothing is selected.
            If (Me.StyleCombo.Items.Count > 0) Then
                schemeFound = False
                For num4 = 0 To Me.StyleCombo.Items.Count - 1
                    If (Me.StyleCombo.Items(num4).ToString() = Vars.CurentColorScheme) Then
                        Me.StyleCombo.SelectedIndex = num4
                        schemeFound = True
                        Exit For
                    End If
                Next
                If Not schemeFound Then
                    Me.StyleCombo.SelectedIndex = 0
                End If
            Else
                Me.StyleCombo.Items.Add("")
            End If
        Catch exception As System.Exception
            MsgBox(exception.Message, MsgBoxStyle.OkOnly, Nothing)
        End Try
        Try
            ' A stored mode beyond the list falls back to the first entry. For example, mode 2
            ' with two items selects index 0.
            If (Vars.AudioMode < Me.AudioModeCombo.Items.Count) Then
                Me.AudioModeCombo.SelectedIndex = Vars.AudioMode
            Else
                Me.AudioModeCombo.SelectedIndex = 0
            End If
            Me._advancedCheck.Checked = Vars.remove_silence
            Me._advancedFirstNumeric.Value = Vars.ThresholdStart
            Me._inputNumeric.Value = Vars.ThresholdNext
            Me._advancedSecondNumeric.Value = Vars.ThresholdEnd
            Me._fadeTwoInputCheckBox.Checked = Vars.in_Fade2Input
            Me._advancedNumeric.Value = Vars.SweeperIntroOverride
            Me.SweeperFitCheckBox.Checked = Vars.SweeperOverrideFit
            ' CDec is needed because NumericUpDown.Value is Decimal. A result outside the
            ' control's Minimum and Maximum throws, which ends this block after a message box.
            Me.FadeOutDurationNumeric.Value = CDec(Vars.dur_fadeout)
            Me.OverlayNumeric.Value = CDec(Vars.vol_overlay)
            Me.VtVolumeNumeric.Value = Vars.vol_vt
            Me.SweeperSongVolumeNumeric.Value = Vars.vol_onsweeper
        Catch exception As System.Exception
            MsgBox(exception.Message, MsgBoxStyle.OkOnly, Nothing)
        End Try
        Try
            Me._autoDjStartCheckBox.Checked = Vars.AutoDJStart
            Me._autoPlayCheckBox.Checked = Vars.AutoPlay
            Me._optionsNumeric.Value = Vars.RepeatTrackInterval
            Me._optionsSecondNumeric.Value = Vars.RepeatArtistInteval
            Me.TitleRepeatBox.Value = Vars.RepeatTitleInteval
            Me.AlbumRepeatBox.Value = Vars.RepeatAlbumInteval
            Me.ArtistSeparationCheck.Checked = Vars.ArtistSeparation
            Me.ResetSubcategoryCheck.Checked = Vars.ResetSubcategories
            Me.ReducePriorityInput.Value = Vars.ReducePriorityBy
            Me.DefaultPriorityBox.Value = Vars.DefaultTrackPriority
            Me.HighlightPlayedArtistCheck.Checked = Vars.HighPlayedArtists
            Me.KeepInPlaylistInput.Value = Vars.KeepInPlaylistCount
        Catch exception As System.Exception
            MsgBox(exception.Message, MsgBoxStyle.OkOnly, Nothing)
        End Try
        Try
            ' The station name and slogan go into the overlay and fade text boxes. The
            ' StationNameTextBox and SloganTextBox pair receives the stopped artist and title
            ' instead.
            Me._overlayTextBox.Text = Vars.StationName
            Me._fadeTextBox.Text = Vars.StationSlogan
            Me.StationNameTextBox.Text = Vars.Stopped_Artist
            Me.SloganTextBox.Text = Vars.Stopped_Title
            Me.LineInEnableCheckBox.Checked = Vars.EnableLineInTitle
            Me.LineInTitleTextBox.Text = Vars.LineInTitle
            ' The loop passes indexes 0 to Length-1 to Enum.GetName. Names therefore line up only
            ' when TrackTypes values run from 0 with no gaps. Each name is translated under a
            ' fixed section key.
            Dim enums As Array = [Enum].GetValues(GetType(Tracks.TrackTypes))
            For num1 = 0 To enums.Length - 1
                Me.TrackTypesCombo.Items.Add(Lang.GetString("bd_vb_22cf", [Enum].GetName(GetType(Tracks.TrackTypes), num1), ""))
            Next
            If (Me.TrackTypesCombo.Items.Count > 0) Then
                Me.TrackTypesCombo.SelectedIndex = 0
            End If
        Catch exception As System.Exception
            MsgBox(exception.Message, MsgBoxStyle.OkOnly, Nothing)
        End Try
        Try
            Me.ArtworkCheck.Checked = Vars.EnableArtwork
            Me.ArtworkPathBox.Text = Vars.ArtworkPath
            Me.PreloadBox.Value = Vars.preLoadTrack
            Me.StopFadeOutBox.Value = Vars.stopFadeDuration
        Catch exception As System.Exception
            MsgBox(exception.Message, MsgBoxStyle.OkOnly, Nothing)
        End Try
        ' These two lines sit outside any Try. A missing value or an out-of-range
        ' SmatEventInterval throws straight out to OnFormLoad.
        Me.RecordsPathBox.Text = Vars.RecordsFolder
        Me.SmartEventsIntervalBox.Value = CDec(Vars.SmatEventInterval)
    End Sub


End Class
