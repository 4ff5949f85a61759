' Turns text into speech with System.Speech and plays it through the shared BASS mixer, lowering
' the current track's volume while it speaks. On load it fills the voice list with enabled
' installed voices and restores the voice, rate, volume and speak-comments option from the plugin
' settings. The change handlers write settings back only after vLoaded is set. Text reaches the
' Speak property from the text box, from templates whose placeholders are filled from the current
' track, or from track comments. Each phrase becomes an in-memory WAV that is pinned with a
' GCHandle for BASS to read, and is released either when the next phrase replaces it or by
' NowPlayingTick once playback stops.
Imports System.Speech.Synthesis
Imports Un4seen.Bass
Imports System.IO
Imports System.Runtime.InteropServices
Imports Un4seen.Bass.AddOn.Mix
Imports System.Collections.ObjectModel
Imports garraVan

Public Class UcTTS
    
    ''' <summary>
    ''' One synthesizer serves every phrase; Speak points its output at a fresh memory stream each
    ''' time and back to null afterwards.
    ''' </summary>
    ReadOnly P_objSynth As New SpeechSynthesizer
    
    ''' <summary>
    ''' WithEvents lets NowPlayingTick handle this track's Tick event; its cue and position data
    ''' also decide how long Speak lowers the track's volume.
    ''' </summary>
    Public WithEvents NowPlaying As TrackPlayer = Nothing
    ''' <summary>
    ''' BASS handle of the latest speech stream, 0 until one is created; the Stop button and the
    ''' tick check use it too.
    ''' </summary>
    Dim Player As Integer = 0
    
    ''' <summary>
    ''' Setting control values during Load raises their change events; this flag keeps those
    ''' handlers from writing the values straight back to settings.
    ''' </summary>
    Dim vLoaded As Boolean = False
    Dim vRate As Integer = 0

    Private _hGCFile As GCHandle ' pointer to the persistent pinned byte array

    Private Sub UCTTS_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        LoadColorScheme()

        Dim P_col_VoicesInfo As ReadOnlyCollection(Of InstalledVoice) = P_objSynth.GetInstalledVoices()
        
        Dim P_objVoice As VoiceInfo = Nothing
        
        For Each P_objInstVoice As InstalledVoice In P_col_VoicesInfo
            ' Disabled voices are skipped, so SelectVoice is only ever given a name that is
            ' enabled.
            If P_objInstVoice.Enabled Then
                P_objVoice = P_objInstVoice.VoiceInfo
                cbVoice.Items.Add(P_objVoice.Name.ToString())
            End If
        Next
        
        If cbVoice.Items.Count > 0 Then
            ' Index 0 is the fallback, and the loop below moves to the saved voice name if it is
            ' still installed.
            cbVoice.SelectedIndex = 0
            For i = 0 To cbVoice.Items.Count - 1
                If cbVoice.Items(i).ToString = Settings.Item(Var.PluginFileName, "voicename", "") Then
                    cbVoice.SelectedIndex = i
                    Exit For
                End If
            Next
        Else
            ' Speak checks for this exact text and does nothing while it is shown.
            cbVoice.Items.Add("No Voices Available!")
            cbVoice.SelectedIndex = 0
        End If
        
        Try
            ' A malformed stored value makes CBool or CInt throw, and a value outside a
            ' NumericUpDown's range throws on assignment; the message is shown, later lines are
            ' skipped, and loading still completes.
            Var.TTSonComments = CBool(Settings.Item(Var.PluginFileName, "oncomments", "False"))
            ckSpeakComments.Checked = Var.TTSonComments
    
            Var.vRate = CInt(Settings.Item(Var.PluginFileName, "rate", "0"))
            ' Stored as a percentage: Speak divides it by 100, so the default 10 gives a BASS
            ' channel volume of 0.1.
            Var.Volume = CInt(Settings.Item(Var.PluginFileName, "volume", "10"))
    
            nmRate.Value = Var.vRate
            nmVolume.Value = Var.Volume
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        vLoaded = True
        
    End Sub
    
    Friend Sub LoadColorScheme()
        BackColor = Color.FromArgb(Vars.ColorScheme.MainColor)
        ForeColor = Color.FromArgb(Vars.ColorScheme.ColorMainText)
    
        Vars.ColorScheme.SetControlStyle(butSpeak, False)
        Vars.ColorScheme.SetControlStyle(butTime, False)
        Vars.ColorScheme.SetControlStyle(butStop, False)
        Vars.ColorScheme.SetControlStyle(butDisable, False)
        Vars.ColorScheme.SetControlStyle(cbVoice)
        Vars.ColorScheme.SetControlStyle(Panel1)
        Vars.ColorScheme.SetControlStyle(rcText)
    End Sub

    Friend Property TTSVoice As String
        Get
            Return cbVoice.Text
        End Get
        Set(value As String)
            ' Resetting to the first entry first means an unknown name leaves voice 0 selected,
            ' not the previous choice, and the name is logged.
            cbVoice.SelectedIndex = 0
            Dim voiceFound As Boolean = False
            For i = 0 To cbVoice.Items.Count - 1
                If cbVoice.Items(i).ToString = value Then
                    cbVoice.SelectedIndex = i
                    voiceFound = True
                    Exit For
                End If
            Next
            If Not voiceFound Then garraVan.Utils.LogMe("TTS Voice from the template not found: " & value, True)
        End Set
    End Property

    Private HasIntro As Boolean = False

    ''' <summary>
    ''' True when no playing phrase's pinned buffer is still waiting for release; Speak sets it
    ''' False only after playback starts.
    ''' </summary>
    Dim GC_Freed As Boolean = True

    Private Sub NowPlayingTick() Handles NowPlaying.Tick
        If NowPlaying Is Nothing Then Exit Sub
        ' Once the speech channel is no longer playing in the mixer, the pinned buffer is
        ' released, and the GC_Freed check stops it being released twice.
        If BassMix.BASS_Mixer_ChannelIsActive(Player) <> BASSActive.BASS_ACTIVE_PLAYING Then
            If GC_Freed = False Then
                GC_Freed = True
                _hGCFile.Free()
            End If
        End If
    End Sub

    Friend WriteOnly Property Speak(Optional pPosition As Integer = 0) As String
        Set(value As String)
            ' Empty text, the disabled state or a missing voice make the whole setter do nothing.
            If value.Length > 0 And Not DisableTTS Then
                If cbVoice.Items.Count > 0 AndAlso cbVoice.Text <> "No Voices Available!" Then
                    Using objStream As New MemoryStream
                        ' Wave output writes a complete WAV file, header included, which is why
                        ' BASS can open the bytes as a file from memory.
                        P_objSynth.SetOutputToWaveStream(objStream)
                        P_objSynth.SelectVoice(cbVoice.Text)
                        ' The synthesizer runs at full volume; loudness is applied later on the
                        ' BASS channel from Var.Volume.
                        P_objSynth.Volume = 100
                        P_objSynth.Rate = Var.vRate
                        ' Speak blocks until synthesis ends, so the stream holds the whole phrase
                        ' when reading starts.
                        P_objSynth.Speak(value)
                        Dim fileSize As Long
                        ' get the size of the wav file in memory
                        objStream.Position = 0
                        fileSize = objStream.Length
                        ' VB array bounds give the upper index, so fileSize - 1 makes an array of
                        ' exactly fileSize bytes.
                        Dim data(CInt(fileSize - 1)) As Byte
                        ' put the sound data into a byte array
                        objStream.Read(data, 0, CInt(fileSize))
                        ' close the memory stream. Not needed anymore.
                        objStream.Close()
        
                        ' release the previous phrase and its buffer before pinning a new one
                        If _hGCFile.IsAllocated Then
                            ' The old stream is freed before its buffer is unpinned so BASS stops
                            ' reading that memory first.
                            Bass.BASS_StreamFree(Player)
                            _hGCFile.Free()
                        End If
                        ' The new buffer isn't playing yet, so the tick handler must not release
                        ' it.
                        GC_Freed = True

                        ' allocate the byte array as pinned
                        _hGCFile = GCHandle.Alloc(data, GCHandleType.Pinned)

                        ' BASS reads this WAV, header included, straight from the pinned array
                        ' rather than a copy. The array must stay pinned until playback ends; NowPlayingTick
                        ' frees the handle then. The decode flag is required before the stream can
                        ' be added to a mixer.
                        Player = Bass.BASS_StreamCreateFile(_hGCFile.AddrOfPinnedObject(), 0, fileSize, BASSFlag.BASS_STREAM_DECODE Or BASSFlag.BASS_SAMPLE_FLOAT)
                        
                        Bass.BASS_ChannelSetAttribute(Player, BASSAttribute.BASS_ATTRIB_VOL, CSng(Var.Volume / 100))
    
                        If Player <> 0 Then
                            ' AUTOFREE lets the mixer free the source stream when it ends; the
                            ' pinned buffer is released separately by NowPlayingTick.
                            If BassMix.BASS_Mixer_StreamAddChannel(Vars.MainMixer, Player, BASSFlag.BASS_STREAM_AUTOFREE Or BASSFlag.BASS_SAMPLE_FLOAT) Then
                                ' Phrase length in seconds, which sets how long the track's volume
                                ' is lowered.
                                Dim pllength = Bass.BASS_ChannelBytes2Seconds(Player, Bass.BASS_ChannelGetLength(Player, BASSMode.BASS_POS_BYTES))
                                ' The phrase only starts when a track is assigned; otherwise it
                                ' sits in the mixer unstarted and GC_Freed stays True.
                                If NowPlaying IsNot Nothing Then
                                    ' With CueIntro 12 s, Position 3 s and a 6 s phrase, 12 - 3 =
                                    ' 9 is at least 6, so HasIntro becomes True; both branches
                                    ' lower the track for 6.7 s to vol_vt / 10, for example 0.3
                                    ' when vol_vt is 3.
                                    If NowPlaying.TrackData.CueIntro > 0 AndAlso NowPlaying.TrackData.CueIntro - NowPlaying.TrackData.Position >= pllength Then
                                        HasIntro = True
                                        NowPlaying.ReduceVolumeForSeconds(pllength + 0.7, True, CSng(Vars.vol_vt / 10))
                                        BassMix.BASS_Mixer_ChannelPlay(Player)
                                        GC_Freed = False
                                    Else
                                        HasIntro = False
                                        NowPlaying.ReduceVolumeForSeconds(pllength + 0.7, True, CSng(Vars.vol_vt / 10))
                                        BassMix.BASS_Mixer_ChannelPlay(Player)
                                        GC_Freed = False
                                    End If
                                End If
                            Else
                                ' Nothing will play, so the stream and the buffer are released at
                                ' once.
                                MsgBox("MiX: " & Bass.BASS_ErrorGetCode.ToString)
                                Bass.BASS_StreamFree(Player)
                                _hGCFile.Free()
                            End If
                        Else
                            MsgBox("BASS ID=0: " & Bass.BASS_ErrorGetCode.ToString)
                            _hGCFile.Free()
                        End If
                    ' Detaches the synthesizer from the stream before Using disposes it.
                    P_objSynth.SetOutputToNull()
                    End Using
                End If
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The button's Selected state is the only storage; the setter also sets the matching label.
    ''' </summary>
    Friend Property DisableTTS As Boolean
        Get
            Return butDisable.Selected
        End Get
        Set(value As Boolean)
            If value Then
                butDisable.Selected = True
                butDisable.Text = "DISABLED"
            Else
                butDisable.Selected = False
                butDisable.Text = "ENABLED"
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Names are relative to the plugin's template folder; a missing file yields an empty string,
    ''' which Speak ignores.
    ''' </summary>
    Friend WriteOnly Property SpeakFromTemplate As String
        Set(value As String)
            If value.Length > 0 Then
                Speak = ReadUserTemplate(Var.PluginLocation & "Plugins\Plugin_TTS\" & value)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Nothing is ignored, so the previous track stays; with the comments option checked, a new
    ''' track's comments are spoken at once.
    ''' </summary>
    Friend WriteOnly Property NowPlayingTrack() As TrackPlayer
        Set(ByVal value As TrackPlayer)
            If Not value Is Nothing Then
                NowPlaying = value
                If Me.ckSpeakComments.Checked AndAlso NowPlaying.TrackData.Comments.Length > 0 Then
                    Me.Speak = NowPlaying.TrackData.Comments
                End If
            End If
        End Set
    End Property

    Private Sub CKSpeakComments_CheckedChanged(sender As Object, e As EventArgs) Handles ckSpeakComments.CheckedChanged
        If Not vLoaded Then Exit Sub
        Var.TTSonComments = ckSpeakComments.Checked
        Settings.Item(Var.PluginFileName, "oncomments", "") = Var.TTSonComments.ToString()
    End Sub

    Private Sub CBVoice_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbVoice.SelectedIndexChanged
        If Not vLoaded Then Exit Sub
        If cbVoice.Items.Count > 0 Then Settings.Item(Var.PluginFileName, "voicename", "") = cbVoice.Text
    End Sub

    Private Sub BUTSpeak_Click(sender As Object, e As EventArgs) Handles butSpeak.Click
        Speak = rcText.Text
    End Sub

    Private Sub BUTTime_Click_1(sender As Object, e As EventArgs) Handles butTime.Click
        Speak = ReadUserTemplate(Var.PluginLocation & "\Plugins\Plugin_TTS\Current Time.txt")
    End Sub

    Private Sub BUTStop_Click_1(sender As Object, e As EventArgs) Handles butStop.Click
        Bass.BASS_ChannelStop(Player)
        ' Brings the track back to full volume (1.0) over 0.8 s; the pinned buffer is released by
        ' NowPlayingTick once the channel stops.
        NowPlaying?.ReduceVolumeForSeconds(0.8, False, 1.0F)
    End Sub

    ''' <summary>
    ''' The reader detects encoding from a byte-order mark, and placeholders are filled from the
    ''' current track or from empty SongData. A missing file is logged and a read error is shown,
    ''' and both return an empty string.
    ''' </summary>
    Private Function ReadUserTemplate(templateFilename As String) As String
        Dim tCommand As String = ""
        If File.Exists(templateFilename) Then
            Try
                Using reader As New System.IO.StreamReader(templateFilename, True)
                    If NowPlaying IsNot Nothing Then
                        tCommand = garraVan.Variables.Update(reader.ReadToEnd, NowPlaying.TrackData)
                    Else
                        tCommand = garraVan.Variables.Update(reader.ReadToEnd, New SongData)
                    End If
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            garraVan.Utils.LogMe("TTS template file: " & templateFilename & " doesn't exists!", True)
        End If
        Return tCommand
    End Function

    Private Sub BUTDisable_Click(sender As Object, e As EventArgs) Handles butDisable.Click
        ' Passes the button's own Selected state back through DisableTTS, which keeps the label in
        ' step with it.
        DisableTTS = butDisable.Selected
    End Sub

    Private Sub NMrate_ValueChanged(sender As Object, e As EventArgs) Handles nmRate.ValueChanged
        If Not vLoaded Then Exit Sub
        ' Speak reads Var.vRate for each phrase, so a change affects the next phrase, not one
        ' already playing.
        Var.vRate = CInt(nmRate.Value)
        Settings.Item(Var.PluginFileName, "rate", "") = Var.vRate.ToString()
    End Sub

    Private Sub NMVolume_ValueChanged_1(sender As Object, e As EventArgs) Handles nmVolume.ValueChanged
        If Not vLoaded Then Exit Sub
        ' Applied when the next phrase's channel is created; a phrase already playing keeps its
        ' volume.
        Var.Volume = CInt(nmVolume.Value)
        Settings.Item(Var.PluginFileName, "volume", "") = Var.Volume.ToString()
    End Sub

End Class
