' A user control that shows the host's main playlist in a grid and turns clicks, drags and buttons
' into changes on that playlist through Var.MyHost. The host's MainPlaylist is the source of data:
' RebuildPlaylist copies it into dtSearch rows, and the other handlers change the host list and
' then set ReloadPlaylist to redraw. The Friend write-only Boolean properties work as commands,
' where setting True runs an action or pushes a state to the host and its buttons. Some state is
' shared across calls: editType is set by a double-click in the sweeper or voice-track column and
' read later by SetTrack, and LastScroll is saved on scroll and applied after each rebuild.
Imports System.Collections.Specialized
Imports garraVan
Imports garraVan.Evritec.Forms.Controls
Public Class ControlList

    ''' <summary>
    ''' DoubleBuffered is called after InitializeComponent because dtSearch only exists once the
    ''' designer code has run.
    ''' </summary>
    Sub New()
        InitializeComponent
        ExtensionMethods.DoubleBuffered(dtSearch, True)
    End Sub

    ''' <summary>
    ''' Each button text and column header is looked up by key in the plugin's language strings,
    ''' with an empty default. This runs on Load and again whenever ReloadLanguage is set True.
    ''' </summary>
    Private Sub LoadLanguage()
        butInsert.Text = Lang.GetString(Var.PluginFileName, "butInsert", "")
        butReplace.Text = Lang.GetString(Var.PluginFileName, "butReplace", "")
        butClear.Text = Lang.GetString(Var.PluginFileName, "butClear", "")
        butInput.Text = Lang.GetString(Var.PluginFileName, "butInput", "")
        cPlay.HeaderText = Lang.GetString(Var.PluginFileName, "txtPlay", "")
        cArtist.HeaderText = Lang.GetString(Var.PluginFileName, "txtArtist", "")
        cTitle.HeaderText = Lang.GetString(Var.PluginFileName, "txtTitle", "")
        cSweeper.HeaderText = Lang.GetString(Var.PluginFileName, "txtSweeper", "")
        cVT.HeaderText = Lang.GetString(Var.PluginFileName, "txtVT", "")
        cIntro.HeaderText = Lang.GetString(Var.PluginFileName, "txtIntro", "")
        cDuration.HeaderText = Lang.GetString(Var.PluginFileName, "txtDuration", "")
        cEta.HeaderText = Lang.GetString(Var.PluginFileName, "txtEta", "")
        cDelete.HeaderText = Lang.GetString(Var.PluginFileName, "txtDelete", "")
    End Sub

    ''' <summary>
    ''' Setting False does nothing and setting True rebuilds every grid row from the host playlist.
    ''' SetTrack and the shuffle button use it after they change the list.
    ''' </summary>
    Friend WriteOnly Property ReloadPlaylist As Boolean
        Set(value As Boolean)
            If value Then
                RebuildPlaylist
            End If
        End Set
    End Property

    Friend WriteOnly Property ReloadLanguage As Boolean
        Set(value As Boolean)
            If value Then
                LoadLanguage
            End If
        End Set
    End Property

    ''' <summary>
    ''' The button selection always follows the value, but the host's MainAutoDJ is written only
    ''' when it differs, so repeated sets cause no extra writes. The text key is butAutoDJ when the
    ''' state is on and butAutoDJ2 when it is off.
    ''' </summary>
    Friend WriteOnly Property AutoDJState As Boolean
        Set(value As Boolean)
            butAutoDJ.Selected = value
            If Var.MyHost.MainAutoDJ <> value Then
                Var.MyHost.MainAutoDJ = value
            End If
            If value
                butAutoDJ.Text = Lang.GetString(Var.PluginFileName, "butAutoDJ", "")
            Else
                butAutoDJ.Text = Lang.GetString(Var.PluginFileName, "butAutoDJ2", "")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The host value is written first and then read back, so the button reflects what the host
    ''' reports. The button appears selected when assisted mode is off, and the text key is
    ''' butAssist when the mode is on and butAssist2 when it is off.
    ''' </summary>
    Friend WriteOnly Property AssistedState As Boolean
        Set(value As Boolean)
            Var.MyHost.MainAssisted = value
            butAssist.Selected = Var.MyHost.MainAssisted
            If Var.MyHost.MainAssisted Then
                butAssist.Selected = False
                butAssist.Text = Lang.GetString(Var.PluginFileName, "butAssist", "")
            Else
                butAssist.Selected = True
                butAssist.Text = Lang.GetString(Var.PluginFileName, "butAssist2", "")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as AutoDJState: the button always takes the value, and the host's UnmuteInput
    ''' is written only on a change.
    ''' </summary>
    Friend WriteOnly Property InputState As Boolean
        Set(value As Boolean)
            butInput.Selected = value
            If Var.MyHost.UnmuteInput <> value Then
                Var.MyHost.UnmuteInput = value
            End If
        End Set
    End Property

    Friend WriteOnly Property ReloadGui As Boolean
        Set(value As Boolean)
            If value Then
                LoadColorScheme
            End If
        End Set
    End Property

    ''' <summary>
    ''' Colors come from the shared scheme as ARGB integers. The grid is styled with the
    ''' one-argument overload and every button with False. Any exception is shown in a message box
    ''' instead of being raised, so a bad scheme does not stop the Load handler.
    ''' </summary>
    Private Sub LoadColorScheme()
        Try
            BackColor = Color.FromArgb(Vars.ColorScheme.MainColor)
            ForeColor = Color.FromArgb(Vars.ColorScheme.ColorMainText)
            Vars.ColorScheme.SetControlStyle(dtSearch)
            Vars.ColorScheme.SetControlStyle(butAutoDJ, False)
            Vars.ColorScheme.SetControlStyle(butAssist, False)
            Vars.ColorScheme.SetControlStyle(butInsert, False)
            Vars.ColorScheme.SetControlStyle(butReplace, False)
            Vars.ColorScheme.SetControlStyle(butClear, False)
            Vars.ColorScheme.SetControlStyle(butInput, False)
            Vars.ColorScheme.SetControlStyle(butShuffle, False)
            Vars.ColorScheme.SetControlStyle(butLoadPlayList, False)
            Vars.ColorScheme.SetControlStyle(butSavePlayList, False)
            Vars.ColorScheme.SetControlStyle(butFull, False)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Order on load: the texts are set first, then the rows are filled from the host, and then
    ''' colors are applied over the built grid.
    ''' </summary>
    Private Sub ControlListLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadLanguage
        RebuildPlaylist
        LoadColorScheme
    End Sub

    ''' <summary>
    ''' Writes a sweeper (editType 1) or voice track (editType 2) chosen elsewhere onto the track at
    ''' Position. A tID of 0 clears that slot and resets VtPlay, and any other value is handed with
    ''' Trigger to Tracks. A Position outside 0..Count-1 shows the number and returns with editType
    ''' unchanged. Afterwards the grid is rebuilt and editType set to -1, so a later call without a
    ''' new double-click changes nothing.
    ''' </summary>
    Friend Sub SetTrack(tID As Integer, Trigger As Long, Position As Integer)
        If Position < 0 Or Position > Var.MyHost.MainPlaylist.Count - 1 Then
            MsgBox(Position)
            Return
        End If
        If tID = 0 Then
            If editType = 1 Then
                Var.MyHost.MainPlaylist(Position).TrackData.SwID = 0
                Var.MyHost.MainPlaylist(Position).TrackData.SwName = Nothing
                Var.MyHost.MainPlaylist(Position).TrackData.VtPlay = 0
            End If
            If editType = 2 Then
                Var.MyHost.MainPlaylist(Position).TrackData.VtID = 0
                Var.MyHost.MainPlaylist(Position).TrackData.VtName  =Nothing
                Var.MyHost.MainPlaylist(Position).TrackData.VtPlay = 0
            End If
        Else
            If editType = 1 Then
                Tracks.GetSweeper(Var.MyHost.MainPlaylist(Position).TrackData, tID, Trigger)
            End If
            If editType = 2 Then
                Tracks.GetVoiceTrack(Var.MyHost.MainPlaylist(Position).TrackData, tID, Trigger)
            End If
        End If
        ReloadPlaylist = True
        editType = -1
    End Sub

    ''' <summary>
    ''' Running total in seconds used by UpdatePlaylistTime. It starts from the remaining time of
    ''' the current track.
    ''' </summary>
    Dim TimeToPlay As Double
    ''' <summary>
    ''' Writes each row's expected start clock time into cell 8, assuming grid row i matches
    ''' playlist item i. Example: SecRemain 12.4 with durations 180 and 200 gives now+12 s, now+192
    ''' s and now+392 s for rows 0 to 2. The loop stops if the row count changes from the snapshot
    ''' in iMax. Any exception is ignored, which quietly ends this tick's update.
    ''' </summary>
    Private Sub UpdatePlaylistTime(SecRemain As Double)
        TimeToPlay = SecRemain
        Dim iMax As Integer = dtSearch.Rows.Count -1
        Try
            For i = 0 To dtSearch.Rows.Count - 1
                dtSearch.Rows(i).Cells(8).Value = Now.AddSeconds(Math.Round(TimeToPlay, 0)).ToString("HH:mm:ss")
                TimeToPlay += Var.MyHost.MainPlaylist(i).TrackData.Duration
                If dtSearch.Rows.Count - 1 <> iMax Then
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try
        iMax = 0
    End Sub

    ''' <summary>
    ''' Rows are added with values in column order: 0 empty, 1 the one-based position, 2 artist, 3
    ''' title, 4 sweeper name, 5 voice-track name, 6 intro and 7 duration as MMSS, 8 a placeholder
    ''' ETA, 9 empty, 10 the track ID. Each row's background is the host's color for that track
    ''' type.
    ''' </summary>
    Private Sub RebuildPlaylist()
        dtSearch.Rows.Clear()
        For i = 0 To Var.MyHost.MainPlaylist.Count - 1
            dtSearch.Rows.Add(Nothing, (i +1).ToString, Var.MyHost.MainPlaylist(i).TrackData.Artist,
                              Var.MyHost.MainPlaylist(i).TrackData.Title, Var.MyHost.MainPlaylist(i).TrackData.SwName,
                              Var.MyHost.MainPlaylist(i).TrackData.VtName,
                              Utils.FixThisTimespan(Var.MyHost.MainPlaylist(i).TrackData.CueIntro, "MMSS"),
                              Utils.FixThisTimespan(Var.MyHost.MainPlaylist(i).TrackData.Duration, "MMSS"), "00:00:00", Nothing,
                              Var.MyHost.MainPlaylist(i).TrackData.ID.ToString)
            dtSearch.Rows(dtSearch.Rows.Count - 1).DefaultCellStyle.BackColor = Color.FromArgb(
                Var.MyHost.GetTypeColor(Var.MyHost.MainPlaylist(i).TrackData.TrackType))
        Next
        ' LastScroll counts rows from the end, so the same tail stays in view when rows are added.
        ' Example: with 50 rows, first row 40 saves 10; after a rebuild to 51 rows the grid
        ' scrolls to 41. A value of 0 or one not below the row count skips the restore.
        If LastScroll < dtSearch.Rows.Count And LastScroll > 0 Then
            dtSearch.FirstDisplayedScrollingRowIndex = dtSearch.Rows.Count - LastScroll
        End If
    End Sub

    ''' <summary>
    ''' 1 means a sweeper is being chosen, 2 a voice track, and -1 (set after SetTrack) none. The
    ''' initial 0 also matches neither.
    ''' </summary>
    Dim editType As Integer
    ''' <summary>
    ''' The drop row comes from a hit test and is -1 below the last row. The data holds a string
    ''' array in FileDrop format plus a text tag naming its source. PLAYLIST carries grid row
    ''' indexes from DtSearchMouseDown, while REQUEST and SEARCH carry track IDs that LoadInfo loads
    ''' into new TrackPlayer objects.
    ''' </summary>
    Private Sub DtSearchDragDrop(sender As Object, e As DragEventArgs) Handles dtSearch.DragDrop
        Dim cP As Point = dtSearch.PointToClient(New Point(e.X, e.Y))
        Dim rowMove() As String = DirectCast(e.Data.GetData("FileDrop", True), String())
        Dim tmpTrack As New TrackPlayer
        Dim allowToInsert As Integer = dtSearch.HitTest(cP.X, cP.Y).RowIndex
        If e.Data.GetDataPresent("UnicodeText") Then
            Select Case e.Data.GetData("UnicodeText", True).ToString
                Case "PLAYLIST"
                    ' Moving a row removes it first and then inserts at the target index of the
                    ' shortened list; dropping a row on itself is skipped. Example: row 2 dropped
                    ' on row 5 leaves it at index 5 of the list after removal. A negative target
                    ' or one beyond Count passes Count+1 to Add2Playlist.
                    For Each strData In rowMove
                        If CInt(strData) <> allowToInsert Then
                            tmpTrack = Var.MyHost.MainPlaylist(CInt(strData))
                            'remove track here!!
                            Var.MyHost.MainPlaylist.RemoveAt(CInt(strData))
                            Dim Length As Integer = Var.MyHost.MainPlaylist.Count
                            If allowToInsert > Length Or allowToInsert < 0 Then
                                Var.MyHost.Add2Playlist(tmpTrack,Length +1)
                            Else
                                Var.MyHost.Add2Playlist(tmpTrack, allowToInsert)
                            End If
                            tmpTrack = Nothing
                        End If
                    Next

                Case "REQUEST"
                    For Each strData In rowMove
                        ' Each dropped ID becomes a new track typed as Request, with its request
                        ' details filled in before placement.
                        tmpTrack = New TrackPlayer
                        tmpTrack.LoadInfo(CInt(strData), True, False)
                        tmpTrack.TrackData.TrackType = Tracks.TrackTypes.Request
                        Utils.GetRequestData(tmpTrack.TrackData)
                        ' Replace mode inserts at the target and then deletes target + 1, the row
                        ' the insert pushed down. Below the last row the track is appended.
                        If allowToInsert < 0 Then
                            Var.MyHost.Add2Playlist(tmpTrack, Var.MyHost.MainPlaylist.Count)
                        ElseIf butInsert.Selected Then
                            Var.MyHost.Add2Playlist(tmpTrack, allowToInsert)
                        Else
                            Var.MyHost.Add2Playlist(tmpTrack, allowToInsert)
                            Var.MyHost.DeleteFromPlaylist(allowToInsert +1)
                        End If
                        tmpTrack = Nothing
                    Next

                ' A sweeper or voiceover dropped on a row is attached to that row's track with
                ' trigger -20 instead of being added as an item. A jingle, sweeper or voiceover
                ' target leaves the handler at once, so the IDs after it in the same drop are not
                ' processed. Dropped below the rows, they are appended as items.
                Case "SEARCH"
                    For Each strData In rowMove
                        tmpTrack = New TrackPlayer
                        tmpTrack.LoadInfo(CInt(strData), True, False)
                        Select Case tmpTrack.TrackData.TrackType
                            Case Tracks.TrackTypes.Sweeper
                                If allowToInsert >= 0 Then
                                    Select Case Var.MyHost.MainPlaylist(allowToInsert).TrackData.TrackType
                                        Case Tracks.TrackTypes.Jingle, Tracks.TrackTypes.Sweeper, Tracks.TrackTypes.Voiceover
                                            Exit Sub
                                    End Select
                                    Tracks.GetSweeper(Var.MyHost.MainPlaylist(allowToInsert).TrackData, tmpTrack.TrackData.ID, -20)

                                    ' Attaching changes the row's TrackData in place, so the grid
                                    ' is rebuilt here to show the new name.
                                    RebuildPlaylist()
                                Else
                                    Var.MyHost.Add2Playlist(tmpTrack, Var.MyHost.MainPlaylist.Count)
                                End If

                            Case Tracks.TrackTypes.Voiceover
                                If allowToInsert >= 0 Then
                                    Select Case Var.MyHost.MainPlaylist(allowToInsert).TrackData.TrackType
                                        Case Tracks.TrackTypes.Jingle, Tracks.TrackTypes.Sweeper, Tracks.TrackTypes.Voiceover
                                            Exit Sub
                                    End Select
                                    Tracks.GetVoiceTrack(Var.MyHost.MainPlaylist(allowToInsert).TrackData, tmpTrack.TrackData.ID, -20)

                                    RebuildPlaylist()
                                Else
                                    Var.MyHost.Add2Playlist(tmpTrack, Var.MyHost.MainPlaylist.Count)
                                End If

                            Case Else

                                ' All other track types follow the request rules: insert at the
                                ' row when butInsert is selected, otherwise insert and delete the
                                ' pushed-down row, and append when dropped below the rows.
                                If allowToInsert >= 0 Then
                                    If butInsert.Selected Then
                                        Var.MyHost.Add2Playlist(tmpTrack, allowToInsert)
                                    Else
                                        Var.MyHost.Add2Playlist(tmpTrack, allowToInsert)
                                        Var.MyHost.DeleteFromPlaylist(allowToInsert +1)
                                    End If
                                Else
                                    Var.MyHost.Add2Playlist(tmpTrack, Var.MyHost.MainPlaylist.Count)
                                End If
                        End Select

                        tmpTrack = Nothing
                    Next

            End Select
        End If
        cP = Nothing
        rowMove = Nothing
        tmpTrack = Nothing
        allowToInsert = Nothing
    End Sub

    ''' <summary>
    ''' Every effect is allowed, so drops from any source reach DtSearchDragDrop, which then sorts
    ''' them by their text tag.
    ''' </summary>
    Private Sub DtSearchDragOver(sender As Object, e As DragEventArgs) Handles dtSearch.DragOver
        e.Effect = DragDropEffects.All
    End Sub

    ''' <summary>
    ''' Clicks outside a row are ignored, and nothing happens unless a row is selected. A
    ''' double-click opens details (columns 2 and 3), the track editor (column 6) or, on music
    ''' tracks only, the sweeper or voice-track chooser (columns 4 and 5). A single click drags from
    ''' columns 2 and 3, plays from column 0 and deletes from column 9.
    ''' </summary>
    Private Sub DtSearchMouseDown(sender As Object, e As MouseEventArgs) Handles dtSearch.MouseDown
        Dim r As Integer = dtSearch.HitTest(e.X, e.Y).RowIndex
        If r = -1 Then
            Return
        End If

        If dtSearch.SelectedRows.Count > 0 Then
            Dim c As Integer = dtSearch.HitTest(e.X, e.Y).ColumnIndex
            If e.Clicks = 2 Then
                If c = 2 Or c = 3 Then
                    Var.MyHost.ShowTrackDetails(Var.MyHost.MainPlaylist(r), True, -1)
                End If

                If c = 6 Then
                    Var.MyHost.ShowTrackEditor(Var.MyHost.MainPlaylist(r), "Playlist", -1)
                End If

                If Var.MyHost.MainPlaylist(r).TrackData.TrackType = Tracks.TrackTypes.Music Then
                    If c = 4 Then
                        ' editType is set before the window opens because SetTrack reads it to
                        ' know which slot the choice fills.
                        editType = 1
                        Var.MyHost.ShowTracksWindow(Var.PluginName, 2, Var.MyHost.MainPlaylist(r).TrackData.CueIntro, r)
                    End If
                    If c = 5 Then
                        editType = 2
                        Var.MyHost.ShowTracksWindow(Var.PluginName, 3, Var.MyHost.MainPlaylist(r).TrackData.CueIntro, r)
                    End If
                End If
            Else
                If c = 2 Or c = 3 Then
                    Dim rowindex As Integer = dtSearch.HitTest(e.X, e.Y).RowIndex
                    If rowindex <> -1 Then
                        ' The row index is packed as a one-item file drop list tagged PLAYLIST,
                        ' the format the PLAYLIST case in DtSearchDragDrop reads back.
                        Dim rowmove As New StringCollection
                        rowmove.Add(rowindex.ToString)
                        Dim rowdrag As New DataObject
                        rowdrag.SetFileDropList(rowmove)
                        rowdrag.SetText("PLAYLIST")
                        dtSearch.DoDragDrop(rowdrag, DragDropEffects.Move)
                        rowmove = Nothing
                        rowdrag = Nothing
                    End If
                    rowindex = Nothing
                End If

                If c = 0 Then
                    Var.MyHost.PlayPlaylistTrack(r, True)
                End If

                ' Deletion happens only after the user confirms with OK.
                If c = 9 Then
                    If MsgBox(Lang.GetString(Var.PluginFileName, "DeleteConfirmation", ""), MsgBoxStyle.OkCancel,
                              Lang.GetString(Var.PluginFileName, "ConfirmationTitle", "")) = MsgBoxResult.Ok Then
                        Var.MyHost.DeleteFromPlaylist(r)
                    End If
                End If
            End If
            c = Nothing
            r = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Toggles the host's full-screen flag, and the button arrow is set to match the new state.
    ''' </summary>
    Private Sub ButFullClick(sender As Object, e As EventArgs) Handles butFull.Click
        If Var.MyHost.Playlist2FullScreen Then
            Var.MyHost.Playlist2FullScreen = False
            butFull.Text = ">"
        Else
            Var.MyHost.Playlist2FullScreen = True
            butFull.Text = "<"
        End If

    End Sub

    ''' <summary>
    ''' ETAs are refreshed on each tick only while the host's queue is not empty.
    ''' </summary>
    Private Sub Timer1Tick(sender As Object, e As EventArgs) Handles timer1.Tick
        If Var.MyHost.QueueCount > 0 Then
            UpdatePlaylistTime(Var.MyHost.RemainingTime)
        End If
    End Sub

    ''' <summary>
    ''' The button's Selected value after the click becomes the new AutoDJ state.
    ''' </summary>
    Private Sub ButAutoDJClick(sender As Object, e As EventArgs) Handles butAutoDJ.Click
        AutoDJState=butAutoDJ.Selected
    End Sub

    ''' <summary>
    ''' The toggle reads the host's MainAssisted rather than the button, because AssistedState shows
    ''' the button selection inverted.
    ''' </summary>
    Private Sub ButAssistClick(sender As Object, e As EventArgs) Handles butAssist.Click
        If Var.MyHost.MainAssisted Then
            AssistedState = False
        Else
            AssistedState = True
        End If
    End Sub

    Private Sub ButClearClick(sender As Object, e As EventArgs) Handles butClear.Click
        ' The confirmation is asked only when the main playlist has items.
        If Var.MyHost.MainPlaylist.Count > 0 Then
            If MsgBox(Lang.GetString(Var.PluginFileName, "ClearConfirmation", ""), MsgBoxStyle.OkCancel,
                      Lang.GetString(Var.PluginFileName, "ConfirmationTitle", "")) = MsgBoxResult.Ok Then
                Var.MyHost.ClearPlaylist = True
            End If
        End If
    End Sub

    Private Sub ButInputClick(sender As Object, e As EventArgs) Handles butInput.Click
        InputState = butInput.Selected
    End Sub

    Private Sub ButLoadPlayListClick(sender As Object, e As EventArgs) Handles butLoadPlayList.Click
        Dim theForm As New FormOpen
        theForm.Show
    End Sub

    ''' <summary>
    ''' The save form opens only when the playlist has items.
    ''' </summary>
    Private Sub ButSavePlayListClick(sender As Object, e As EventArgs) Handles butSavePlayList.Click
        If Var.MyHost.MainPlaylist.Count > 0 Then
            Dim theForm As New FormSave
            theForm.Show
        End If
    End Sub

    Private Sub DtSearch_Scroll(sender As Object, e As ScrollEventArgs) Handles dtSearch.Scroll
        If dtSearch.FirstDisplayedScrollingRowIndex > 0 Then
            ' Stores the distance from the end, not the index, for RebuildPlaylist to restore.
            LastScroll = dtSearch.Rows.Count - dtSearch.FirstDisplayedScrollingRowIndex
        Else
            ' At the top row the value 0 turns off the restore in RebuildPlaylist.
            LastScroll = 0
        End If
    End Sub

    ''' <summary>
    ''' The grid is rebuilt only when ShufflePlaylist returns True.
    ''' </summary>
    Private Sub ButShuffle_Click(sender As Object, e As EventArgs) Handles butShuffle.Click
        If MsgBox("Do you really want to shuffle the existing playlist?", MsgBoxStyle.OkCancel, "Warning!") = MsgBoxResult.Ok Then
            If Playlist.ShufflePlaylist(Var.MyHost.MainPlaylist) Then
                ReloadPlaylist = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Row distance from the end of the grid at the last scroll, and 0 means no position to
    ''' restore.
    ''' </summary>
    Dim LastScroll As Integer = 0

End Class
