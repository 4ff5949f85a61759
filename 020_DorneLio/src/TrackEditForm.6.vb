Partial Public Class TrackEditForm
    Inherits Form

    ''' <summary>
    ''' Writes the combo's choice into TrackData first, then reads the type back and enables
    ''' controls to match it. Stream and podcast tracks take a path typed by hand. Folder-based and
    ''' variable-duration tracks get a read-only path that is set by browsing. All other types get
    ''' the full file toolset: cue, ID3 save and reload.
    ''' </summary>
    Private Sub ApplyTrackSettings(sender As Object, e As EventArgs)
        ' The combo index is cast straight to TrackTypes, so item order in CbsType must match the
        ' enum's numeric values; index 0 is the enum member whose value is 0.
        SetTrackType(Player.TrackData, CType(GetSelectedIndex(CbsType), garraVan.Tracks.TrackTypes))
        Select Case GetTrackType(Player.TrackData)
            Case garraVan.Tracks.TrackTypes.InternetStream, garraVan.Tracks.TrackTypes.Podcast
                SetEnabled(OriginalStreamTitleCheckBox, True)
                SetEnabled(CueButton, False)
                SetEnabled(SaveId3Button, False)
                SetEnabled(ReloadId3Button, False)
                ' The path becomes editable with a Honeydew background and BrowseButton is
                ' disabled, so for these types the path can only come from typing.
                SetReadOnly(PathBox, False)
                SetTextBackColor(PathBox, Color.Honeydew)
                SetEnabled(BrowseButton, False)
                SetVisible(CheckButton, True)
                SetEnabled(PrecisionCheckBox, False)
                FocusControl(PathBox)
                ' An empty path is flagged on the ErrorProvider as soon as the type is picked; no
                ' branch in this method clears that error again.
                If GetTextLength(PathBox) = 0 Then
                    SetControlError(ErrorProvider, PathBox, "")
                End If
            Case garraVan.Tracks.TrackTypes.VariableDuration
                SetEnabled(CueButton, False)
                SetEnabled(SaveId3Button, False)
                SetEnabled(ReloadId3Button, False)
                SetReadOnly(PathBox, True)
                SetTextBackColor(PathBox, GetControlLightColor())
                SetEnabled(BrowseButton, True)
                SetVisible(CheckButton, False)
                SetEnabled(PrecisionCheckBox, True)
                SetEnabled(OriginalStreamTitleCheckBox, False)
            ' These types are refused: the user is warned and the combo goes back to index 0, but
            ' this branch does not change the type already written to TrackData.
            Case garraVan.Tracks.TrackTypes.Request, garraVan.Tracks.TrackTypes.PlaylistEvent
                ShowMsgBox("", MsgBoxStyle.Exclamation, "")
                SetSelectedIndex(CbsType, 0)
                SetEnabled(OriginalStreamTitleCheckBox, False)
            ' Same control state as VariableDuration; BrowseAndLoadFile opens a folder browser
            ' rather than a file dialog for exactly these two types.
            Case garraVan.Tracks.TrackTypes.FileByDate, garraVan.Tracks.TrackTypes.NewestFromFolder
                SetEnabled(CueButton, False)
                SetEnabled(SaveId3Button, False)
                SetEnabled(ReloadId3Button, False)
                SetReadOnly(PathBox, True)
                SetTextBackColor(PathBox, GetControlLightColor())
                SetEnabled(BrowseButton, True)
                SetVisible(CheckButton, False)
                SetEnabled(PrecisionCheckBox, True)
                SetEnabled(OriginalStreamTitleCheckBox, False)
            Case Else
                SetEnabled(SaveId3Button, True)
                SetEnabled(ReloadId3Button, True)
                SetEnabled(CueButton, True)
                SetReadOnly(PathBox, True)
                SetTextBackColor(PathBox, GetControlLightColor())
                SetEnabled(BrowseButton, True)
                SetVisible(CheckButton, False)
                SetEnabled(PrecisionCheckBox, True)
                SetEnabled(OriginalStreamTitleCheckBox, False)
        End Select
    End Sub

    ''' <summary>
    ''' TrapKey gets the key's character code as a string, and its result becomes e.Handled, so a
    ''' True result stops the key from reaching the box; the other Filter handlers use the same
    ''' logic.
    ''' </summary>
    Private Sub FilterTitleKeyPress(sender As Object, e As KeyPressEventArgs)
        SetKeyHandled(e, TrapKey(ToStringValue(GetCharCode(GetKeyChar(e)))))
    End Sub

    Private Sub FilterArtistKeyPress(sender As Object, e As KeyPressEventArgs)
        SetKeyHandled(e, TrapKey(ToStringValue(GetCharCode(GetKeyChar(e)))))
    End Sub

    Private Sub FilterAlbumKeyPress(sender As Object, e As KeyPressEventArgs)
        SetKeyHandled(e, TrapKey(ToStringValue(GetCharCode(GetKeyChar(e)))))
    End Sub

    Private Sub RefreshInfoLabelOne(sender As Object, e As EventArgs)
        SetLabelText(_elapsedLabel, GetTextBoxText(ArtistBox))
    End Sub

    Private Sub RefreshInfoLabelTwo(sender As Object, e As EventArgs)
        SetLabelText(_durationLabel2, GetTextBoxText(TitleBox))
    End Sub

    Private Sub FilterYearKeyPress(sender As Object, e As KeyPressEventArgs)
        SetKeyHandled(e, TrapKey(ToStringValue(GetCharCode(GetKeyChar(e)))))
    End Sub

    Private Sub FilterTrackKeyPress(sender As Object, e As KeyPressEventArgs)
        SetKeyHandled(e, TrapKey(ToStringValue(GetCharCode(GetKeyChar(e)))))
    End Sub

    ''' <summary>
    ''' Preview playback is stopped before the cue editor opens, so the editor never starts while
    ''' the cue output is still playing this track.
    ''' </summary>
    Private Sub OpenTrackEditor(sender As Object, e As EventArgs)
        StopPlayer(Player)
        If GetSongPath(Player.TrackData) IsNot Nothing Then
            ' Only InternetStream and VariableDuration are excluded here; podcast and folder types
            ' pass this check, even though ApplyTrackSettings disables CueButton for them.
            If Not (GetTrackType(Player.TrackData) = garraVan.Tracks.TrackTypes.InternetStream) And Not (GetTrackType(Player.TrackData) = garraVan.Tracks.TrackTypes.VariableDuration) Then
                ' The editor receives this form's Player as the track to load and this form as its
                ' Preferences, and runs modally.
                ShowFormDialog(New CueEditorForm(Nothing) With {.TrackToLoad = Player, .Preferences = Me}, Me)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The dialog opens at the track's current path if that is an existing directory, otherwise at
    ''' LastUsedPath. For file-based types the path is a file, so e.g. D:\Music\a.mp3 fails
    ''' DirectoryExists and the dialog starts at LastUsedPath.
    ''' </summary>
    Private Sub BrowseAndLoadFile(sender As Object, e As EventArgs)
        Dim trackType As garraVan.Tracks.TrackTypes = GetTrackType(Player.TrackData)
        Select Case trackType
            Case garraVan.Tracks.TrackTypes.FileByDate, garraVan.Tracks.TrackTypes.NewestFromFolder
                If DirectoryExists(GetSongPath(Player.TrackData)) Then
                    SetSelectedPath(FolderBrowser, GetSongPath(Player.TrackData))
                ElseIf DirectoryExists(garraVan.Vars.LastUsedPath) Then
                    SetSelectedPath(FolderBrowser, garraVan.Vars.LastUsedPath)
                End If
                ' On OK the chosen folder becomes LastUsedPath, is persisted as a setting, fills
                ' PathBox and TrackData, and LoadTrackInfo reloads the track details from it.
                If ShowDialogBox(FolderBrowser) = DialogResult.OK Then
                    garraVan.Vars.LastUsedPath = GetSelectedPath(FolderBrowser)
                    SetSettingItem("", "", "", GetSelectedPath(FolderBrowser))
                    SetTextBoxText(PathBox, GetSelectedPath(FolderBrowser))
                    SetSongPath(Player.TrackData, GetSelectedPath(FolderBrowser))
                    LoadTrackInfo()
                End If
            Case Else
                If DirectoryExists(GetSongPath(Player.TrackData)) Then
                    SetInitialDirectory(_openFileDialog, GetSongPath(Player.TrackData))
                ElseIf DirectoryExists(garraVan.Vars.LastUsedPath) Then
                    SetInitialDirectory(_openFileDialog, garraVan.Vars.LastUsedPath)
                End If
                ' The filter is built around the PlayFormats list, so only files of the configured
                ' playable formats show.
                SetFileFilter(_openFileDialog, ConcatThreeStrings("", garraVan.Vars.PlayFormats, ""))
                If ShowDialogBox(_openFileDialog) = DialogResult.OK Then
                    ' The folder of the chosen file is remembered, not the file itself: picking
                    ' C:\Music\a.mp3 stores C:\Music for the next browse.
                    garraVan.Vars.LastUsedPath = GetDirName(GetFileName(_openFileDialog))
                    SetSettingItem("", "", "", GetDirName(GetFileName(_openFileDialog)))
                    SetTextBoxText(PathBox, GetFileName(_openFileDialog))
                    SetSongPath(Player.TrackData, GetFileName(_openFileDialog))
                    LoadTrackInfo()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' If playing on the cue output fails, the player is freed and rebuilt on the Cue card, and
    ''' playback is tried once more; the result of that second try is not checked.
    ''' </summary>
    Private Sub ResetPlaybackDevice(sender As Object, e As EventArgs)
        If Not PlayTrack(Player, True, -1L) Then
            FreeTrackPlayer(Player)
            CreatePlayerOnCard(Player, garraVan.SoundCard.CardTypes.Cue, False, False)
            PlayTrack(Player, True, -1L)
        End If
    End Sub

    ''' <summary>
    ''' Only while playing, jumps to the track's B position plus a fixed offset.
    ''' </summary>
    Private Sub AdvancePlaybackPosition(sender As Object, e As EventArgs)
        If IsPlaying(Player) Then
            SetPosition(Player, GetBPosition(Player.TrackData) + 500000L)
        End If
    End Sub

    Private Sub ReloadTrackData(sender As Object, e As EventArgs)
        StopPlayer(Player)
    End Sub

    ''' <summary>
    ''' The shown image is disposed before the PictureBox is cleared so its resources are released
    ''' rather than just dropped. Any error there is swallowed, and the Finally disposes the
    ''' PictureBox either way.
    ''' </summary>
    Private Sub OnFormClosingCleanup(sender As Object, e As FormClosingEventArgs)
        Try
            Dim image As Image = GetPictureImage(AlbumArtPicture)
            If image IsNot Nothing Then
                image.Dispose()
            End If
            SetPictureImage(AlbumArtPicture, Nothing)
            SetControlBackColor(AlbumArtPicture, Color.Empty)
            InvalidateControl(AlbumArtPicture)
        Catch ex As Exception
        Finally
            DisposeComponent(AlbumArtPicture)
        End Try
        ' The cue card's BASS device is made current before the player is disposed.
        SetBassDevice(GetCard(garraVan.Vars.sound_cards, garraVan.SoundCard.CardTypes.Cue).itemno)
        DisposePlayer(Player)
    End Sub

    ''' <summary>
    ''' Copies path, title and comments from the form into TrackData. When the track's ID is 0,
    ''' LoadTrackInfo runs against the new path.
    ''' </summary>
    Private Sub SaveTrackChanges(sender As Object, e As EventArgs)
        SetSongPath(Player.TrackData, GetTextBoxText(PathBox))
        SetTitle(Player.TrackData, GetTextBoxText(TitleBox))
        SetComments(Player.TrackData, GetRichTextBoxText(_commentBox))
        If GetSongId(Player.TrackData) = 0 Then
            LoadTrackInfo()
        End If
    End Sub

    ''' <summary>
    ''' Refills SweepersCombo from the query. Each row of the first table becomes a TableData built
    ''' from an integer ID and display text, and the first item is then selected. It always returns
    ''' False.
    ''' </summary>
    Public Function UpdateTrackRecords() As Boolean
        Dim ds As DataSet
        Dim rowCount As Integer
        Dim lastRow As Integer
        ClearItems(GetItems(SweepersCombo))
        Dim mysql As garraVan.MysqlClass = CreateMysqlClient()
        ds = CreateDataSet()
        Dim query As String = ""
        rowCount = RunMysqlQuery(mysql, query, ds)
        ' A count of zero or less adds nothing. A count of 3 reads rows 0, 1 and 2 of table 0.
        If rowCount > 0 Then
            lastRow = rowCount - 1
            For i As Integer = 0 To lastRow
                AddItem(GetItems(SweepersCombo), CreateTableData(ObjectToInt(GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(ds), 0)), i), "")), ObjectToText(GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(ds), 0)), i), ""))))
            Next
        End If
        DisposeMarshalComponent(ds)
        ' The selection is only set when at least one item was loaded, so an empty result leaves
        ' the combo with no selection.
        If GetItemCount(GetItems(SweepersCombo)) > 0 Then
            SetSelectedIndex(SweepersCombo, 0)
        End If
        Return False
    End Function

    ''' <summary>
    ''' Refills SweepersList with the rows for tableId. Each entry's ID is parsed from text with
    ''' ParseInteger, and its label joins two column values around a separator. It always returns
    ''' False.
    ''' </summary>
    Private Function InsertTableRecords(tableId As Integer) As Boolean
        Dim ds As DataSet
        Dim rowCount As Integer
        Dim lastRow As Integer
        ClearListItems(GetListItems(SweepersList))
        Dim mysql As garraVan.MysqlClass = CreateMysqlClient()
        ds = CreateDataSet()
        Dim query As String = ConcatThreeStrings("", ToStringValue(tableId), "")
        rowCount = RunMysqlQuery(mysql, query, ds)
        If rowCount > 0 Then
            lastRow = rowCount - 1
            For i As Integer = 0 To lastRow
                AddListItem(GetListItems(SweepersList), CreateTableData(ParseInteger(ObjectToString(GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(ds), 0)), i), ""))), ConcatThreeStrings(ObjectToString(GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(ds), 0)), i), "")), "", ObjectToString(GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(ds), 0)), i), "")))))
            Next
        End If
        DisposeMarshalComponent(ds)
        Return False
    End Function

    ''' <summary>
    ''' Relies on SweepersCombo holding only TableData items, as UpdateTrackRecords puts there.
    ''' </summary>
    Private Sub ImportTableById(sender As Object, e As EventArgs)
        InsertTableRecords(CType(GetSelectedItem(SweepersCombo), garraVan.Utils.TableData).TableID)
    End Sub

    ''' <summary>
    ''' Every selected source item is appended with no duplicate check, so adding the same sweeper
    ''' twice gives two entries in ActiveSweepersList.
    ''' </summary>
    Private Sub CopyTableEntries(sender As Object, e As EventArgs)
        If GetSelectedCount(GetSelectedItems(SweepersList)) > 0 Then
            For Each item As garraVan.Utils.TableData In GetSelectedItems(SweepersList)
                AddListItem(GetListItems(ActiveSweepersList), item)
            Next
        End If
    End Sub

    Private Sub RemoveLastEntries(sender As Object, e As EventArgs)
        If GetSelectedCount(GetSelectedItems(ActiveSweepersList)) > 0 Then
            ' Runs backwards because each removal shrinks the selected-items collection: with 3
            ' selected, indices 2, 1, 0 each still point at a selected item, whereas counting up
            ' would skip entries.
            For i As Integer = GetSelectedCount(GetSelectedItems(ActiveSweepersList)) - 1 To 0 Step -1
                RemoveListItem(GetListItems(ActiveSweepersList), GetSelectedItemAt(GetSelectedItems(ActiveSweepersList), i))
            Next
        End If
    End Sub

    Private Sub SyncTableFromSource(sender As Object, e As EventArgs)
        If GetSelectedCount(GetSelectedItems(SweepersList)) > 0 Then
            ' Unlike CopyTableEntries, only the single item returned by GetSelectedListItem is
            ' added, even when several are selected.
            AddListItem(GetListItems(ActiveSweepersList), GetSelectedListItem(SweepersList))
        End If
    End Sub

    Private Sub ClearTableEntries(sender As Object, e As EventArgs)
        If GetSelectedCount(GetSelectedItems(ActiveSweepersList)) > 0 Then
            ' Removes only the item at the selected index, not the whole multi-selection.
            RemoveListItemAt(GetListItems(ActiveSweepersList), GetSelectedListIndex(ActiveSweepersList))
        End If
    End Sub

    ''' <summary>
    ''' Mouse-click twin of BrowseArtworkFile; both require an existing file and hand it to
    ''' LoadArtwork.
    ''' </summary>
    Private Sub BrowseArtworkOnClick(sender As Object, e As MouseEventArgs)
        SetFileFilter(_openFileDialog, "")
        SetCheckFileExists(_openFileDialog, True)
        If ShowDialogBox(_openFileDialog) = DialogResult.OK Then
            LoadArtwork(GetFileName(_openFileDialog))
        End If
        DisposeComponent(_openFileDialog)
    End Sub

    Private Sub BrowseArtworkFile(sender As Object, e As EventArgs)
        SetFileFilter(_openFileDialog, "")
        SetCheckFileExists(_openFileDialog, True)
        If ShowDialogBox(_openFileDialog) = DialogResult.OK Then
            LoadArtwork(GetFileName(_openFileDialog))
        End If
        DisposeComponent(_openFileDialog)
    End Sub

    ''' <summary>
    ''' Clears the current picture, makes sure ArtworkPath exists, copies the chosen image there
    ''' under the track's file name, and shows it. If the directory cannot be created, a warning is
    ''' shown and the copy is still attempted.
    ''' </summary>
    Private Sub LoadArtwork(fileName As String)
        Try
            Dim image As Image = GetPictureImage(AlbumArtPicture)
            If image IsNot Nothing Then
                image.Dispose()
            End If
            SetPictureImage(AlbumArtPicture, Nothing)
            SetControlBackColor(AlbumArtPicture, Color.Empty)
            InvalidateControl(AlbumArtPicture)
        Catch ex As Exception
        End Try
        Try
            If Not DirectoryExists(garraVan.Vars.ArtworkPath) Then
                CreateDirectory(garraVan.Vars.ArtworkPath)
            End If
        Catch ex As Exception
            ShowMsgBox(ConcatStrings("", GetNewLine()), MsgBoxStyle.Exclamation, "")
        End Try
        ' The name is the track file's base name plus the image's extension: track
        ' D:\Music\Song.mp3 with art C:\pic.jpg gives Song.jpg. A later image for the same track
        ' overwrites it because the copy is told to overwrite.
        Dim artName As String = ConcatStrings(GetFileNameNoExt(GetSongPath(Player.TrackData)), GetFileExtension(fileName))
        Dim destPath As String = CombinePath(garraVan.Vars.ArtworkPath, artName)
        Try
            CopyFile(fileName, destPath, True)
        Catch ex As Exception
            ShowMsgBox(GetExceptionMessage(ex), MsgBoxStyle.OkOnly, Nothing)
        End Try
        ' Success is judged by the destination file existing after the copy attempt, not by the
        ' copy itself.
        If FileExists(destPath) Then
            ' Only the bare file name is stored on the track; the full path is rebuilt from
            ' ArtworkPath.
            SetAlbumArt(Player.TrackData, artName)
            SetTextBoxText(AlbumArtBox, artName)
            SetPictureImage(AlbumArtPicture, LoadImageFile(destPath))
        End If
    End Sub

    Private Sub RefreshSummaryLabel()
        SetLabelText(_remainingLabel, GetRemainingText(Player))
    End Sub
End Class
