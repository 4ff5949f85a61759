' Starts the main window and holds the state and command properties that other parts of the
' program use to drive it. The constructor runs before the controls exist: it reads the database
' settings, can enforce a single running instance, loads settings, sets the process priority and
' checks the database server. The Load handler closes at once if the server is offline. Otherwise
' it starts audio, loads plugins, builds the tab zones, clears the queue table and queues the
' startup events. Playlist is copied into the queuelist table each time PlaylistChanged is set to
' True. Several write-only Boolean properties act as commands that do something only when assigned
' True.
#Region " Imports "

Imports System.IO
Imports Un4seen.Bass
Imports Un4seen.Bass.AddOn.Fx
Imports Un4seen.Bass.AddOn.Mix
Imports garraVan
Imports garraVan.Events
Imports garraVan.Evritec.Forms.Controls

#End Region

Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' Language file name passed to Lang.GetString in LoadLanguage; entries are looked up by
    ''' control name.
    ''' </summary>
    Private newFile As String = "Main.xml"

#Region " Program Variables "

    ''' <summary>
    ''' Upcoming tracks in play order. Code that changes this list should then set PlaylistChanged =
    ''' True, so that the queuelist table and the plugins see the same order.
    ''' </summary>
    Friend Playlist As New List(Of TrackPlayer)

    Private TimeToPlay As Double = -100
    Private SweeperPlayed As Boolean = True
    Private Time2Sweeper As Double = 0
    Private SW2ID As Integer = -100 'program scheduler id number, to avoid replaying the same sweeper

    Private VTPlayed As Boolean = True
    Private Time2VT As Double = 0
    Private VT2ID As Integer = -100 'program scheduler id number, to avoid replaying the same voice track

    Private playersPaused As Boolean = False
    Private vuLevel As Integer = 0
    Private PlayingOn As Boolean = False
    Private AutoDJTryies As Integer = 0
    ''' <summary>
    ''' Set just before Load closes the window because the database server is offline.
    ''' </summary>
    Private closeMe As Boolean = False
    Friend recChannel As Integer = 0

    Private host As New ClassIHost
    Friend PluginList As New List(Of garraVan.IPlugin)
    Friend rdjSplash As New FormSplash
    Private splIsMoving As Boolean = False
    Private GlobalTitle As String = ""
    Private AutoTitle As Boolean = True
    Private wdogCount As Integer = 0
    Private oldID As Integer = 1 'old rotation id
    Private RotationLoaded As Boolean = False
    Private EventBusy As Boolean = False

#End Region

#Region " Constructor "

    ''' <summary>
    ''' Order matters here: database settings, instance check, settings and priority, server check,
    ''' and only then InitializeComponent and the splash. The form stays hidden, and MainFormLoad
    ''' decides whether the program goes on.
    ''' </summary>
    Sub New()

        'read basic configuration
        Try
            ' These values are read before Settings.LoadSettings. A failure only shows a message,
            ' so start-up continues.
            garraVan.Vars.db_Server = Settings.Item("settings_database", "DbServer", "")
            garraVan.Vars.db_Name = Settings.Item("settings_database", "DbName", "")
            garraVan.Vars.db_User = Settings.Item("settings_database", "DbUsername", "")
            garraVan.Vars.db_Pass = Settings.Item("settings_database", "DbPass", "")
            garraVan.Vars.lastdb_update = Settings.Item("settings_database", "lastdb_update", "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Database Error")
        End Try

        'Prevent multiple instances of the program to start
        Try
            ' CBool throws on text that is not a Boolean. The Catch below turns that into a
            ' message, and no instance check is made.
            If CBool(Settings.Item("settings_database", "OnlyOneInstance", "False")) Then
                ' The mutex is named after the assembly, so every copy of the program opens the
                ' same one. WaitOne(0) returns at once: True if this process now owns it, False if
                ' another instance holds it.
                objMutex = New System.Threading.Mutex(False, My.Application.Info.AssemblyName)
                Dim bolInteractive As Boolean
                bolInteractive = objMutex.WaitOne(0, False)
                ' End stops the process at once, without the usual form closing.
                If bolInteractive = False Then
                    objMutex.Close() : objMutex = Nothing
                    MsgBox("Another instance of the program is already running!", MsgBoxStyle.Exclamation, "Warning")
                    End
                End If
            End If
        Catch ex As Exception
            Call MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Unknown Error")
        End Try

        Visible = False
        Vars.DebugOn = False

        Try 'load settings
            Settings.LoadSettings()

            Dim thisProc As Process = Process.GetCurrentProcess()
            ' For example, ProgramPriority 1 gives Normal. Any value outside 0–2, such as 5 or -1,
            ' gives High.
            Select Case Vars.ProgramPriority
                Case Is = 0 : thisProc.PriorityClass = ProcessPriorityClass.BelowNormal
                Case Is = 1 : thisProc.PriorityClass = ProcessPriorityClass.Normal
                Case Is = 2 : thisProc.PriorityClass = ProcessPriorityClass.AboveNormal
                Case Else : thisProc.PriorityClass = ProcessPriorityClass.High
            End Select
        Catch ex As Exception
            Call MsgBox("#PR_ERROR: " & ex.Message, MsgBoxStyle.Critical, "Warning")
        End Try

        'Check server status
        Dim MySQL As New MysqlClass
        ' When the check fails, ServerOnline stays False and MainFormLoad closes the window. The
        ' setup tool is offered only if its executable is present.
        If MySQL.CheckMYSQL() Then
            Vars.ServerOnline = True
            Visible = False
        Else
            MySQL = Nothing
            If File.Exists(Application.StartupPath & "\Setup\Database Setup.exe") Then
                If MsgBox("Please check if the server is running and if the database is installed correctly." & Environment.NewLine & "Also check if the user/password/server address are correct." & Environment.NewLine & "Do you want to run Database Setup to check these details?", MsgBoxStyle.OkCancel, "Database Error") = MsgBoxResult.Ok Then
                    Try : Process.Start(Application.StartupPath & "\Setup\Database Setup.exe", "RestartRDJ") : Catch ex As Exception : MsgBox(ex.Message) : End Try
                End If
            End If
            Vars.ServerOnline = False
        End If
        MySQL = Nothing

        InitializeComponent()

        ' Update paints the splash at once, because the UI thread stays busy with start-up and
        ' would not otherwise process paint messages.
        rdjSplash.TopMost = True
        rdjSplash.Show() : rdjSplash.Update()
    End Sub

