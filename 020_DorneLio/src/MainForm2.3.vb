Option Explicit On
Imports System.IO
Imports System.Threading
Imports System.Globalization
Imports Un4seen.Bass
Imports Un4seen.Bass.AddOn.Mix
Imports Un4seen.Bass.AddOn.Fx
Imports Un4seen.BassWasapi
Imports Un4seen.Bass.Misc

Partial Public Class MainForm2
    Inherits Form

    ''' <summary>
    ''' Readonly, but the constructor replaces it with a stored setting; if that conversion throws,
    ''' it stays 2.
    ''' </summary>
    Private ReadOnly RetryLimit As Integer = 2
    Private ReadOnly AppKey As String = ""
    Private ReadOnly PeakLevel As Double = -100
    Private IsActive As Boolean = True
    Private _positionSeconds As Double = 0
    Private MinLevel As Integer = -100
    Private HasLevelData As Boolean = True
    Private AccumulatedTime As Double = 0
    Private _retryCount As Integer = -100
    Private IsDirty As Boolean = False
    Private SkipCount As Integer = 0
    Private IsPaused As Boolean = False
    Private Counter As Integer = 0
    Private IsLoaded As Boolean = False
    Private ChannelIndex As Integer = 0
    Private ReadOnly EventHub As New PlayerHost()
    Friend Plugins As New List(Of garraVan.IPlugin)
    Private ReadOnly Logger As New SplashForm()
    Private IsInitialized As Boolean = False
    Private CurrentFormat As String = ""
    Private IsReady As Boolean = True
    Private RetryCount As Integer = 0
    Private Speed As Integer = 1
    Private IsMuted As Boolean = False
    Private IsFlashing As Boolean = False
    Private AlertColor As Color = Color.Red
    Private ReadOnly IdleColor As Color = Color.Maroon
    Private LastCheck As DateTime = DateTime.Now
    Private ReadOnly StartTime As DateTime = DateTime.Now
    Private ReadOnly AutoDj As garraVan.Playlist.AutoDJClass = CreateAutoDj()
    Private IsTransitioning As Boolean = False
    Private IsEncoding As Boolean = False
    Private IsPending As Boolean = False
    Private CurrentIndex As Integer = -1
    Private ReadOnly Entries As New List(Of PlaylistEntry)
    Private IsSwitching As Boolean = False
    Private IsStopping As Boolean = False
    Private IsBusy As Boolean = False

    Public Sub New()
        ' The three players are created before any setting is read, so they exist even when a
        ' later step fails.
        NowPlayingPlayer = CreateTrackPlayer()
        SweeperPlayer = CreateTrackPlayer()
        VTPlayer = CreateTrackPlayer()
        PreviousTrack = Nothing

        ' All reads share one Try. A failed conversion skips every setting after it, so the
        ' database variables can be left unset.
        Try
            RetryLimit = CInt(ReadSetting("", "", ""))
            garraVan.Vars.SSL = CBool(ReadSetting("", "", ""))
            garraVan.Vars.DebugOn = CBool(ReadSetting("", "", ""))
            garraVan.Vars.db_Server = ReadSetting("", "", "")
            garraVan.Vars.db_Name = ReadSetting("", "", "")
            garraVan.Vars.db_User = ReadSetting("", "", "")
            garraVan.Vars.db_Pass = ReadSetting("", "", "")
        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try

        Try
            ' WaitOne(0) returns at once. If another process owns the mutex named after the
            ' assembly, the mutex is closed and End stops the process before any form is shown.
            If CBool(ReadSetting("", "", "")) Then
                SingleInstanceMutex = New Mutex(False, My.Application.Info.AssemblyName)
                If SingleInstanceMutex.WaitOne(0, False) = False Then
                    SingleInstanceMutex.Close()
                    SingleInstanceMutex = Nothing
                    MsgBox("", MsgBoxStyle.Exclamation, "")
                    End
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "")
        End Try

        ' The user's culture is saved in iCulture before the thread culture is replaced, so it can
        ' still be used later.
        garraVan.Vars.iCulture = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo("")

        Me.Visible = False

        ' Errors are swallowed, so whatever values were already loaded stay in force.
        Try
            LoadAppSettings()
        Catch ex As Exception
        End Try

        ' ServerOnline decides the rest of startup. When it is False, HandleLoad closes the form
        ' at once. The optional helper program is started only if its file exists and the user
        ' presses OK.
        If CheckMysqlConnection(CreateMysqlClient()) Then
            garraVan.Vars.ServerOnline = True
            Me.Visible = False
        Else
            If File.Exists(Application.StartupPath & "") AndAlso MsgBox("" & Environment.NewLine & "" & Environment.NewLine & "", MsgBoxStyle.OkCancel, "") = MsgBoxResult.Ok Then
                Try
                    Process.Start(Application.StartupPath & "", "")
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
            garraVan.Vars.ServerOnline = False
        End If

        InitializeComponent()

        Try
            CompactLayout = CBool(ReadSetting("", "", ""))
        Catch ex As Exception
        End Try

        ' The splash is shown and repainted here because no message loop runs yet. HandleLoad
        ' closes or disposes it on each path.
        Logger.TopMost = True
        Logger.Show()
        Logger.Refresh()
    End Sub

    Private Sub HandleLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Registered first, so exceptions thrown anywhere later in loading reach these handlers.
        AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf HandleUnhandledException
        AddHandler Application.ThreadException, AddressOf HandleThreadException

        ' With the database offline, the splash closes, IsLoaded is set before Close, and
        ' resources are released without touching BASS or plugins.
        If garraVan.Vars.ServerOnline = False Then
            Logger.Close()
            IsLoaded = True
            Me.Close()
            ReleaseResources()
            Return
        End If

        Try
            Dim currentProcess As Process = Process.GetCurrentProcess()
            ' 0 maps to BelowNormal, 1 to Normal and 2 to AboveNormal. Any other value, such as 3
            ' or -1, gives High.
            Select Case garraVan.Vars.ProgramPriority
                Case 0
                    currentProcess.PriorityClass = ProcessPriorityClass.BelowNormal
                Case 1
                    currentProcess.PriorityClass = ProcessPriorityClass.Normal
                Case 2
                    currentProcess.PriorityClass = ProcessPriorityClass.AboveNormal
                Case Else
                    currentProcess.PriorityClass = ProcessPriorityClass.High
            End Select

        Catch ex As Exception
            ' A failure closes the splash and reports the error, but loading carries on.
            Logger.Close()
            MsgBox("" & ex.Message, MsgBoxStyle.Critical, "")
        End Try

        Logger.BringToFront()
        ' Registration comes before the first BASS call made during loading.
        RegisterBass("", "")

        Me.InitializeSettings()

        ' The result is kept in _pluginAssemblies and used further down only when it is not
        ' Nothing.
        _pluginAssemblies = PluginLoader.LoadPlugins(Application.StartupPath & "", "")

        ' The stored left position is shifted by 8 pixels. One bad value skips the remaining
        ' geometry reads, leaving the designer sizes.
        Try
            Me.Top = CInt(ReadSetting("", "", ""))
            Me.Left = CInt(ReadSetting("", "", "")) - 8
            Me.Width = CInt(ReadSetting("", "", ""))
            Me.Height = CInt(ReadSetting("", "", ""))
        Catch ex As Exception
        End Try

        ' PlayFormats is rebuilt from the BASS add-ons in the plugin folder. Each extension from
        ' the semicolon-split list is appended unless the text already contains it, so an
        ' extension reported by two add-ons appears once.
        Dim bassPlugins As Dictionary(Of Integer, String) = Bass.BASS_PluginLoadDirectory(Application.StartupPath & "")
        garraVan.Vars.PlayFormats = ""
        For Each ext As String In Utils.BASSAddOnGetSupportedFileExtensions(bassPlugins, True).Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)
            If Not garraVan.Vars.PlayFormats.Contains(ext) Then
                garraVan.Vars.PlayFormats = garraVan.Vars.PlayFormats & ext & ""
            End If
        Next

        LoadBassFx()

        ' A failure here only closes the splash and shows a message; startup continues.
        If Me.InitializeSoundCards() = False Then
            Logger.Close()
            MsgBox("", MsgBoxStyle.Critical, "")
        End If

        ' The high word of the BASS_FX version is compared with a fixed value. A mismatch shows
        ' the form and a message, but loading goes on.
        If Utils.HighWord(BassFx.BASS_FX_GetVersion()) <> 516 Then
            Me.Visible = True
            Logger.Close()
            MessageBox.Show(Me, "")
        End If

        XmlItemStore.ImportItems()
        garraVan.Vars.EventsList = DatabaseHelpers.GetEvents(DateTime.Now, 0, Nothing)

        Me.SyncTableRows()

        If File.Exists(Application.StartupPath & "") Then
            LogoPictureBox.Image = Image.FromFile(Application.StartupPath & "")
        End If

        TrayNotifyIcon.Visible = True

        If _pluginAssemblies IsNot Nothing Then
            Me.LoadPlugins()
        End If

        Me.ApplyColorScheme()

        ApplyTabControlTheme(Zone2Panel)
        ApplyTabControlTheme(Zone3Panel)
        ApplyTabControlTheme(Zone4Panel)

        Me.AddShortcutKeys()

        ' After this the splash is disposed, so later steps must not show it again.
        WriteLog("", False)
        InsertSqlRecord(CreateMysqlClient(), "")
        Me.Visible = True
        Logger.Dispose()

        ' The rotation is loaded before its tables are reloaded with the same ID.
        Me.LoadRotation(garraVan.Vars.RotationID)
        Me.ReloadTables(garraVan.Vars.RotationID)

        Playlist.AddRange(LoadPlaylistTracks(-1, True))
        PlaylistChanged = True

        ' Stored rows are replayed through DispatchMessage in the order the helper returns them.
        Dim rows As List(Of String) = DatabaseHelpers.GetRowValues()
        For Each row As String In rows
            Me.DispatchMessage(row)
        Next
        rows = Nothing

        garraVan.Vars.AutoPlayEnabled = garraVan.Vars.AutoPlay
        Me.SetAssisted(False, False)

        Me(False) = garraVan.Vars.AutoDJStart

        Me.ApplyBranding()

        SoundEnabled = False

        ' EventPauseButton follows the EventsStopButton setting only when CheckVarsState is True;
        ' otherwise it is always enabled.
        If CheckVarsState() = True Then
            EventPauseButton.Enabled = garraVan.Vars.EventsStopButton
        Else
            EventPauseButton.Enabled = True
        End If

        Me.TopMost = garraVan.Vars.AlwaysOnTop
        ShowNotificationMenuItem.Checked = garraVan.Vars.ShowInfoWindow

        ' The flag is set before the ProgramStarted feature is dispatched, so handlers reached
        ' from it see it as True.
        IsTransitioning = True
        Me.DispatchFeature(garraVan.Features.ProgramStarted, True)

    End Sub


    Friend Function InitializeSoundCards() As Boolean

        ' Freeing first lets this function be called again to rebuild devices and mixers from
        ' scratch.
        Bass.BASS_Free()

        Dim result As Boolean = True

        LoadSoundCardSettings(garraVan.Vars.sound_cards)
        ' These options apply to streams created after this point. Both network timeouts are 5000
        ' ms.
        Bass.BASS_SetConfig(BASSConfig.BASS_CONFIG_NET_PLAYLIST, True)

        Bass.BASS_SetConfig(BASSConfig.BASS_CONFIG_FLOATDSP, True)

        Bass.BASS_SetConfig(BASSConfig.BASS_CONFIG_HLS_DOWNLOAD_TAGS, True)

        Bass.BASS_SetConfig(BASSConfig.BASS_CONFIG_NET_TIMEOUT, 5000)

        Bass.BASS_SetConfig(BASSConfig.BASS_CONFIG_VISTA_TRUEPOS, True)

        Bass.BASS_SetConfig(BASSConfig.BASS_CONFIG_NET_READTIMEOUT, 5000)

        ' In the non-zero audio modes, BASS's own update thread is turned off and BASS is set up
        ' on device 0, the no-sound device, because WASAPI pulls the audio. An init failure is
        ' logged and makes the function return False.
        If garraVan.Vars.AudioMode > 0 Then

            Bass.BASS_SetConfig(BASSConfig.BASS_CONFIG_UPDATEPERIOD, 0)
            WasapiCallback = New WASAPIPROC(AddressOf ReadAudioData)

            If Bass.BASS_Init(0, garraVan.Vars.SampleRate, BASSInit.BASS_DEVICE_DEFAULT, IntPtr.Zero) = False Then
                WriteLog("" & Bass.BASS_ErrorGetCode().ToString(), True)
                result = False
            End If

        End If

        ' When CheckVarsState is False, every card's mode is forced to 0 before it is started.
        For Each sndCard As garraVan.SoundCard.Item In garraVan.Vars.sound_cards.SoundCardsList

            If CheckVarsState() = False Then
                sndCard.mode = 0
            End If

            StartSoundCardItem(sndCard)

            ' Only cards with an ID count. Main ones join OutputSoundCardsList, and a mixer is
            ' created only in audio mode 0 and only if the card has none yet, so repeated entries
            ' reuse it.
            If sndCard.ID <> "" Then

                If GetSoundCardItem(garraVan.Vars.sound_cards, sndCard.soundcardType).IsMain = True Then

                    garraVan.Vars.sound_cards.OutputSoundCardsList.Add(sndCard.soundcardType)

                    If GetSoundCardItem(garraVan.Vars.sound_cards, sndCard.soundcardType).Mixer = 0 Then

                        If garraVan.Vars.AudioMode = 0 Then

                            ' Channel 0 gives a plain stereo mixer; any other channel adds speaker
                            ' flags. NONSTOP keeps the mixer running while it has no sources.
                            If sndCard.channel = 0 Then
                                GetSoundCardItem(garraVan.Vars.sound_cards, sndCard.soundcardType).Mixer = BassMix.BASS_Mixer_StreamCreate(garraVan.Vars.SampleRate, 2, BASSFlag.BASS_MIXER_NONSTOP)
                                Bass.BASS_ChannelPlay(GetSoundCardItem(garraVan.Vars.sound_cards, sndCard.soundcardType).Mixer, False)
                            Else
                                GetSoundCardItem(garraVan.Vars.sound_cards, sndCard.soundcardType).Mixer = BassMix.BASS_Mixer_StreamCreate(garraVan.Vars.SampleRate, 2, BASSFlag.BASS_MIXER_NONSTOP Or GetSpeakerFlags(sndCard.channel))
                                Bass.BASS_ChannelPlay(GetSoundCardItem(garraVan.Vars.sound_cards, sndCard.soundcardType).Mixer, False)
                            End If

                        End If

                    End If

                End If

            End If

        Next

        ' The last main card becomes current. If no main card with an ID was found, the current
        ' card is left as it is and the function returns False.
        If garraVan.Vars.sound_cards.OutputSoundCardsList.Count > 0 Then
            garraVan.Vars.sound_cards.CurrentSoundCard = garraVan.Vars.sound_cards.OutputSoundCardsList.Item(garraVan.Vars.sound_cards.OutputSoundCardsList.Count - 1)
        Else
            result = False
        End If

        RegisterWasapiNotify()

        Return result

    End Function

    Public Sub RegisterWasapiNotify()
        NotifyCallback = New WASAPINOTIFYPROC(AddressOf OnWasapiNotify)
        BassWasapi.BASS_WASAPI_SetNotify(NotifyCallback, IntPtr.Zero)
    End Sub

    Private Sub OnWasapiNotify(ByVal notify As BASSWASAPINotify, ByVal device As Integer, ByVal user As IntPtr)

        ' Either the disabled notice or code 256 leads to CheckDeviceState; any other notification
        ' is ignored.
        If notify = BASSWASAPINotify.BASS_WASAPI_NOTIFY_DISABLED Or notify = 256 Then

            CheckDeviceState()

        End If

    End Sub

    Private Sub CheckDeviceState()

        ' The notify can arrive off the UI thread. In that case ResetLayout is queued with
        ' BeginInvoke and runs later; on the UI thread StartPlayback runs at once.
        If Me.InvokeRequired = True Then
            Me.BeginInvoke(New SimpleCallback(AddressOf ResetLayout))
        Else
            StartPlayback()
        End If

    End Sub

    ''' <summary>
    ''' The WASAPI callback pushes each buffer into the stream held in ChannelIndex. It returns
    ''' StreamPutData's result, the amount queued or -1 on error.
    ''' </summary>
    Private Function ReadAudioData(ByVal buffer As IntPtr, ByVal length As Integer, ByVal user As IntPtr) As Integer
        Return Bass.BASS_StreamPutData(ChannelIndex, buffer, length)
    End Function

End Class
