' Lets the user pick an installed speech voice and speaks typed text, template files or the
' current track's comments. Speak synthesizes asynchronously into tmp_speech.wav, and when the
' synthesizer raises SpeakCompleted that file is loaded into spx and played while the now-playing
' track is turned down for the speech's duration. The stop button sets speakCancelled so that the
' completion raised by cancelling plays nothing. The voice name and the comments option are kept
' in the plugin settings, and vLoaded stops the load-time selection from being written back.
Imports garraVan

Public Class ucTTS

    Private WithEvents p_objSynth As New Speech.Synthesis.SpeechSynthesizer
    ''' <summary>
    ''' Single player reused for every spoken clip; it is replaced after a stop or when its PlayerID
    ''' is 0.
    ''' </summary>
    Private WithEvents spx As New TrackPlayer ' temp speak, plays in background
    Private NowPlaying As TrackPlayer = Nothing
    Private speakPosition As Integer = 0
    Private speakCancelled As Boolean = False
    ''' <summary>
    ''' Stays False until Load finishes, so setting SelectedIndex there does not overwrite the saved
    ''' voice name.
    ''' </summary>
    Private vLoaded As Boolean = False

    Private Sub ucTTS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' load voices
        Dim voices As ObjectModel.ReadOnlyCollection(Of Speech.Synthesis.InstalledVoice) = Me.p_objSynth.GetInstalledVoices()
        Dim TV As Speech.Synthesis.VoiceInfo = Nothing
        If voices.Count > 0 Then TV = voices.Item(0).VoiceInfo
        For Each voice As Speech.Synthesis.InstalledVoice In voices
            TV = voice.VoiceInfo
            Me.cbVoice.Items.Add(TV.Name.ToString)
        Next

        If Me.cbVoice.Items.Count > 0 Then
            Me.cbVoice.SelectedIndex = 0
            ' If the saved name matches no item, index 0 set just above stays selected.
            Dim voicename As String = garraVan.Settings.Item(PluginFileName, "voicename", "")
            For n As Integer = 0 To Me.cbVoice.Items.Count - 1
                If Me.cbVoice.Items(n).ToString = voicename Then
                    Me.cbVoice.SelectedIndex = n
                    Exit For
                End If
            Next
        Else
            Me.cbVoice.Items.Add("No Voices Available!")
        End If

        ' speak comments
        Try
            ' The stored string is converted to Boolean by assignment; an unconvertible value
            ' throws, is swallowed, and leaves the checkbox unchanged.
            TTSonComments = garraVan.Settings.Item(PluginFileName, "oncomments", "False")
            Me.ckSpeakComments.Checked = TTSonComments
        Catch ex As Exception
        End Try

        vLoaded = True
    End Sub

    Friend Property TTSVoice As Integer
        Get
            Return Me.cbVoice.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            ' Only the upper bound is checked; values at or past the item count are ignored.
            If value < Me.cbVoice.Items.Count Then
                Me.cbVoice.SelectedIndex = value
            End If
        End Set
    End Property

    Friend WriteOnly Property Speak(Optional ByVal pPosition As Integer = 0) As String
        Set(ByVal value As String)
            ' Nothing is spoken for empty text or while disabled.
            If value.Length > 0 And Not Me.DisableTTS AndAlso Me.cbVoice.Items.Count > 0 Then
                Me.p_objSynth.SelectVoice(Me.cbVoice.Text)
                Me.p_objSynth.Volume = 100
                ' Output goes to a file rather than the speakers; actual playback happens in
                ' SpeechCompleted once synthesis ends.
                Me.p_objSynth.SetOutputToWaveFile("tmp_speech.wav")
                ' Cleared here so a completion left over from an earlier stop cannot suppress this
                ' request.
                speakCancelled = False
                Me.p_objSynth.SpeakAsync(value)
                speakPosition = pPosition
            End If
        End Set
    End Property

    Friend Property DisableTTS() As Boolean
        Get
            Return Me.butDisable.Selected
        End Get
        Set(ByVal value As Boolean)
            If value = True Then
                Me.butDisable.Selected = True
                Me.butDisable.Text = "DISABLED"
            Else
                Me.butDisable.Selected = False
                Me.butDisable.Text = "ENABLED"
            End If
        End Set
    End Property

    Friend WriteOnly Property SpeakFromTemplate() As String
        Set(ByVal value As String)
            If value.Length > 0 Then
                ' The template path is relative to the working directory; a missing file yields an
                ' empty string, which Speak ignores.
                Me.Speak = Me.ReadUserTemplate("Plugins\TTS-Templates\" & value)
            End If
        End Set
    End Property

    Friend WriteOnly Property NowPlayingTrack() As TrackPlayer
        Set(ByVal value As TrackPlayer)
            If Not value Is Nothing Then
                NowPlaying = value
                ' Comments are spoken only when the option is checked and the track has non-empty
                ' comments.
                If Me.ckSpeakComments.Checked AndAlso NowPlaying.TrackData.Comments.Length > 0 Then
                    Me.Speak = NowPlaying.TrackData.Comments
                End If
            End If
        End Set
    End Property

    Private Sub SpeechStarted() Handles p_objSynth.SpeakStarted

    End Sub

    Private Sub SpeechCompleted() Handles p_objSynth.SpeakCompleted
        p_objSynth.SpeakAsyncCancelAll()
        ' Detaches the synthesizer from tmp_speech.wav before the player loads it.
        p_objSynth.SetOutputToNull()
        ' Cancellation also raises SpeakCompleted, so this exit after the reset keeps stopped
        ' speech from playing.
        If speakCancelled Then Exit Sub

        If Me.spx.TrackData.PlayerID = 0 Then
            Me.spx.Dispose()
            Me.spx = New TrackPlayer
        End If

        Me.spx.LoadInfo("tmp_speech.wav", Tracks.TrackTypes.Voice, False)
        Me.spx.Create(SoundCards.DefaultOutput, False, True)
        Me.spx.ApplyAGC = True ' make same volume as other tracks
        If Me.spx.Play(False, -1L) = True Then
            If Not NowPlaying Is Nothing Then
                ' Ducks the current track for the speech's length; with Vars.vol_vt at 5 the
                ' factor passed is 0.5.
                NowPlaying.ReduceVolumeForSeconds(Me.spx.TrackData.Duration, True, Vars.vol_vt / 10)
            End If
        End If

    End Sub

    Private Sub ckSpeakComments_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckSpeakComments.CheckedChanged
        ' Stored as the text "True" or "False", the same form read back in Load.
        TTSonComments = Me.ckSpeakComments.Checked.ToString
        garraVan.Settings.Item(PluginFileName, "oncomments", "") = TTSonComments.ToString
    End Sub

    Private Sub cbVoice_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbVoice.SelectedIndexChanged
        If Me.cbVoice.Items.Count > 0 AndAlso vLoaded = True Then
            garraVan.Settings.Item(PluginFileName, "voicename", "") = Me.cbVoice.Text
        End If
    End Sub

    Private Sub butSpeak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSpeak.Click
        Me.Speak = Me.rcText.Text
    End Sub

    Private Sub butTime_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butTime.Click
        ' Speak current time
        Me.Speak = Me.ReadUserTemplate("Plugins\TTS-Templates\Current Time.txt")
    End Sub

    Private Sub butStop_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butStop.Click
        ' Set before cancelling so the SpeakCompleted raised by the cancel exits early.
        speakCancelled = True
        Me.p_objSynth.SpeakAsyncCancelAll()
        ' Disposing and recreating the player halts any clip already playing.
        Me.spx.Dispose()
        Me.spx = New TrackPlayer
        If Not NowPlaying Is Nothing Then
            ' Brings the current track back to full level (factor 1.0) over 0.8 seconds.
            NowPlaying.ReduceVolumeForSeconds(0.8, False, 1.0F)
        End If
    End Sub

    ''' <summary>
    ''' Returns the template with its variables filled from the now-playing track, or from an empty
    ''' SongData when none is set. It returns an empty string when the file is missing or cannot be
    ''' read.
    ''' </summary>
    Private Function ReadUserTemplate(ByVal templateFilename As String) As String
        Dim tmpString As String = ""
        If System.IO.File.Exists(templateFilename) Then
            Try
                Using sr As New System.IO.StreamReader(templateFilename, True)
                    If Not NowPlaying Is Nothing Then
                        tmpString = Variables.Update(sr.ReadToEnd, NowPlaying.TrackData, False)
                    Else
                        tmpString = Variables.Update(sr.ReadToEnd(), New SongData, False)
                    End If
                End Using
            Catch ex As Exception
                ' error reading template file
            End Try
        Else
            ' template file doesn't exists
            Utils.LogMe("TTS template file: " & templateFilename & " doesn't exists!", True)
        End If
        Return tmpString
    End Function

    Private Sub butDisable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDisable.Click
        ' Copies the button's toggled state into DisableTTS, which also updates the button's
        ' label.
        DisableTTS = Me.butDisable.Selected
    End Sub
End Class
