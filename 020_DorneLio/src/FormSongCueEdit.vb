' Lets the user place, move and remove named cue markers for one track on a rendered waveform,
' preview the track from those markers, and hand the edited player back to the caller. The caller
' sets editSong (and Form1 or trackPosition as needed) before showing the form. Load renders the
' waveform, turns the stored CueTimes string into markers, and attaches a volume-envelope effect
' shaped by the START and END markers and the fade values. Mouse, button and menu handlers edit
' the markers held by wf, with the DefaultMarker property naming the marker being acted on. Save
' turns the markers back into CueTimes and passes curSong to the details form, the playlist or a
' plugin.
Imports Un4seen.Bass
Imports Un4seen.Bass.AddOn.Fx
Imports Un4seen.Bass.Misc
Imports garraVan

Public Class FormSongCueEdit
    ''' <summary>
    ''' Declared WithEvents so that Timer1Tick can handle its Tick event; the editSong setter
    ''' replaces it.
    ''' </summary>
    Dim WithEvents curSong As garraVan.TrackPlayer = Nothing
    ''' <summary>
    ''' Nothing means the form was opened from the song details form; otherwise it holds the plugin
    ''' name that BSaveClick matches to choose the receiver.
    ''' </summary>
    Dim callForm As String = Nothing

    'waveform
    Private wf As WaveForm
    ''' <summary>
    ''' DrawWave flips this on each low-quality call, so only every second such call actually
    ''' renders.
    ''' </summary>
    Private IsDrawing As Boolean 'is the waveform currently drawing?
    ''' <summary>
    ''' A value of -1 in the zoom fields means no zoom; CreateBitmap and GetBytePositionFromX then
    ''' cover the whole waveform.
    ''' </summary>
    Private _zoomStart As Integer = -1 'the startframe of the current zoom
    Private _zoomStartBytes As Long = -1 'the startposition in bytes of the current zoom
    Private _zoomEnd As Integer = -1 'the endframe of the current zoom
    ''' <summary>
    ''' Converted to frames with Position2Frames; at the 0.01 s frame resolution set in
    ''' SetupWaveForm, 10 s is 1000 frames.
    ''' </summary>
    Private _zoomDistance As Single = 10.0F 'zoom this amount of seconds in
    Private _zoomed As Boolean = False 'are we currently zoomed?
    ''' <summary>
    ''' Created in Load and fires timerUpdate_Tick every _updateInterval ms to move the playback
    ''' position line.
    ''' </summary>
    Private _updateTimer As BASSTimer = Nothing
    Private _updateInterval As Integer = 50 'the update interval (in Milliseconds)
    ''' <summary>
    ''' Counts ticks from 1 to 5 while the track plays, so timerUpdate_Tick can redraw on only some
    ''' ticks.
    ''' </summary>
    Private _tickCounter As Integer
    ''' <summary>
    ''' Name of the language file that LoadLanguage passes to Lang.GetString.
    ''' </summary>
    Private newFile As String = "Cue Editor.xml"
    ''' <summary>
    ''' Handle of the volume-envelope effect attached in Load; SetVolumes sends every new envelope
    ''' to it.
    ''' </summary>
    Dim fx As Integer = Nothing
    'cue pounts
    Dim trPosition As Integer = -1
    ''' <summary>
    ''' Byte position of the last waveform mouse-down inside the active band; the context-menu items
    ''' place markers here and do nothing while it is still negative.
    ''' </summary>
    Dim curPosition As Long = -100 'for setting marker position
    ''' <summary>
    ''' Tells WaveFormBoxMouseMove whether the mouse is dragging a marker or only hovering.
    ''' </summary>
    Dim MouseIsDown As Boolean = False
    ''' <summary>
    ''' Backing field of DefaultMarker; it holds a marker name such as "LOOP IN", or Nothing when no
    ''' marker is selected.
    ''' </summary>
    Private selectedCuePoint As String = Nothing

    ''' <summary>
    ''' The checkbox is set from settings before isLoaded becomes True, so its CheckedChanged
    ''' handler does not write the same value back.
    ''' </summary>
    Public Sub New(Optional PluginName As String = Nothing)
        If PluginName IsNot Nothing Then
            callForm = PluginName
        End If
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        'load settings
        ckSaveWaform.Checked = Settings.Item("settings_general", "SaveWaveForm", "False")
    End Sub

    Private m_Form1 As FormSongDetails
    ''' <summary>
    ''' Receives curSong on save when callForm is Nothing, so the caller must set it for that path.
    ''' </summary>
    Friend Property Form1() As FormSongDetails
        Get
            Return m_Form1
        End Get
        Set(ByVal value As FormSongDetails)
            m_Form1 = value
        End Set
    End Property

    Friend WriteOnly Property trackPosition() As Integer
        Set(ByVal value As Integer)
            trPosition = value
        End Set
    End Property
    ''' <summary>
    ''' Disposes any earlier player first. A track flagged with ID -1 gets a fresh empty player that
    ''' keeps that flag so Load can close the form. Otherwise the caller's own instance is adopted,
    ''' and the new one made at the top is dropped. Its player is freed and recreated on the cue
    ''' sound card, so the marker edits land on the caller's object.
    ''' </summary>
    Friend WriteOnly Property editSong() As garraVan.TrackPlayer
        Set(ByVal value As garraVan.TrackPlayer)
            If curSong IsNot Nothing Then
                curSong.Dispose()
                curSong = Nothing
            End If
            curSong = New garraVan.TrackPlayer
            If value.TrackData.ID = -1 Then
                curSong.TrackData.ID = -1
            Else
                curSong = value
                curSong.FreePlayer()
                curSong.Create(garraVan.SoundCards.Cue, False, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Setting it always enables the remove item and renames it from the new value, then selects
    ''' the matching cue button. Nothing or an unknown name selects the START button but is still
    ''' stored as given.
    ''' </summary>
    Private Property DefaultMarker() As String
        Get
            Return selectedCuePoint
        End Get
        Set(ByVal value As String)
            selectedCuePoint = value
            RemoveMarkerToolStripMenuItem.Enabled = True
            RemoveMarkerToolStripMenuItem.Text = "Remove " & DefaultMarker & " Marker"
            If value IsNot Nothing Then
                Select Case value
                    Case "START"
                        bcueSTART.Selected = True
                    Case "INTRO"
                        bcueINTRO.Selected = True
                    Case "LOOP IN"
                        bcueLIN.Selected = True
                    Case "LOOP OUT"
                        bcueLOUT.Selected = True
                    Case "HOOK IN"
                        bcueHIN.Selected = True
                    Case "HOOK OUT"
                        bcueHOUT.Selected = True
                    Case "OUTRO"
                        bcueOUTRO.Selected = True
                    Case "NEXT START"
                        bcueNEXT.Selected = True
                    Case "END"
                        bcueEND.Selected = True
                    Case Else
                        bcueSTART.Selected = True
                End Select
            Else
                bcueSTART.Selected = True
            End If
        End Set
    End Property

    ''' <summary>
    ''' The timer is created before the missing-track check. The waveform must exist before
    ''' AddMarkers and SetVolumes run, because both work on wf.
    ''' </summary>
    Private Sub FormImportSongLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        'set updatetimer
        _updateTimer = New BASSTimer(_updateInterval)
        AddHandler _updateTimer.Tick, AddressOf timerUpdate_Tick
        If curSong.TrackData.ID = -1 Then
            MsgBox("Selected track cannot be found!" & System.Environment.NewLine & "Please check if it wasn't moved, deleted or renamed.", MsgBoxStyle.Exclamation, "Warning")
            _updateTimer.Dispose()
            Me.Close()
            Exit Sub
        End If
        Me.TopMost = Vars.AlwaysOnTop

        ' The stored setting is a string that VB converts to Boolean here.
        butAutoCue.Selected = Settings.Item("settings_general", "AutoSelectCue", "False")

        LoadLanguage()

        ' From here on, butAutoCue_Click and ckSaveWaform_CheckedChanged persist user changes;
        ' before this point they would only echo the loaded settings.
        isLoaded = True

        ' The high word of the BASS_FX version must equal the version the wrapper expects; a
        ' mismatch only warns, and loading continues.
        If Un4seen.Bass.Utils.HighWord(BassFx.BASS_FX_GetVersion()) <> BassFx.BASSFXVERSION Then
            MessageBox.Show(Me, "Wrong BassFx Version!")
        End If

        'render waveform
        SetupWaveForm()
        _updateTimer.Start()
        'set time elapsed and marker positions
        curSong.TrackData.Duration = Bass.BASS_ChannelBytes2Seconds(curSong.TrackData.PlayerID, Bass.BASS_ChannelGetLength(curSong.TrackData.PlayerID))
        ' Both cue times at 0 count as never set. Silence detection or defaults then fill them,
        ' with start kept at 0.01 s rather than 0 and end kept one second before the total length.
        ' For example, a 200 s track without silence removal gets 0.01 and 199.
        lbTotalTime.Text = curSong.DurationString
        If curSong.TrackData.cueStart = 0 And curSong.TrackData.cueEnd = 0 Then
            If remove_silence = True Then
                Un4seen.Bass.Utils.DetectCuePoints(curSong.TrackData.Path, 0.1F, curSong.TrackData.cueStart, curSong.TrackData.cueEnd, ThresholdStart, ThresholdEnd)
                If curSong.TrackData.cueStart < 0 Then curSong.TrackData.cueStart = 0.01
                If curSong.TrackData.cueEnd >= curSong.TrackData.Duration Then curSong.TrackData.cueEnd = curSong.TrackData.Duration - 1
            Else
                curSong.TrackData.cueStart = 0.01
                curSong.TrackData.cueEnd = curSong.TrackData.Duration - 1
            End If
        End If

        ' SetVolumes runs before fx is assigned below, so the effect parameters are set again
        ' here, right after the effect is attached.
        AddMarkers(curSong.TrackData.CueTimes)
        SetVolumes()

        fx = Bass.BASS_ChannelSetFX(curSong.TrackData.PlayerID, BASSFXType.BASS_FX_BFX_VOLUME_ENV, 1)
        ' The envelope nodes mirror wf's volume points, whose byte positions are converted to
        ' seconds for the effect.
        Dim data(wf.GetVolumePointCount() - 1) As BASS_BFX_ENV_NODE
        For i As Integer = 0 To wf.GetVolumePointCount() - 1
            data(i).pos = Bass.BASS_ChannelBytes2Seconds(curSong.TrackData.PlayerID, wf.GetVolumePoint(i).Position)
            data(i).val = wf.GetVolumePoint(i).Level
        Next
        Dim VolEnv As New BASS_BFX_VOLUME_ENV(data)
        Bass.BASS_FXSetParameters(fx, VolEnv)


        ' The threshold controls start at the stored defaults that ButDefSetClick restores and
        ' ButDefaultClick overwrites.
        selDbIn.Value = ThresholdStart
        selDbNext.Value = ThresholdNext
        selDbOut.Value = ThresholdEnd

        'set def cue point
        DefaultMarker = "START"
    End Sub

    ''' <summary>
    ''' Walks the controls in tab order with GetNextControl and, for text-bearing control types,
    ''' replaces Text with the entry keyed by the control's name.
    ''' </summary>
    Private Sub LoadLanguage()
        Me.Text = Lang.GetString(newFile, "MainTitle")
        TopLabel.Text = curSong.TrackData.ToString
        Dim ctrlSel As Control = GetNextControl(Me, True)
        While ctrlSel IsNot Nothing
            If TypeOf ctrlSel Is Button Or TypeOf ctrlSel Is Label Or TypeOf ctrlSel Is TextBox _
            Or TypeOf ctrlSel Is GroupBox Or TypeOf ctrlSel Is CheckBox Or TypeOf ctrlSel Is garraVan.Evritec.Forms.Controls.HoverGradientButton _
            Or TypeOf ctrlSel Is garraVan.Evritec.Forms.Controls.GradientLabel Or TypeOf ctrlSel Is garraVan.Evritec.Forms.Controls.GradientLabel Then
                ' An empty translation keeps the designer text.
                If Lang.GetString(newFile, ctrlSel.Name).Length > 0 Then
                    ctrlSel.Text = Lang.GetString(newFile, ctrlSel.Name)
                End If
            End If
            ctrlSel = GetNextControl(ctrlSel, True)
        End While
        ctrlSel = Nothing
    End Sub

    ''' <summary>
    ''' Reads each cue from the CueTimes string by its key prefix, converts its seconds to channel
    ''' bytes and adds it to wf. START is added whatever its value; every other cue needs a positive
    ''' time. An empty or Nothing string leaves the markers and fade controls untouched. The result
    ''' is always True.
    ''' </summary>
    Private Function AddMarkers(cueData As String) As Boolean
        'setting up markers
        If Not String.IsNullOrEmpty(cueData) Then
            'fade in fade out
            Dim val As Decimal = Tracks.SplitSongCue(cueData, "fin=")
            ' A fade value above the control's Maximum is replaced, with 0 for fade-in and 1 for
            ' fade-out.
            If val <= nmFadeIn.Maximum Then nmFadeIn.Value = val Else nmFadeIn.Value = 0
            val = Tracks.SplitSongCue(cueData, "fou=")
            If val <= nmFadeOut.Maximum Then nmFadeOut.Value = val Else nmFadeOut.Value = 1

            'set cues
            Dim startCue, introCue, loopinCue, loopoutCue, hookinCue, hookoutCue, outroCue, nextCue, endCue As Double
            startCue = Tracks.SplitSongCue(cueData, "sta=")
            wf.AddMarker("START", Bass.BASS_ChannelSeconds2Bytes(curSong.TrackData.PlayerID, startCue))

            introCue = Tracks.SplitSongCue(cueData, "int=")
            If introCue > 0 Then
                wf.AddMarker("INTRO", Bass.BASS_ChannelSeconds2Bytes(curSong.TrackData.PlayerID, introCue))
            End If
            loopinCue = Tracks.SplitSongCue(cueData, "pin=")
            If loopinCue > 0 Then
                wf.AddMarker("LOOP IN", Bass.BASS_ChannelSeconds2Bytes(curSong.TrackData.PlayerID, loopinCue))
            End If
            loopoutCue = Tracks.SplitSongCue(cueData, "pou=")
            If loopoutCue > 0 Then
                wf.AddMarker("LOOP OUT", Bass.BASS_ChannelSeconds2Bytes(curSong.TrackData.PlayerID, loopoutCue))
            End If
            hookinCue = Tracks.SplitSongCue(cueData, "hin=")
            If hookinCue > 0 Then
                wf.AddMarker("HOOK IN", Bass.BASS_ChannelSeconds2Bytes(curSong.TrackData.PlayerID, hookinCue))
            End If
            hookoutCue = Tracks.SplitSongCue(cueData, "hou=")
            If hookoutCue > 0 Then
                wf.AddMarker("HOOK OUT", Bass.BASS_ChannelSeconds2Bytes(curSong.TrackData.PlayerID, hookoutCue))
            End If

            outroCue = Tracks.SplitSongCue(cueData, "out=")
            If outroCue > 0 Then
                wf.AddMarker("OUTRO", Bass.BASS_ChannelSeconds2Bytes(curSong.TrackData.PlayerID, outroCue))
            End If

            nextCue = Tracks.SplitSongCue(cueData, "xta=")
            If nextCue > 0 Then
                wf.AddMarker("NEXT START", Bass.BASS_ChannelSeconds2Bytes(curSong.TrackData.PlayerID, nextCue))
            End If

            endCue = Tracks.SplitSongCue(cueData, "end=")
            If endCue > 0 Then
                wf.AddMarker("END", Bass.BASS_ChannelSeconds2Bytes(curSong.TrackData.PlayerID, endCue))
            End If
            'redraw wave
            DrawWave()
            UpdateMarkerLabels()
            'clear
            startCue = 0
            introCue = 0
            loopinCue = 0
            loopoutCue = 0
            outroCue = 0
            nextCue = 0
            endCue = 0
        End If
        Return True
    End Function

    ''' <summary>
    ''' Rebuilds CueTimes from the current markers, using the same keys AddMarkers reads. Each
    ''' marker at a positive byte position is appended as "&amp;key=seconds" and stored in TrackData
    ''' both as seconds and as bytes; missing markers zero those fields. For example, START at byte
    ''' 211680 on a channel of 176400 bytes per second (44.1 kHz 16-bit stereo) gives "&amp;sta=1.2"
    ''' and cueStart 1.2. The string starts with "&amp;" and ends with the two fade entries.
    ''' </summary>
    Private Function MakeSongCuePoints() As String
        ' Cleared first so the appends below start from an empty string; VB concatenates Nothing
        ' as empty.
        curSong.TrackData.CueTimes = Nothing
        Dim startCue, introCue, loopinCue, loopoutCue, hookinCue, hookoutCue, outroCue, nextCue, endCue As Long
        startCue = wf.GetMarker("START")
        introCue = wf.GetMarker("INTRO")
        loopinCue = wf.GetMarker("LOOP IN")
        loopoutCue = wf.GetMarker("LOOP OUT")
        outroCue = wf.GetMarker("OUTRO")
        nextCue = wf.GetMarker("NEXT START")
        endCue = wf.GetMarker("END")
        ' A START at byte 0 fails this test and is not written, so on reload it falls back to
        ' wherever AddMarkers puts a START with no stored value.
        If startCue > 0 Then
            curSong.TrackData.CueTimes &= "&sta=" & Bass.BASS_ChannelBytes2Seconds(curSong.TrackData.PlayerID, startCue)
            curSong.TrackData.cueStart = Bass.BASS_ChannelBytes2Seconds(curSong.TrackData.PlayerID, startCue)
            curSong.TrackData.bCueStart = startCue
        Else
            curSong.TrackData.cueStart = 0
            curSong.TrackData.bCueStart = 0
        End If
        If introCue > 0 Then
            curSong.TrackData.CueTimes &= "&int=" & Bass.BASS_ChannelBytes2Seconds(curSong.TrackData.PlayerID, introCue)
            curSong.TrackData.cueIntro = Bass.BASS_ChannelBytes2Seconds(curSong.TrackData.PlayerID, introCue)
            curSong.TrackData.bCueIntro = introCue
        Else
            curSong.TrackData.cueIntro = 0
            curSong.TrackData.bCueIntro = 0
        End If
        If loopinCue > 0 Then
            curSong.TrackData.CueTimes &= "&pin=" & Bass.BASS_ChannelBytes2Seconds(curSong.TrackData.PlayerID, loopinCue)
            curSong.TrackData.cueLoopIn = Bass.BASS_ChannelBytes2Seconds(curSong.TrackData.PlayerID, loopinCue)
            curSong.TrackData.bCueLoopIn = loopinCue
        Else
            curSong.TrackData.cueLoopIn = 0
            curSong.TrackData.bCueLoopIn = Nothing
        End If
        If loopoutCue > 0 Then
            curSong.TrackData.CueTimes &= "&pou=" & Bass.BASS_ChannelBytes2Seconds(curSong.TrackData.PlayerID, loopoutCue)
            curSong.TrackData.cueLoopOut = Bass.BASS_ChannelBytes2Seconds(curSong.TrackData.PlayerID, loopoutCue)
            curSong.TrackData.bCueLoopOut = loopoutCue
        Else
            curSong.TrackData.cueLoopOut = 0
            curSong.TrackData.bCueLoopOut = Nothing
        End If
        hookinCue = wf.GetMarker("HOOK IN")
        If hookinCue > 0 Then
            curSong.TrackData.CueTimes &= "&hin=" & Bass.BASS_ChannelBytes2Seconds(curSong.TrackData.PlayerID, hookinCue)
            curSong.TrackData.cueHookIN = Bass.BASS_ChannelBytes2Seconds(curSong.TrackData.PlayerID, hookinCue)
            curSong.TrackData.bcueHookIN = hookinCue
        Else
            curSong.TrackData.cueHookIN = 0
            curSong.TrackData.bcueHookIN = Nothing
        End If
        hookoutCue = wf.GetMarker("HOOK OUT")
        If hookoutCue > 0 Then
            curSong.TrackData.CueTimes &= "&hou=" & Bass.BASS_ChannelBytes2Seconds(curSong.TrackData.PlayerID, hookoutCue)
            curSong.TrackData.cueHookOut = Bass.BASS_ChannelBytes2Seconds(curSong.TrackData.PlayerID, hookoutCue)
            curSong.TrackData.bcueHookOut = hookoutCue
        Else
            curSong.TrackData.cueHookOut = 0
            curSong.TrackData.bcueHookOut = Nothing
        End If
        If outroCue > 0 Then
            curSong.TrackData.CueTimes &= "&out=" & Bass.BASS_ChannelBytes2Seconds(curSong.TrackData.PlayerID, outroCue)
            curSong.TrackData.cueOutro = Bass.BASS_ChannelBytes2Seconds(curSong.TrackData.PlayerID, outroCue)
            curSong.TrackData.bCueOutro = outroCue
        Else
            curSong.TrackData.cueOutro = 0
            curSong.TrackData.bCueOutro = Nothing
        End If
        If nextCue > 0 Then
            curSong.TrackData.CueTimes &= "&xta=" & Bass.BASS_ChannelBytes2Seconds(curSong.TrackData.PlayerID, nextCue)
            curSong.TrackData.cueNext = Bass.BASS_ChannelBytes2Seconds(curSong.TrackData.PlayerID, nextCue)
            curSong.TrackData.bCueNext = nextCue
        Else
            curSong.TrackData.cueNext = 0
            curSong.TrackData.bCueNext = Nothing
        End If
        If endCue > 0 Then
            curSong.TrackData.CueTimes &= "&end=" & Bass.BASS_ChannelBytes2Seconds(curSong.TrackData.PlayerID, endCue)
            curSong.TrackData.cueEnd = Bass.BASS_ChannelBytes2Seconds(curSong.TrackData.PlayerID, endCue)
            curSong.TrackData.bCueEnd = endCue
        Else
            curSong.TrackData.cueEnd = 0
            curSong.TrackData.bCueEnd = Nothing
        End If
        ' Fade values are always written, even when no marker is.
        curSong.TrackData.CueTimes &= "&fin=" & nmFadeIn.Value
        curSong.TrackData.CueTimes &= "&fou=" & nmFadeOut.Value
        ' Duration is the play length up to the next track start. For example, sta=1.2 and
        ' xta=210.5 give 209.3 s. Without NEXT START it runs to the END marker, as on load; with
        ' neither, Duration is kept.
        If curSong.TrackData.cueNext > 0 Then
            curSong.TrackData.Duration = (curSong.TrackData.cueNext - curSong.TrackData.cueStart)
        ElseIf curSong.TrackData.cueEnd > 0 Then
            curSong.TrackData.Duration = (curSong.TrackData.cueEnd - curSong.TrackData.cueStart)
        End If
        curSong.TrackData.FadeIn = CDbl(nmFadeIn.Value)
        curSong.TrackData.FadeOut = CDbl(nmFadeOut.Value)
        startCue = Nothing
        introCue = Nothing
        loopinCue = Nothing
        loopoutCue = Nothing
        outroCue = Nothing
        nextCue = Nothing
        endCue = Nothing
        Return curSong.TrackData.CueTimes
    End Function

    ''' <summary>
    ''' Stops before playing so the track restarts instead of layering a second start.
    ''' </summary>
    Private Sub BPlayClick(ByVal sender As Object, ByVal e As EventArgs) Handles bPlay.Click
        curSong.StopPlayer()
        curSong.Play(False)
    End Sub

    Private Sub BStopClick(ByVal sender As Object, ByVal e As EventArgs) Handles bStop.Click
        curSong.StopPlayer()
    End Sub

    ''' <summary>
    ''' Toggles between the whole view and a _zoomDistance window that begins at the current
    ''' playback frame. A window that would run past the last frame is shifted back to end on it,
    ''' with its start clamped at 0. For example, playing at frame 25000 of a 25500-frame wave gives
    ''' end 25999, which is clamped to 25499, and start 24500.
    ''' </summary>
    Private Sub ZoomIn()
        If wf Is Nothing Then
            Return
        End If
        If _zoomed Then
            _zoomStart = -1
            _zoomStartBytes = -1
            _zoomEnd = -1
        Else
            ' get current playback position
            Dim posBytes As Long = Bass.BASS_ChannelGetPosition(curSong.TrackData.PlayerID)
            ' set zoom start frame
            _zoomStart = wf.Position2Frames(posBytes)
            ' set zoom start position
            _zoomStartBytes = wf.Frame2Bytes(_zoomStart)
            ' set zoom end frame
            _zoomEnd = _zoomStart + wf.Position2Frames(_zoomDistance) - 1
            ' zoom end frame beyond the end of the waveform data?
            If (_zoomEnd >= wf.Wave.data.Length) Then
                ' set zoom end frame to the last frame
                _zoomEnd = wf.Wave.data.Length - 1
                ' re-calculate zoom start frame
                _zoomStart = _zoomEnd - wf.Position2Frames(_zoomDistance) + 1
                If (_zoomStart < 0) Then
                    _zoomStart = 0
                End If
                ' re-calculate zoom start position
                _zoomStartBytes = wf.Frame2Bytes(_zoomStart)
            End If
        End If
        ' trigger render zoomed waveform...
        _zoomed = Not _zoomed
        DrawWave()
    End Sub

    ''' <summary>
    ''' The markers in wf are discarded, but TrackData keeps any loop byte positions that DrawWave
    ''' has already copied into it.
    ''' </summary>
    Private Sub BCancelClick(ByVal sender As Object, ByVal e As EventArgs) Handles bCancel.Click
        'cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Order matters: the markers are serialised into TrackData before the waveform cache is saved
    ''' and the player is handed over.
    ''' </summary>
    Private Sub BSaveClick(ByVal sender As Object, ByVal e As EventArgs) Handles bSave.Click
        curSong.TrackData.CueTimes = MakeSongCuePoints()
        If Vars.DebugOn = True Then
            Try
                ' Errors writing the debug dump are swallowed so saving goes on.
                Using sw As New IO.StreamWriter("C:\DorneLio Debug - CUE EDITOR DATA.txt")
                    sw.Write(curSong.TrackData.Path & " CUE DATA: " & curSong.TrackData.CueTimes & System.Environment.NewLine & System.Environment.NewLine)
                End Using
            Catch ex As Exception

            End Try

        End If
        SaveWaveformFile()
        'save
        If callForm = Nothing Then
            'called from songs form
            Form1.editSong = curSong
        Else
            Dim handedOver As Boolean = False
            ' The Playlist plugin is handled by replacing the playlist entry with the same track
            ' ID rather than by AddTrack2Plugin. If no entry matches, nothing takes the player and
            ' it is disposed below.
            For Each pl As garraVan.IPlugin In MainForm.PluginList
                'called from plugin
                If pl.PluginName = callForm Then
                    'cjheck if playlist is to be edited
                    If pl.PluginName = "Playlist" Then
                        For i As Integer = 0 To MainForm.Playlist.Count - 1
                            If MainForm.Playlist.Item(i).TrackData.ID = curSong.TrackData.ID Then
                                MainForm.Playlist.Item(i) = curSong
                                MainForm.PlaylistChanged = True
                                handedOver = True
                                Exit For
                            End If
                        Next
                        Exit For
                    End If
                    pl.AddTrack2Plugin(curSong, -100, trPosition)
                    handedOver = True
                    Exit For
                End If
            Next
            ' The player is disposed here only when no receiver took it. The details-form path
            ' hands it over undisposed.
            If Not handedOver Then curSong.Dispose()
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Raised by the player; shows the time remaining.
    ''' </summary>
    Private Sub Timer1Tick() Handles curSong.Tick
        lbRemaining.Text = curSong.RemainingString
    End Sub

    ''' <summary>
    ''' Makes the cue device current for BASS before stopping the render, then drops wf and the
    ''' timer.
    ''' </summary>
    Private Sub FormImportSongFormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        'close
        Bass.BASS_SetDevice(Vars.sc_cue(0))
        If wf IsNot Nothing AndAlso wf.IsRenderingInProgress Then
            wf.RenderStop()
        End If
        wf = Nothing
        Bass.BASS_SetDevice(Vars.sc_cue(0))
        _updateTimer.Dispose()
        ' important!!! lets free some resources ... and cancel the rendering thread (if it is currently rendering)
        curSong.StopPlayer()
        ' stop playback before exit, otherwise memory holds allocated (not nice ;-) )
    End Sub

    ''' <summary>
    ''' Works only while the channel is playing. The counter is incremented before the test, so it
    ''' runs 1 to 5: ticks 2, 3 and 4 redraw the line and tick 5 resets it. With the 50 ms interval,
    ''' that is three redraws in every 250 ms.
    ''' </summary>
    Private Sub timerUpdate_Tick(ByVal sender As Object, ByVal e As EventArgs)
        If Bass.BASS_ChannelIsActive(curSong.TrackData.PlayerID) = BASSActive.BASS_ACTIVE_PLAYING Then
            Dim pos As Long = Bass.BASS_ChannelGetPosition(curSong.TrackData.PlayerID)
            Dim len As Long = Bass.BASS_ChannelGetLength(curSong.TrackData.PlayerID)
            _tickCounter += 1
            If (_tickCounter = 0 Or _tickCounter = 2 Or _tickCounter = 3 Or _tickCounter = 4) Then
                DrawWavePosition(pos, len)
            ElseIf _tickCounter = 5 Then
                _tickCounter = 0
            End If
            pos = Nothing
            len = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Every wf setting must be in place before loading or rendering starts, and the sync ties the
    ''' moving waveform to curSong's channel.
    ''' </summary>
    Private Sub SetupWaveForm()
        wf = New WaveForm(curSong.TrackData.Path, New WAVEFORMPROC(AddressOf MyWaveFormCallback), Me)
        wf.FrameResolution = 0.01
        wf.CallbackFrequency = 250 '4 times per second
        wf.VolumeCurveZeroLevel = True
        wf.DrawVolume = WaveForm.VOLUMEDRAWTYPE.Solid
        'format colors etc ...
        wf.ColorBackground = Color.White
        wf.ColorLeft = Color.MidnightBlue
        wf.ColorRight = Color.MidnightBlue
        wf.ColorLeftEnvelope = Color.GreenYellow
        wf.ColorRightEnvelope = Color.Green
        wf.DrawEnvelope = False
        wf.ColorMarker = Color.Red
        wf.DrawMarker = WaveForm.MARKERDRAWTYPE.Line Or WaveForm.MARKERDRAWTYPE.Name Or WaveForm.MARKERDRAWTYPE.NamePositionAlternate
        wf.MarkerLength = 0.7F
        'ok, check external first
        If (IO.File.Exists(curSong.TrackData.Path & ".wfrm") AndAlso (ckSaveWaform.Checked = True)) Then
            'load exiting data
            wf.WaveFormLoadFromFile(curSong.TrackData.Path & ".wfrm", True)
        Else
            ' render the wave with the async version
            wf.RenderStart(True, BASSFlag.BASS_SAMPLE_FLOAT)
        End If
        ' attach a sync to the wf
        wf.SyncPlayback(curSong.TrackData.PlayerID)
    End Sub

    ''' <summary>
    ''' Called by wf while it renders. Because of the IsDrawing toggle, about half of these
    ''' low-quality calls draw, and the final call draws in high quality.
    ''' </summary>
    Private Sub MyWaveFormCallback(ByVal framesDone As Integer, ByVal framesTotal As Integer, ByVal elapsedTime As TimeSpan, ByVal finished As Boolean)
        DrawWave()
        If finished Then DrawWave(True)
    End Sub

    ''' <summary>
    ''' Two low-quality calls in a row always give exactly one render, which is why the marker
    ''' handlers call this twice. While rendering is still running it stops after the bitmap.
    ''' Otherwise it copies the LOOP IN and LOOP OUT byte positions into TrackData for looping and
    ''' resets the loop toggle's state and look; curSong.LoopPlayer is set only in butLoop_Click.
    ''' </summary>
    Private Sub DrawWave(Optional ByVal highQuality As Boolean = False) 'false for realtime drawing.
        If Not highQuality Then  'no need to hurry here..
            IsDrawing = Not IsDrawing
            If IsDrawing Then
                Return
            End If
        End If
        If wf IsNot Nothing Then
            waveFormBox.BackgroundImage = wf.CreateBitmap( _
                waveFormBox.Width, _
                waveFormBox.Height, _
                _zoomStart, _
                _zoomEnd, _
                highQuality)
            If wf.IsRenderingInProgress Then
                Return
            End If
        Else
            waveFormBox.BackgroundImage = Nothing
        End If
        'load cues if not set so we can use them for looping
        Dim loopIn As Long = wf.GetMarker("LOOP IN")
        Dim loopOut As Long = wf.GetMarker("LOOP OUT")
        If (loopIn > 0) Then
            curSong.TrackData.bCueLoopIn = loopIn
        End If
        If (loopOut > 0) Then
            curSong.TrackData.bCueLoopOut = loopOut
        End If
        WithLoop = False
        butLoop.UseVisualStyleBackColor = True
    End Sub

    ''' <summary>
    ''' Draws the playback line on a transparent overlay image above the waveform background. A zero
    ''' length or negative position clears the overlay. The x position is the byte position divided
    ''' by bytes per pixel; for example, unzoomed with length 35280000 and width 800 the scale is
    ''' 44100, so position 17640000 gives x 400.
    ''' </summary>
    Private Sub DrawWavePosition(ByVal pos As Long, ByVal len As Long)
        Dim posColor As Color = wf.ColorRightEnvelope
        If (len = 0) OrElse (pos < 0) Then
            waveFormBox.Image = Nothing
            Return
        End If
        Dim bitmap As Bitmap = Nothing
        Dim g As Graphics = Nothing
        Dim p As Pen = Nothing
        Dim scale As Double = 0
        Try
            If _zoomed Then ' we want to zoom to the currently selected area
                ' While zoomed, the scale uses the window's byte length instead of the whole
                ' track.
                len = wf.Frame2Bytes(_zoomEnd) - _zoomStartBytes
                ' if new playback pos beyond current zoom area, we set a new zoom area
                Dim _borderZoom As Integer = 10
                ' Once playback comes within 10 frames of the window's end, the window slides so
                ' playback sits 10 frames after its new start, clamped at the end as in ZoomIn.
                If pos > (_zoomStartBytes + len - (_borderZoom * wf.Wave.bpf)) Then
                    ' set zoom start frame
                    _zoomStart = wf.Position2Frames(pos - (_borderZoom * wf.Wave.bpf))
                    ' set zoom start position
                    _zoomStartBytes = wf.Frame2Bytes(_zoomStart)
                    ' set zoom end frame
                    _zoomEnd = _zoomStart + wf.Position2Frames(_zoomDistance) - 1
                    ' zoom end frame beyond the end of the waveform data?
                    If (_zoomEnd >= wf.Wave.data.Length) Then
                        ' set zoom end frame to the last frame
                        _zoomEnd = wf.Wave.data.Length - 1
                        ' re-calculate zoom start frame
                        _zoomStart = _zoomEnd - wf.Position2Frames(_zoomDistance) + 1
                        If (_zoomStart < 0) Then
                            _zoomStart = 0
                        End If
                        ' re-calculate zoom start position
                        _zoomStartBytes = wf.Frame2Bytes(_zoomStart)
                        len = wf.Frame2Bytes(_zoomEnd) - _zoomStartBytes
                    End If
                    ' important, trigger here the new drawing, since the playback restarts at borderZoom+xx
                    ' waiting for a new callback will just end up in a black screen
                    DrawWave(True)
                End If
                ' The position is made relative to the window start before scaling.
                pos -= _zoomStartBytes
                scale = len / CDbl(waveFormBox.Width)
            Else
                scale = len / CDbl(waveFormBox.Width)
            End If
            ' the position line
            p = New Pen(posColor)
            ' create the temp picture
            bitmap = New Bitmap(waveFormBox.Width, waveFormBox.Height)
            g = Graphics.FromImage(bitmap)
            g.Clear(Color.White)
            ' draw the current position line in the picture
            Dim xPos As Integer = CInt(pos / scale)
            g.DrawLine(p, xPos, 0, xPos, waveFormBox.Height - 1)
            ' make the background transparent
            bitmap.MakeTransparent(Color.White)
        Catch
            ' Any drawing error leaves no overlay rather than raising from the timer.
            bitmap = Nothing
        Finally
            ' don´t forget to free any allocated ressources ...
            If (p IsNot Nothing) Then
                p.Dispose()
            End If
            If (g IsNot Nothing) Then
                g.Dispose()
            End If
        End Try
        ' The old overlay is disposed only after the new one is in place.
        Dim oldImage As Image = waveFormBox.Image
        waveFormBox.Image = bitmap
        If (oldImage IsNot Nothing) Then
            oldImage.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' A marker at a byte position of 0 or below shows the placeholder instead of a time.
    ''' </summary>
    Private Sub UpdateMarkerLabels()
        If wf.GetMarker("START") > 0 Then lbStart.Text = Un4seen.Bass.Utils.FixTimespan(Bass.BASS_ChannelBytes2Seconds(curSong.TrackData.PlayerID, wf.GetMarker("START")), "HHMMSS") Else lbStart.Text = "--:--:--"
        If wf.GetMarker("INTRO") > 0 Then lbIntro.Text = Un4seen.Bass.Utils.FixTimespan(Bass.BASS_ChannelBytes2Seconds(curSong.TrackData.PlayerID, wf.GetMarker("INTRO")), "HHMMSS") Else lbIntro.Text = "--:--:--"
        If wf.GetMarker("LOOP IN") > 0 Then lbLoopIn.Text = Un4seen.Bass.Utils.FixTimespan(Bass.BASS_ChannelBytes2Seconds(curSong.TrackData.PlayerID, wf.GetMarker("LOOP IN")), "HHMMSS") Else lbLoopIn.Text = "--:--:--"
        If wf.GetMarker("LOOP OUT") > 0 Then lbLoopOut.Text = Un4seen.Bass.Utils.FixTimespan(Bass.BASS_ChannelBytes2Seconds(curSong.TrackData.PlayerID, wf.GetMarker("LOOP OUT")), "HHMMSS") Else lbLoopOut.Text = "--:--:--"
        If wf.GetMarker("HOOK IN") > 0 Then lbHookIn.Text = Un4seen.Bass.Utils.FixTimespan(Bass.BASS_ChannelBytes2Seconds(curSong.TrackData.PlayerID, wf.GetMarker("HOOK IN")), "HHMMSS") Else lbHookIn.Text = "--:--:--"
        If wf.GetMarker("HOOK OUT") > 0 Then lbHookOut.Text = Un4seen.Bass.Utils.FixTimespan(Bass.BASS_ChannelBytes2Seconds(curSong.TrackData.PlayerID, wf.GetMarker("HOOK OUT")), "HHMMSS") Else lbHookOut.Text = "--:--:--"
        If wf.GetMarker("OUTRO") > 0 Then lbOutro.Text = Un4seen.Bass.Utils.FixTimespan(Bass.BASS_ChannelBytes2Seconds(curSong.TrackData.PlayerID, wf.GetMarker("OUTRO")), "HHMMSS") Else lbOutro.Text = "--:--:--"
        If wf.GetMarker("NEXT START") > 0 Then lbNext.Text = Un4seen.Bass.Utils.FixTimespan(Bass.BASS_ChannelBytes2Seconds(curSong.TrackData.PlayerID, wf.GetMarker("NEXT START")), "HHMMSS") Else lbNext.Text = "--:--:--"
        If wf.GetMarker("END") > 0 Then lbEnd.Text = Un4seen.Bass.Utils.FixTimespan(Bass.BASS_ChannelBytes2Seconds(curSong.TrackData.PlayerID, wf.GetMarker("END")), "HHMMSS") Else lbEnd.Text = "--:--:--"
    End Sub

    ''' <summary>
    ''' Hit-tests a byte position against the markers. The tolerance is bCueDuration / 900 bytes on
    ''' each side; for example, 35280000 gives ±39200. The first marker in GetMarkers order inside
    ''' the window wins, not the closest. With SetMarkerName the hit becomes DefaultMarker, and a
    ''' miss clears it and disables the remove item. The result tells whether a marker was hit.
    ''' </summary>
    Private Function GetNearestCuePoint(ByVal position As Long, ByVal SetMarkerName As Boolean) As Boolean
        Dim markerName As String = Nothing
        Dim maxDifference As Long
        Dim minPos As Long
        Dim maxPos As Long
        Dim value As Long
        Dim valueString As String
        For Each valueString In wf.GetMarkers
            value = wf.GetMarker(valueString)
            maxDifference = CLng(curSong.TrackData.bCueDuration / 90)
            minPos = CLng(value - (maxDifference / 10))
            maxPos = CLng(value + (maxDifference / 10))
            If position >= minPos And position <= maxPos Then
                markerName = valueString
                Exit For
            End If
        Next
        If Not markerName Is Nothing Then
            If SetMarkerName Then
                RemoveMarkerToolStripMenuItem.Enabled = True
                RemoveMarkerToolStripMenuItem.Text = "Remove " & DefaultMarker & " Marker"
                DefaultMarker = markerName
            End If
            Return True
        Else
            If SetMarkerName = True Then
                ' Cleared before the item is disabled, because the DefaultMarker setter re-enables
                ' it.
                DefaultMarker = Nothing
                RemoveMarkerToolStripMenuItem.Enabled = False
                RemoveMarkerToolStripMenuItem.Text = "Remove Marker (None Selected)"
                DefaultMarker = Nothing
            End If
            Return False
        End If

    End Function

    ''' <summary>
    ''' Clicks within 30 px of the top or bottom edge are ignored. The byte position accounts for
    ''' the zoom window. A double click seeks playback; its first click has already gone through the
    ''' single-click branch.
    ''' </summary>
    Private Sub WaveFormBoxMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles waveFormBox.MouseDown
        If wf Is Nothing Then Exit Sub
        If e.Y >= 30 And e.Y <= waveFormBox.Height - 30 Then
            Dim pos As Long = wf.GetBytePositionFromX(e.X, waveFormBox.Width, _zoomStart, _zoomEnd)
            curPosition = pos
            If (e.Clicks = 2) Then
                Bass.BASS_ChannelSetPosition(curSong.TrackData.PlayerID, pos)
            Else
                If butAutoCue.Selected = True Then
                    GetNearestCuePoint(pos, True)
                End If
            End If
            MouseIsDown = True
        End If
    End Sub

    Private Sub WaveFormBoxMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles waveFormBox.MouseUp
        MouseIsDown = False
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Hovering switches the cursor when a marker is within reach. A left-button drag moves
    ''' DefaultMarker to the pointer under ordering rules: START stays before END, END after START,
    ''' and every other marker strictly between them.
    ''' </summary>
    Private Sub WaveFormBoxMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles waveFormBox.MouseMove
        Dim pos As Long = -1000
        ' Outside the box pos stays -1000, so the drag branch below is skipped.
        If (e.X >= 0 And e.X <= waveFormBox.Width) Then
            pos = wf.GetBytePositionFromX(e.X, waveFormBox.Width, _zoomStart, _zoomEnd)
            If Not MouseIsDown Then
                If e.Y >= 30 And e.Y <= waveFormBox.Height - 30 Then
                    If GetNearestCuePoint(pos, False) = True Then
                        Me.Cursor = Cursors.VSplit
                    Else
                        Me.Cursor = Cursors.Arrow
                    End If
                Else
                    Me.Cursor = Cursors.Arrow
                End If
            Else
                If DefaultMarker IsNot Nothing Then
                    Me.Cursor = Cursors.VSplit
                End If
                If pos >= 0 AndAlso e.Button = MouseButtons.Left Then
                    Select Case DefaultMarker
                        Case "START"
                            If pos < wf.GetMarker("END") Then wf.AddMarker(DefaultMarker, pos)
                        Case "END"
                            If pos > wf.GetMarker("START") Then wf.AddMarker(DefaultMarker, pos)
                        Case Else
                            If pos > wf.GetMarker("START") And pos < wf.GetMarker("END") Then wf.AddMarker(DefaultMarker, pos)
                    End Select
                    ' The envelope, waveform and labels are refreshed on every drag move, whether
                    ' or not a marker moved.
                    SetVolumes()
                    DrawWave()
                    UpdateMarkerLabels()
                End If
            End If
        End If
        pos = Nothing
    End Sub

    ''' <summary>
    ''' Nudges DefaultMarker 10000 bytes earlier (about 57 ms at 176400 bytes per second) and seeks
    ''' there. START and END may move anywhere at or above 0; others must stay between START and
    ''' END. The player seeks even when the ordering rule keeps the marker in place.
    ''' </summary>
    Private Sub ButBackClick(ByVal sender As Object, ByVal e As EventArgs) Handles butBack.Click
        If DefaultMarker IsNot Nothing Then
            Dim markerPos As Long = wf.GetMarker(DefaultMarker) - 10000
            If markerPos >= 0 Then
                curSong.setPosition(markerPos)
                If (DefaultMarker <> "START") And (DefaultMarker <> "END") Then
                    If markerPos > wf.GetMarker("START") And markerPos < wf.GetMarker("END") Then wf.AddMarker(DefaultMarker, markerPos)
                Else
                    wf.AddMarker(DefaultMarker, markerPos)
                End If
                DrawWave()
                SetVolumes()
            End If
            markerPos = Nothing
            UpdateMarkerLabels()
        End If
    End Sub

    ''' <summary>
    ''' The forward counterpart, capped at the channel length. Here NEXT START and END move freely,
    ''' while START and the rest must stay before END.
    ''' </summary>
    Private Sub ButFfdClick(ByVal sender As Object, ByVal e As EventArgs) Handles butFfd.Click
        If DefaultMarker IsNot Nothing Then
            Dim markerPos As Long = wf.GetMarker(DefaultMarker) + 10000
            If markerPos <= Bass.BASS_ChannelGetLength(curSong.TrackData.PlayerID) Then
                curSong.setPosition(markerPos)
                If (DefaultMarker <> "NEXT START") And (DefaultMarker <> "END") Then
                    If markerPos > wf.GetMarker("START") And markerPos < wf.GetMarker("END") Then wf.AddMarker(DefaultMarker, markerPos)
                Else
                    wf.AddMarker(DefaultMarker, markerPos)
                End If
                DrawWave()
                SetVolumes()
            End If
            markerPos = Nothing
            UpdateMarkerLabels()
        End If
    End Sub

    ''' <summary>
    ''' Preview starts at the selected marker, or at 0 when that marker is absent and reads
    ''' negative.
    ''' </summary>
    Private Sub ButPlayClick(ByVal sender As Object, ByVal e As EventArgs) Handles butPlay.Click
        'Listen
        Bass.BASS_SetDevice(Vars.sc_cue(0))
        Dim pos As Long = wf.GetMarker(DefaultMarker)
        If pos < 0 Then pos = 0
        curSong.Play(False, pos)
        If wf.IsRendered Then
            DrawWave()
        End If
        pos = Nothing
    End Sub

    Private Sub ButStopClick(ByVal sender As Object, ByVal e As EventArgs) Handles butStop.Click
        'Stop
        curSong.StopPlayer()
    End Sub

    ''' <summary>
    ''' Resets the thresholds to the stored defaults, then re-detects and moves START, NEXT START
    ''' and END. Fade-out becomes the END time minus the NEXT START time; for example, 212.0 and
    ''' 205.5 give 6.5. A result the control rejects leaves the fade-out as it was.
    ''' </summary>
    Private Sub ButDefSetClick(ByVal sender As Object, ByVal e As EventArgs) Handles butDefSet.Click
        selDbIn.Value = ThresholdStart
        selDbNext.Value = ThresholdNext
        selDbOut.Value = ThresholdEnd
        ' re-detect cue-in and cue-out times
        Dim playNow As Double
        Dim playNext As Double
        Dim playLast As Double

        Tracks.SetCuePoints(curSong.TrackData.Path, playNow, playNext, playLast, ThresholdStart, ThresholdNext, ThresholdEnd)

        wf.AddMarker("START", Bass.BASS_ChannelSeconds2Bytes(curSong.TrackData.PlayerID, playNow))
        wf.AddMarker("NEXT START", Bass.BASS_ChannelSeconds2Bytes(curSong.TrackData.PlayerID, playNext))
        wf.AddMarker("END", Bass.BASS_ChannelSeconds2Bytes(curSong.TrackData.PlayerID, playLast))
        Try
            nmFadeOut.Value = playLast - playNext
        Catch ex As Exception
            'dirty hack if minus value
        End Try

        DrawWave()
        SetVolumes()
        playNow = Nothing
        playNext = Nothing
        playLast = Nothing
    End Sub

    ''' <summary>
    ''' Like ButDefSetClick, but uses the thresholds currently in the controls and leaves the stored
    ''' defaults alone.
    ''' </summary>
    Private Sub ButCustSetClick(ByVal sender As Object, ByVal e As EventArgs) Handles butCustSet.Click
        ' re-detect cue-in and cue-out times
        Dim playNow As Double
        Dim playNext As Double
        Dim playLast As Double

        Tracks.SetCuePoints(curSong.TrackData.Path, playNow, playNext, playLast, selDbIn.Value, selDbNext.Value, selDbOut.Value)

        wf.AddMarker("START", Bass.BASS_ChannelSeconds2Bytes(curSong.TrackData.PlayerID, playNow))
        wf.AddMarker("NEXT START", Bass.BASS_ChannelSeconds2Bytes(curSong.TrackData.PlayerID, playNext))
        wf.AddMarker("END", Bass.BASS_ChannelSeconds2Bytes(curSong.TrackData.PlayerID, playLast))
        Try
            nmFadeOut.Value = playLast - playNext
        Catch ex As Exception

        End Try

        DrawWave()
        SetVolumes()
        playNow = Nothing
        playNext = Nothing
        playLast = Nothing
    End Sub

    ''' <summary>
    ''' After confirmation, the threshold controls become the new defaults, both in memory and in
    ''' settings.
    ''' </summary>
    Private Sub ButDefaultClick(ByVal sender As Object, ByVal e As EventArgs) Handles butDefault.Click
        Dim response As MsgBoxResult = MsgBox("Do you really want to change the default settings?", _
                   MsgBoxStyle.OkCancel, "Confirmation")
        If response = MsgBoxResult.Ok Then
            ThresholdStart = selDbIn.Value
            ThresholdNext = selDbNext.Value
            ThresholdEnd = selDbOut.Value
            Settings.Item("settings_general", "ThresholdStart", "") = ThresholdStart.ToString
            Settings.Item("settings_general", "ThresholdNext", "") = ThresholdNext.ToString
            Settings.Item("settings_general", "ThresholdEnd", "") = ThresholdEnd.ToString
        End If
    End Sub

    Private Sub NmFadeInValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nmFadeIn.ValueChanged
        SetVolumes()
    End Sub

    Private Sub NmFadeOutValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nmFadeOut.ValueChanged
        SetVolumes()
    End Sub

    ''' <summary>
    ''' Rebuilds the five-point envelope: 0 from the track start to just before START, rising to 1
    ''' at START plus fade-in, 1 until END minus fade-out, and 0 just after END. For example, START
    ''' 1.2 s, END 205 s, fade-in 2 and fade-out 5 give points at 0, 1.199, 3.2, 200 and 205.001.
    ''' Points are added in seconds, read back as byte positions, and converted to seconds again for
    ''' the effect.
    ''' </summary>
    Private Sub SetVolumes()

        wf.ClearAllVolumePoints()
        ' all-0 starts here
        wf.AddVolumePoint(0, 0)
        wf.AddVolumePoint(Bass.BASS_ChannelBytes2Seconds(curSong.TrackData.PlayerID, wf.GetMarker("START")) - 0.001, 0)
        ' then 0-1 starts here
        wf.AddVolumePoint(Bass.BASS_ChannelBytes2Seconds(curSong.TrackData.PlayerID, wf.GetMarker("START")) + nmFadeIn.Value, 1)
        ' then 1-0 starts here
        wf.AddVolumePoint(Bass.BASS_ChannelBytes2Seconds(curSong.TrackData.PlayerID, wf.GetMarker("END")) - nmFadeOut.Value, 1)
        ' then all-0 ends here
        wf.AddVolumePoint(Bass.BASS_ChannelBytes2Seconds(curSong.TrackData.PlayerID, wf.GetMarker("END")) + 0.001, 0)
        ' redraw the waveform
        DrawWave()

        Dim data(wf.GetVolumePointCount() - 1) As BASS_BFX_ENV_NODE
        For i As Integer = 0 To wf.GetVolumePointCount() - 1
            data(i).pos = Bass.BASS_ChannelBytes2Seconds(curSong.TrackData.PlayerID, wf.GetVolumePoint(i).Position)
            data(i).val = wf.GetVolumePoint(i).Level
        Next

        Dim VolEnv As New BASS_BFX_VOLUME_ENV(data)
        Bass.BASS_FXSetParameters(fx, VolEnv)
    End Sub

    ''' <summary>
    ''' Only markers not yet present (read as -1) can be added from the menu; existing ones are
    ''' moved by dragging or nudging.
    ''' </summary>
    Private Sub menuMarkers_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles menuMarkers.Opening
        If wf.GetMarker("START") = -1 Then STARTToolStripMenuItem.Enabled = True Else STARTToolStripMenuItem.Enabled = False
        If wf.GetMarker("NEXT START") = -1 Then NEXTToolStripMenuItem.Enabled = True Else NEXTToolStripMenuItem.Enabled = False
        If wf.GetMarker("END") = -1 Then ENDToolStripMenuItem.Enabled = True Else ENDToolStripMenuItem.Enabled = False
        If wf.GetMarker("INTRO") = -1 Then INTROToolStripMenuItem.Enabled = True Else INTROToolStripMenuItem.Enabled = False
        If wf.GetMarker("LOOP IN") = -1 Then LOOPINToolStripMenuItem.Enabled = True Else LOOPINToolStripMenuItem.Enabled = False
        If wf.GetMarker("LOOP OUT") = -1 Then LOOPOUTToolStripMenuItem.Enabled = True Else LOOPOUTToolStripMenuItem.Enabled = False
        If wf.GetMarker("HOOK IN") = -1 Then HOOKINToolStripMenuItem.Enabled = True Else HOOKINToolStripMenuItem.Enabled = False
        If wf.GetMarker("HOOK OUT") = -1 Then HOOKOUTToolStripMenuItem.Enabled = True Else HOOKOUTToolStripMenuItem.Enabled = False
        If wf.GetMarker("OUTRO") = -1 Then OUTROToolStripMenuItem.Enabled = True Else OUTROToolStripMenuItem.Enabled = False
    End Sub

    ''' <summary>
    ''' Places the marker at the last mouse-down position and selects it. The two DrawWave calls
    ''' force one render through the toggle; the labels and envelope are not refreshed here.
    ''' </summary>
    Private Sub INTROToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles INTROToolStripMenuItem.Click
        If curPosition >= 0 Then
            wf.AddMarker("INTRO", curPosition)
            DefaultMarker = "INTRO"
            DrawWave()
            DrawWave()
        End If
    End Sub

    Private Sub LOOPINToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LOOPINToolStripMenuItem.Click
        If curPosition >= 0 Then
            wf.AddMarker("LOOP IN", curPosition)
            DefaultMarker = "LOOP IN"
            DrawWave()
            DrawWave()
        End If
    End Sub

    Private Sub LOOPOUTToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LOOPOUTToolStripMenuItem.Click
        If curPosition >= 0 Then
            wf.AddMarker("LOOP OUT", curPosition)
            DefaultMarker = "LOOP OUT"
            DrawWave()
            DrawWave()
        End If
    End Sub

    Private Sub HOOKINToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HOOKINToolStripMenuItem.Click
        If curPosition >= 0 Then
            wf.AddMarker("HOOK IN", curPosition)
            DefaultMarker = "HOOK IN"
            DrawWave()
            DrawWave()
        End If
    End Sub

    Private Sub HOOKOUTToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HOOKOUTToolStripMenuItem.Click
        If curPosition >= 0 Then
            wf.AddMarker("HOOK OUT", curPosition)
            DefaultMarker = "HOOK OUT"
            DrawWave()
            DrawWave()
        End If
    End Sub

    Private Sub OUTROToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OUTROToolStripMenuItem.Click
        If curPosition >= 0 Then
            wf.AddMarker("OUTRO", curPosition)
            DefaultMarker = "OUTRO"
            DrawWave()
            DrawWave()
        End If
    End Sub

    ''' <summary>
    ''' Unlike dragging, the menu places START without checking it against END.
    ''' </summary>
    Private Sub STARTToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles STARTToolStripMenuItem.Click
        If curPosition >= 0 Then
            wf.AddMarker("START", curPosition)
            DefaultMarker = "START"
            DrawWave()
            DrawWave()
        End If
    End Sub

    Private Sub NEXTToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NEXTToolStripMenuItem.Click
        If curPosition >= 0 Then
            wf.AddMarker("NEXT START", curPosition)
            DefaultMarker = "NEXT START"
            DrawWave()
            DrawWave()
        End If
    End Sub

    Private Sub ENDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ENDToolStripMenuItem.Click
        If curPosition >= 0 Then
            wf.AddMarker("END", curPosition)
            DefaultMarker = "END"
            DrawWave()
            DrawWave()
        End If
    End Sub

    Private Sub RemoveMarkerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RemoveMarkerToolStripMenuItem.Click
        Removemarker()
    End Sub

    ''' <summary>
    ''' The slider value is the waveform box width in pixels; the high-quality redraw matches the
    ''' bitmap to it, and the position scale follows the width.
    ''' </summary>
    Private Sub TrackBar1Scroll(sender As Object, e As EventArgs) Handles trackBar1.Scroll
        waveFormBox.Width = trackBar1.Value
        DrawWave(True)
    End Sub

    ''' <summary>
    ''' Reset to False by every completed DrawWave, and only here sent to the player.
    ''' </summary>
    Dim WithLoop As Boolean = False
    Private Sub butLoop_Click(sender As Object, e As EventArgs) Handles butLoop.Click
        If WithLoop = True Then
            WithLoop = False
            butLoop.UseVisualStyleBackColor = True
        Else
            WithLoop = True
            butLoop.BackColor = Color.DarkGreen
        End If
        curSong.LoopPlayer = WithLoop
    End Sub

    ''' <summary>
    ''' The selection is acted on only if the click leaves the button selected; the setter then
    ''' reselects the same button.
    ''' </summary>
    Private Sub bcueSTART_Click(sender As Object, e As EventArgs) Handles bcueSTART.Click
        If bcueSTART.Selected = True Then
            DefaultMarker = "START"
        End If
    End Sub

    Private Sub bcueINTRO_Click(sender As Object, e As EventArgs) Handles bcueINTRO.Click
        If bcueINTRO.Selected = True Then
            DefaultMarker = "INTRO"
        End If
    End Sub

    Private Sub bcueLIN_Click(sender As Object, e As EventArgs) Handles bcueLIN.Click
        If bcueLIN.Selected = True Then
            DefaultMarker = "LOOP IN"
        End If
    End Sub

    Private Sub bcueLOUT_Click(sender As Object, e As EventArgs) Handles bcueLOUT.Click
        If bcueLOUT.Selected = True Then
            DefaultMarker = "LOOP OUT"
        End If
    End Sub

    Private Sub bcueHIN_Click(sender As Object, e As EventArgs) Handles bcueHIN.Click
        If bcueHIN.Selected = True Then
            DefaultMarker = "HOOK IN"
        End If
    End Sub

    Private Sub bcueHOUT_Click(sender As Object, e As EventArgs) Handles bcueHOUT.Click
        If bcueHOUT.Selected = True Then
            DefaultMarker = "HOOK OUT"
        End If
    End Sub

    Private Sub bcueOUTRO_Click(sender As Object, e As EventArgs) Handles bcueOUTRO.Click
        If bcueOUTRO.Selected = True Then
            DefaultMarker = "OUTRO"
        End If
    End Sub

    Private Sub bcueNEXT_Click(sender As Object, e As EventArgs) Handles bcueNEXT.Click
        If bcueNEXT.Selected = True Then
            DefaultMarker = "NEXT START"
        End If
    End Sub

    Private Sub bcueEND_Click(sender As Object, e As EventArgs) Handles bcueEND.Click
        If bcueEND.Selected = True Then
            DefaultMarker = "END"
        End If
    End Sub
    ''' <summary>
    ''' Set at the end of the Load checks; gates the handlers that persist settings.
    ''' </summary>
    Dim isLoaded As Boolean = False
    Private Sub butAutoCue_Click(sender As Object, e As EventArgs) Handles butAutoCue.Click
        If isLoaded = True Then
            Settings.Item("settings_general", "AutoSelectCue", "False") = butAutoCue.Selected.ToString
        End If
    End Sub

    ''' <summary>
    ''' Places DefaultMarker at the player's current byte position with no ordering checks.
    ''' </summary>
    Private Sub butAddMarker_Click(sender As Object, e As EventArgs) Handles butAddMarker.Click
        wf.AddMarker(DefaultMarker, curSong.TrackData.bPosition)
        DrawWave()
        DrawWave()
    End Sub


    Private Sub butDeleteMarker_Click(sender As Object, e As EventArgs) Handles butDeleteMarker.Click
        Removemarker()
    End Sub

    ''' <summary>
    ''' START, NEXT START and END cannot be removed; any other selected marker is removed after
    ''' confirmation.
    ''' </summary>
    Private Sub Removemarker()
        If DefaultMarker IsNot Nothing Then
            Select Case DefaultMarker
                Case "START", "NEXT START", "END"
                    MsgBox("You cannot delete this marker! It is required by the program.", MsgBoxStyle.Exclamation, "Warning")
                Case Else
                    Dim result As DialogResult = MessageBox.Show("Do you really want to remove " & DefaultMarker & " marker?", "Confirmation Needed", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If result = System.Windows.Forms.DialogResult.Yes Then
                        wf.RemoveMarker(DefaultMarker)
                        DrawWave()
                        DrawWave()
                    End If
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Persists the caching choice for the next SetupWaveForm.
    ''' </summary>
    Private Sub ckSaveWaform_CheckedChanged(sender As Object, e As EventArgs) Handles ckSaveWaform.CheckedChanged
        If isLoaded = True Then
            Settings.Item("settings_general", "SaveWaveForm", "False") = ckSaveWaform.Checked.ToString
        End If
    End Sub

    ''' <summary>
    ''' Writes the rendered waveform beside the track as the .wfrm file that SetupWaveForm loads
    ''' next time. A failure is shown but does not stop saving.
    ''' </summary>
    Private Sub SaveWaveformFile()
        If ckSaveWaform.Checked = True Then
            Try
                wf.WaveFormSaveToFile(curSong.TrackData.Path & ".wfrm", True)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End If
    End Sub


End Class
