Imports garraVan
Imports Un4seen.Bass
Imports Un4seen.Bass.Misc
Imports Un4seen.BassWasapi

Partial Public Class MainForm2

    Inherits Form

    ''' <summary>
    ''' Rebuilds the rotation combo box from the first table of the query result and selects its
    ''' first item. Then, for a positive tableId that matches an item, it selects that rotation and
    ''' logs its name. It also shows the name in upper case in RotationLabel and hides the combo
    ''' box. With no match, the first item stays selected and visibility is left unchanged.
    ''' </summary>
    Private Sub ReloadTables(Optional ByVal tableId As Integer = 0)

        Dim C As DataSet
        Dim u, r, rID As Integer
        Dim Value As String
        IsMuted = False

        Dim client As MysqlClass = CreateMysqlClient()
        C = CreateDataSet()
        Value = ""
        ' u is the number of rows returned, and rows 0 to u - 1 of table 0 are read. Zero rows
        ' leave the combo box empty.
        u = RunMysqlQuery(client, Value, C)

        ClearComboBoxItems(GetComboBoxItems(RotationComboBox))

        If u > 0 Then

            r = u - 1

            For rID = 0 To r
                ' Each row becomes one TableData built from an integer id and a name. CInt throws
                ' if the row text is not numeric.
                AddComboBoxItem(GetComboBoxItems(RotationComboBox), CreateTableData(CInt(CStr(GetRowValue(GetRowAt(GetTableRows(GetTableAt(GetDataSetTables(C), 0)), rID), ""))), CStr(GetRowValue(GetRowAt(GetTableRows(GetTableAt(GetDataSetTables(C), 0)), rID), ""))))
            Next

            ' Selecting index 0 means a non-empty load never leaves the combo box without a
            ' selection.
            If GetComboBoxItemCount(GetComboBoxItems(RotationComboBox)) > 0 Then
                SetComboBoxSelectedIndex(RotationComboBox, 0)
            End If

        End If

        ' A tableId of 0, which is the default and what ReloadData uses, skips the search. Exit
        ' For stops at the first match, so with duplicate ids the earliest item is selected.
        If tableId > 0 Then
            For Each table As Utils.TableData In GetComboBoxItems(RotationComboBox)
                If table.TableID = tableId Then
                    SetComboBoxSelectedItem(RotationComboBox, table)
                    SetLabelText(RotationLabel, "" & ToUpperText(CType(GetComboBoxSelectedItem(RotationComboBox), Utils.TableData).TableName))
                    SetControlVisibility(RotationLabel, True)
                    SetControlVisibility(RotationComboBox, False)
                    WriteLog("" & CType(GetComboBoxSelectedItem(RotationComboBox), Utils.TableData).TableName, False)
                    Exit For
                End If
            Next
        End If

        DisposeComponent(C)
        IsMuted = True

    End Sub

    ''' <summary>
    ''' For a positive id, the setter stores the id, loads that rotation and resets the current row
    ''' to 0. It then always reloads the list. For example, 5 loads rotation 5 and then selects the
    ''' item whose TableID is 5. Zero or a negative id only reloads, with nothing chosen.
    ''' </summary>
    Friend WriteOnly Property RotationId() As Integer
        Set(ByVal value As Integer)
            If value > 0 Then
                Vars.RotationID = value
                LoadRotation(value)
                Vars.CurrentRotationRow = 0
            End If
            ReloadTables(value)
        End Set
    End Property

    ''' <summary>
    ''' The assigned value is ignored: assigning either True or False reloads the list without
    ''' choosing a rotation.
    ''' </summary>
    Friend WriteOnly Property ReloadData() As Boolean
        Set(ByVal value As Boolean)
            ReloadTables()
        End Set
    End Property

    ''' <summary>
    ''' The getter returns Vars.SweepersCategory, which this setter never writes. The setter changes
    ''' only the combo box and label, and only when an item's TableID matches.
    ''' </summary>
    Public Property SweeperCategory() As Integer
        Get
            Return Vars.SweepersCategory
        End Get
        Set(ByVal value As Integer)
            For Each table As Utils.TableData In GetComboBoxItems(SweeperCategoryComboBox)
                If table.TableID = value Then
                    SetComboBoxSelectedItem(SweeperCategoryComboBox, table)
                    SetLabelText(SweeperCategoryLabel, "" & ToUpperText(CType(GetComboBoxSelectedItem(SweeperCategoryComboBox), Utils.TableData).TableName))
                    SetControlVisibility(SweeperCategoryLabel, True)
                    SetControlVisibility(SweeperCategoryComboBox, False)
                    Exit Property
                End If
            Next
        End Set
    End Property

    ''' <summary>
    ''' True mutes and False restores, in both cases only if SetMainSoundCard succeeds. When
    ''' AudioMode is non-zero the WASAPI session mute is used. Otherwise the mixer volume is set to
    ''' 0 to mute and back to Vars.mainVolume to restore.
    ''' </summary>
    Friend Property SoundEnabled() As Boolean
        Get
            Return _isScanning
        End Get
        Set(ByVal value As Boolean)
            If value Then
                If SetMainSoundCard(Vars.sound_cards) Then
                    If Vars.AudioMode <> 0 Then
                        If SetWasapiMute(BASSWASAPIVolume.BASS_WASAPI_VOL_SESSION, True) Then
                            SetMenuItemChecked(TrayMenuItemTwo, True)
                            _isScanning = True
                        End If
                    ElseIf SetChannelAttribute(GetSoundCardItem(Vars.sound_cards, GetMainSoundCardType(Vars.sound_cards)).Mixer, BASSAttribute.BASS_ATTRIB_VOL, 0.0F) Then
                        SetMenuItemChecked(TrayMenuItemTwo, True)
                        _isScanning = True
                    End If
                End If
            ElseIf SetMainSoundCard(Vars.sound_cards) Then
                If Vars.AudioMode <> 0 Then
                    ' The result of this call is not checked, so the menu check and the flag are
                    ' cleared whatever it returns.
                    SetWasapiMute(BASSWASAPIVolume.BASS_WASAPI_VOL_SESSION, False)
                    SetMenuItemChecked(TrayMenuItemTwo, False)
                    _isScanning = False
                ElseIf SetChannelAttribute(GetSoundCardItem(Vars.sound_cards, GetMainSoundCardType(Vars.sound_cards)).Mixer, BASSAttribute.BASS_ATTRIB_VOL, Vars.mainVolume) Then
                    SetMenuItemChecked(TrayMenuItemTwo, False)
                    _isScanning = False
                End If
            End If
            ' Always gets the requested value, even when none of the sound card calls took effect.
            DispatchFeature(Features.Mute, value)
        End Set
    End Property

    ''' <summary>
    ''' Reads the volume attribute of the main card's mixer and returns 0 if the card cannot be set.
    ''' The value is returned as read, so a reading of 0.7 comes back as 0.7.
    ''' </summary>
    Friend Property MainVolume() As Single
        Get

            Dim bVols As Single = 0

            If SetMainSoundCard(Vars.sound_cards) Then
                GetChannelAttribute(GetSoundCardItem(Vars.sound_cards, GetMainSoundCardType(Vars.sound_cards)).Mixer, BASSAttribute.BASS_ATTRIB_VOL, bVols)
            End If
            Return bVols

        End Get
        Set(ByVal value As Single)
            ' The value is stored before the card is touched, so a later unmute restores it even
            ' if applying it fails now.
            Vars.mainVolume = value

            If SetMainSoundCard(Vars.sound_cards) Then
                SetChannelAttribute(GetSoundCardItem(Vars.sound_cards, GetMainSoundCardType(Vars.sound_cards)).Mixer, BASSAttribute.BASS_ATTRIB_VOL, Vars.mainVolume)
            End If
        End Set
    End Property

    Friend Property MainTrackVolume() As Single
        Get

            Dim bVol As Single = 0

            If SetMainSoundCard(Vars.sound_cards) Then
                ' Reads the volume of the now-playing player's channel, not the mixer's, and
                ' returns it as read, the same way.
                GetChannelAttribute(GetPlayerId(NowPlayingPlayer.TrackData), BASSAttribute.BASS_ATTRIB_VOL, bVol)
            End If
            Return bVol

        End Get
        Set(ByVal value As Single)

            ' Stored first, as in MainVolume, then applied to the channel of the now-playing
            ' track.
            Vars.mainTrackVolume = value

            If SetMainSoundCard(Vars.sound_cards) Then
                SetChannelAttribute(GetPlayerId(NowPlayingPlayer.TrackData), BASSAttribute.BASS_ATTRIB_VOL, Vars.mainTrackVolume)
            End If

        End Set
    End Property

    ''' <summary>
    ''' Makes sure both folders exist, logging any error instead of throwing. Then it starts or
    ''' stops an MP3 recording of the main card's mixer. A start while already encoding, or a stop
    ''' while not encoding, changes nothing except the button and the dispatch.
    ''' </summary>
    Friend Sub StartRecording(ByVal flag As Boolean, ByVal start As Boolean)

        Dim fileName As String = Nothing

        Try
            If Not DirectoryExists("") Then
                CreateDirectoryAt("")
            End If
        Catch ex As Exception
            WriteLog("" & GetNewLine() & GetExceptionMessage(ex), True)
        End Try

        Try
            If Not DirectoryExists(Vars.RecordsFolder) Then
                CreateDirectoryAt(Vars.RecordsFolder)
            End If
        Catch ex As Exception
            WriteLog("" & GetNewLine() & GetExceptionMessage(ex), True)
        End Try

        If start Then

            If Not IsEncoding Then

                ' The file name is the current time, formatted, plus ".mp3", written to
                ' RecordsFolder with the prefix LiveRecords_.
                fileName = FormatValue(GetNow(), "") & ".mp3"

                Dim encoder As EncoderLAME = CreateLameEncoder(GetSoundCardItem(Vars.sound_cards, GetMainSoundCardType(Vars.sound_cards)).Mixer)
                SetEncoderDirectory(encoder, "")
                SetEncoderInputFile(encoder, Nothing)
                SetEncoderOutputFile(encoder, Vars.RecordsFolder & "\LiveRecords_" & fileName)
                ' The file is encoded at 128 kbps with a target sample rate of 44100 Hz.
                encoder.LAME_Bitrate = TruncateToInt(128)
                encoder.LAME_Mode = EncoderLAME.LAMEMode.Default
                encoder.LAME_TargetSampleRate = TruncateToInt(44100)
                encoder.LAME_Quality = EncoderLAME.LAMEQuality.Quality
                _encoder = encoder

                ' If the start fails, IsEncoding stays False and the next start builds a new
                ' encoder.
                IsEncoding = StartEncoder(_encoder, Nothing, IntPtr.Zero, False)

            End If

        ElseIf IsEncoding Then

            SetButtonSelected(RecordButton, IsRecording(False))
            ' The encoder is disposed only after a successful stop. Any error from disposing is
            ' swallowed, and _encoder is cleared either way.
            If StopEncoder(_encoder) Then
                IsEncoding = False
                Try
                    DisposeEncoder(_encoder)
                Catch ex As Exception
                Finally
                    _encoder = Nothing
                End Try
            End If

        End If

        ' Makes the button match IsEncoding, while the dispatch reports the requested start value
        ' rather than the outcome.
        SetButtonSelected(RecordButton, IsRecording(False))
        DispatchFeature(Features.Recording, start)

    End Sub

    Friend Function IsRecording(Optional ByVal flag As Boolean = False) As Boolean
        Return IsEncoding
    End Function

    ''' <summary>
    ''' Internet streams, podcasts and playlist events skip the file check. Any other track whose
    ''' file is missing is silently not added.
    ''' </summary>
    Friend Sub InsertTrack(ByVal track As TrackPlayer, Optional ByVal index As Integer = 0)

        Dim trackType As Tracks.TrackTypes
        Dim fileFound As Boolean = True

        trackType = GetTrackType(track.TrackData)

        If trackType <> Tracks.TrackTypes.InternetStream AndAlso trackType <> Tracks.TrackTypes.Podcast AndAlso trackType <> Tracks.TrackTypes.PlaylistEvent Then
            fileFound = FileExists(GetTrackPath(track.TrackData))
        End If

        If fileFound Then
            ' An index past the end appends the track. For example, with 3 items, index 5 adds the
            ' track at position 3, and the default index of 0 puts it first.
            If index < Vars.Playlist.Count Then
                Vars.Playlist.Insert(index, track)
            Else
                Vars.Playlist.Add(track)
            End If
            ' Set only when a track was actually added.
            PlaylistChanged = True
        End If

    End Sub

End Class
