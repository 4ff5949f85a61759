' Records audio from a chosen capture device and input into a temporary WAV file, plays it back,
' and saves a copy that is handed to the host for track details. Choosing a sound card sets up
' BASS recording on that card and fills the input list. Choosing an input then restarts the
' recording channel, and every other handler depends on its handle, recChannel. Recording starts
' only while that channel is active; Timer2 then counts ticks and locks the device controls until
' the WAV encoder stops, while Timer1 drives the duration label and VU meters from playback or
' from the live input. The selected card and input indexes are kept in Var and written to plugin
' settings, and Load reselects them when they are still in range.
Imports Un4seen.Bass
Imports Un4seen.Bass.AddOn.Enc
Imports Un4seen.Bass.AddOn.Fx
Imports Un4seen.Bass.Misc
Public Class FormRecorder
    ''' <summary>
    ''' Handle of the BASS recording channel; 0 means none has been started, which the If recChannel
    ''' tests rely on.
    ''' </summary>
    Private recChannel As Integer = 0
    Private MyEncoder As Integer = 0
    Private xcue As New garraVan.TrackPlayer
    ''' <summary>
    ''' Path the Play button loads; it names the temp recording until a save points it at the saved
    ''' copy, and a new recording resets it.
    ''' </summary>
    Dim fPath As String = "recTemp.wav"
    ''' <summary>
    ''' Kept in a field so the delegate stays referenced for as long as BASS may call it; a local
    ''' variable could be garbage collected.
    ''' </summary>
    Private _myRecProc As RECORDPROC
    Private MyFile As EncoderLAME
    Private level As Integer
    Private hasRecorded As Boolean = False
    ''' <summary>
    ''' Counts Timer2 ticks while the encoder is active and is shown as seconds by FixTimespan.
    ''' </summary>
    Private recDuration As Long = 0
    Private WithEvents Enc As EncoderWAV = Nothing
    ''' <summary>
    ''' False makes Timer1 show remaining playback time and True elapsed time; clicking the label
    ''' toggles it.
    ''' </summary>
    Private tElasped As Boolean = False
    ''' <summary>
    ''' Handle of the damp effect on recChannel, kept so that enabling AGC again first removes the
    ''' previous effect.
    ''' </summary>
    Private fx As Integer = 0
    ''' <summary>
    ''' Guards both combo handlers; Load sets it before choosing an index so that this selection
    ''' does run the device setup.
    ''' </summary>
    Private isLoaded As Boolean = False
    Private Sub FormRecorder_Load(sender As Object, e As EventArgs) Handles Me.Load
        cbSoundCard.Items.Clear()
        _myRecProc = New RECORDPROC(AddressOf MyRecording) ' install the recording callback
        Dim cid As Integer = 0 'list and add the enabled cards to sound card combo
        Dim info = Bass.BASS_RecordGetDeviceInfos()
        ' cid counts every device, enabled or not, so TableID stays the BASS device index even
        ' when disabled devices leave gaps; with device 0 disabled and 1 enabled, combo index 0
        ' carries TableID 1.
        For Each device As BASS_DEVICEINFO In info
            If device.IsEnabled Then
                ' add device info for UI
                Bass.BASS_RecordGetDeviceInfo(cid, device)
                cbSoundCard.Items.Add(New garraVan.Utils.TableData(cid, device.name))
            End If
            cid += +1
        Next
        If cbSoundCard.Items.Count > 0 Then
            ' Var.recInput is a combo index, not a device index; a saved value out of range falls
            ' back to the first card.
            If Var.recInput < cbSoundCard.Items.Count And Var.recInput > -1 Then
                isLoaded = True
                cbSoundCard.SelectedIndex = Var.recInput
            Else
                isLoaded = True
                cbSoundCard.SelectedIndex = 0
            End If
        End If
        ' Also set when no card was found, so later selections still run their handlers.
        isLoaded = True
    End Sub

    ''' <summary>
    ''' Replaces the player with a fresh one on the main card, loaded from fPath as a jingle titled
    ''' with the current time.
    ''' </summary>
    Private Sub CreatePlayer()
        xcue.Dispose()
        xcue = Nothing
        xcue = New garraVan.TrackPlayer
        xcue.TrackData.Path = fPath
        xcue.TrackData.TrackType = garraVan.Tracks.TrackTypes.Jingle
        xcue.TrackData.Artist = "Record"
        xcue.TrackData.Title = Now.ToLongTimeString()
        xcue.LoadInfo(fPath, garraVan.Tracks.TrackTypes.Jingle, False)
        xcue.Create(garraVan.SoundCards.Main, False, False)
    End Sub

    Private Sub ButStop_Click(sender As Object, e As EventArgs) Handles butStop.Click
        If Enc IsNot Nothing Then
            If Enc.IsActive Then
                Enc.Stop()
            End If
        End If
        ' A zero PlayerID means no stream was created, so there is nothing to free.
        If xcue.TrackData.PlayerID <> 0 Then
            xcue.Dispose()
        End If
    End Sub

    Private Sub ButPlay_Click(sender As Object, e As EventArgs) Handles butPlay.Click
        If IO.File.Exists(fPath) Then
            CreatePlayer()
            xcue.Play(False, -1)
        End If
    End Sub

    Private Sub ButRecord_Click(sender As Object, e As EventArgs) Handles butRecord.Click
        ' Recording needs the channel started by the input handler; with no input enabled the
        ' button does nothing.
        If Bass.BASS_ChannelIsActive(recChannel) = BASSActive.BASS_ACTIVE_PLAYING Then
            ' Stops playback of the temp file before the encoder overwrites it.
            xcue.Dispose()
            Enc = New EncoderWAV(recChannel)
            Enc.InputFile = Nothing
            Enc.OutputFile = "recTemp.wav"
            Enc.Start(Nothing, IntPtr.Zero, True)
            ' encoding was started paused
            Enc.Pause(False)
            Bass.BASS_ChannelPlay(recChannel, False)
            recDuration = 0
            ' Timer2 is only enabled here, after Enc exists, so Enc is always set when its tick
            ' runs.
            Timer2.Enabled = True
            ' Points playback back at the temp file in case an earlier save redirected it.
            fPath = "recTemp.wav"
        End If
    End Sub

    Private Sub ButSave_Click(sender As Object, e As EventArgs) Handles butSave.Click
        xcue.Dispose()
        SaveFileDialog1.Filter = "WAV Files (*.wav)|*.wav"
        If SaveFileDialog1.ShowDialog = DialogResult.OK Then
            If IO.File.Exists("recTemp.wav") Then
                ' Overwrites any file at the chosen path; the temp file stays, so the same
                ' recording can be saved again.
                IO.File.Copy("recTemp.wav", SaveFileDialog1.FileName, True)
                fPath = SaveFileDialog1.FileName
                ' CreatePlayer loads the saved copy; the track fields are then set again, with ID
                ' 0, before the host shows the details.
                CreatePlayer()
                xcue.TrackData.Path = fPath
                xcue.TrackData.ID = 0
                xcue.TrackData.TrackType = garraVan.Tracks.TrackTypes.Jingle
                xcue.TrackData.Artist = "Record"
                xcue.TrackData.Title = Now.ToLongTimeString()
                Var.MyHost.ShowTrackDetails(xcue, False, -1)
            Else
                MsgBox("DorneLio cannot find the recording file you've made!" & Environment.NewLine &
                       "Please make sure that you first record something and then save the file.", MsgBoxStyle.Exclamation, "Error")
            End If
        End If
    End Sub

    Private Sub CbSoundCard_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSoundCard.SelectedIndexChanged
        If isLoaded Then
            Var.recInput = cbSoundCard.SelectedIndex
            cbInput.Items.Clear()
            ' TableID is the BASS device index from Load, not the combo position.
            Bass.BASS_RecordInit(CType(cbSoundCard.SelectedItem, garraVan.Utils.TableData).TableID)
            Bass.BASS_RecordSetDevice(CType(cbSoundCard.SelectedItem, garraVan.Utils.TableData).TableID)
            Dim n As String = ""
            Dim a As Integer = 0
            ' n starts as an empty string so the loop runs at least once; a Nothing name from BASS
            ' ends it.
            While Not n Is Nothing
                n = Bass.BASS_RecordGetInputName(a)
                a += +1
                ' add it to the device list
                If Not n Is Nothing Then
                    Dim f As Single = 0
                    Bass.BASS_RecordGetInput(a, f)
                    ' a was already incremented, so a - 1 is the index whose name was read; the
                    ' first input is added with TableID 0.
                    cbInput.Items.Add(New garraVan.Utils.TableData(a - 1, n))
                End If
            End While
            If cbInput.Items.Count > 0 Then
                ' Setting SelectedIndex runs CbInput_SelectedIndexChanged, which starts recording
                ' on that input.
                If Var.recInputChannel < cbInput.Items.Count And Var.recInputChannel > -1 Then
                    cbInput.SelectedIndex = Var.recInputChannel
                Else
                    cbInput.SelectedIndex = 0
                End If
            End If
        End If
    End Sub

    Private Sub CbInput_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbInput.SelectedIndexChanged
        If isLoaded Then
            Var.recInputChannel = cbInput.SelectedIndex
            ' AndAlso short-circuits, so the input is switched on only when both lists have items,
            ' and the channel restarts only if BASS accepts it.
            If cbInput.Items.Count > 0 AndAlso cbSoundCard.Items.Count > 0 AndAlso
                    Bass.BASS_RecordSetInput(CType(cbInput.SelectedItem, garraVan.Utils.TableData).TableID, BASSInput.BASS_INPUT_ON, -1) Then
                ' Stops the previous channel before its handle is replaced; on the first run
                ' recChannel is still 0.
                Bass.BASS_ChannelStop(recChannel)
                ' 44100 Hz stereo, created paused and then played; a zero handle means failure and
                ' the channel is not played.
                recChannel = Bass.BASS_RecordStart(44100, 2, BASSFlag.BASS_RECORD_PAUSE, _myRecProc, IntPtr.Zero)
                If recChannel Then
                    Bass.BASS_ChannelPlay(recChannel, False)
                End If
            End If
            ' Written even when the input could not be enabled.
            garraVan.Settings.Item(Var.PluginFileName, "soundcard", "") = Var.recInput.ToString
            garraVan.Settings.Item(Var.PluginFileName, "input", "") = Var.recInputChannel.ToString
        End If
    End Sub

    ''' <summary>
    ''' The captured buffers are not used here; the file is written by Enc, which is created on this
    ''' channel.
    ''' </summary>
    Private Function MyRecording(handle As Integer, buffer As IntPtr, length As Integer, user As IntPtr) As Boolean
        Return True 'return true to continue recording
    End Function

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        'display playback progress
        If xcue.IsPlaying Then
            If tElasped = False Then
                lbDuration.Text = xcue.RemainingString
            Else
                lbDuration.Text = xcue.ElapsedString
            End If
            ' The left level is in the low word and the right level in the high word.
            level = Bass.BASS_ChannelGetLevel(xcue.TrackData.PlayerID)
            VULeft.Level = Utils.LowWord32(level)
            VURight.Level = Utils.HighWord32(level)
        ElseIf Bass.BASS_ChannelIsActive(recChannel) = BASSActive.BASS_ACTIVE_PLAYING Then
            level = Bass.BASS_ChannelGetLevel(recChannel)
            VULeft.Level = Utils.LowWord32(level)
            VURight.Level = Utils.HighWord32(level)
        End If
        ' Zeroes the label when neither playback nor an encoder is running; before any recording,
        ' only playback matters.
        If Enc IsNot Nothing Then
            If xcue.IsPlaying = False And Enc.IsActive = False Then
                lbDuration.Text = Un4seen.Bass.Utils.FixTimespan(0)
            End If
        Else
            If xcue.IsPlaying = False Then
                lbDuration.Text = Un4seen.Bass.Utils.FixTimespan(0)
            End If
        End If
    End Sub
    Private Sub FormRecorder_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Frees the recording channel and the player before deleting the temp file; a failed
        ' delete is ignored.
        Bass.BASS_StreamFree(recChannel)
        xcue.Dispose()
        Try
            IO.File.Delete("recTemp.wav")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        If Enc.IsActive Then
            recDuration += 1
            ' butPlay stands for the whole group, so the controls are disabled once per recording
            ' rather than on every tick.
            If butPlay.Enabled = True Then
                butPlay.Enabled = False
                butRecord.Enabled = False
                butSave.Enabled = False
                cbInput.Enabled = False
                cbSoundCard.Enabled = False
            End If
            lbDuration.ForeColor = Color.Red
        Else
            ' The first tick after the encoder stops turns the timer off and zeroes the count, so
            ' the label then shows zero.
            If Timer2.Enabled = True Then
                Timer2.Enabled = False
                recDuration = 0
            End If
            If butPlay.Enabled = False Then
                butPlay.Enabled = True
                butRecord.Enabled = True
                ' Save is offered only when a temp recording exists.
                If IO.File.Exists("recTemp.wav") Then
                    butSave.Enabled = True
                End If
                cbInput.Enabled = True
                cbSoundCard.Enabled = True
            End If
            lbDuration.ForeColor = Color.GreenYellow
        End If
        lbDuration.Text = Un4seen.Bass.Utils.FixTimespan(recDuration)
    End Sub

    Private Sub LbDuration_MouseClick(sender As Object, e As MouseEventArgs) Handles lbDuration.MouseClick
        If tElasped = False Then
            tElasped = True
        Else
            tElasped = False
        End If
    End Sub

    ''' <summary>
    ''' True replaces any damp effect on recChannel with a fresh hard preset and False removes it;
    ''' without a recording channel neither does anything.
    ''' </summary>
    Public WriteOnly Property ApplyAGC As Boolean
        Set(value As Boolean)
            If value Then
                If recChannel Then
                    Bass.BASS_ChannelRemoveFX(recChannel, fx) 'remove it!
                    Dim p As New BASS_BFX_DAMP
                    p.Preset_Hard()
                    ' Priority 1; if creating or configuring the effect fails, the BASS error code
                    ' is shown in a message box.
                    fx = Bass.BASS_ChannelSetFX(recChannel, BASSFXType.BASS_FX_BFX_DAMP, 1)
                    If fx Then
                        If Not Bass.BASS_FXSetParameters(fx, p) Then
                            MsgBox(Bass.BASS_ErrorGetCode.ToString)
                        End If
                    Else
                        'error creating FX
                        MsgBox(Bass.BASS_ErrorGetCode.ToString)
                    End If
                End If
            Else
                If recChannel Then
                    Bass.BASS_ChannelRemoveFX(recChannel, fx) 'remove it!
                End If
            End If
        End Set
    End Property

    Private Sub ButAGC_Click(sender As Object, e As EventArgs) Handles butAGC.Click
        ' Follows the button's selected state, so the one button both enables and removes AGC.
        ApplyAGC = butAGC.Selected
    End Sub
End Class
