' Event handlers of a track tag editor that keep its controls, the current track's data and the
' sweeper lists in step. Every handler works on CurrentTrackPlayer and its TrackData: choosing a
' track type reconfigures the path, browse and save controls; browsing writes a new path into the
' text box and the track data, then refreshes the fields through PopulateFields; and picking a
' picture copies it into the artwork cache folder under the track's name. Sweeper tables load from
' MySQL into SweepersComboBox, and the selected table's rows load into SweepersListBox, from which
' items move to ActiveSweepersListBox. The file browsers share _openFileDialog, and closing
' releases the artwork, restores the sound card device and disposes the player.
Partial Public Class TagEditorForm
    Inherits Form

    Private Sub HandleTrackTypeChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The combo index is cast straight to TrackTypes, so the combo's item order must match the
        ' enum's values: index 0 maps to the enum member with value 0. The type is stored on the
        ' track before the controls are set, and the Select below reads it back.
        SetTrackType(CurrentTrackPlayer.TrackData, CType(GetSelectedIndex(TypeComboBox), garraVan.Tracks.TrackTypes))

        ' Stream and remote tracks take a typed path, so the path box becomes editable and the
        ' browse, save, reload and cue controls are switched off. Every other accepted type uses a
        ' read-only path filled by browsing.
        Select Case GetTrackType(CurrentTrackPlayer.TrackData)
            Case garraVan.Tracks.TrackTypes.StreamTrack, _
                 garraVan.Tracks.TrackTypes.RemoteTrack
                SetEnabled(OriginalStreamTitleCheck, True)
                SetEnabled(CueButton, False)
                SetEnabled(SaveButton2, False)
                SetEnabled(ReloadButton, False)
                SetReadOnly(PathTextBox, False)
                SetTextBoxBackColor(PathTextBox, Color.Honeydew)
                SetEnabled(BrowseButton, False)
                SetVisible(CheckButton, True)
                SetEnabled(PrecisionCheckBox, False)
                FocusControl(PathTextBox)
                ' An empty path box is flagged through ValidationErrors right after it takes
                ' focus.
                If GetTextLength(PathTextBox) = 0 Then
                    SetError(ValidationErrors, PathTextBox, "")
                End If
            ' CD tracks get the same control layout as the folder types below.
            Case garraVan.Tracks.TrackTypes.CDTrack
                SetEnabled(CueButton, False)
                SetEnabled(SaveButton2, False)
                SetEnabled(ReloadButton, False)
                SetReadOnly(PathTextBox, True)
                SetTextBoxBackColor(PathTextBox, GetControlLightColor())
                SetEnabled(BrowseButton, True)
                SetVisible(CheckButton, False)
                SetEnabled(PrecisionCheckBox, True)
                SetEnabled(OriginalStreamTitleCheck, False)
            Case garraVan.Tracks.TrackTypes.Playlist, _
                 garraVan.Tracks.TrackTypes.Library
                ShowMsgBox("You cannot fade an entire playlist or library.", MsgBoxStyle.Exclamation, "Error")
                ' Playlist and Library are refused. The combo is moved back to its first entry,
                ' but the refused type was already written to the track at the top of this
                ' handler.
                SetSelectedIndex(TypeComboBox, 0)
                SetEnabled(OriginalStreamTitleCheck, False)
            Case garraVan.Tracks.TrackTypes.LibraryFolder, _
                 garraVan.Tracks.TrackTypes.PlaylistFolder
                SetEnabled(CueButton, False)
                SetEnabled(SaveButton2, False)
                SetEnabled(ReloadButton, False)
                SetReadOnly(PathTextBox, True)
                SetTextBoxBackColor(PathTextBox, GetControlLightColor())
                SetEnabled(BrowseButton, True)
                SetVisible(CheckButton, False)
                SetEnabled(PrecisionCheckBox, True)
                SetEnabled(OriginalStreamTitleCheck, False)
            ' Any remaining type, such as a plain file track, is the only case that enables the
            ' save, reload and cue buttons.
            Case Else
                SetEnabled(SaveButton2, True)
                SetEnabled(ReloadButton, True)
                SetEnabled(CueButton, True)
                SetReadOnly(PathTextBox, True)
                SetTextBoxBackColor(PathTextBox, GetControlLightColor())
                SetEnabled(BrowseButton, True)
                SetVisible(CheckButton, False)
                SetEnabled(PrecisionCheckBox, True)
                SetEnabled(OriginalStreamTitleCheck, False)
        End Select
    End Sub

    Private Sub FilterTrackNumberKey(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' The typed character goes to TrapKey as the text of its ASCII code. A True result marks
        ' the key as handled, and WinForms then drops the character from the box. The other
        ' numeric key filters use the same call.
        SetKeyHandled(e, TrapKey(ConvertToString(GetAsciiCode(GetKeyChar(e)))))
    End Sub

    Private Sub FilterDiscNumberKey(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        SetKeyHandled(e, TrapKey(ConvertToString(GetAsciiCode(GetKeyChar(e)))))
    End Sub

    Private Sub FilterYearKey(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        SetKeyHandled(e, TrapKey(ConvertToString(GetAsciiCode(GetKeyChar(e)))))
    End Sub

    Private Sub RefreshTitleLabel(ByVal sender As Object, ByVal e As System.EventArgs)

        SetLabelText(_playingLabel, GetTextBoxText(ArtistTextBox))

    End Sub

    Private Sub RefreshArtistLabel(ByVal sender As Object, ByVal e As System.EventArgs)
        SetLabelText(_artistLabel, GetTextBoxText(TitleTextBox))
    End Sub

    Private Sub FilterBpmKey(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        SetKeyHandled(e, TrapKey(ConvertToString(GetAsciiCode(GetKeyChar(e)))))
    End Sub

    Private Sub FilterTrackTotalKey(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        SetKeyHandled(e, TrapKey(ConvertToString(GetAsciiCode(GetKeyChar(e)))))
    End Sub

    Private Sub OpenTrackDetailsDialog(ByVal sender As Object, _
          ByVal e As System.EventArgs)
        ' Playback stops before the dialog opens, and the dialog is only shown for a track with a
        ' path that is neither a stream nor a CD track.
        StopPlayer(CurrentTrackPlayer)

        If GetPath(CurrentTrackPlayer.TrackData) IsNot Nothing Then
            If GetTrackType(CurrentTrackPlayer.TrackData) <> garraVan.Tracks.TrackTypes.StreamTrack And _
               GetTrackType(CurrentTrackPlayer.TrackData) <> garraVan.Tracks.TrackTypes.CDTrack Then
                ' The dialog gets this player and this form, is shown modally, and is disposed
                ' once it closes.
                Dim detailsForm As New MainForm(Nothing)
                detailsForm.ActivePlayer = CurrentTrackPlayer
                detailsForm.Timeline = Me
                ShowFormDialog(detailsForm, Me)
                detailsForm.Dispose()
            End If
        End If
    End Sub

    Private Sub BrowseForMediaFile(ByVal sender As Object, _
           ByVal e As System.EventArgs)
        'Handle the browse button on the track information box

        Dim folderDialog As System.Windows.Forms.FolderBrowserDialog
        Dim fileDialog As System.Windows.Forms.OpenFileDialog
        Dim trackType As garraVan.Tracks.TrackTypes = _
           GetTrackType(CurrentTrackPlayer.TrackData)

        'Browse for a file or a folder
        If (trackType = garraVan.Tracks.TrackTypes.LibraryFolder OrElse _
            trackType = garraVan.Tracks.TrackTypes.PlaylistFolder) Then
            folderDialog = FolderBrowserDialog
            ' The dialog starts in the track's own folder if its path is an existing directory,
            ' and otherwise in the last used folder if that still exists.
            If DirectoryExists(GetPath(CurrentTrackPlayer.TrackData)) Then
                SetSelectedPath(folderDialog, GetPath(CurrentTrackPlayer.TrackData))
            ElseIf DirectoryExists(garraVan.Vars.LastUsedPath) Then
                SetSelectedPath(folderDialog, garraVan.Vars.LastUsedPath)
            End If
            folderDialog = Nothing

            ' Cancelling leaves the path, the track data and LastUsedPath unchanged.
            If (ShowCommonDialog(FolderBrowserDialog) <> DialogResult.OK) Then Exit Sub

            garraVan.Vars.LastUsedPath = GetSelectedPath(FolderBrowserDialog)
            SetSettingItem("File Specified", "Do you want to change the file?", _
                "", GetSelectedPath(FolderBrowserDialog))
            SetTextBoxText(PathTextBox, GetSelectedPath(FolderBrowserDialog))
            SetPath(CurrentTrackPlayer.TrackData, GetSelectedPath(FolderBrowserDialog))
            ' PopulateFields runs after the new path is stored on the track, so it refreshes the
            ' fields from the new location.
            PopulateFields()
            Exit Sub
        End If

        'Browse for a file to change information on a track
        fileDialog = _openFileDialog
        ' A file track's path is normally a file, so DirectoryExists is false for it. For example,
        ' a track path ending in song.mp3 fails this test, and the dialog opens in LastUsedPath.
        If DirectoryExists(GetPath(CurrentTrackPlayer.TrackData)) Then
            SetInitialDirectory(fileDialog, GetPath(CurrentTrackPlayer.TrackData))
        ElseIf DirectoryExists(garraVan.Vars.LastUsedPath) Then
            SetInitialDirectory(fileDialog, garraVan.Vars.LastUsedPath)
        End If
        fileDialog = Nothing

        ' The filter is built from a label, the play formats list and an all files entry.
        SetFileFilter(_openFileDialog, JoinStrings("Select Audio Files:", _
                     garraVan.Vars.PlayFormats, _
                     "All files|*.*"))

        If (ShowCommonDialog(_openFileDialog) <> DialogResult.OK) Then Exit Sub

        ' Only the folder of the chosen file is kept as LastUsedPath, while the full file path
        ' goes to the text box and the track.
        garraVan.Vars.LastUsedPath = GetDirectoryName(GetFileName(_openFileDialog))
        SetSettingItem("", "", "", GetDirectoryName(GetFileName(_openFileDialog)))
        SetTextBoxText(PathTextBox, GetFileName(_openFileDialog))
        SetPath(CurrentTrackPlayer.TrackData, GetFileName(_openFileDialog))
        PopulateFields()
    End Sub

    Private Sub RefreshSoundCardSettings(ByVal sender As Object, _
            ByVal e As System.EventArgs)

        ' If playback fails, the player is freed and its card is recreated as the SectionSC type,
        ' then play is tried once more. The second result is not checked.
        If (Not PlayTrack(CurrentTrackPlayer, True, -1L)) Then
            FreeTrackPlayer(CurrentTrackPlayer)
            CreateCard(CurrentTrackPlayer, garraVan.SoundCard.CardTypes.SectionSC, False, False)
            PlayTrack(CurrentTrackPlayer, True, -1L)
        End If
    End Sub

    Private Sub ShiftTrackPosition(ByVal sender As Object, _
          ByVal e As System.EventArgs)

        'Advance track
        If (IsTrackPlaying(CurrentTrackPlayer)) Then
            ' The jump is measured from the track's stored B position, not from where playback
            ' currently is, so repeated clicks land on the same spot. Nothing happens while the
            ' track is not playing.
            SetTrackPosition(CurrentTrackPlayer, GetBPosition(CurrentTrackPlayer.TrackData) + 500000)
        End If
    End Sub


    Private Sub ReloadTrackData(ByVal sender As Object, _
        ByVal e As System.EventArgs)
        ' Reloading only stops the player. It does not re-read any fields.
        StopPlayer(CurrentTrackPlayer)
    End Sub

    Private Sub OnFormClosingCleanup(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.FormClosingEventArgs)
        Try
            ' The current picture is disposed before the box is cleared to release its image
            ' resources. Any error here is swallowed, and the Finally disposes the picture box
            ' either way.
            Dim currentImage As Image = GetImage(AlbumArtPictureBox)
            If (currentImage IsNot Nothing) Then
                currentImage.Dispose()
            End If

            SetPictureImage(AlbumArtPictureBox, Nothing)
            SetControlBackColor(AlbumArtPictureBox, Color.Empty)
            InvalidateControl(AlbumArtPictureBox)
        Catch ex As Exception
        Finally
            DisposeComponent(AlbumArtPictureBox)
        End Try

        ' The BASS device is set back to the item number of the SectionSC card from the sound card
        ' list before the player is disposed.
        SetBassDevice(GetSoundCardItem(garraVan.Vars.sound_cards, _
            garraVan.SoundCard.CardTypes.SectionSC).itemno)

        DisposePlayer(CurrentTrackPlayer)
    End Sub

    Private Sub SaveTrackFormData(ByVal sender As Object, _
          ByVal e As System.EventArgs)
        ' Path, title and comments are copied from the form into the track data. Other fields are
        ' not written here.
        SetPath(CurrentTrackPlayer.TrackData, GetTextBoxText(PathTextBox))
        SetTitle(CurrentTrackPlayer.TrackData, GetTextBoxText(TitleTextBox))

        SetComments(CurrentTrackPlayer.TrackData, GetRichTextBoxText(CommentsBox))

        ' When the track's song id is zero, the fields are filled again through PopulateFields.
        If GetSongId(CurrentTrackPlayer.TrackData) = 0 Then
            PopulateFields()
        End If
    End Sub

    Public Function UpdateDatabaseRows() As Boolean


        Dim eventsData As DataSet
        Dim rowCount As Integer
        Dim rowIndex As Integer


        ' The combo is emptied first, so each call replaces the list rather than appending to it.
        ClearItems(GetItems(SweepersComboBox))

        Dim client As garraVan.MysqlClass = CreateMysqlClient()
        eventsData = CreateDataSet()
        Dim query As String = ""
        ' The row count returned by the query sets the loop bounds. A count of 3 adds rows 0 to 2
        ' of the first table, and a count of zero or less adds nothing.
        rowCount = RunMysqlQuery(client, query, eventsData)

        If (rowCount > 0) Then
            For rowIndex = 0 To rowCount - 1
                AddItem(GetItems(SweepersComboBox), CreateTableData( _
                    ObjectToInteger(GetDataRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(eventsData), 0)), rowIndex), "")), _
                    ObjectToText(GetDataRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(eventsData), 0)), rowIndex), ""))))
            Next
        End If

        ' The dataset is released once its rows have been copied into TableData items.
        DisposeMarshalComponent(eventsData)

        ' The first table is selected only when at least one row was loaded. The function returns
        ' False on every path.
        If (GetItemCount(GetItems(SweepersComboBox)) > 0) Then
            SetSelectedIndex(SweepersComboBox, 0)
        End If
        Return False
    End Function

    Private Function InsertTableRecords(ByVal tableId As Integer) As Boolean
        Dim rowIndex As Integer
        ' The list box is cleared before loading, so it only holds the rows of the table passed
        ' in.
        ClearListItems(GetListBoxItems(SweepersListBox))

        Dim client As garraVan.MysqlClass = CreateMysqlClient()
        Dim recordsData As DataSet = CreateDataSet()
        ' The query text is built around the table id.
        Dim query As String = JoinStrings("", ConvertToString(tableId), "")
        Dim rowCount As Integer = _
            RunMysqlQuery(client, query, recordsData)



        If (rowCount > 0) Then
            For rowIndex = 0 To rowCount - 1
                ' Each row becomes a TableData item whose id is parsed from the ArtistsName column
                ' and whose text joins the Title and ArtistsText columns.
                AddListItem(GetListBoxItems(SweepersListBox), CreateTableData(ParseInteger( _
                    ObjectToString(GetDataRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(recordsData), 0)), rowIndex), "ArtistsName"))), _
                    JoinStrings(ObjectToString(GetDataRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(recordsData), 0)), rowIndex), "Title")), _
                        "", _
                        ObjectToString(GetDataRowValue(GetDataRowAt(GetDataRows(GetDataTableAt(GetDataTables(recordsData), 0)), rowIndex), "ArtistsText")))))
            Next
        End If

        DisposeMarshalComponent(recordsData)

        Return False
    End Function

    Private Sub OnSaveTableClicked(ByVal sender As Object, _
          ByVal e As System.EventArgs)

        ' The selected combo item is cast to TableData, and its TableID chooses which rows fill
        ' SweepersListBox.
        InsertTableRecords(CType(GetSelectedItem(SweepersComboBox), garraVan.Utils.TableData).TableID)


    End Sub

    Private Sub ProcessTableItems(ByVal sender As Object, _
        ByVal e As System.EventArgs)

        Dim enumerator As IEnumerator = Nothing

        If (GetSelectedCount(GetSelectedItems(SweepersListBox)) > 0) Then

            Dim item As garraVan.Utils.TableData

            Try
                ' Every selected item is appended to the active list. An item already in the
                ' active list is added again.
                enumerator = GetSelectedEnumerator(GetSelectedItems(SweepersListBox))

                While (MoveEnumeratorNext(enumerator))
                    item = CType(GetEnumeratorCurrent(enumerator), garraVan.Utils.TableData)
                    AddListItem(GetListBoxItems(ActiveSweepersListBox), item)
                End While

            Finally
                ' The enumerator is disposed in the Finally when it implements IDisposable, even
                ' if adding an item throws.
                If (TypeOf enumerator Is IDisposable) Then
                    DisposeResource(TryCast(enumerator, IDisposable))
                End If
            End Try
        End If
    End Sub

    Private Sub RemoveAllListItems(ByVal sender As Object, _
        ByVal e As System.EventArgs)

        Dim index As Integer

        If (GetSelectedCount(GetSelectedItems(ActiveSweepersListBox)) > 0) Then

            ' Selected items are removed from last to first, because each removal shrinks the
            ' selected collection. With two items selected, index 1 goes first, then index 0.
            For index = GetSelectedCount(GetSelectedItems(ActiveSweepersListBox)) - 1 To 0 Step -1
                RemoveListItem(GetListBoxItems(ActiveSweepersListBox), GetSelectedItemAt(GetSelectedItems(ActiveSweepersListBox), index))
            Next index
        End If
    End Sub

    Private Sub AddItemsToList(ByVal sender As Object, _
       ByVal e As System.EventArgs)

        If (GetSelectedCount(GetSelectedItems(SweepersListBox)) > 0) Then
            ' Only the list box's SelectedItem is copied, so with several rows selected just one
            ' is added.
            AddListItem(GetListBoxItems(ActiveSweepersListBox), GetListBoxSelectedItem(SweepersListBox))
        End If
    End Sub

    Private Sub ClearListItems(ByVal sender As Object, _
       ByVal e As System.EventArgs)

        If (GetSelectedCount(GetSelectedItems(ActiveSweepersListBox)) > 0) Then
            ' Only the item at SelectedIndex is removed, even when several are selected.
            RemoveListItemAt(GetListBoxItems(ActiveSweepersListBox), GetListBoxSelectedIndex(ActiveSweepersListBox))
        End If
    End Sub

    Private Sub BrowseForAudioFile(ByVal sender As Object, _
     ByVal e As System.Windows.Forms.MouseEventArgs)
        ' The shared dialog is filtered and set to require an existing file. The chosen file goes
        ' to ImportMediaFile, and the dialog is disposed afterwards whether or not one was picked.
        Dim dialog As OpenFileDialog = _openFileDialog
        SetFileFilter(dialog, "Add Track")
        SetCheckFileExists(dialog, True)

        If (ShowCommonDialog(_openFileDialog) = DialogResult.OK) Then
            ImportMediaFile(GetFileName(_openFileDialog))
        End If

        DisposeComponent(_openFileDialog)
    End Sub

    Private Sub BrowseForArtworkFile(ByVal sender As Object, _
        ByVal e As System.EventArgs)

        ' Same steps as BrowseForAudioFile, with the same filter, and the chosen file is also
        ' passed to ImportMediaFile.
        Dim dialog As OpenFileDialog = _openFileDialog
        SetFileFilter(dialog, "Add Track")
        SetCheckFileExists(dialog, True)

        If (ShowCommonDialog(_openFileDialog) = DialogResult.OK) Then
            ImportMediaFile(GetFileName(_openFileDialog))
        End If

        DisposeComponent(_openFileDialog)
    End Sub

    Private Sub ImportMediaFile(ByVal sourceFile As String)

        Dim artworkName As String
        Dim artworkPath As String


        Try
            ' The old picture is disposed and the box cleared before the new one is copied. A
            ' failure here is ignored so the import still goes ahead.
            GetImage(AlbumArtPictureBox)?.Dispose()
            SetPictureImage(AlbumArtPictureBox, Nothing)
            SetControlBackColor(AlbumArtPictureBox, Color.Empty)
            InvalidateControl(AlbumArtPictureBox)
        Catch ex As Exception
        End Try

        Try
            ' If the artwork folder cannot be created, a message is shown but the import carries
            ' on. The copy below then fails, and the existence check stops the import.
            If (Not DirectoryExists(garraVan.Vars.ArtworkPath)) Then
                CreateDirectoryInfo(garraVan.Vars.ArtworkPath)
            End If
        Catch ex As Exception
            ShowMsgBox(ConcatStrings("There was an error creating the cache directory. Please specify a different location in the options screen.", GetNewLine()), MsgBoxStyle.Exclamation, "Error")
        End Try

        ' The cached file is named after the track, not after the picture. A track path ending in
        ' song.mp3 and a picture named cover.jpg give song joined with the picture's extension.
        artworkName = ConcatStrings(GetFileNameNoExtension(GetPath(CurrentTrackPlayer.TrackData)), GetFileExtension(sourceFile))
        artworkPath = CombinePath(garraVan.Vars.ArtworkPath, artworkName)

        Try
            ' A copy error is shown to the user instead of being raised.
            CopyFile(sourceFile, artworkPath, True)
        Catch ex As Exception
            ShowMsgBox(GetExceptionMessage(ex), MsgBoxStyle.OkOnly, Nothing)
        End Try


        ' If the copied file is not in the cache, the track and the picture box are left
        ' unchanged.
        If (Not FileExists(artworkPath)) Then Exit Sub

        ' Only the file name is stored on the track and shown in the text box. The image itself is
        ' loaded from the full cache path.
        SetAlbumArt(CurrentTrackPlayer.TrackData, artworkName)

        'Loading from the cache directory 
        SetTextBoxText(AlbumArtTextBox, artworkName)
        SetPictureImage(AlbumArtPictureBox, LoadBitmapFromFile(artworkPath))

    End Sub

    Private Sub RefreshStatusLabel()

        ' The status label shows the remaining-time text for the current player.
        SetLabelText(_statusLabel, GetRemainingString(CurrentTrackPlayer))
    End Sub

End Class
