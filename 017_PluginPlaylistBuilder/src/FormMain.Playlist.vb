' Keeps an editable playlist grid (dtPlayList) in step with the xPlaylist list of TrackPlayer
' objects, which is the real data: every handler that changes xPlaylist then calls
' RefreshPlaylist, which rebuilds all grid rows from it. Mouse and drag handlers move tracks in
' from the search grid or within the playlist, open editors, and pick a row's sweeper or
' voice-track overlay. The Start, Intro and End buttons then write a placement code (-10, -20 or
' -30) into that overlay. Shared form state links the steps: overType and overID carry the picked
' overlay, LastRow drives scrolling after a refresh, MouseIsDown gates drag effects, and CuePlayer
' holds the preview player. Toolbar handlers cover new, open, save, M3U and HTML export, import,
' reload, delete, shuffle and clear.
Imports System.ComponentModel
Imports Un4seen.Bass
Imports Un4seen.Bass.AddOn.Cd
Imports Un4seen.Bass.AddOn.Enc
Imports Un4seen.Bass.AddOn.EncOpus
Imports Un4seen.Bass.AddOn.Mix
Imports Un4seen.Bass.Misc
Imports garraVan

Partial Public Class FormMain
    Inherits Form

#Region "Playlist"

    ''' <summary>
    ''' Rebuilds the grid from xPlaylist and also rebuilds QueuedID (comma-separated track IDs) and
    ''' QueueArtist (quoted artists of Music tracks only). With IDs 5 and 9 and artists A (Music)
    ''' and B (Sweeper), the result is QueuedID "5,9" and QueueArtist "'A'", after QueryFix has been
    ''' applied to A.
    ''' </summary>
    Private Sub RefreshPlaylist()
        dtPlayList.Rows.Clear()
        ' The overlay selection is cleared on every refresh because overID is a row index that may
        ' point at a different track once rows have moved. After any Start/Intro/End change, the
        ' user must therefore pick the overlay again.
        QueuedID = ""
        QueueArtist = ""
        overType = Tracks.TrackTypes.Music
        overID = -1
        lbSelOver.Text = "--"
        butStart.Enabled = False
        butIntro.Enabled = False
        butEnd.Enabled = False
        If xPlaylist.Count > 0 Then
            For i = 0 To xPlaylist.Count - 1
                'Check if CuePoints have to be created
                GenerateCuePoints(i)
                Dim SwTransition, VtTransition As String
                ' Turns the stored sweeper placement code into display text: -30 End, -20 Intro,
                ' -10 Start, and any other value blank. These are the same codes that ButStart,
                ' ButIntro and ButEnd write.
                Select Case xPlaylist(i).TrackData.SwPlay
                    Case -30
                        SwTransition = Lang.GetString(PluginFileName, "txtEnd", "")
                    Case -20
                        SwTransition = Lang.GetString(PluginFileName, "txtIntro", "")
                    Case -10
                        SwTransition = Lang.GetString(PluginFileName, "txtStart", "")
                    Case Else
                        SwTransition = ""
                End Select
                Select Case xPlaylist(i).TrackData.VtPlay
                    Case -30
                        VtTransition = Lang.GetString(PluginFileName, "txtEnd", "")
                    Case -20
                        VtTransition = Lang.GetString(PluginFileName, "txtIntro", "")
                    Case -10
                        VtTransition = Lang.GetString(PluginFileName, "txtStart", "")
                    Case Else
                        VtTransition = ""
                End Select
                ' Column layout: 0 is the position, 1 is a start-time placeholder that
                ' CalculateDuration overwrites, then artist, title, intro, duration, sweeper name,
                ' sweeper placement, VT name, VT placement, and 10 is an empty edit column.
                ' Duration is CueNext minus CueStart, so a track with CueStart 2 and CueNext 182
                ' shows 180.
                dtPlayList.Rows.Add({CStr(i + 1), CStr(i + 1), xPlaylist(i).TrackData.Artist, xPlaylist(i).TrackData.Title,
                                         garraVan.Utils.FixThisTimespan(xPlaylist(i).TrackData.CueIntro, "HHMMSS"),
                                         garraVan.Utils.FixThisTimespan(xPlaylist(i).TrackData.CueNext - xPlaylist(i).TrackData.CueStart, "HHMMSS"),
                                         xPlaylist(i).TrackData.SwName, SwTransition, xPlaylist(i).TrackData.VtName, VtTransition, Nothing})
                ' Only the position cell is tinted, using the colour the host returns for the
                ' track type.
                dtPlayList.Rows(dtPlayList.Rows.Count - 1).Cells(0).Style.BackColor =
                    Color.FromArgb(MyHost.GetTypeColor(xPlaylist(i).TrackData.TrackType))
                SwTransition = Nothing
                VtTransition = Nothing
                ' Each ID is followed by a comma; the trailing comma is removed after the loop.
                QueuedID &= xPlaylist(i).TrackData.ID.ToString & ","
                If xPlaylist(i).TrackData.TrackType = Tracks.TrackTypes.Music Then QueueArtist &= "'" & garraVan.Utils.QueryFix(xPlaylist(i).TrackData.Artist) & "',"
            Next
            ' Both guards matter for QueueArtist, which stays empty when the playlist holds no
            ' Music tracks.
            If Not String.IsNullOrEmpty(QueuedID) Then QueuedID = QueuedID.Remove(QueuedID.Length - 1, 1)
            If Not String.IsNullOrEmpty(QueueArtist) Then QueueArtist = QueueArtist.Remove(QueueArtist.Length - 1, 1)
            ' Has to run after all rows exist, because it writes into each grid row by index.
            CalculateDuration()
            Try
                ' LastRow is set by the add and remove handlers before they refresh. The view
                ' scrolls to the row after it if that row exists, otherwise to LastRow itself; a
                ' LastRow of 0 or below means no scrolling. Any failure while setting the scroll
                ' index is ignored.
                If LastRow > 0 Then
                    If (LastRow + 1) < dtPlayList.Rows.Count Then
                        dtPlayList.FirstDisplayedScrollingRowIndex = LastRow + 1
                    Else
                        dtPlayList.FirstDisplayedScrollingRowIndex = LastRow
                    End If
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Column 1 holds each row's offset from the playlist start, i.e. the sum of the durations of
    ''' all earlier rows. With durations 180 and 200, row 0 shows 0, row 1 shows 180 and the total
    ''' is 380. This assumes the grid has exactly one row per xPlaylist entry.
    ''' </summary>
    Private Sub CalculateDuration()
        Try
            PlTime = 0
            For r As Integer = 0 To xPlaylist.Count - 1
                dtPlayList.Rows(r).Cells(1).Value = garraVan.Utils.FixThisTimespan(PlTime, "HHMMSS")
                PlTime += (xPlaylist(r).TrackData.CueNext - xPlaylist(r).TrackData.CueStart)
            Next
            lbStatus.Text = "TOTAL: " & garraVan.Utils.FixThisTimespan(PlTime, "HHMMSS")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The copy/move effect is granted only while MouseIsDown is set; otherwise the effect stays at
    ''' its default and the drop is refused.
    ''' </summary>
    Private Sub PlayList_DragOver(sender As Object, e As DragEventArgs) Handles dtSearch.DragOver, dtPlayList.DragOver
        If MouseIsDown Then e.Effect = DragDropEffects.All
    End Sub

    ''' <summary>
    ''' The drag payload is a file-drop list of strings plus a text tag. With "SEARCH" the strings
    ''' are track IDs that are loaded and inserted; with "PLAYLIST" they are playlist row indexes to
    ''' move. A drop onto no row (hit-test -1) appends. Exceptions are swallowed, and the grid is
    ''' always refreshed afterwards.
    ''' </summary>
    Private Sub PlayListDragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles dtPlayList.DragDrop
        Dim clientPoint As Point = dtPlayList.PointToClient(New Point(e.X, e.Y))
        ' The file-drop list is used only to carry string IDs or indexes, as set by
        ' SetFileDropList in PlayListMouseDown.
        Dim DropArray As String() = CType(e.Data.GetData("FileDrop", True), String())
        Dim oTrack As New TrackPlayer
        Dim overRow As Integer = dtPlayList.HitTest(clientPoint.X, clientPoint.Y).RowIndex
        Try
            If e.Data.GetDataPresent("UnicodeText") Then
                Dim mType As String = e.Data.GetData("UnicodeText", True).ToString
                If mType = "SEARCH" Then
                    ' Each item is inserted at the same index, so several dropped items end up in
                    ' reverse order: A then B dropped on row 3 leaves B at row 3 and A at row 4.
                    For Each oItem As String In DropArray
                        oTrack = New TrackPlayer
                        oTrack.LoadInfo(CInt(oItem), False, True)
                        If overRow >= 0 Then
                            xPlaylist.Insert(overRow, oTrack)
                        Else
                            xPlaylist.Add(oTrack)
                        End If
                    Next

                ElseIf mType = "PLAYLIST" Then
                    ' The track is removed before it is reinserted at overRow, which shifts later
                    ' rows up. Moving row 1 onto row 4 of [0,1,2,3,4,5] gives [0,2,3,4,1,5], so
                    ' the track lands just after the one originally hovered. Targets past the
                    ' shortened end append.
                    For Each oItem As String In DropArray
                        oTrack = xPlaylist(CInt(oItem))
                        xPlaylist.RemoveAt(CInt(oItem))
                        If overRow >= xPlaylist.Count Or overRow < 0 Then
                            xPlaylist.Add(oTrack)
                        Else
                            xPlaylist.Insert(overRow, oTrack)
                        End If
                    Next
                End If
            End If
        Catch ex As Exception

        End Try
        RefreshPlaylist()
    End Sub

    ''' <summary>
    ''' Acts only when a row is already selected and the left button is down. Checks run in order:
    ''' column 0 starts a drag and exits; column 10 opens an editor; a double-click on columns 6/8
    ''' picks a new sweeper/VT; a double-click on columns 7/9 picks that overlay for the
    ''' Start/Intro/End buttons.
    ''' </summary>
    Private Sub PlayListMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dtPlayList.MouseDown
        If dtPlayList.SelectedRows.Count > 0 Then
            If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
                MouseIsDown = True
                lbSelOver.Text = "--"
                butStart.Enabled = False
                butIntro.Enabled = False
                butEnd.Enabled = False
                ' DoDragDrop blocks until the drop ends, so DropList can be cleared straight
                ' after. Exit Sub keeps the same click from also running the column actions below.
                ' The "PLAYLIST" text tells PlayListDragDrop to treat the item as a row index.
                If dtPlayList.HitTest(e.X, e.Y).ColumnIndex = 0 Then
                    Dim overRow As Integer = dtPlayList.HitTest(e.X, e.Y).RowIndex
                    If overRow <> -1 Then
                        DropList = New Specialized.StringCollection From {overRow.ToString}
                        Dim dataObj As New DataObject
                        dataObj.SetFileDropList(DropList)
                        dataObj.SetText("PLAYLIST")
                        If Not dataObj Is Nothing Then dtPlayList.DoDragDrop(dataObj, DragDropEffects.Copy)
                        DropList = Nothing
                        Exit Sub
                    End If
                End If
                ' Uses the selected row rather than the clicked one. The types in the first Case
                ' do nothing, internet streams get a duration dialog with their current Duration,
                ' and every other type goes to the host's track editor along with the row index.
                If dtPlayList.HitTest(e.X, e.Y).ColumnIndex = 10 Then
                    Select Case xPlaylist(dtPlayList.SelectedRows(0).Index).TrackData.TrackType
                        Case Tracks.TrackTypes.Voiceover, Tracks.TrackTypes.VDF, Tracks.TrackTypes.FileByDate, Tracks.TrackTypes.NewestFromFolder, Tracks.TrackTypes.Podcast, Tracks.TrackTypes.PlaylistEvent
                        Case Tracks.TrackTypes.InternetStream
                            If xPlaylist(dtPlayList.SelectedRows(0).Index).TrackData.TrackType = Tracks.TrackTypes.InternetStream Then
                                Dim oDuration As New FormDuration(Me, dtPlayList.SelectedRows(0).Index,
                                                                  xPlaylist(dtPlayList.SelectedRows(0).Index).TrackData.Duration)
                                oDuration.Show()
                            End If
                        Case Else
                            MyHost.ShowTrackEditor(xPlaylist(dtPlayList.SelectedRows(0).Index), PluginName, dtPlayList.SelectedRows(0).Index)
                    End Select
                End If
                ' The double-click actions below act on the selected row for columns 6 and 8, but
                ' on the hit-tested row for columns 7 and 9.
                If e.Clicks = 2 Then
                    If dtPlayList.HitTest(e.X, e.Y).ColumnIndex = 6 Then
                        'Sweeper intro
                        lbSelOver.Text = "--"
                        butStart.Enabled = False
                        butIntro.Enabled = False
                        butEnd.Enabled = False
                        If xPlaylist(dtPlayList.SelectedRows(0).Index).TrackData.TrackType = Tracks.TrackTypes.Music Then
                            ' TargetType records which overlay the host's tracks window is
                            ' choosing for (2 for sweeper). The window also gets the track's
                            ' CueIntro and the row index. Only Music tracks can receive an overlay
                            ' this way.
                            TargetType = 2
                            MyHost.ShowTracksWindow(PluginName, 2, xPlaylist(dtPlayList.SelectedRows(0).Index).TrackData.CueIntro, dtPlayList.SelectedRows(0).Index)
                        End If
                    End If
                    If dtPlayList.HitTest(e.X, e.Y).ColumnIndex = 8 Then
                        'VTIntro
                        lbSelOver.Text = "--"
                        butStart.Enabled = False
                        butIntro.Enabled = False
                        butEnd.Enabled = False
                        If xPlaylist(dtPlayList.SelectedRows(0).Index).TrackData.TrackType = Tracks.TrackTypes.Music Then
                            ' Same as the sweeper case above, but with target 3 for the voice
                            ' track.
                            TargetType = 3
                            MyHost.ShowTracksWindow(PluginName, 3, xPlaylist(dtPlayList.SelectedRows(0).Index).TrackData.CueIntro, dtPlayList.SelectedRows(0).Index)
                        End If
                    End If
                    If dtPlayList.HitTest(e.X, e.Y).ColumnIndex = 7 Then
                        'SW
                        If xPlaylist(dtPlayList.SelectedRows(0).Index).TrackData.TrackType <> Tracks.TrackTypes.PlaylistEvent Then
                            Dim overRow As Integer = dtPlayList.HitTest(e.X, e.Y).RowIndex
                            ' An overlay can be picked only if the row has a sweeper assigned
                            ' (SwID > 0). Start and End are then always enabled, while Intro is
                            ' enabled only when the track has a CueIntro above 0.
                            If xPlaylist(overRow).TrackData.SwID > 0 Then
                                overType = Tracks.TrackTypes.Sweeper
                                overID = overRow
                                lbSelOver.Text = "SW"
                                If xPlaylist(overRow).TrackData.CueIntro > 0 Then
                                    butStart.Enabled = True
                                    butIntro.Enabled = True
                                    butEnd.Enabled = True
                                Else
                                    butStart.Enabled = True
                                    butIntro.Enabled = False
                                    butEnd.Enabled = True
                                End If
                            Else
                                lbSelOver.Text = "--"
                                butStart.Enabled = False
                                butIntro.Enabled = False
                                butEnd.Enabled = False
                            End If
                        End If
                    End If
                    If dtPlayList.HitTest(e.X, e.Y).ColumnIndex = 9 Then
                        'VT
                        If xPlaylist(dtPlayList.SelectedRows(0).Index).TrackData.TrackType <> Tracks.TrackTypes.PlaylistEvent Then
                            Dim overRow As Integer = dtPlayList.HitTest(e.X, e.Y).RowIndex
                            ' Voice-track counterpart of the sweeper selection, keyed on VtID > 0.
                            If xPlaylist(overRow).TrackData.VtID > 0 Then
                                overType = Tracks.TrackTypes.Voiceover
                                overID = overRow
                                lbSelOver.Text = "VT"
                                If xPlaylist(overRow).TrackData.CueIntro > 0 Then
                                    butStart.Enabled = True
                                    butIntro.Enabled = True
                                    butEnd.Enabled = True
                                Else
                                    butStart.Enabled = True
                                    butIntro.Enabled = False
                                    butEnd.Enabled = True
                                End If
                            Else
                                lbSelOver.Text = "--"
                                butStart.Enabled = False
                                butIntro.Enabled = False
                                butEnd.Enabled = False
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Refuses to start while IsGenerating is set; Exit Function then returns the Boolean default,
    ''' False. plDuration is passed scaled by 60, so 60 becomes 3600. True is returned once
    ''' GeneratePlaylist has returned.
    ''' </summary>
    Friend Function LoadRotationID(ByVal rotID As Integer, plDuration As Double, Position As Integer) As Boolean
        If IsGenerating Then
            MsgBox("Currently the program is creating a playlist based on the selected rotation, please wait to complete the task.", MsgBoxStyle.Information)
            Exit Function
        End If
        LbStatusPlaylist.Text = "Generating playlist, please wait..."
        GeneratePlaylist(rotID, plDuration * 60, Position)
        Return True
    End Function

    Private Sub ButStop_Click(sender As Object, e As EventArgs) Handles butStop.Click
        ' CuePlayer is the single preview player shared by Play, Stop and FFD.
        CuePlayer.Dispose()
    End Sub

    Private Sub ButPlay_Click(sender As Object, e As EventArgs) Handles butPlay.Click
        ' Any previous preview is disposed first so only one plays at a time; this step runs even
        ' when nothing is selected. Column 4 of the search grid holds the track ID, and playback
        ' goes to the Monitor sound card.
        CuePlayer.Dispose()
        If dtSearch.Rows.Count > 0 And dtSearch.SelectedRows.Count > 0 Then
            CuePlayer = New TrackPlayer
            CuePlayer.LoadInfo(CInt(dtSearch.Rows(dtSearch.SelectedRows(0).Index).Cells(4).Value.ToString), False, True)
            CuePlayer.Create(SoundCards.Monitor, False, True)
            CuePlayer.Play(True, -1)
        End If
    End Sub

    Private Sub ButFFD_Click(sender As Object, e As EventArgs) Handles butFFD.Click
        ' Skips ahead in the current CuePlayer, but only while a search row is selected.
        If dtSearch.Rows.Count > 0 And dtSearch.SelectedRows.Count > 0 Then CuePlayer.ForwardTenSeconds()
    End Sub

    Private Sub ButCancel_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub ButRemove_Click(sender As Object, e As EventArgs) Handles butRemoveTrack.Click

        If dtPlayList.SelectedRows.Count > 0 Then
            If MsgBox(Lang.GetString(PluginFileName, "DeleteFromPlaylistConfirmation", ""), MsgBoxStyle.OkCancel,
                      Lang.GetString(PluginFileName, "WarningTitle", "")) = MsgBoxResult.Ok Then
                ' Indexes are removed from highest to lowest so each removal leaves the smaller
                ' indexes valid. With rows 2 and 5 selected, 5 goes first; removing 2 first would
                ' shift the old row 5 down to index 4.
                Dim selIndexes As New List(Of Integer)
                For x As Integer = 0 To dtPlayList.SelectedRows.Count - 1
                    selIndexes.Add(dtPlayList.SelectedRows(x).Index)
                Next
                selIndexes.Sort()
                selIndexes.Reverse()
                For Each selIndex As Integer In selIndexes
                    xPlaylist.RemoveAt(selIndex)
                Next
                ' Uses the grid's count from before the removal, so the refresh scrolls near the
                ' end. A scroll index that is now out of range is caught in RefreshPlaylist.
                LastRow = dtPlayList.Rows.Count - 1
                RefreshPlaylist()
            End If
        End If
    End Sub

    Private Sub ButAdd_Click(sender As Object, e As EventArgs) Handles butAddTrack.Click, tsAddToPlaylist.Click
        ' Appends each selected search row whose column 4 (the track ID) is numeric; other rows
        ' are skipped.
        If dtSearch.Rows.Count > 0 AndAlso dtSearch.SelectedRows.Count > 0 Then
            For i As Integer = 0 To dtSearch.SelectedRows.Count - 1
                If IsNumeric(dtSearch.SelectedRows(i).Cells(4).Value.ToString) Then
                    Dim oTrack As New TrackPlayer
                    oTrack.LoadInfo(CInt(dtSearch.SelectedRows(i).Cells(4).Value.ToString), False, True)
                    xPlaylist.Add(oTrack)
                End If
            Next
            ' LastRow is the old last row, so the refresh scrolls to LastRow+1, the first added
            ' track. With 10 rows, LastRow is 9 and the view starts at row 10.
            LastRow = dtPlayList.Rows.Count - 1
            RefreshPlaylist()
        End If
    End Sub

    Private Sub ButStart_Click(sender As Object, e As EventArgs) Handles butStart.Click
        ' Writes code -10 to the sweeper or voice-track placement of row overID, depending on
        ' which overlay was picked in PlayListMouseDown. The range check guards against an overID
        ' left over from a shorter playlist.
        Select Case overType
            Case Tracks.TrackTypes.Sweeper
                If overID > -1 And overID < xPlaylist.Count Then
                    xPlaylist(overID).TrackData.SwPlay = -10
                    RefreshPlaylist()
                End If
            Case Tracks.TrackTypes.Voiceover
                If overID > -1 And overID < xPlaylist.Count Then
                    xPlaylist(overID).TrackData.VtPlay = -10
                    RefreshPlaylist()
                End If
        End Select
    End Sub

    Private Sub ButIntro_Click(sender As Object, e As EventArgs) Handles butIntro.Click
        ' Same as ButStart_Click with code -20. The button is enabled only when the track has an
        ' intro cue.
        Select Case overType
            Case Tracks.TrackTypes.Sweeper
                If overID > -1 And overID < xPlaylist.Count Then
                    xPlaylist(overID).TrackData.SwPlay = -20
                    RefreshPlaylist()
                End If
            Case Tracks.TrackTypes.Voiceover
                If overID > -1 And overID < xPlaylist.Count Then
                    xPlaylist(overID).TrackData.VtPlay = -20
                    RefreshPlaylist()
                End If
        End Select
    End Sub

    Private Sub ButEnd_Click(sender As Object, e As EventArgs) Handles butEnd.Click
        ' Same as ButStart_Click with code -30.
        Select Case overType
            Case Tracks.TrackTypes.Sweeper
                If overID > -1 And overID < xPlaylist.Count Then
                    xPlaylist(overID).TrackData.SwPlay = -30
                    RefreshPlaylist()
                End If
            Case Tracks.TrackTypes.Voiceover
                If overID > -1 And overID < xPlaylist.Count Then
                    xPlaylist(overID).TrackData.VtPlay = -30
                    RefreshPlaylist()
                End If
        End Select
    End Sub

    Private Sub ButRecord_Click(sender As Object, e As EventArgs) Handles butRecord.Click
        Dim NewForm As New FormRecorder
        NewForm.ShowDialog()
    End Sub