#End Region

#Region " Form Load "

    ''' <summary>
    ''' Walks every control with GetNextControl, which also descends into containers. It replaces
    ''' the Text of the listed control types whenever the language file has a non-empty entry for
    ''' that control's name. Controls with no entry keep their designer text.
    ''' </summary>
    Friend Sub LoadLanguage()
        Me.Text = Vars.StationName & " - " & Vars.StationSlogan & " - DorneLio v" & Application.ProductVersion

        Dim ctrl As Control = GetNextControl(Me, True)
        Try
            While ctrl IsNot Nothing
                ' Or evaluates every type test, and GetString is called a second time for each
                ' control that matches.
                If (TypeOf ctrl Is Button Or TypeOf ctrl Is Label Or TypeOf ctrl Is TextBox Or
                    TypeOf ctrl Is CheckBox Or TypeOf ctrl Is HoverGradientButton Or
                    TypeOf ctrl Is GradientLabel Or TypeOf ctrl Is GradientLabel) AndAlso Lang.GetString(newFile, ctrl.Name, "").Length > 0 Then
                    ctrl.Text = Lang.GetString(newFile, ctrl.Name, "")
                End If
                ' An exception ends the walk, so later controls stay untranslated; the error is
                ' only logged.
                ctrl = GetNextControl(ctrl, True)
            End While
        Catch ex As Exception : LogMe("#ERROR002 " & ex.Message, True)
        Finally : ctrl = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Every later step relies on the database being reachable, so an offline server ends the load
    ''' here. StartSoundEngine must succeed before the mixer and the players can produce sound.
    ''' </summary>
    Private Sub MainFormLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        'Can't start if running without database connection.
        If Not Vars.ServerOnline Then
            ' The form is closed and disposed inside its own Load; Exit Sub skips everything
            ' below.
            rdjSplash.Close() : closeMe = True : Me.Close() : Me.Dispose() : Exit Sub
        Else
            rdjSplash.BringToFront()
        End If

        BassNet.Registration("bass.user@mail.example", "BASSNET-REGISTRATION-KEY")
        ' Plugins holds the plugin types found in the Plugins folder. It is checked for Nothing
        ' before PopulatePluginList.
        Plugins = PluginServices.FindPlugins(Application.StartupPath & "\Plugins", "garraVan.IPlugin")

        ' A non-numeric value throws and silently skips the rest. For example, a bad WindowWidth
        ' leaves both width and height at their designer size.
        Try 'load window position and size
            Top = CInt(Settings.Item("settings_general", "WindowTop", "10"))
            Left = CInt(Settings.Item("settings_general", "WindowLeft", "10"))
            Width = CInt(Settings.Item("settings_general", "WindowWidth", "800"))
            Height = CInt(Settings.Item("settings_general", "WindowHeight", "600"))
        Catch ex As Exception
        End Try

        LoadLanguage()

        ' After this message the load still continues.
        If Not StartSoundEngine() Then
            rdjSplash.Close()
            MsgBox("Error starting sound engine! Make sure that you have installed at least one soundcard.", MsgBoxStyle.Critical, "Sound Engine Error")
        End If

        'Load bass plugins
        Dim bassPlugins As Dictionary(Of Integer, String) = Bass.BASS_PluginLoadDirectory(Application.StartupPath & "\bass_plugins\")
        Vars.PlayFormats = ""

        'Get supported formats
        Dim formats As String = Un4seen.Bass.Utils.BASSAddOnGetSupportedFileExtensions(bassPlugins, True)
        Dim item As String
        ' Builds a semicolon-separated list of extensions. For example, "*.mp3;*.ogg;*.mp3"
        ' becomes "*.mp3;*.ogg;", because an entry already present is not added again.
        For Each item In formats.Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)
            If Not Vars.PlayFormats.Contains(item) Then Vars.PlayFormats &= item & ";"
        Next
        bassPlugins = Nothing

        ' On a mismatch the window is shown with a message box, but loading continues.
        If Un4seen.Bass.Utils.HighWord(BassFx.BASS_FX_GetVersion()) <> 516 Then
            Visible = True : rdjSplash.Close() : MessageBox.Show(Me, "Wrong BassFx Version!")
        End If

        'setup main mixer
        Vars.MainMixer = BassMix.BASS_Mixer_StreamCreate(44100, 2, BASSFlag.BASS_MIXER_NONSTOP Or SetSpeakers(Vars.sc_main(1)))
        Bass.BASS_ChannelPlay(Vars.MainMixer, False)

        ' Must run before PopulateRotations and the startup events, which use the loaded rotations
        ' and events.
        LoadEvents() 'load rotations, categories and events

        PopulateSweepers()

        showInfoWindowToolStripMenuItem.Checked = Vars.ShowInfoWindow
        Rotations.LoadRotationID(Vars.RotationID)
        AutoDJ = Vars.AutoDJStart
        PlayAssisted = False
        Vars.AutoPlayEnabled = Vars.AutoPlay

        If File.Exists(Application.StartupPath & "\logo.png") Then
            pbLogo.Image = Image.FromFile(Application.StartupPath & "\logo.png")
        End If
        ApplyTabStyles(panelZone2)
        ApplyTabStyles(panelZone3)
        ApplyTabStyles(panelZone4)

        notifyIcon1.Visible = True
        ' The splash is disposed only here; the failure paths above only close it.
        rdjSplash.Dispose()

        ' PopulatePluginList also builds the tab zones, so plugin tabs exist only after this call.
        If Plugins IsNot Nothing Then PopulatePluginList()
        AddShortcuts()
        LogMe("Program Started", False)
        Visible = True

        'Clear Queuelist
        Dim MySQL As New MysqlClass
        ' The table is emptied so that it matches the empty Playlist at start-up.
        MySQL.SQLInsert("TRUNCATE `queuelist`;")
        MySQL = Nothing

        'execute onStartup events
        Dim startupEvents As List(Of String) = LoadStartupEvents()
        ' Startup events run only after the window is shown and the queue table is cleared. They
        ' start from the message loop once the window is created: until then Mono's form answers
        ' InvokeRequired False to other threads, and ProcessEvent would run on the event thread.
        For Each ev As String In startupEvents
            BeginInvoke(New StartEventDelegate(AddressOf StartEvent), ev)
        Next
        startupEvents = Nothing

        PopulateRotations(Vars.RotationID)

        TopMost = Vars.AlwaysOnTop
    End Sub

    ''' <summary>
    ''' Creates an instance of each plugin type found, passes it the shared host and collects its
    ''' actions into Vars.ActionList. Errors while listing actions are ignored. Any other error
    ''' shows a message and the loop moves on to the next plugin. An instance whose Initialize
    ''' throws stays in PluginList because it was added first.
    ''' </summary>
    Private Sub PopulatePluginList()
        Dim pInstance As IPlugin
        For p As Integer = 0 To Plugins.Length - 1
            Try
                pInstance = CType(PluginServices.CreateInstance(Plugins(p)), IPlugin)
                PluginList.Add(pInstance)
                pInstance.Initialize(host)

                If pInstance.HasActions Then
                    Try
                        For Each act As EventAction In pInstance.AvailableActions
                            garraVan.Vars.ActionList.Add(act)
                        Next
                    Catch ex As Exception
                    End Try
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Next
        pInstance = Nothing
        ' Sets the shortcut button captions and then builds the zones, both from the now complete
        ' PluginList.
        ReloadButtons = True

        ReloadZones()
    End Sub

    ''' <summary>
    ''' Rebuilds all four zones from scratch. Zone 1 takes plugin controls directly; zones 2–4 take
    ''' each plugin wrapped in a Form page. Tag "-" marks a page not yet placed, "+" a placed one.
    ''' Names saved in settings_tabs zoneN are placed first, in saved order, and the rest follow in
    ''' plugin order. For example, a zone2 setting "News;Weather" with plugins Weather, Clock, News
    ''' gives tabs News, Weather, Clock.
    ''' </summary>
    Private Sub ReloadZones()
        MainSplitter.SplitterDistance = CInt(Settings.Item("settings_general", "MainZonesDivider", "643"))
        panelZone1.Controls.Clear()
        panelZone2.TabPages.Clear()
        panelZone3.TabPages.Clear()
        panelZone4.TabPages.Clear()

        Dim aNames() As String
        Dim panels2 As New List(Of Form)
        Dim panels3 As New List(Of Form)
        Dim panels4 As New List(Of Form)
        Dim newPanel As Form
        ' Removes every non-alphanumeric character, so "Now Playing!" becomes "NowPlaying".
        Dim stPattern As String = "[^0-9a-zA-Z]+?"
        Dim replacement As String = ""
        Dim rgx As New System.Text.RegularExpressions.Regex(stPattern)

        ' The debug page is added to panels2 before any plugin, so unless a saved zone2 order
        ' places it, it is the first page added to zone 2.
        If Vars.DebugOn Then
            newPanel = New Form
            newPanel.Name = rgx.Replace("DEBUG", replacement)
            newPanel.Text = "DEBUG"
            newPanel.Tag = "-"

            lsDebug = New ListBox
            lsDebug.ContextMenuStrip = DebugContextMenu
            lsDebug.BackColor = Color.Black
            lsDebug.ForeColor = Color.YellowGreen
            lsDebug.Name = "lsDebug"
            lsDebug.Dock = DockStyle.Fill
            newPanel.Controls.Add(lsDebug)
            newPanel.Icon = My.Resources.ImageResources.green_bullet

            panels2.Add(newPanel)
        End If

        For Each p As garraVan.IPlugin In PluginList
            Dim myCtrl As UserControl = p.LoadGUI
            ' Plugins with no control or no name get no page, but still receive the LoadActions
            ' call below.
            If (myCtrl IsNot Nothing) And Not String.IsNullOrEmpty(p.PluginName) Then
                ' Only the control's Name and Tag are stripped; the page Form takes the raw
                ' PluginName, which is what the saved tab names are compared with.
                myCtrl.Name = rgx.Replace(p.PluginName, replacement)
                myCtrl.Tag = rgx.Replace(p.PluginName, replacement)
                myCtrl.Visible = True
                myCtrl.Dock = DockStyle.Fill
                Select Case p.PluginZone
                    Case Is = 1 : panelZone1.Controls.Add(myCtrl)
                    Case Is = 2
                        newPanel = New Form
                        newPanel.Name = p.PluginName
                        newPanel.Text = p.PluginTitle.ToUpper
                        newPanel.Tag = "-"
                        newPanel.Controls.Add(myCtrl)
                        newPanel.Icon = My.Resources.ImageResources.green_bullet
                        panels2.Add(newPanel)
                    Case Is = 3
                        newPanel = New Form
                        newPanel.Name = p.PluginName
                        newPanel.Text = p.PluginTitle.ToUpper
                        newPanel.Tag = "-"
                        newPanel.Controls.Add(myCtrl)
                        newPanel.Icon = My.Resources.ImageResources.green_bullet
                        panels3.Add(newPanel)
                    Case Is = 4
                        newPanel = New Form
                        newPanel.Name = p.PluginName
                        newPanel.Text = p.PluginTitle.ToUpper
                        newPanel.Tag = "-"
                        newPanel.Controls.Add(myCtrl)
                        newPanel.Icon = My.Resources.ImageResources.green_bullet
                        panels4.Add(newPanel)
                    ' Any zone number other than 1–4 goes to zone 2.
                    Case Else
                        newPanel = New Form
                        newPanel.Name = p.PluginName
                        newPanel.Text = p.PluginTitle.ToUpper
                        newPanel.Tag = "-"
                        newPanel.Controls.Add(myCtrl)
                        newPanel.Icon = My.Resources.ImageResources.green_bullet
                        panels2.Add(newPanel)
                End Select
            End If
            p.RunAction("LoadActions", Nothing)
        Next
        aNames = Nothing

        'populate zone2
        aNames = Settings.Item("settings_tabs", "zone2", "").Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)
        ' Saved names that match no page are ignored. Pages not named in the setting are picked up
        ' by the second loop.
        If panels2.Count > 0 Then
            For Each n As String In aNames
                For Each p As Form In panels2
                    If p.Name = n Then
                        panelZone2.TabPages.Add(p) : p.Show()
                        p.Tag = "+"
                    End If
                Next
            Next
            'find unmatched controls
            For Each p As Form In panels2
                If p.Tag.ToString = "-" Then
                    panelZone2.TabPages.Add(p)
                    p.Show()
                    p.Tag = "+"
                End If
            Next
        End If
        aNames = Nothing

        'populate zone3
        aNames = Settings.Item("settings_tabs", "zone3", "").Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)
        If panels3.Count > 0 Then
            ' An error during the ordered pass is swallowed. Any page it did not reach keeps Tag
            ' "-" and is added by the loop below.
            Try
                For Each n As String In aNames
                    For Each p As Form In panels3
                        If p.Name = n Then
                            panelZone3.TabPages.Add(p) : p.Show() : p.Tag = "+"
                        End If
                    Next
                Next
            Catch : End Try

            'find unmatched controls
            For Each p As Form In panels3
                If p.Tag.ToString = "-" Then
                    panelZone3.TabPages.Add(p)
                    p.Show()
                    p.Tag = "+"
                End If
            Next
        End If
        aNames = Nothing

        'populate zone4
        aNames = Settings.Item("settings_tabs", "zone4", "").Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)
        If panels4.Count > 0 Then
            For Each n As String In aNames
                For Each p As Form In panels4
                    If p.Name = n Then
                        panelZone4.TabPages.Add(p) : p.Show() : p.Tag = "+"
                    End If
                Next
            Next

            'find unmatched controls
            For Each p As Form In panels4
                If p.Tag.ToString = "-" Then
                    panelZone4.TabPages.Add(p)
                    p.Show()
                    p.Tag = "+"
                End If
            Next
        End If

        panels2.Clear()
        panels3.Clear()
        panels4.Clear()
        panels2 = Nothing
        panels3 = Nothing
        panels4 = Nothing
        aNames = Nothing

        ' Empty zones are collapsed so they take no space.
        If panelZone3.TabPages.Count = 0 Then
            splitC1.Panel2Collapsed = True
        Else
            splitC1.Panel2Collapsed = False
        End If
        If panelZone4.TabPages.Count = 0 Then
            splitC2.Panel2Collapsed = True
        Else
            splitC2.Panel2Collapsed = False
            ' RightZonesDivider counts from the bottom. For example, height 500 and divider 150
            ' put the splitter at 350. An out-of-range result throws and the old distance stays.
            Try : splitC2.SplitterDistance = splitC2.Height - Vars.RightZonesDivider : Catch : End Try
        End If
    End Sub

