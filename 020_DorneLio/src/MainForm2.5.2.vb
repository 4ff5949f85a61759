' Runs the main window's startup and its audio setup. On load it checks the server state, sets
' process priority, registers and configures BASS, scans the Plugins folder, restores window
' geometry, builds the list of playable extensions and starts the sound cards. It then imports
' data, loads rotations, the playlist and stored events, and shows the form. InitializeSoundCards
' frees BASS, applies global settings, starts every configured card, makes the last main card
' current and registers for WASAPI device notifications. Those notifications go through
' HandleDeviceChange, which hands the work to the UI thread when needed.
Imports Un4seen.Bass
Imports Un4seen.BassWasapi
Imports garraVan

Partial Public Class MainForm2
    Inherits Form

    ''' <summary>
    ''' Order matters here. The exception handlers are added first so later failures reach them.
    ''' Effects is filled before the Effects check that calls LoadPlugins, and Logger stays open
    ''' until DisposeComponent near the end.
    ''' </summary>
    Private Sub OnMainFormLoad(sender As Object, e As EventArgs)
        AddUnhandledExceptionHandler(GetCurrentAppDomain(), AddressOf OnUnhandledException)
        AddThreadExceptionHandler(AddressOf OnThreadException)

        ' When the server is offline the form closes and returns before any audio or plugin setup,
        ' with IsStarted still set to True.
        If Not Vars.ServerOnline Then
            CloseForm(Logger)
            IsStarted = True
            CloseWindow(Me)
            DisposeForm()
            Return
        End If

        Try
            Dim currentProcess As Process = GetCurrentProcess()
            ' 0 maps to BelowNormal, 1 to Normal and 2 to AboveNormal; any other value, negative
            ' ones included, maps to High.
            Select Case Vars.ProgramPriority
                Case 0
                    SetProcessPriority(currentProcess, ProcessPriorityClass.BelowNormal)
                Case 1
                    SetProcessPriority(currentProcess, ProcessPriorityClass.Normal)
                Case 2
                    SetProcessPriority(currentProcess, ProcessPriorityClass.AboveNormal)
                Case Else
                    SetProcessPriority(currentProcess, ProcessPriorityClass.High)
            End Select
        Catch ex As Exception
            CloseForm(Logger)
            ShowMessageBox("Could not set the program priority: " & GetExceptionMessage(ex), MsgBoxStyle.Critical, "DorneLio")
        End Try

        BringControlToFront(Logger)
        RegisterBass("user@example.com", "YOUR-BASS-REGISTRATION-KEY")
        ApplyConfiguration()
        Effects = PluginScanner.FindPlugins(GetStartupPath() & "\Plugins", "garraVan.IPlugin")

        ' If any setting fails to convert, the remaining geometry assignments are skipped without
        ' notice, and the earlier ones stay applied.
        Try
            SetControlTop(Me, ToInt(GetSettingItem("MainWindow", "Top", "0")))
            ' The stored Left is shifted 8 pixels, so a saved value of 100 places the form at 92.
            SetControlLeft(Me, ToInt(GetSettingItem("MainWindow", "Left", "0")) - 8)
            SetControlWidth(Me, ToInt(GetSettingItem("MainWindow", "Width", "1024")))
            SetControlHeight(Me, ToInt(GetSettingItem("MainWindow", "Height", "768")))
        Catch ex As Exception
        End Try

        Dim bassPlugins As Dictionary(Of Integer, String) = LoadBassPlugins(GetStartupPath() & "\Plugins")
        ' PlayFormats is rebuilt from scratch. An extension is appended only when StringContains
        ' does not find it in the list so far, so "*.mp3;*.ogg;*.mp3" yields "*.mp3;*.ogg;".
        Vars.PlayFormats = ""
        For Each ext As String In SplitString(GetBassAddOnExtensions(bassPlugins, True), New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)
            If Not StringContains(Vars.PlayFormats, ext) Then
                Vars.PlayFormats = Vars.PlayFormats & ext & ";"
            End If
        Next

        LoadBassFx()
        ' A card failure only closes Logger and shows a message, and loading continues without
        ' main output.
        If Not InitializeSoundCards() Then
            CloseForm(Logger)
            ShowMessageBox("The sound cards could not be initialized.", MsgBoxStyle.Critical, "DorneLio")
        End If

        ' The high word of the BASS_FX version must equal 516. On a mismatch the form is shown
        ' first so the message has a visible owner, and startup still continues.
        If GetHighWord(GetBassFxVersion()) <> 516 Then
            SetControlVisible(Me, True)
            CloseForm(Logger)
            ShowMessage(Me, "Wrong BASS_FX version.")
        End If

        XmlExporter.ImportFromXml()
        Vars.EventsList = EventQueries.GetEventsForDate(Date.Now, 0, Nothing)
        SaveTrackHistory()

        If FileExists(GetStartupPath() & "\logo.png") Then
            SetPictureImage(LogoPictureBox2, LoadImageFromFile(GetStartupPath() & "\logo.png"))
        End If

        SetNotifyIconVisible(NotifyIcon, True)
        If Effects IsNot Nothing Then
            LoadPlugins()
        End If

        ApplyColorScheme()
        ApplyTabControlTheme(Zone2Tabs2)
        ApplyTabControlTheme(Zone3Tabs2)
        ApplyTabControlTheme(Zone4Tabs2)
        AddShortcuts()
        NotifyFeature(Features.Startup, True)
        LogMessage("DorneLio started.", False)
        InsertSqlRecord(CreateMysqlClient(), "DorneLio started.")
        SetControlVisible(Me, True)
        DisposeComponent(Logger)

        ' Both rotation loaders get the same RotationID. PlaylistChanged is raised after the
        ' loaded entries are appended to Playlist.
        LoadRotation2(Vars.RotationID)
        LoadRotation(Vars.RotationID)
        Playlist.AddRange(LoadPlaylist(-1, True))
        PlaylistChanged = True

        Dim eventRows As List(Of String) = EventQueries.LoadRowStrings()
        ' Each stored event row string goes to RunEventAction in the order LoadRowStrings returns.
        For Each eventRow As String In eventRows
            RunEventAction(eventRow)
        Next
        eventRows = Nothing

        Vars.AutoPlayEnabled = Vars.AutoPlay
        SetAssisted(False, False)
        Me(False) = Vars.AutoDJStart
        UpdateWindowTitle()
        AudioEnabled = False
        ' When GetVarsFlag is set (the mode the title marks as Test Mode), the pause button
        ' follows EventsStopButton; otherwise it is always enabled.
        If GetVarsFlag() Then
            SetControlEnabled(EventPauseButton2, Vars.EventsStopButton)
        Else
            SetControlEnabled(EventPauseButton2, True)
        End If
        SetFormAlwaysOnTop(Me, Vars.AlwaysOnTop)
        SetMenuItemChecked(ShowTracyNotificationMenuItem, Vars.ShowInfoWindow)
        IsAutoDj = True
    End Sub

    ''' <summary>
    ''' BASS is freed first, so this can run again on an already started engine. It returns False
    ''' when no card is marked main.
    ''' </summary>
    Friend Function InitializeSoundCards() As Boolean
        FreeBass()
        Dim result As Boolean = True

        LoadCardSettings(Vars.sound_cards)
        SetBassConfigFlag(BASSConfig.BASS_CONFIG_NET_PLAYLIST, True)
        SetBassConfigFlag(BASSConfig.BASS_CONFIG_FLOATDSP, True)
        SetBassConfigFlag(BASSConfig.BASS_CONFIG_HLS_DOWNLOAD_TAGS, True)
        SetBassConfigValue(BASSConfig.BASS_CONFIG_NET_TIMEOUT, 5000)
        SetBassConfigFlag(BASSConfig.BASS_CONFIG_VISTA_TRUEPOS, True)
        SetBassConfigValue(BASSConfig.BASS_CONFIG_NET_READTIMEOUT, 5000)

        ' The WASAPI callback is held in a field so the delegate stays reachable while native code
        ' may call it. A failed InitBass is only logged.
        If Vars.AudioMode > 0 Then
            SetBassConfigValue(BASSConfig.BASS_CONFIG_UPDATEPERIOD, 0)
            WasapiCallback = New WASAPIPROC(AddressOf ProcessWasapiData)
            If Not InitBass(0, Vars.SampleRate, BASSInit.BASS_DEVICE_DEFAULT, IntPtr.Zero) Then
                LogMessage("BASS initialization error: " & GetBassError().ToString(), True)
            End If
        End If

        For Each card As SoundCard.Item In Vars.sound_cards.SoundCardsList
            ' When GetVarsFlag is false, each card's mode is forced to 0 before it is started.
            If Not GetVarsFlag() Then
                card.mode = 0
            End If
            StartCardItem(card)
            ' Cards with ID "-1" are still started but never join the output list.
            If card.ID <> "-1" Then
                If GetSoundCardItem(Vars.sound_cards, card.soundcardType).IsMain Then
                    Vars.sound_cards.OutputSoundCardsList.Add(card.soundcardType)
                    ' A mixer is created only when the main card has none (0) and AudioMode is 0.
                    ' Channel 0 gives a plain stereo nonstop mixer; any other channel adds
                    ' GetSpeakerFlags for that channel.
                    If GetSoundCardItem(Vars.sound_cards, card.soundcardType).Mixer = 0 Then
                        If Vars.AudioMode = 0 Then
                            If card.channel = 0 Then
                                GetSoundCardItem(Vars.sound_cards, card.soundcardType).Mixer = CreateMixerStream(Vars.SampleRate, 2, BASSFlag.BASS_MIXER_NONSTOP)
                                PlayBassChannel(GetSoundCardItem(Vars.sound_cards, card.soundcardType).Mixer, False)
                            Else
                                GetSoundCardItem(Vars.sound_cards, card.soundcardType).Mixer = CreateMixerStream(Vars.SampleRate, 2, BASSFlag.BASS_MIXER_NONSTOP Or GetSpeakerFlags(card.channel))
                                PlayBassChannel(GetSoundCardItem(Vars.sound_cards, card.soundcardType).Mixer, False)
                            End If
                        End If
                    End If
                End If
            End If
        Next

        ' The last main card becomes current. Without one the current card is left as it is and
        ' the function returns False.
        If Vars.sound_cards.OutputSoundCardsList.Count > 0 Then
            Vars.sound_cards.CurrentSoundCard = Vars.sound_cards.OutputSoundCardsList(Vars.sound_cards.OutputSoundCardsList.Count - 1)
        Else
            result = False
        End If
        ' Device notifications are registered whatever the result is.
        StartWasapiNotifications()
        Return result
    End Function

    Public Sub StartWasapiNotifications()
        ' The delegate is stored in a field for the same reason as WasapiCallback: native code
        ' keeps calling it after this method returns.
        WasapiNotifyCallback = New WASAPINOTIFYPROC(AddressOf OnWasapiNotify)
        SetWasapiNotify(WasapiNotifyCallback, IntPtr.Zero)
    End Sub

    Private Sub OnWasapiNotify(notify As BASSWASAPINotify, device As Integer, user As IntPtr)
        ' Only the disabled notification and the value 256 trigger a device change; every other
        ' notification is ignored.
        If notify = BASSWASAPINotify.BASS_WASAPI_NOTIFY_DISABLED Or notify = 256 Then
            HandleDeviceChange()
        End If
    End Sub

    Private Sub HandleDeviceChange()
        ' Off the UI thread, ReinitializeUi is queued without waiting. On the UI thread,
        ' ApplyAudioSettings runs directly instead.
        If IsInvokeRequired() Then
            BeginControlInvoke(Me, New ActionHandler(AddressOf ReinitializeUi))
        Else
            ApplyAudioSettings()
        End If
    End Sub

    ''' <summary>
    ''' Used as the WASAPI data callback; its return value is whatever PutBassStreamData reports for
    ''' BusyCount and the given buffer.
    ''' </summary>
    Private Function ProcessWasapiData(buffer As IntPtr, length As Integer, user As IntPtr) As Integer
        Return PutBassStreamData(BusyCount, buffer, length)
    End Function

    Friend Sub UpdateWindowTitle()
        Dim modeText As String = ""
        If GetVarsFlag() Then
            modeText = " (Test Mode)"
        End If
        SetFormText(Me, Vars.StationName & " - " & Vars.StationSlogan & " | DorneLio v" & GetProductVersion() & modeText)
        SetNotifyIconText(NotifyIcon, "DorneLio - " & Vars.StationName)

        ' Walks the controls in tab order from the form itself until FindNextControl returns
        ' Nothing.
        Dim ctl As Control = FindNextControl(Me, Me, True)
        Try
            Do While ctl IsNot Nothing
                If TypeOf ctl Is Button Or TypeOf ctl Is Label Or TypeOf ctl Is TextBox Or TypeOf ctl Is CheckBox Or TypeOf ctl Is PictureBox Or TypeOf ctl Is garraVan.Evritec.Forms.Controls.HoverGradientButton Or TypeOf ctl Is garraVan.Evritec.Forms.Controls.GradientLabel Then
                    ' Text is replaced only when the localized string is non-empty, so designer
                    ' text stays as the fallback. Tooltips use the control name plus "_ToolTip" as
                    ' their key.
                    If GetStringLength(GetLocalizedString(ConfigPath, GetControlName(ctl), "")) > 0 Then
                        SetControlText(ctl, GetLocalizedString(ConfigPath, GetControlName(ctl), ""))
                    End If
                    If Not IsNullOrEmptyString(GetLocalizedString(ConfigPath, GetControlName(ctl) & "_ToolTip", "")) Then
                        SetToolTipText(ToolTipHost, ctl, GetLocalizedString(ConfigPath, GetControlName(ctl) & "_ToolTip", ""))
                    End If
                End If
                ctl = FindNextControl(Me, ctl, True)
            Loop
        Catch ex As Exception
            LogMessage("Error translating the main window: " & GetExceptionMessage(ex), True)
        Finally
            ctl = Nothing
        End Try

        ' These two labels fall back to fixed English defaults when no localized text exists.
        SetLabelText(OverlayVTLabel, GetLocalizedString(ConfigPath, "OverlayVTLabel", "Voice Track"))
        SetLabelText(_statusLabel, GetLocalizedString(ConfigPath, "StatusLabel", "Ready"))
    End Sub

    Private Sub LoadPlugins()
        Dim plugin As IPlugin
        ' Each plugin has its own Try, so one failing plugin does not stop the rest. A plugin is
        ' added to Plugins before InitializePlugin, so one that fails initialization stays in the
        ' list.
        For index As Integer = 0 To Effects.Length - 1
            Try
                plugin = CType(PluginScanner.CreatePluginInstance(Effects(index)), IPlugin)
                Plugins.Add(plugin)
                InitializePlugin(plugin, _pluginHost)
                If PluginHasActions(plugin) Then
                    Try
                        ' Errors while reading actions are reported on their own and do not remove
                        ' the already-added plugin.
                        For Each action As garraVan.Events.EventAction In GetPluginActions(plugin)
                            Vars.ActionList.Add(action)
                        Next
                    Catch actionError As Exception
                        ShowMessageBox(GetExceptionMessage(actionError), MsgBoxStyle.OkOnly, Nothing)
                    End Try
                End If
            Catch ex As Exception
                ShowMessageBox(GetExceptionMessage(ex), MsgBoxStyle.OkOnly, Nothing)
            End Try
        Next
        plugin = Nothing
        ' The plugin bar is enabled and the views are built even if every plugin failed.
        PluginBarEnabled = True
        BuildPluginViews()
    End Sub
End Class
