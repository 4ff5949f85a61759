' Fills the rotation picker from the database, mirrors rotation and sweeper choices onto labels,
' controls mute and volume on the main sound card's mixer through BASS or WASAPI, records that
' mixer to MP3 with LAME, and adds tracks to the shared playlist. State is shared through Vars
' (sound_cards, AudioMode, mainVolume, RotationID, Playlist) and this form's audioState, Encoder
' and IsEncoding. Each audio member first calls SetMainSoundCard and touches a channel only when
' it returns True, then finds the mixer with GetSoundCardItem and GetMainSoundCardType.
Imports System.Data.OleDb
Imports System.Net.Mail
Imports System.Text.RegularExpressions
Imports System.IO
Imports garraVan
Imports Un4seen.Bass
Imports Un4seen.Bass.Misc
Imports Un4seen.BassWasapi

Partial Public Class MainForm2
    Inherits Form

    ''' <summary>
    ''' Backs AudioEnabled; True means the mute path succeeded, so it reads True while output is
    ''' silenced, and it changes only when the mute or unmute call is accepted.
    ''' </summary>
    Private audioState As Boolean
    ''' <summary>
    ''' Current LAME recorder; set to Nothing once a stop succeeds.
    ''' </summary>
    Private Encoder As EncoderLAME

    ''' <summary>
    ''' Rebuilds RotationCombo from rows ordered by weight, one entry per rotation row, and selects
    ''' the first entry. A positive coll_id then picks the entry with that TableID, swaps the combo
    ''' for a label and logs it; with no match the combo stays visible on the first entry.
    ''' IsDragging is set True again only at the end, so an exception from the query or a conversion
    ''' leaves it False.
    ''' </summary>
    Private Sub LoadRotation(Optional coll_id As Integer = 0)
        IsDragging = False

        Dim sql As MysqlClass = New MysqlClass()
        Dim ds As DataSet = New DataSet()
        Dim query As String = "SELECT * FROM `current_rotation` LEFT JOIN `tracks` ON tracks.ID = current_rotation.rID GROUP BY current_rotation.ID ORDER by current_rotation.weight;"

        Dim numrows As Integer = RunMysqlQuery(sql, query, ds)
        RotationCombo.Items.Clear()

        If numrows > 0 Then
            ' numrows from RunMysqlQuery drives the loop, e.g. 3 rows give indexes 0 to 2 of
            ' Tables(0).
            Dim num As Integer = numrows - 1

            For id As Integer = 0 To num
                ' ID passes through CStr and then CInt, so it must hold a numeric value.
                RotationCombo.Items.Add(New garraVan.Utils.TableData(CInt(CStr(ds.Tables(0).Rows(id)("ID"))), CStr(ds.Tables(0).Rows(id)("name"))))
            Next

            If RotationCombo.Items.Count > 0 Then
                RotationCombo.SelectedIndex = 0
            End If
        End If

        ' The default 0, which ResetRotation passes, skips this and leaves the combo shown.
        If coll_id > 0 Then

            For Each some As garraVan.Utils.TableData In RotationCombo.Items
                If some.TableID = coll_id Then
                    RotationCombo.SelectedItem = some
                    RotationLabel2.Text = "Rotation: " & DirectCast(RotationCombo.SelectedItem, garraVan.Utils.TableData).TableName.ToUpper()
                    RotationLabel2.Visible = True
                    RotationCombo.Visible = False
                    LogMessage("Rotation loaded: " & DirectCast(RotationCombo.SelectedItem, garraVan.Utils.TableData).TableName, False)
                    Exit For
                End If
            Next

        End If

        ds.Dispose()

        IsDragging = True
    End Sub

    ''' <summary>
    ''' A positive value stores the ID, loads it through LoadRotation2 and restarts at row 0. The
    ''' list is reloaded for any value, and a zero or negative one selects nothing.
    ''' </summary>
    Friend WriteOnly Property RotationNumber As Integer
        Set(value As Integer)
            If value > 0 Then
                Vars.RotationID = value
                LoadRotation2(value)
                Vars.CurrentRotationRow = 0
            End If
            LoadRotation(value)
        End Set
    End Property

    ''' <summary>
    ''' The assigned value is ignored; any assignment reloads the list with nothing chosen.
    ''' </summary>
    Friend WriteOnly Property ResetRotation As Boolean
        Set(value As Boolean)
            LoadRotation(0)
        End Set
    End Property

    Public Property SweepersCategory As Integer
        Get
            Return Vars.SweepersCategory
        End Get
        Set(value As Integer)
            ' Matches on TableID and swaps the box for its label; if nothing matches, the UI is
            ' left unchanged.
            For Each some As garraVan.Utils.TableData In SweeperCategoryBox2.Items
                If some.TableID = value Then
                    SweeperCategoryBox2.SelectedItem = some
                    SweeperCategoryLabel2.Text = "Sweepers: " & DirectCast(SweeperCategoryBox2.SelectedItem, garraVan.Utils.TableData).TableName.ToUpper()
                    SweeperCategoryLabel2.Visible = True
                    SweeperCategoryBox2.Visible = False
                    Exit Property
                End If
            Next
        End Set
    End Property

    Friend Property AudioEnabled As Boolean
        Get
            Return audioState
        End Get
        Set(value As Boolean)
            ' True mutes: in AudioMode 0 by setting the mixer volume to 0, otherwise by muting the
            ' WASAPI session. False restores Vars.mainVolume in mode 0, while in WASAPI mode it
            ' unmutes and clears the state without checking the result.
            If value Then
                If SetMainSoundCard(Vars.sound_cards) Then
                    If Vars.AudioMode = 0 Then
                        If Bass.BASS_ChannelSetAttribute(GetSoundCardItem(Vars.sound_cards, GetMainSoundCardType(Vars.sound_cards)).Mixer, BASSAttribute.BASS_ATTRIB_VOL, 0.0F) Then
                            TrayMenuItemTwo.Checked = True
                            audioState = True
                        End If
                    ElseIf BassWasapi.BASS_WASAPI_SetMute(BASSWASAPIVolume.BASS_WASAPI_VOL_SESSION, True) Then
                        TrayMenuItemTwo.Checked = True
                        audioState = True
                    End If
                End If
            ElseIf SetMainSoundCard(Vars.sound_cards) Then
                If Vars.AudioMode = 0 Then
                    If Bass.BASS_ChannelSetAttribute(GetSoundCardItem(Vars.sound_cards, GetMainSoundCardType(Vars.sound_cards)).Mixer, BASSAttribute.BASS_ATTRIB_VOL, Vars.mainVolume) Then
                        TrayMenuItemTwo.Checked = False
                        audioState = False
                    End If
                Else
                    BassWasapi.BASS_WASAPI_SetMute(BASSWASAPIVolume.BASS_WASAPI_VOL_SESSION, False)
                    TrayMenuItemTwo.Checked = False
                    audioState = False
                End If
            End If
            ' Sends the requested value even when the sound card or BASS call failed, so listeners
            ' can disagree with audioState.
            NotifyFeature(Features.UpdateMuteBut, value)
        End Set
    End Property

    ''' <summary>
    ''' The getter returns 0 when no main card can be set. The setter stores Vars.mainVolume first,
    ''' so a later unmute restores it even if the card is unavailable now.
    ''' </summary>
    Friend Property MainVolume As Single
        Get
            Dim single1 As Single = 0
            If SetMainSoundCard(Vars.sound_cards) Then
                Bass.BASS_ChannelGetAttribute(GetSoundCardItem(Vars.sound_cards, GetMainSoundCardType(Vars.sound_cards)).Mixer, BASSAttribute.BASS_ATTRIB_VOL, single1)
            End If
            Return single1
        End Get
        Set(value As Single)
            Vars.mainVolume = value
            If SetMainSoundCard(Vars.sound_cards) Then
                Bass.BASS_ChannelSetAttribute(GetSoundCardItem(Vars.sound_cards, GetMainSoundCardType(Vars.sound_cards)).Mixer, BASSAttribute.BASS_ATTRIB_VOL, Vars.mainVolume)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same pattern, but on the channel GetSongPlayerId returns for the now-playing track.
    ''' </summary>
    Friend Property MainTrackVolume As Single
        Get
            Dim single1 As Single = 0
            If SetMainSoundCard(Vars.sound_cards) Then
                Bass.BASS_ChannelGetAttribute(GetSongPlayerId(NowPlayingPlayer2.TrackData), BASSAttribute.BASS_ATTRIB_VOL, single1)
            End If
            Return single1
        End Get
        Set(value As Single)
            Vars.mainTrackVolume = value
            If SetMainSoundCard(Vars.sound_cards) Then
                Bass.BASS_ChannelSetAttribute(GetSongPlayerId(NowPlayingPlayer2.TrackData), BASSAttribute.BASS_ATTRIB_VOL, Vars.mainTrackVolume)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stream True starts recording, False stops it. Folder creation errors are only logged, so a
    ''' start can still be attempted without them.
    ''' </summary>
    Friend Sub StartEncoder(Optional ByVal bla As Boolean = False, Optional ByVal Stream As Boolean = True)
        'start Lame.exe for encoding purposes
        Dim fileName As String = Nothing
        Try
            If Not Directory.Exists("records//") Then
                Directory.CreateDirectory("records//")
            End If
        Catch ex As Exception
            LogMessage("Folder can't be created" & Environment.NewLine & ex.Message, True)
        End Try
        Try
            If Not Directory.Exists(Vars.RecordsFolder) Then
                Directory.CreateDirectory(Vars.RecordsFolder)
            End If
        Catch ex As Exception
            LogMessage("Records folder can't be created" & Environment.NewLine & ex.Message, True)
        End Try
        If Stream Then
            If Not IsEncoding Then
                ' yyyyMMddHHmmss gives one 14-digit name per second, joined to Vars.RecordsFolder.
                fileName = Format(Now, "yyyyMMddHHmmss") & ".mp3"
                Me.Encoder = New EncoderLAME(GetSoundCardItem(Vars.sound_cards, GetMainSoundCardType(Vars.sound_cards)).Mixer) With {
                    .EncoderDirectory = "records//",
                    .InputFile = Nothing,
                    .OutputFile = Vars.RecordsFolder & "\" & fileName,
                    .LAME_Bitrate = 128,
                    .LAME_Mode = EncoderLAME.LAMEMode.Default,
                    .LAME_TargetSampleRate = 44100,
                    .LAME_Quality = EncoderLAME.LAMEQuality.Quality
                }
                ' Started with no callback; IsEncoding takes Start's result, so a failed start
                ' leaves recording off.
                IsEncoding = Encoder.Start(Nothing, IntPtr.Zero, False)
            End If
        ElseIf IsEncoding Then
            SetButtonSelected(RecordButton2, IsEncoderStarted(False))
            ' A failed Stop leaves IsEncoding True and keeps the encoder. Dispose errors are
            ' swallowed, and Finally always drops the reference.
            If Encoder.Stop() Then
                IsEncoding = False
                Try
                    Encoder.Dispose()
                Catch ex As Exception
                Finally
                    Encoder = Nothing
                End Try
            End If
        End If
        ' The button reflects the real IsEncoding, but NotifyFeature gets the requested Stream
        ' value.
        SetButtonSelected(RecordButton2, IsEncoderStarted(False))
        NotifyFeature(Features.UpdateRecordBut, Stream)
    End Sub

    Friend Function IsEncoderStarted(Optional ByVal bla As Boolean = False) As Boolean
        Return IsEncoding
    End Function

    ''' <summary>
    ''' Stop marks, voiceovers and ads purges skip the file check. Other tracks must exist on disk
    ''' or are dropped without notice. An index at or past Count appends, and the default 0 puts the
    ''' track first.
    ''' </summary>
    Friend Sub AddToPlaylist(ByVal tp As TrackPlayer, Optional ByVal v_index As Integer = 0)
        Dim flag As Boolean = True
        Dim trackTypes As Tracks.TrackTypes
        'get info about is it track or voiceover
        trackTypes = GetTrackType(tp.TrackData)
        If trackTypes <> Tracks.TrackTypes.StopMark AndAlso trackTypes <> Tracks.TrackTypes.VOICEOVER AndAlso trackTypes <> Tracks.TrackTypes.Ads_Purge Then
            flag = File.Exists(GetSongPath(tp.TrackData))
        End If
        If flag Then
            'add track into playlist
            If v_index >= Vars.Playlist.Count Then
                Vars.Playlist.Add(tp)
            Else
                Vars.Playlist.Insert(v_index, tp)
            End If
            ' Raised only when a track was actually added.
            PlaylistChanged = True
        End If
    End Sub
End Class