#End Region

#Region " Properties "

    Friend WriteOnly Property AddDebugLine() As String
        Set(ByVal value As String)
            ' Lines are dropped unless debug mode is on and ReloadZones has created the debug
            ' list.
            If value IsNot Nothing AndAlso Vars.DebugOn AndAlso lsDebug IsNot Nothing Then
                lsDebug.Items.Add(value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Setting this and the similar write-only Boolean properties to True runs the action once;
    ''' False does nothing.
    ''' </summary>
    Friend WriteOnly Property RestartTrack() As Boolean
        Set(ByVal value As Boolean)
            If value Then NowPlaying.Play(True, -1)
        End Set
    End Property

    Friend WriteOnly Property PlayFromIntro() As Boolean
        Set(ByVal value As Boolean)
            If value Then NowPlaying.PlayFromIntro()
        End Set
    End Property

    Friend WriteOnly Property PlayFromLoop() As Boolean
        Set(ByVal value As Boolean)
            If value Then NowPlaying.PlayFromLoop()
        End Set
    End Property

    Friend WriteOnly Property PlayFromOutro() As Boolean
        Set(ByVal value As Boolean)
            If value Then NowPlaying.PlayFromOutro()
        End Set
    End Property

    ''' <summary>
    ''' For a String, VB's = Nothing is True for both Nothing and "", so either turns automatic
    ''' titling back on. GlobalTitle keeps its old text, and the getter still returns it.
    ''' </summary>
    Friend Property MainTitle() As String
        Get
            Return GlobalTitle
        End Get
        Set(ByVal value As String)
            If value = Nothing Then
                AutoTitle = True
            Else
                AutoTitle = False
                GlobalTitle = value
            End If
        End Set
    End Property

    Friend WriteOnly Property RefreshZones() As Boolean
        Set(ByVal value As Boolean)
            If value Then ReloadZones()
        End Set
    End Property

    Friend WriteOnly Property ReloadEvents() As Boolean
        Set(ByVal value As Boolean)
            If value Then LoadEvents()
        End Set
    End Property

    ''' <summary>
    ''' Pauses or resumes the current player, and the background player when its TrackData.PlayerID
    ''' tests True. PlayingOn and the pause button follow the same state. Resuming calls Play with
    ''' False, whereas RestartTrack passes True.
    ''' </summary>
    Friend Property PausePlayers() As Boolean
        Get
            Return playersPaused
        End Get
        Set(ByVal value As Boolean)
            If value = True Then
                playersPaused = True
                butPause.Selected = True
                PlayingOn = False
                NowPlaying.Pause()
                If bgPlayer IsNot Nothing Then
                    If bgPlayer.TrackData.PlayerID Then bgPlayer.Pause()
                End If
            Else
                playersPaused = False
                butPause.Selected = False
                PlayingOn = True
                NowPlaying.Play(False, -1)
                If bgPlayer IsNot Nothing Then
                    If bgPlayer.TrackData.PlayerID Then bgPlayer.Play(False, -1)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Each of the five shortcut buttons takes the upper-cased title of the plugin whose name
    ''' matches its setting. A button with no match keeps its current text. TopMost is applied again
    ''' here too.
    ''' </summary>
    Friend WriteOnly Property ReloadButtons() As Boolean
        Set(ByVal value As Boolean)
            If value Then
                For Each item As garraVan.IPlugin In PluginList
                    If item.PluginName = Vars.ShortcutButton1 Then butMenu1.Text = UCase(item.PluginTitle)
                    If item.PluginName = Vars.ShortcutButton2 Then butMenu2.Text = UCase(item.PluginTitle)
                    If item.PluginName = Vars.ShortcutButton3 Then butMenu3.Text = UCase(item.PluginTitle)
                    If item.PluginName = Vars.ShortcutButton4 Then butMenu4.Text = UCase(item.PluginTitle)
                    If item.PluginName = Vars.ShortcutButton5 Then butMenu5.Text = UCase(item.PluginTitle)
                Next
                TopMost = Vars.AlwaysOnTop
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returns 0 when nothing is loaded.
    ''' </summary>
    Friend ReadOnly Property RemainingTime() As Double
        Get
            If NowPlaying IsNot Nothing Then Return NowPlaying.TrackData.Remaining
            Return 0
        End Get
    End Property

    Friend ReadOnly Property PlayingSong() As SongData
        Get
            If NowPlaying IsNot Nothing Then Return NowPlaying.TrackData
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Plugins that asked to be notified are told first. The queuelist table is then rewritten in
    ''' one batch: a TRUNCATE followed by one INSERT per track in Playlist order, so two tracks give
    ''' three statements. Artist text goes through QueryFix before it is embedded.
    ''' </summary>
    Friend WriteOnly Property PlaylistChanged() As Boolean
        Set(ByVal value As Boolean)
            If value Then
                For Each p As garraVan.IPlugin In PluginList
                    If p.NotifyOnPlaylistChange Then p.PlaylistChanged()
                Next
                Dim MySQL As New MysqlClass
                'Update playlist table
                Dim sql As String = "TRUNCATE `queuelist`;" & Environment.NewLine
                If Playlist.Count > 0 Then
                    For i As Integer = 0 To Playlist.Count - 1
                        sql &= "INSERT INTO `queuelist` SET `songID` = '" & Playlist(i).TrackData.ID & "', `artist` = '" & garraVan.Utils.QueryFix(Playlist(i).TrackData.Artist) & "';" & Environment.NewLine
                    Next
                End If
                MySQL.SQLInsert(sql)
                'debug playlist
                If Vars.DebugOn Then
                    Try
                        ' In debug mode each change overwrites the same file with the latest
                        ' batch; write errors are ignored.
                        Using sw As New StreamWriter("C:\DorneLio Debug - Playlist Changed UPDATE.txt")
                            sw.Write(sql & Environment.NewLine & Environment.NewLine)
                        End Using
                    Catch
                    End Try
                End If
                sql = Nothing
                MySQL = Nothing
            End If
        End Set
    End Property

    ''' <summary>
    ''' The assigned value is the first argument to ClassPlaylist.AddToPlaylist. The queue table and
    ''' the plugins are then updated.
    ''' </summary>
    Friend WriteOnly Property RefreshSong() As Integer
        Set(ByVal value As Integer)
            ClassPlaylist.AddToPlaylist(value, -1, 0, True, -100L, False)
            PlaylistChanged = True
        End Set
    End Property

    ''' <summary>
    ''' The player is disposed before it is removed from the list. An index past the end of the list
    ''' is ignored.
    ''' </summary>
    Friend Sub DeleteFromPlaylist(ByVal trackNumber As Integer)
        If trackNumber <= Playlist.Count - 1 Then
            Playlist(trackNumber).Dispose()
            Playlist.RemoveAt(trackNumber)
            PlaylistChanged = True
        End If
    End Sub

#End Region

End Class
