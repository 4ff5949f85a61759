' Implements the form's batch-editing commands (context-menu items, change buttons, advanced
' options and find-and-replace) that act on the rows selected in the dtSearch grid. Most edits
' follow one path: check the user's "Track Edit" permission, ask for confirmation, read each
' selected row's ID cell, build an UPDATE on the songs table that also stamps date_modified with
' NOW(), and pass it to Var.MyHost.MysqlInsert. After the loop they set the shared needsUpdate
' flag and reload the grid in the mode recorded by isShowingDuplicates, so the view shows the new
' values. Dialogs for editing, details, import and categories are opened through Var.MyHost, and
' deletion, enabling and date ranges are handed to DeleteTracks, TrackState and TrackStartEndDate.
Imports garraVan
Imports System.Globalization

Partial Public Class FormTracksManager
    Inherits System.Windows.Forms.Form

    #Region "Right Click Menu"

    ''' <summary>
    ''' Opens the host's track editor for the first selected row only; with several rows selected,
    ''' the rest are ignored.
    ''' </summary>
    Private Sub EditCUEToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditCUEToolStripMenuItem.Click
        If dtSearch.SelectedRows.Count > 0 Then

            Dim NewSong As New TrackPlayer
            ' The ID is read from the cell whose column is named after Tracks.TrackFields.ID,
            ' converted to text and then to Integer, so a non-numeric cell makes CInt throw before
            ' anything loads.
            NewSong.LoadInfo(CInt(dtSearch.Rows(dtSearch.SelectedRows(0).Index).Cells(Tracks.TrackFields.ID.ToString).Value.ToString), False, True)

            ' Streams, jingles, sweepers, voiceovers and playlist events are not opened in the
            ' editor; their player is disposed at once so the loaded track is not left open.
            Select Case NewSong.TrackData.TrackType
                Case Tracks.TrackTypes.InternetStream, Tracks.TrackTypes.Jingle, Tracks.TrackTypes.Sweeper, Tracks.TrackTypes.Voiceover, Tracks.TrackTypes.PlaylistEvent
                    NewSong.Dispose()
                Case Else
                    ' For every other type the loaded player goes to the host editor and is not
                    ' disposed here.
                    Var.MyHost.ShowTrackEditor(NewSong, Var.PluginName, -1)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Context-menu shortcut that enables all selected tracks through TrackState.
    ''' </summary>
    Private Sub EnableToolStripMenuItemClick(sender As Object, e As EventArgs) Handles enableToolStripMenuItem.Click
        TrackState(True)
    End Sub

    Private Sub DisableToolStripMenuItemClick(sender As Object, e As EventArgs) Handles disableToolStripMenuItem.Click
        TrackState(False)
    End Sub

    Private Sub DeleteToolStripMenuItemClick(sender As Object, e As EventArgs) Handles deleteToolStripMenuItem.Click
        DeleteTracks(False)
    End Sub

    ''' <summary>
    ''' Selects every grid row by setting each row's Selected flag; an empty grid leaves the loop
    ''' with nothing to do.
    ''' </summary>
    Private Sub SelectAllToolStripMenuItemClick(sender As Object, e As EventArgs) Handles selectAllToolStripMenuItem.Click
        For z = 0 To dtSearch.Rows.Count - 1
            dtSearch.Rows(z).Selected = True
        Next
    End Sub

    ''' <summary>
    ''' Flips each row's selection, so with rows 0 and 2 selected out of four, rows 1 and 3 end up
    ''' selected.
    ''' </summary>
    Private Sub InverseSelectionToolStripMenuItemClick(sender As Object, e As EventArgs) Handles invertSelectionToolStripMenuItem2.Click
        For z = 0 To dtSearch.Rows.Count - 1
            If dtSearch.Rows(z).Selected = False Then
                dtSearch.Rows(z).Selected = True
            Else
                dtSearch.Rows(z).Selected = False
            End If
        Next
    End Sub

#End Region

#Region "The Change Buttons"


    ''' <summary>
    ''' Writes the chosen track type to every selected track; without the "Track Edit" right it
    ''' returns silently.
    ''' </summary>
    Private Sub ButChTrackType_Click(sender As Object, e As EventArgs) Handles butChTrackType.Click
        If Vars.currentUser.ACLExists("Main", "Track Edit", True) = False Then
            Exit Sub
        End If

        ' The confirmation appears before the selection is checked, so confirming with no rows
        ' selected writes nothing and skips the refresh.
        If MsgBox(Lang.GetString(Var.PluginFileName, "TypeConfirmation", ""), MsgBoxStyle.OkCancel, Lang.GetString(Var.PluginFileName, "ConfirmationTitle", "")) = MsgBoxResult.Ok Then
            If dtSearch.SelectedRows.Count > 0 Then

                For z = 0 To dtSearch.SelectedRows.Count - 1

                ' song_type receives cbTrackTypeChange.SelectedIndex itself, so the order of
                ' entries in that combo box must match the numbering of track types stored in the
                ' database; index 2 stores '2'.
                Dim SQL As String = "UPDATE `songs` SET `date_modified` = NOW(), `song_type` = '" & cbTrackTypeChange.SelectedIndex & "' WHERE `ID`='" & CInt(dtSearch.Rows(dtSearch.SelectedRows(z).Index).Cells(Tracks.TrackFields.ID.ToString).Value.ToString) & "';"
                ' Each row is sent as its own statement, so a failure partway leaves earlier rows
                ' already changed.
                Var.MyHost.MysqlInsert(SQL)

                Next
                ' Marks that track data changed, for other code in the form that reads
                ' needsUpdate.
                needsUpdate = True
                ' Reloads the grid in the current view mode: 0 reruns the normal search, 1 lists
                ' artist-and-title duplicates, 2 lists title duplicates; any other value leaves
                ' the grid as it is.
                Select Case isShowingDuplicates
                    Case 0
                        RefreshFiles()
                    Case 1
                        ShowDuplicatesArtistAndTitles()
                    Case 2
                        ShowDuplicatesTitles()
                End Select
            End If
        End If

    End Sub

    ''' <summary>
    ''' Moves every selected track to the genre picked in cbGenreChange, stamping date_modified on
    ''' each.
    ''' </summary>
    Private Sub ButGenreCh_Click(sender As Object, e As EventArgs) Handles butGenreCh.Click
        If Vars.currentUser.ACLExists("Main", "Track Edit", True) = False Then
            Exit Sub
        End If

        If MsgBox(Lang.GetString(Var.PluginFileName, "GenreConfirmation", ""), MsgBoxStyle.OkCancel, Lang.GetString(Var.PluginFileName, "ConfirmationTitle", "")) = MsgBoxResult.Ok Then
            If dtSearch.SelectedRows.Count > 0 Then
                For z = 0 To dtSearch.SelectedRows.Count - 1
                    ' The genre ID is taken from the TableID of the Utils.TableData item held by
                    ' the combo box, not from its index.
                    Dim SQL As String = "UPDATE `songs` SET `date_modified` = NOW(), `id_genre` = '" & CType(cbGenreChange.SelectedItem, Utils.TableData).TableID & "' WHERE `ID`='" & CInt(dtSearch.Rows(dtSearch.SelectedRows(z).Index).Cells(Tracks.TrackFields.ID.ToString).Value.ToString) & "';"
                    Var.MyHost.MysqlInsert(SQL)
                Next
                needsUpdate = True
                Select Case isShowingDuplicates
                    Case 0
                        RefreshFiles()
                    Case 1
                        ShowDuplicatesArtistAndTitles()
                    Case 2
                        ShowDuplicatesTitles()
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Repopulates the subcategory combo box from the newly chosen category, so the two lists stay
    ''' in step.
    ''' </summary>
    Private Sub CbCategoryChange_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbCategoryChange.SelectedIndexChanged
        Categories.PopulateSubCatList(CType(cbCategoryChange.SelectedItem, Utils.TableData).TableID, cbSubcategoryChange, False)
        ' Preselects the first subcategory, because ButCategoryCh_Click reads SelectedItem
        ' directly.
        If cbSubcategoryChange.Items.Count > 0 Then cbSubcategoryChange.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Moves every selected track into the subcategory chosen in cbSubcategoryChange; only
    ''' id_subcat is written, the category follows from that subcategory.
    ''' </summary>
    Private Sub ButCategoryCh_Click(sender As Object, e As EventArgs) Handles butCategoryCh.Click
        If Vars.currentUser.ACLExists("Main", "Track Edit", True) = False Then
            Exit Sub
        End If

        If MsgBox(Lang.GetString(Var.PluginFileName, "MoveConfirmation", ""), MsgBoxStyle.OkCancel, Lang.GetString(Var.PluginFileName, "ConfirmationTitle", "")) = MsgBoxResult.Ok Then
            If dtSearch.SelectedRows.Count > 0 Then
                For z = 0 To dtSearch.SelectedRows.Count - 1

                    ' Here both the subcategory ID and the track ID go into the statement
                    ' unquoted, as plain integers.
                    Dim SQL As String = "UPDATE `songs` SET `date_modified` = NOW(), `id_subcat` = " & CType(cbSubcategoryChange.SelectedItem, Utils.TableData).TableID & " WHERE `ID`=" & CInt(dtSearch.Rows(dtSearch.SelectedRows(z).Index).Cells(Tracks.TrackFields.ID.ToString).Value.ToString) & ";"
                    Var.MyHost.MysqlInsert(SQL)

                Next
                needsUpdate = True
                Select Case isShowingDuplicates
                    Case 0
                        RefreshFiles()
                    Case 1
                        ShowDuplicatesArtistAndTitles()
                    Case 2
                        ShowDuplicatesTitles()
                End Select
            End If
        End If
    End Sub

    #End Region

#Region "The Advanced Options"

    ''' <summary>
    ''' Index 0 of cbTrackState enables the selected tracks; any other index, including -1 for no
    ''' choice, disables them.
    ''' </summary>
    Private Sub ButTrackState_Click(sender As Object, e As EventArgs) Handles butTrackState.Click
        If cbTrackState.SelectedIndex = 0 Then
            TrackState(True)
        Else
            TrackState(False)
        End If
    End Sub

    Private Sub ButChangeStartEndDate_Click(sender As Object, e As EventArgs) Handles ButChangeStartEndDate.Click
        ' CDate parses the pickers' text with the current culture; text that is not a valid date
        ' raises an InvalidCastException before TrackStartEndDate runs.
        TrackStartEndDate(CDate(dpStart.Text), CDate(dpEnd.Text))
    End Sub

    ''' <summary>
    ''' Importing a single file opens the host's track details dialog with an empty TrackPlayer,
    ''' gated by the "File or Folder Import" right.
    ''' </summary>
    Private Sub ButImportFile_Click(sender As Object, e As EventArgs) Handles butImportFile.Click
        If Vars.currentUser.ACLExists("Main", "File or Folder Import", True) Then
            Var.MyHost.ShowTrackDetails(New TrackPlayer, False, -1)
        End If
    End Sub

    Private Sub ButImportFolder_Click(sender As Object, e As EventArgs) Handles butImportFolder.Click
        If Vars.currentUser.ACLExists("Main", "File or Folder Import", True) Then
            ' Folder import is left entirely to the host's dialog under the same import right.
            Var.MyHost.ShowImportFolder()
        End If
    End Sub

    Private Sub ButCategories_Click(sender As Object, e As EventArgs) Handles butCategories.Click
        If Vars.currentUser.ACLExists("Main", "Create or Modify Categories", True) Then
            Var.MyHost.ShowCategoriesEditor()
        End If
    End Sub

    ''' <summary>
    ''' Removes the selected tracks from the library only; the False flag keeps the files on disk.
    ''' </summary>
    Private Sub DeleteSelectedTracksToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteSelectedTracksToolStripMenuItem.Click
        DeleteTracks(False)
    End Sub

    ''' <summary>
    ''' The True flag asks DeleteTracks to remove the files from the drive as well.
    ''' </summary>
    Private Sub DeleteFromDriveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteFromDriveToolStripMenuItem.Click
        DeleteTracks(True)
    End Sub

    Private Sub DeleteSelectedTracksFromDriveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteSelectedTracksFromDriveToolStripMenuItem.Click
        DeleteTracks(True)
    End Sub

#End Region

#Region "The Find and Replace Options"

    ''' <summary>
    ''' Rewrites artist and title of every selected track in one of three letter cases chosen by
    ''' cbTitleOperations.
    ''' </summary>
    Private Sub ButRename_Click(sender As Object, e As EventArgs) Handles butRename.Click

        If Vars.currentUser.ACLExists("Main", "Track Edit", True) = False Then
            Exit Sub
        End If

        Dim SQL As String
        Dim z As Integer

        ' Index 0 is title case, index 1 lowercase, and any other index, including -1 with nothing
        ' chosen, uppercase.
        Select Case cbTitleOperations.SelectedIndex
            Case 0 'The First Letter Of Each Word
                If dtSearch.SelectedRows.Count > 0 Then
                    For z = 0 To dtSearch.SelectedRows.Count - 1
                        SQL = "UPDATE `songs` "
                        ' StrConv with vbProperCase capitalises the first letter of each word and
                        ' lowers the rest, so "the BEATLES" becomes "The Beatles"; the text passes
                        ' through Utils.QueryFix before it is placed between quotes.
                        SQL &= "SET `date_modified` = NOW(), `artist` = '" & Utils.QueryFix(StrConv(dtSearch.Rows(dtSearch.SelectedRows(z).Index).Cells(Tracks.TrackFields.Artist.ToString).Value.ToString, vbProperCase)) & "', "
                        SQL &= "`title` = '" & Utils.QueryFix(StrConv(dtSearch.Rows(dtSearch.SelectedRows(z).Index).Cells(Tracks.TrackFields.Title.ToString).Value.ToString, vbProperCase)) & "' "
                        ' Only the integer ID identifies the row, so a duplicate artist and title
                        ' elsewhere is untouched.
                        SQL &= "WHERE `ID`=" & CInt(dtSearch.Rows(dtSearch.SelectedRows(z).Index).Cells(Tracks.TrackFields.ID.ToString).Value.ToString) & ";"
                        Var.MyHost.MysqlInsert(SQL)
                    Next
                    needsUpdate = True
                    Select Case isShowingDuplicates
                        Case 0
                            RefreshFiles()
                        Case 1
                            ShowDuplicatesArtistAndTitles()
                        Case 2
                            ShowDuplicatesTitles()
                    End Select
                End If


            Case 1 'Lowercase
                If dtSearch.SelectedRows.Count > 0 Then
                    For z = 0 To dtSearch.SelectedRows.Count - 1
                        SQL = "UPDATE `songs` "
                        ' Lowercase conversion turns "AC Title" into "ac title"; artist and title
                        ' are always rewritten together, even if only one changes.
                        SQL &= "SET `date_modified` = NOW(), `artist` = '" & Utils.QueryFix(StrConv(dtSearch.Rows(dtSearch.SelectedRows(z).Index).Cells(Tracks.TrackFields.Artist.ToString).Value.ToString, VbStrConv.Lowercase)) & "', "
                        SQL &= "`title` = '" & Utils.QueryFix(StrConv(dtSearch.Rows(dtSearch.SelectedRows(z).Index).Cells(Tracks.TrackFields.Title.ToString).Value.ToString, VbStrConv.Lowercase)) & "' "
                        SQL &= "WHERE `ID`=" & CInt(dtSearch.Rows(dtSearch.SelectedRows(z).Index).Cells(Tracks.TrackFields.ID.ToString).Value.ToString) & ";"
                        Var.MyHost.MysqlInsert(SQL)
                    Next
                    needsUpdate = True
                    Select Case isShowingDuplicates
                        Case 0
                            RefreshFiles()
                        Case 1
                            ShowDuplicatesArtistAndTitles()
                        Case 2
                            ShowDuplicatesTitles()
                    End Select
                End If

            Case Else
                If dtSearch.SelectedRows.Count > 0 Then
                    For z = 0 To dtSearch.SelectedRows.Count - 1
                        SQL = "UPDATE `songs` "
                        ' Uppercase conversion turns "Some Song" into "SOME SONG".
                        SQL &= "SET `date_modified` = NOW(), `artist` = '" & Utils.QueryFix(StrConv(dtSearch.Rows(dtSearch.SelectedRows(z).Index).Cells(Tracks.TrackFields.Artist.ToString).Value.ToString, vbUpperCase)) & "', "
                        SQL &= "`title` = '" & Utils.QueryFix(StrConv(dtSearch.Rows(dtSearch.SelectedRows(z).Index).Cells(Tracks.TrackFields.Title.ToString).Value.ToString, vbUpperCase)) & "' "
                        SQL &= "WHERE `ID`=" & CInt(dtSearch.Rows(dtSearch.SelectedRows(z).Index).Cells(Tracks.TrackFields.ID.ToString).Value.ToString) & ";"
                        Var.MyHost.MysqlInsert(SQL)
                    Next
                    needsUpdate = True
                    Select Case isShowingDuplicates
                        Case 0
                            RefreshFiles()
                        Case 1
                            ShowDuplicatesArtistAndTitles()
                        Case 2
                            ShowDuplicatesTitles()
                    End Select
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Replaces text in the artist and title of every selected track, using the find string in
    ''' txReplace1 and the replacement in txReplace2.
    ''' </summary>
    Private Sub ButReplace_Click(sender As Object, e As EventArgs) Handles butReplace.Click
        If Vars.currentUser.ACLExists("Main", "Track Edit", True) = False Then
            Exit Sub
        End If

        ' Both boxes must contain text, so a match cannot be replaced by nothing; an empty find
        ' box or empty replacement box makes the click do nothing.
        If txReplace1.Text.Length > 0 AndAlso txReplace2.Text.Length > 0 Then
            If dtSearch.SelectedRows.Count > 0 Then
                For z = 0 To dtSearch.SelectedRows.Count - 1
                    Dim tmpArtist As String = dtSearch.Rows(dtSearch.SelectedRows(z).Index).Cells(Tracks.TrackFields.Artist.ToString).Value.ToString
                    Dim tmpTitle As String = dtSearch.Rows(dtSearch.SelectedRows(z).Index).Cells(Tracks.TrackFields.Title.ToString).Value.ToString
                    Dim SQL As String = "UPDATE `songs` "
                    ' String.Replace matches case-sensitively and replaces every occurrence, so
                    ' finding "feat." in "A feat. B feat. C" with "ft." gives "A ft. B ft. C",
                    ' while "Feat." is left alone.
                    SQL &= "SET `date_modified` = NOW(), `artist` = '" & Utils.QueryFix(tmpArtist.Replace(txReplace1.Text, txReplace2.Text)) & "', "
                    SQL &= "`title` = '" & Utils.QueryFix(tmpTitle.Replace(txReplace1.Text, txReplace2.Text)) & "' "
                    ' Every selected row is written even when neither field contained the search
                    ' text, which still refreshes its date_modified.
                    SQL &= "WHERE `ID`=" & CInt(dtSearch.Rows(dtSearch.SelectedRows(z).Index).Cells(Tracks.TrackFields.ID.ToString).Value.ToString) & ";"
                    Var.MyHost.MysqlInsert(SQL)
                Next
                needsUpdate = True
                Select Case isShowingDuplicates
                    Case 0
                        RefreshFiles()
                    Case 1
                        ShowDuplicatesArtistAndTitles()
                    Case 2
                        ShowDuplicatesTitles()
                End Select
                ' The boxes are cleared only after a run over a selection; with no rows selected
                ' the typed text stays.
                txReplace1.Clear()
                txReplace2.Clear()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets the play count of every track in the subcategory chosen in the filter combo box
    ''' cbSubcategory, not only the selected rows.
    ''' </summary>
    Private Sub ResetPlaycountForSubcategoryToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ResetPlaycountForSubcategoryToolStripMenuItem1.Click
        If Vars.currentUser.ACLExists("Main", "Track Edit", True) = False Then
            Exit Sub
        End If

        If dtSearch.SelectedRows.Count > 0 Then
            ' Only a positive TableID proceeds, so a filter entry with ID 0 or less never triggers
            ' the reset.
            If CType(cbSubcategory.SelectedItem, Utils.TableData).TableID > 0 Then
                If MsgBox(Lang.GetString(Var.PluginFileName, "ResetConfirmation", "Do you really want to reset the play count?"), MsgBoxStyle.OkCancel, Lang.GetString(Var.PluginFileName, "ConfirmationTitle", "")) = MsgBoxResult.Ok Then
                    For z As Integer = 0 To dtSearch.SelectedRows.Count - 1
                        ' The statement does not depend on z, so the same subcategory-wide update
                        ' runs once per selected row; with three rows selected it runs three
                        ' times, with the same outcome as once.
                        Dim tmpSQL As String = "UPDATE `songs` SET `date_modified` = NOW(), `count_played` = '0' WHERE `id_subcat` = " & CType(cbSubcategory.SelectedItem, Utils.TableData).TableID & ";"
                        Var.MyHost.MysqlInsert(tmpSQL)
                    Next
                    needsUpdate = True
                    Select Case isShowingDuplicates
                        Case 0
                            RefreshFiles()
                        Case 1
                            ShowDuplicatesArtistAndTitles()
                        Case 2
                            ShowDuplicatesTitles()
                    End Select
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets priority (the weight column) to Vars.DefaultTrackPriority for all tracks in the
    ''' filtered subcategory, gated by the same selection, ID and confirmation checks as the
    ''' play-count reset.
    ''' </summary>
    Private Sub ResetPriorityForSubcategoryToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ResetPriorityForSubcategoryToolStripMenuItem1.Click
        If Vars.currentUser.ACLExists("Main", "Track Edit", True) = False Then
            Exit Sub
        End If

        If dtSearch.SelectedRows.Count > 0 Then
            If CType(cbSubcategory.SelectedItem, Utils.TableData).TableID > 0 Then
                If MsgBox(Lang.GetString(Var.PluginFileName, "ResetConfirmation", "Do you really want to reset the priority?"), MsgBoxStyle.OkCancel, Lang.GetString(Var.PluginFileName, "ConfirmationTitle", "")) = MsgBoxResult.Ok Then
                    For z As Integer = 0 To dtSearch.SelectedRows.Count - 1
                        ' InvariantCulture keeps the number's format independent of the user's
                        ' locale, so a fractional priority is written with a period rather than a
                        ' comma.
                        Dim tmpSQL As String = "UPDATE `songs` SET `date_modified` = NOW(), `weight` = '" & Vars.DefaultTrackPriority.ToString(CultureInfo.InvariantCulture) & "' WHERE `id_subcat` = " & CType(cbSubcategory.SelectedItem, Utils.TableData).TableID & ";"
                        Var.MyHost.MysqlInsert(tmpSQL)
                    Next
                    needsUpdate = True
                    Select Case isShowingDuplicates
                        Case 0
                            RefreshFiles()
                        Case 1
                            ShowDuplicatesArtistAndTitles()
                        Case 2
                            ShowDuplicatesTitles()
                    End Select
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets the play count of all tracks in the genre chosen in the cbGenre filter; the selection
    ''' only gates the action and sets how many times the identical statement runs.
    ''' </summary>
    Private Sub ResetPlaycountForGenreToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ResetPlaycountForGenreToolStripMenuItem.Click
        If Vars.currentUser.ACLExists("Main", "Track Edit", True) = False Then
            Exit Sub
        End If

        If dtSearch.SelectedRows.Count > 0 Then
            If CType(cbGenre.SelectedItem, Utils.TableData).TableID > 0 Then
                If MsgBox(Lang.GetString(Var.PluginFileName, "ResetConfirmation", "Do you really want to reset the play count?"), MsgBoxStyle.OkCancel, Lang.GetString(Var.PluginFileName, "ConfirmationTitle", "")) = MsgBoxResult.Ok Then
                    For z As Integer = 0 To dtSearch.SelectedRows.Count - 1
                        ' Unlike the subcategory variant, the filter comes from cbGenre and
                        ' matches on id_genre.
                        Dim tmpSQL As String = "UPDATE `songs` SET `date_modified` = NOW(), `count_played` = '0' WHERE `id_genre` = " & CType(cbGenre.SelectedItem, Utils.TableData).TableID & ";"
                        Var.MyHost.MysqlInsert(tmpSQL)
                    Next
                    needsUpdate = True
                    Select Case isShowingDuplicates
                        Case 0
                            RefreshFiles()
                        Case 1
                            ShowDuplicatesArtistAndTitles()
                        Case 2
                            ShowDuplicatesTitles()
                    End Select
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the weight of every track in the filtered genre back to Vars.DefaultTrackPriority.
    ''' </summary>
    Private Sub ResetPriorityForGenreToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ResetPriorityForGenreToolStripMenuItem.Click
        If Vars.currentUser.ACLExists("Main", "Track Edit", True) = False Then
            Exit Sub
        End If

        If dtSearch.SelectedRows.Count > 0 Then
            If CType(cbGenre.SelectedItem, Utils.TableData).TableID > 0 Then
                If MsgBox(Lang.GetString(Var.PluginFileName, "ResetConfirmation", "Do you really want to reset the priority?"), MsgBoxStyle.OkCancel, Lang.GetString(Var.PluginFileName, "ConfirmationTitle", "")) = MsgBoxResult.Ok Then
                    For z As Integer = 0 To dtSearch.SelectedRows.Count - 1
                        Dim tmpSQL As String = "UPDATE `songs` SET `date_modified` = NOW(), `weight` = '" & Vars.DefaultTrackPriority.ToString(CultureInfo.InvariantCulture) & "' WHERE `id_genre` = " & CType(cbGenre.SelectedItem, Utils.TableData).TableID & ";"
                        Var.MyHost.MysqlInsert(tmpSQL)
                    Next
                    needsUpdate = True
                    Select Case isShowingDuplicates
                        Case 0
                            RefreshFiles()
                        Case 1
                            ShowDuplicatesArtistAndTitles()
                        Case 2
                            ShowDuplicatesTitles()
                    End Select
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Resets the play count only for the rows actually selected, one statement per track ID.
    ''' </summary>
    Private Sub ResetPlaycountForSelectedTracksToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ResetPlaycountForSelectedTracksToolStripMenuItem.Click
        If Vars.currentUser.ACLExists("Main", "Track Edit", True) = False Then
            Exit Sub
        End If

        If dtSearch.SelectedRows.Count > 0 Then
            If MsgBox(Lang.GetString(Var.PluginFileName, "ResetConfirmation", "Do you really want to reset the play count?"), MsgBoxStyle.OkCancel, Lang.GetString(Var.PluginFileName, "ConfirmationTitle", "")) = MsgBoxResult.Ok Then
                For z As Integer = 0 To dtSearch.SelectedRows.Count - 1
                    ' count_played is set to '0', a quoted zero, which is written as 0 to the
                    ' column.
                    Dim tmpSQL As String = "UPDATE `songs` SET `date_modified` = NOW(), `count_played` = '0' WHERE `ID` = '" & CInt(dtSearch.Rows(dtSearch.SelectedRows(z).Index).Cells(Tracks.TrackFields.ID.ToString).Value.ToString) & "';"
                    Var.MyHost.MysqlInsert(tmpSQL)
                Next
                needsUpdate = True
                Select Case isShowingDuplicates
                    Case 0
                        RefreshFiles()
                    Case 1
                        ShowDuplicatesArtistAndTitles()
                    Case 2
                        ShowDuplicatesTitles()
                End Select

            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets each selected track's weight back to the default priority, leaving other tracks in the
    ''' same subcategory or genre untouched.
    ''' </summary>
    Private Sub ResetPriorityForSelectedTracksToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ResetPriorityForSelectedTracksToolStripMenuItem.Click
        If Vars.currentUser.ACLExists("Main", "Track Edit", True) = False Then
            Exit Sub
        End If

        If dtSearch.SelectedRows.Count > 0 Then
            If MsgBox(Lang.GetString(Var.PluginFileName, "ResetConfirmation", "Do you really want to reset the priority?"), MsgBoxStyle.OkCancel, Lang.GetString(Var.PluginFileName, "ConfirmationTitle", "")) = MsgBoxResult.Ok Then
                For z As Integer = 0 To dtSearch.SelectedRows.Count - 1
                    ' The priority text is again formatted with InvariantCulture so every locale
                    ' produces the same number text in the statement.
                    Dim tmpSQL As String = "UPDATE `songs` SET `date_modified` = NOW(), `weight` = '" & Vars.DefaultTrackPriority.ToString(CultureInfo.InvariantCulture) & "' WHERE `ID` = '" & CInt(dtSearch.Rows(dtSearch.SelectedRows(z).Index).Cells(Tracks.TrackFields.ID.ToString).Value.ToString) & "';"
                    Var.MyHost.MysqlInsert(tmpSQL)
                Next
                needsUpdate = True
                Select Case isShowingDuplicates
                    Case 0
                        RefreshFiles()
                    Case 1
                        ShowDuplicatesArtistAndTitles()
                    Case 2
                        ShowDuplicatesTitles()
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Second menu entry for the categories editor, guarded by the "Create or Modify Categories"
    ''' right like butCategories.
    ''' </summary>
    Private Sub CategoriesToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CategoriesToolStripMenuItem1.Click
        If Vars.currentUser.ACLExists("Main", "Create or Modify Categories", True) Then
            Var.MyHost.ShowCategoriesEditor()
        End If
    End Sub

    ''' <summary>
    ''' Does the same as SelectAllToolStripMenuItemClick for a different menu item.
    ''' </summary>
    Private Sub SelectAllToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles SelectAllToolStripMenuItem1.Click
        For z = 0 To dtSearch.Rows.Count - 1
            dtSearch.Rows(z).Selected = True
        Next
    End Sub

    ''' <summary>
    ''' Same toggle as InverseSelectionToolStripMenuItemClick, bound to another menu item.
    ''' </summary>
    Private Sub InvertSelectionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InvertSelectionToolStripMenuItem.Click
        For z = 0 To dtSearch.Rows.Count - 1
            If dtSearch.Rows(z).Selected = False Then
                dtSearch.Rows(z).Selected = True
            Else
                dtSearch.Rows(z).Selected = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Clears the selection row by row, which makes every later batch action here do nothing until
    ''' rows are selected again.
    ''' </summary>
    Private Sub SelectNoneToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelectNoneToolStripMenuItem.Click
        For z = 0 To dtSearch.Rows.Count - 1
            dtSearch.Rows(z).Selected = False
        Next
    End Sub

#End Region

    ''' <summary>
    ''' Same as SelectNoneToolStripMenuItem_Click, for another menu item.
    ''' </summary>
    Private Sub SelectNoneToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles SelectNoneToolStripMenuItem1.Click
        For z = 0 To dtSearch.Rows.Count - 1
            dtSearch.Rows(z).Selected = False
        Next
    End Sub

    ''' <summary>
    ''' Toggles whether the first panel of SplitContainer1 is hidden, so repeated clicks alternate
    ''' between the two layouts.
    ''' </summary>
    Private Sub ButSplit_Click(sender As Object, e As EventArgs) Handles butSplit.Click
        If SplitContainer1.Panel1Collapsed Then
            SplitContainer1.Panel1Collapsed = False
        Else
            SplitContainer1.Panel1Collapsed = True
        End If
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts for the grid: Ctrl+Enter opens the track editor, Enter alone shows track
    ''' details, Delete removes the selected tracks from the library.
    ''' </summary>
    Private Sub DtSearch_KeyUp(sender As Object, e As KeyEventArgs) Handles dtSearch.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                ' Ctrl+Enter follows the same rules as EditCUEToolStripMenuItem_Click: only the
                ' first selected row, and the listed track types are disposed instead of opened.
                If e.Control Then
                    If dtSearch.SelectedRows.Count > 0 Then
                        Dim tmpAudioTrack As New TrackPlayer
                        tmpAudioTrack.LoadInfo(CInt(dtSearch.Rows(dtSearch.SelectedRows(0).Index).Cells(Tracks.TrackFields.ID.ToString).Value.ToString), False, True)

                        Select Case tmpAudioTrack.TrackData.TrackType
                            Case Tracks.TrackTypes.InternetStream, Tracks.TrackTypes.Jingle, Tracks.TrackTypes.Sweeper, Tracks.TrackTypes.Voiceover, Tracks.TrackTypes.PlaylistEvent
                                tmpAudioTrack.Dispose()
                            Case Else
                                Var.MyHost.ShowTrackEditor(tmpAudioTrack, Var.PluginName, -1)
                        End Select


                    End If
                Else
                    ' Plain Enter shows the details of the first selected row through the form's
                    ' shared CueSong player.
                    If dtSearch.SelectedRows.Count > 0 Then
                        ' The previous CueSong is disposed before a new player replaces it, so
                        ' only one details player stays loaded; CueSong must already hold a player
                        ' here.
                        CueSong.Dispose()
                        CueSong = New TrackPlayer
                        ' This path reads the cell from SelectedRows(0) directly and passes False
                        ' as the last LoadInfo argument, unlike the editor path, which passes
                        ' True.
                        CueSong.LoadInfo(CInt(dtSearch.SelectedRows(0).Cells(Tracks.TrackFields.ID.ToString).Value.ToString), False, False)
                        Var.MyHost.ShowTrackDetails(CueSong, False, -1)
                    End If
                End If
            ' Delete removes the selected tracks from the library only and never deletes files
            ' from the drive.
            Case Keys.Delete
                DeleteTracks(False)
        End Select
    End Sub

End Class