#End Region

#Region "Toolbar"

    Private Sub TsNewPlaylist_Click(sender As Object, e As EventArgs) Handles tsNewPlaylist.Click
        ' Nothing happens on an empty playlist, not even a name reset. When confirmed, the
        ' playlist is cleared and renamed through the SetPlaylistName property.
        If xPlaylist.Count > 0 Then
            If MsgBox(Lang.GetString(PluginFileName, "txNewPlaylist", ""), MsgBoxStyle.OkCancel, "DorneLio") = MsgBoxResult.Ok Then
                xPlaylist.Clear()
                SetPlaylistName(True) = "New Playlist"
                RefreshPlaylist()
            End If
        End If
    End Sub

    Private Sub TsOpenPlaylist_Click(sender As Object, e As EventArgs) Handles tsOpenPlaylist.Click
        ' Loading is left to FormOpen, which receives this form.
        Dim oForm As New FormOpen(Me)
        oForm.ShowDialog()
    End Sub

    Private Sub TsSavePlaylist_Click(sender As Object, e As EventArgs) Handles tsSavePlaylist.Click
        ' FormSave receives both this form and the current xPlaylist.
        Dim oForm As New FormSave(Me, xPlaylist)
        oForm.ShowDialog()
    End Sub

    Private Sub TsSaveExternal_Click(sender As Object, e As EventArgs)
        ' Exports the M3U file only when the playlist has tracks; otherwise shows a localized
        ' message.
        If xPlaylist.Count > 0 Then
            SaveFileDialog1.Filter = "m3u Playlist (*.m3u)|*.m3u|All files (*.*)|*.*"
            If SaveFileDialog1.ShowDialog = DialogResult.OK Then
                Playlist.SaveM3UPlaylist(SaveFileDialog1.FileName, xPlaylist)
            End If
        Else
            MsgBox(Lang.GetString(PluginFileName, "txPlaylistEmptyMsg", ""), MsgBoxStyle.Exclamation, "DorneLio")
        End If
    End Sub

    Private Sub TsExit_Click(sender As Object, e As EventArgs) Handles tsExit.Click
        Me.Close()
    End Sub

    Private Sub TsImportFile_Click(sender As Object, e As EventArgs) Handles tsImportFile.Click
        ' Both import actions need the user's "File or Folder Import" ACL entry before the host
        ' dialog opens.
        If Vars.currentUser.ACLExists("Main", "File or Folder Import", True) Then MyHost.ShowTrackDetails(New TrackPlayer, False, -1)
    End Sub

    Private Sub TsImportFolder_Click(sender As Object, e As EventArgs) Handles tsImportFolder.Click
        If Vars.currentUser.ACLExists("Main", "File or Folder Import", True) Then MyHost.ShowImportFolder()
    End Sub

    Private Sub TsTempEdit_Click(sender As Object, e As EventArgs) Handles tsTempEdit.Click
        ' Uses the same type dispatch as a click on column 10 in PlayListMouseDown.
        If dtPlayList.SelectedRows.Count > 0 Then
            Select Case xPlaylist(dtPlayList.SelectedRows(0).Index).TrackData.TrackType
                Case Tracks.TrackTypes.Voiceover, Tracks.TrackTypes.VDF, Tracks.TrackTypes.FileByDate, Tracks.TrackTypes.NewestFromFolder, Tracks.TrackTypes.Podcast, Tracks.TrackTypes.PlaylistEvent
                Case Tracks.TrackTypes.InternetStream
                    If xPlaylist(dtPlayList.SelectedRows(0).Index).TrackData.TrackType = Tracks.TrackTypes.InternetStream Then
                        Dim oDuration As New FormDuration(Me, dtPlayList.SelectedRows(0).Index,
                                                          xPlaylist(dtPlayList.SelectedRows(0).Index).TrackData.Duration)
                        oDuration.Show()
                    End If
                Case Else
                    MyHost.ShowTrackEditor(xPlaylist(dtPlayList.SelectedRows(0).Index), PluginName, dtPlayList.SelectedRows(0).Index)
            End Select
        End If
    End Sub

    Private Sub TsReload_Click(sender As Object, e As EventArgs) Handles tsReload.Click
        ' Reloads the track's data by ID into a new TrackPlayer, carrying over the sweeper and
        ' voice-track assignment (ID, name, placement code) so those choices survive. The
        ' SetTrackData property puts the new player at the same index, and the old one is freed
        ' only after that. Playlist events are skipped.
        If dtPlayList.SelectedRows.Count > 0 Then
            If xPlaylist(dtPlayList.SelectedRows(0).Index).TrackData.TrackType <> Tracks.TrackTypes.PlaylistEvent Then
                Dim oldTrack As TrackPlayer = xPlaylist(dtPlayList.SelectedRows(0).Index)
                Dim newTrack As New TrackPlayer
                newTrack.LoadInfo(xPlaylist(dtPlayList.SelectedRows(0).Index).TrackData.ID, False, True)
                newTrack.TrackData.SwID = oldTrack.TrackData.SwID
                newTrack.TrackData.SwName = oldTrack.TrackData.SwName
                newTrack.TrackData.SwPlay = oldTrack.TrackData.SwPlay
                newTrack.TrackData.VtID = oldTrack.TrackData.VtID
                newTrack.TrackData.VtName = oldTrack.TrackData.VtName
                newTrack.TrackData.VtPlay = oldTrack.TrackData.VtPlay
                newTrack.TrackData.VtName = oldTrack.TrackData.VtName
                Me.SetTrackData(dtPlayList.SelectedRows(0).Index) = newTrack
                oldTrack.FreePlayer()
            End If
        End If
    End Sub

    Private Sub TsDeleteFromPlaylist_Click(sender As Object, e As EventArgs) Handles tsDeleteFromPlaylist.Click
        ' Removes only the first selected row, whereas ButRemove_Click removes every selected row.
        If dtPlayList.SelectedRows.Count > 0 Then
            If MsgBox(Lang.GetString(PluginFileName, "DeleteFromPlaylistConfirmation", ""), MsgBoxStyle.OkCancel,
                      Lang.GetString(PluginFileName, "WarningTitle", "")) = MsgBoxResult.Ok Then
                xPlaylist.RemoveAt(dtPlayList.SelectedRows(0).Index)
                RefreshPlaylist()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns Nothing when reading fails, after showing the error; ExportToHtml treats an empty or
    ''' Nothing result as a reason to stop.
    ''' </summary>
    Private Function GetFileContents(ByVal FullPath As String) As String
        Dim strContents As String = Nothing
        Try
            Dim objReader As New IO.StreamReader(FullPath)
            strContents = objReader.ReadToEnd()
            objReader.Close()
            objReader.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return strContents
    End Function

    ''' <summary>
    ''' File.Create truncates an existing file. Text is written in Encoding.Default, and the result
    ''' is True only if every step ran without an exception.
    ''' </summary>
    Private Function SaveTextToFile(ByVal strData As String, ByVal FullPath As String) As Boolean
        Dim blnReturn As Boolean = False
        Try
            Dim fs As IO.FileStream = IO.File.Create(FullPath)
            Dim s As New IO.StreamWriter(fs, System.Text.Encoding.Default)
            s.Write(strData)
            s.Close()
            s.Dispose()
            fs.Dispose()
            blnReturn = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return blnReturn
    End Function

    ''' <summary>
    ''' Builds the table from the grid's cell values rather than from xPlaylist, so the export
    ''' matches the grid, including the running start times. Only columns 0 to 9 are written; the
    ''' edit column 10 is left out. Nothing happens when the playlist is empty.
    ''' </summary>
    Private Sub ExportToHtml()
        If xPlaylist.Count > 0 Then
            Dim FileContent As String = "<div align='center'><strong>" & lbPlaylistName.Text.ToUpper & "</strong></div>" & Environment.NewLine
            FileContent &= "<br />" & Environment.NewLine
            'TABLE HEADER
            FileContent &= "<tr>" & Environment.NewLine
            FileContent &= "   <td><div align='center' class='head_style'>#</div></td>" & Environment.NewLine
            FileContent &= "   <td><div align='center' class='head_style'>Time</div></td>" & Environment.NewLine
            FileContent &= "   <td><div align='center' class='head_style'>Artist</div></td>" & Environment.NewLine
            FileContent &= "   <td><div align='center' class='head_style'>Title</div></td>" & Environment.NewLine
            FileContent &= "   <td><div align='center' class='head_style'>Intro</div></td>" & Environment.NewLine
            FileContent &= "   <td><div align='center' class='head_style'>Duration</div></td>" & Environment.NewLine
            FileContent &= "   <td><div align='center' class='head_style'>SW</div></td>" & Environment.NewLine
            FileContent &= "   <td><div align='center' class='head_style'>SW Start</div></td>" & Environment.NewLine
            FileContent &= "   <td><div align='center' class='head_style'>VT</div></td>" & Environment.NewLine
            FileContent &= "   <td><div align='center' class='head_style'>VT Start</div></td>" & Environment.NewLine
            FileContent &= "</tr>" & Environment.NewLine
            '****Playlist
            For Each oRow As DataGridViewRow In dtPlayList.Rows
                FileContent &= "<tr>" & Environment.NewLine
                FileContent &= "   <td nowrap='nowrap'>" & oRow.Cells(0).Value.ToString & "</td>" & Environment.NewLine
                FileContent &= "   <td nowrap='nowrap'>" & oRow.Cells(1).Value.ToString & "</td>" & Environment.NewLine
                FileContent &= "   <td nowrap='nowrap'>" & oRow.Cells(2).Value.ToString & "</td>" & Environment.NewLine
                FileContent &= "   <td nowrap='nowrap'>" & oRow.Cells(3).Value.ToString & "</td>" & Environment.NewLine
                FileContent &= "   <td nowrap='nowrap'>" & oRow.Cells(4).Value.ToString & "</td>" & Environment.NewLine
                FileContent &= "   <td nowrap='nowrap'>" & oRow.Cells(5).Value.ToString & "</td>" & Environment.NewLine
                FileContent &= "   <td nowrap='nowrap'>" & oRow.Cells(6).Value.ToString & "</td>" & Environment.NewLine
                FileContent &= "   <td nowrap='nowrap'>" & oRow.Cells(7).Value.ToString & "</td>" & Environment.NewLine
                FileContent &= "   <td nowrap='nowrap'>" & oRow.Cells(8).Value.ToString & "</td>" & Environment.NewLine
                FileContent &= "   <td nowrap='nowrap'>" & oRow.Cells(9).Value.ToString & "</td>" & Environment.NewLine
                FileContent &= "</tr>" & Environment.NewLine
            Next
            ' The template is read from the templates folder under the startup path, and its
            ' {tablecontent} placeholder receives the rows. If the template is missing or empty,
            ' no save dialog appears.
            Dim myHtML As String = GetFileContents(Application.StartupPath & "\templates\PlaylistTemplate.html")
            If Not String.IsNullOrEmpty(myHtML) Then
                myHtML = myHtML.Replace("{tablecontent}", FileContent)
                SaveFileDialog1.Filter = "HTML file (*.html)|*.html|All files (*.*)|*.*"
                If SaveFileDialog1.ShowDialog = DialogResult.OK Then
                    SaveTextToFile(myHtML, SaveFileDialog1.FileName)
                End If
            End If
            myHtML = Nothing
        End If
    End Sub

    Private Sub TsExportHtml_Click(sender As Object, e As EventArgs) Handles tsExportHtml.Click
        ExportToHtml()
    End Sub

    Private Sub TsAddEvent_Click(sender As Object, e As EventArgs) Handles tsAddEvent.Click
        Dim NewForm As New FormEvents(Me)
        NewForm.ShowDialog()
    End Sub

    Private Sub TsShuffle_Click(sender As Object, e As EventArgs) Handles tsShuffle.Click
        ' Both shuffle menu items run the same SufflePlaylist routine.
        SufflePlaylist()
    End Sub

    Private Sub TlShufflePlaylist_Click(sender As Object, e As EventArgs) Handles tlShufflePlaylist.Click
        SufflePlaylist()
    End Sub

    Private Sub TsClearPlaylist_Click(sender As Object, e As EventArgs) Handles tsClearPlaylist.Click
        ' Uses the same confirmation text as a new playlist, but keeps the current playlist name.
        If xPlaylist.Count > 0 Then
            If MsgBox(Lang.GetString(PluginFileName, "txNewPlaylist", ""), MsgBoxStyle.OkCancel, "DorneLio") = MsgBoxResult.Ok Then
                xPlaylist.Clear()
                RefreshPlaylist()
            End If
        End If
    End Sub

#End Region

End Class
