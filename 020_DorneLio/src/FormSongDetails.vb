' Edits or creates one library track record through a WinForms dialog. Callers set editSong,
' trackPosition and InPlaylist before the form loads. Load then reads curSong.TrackData.ID and
' takes one of three paths: it refuses the track (-1), loads a stored record by ID through
' LoadTrackByID, or reads a new file or stream from its path through LoadNewTrack. Both loaders
' fill the controls from curSong.TrackData, and ButSaveClick copies the controls back into that
' same object before passing it to ImportTrack. The track type, category and sweeper combos drive
' one another through their SelectedIndexChanged handlers, so setting one index can refill or
' re-enable other controls, while a TrackPlayer on the Cue sound card serves preview, cue editing
' and retagging.
Imports System.IO
Imports System.Drawing.Imaging
Imports garraVan
Imports garraVan.Vars
Imports garraVan.Categories
Imports garraVan.Utils
Imports garraVan.Tracks
Imports garraVan.TrackPlayer
Imports garraVan.Evritec.Forms.Controls
Imports Un4seen.Bass.AddOn.Tags
Imports Un4seen.Bass.AddOn.Mix
Imports Un4seen.Bass

Public Partial Class FormSongDetails

    ''' <summary>
    ''' Language file name passed to every Lang.GetString lookup on this form.
    ''' </summary>
    Private newFile As String = ("Song Details.xml")
    ''' <summary>
    ''' Preview player whose TrackData is the record being edited. Because the field is WithEvents,
    ''' the reassignment in NewLoad moves the Tick handler to the new instance automatically.
    ''' </summary>
    Private WithEvents curSong As New TrackPlayer
    Private originalTrackPosition As Integer
    Private info As New BASS_CHANNELINFO
    ''' <summary>
    ''' Set through InPlaylist. ButSaveClick reads it after saving an existing track to decide
    ''' whether MainForm.RefreshSong receives the track's ID.
    ''' </summary>
    Private isPlaylist As Boolean
    Private ActiveSweepers As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Lists and default indexes are set first, so the later loaders select entries in combos that
    ''' are already filled. The loader then depends on TrackData.ID: -1 closes with a warning, a
    ''' positive ID loads the stored record, and otherwise an existing file path is read as a new
    ''' track.
    ''' </summary>
    Private Sub FormSongDetailsLoad(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        TopMost = AlwaysOnTop
        LoadLanguage()
        butCue.Enabled = False
        PopulateTrackTypeList(cbsType, False)
        PopulateCatList(cbCategory, False)
        PopulateGenreList(cbGenre, False)
        PopulateSongSweepers()
        ' When this changes the index it raises CbsTypeSelectedIndexChanged, which writes the type
        ' for index 0 into curSong.TrackData and sets which buttons are enabled.
        cbsType.SelectedIndex = 0
        cmbPlayAction.SelectedIndex = 0
        nPriority.Value = DefaultTrackPriority
        If cbGender.Items.Count > 0 Then cbGender.SelectedIndex = 0
        If cbMood.Items.Count > 0 Then cbMood.SelectedIndex = 0
        If cbStartType.Items.Count > 0 Then cbStartType.SelectedIndex = 0
        If cbEndType.Items.Count > 0 Then cbEndType.SelectedIndex = 0
        If cbRating.Items.Count > 0 Then cbRating.SelectedIndex = 0
        ' Close inside Load still ends the form. The Return stops the remaining setup from running
        ' on a track that could not be found.
        If curSong.TrackData.ID = -1 Then
            MsgBox("Selected track cannot be found!" & Environment.NewLine & _
                   "Please check if it wasn't moved, deleted or renamed.", MsgBoxStyle.Exclamation, "Warning")
            Close()
            Return
        End If
        If curSong.TrackData.ID > 0 Then
            LoadTrackByID(curSong.TrackData.ID)
        ElseIf String.IsNullOrEmpty(curSong.TrackData.Path) = False Then
            ' A path that no longer exists leaves the form blank instead of loading anything.
            If File.Exists(curSong.TrackData.Path) Then
                txPath.Text = curSong.TrackData.Path
                LoadNewTrack()
            End If
        Else
            butCue.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Only TrackData is taken over from the caller's player; the player object stays the form's
    ''' own, so playback, freeing and disposal here act on curSong. It has to be set before the form
    ''' loads, because Load branches on TrackData.ID.
    ''' </summary>
    Friend WriteOnly Property editSong As TrackPlayer
        Set(ByVal Value As TrackPlayer)
            curSong.TrackData = Value.TrackData
        End Set
    End Property

    Friend WriteOnly Property trackPosition As Integer
        Set(ByVal Value As Integer)
            originalTrackPosition = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored for ButSaveClick, which reads it only after an existing track has been saved.
    ''' </summary>
    Friend WriteOnly Property InPlaylist As Boolean
        Set(ByVal Value As Boolean)
            isPlaylist = Value
        End Set
    End Property

    ''' <summary>
    ''' Walks every control in tab order, including those nested in containers, because
    ''' GetNextControl with forward set descends into child controls. Only the listed control types
    ''' are translated, and an empty lookup keeps the designer text.
    ''' </summary>
    Private Sub LoadLanguage()
        Dim ctl As Control
        ctl = GetNextControl(Me, True)
        Do Until ctl Is Nothing
            If TypeOf ctl Is Button Or TypeOf ctl Is Label Or TypeOf ctl Is TextBox Or TypeOf ctl Is GroupBox _
            Or TypeOf ctl Is CheckBox Or TypeOf ctl Is TabPage Or TypeOf ctl Is HoverGradientButton _
            Or TypeOf ctl Is GradientLabel Then
                If Lang.GetString(newFile, ctl.Name, "").Length > 0 Then
                    ctl.Text = Lang.GetString(newFile, ctl.Name, "")
                End If
            End If
            ctl = GetNextControl(ctl, True)
        Loop
        ctl = Nothing
        ' ID 0 marks a new track, so the window title and save caption use the add-variant keys;
        ' any other ID, including -1, gets the edit variants.
        If curSong.TrackData.ID = 0 Then
            Text = Lang.GetString(newFile, "MainTitle", "")
            butSave.Text = Lang.GetString(newFile, "butSave2", "")
        Else
            Text = Lang.GetString(newFile, "MainTitle2", "")
            butSave.Text = Lang.GetString(newFile, "butSave", "")
        End If

        ' Items are added in the order nothing, disable, delete. That index is stored as
        ' LimitAction and loaded back by position, so the order must stay the same.
        cmbPlayAction.Items.Clear()
        cmbPlayAction.Items.Add(Lang.GetString(newFile, "actionNothing", ""))
        cmbPlayAction.Items.Add(Lang.GetString(newFile, "actionDisable", ""))
        cmbPlayAction.Items.Add(Lang.GetString(newFile, "actionDelete", ""))
    End Sub

    ''' <summary>
    ''' Clears the form for entering another track after a new one has been saved. The player is
    ''' disposed and replaced, so any loaded channel is released and the next browse starts with
    ''' empty TrackData. Always returns True.
    ''' </summary>
    Private Function NewLoad() As Boolean
        txPath.Text = Nothing
        txPlayLimit.Text = CStr(0)
        cmbPlayAction.SelectedIndex = 0
        cbsType.SelectedIndex = 0
        dpStart.Checked = False
        dpEnd.Checked = False
        txArtist.Text = Nothing
        txTitle.Text = Nothing
        txAlbum.Text = Nothing
        txComposer.Text = Nothing
        txYear.Text = Nothing
        txDisc.Text = Nothing
        txTrackno.Text = Nothing
        txPublisher.Text = Nothing
        txCopyright.Text = Nothing
        txIsrc.Text = Nothing
        txOriginalArtist.Text = Nothing
        txBpm.Text = Nothing
        rcComments.Text = Nothing
        ckPrecision.Checked = True
        nPriority.Value = DefaultTrackPriority
        ckEnabled.Checked = True
        butCue.Enabled = False
        bBrowse.Enabled = True

        curSong.Dispose()
        curSong = New TrackPlayer
        If pbAlbumArt.Image IsNot Nothing Then pbAlbumArt.Image.Dispose()
        pbAlbumArt.Image = Nothing
        Return True
    End Function

    ''' <summary>
    ''' Reloads curSong from the database for a stored track and copies its fields into the
    ''' controls; an ID of zero or below does nothing. The player is freed and marked not created
    ''' before LoadInfo, so Create builds a fresh channel on the Cue card for the reloaded path.
    ''' Always returns True.
    ''' </summary>
    Private Function LoadTrackByID(ByVal songID As Integer) As Boolean
        Dim ReturnResult As Integer
        Dim LoadFailed As Boolean = False
        If songID > 0 Then
            curSong.FreePlayer()
            curSong.IsCreated = False
            curSong.TrackData.AutoFree = False
            curSong.LoadInfo(songID, False, False)
            curSong.Create(SoundCards.Cue, False, False)

            txPath.Text = curSong.TrackData.Path
            ' Only ordinary file types get cue editing and a real duration; streams, podcasts, VDF
            ' and folder-based types show a placeholder time. The precision checkbox is disabled
            ' only for streams and podcasts.
            Select Case curSong.TrackData.TrackType
                Case TrackTypes.InternetStream
                    butCue.Enabled = False
                    ckPrecision.Enabled = False
                    lbTotalTime.Text = "--:--:--"
                Case TrackTypes.Podcast
                    butCue.Enabled = False
                    ckPrecision.Enabled = False
                    lbTotalTime.Text = "--:--:--"
                Case TrackTypes.VDF
                    butCue.Enabled = False
                    ckPrecision.Enabled = True
                    lbTotalTime.Text = "--:--:--"
                Case TrackTypes.FileByDate, TrackTypes.NewestFromFolder
                    butCue.Enabled = False
                    ckPrecision.Enabled = True
                    lbTotalTime.Text = "--:--:--"
                Case Else
                    butCue.Enabled = True
                    ckPrecision.Enabled = True
                    lbTotalTime.Text = curSong.DurationString
            End Select

            ' ButSaveClick stores HighPrecision as 0 for on and -1 for off; any value of 0 or more
            ' counts as on here.
            If curSong.TrackData.HighPrecision >= 0 Then
                ckPrecision.Checked = True
            Else
                ckPrecision.Checked = False
            End If

            ' isOverlay is saved as 1 or 0; any nonzero stored value checks the box.
            If curSong.TrackData.isOverlay = 0 Then
                ckOverlay.Checked = False
            Else
                ckOverlay.Checked = True
            End If

            If pbAlbumArt.Image IsNot Nothing Then pbAlbumArt.Image.Dispose()
            ' AlbumArt holds only a file name, and the full path is rebuilt from ArtworkPath. The
            ' placeholder name and files missing from that folder are skipped, which leaves
            ' txAlbumArt unchanged.
            If curSong.TrackData.AlbumArt <> "no_cover_image.jpg" _
            AndAlso File.Exists(Path.Combine(ArtworkPath, curSong.TrackData.AlbumArt)) Then
                If pbAlbumArt.Image Is Nothing Then pbAlbumArt.ImageLocation = Path.Combine(ArtworkPath, curSong.TrackData.AlbumArt)
                txAlbumArt.Text = curSong.TrackData.AlbumArt
            End If
            txArtist.Text = curSong.TrackData.Artist
            txTitle.Text = curSong.TrackData.Title
            txAlbum.Text = curSong.TrackData.Album
            dpStart.Value = curSong.TrackData.StartDate
            dpEnd.Value = curSong.TrackData.EndDate
            ' The dates pass through a formatted string and CDate before being compared with the
            ' same fixed date that ButSaveClick writes for an unchecked picker. A stored start of
            ' 2002-01-01 00:00:01 or earlier therefore shows as unchecked, while 2002-01-01
            ' 00:00:02 shows as checked.
            Dim tempDateString As String
            tempDateString = curSong.TrackData.StartDate.ToString("yyyy-MM-dd HH:mm:ss")
            Dim tempStartDate As Date = CDate(tempDateString)
            tempDateString = curSong.TrackData.EndDate.ToString("yyyy-MM-dd HH:mm:ss")
            Dim tempEndDate As Date = CDate(tempDateString)
            If tempStartDate <= CDate("2002-01-01 00:00:01") Then
                dpStart.Checked = False
            Else
                dpStart.Checked = True
            End If
            If tempEndDate <= CDate("2002-01-01 00:00:01") Then
                dpEnd.Checked = False
            Else
                dpEnd.Checked = True
            End If

            txComposer.Text = curSong.TrackData.Composer
            txPlayLimit.Text = curSong.TrackData.PlayLimit.ToString
            txYear.Text = curSong.TrackData.Year
            txTrackno.Text = curSong.TrackData.TrackNo.ToString
            txDisc.Text = curSong.TrackData.DiscNo.ToString
            txPublisher.Text = curSong.TrackData.Publisher
            txCopyright.Text = curSong.TrackData.Copyright
            txIsrc.Text = curSong.TrackData.Isrc
            txOriginalArtist.Text = curSong.TrackData.OriginalArtist
            txBpm.Text = curSong.TrackData.BPM.ToString
            rcComments.Text = curSong.TrackData.Comments
            ckEnabled.Checked = curSong.TrackData.Enabled
            ' The combo index is the TrackTypes value, so the order of items from
            ' PopulateTrackTypeList has to match the enum. This assignment also runs
            ' CbsTypeSelectedIndexChanged.
            cbsType.SelectedIndex = curSong.TrackData.TrackType
            cmbPlayAction.SelectedIndex = curSong.TrackData.LimitAction
            ' Sweepers is stored as IDs joined by ampersands with a leading one, for example
            ' "&12&34". Splitting gives "", "12" and "34"; empty and non-numeric pieces are
            ' skipped, and each remaining ID is looked up so the list shows "artist - title". An
            ' ID with no matching row adds nothing.
            If curSong.TrackData.Sweepers <> Nothing Then
                Dim SubCats As String = curSong.TrackData.Sweepers
                Dim strList() As String = SubCats.Split("&"c)
                For j As Integer = 0 To UBound(strList)
                    Dim sweeperID As Integer
                    If String.IsNullOrEmpty(strList(j)) = False AndAlso Integer.TryParse(strList(j), sweeperID) Then
                        Dim ReturnSwResult As Integer
                        Dim Sql As New MysqlClass
                        Dim resultSet As DataSet = New DataSet
                        Dim SQLQuery As String = "SELECT `ID`, `artist`, `title` FROM `songs` WHERE ID=" & sweeperID.ToString()
                        ReturnSwResult = Sql.MysqlQuery(SQLQuery, resultSet)
                        If ReturnSwResult > 0 Then
                            lsActiveSweepers.Items.Add(New TableData(CInt(resultSet.Tables(0).Rows(0).Item("ID")), resultSet.Tables(0).Rows(0).Item("artist").ToString & " - " & resultSet.Tables(0).Rows(0).Item("title").ToString))
                        End If
                        Sql = Nothing
                        SQLQuery = Nothing
                        resultSet.Dispose()
                        ReturnSwResult = Nothing
                    End If
                Next
            End If

            ' Weight is clamped to 0 through 100 before it is shown, so 130 becomes 100 and -5
            ' becomes 0. The clamp also changes the value held in TrackData.
            If curSong.TrackData.Weight < 0 Then curSong.TrackData.Weight = 0
            If curSong.TrackData.Weight > 100 Then curSong.TrackData.Weight = 100
            nPriority.Value = curSong.TrackData.Weight
            Dim DefaultTagParentID As Integer = 0
            Dim Sql2 As New MysqlClass
            Dim resultSet2 As DataSet = New DataSet
            Dim SQLQuery2 As String = Nothing
            ' Finds the category that owns the track's subcategory. When no row comes back,
            ' DefaultTagParentID stays 0, and the category search below falls back to the first
            ' entry unless an item has ID 0.
            SQLQuery2 = "SELECT `parentid` FROM `subcategory` WHERE `ID` = " & curSong.TrackData.IDSubcat
            ReturnResult = Sql2.MysqlQuery(SQLQuery2, resultSet2)
            If ReturnResult > 0 Then
                For t As Integer = 0 To ReturnResult - 1 Step 2
                    DefaultTagParentID = CInt(resultSet2.Tables(0).Rows(t).Item("parentid"))
                Next
            End If
            Sql2 = Nothing
            resultSet2.Dispose()
            ReturnResult = Nothing

            ' Each search keeps the last matching index and starts at 0, so an ID that is not in
            ' the list selects the first item.
            Dim foundIndex As Integer = 0
            Dim i As Integer = 0
            For i = 0 To cbCategory.Items.Count - 1
                If CType(cbCategory.Items(i), TableData).TableID = DefaultTagParentID Then
                    foundIndex = i
                End If
            Next
            ' The category must be selected before the subcategory search, because its
            ' SelectedIndexChanged handler refills cbSubcategory with that category's
            ' subcategories.
            cbCategory.SelectedIndex = foundIndex
            foundIndex = 0

            For i = 0 To cbSubcategory.Items.Count - 1
                If CType(cbSubcategory.Items(i), TableData).TableID = curSong.TrackData.IDSubcat Then
                    foundIndex = i
                End If
            Next
            cbSubcategory.SelectedIndex = foundIndex
            foundIndex = 0

            For i = 0 To cbGenre.Items.Count - 1
                If CType(cbGenre.Items(i), TableData).TableID = curSong.TrackData.IDGenre Then
                    foundIndex = i
                End If
            Next
            i = 0
            cbGenre.SelectedIndex = foundIndex
        End If
        Return True
    End Function

    ''' <summary>
    ''' For a stored track (ID above 0) this only records the new path. For a new track it frees the
    ''' old channel, clears cue times, loads the path according to the current type, and then fills
    ''' the controls from what LoadInfo read.
    ''' </summary>
    Private Sub LoadNewTrack()
        If curSong.TrackData.ID > 0 Then
            curSong.TrackData.Path = txPath.Text
        Else
            curSong.IsCreated = False
            curSong.FreePlayer()
            curSong.TrackData.CueTimes = Nothing
            ' Keeps the combo in step with TrackData.TrackType. When the index changes, its
            ' handler writes the same type back and updates the buttons.
            cbsType.SelectedIndex = curSong.TrackData.TrackType
            Select Case curSong.TrackData.TrackType
                Case TrackTypes.FileByDate, TrackTypes.NewestFromFolder
                    ' Folder-based types are not opened as a channel. Setting PlayerID to -100
                    ' lets them pass the unreadable-file check below.
                    curSong.TrackData.PlayerID = -100
                Case TrackTypes.InternetStream, TrackTypes.Podcast
                    curSong.LoadInfo(curSong.TrackData.Path, curSong.TrackData.TrackType, True)
                    curSong.Create(SoundCards.Cue, False, False)
                Case Else
                    curSong.LoadInfo(curSong.TrackData.Path, curSong.TrackData.TrackType, True)
                    curSong.Create(SoundCards.Cue, False, False)

                    'Check cue times from ID3
                    Dim CueTimes As String = Tracks.ID3CueData(curSong.TrackData.Path)
                    ' Cue times found in the file's tag are applied only after the user confirms;
                    ' otherwise CueTimes stays Nothing from the reset above.
                    If CueTimes IsNot Nothing Then
                        Dim res As DialogResult = _
                        MessageBox.Show("CUE data detected in ID3. Do you want to use it?", "Confirmation Needed", _
                        MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        If res = DialogResult.Yes Then
                            curSong.TrackData.CueTimes = CueTimes
                        End If
                    End If
            End Select

            ' Every new track gets the default priority and the first genre, and any previous
            ' cover image is cleared.
            nPriority.Value = DefaultTrackPriority
            Try
                If pbAlbumArt.Image IsNot Nothing Then pbAlbumArt.Image.Dispose()
                pbAlbumArt.Image = Nothing
            Catch ex As Exception
            End Try
            If cbGenre.Items.Count > 0 Then cbGenre.SelectedIndex = 0


            ' PlayerID is an Integer, so comparing it with Nothing tests for 0. A channel that
            ' could not be created therefore shows the import error and leaves the fields as they
            ' were.
            If curSong.TrackData.PlayerID = Nothing Then
                MsgBox("Track Import Error: The selected track could not be read!", MsgBoxStyle.Critical, "Invalid File")
            Else
                Select Case curSong.TrackData.TrackType
                    Case TrackTypes.InternetStream
                        ckPrecision.Checked = False
                        butCue.Enabled = False
                        If curSong.TrackData.PlayerID = 0 Then Return
                        Dim tagInfo As New TAG_INFO(txPath.Text)
                        ' BASS_TAG_GetFromURL fills tagInfo from the stream channel. Its album,
                        ' comment and channel info go into title, publisher and comments, and the
                        ' artist is set to a fixed label.
                        If BassTags.BASS_TAG_GetFromURL(curSong.TrackData.PlayerID, tagInfo) Then
                            txArtist.Text = "Radio Stream"
                            txTitle.Text = tagInfo.album.ToString
                            txPublisher.Text = tagInfo.comment.ToString
                            rcComments.Text = tagInfo.channelinfo.ToString
                        End If
                        lbTotalTime.Text = "--:--:--"
                    Case TrackTypes.Podcast
                        ckPrecision.Checked = False
                        butCue.Enabled = False
                        txArtist.Text = "Podcast"
                        txTitle.Text = curSong.TrackData.Title
                        rcComments.Text = curSong.TrackData.Comments
                        lbTotalTime.Text = "--:--:--"
                    ' Folder-based types take metadata from whatever LoadInfo placed in TrackData,
                    ' since they have no channel to read a duration from.
                    Case TrackTypes.FileByDate, TrackTypes.NewestFromFolder
                        If curSong.TrackData.HighPrecision >= 0 Then
                            ckPrecision.Checked = True
                        Else
                            ckPrecision.Checked = False
                        End If
                        butCue.Enabled = False
                        lbTotalTime.Text = "--:--:--"
                        txArtist.Text = curSong.TrackData.Artist
                        txTitle.Text = curSong.TrackData.Title
                        txAlbum.Text = curSong.TrackData.Album
                        txComposer.Text = curSong.TrackData.Composer
                        txOriginalArtist.Text = curSong.TrackData.OriginalArtist
                        txYear.Text = curSong.TrackData.Year
                        txTrackno.Text = CStr(curSong.TrackData.TrackNo)
                        txDisc.Text = CStr(curSong.TrackData.DiscNo)
                        txPublisher.Text = curSong.TrackData.Publisher
                        txCopyright.Text = curSong.TrackData.Copyright
                        txIsrc.Text = curSong.TrackData.Isrc
                        txBpm.Text = CStr(curSong.TrackData.BPM)
                        rcComments.Text = curSong.TrackData.Comments
                    Case Else
                        ' Duration is formatted as hours, minutes and seconds by the BASS utility.
                        lbTotalTime.Text = Un4seen.Bass.Utils.FixTimespan(curSong.TrackData.Duration, "HHMMSS")
                        butCue.Enabled = True
                        txArtist.Text = curSong.TrackData.Artist
                        txTitle.Text = curSong.TrackData.Title
                        txAlbum.Text = curSong.TrackData.Album
                        txComposer.Text = curSong.TrackData.Composer
                        txOriginalArtist.Text = curSong.TrackData.OriginalArtist
                        txYear.Text = curSong.TrackData.Year
                        txTrackno.Text = CStr(curSong.TrackData.TrackNo)
                        txDisc.Text = CStr(curSong.TrackData.DiscNo)
                        txPublisher.Text = curSong.TrackData.Publisher
                        txCopyright.Text = curSong.TrackData.Copyright
                        txIsrc.Text = curSong.TrackData.Isrc
                        txBpm.Text = CStr(curSong.TrackData.BPM)
                        rcComments.Text = curSong.TrackData.Comments
                        If curSong.TrackData.HighPrecision >= 0 Then
                            ckPrecision.Checked = True
                        Else
                            ckPrecision.Checked = False
                        End If
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Cancel discards the edits: nothing is copied back to TrackData, the preview channel is freed
    ''' after the cue device is selected, and the form closes.
    ''' </summary>
    Private Sub BCancelClick(ByVal sender As Object, ByVal e As EventArgs) Handles bCancel.Click
        Bass.BASS_SetDevice(sc_cue(0))
        curSong.FreePlayer()
        Close()
    End Sub

    ''' <summary>
    ''' Copies every control back into curSong.TrackData, then hands the record to ImportTrack. The
    ''' player is freed first, so it is released even when the empty-path check returns early; that
    ''' check only marks txPath red.
    ''' </summary>
    Private Sub ButSaveClick(ByVal sender As Object, ByVal e As EventArgs) Handles butSave.Click
        Bass.BASS_SetDevice(sc_cue(0))
        curSong.FreePlayer()
        If txPath.Text.Length = 0 Then
            txPath.BackColor = Color.Red
            Return
        Else
            txPath.BackColor = Color.White
        End If

        If ckEnabled.Checked Then
            curSong.TrackData.Enabled = True
        Else
            curSong.TrackData.Enabled = False
        End If
        curSong.TrackData.Path = txPath.Text
        ' An empty play limit is stored as 0. Any other text goes through CInt, which relies on
        ' the TrapKey keypress filter for what can be typed.
        If txPlayLimit.Text.Length > 0 Then
            curSong.TrackData.PlayLimit = CInt(txPlayLimit.Text)
        Else
            curSong.TrackData.PlayLimit = 0
        End If
        ' An unchecked picker stores the fixed date 2002-01-01 00:00:01, which LoadTrackByID reads
        ' back as no date.
        If dpStart.Checked Then
            curSong.TrackData.StartDate = CDate(dpStart.Text)
        Else
            curSong.TrackData.StartDate = CDate("2002-01-01 00:00:01")
        End If
        If dpEnd.Checked Then
            curSong.TrackData.EndDate = CDate(dpEnd.Text)
        Else
            curSong.TrackData.EndDate = CDate("2002-01-01 00:00:01")
        End If
        curSong.TrackData.Artist = txArtist.Text
        curSong.TrackData.Title = txTitle.Text
        ' The action index maps to the three items added in LoadLanguage.
        curSong.TrackData.LimitAction = cmbPlayAction.SelectedIndex
        ' Both combos need a selected TableData item at this point; the stored IDs are their
        ' TableID values.
        curSong.TrackData.IDSubcat = CType(cbSubcategory.SelectedItem, TableData).TableID
        curSong.TrackData.IDGenre = CType(cbGenre.SelectedItem, TableData).TableID
        curSong.TrackData.Weight = nPriority.Value
        curSong.TrackData.Album = txAlbum.Text
        curSong.TrackData.Composer = txComposer.Text
        curSong.TrackData.OriginalArtist = txOriginalArtist.Text
        curSong.TrackData.Publisher = txPublisher.Text
        curSong.TrackData.Copyright = txCopyright.Text
        curSong.TrackData.Isrc = txIsrc.Text
        curSong.TrackData.Comments = rcComments.Text
        ' Non-numeric text in year, track, disc and BPM is cleared on the form and saved as empty
        ' or zero. For example, a track number of "3a" empties the box and stores 0.
        If IsNumeric(txYear.Text) = False Then txYear.Text = ""
        If txYear.Text.Length > 0 Then
            curSong.TrackData.Year = txYear.Text
        Else
            curSong.TrackData.Year = ""
        End If
        If IsNumeric(txTrackno.Text) = False Then txTrackno.Text = ""
        If txTrackno.Text.Length > 0 Then
            curSong.TrackData.TrackNo = CInt(txTrackno.Text)
        Else
            curSong.TrackData.TrackNo = 0
        End If
        If IsNumeric(txDisc.Text) = False Then txDisc.Text = ""
        If txDisc.Text.Length > 0 Then
            curSong.TrackData.DiscNo = CInt(txDisc.Text)
        Else
            curSong.TrackData.DiscNo = 0
        End If
        If IsNumeric(txBpm.Text) = False Then txBpm.Text = ""
        If txBpm.Text.Length > 0 Then
            curSong.TrackData.BPM = CDbl(txBpm.Text)
        Else
            curSong.TrackData.BPM = CDbl(0)
        End If
        ' These are the encodings LoadTrackByID tests: precision on is 0 and off is -1, and
        ' overlay is 1 or 0.
        If ckPrecision.Checked Then
            curSong.TrackData.HighPrecision = 0
        Else
            curSong.TrackData.HighPrecision = -1
        End If
        If ckOverlay.Checked Then
            curSong.TrackData.isOverlay = 1
        Else
            curSong.TrackData.isOverlay = 0
        End If
        ' Builds the ampersand list that LoadTrackByID reads back. Swep starts as Nothing, which
        ' concatenates as empty, so IDs 12 and 34 give "&12&34". An empty list is saved as a lone
        ' "&", which loads back as no sweepers, and an item added twice is saved twice.
        If lsActiveSweepers.Items.Count > 0 Then
            Dim Swep As String = Nothing
            For i As Integer = 0 To lsActiveSweepers.Items.Count - 1 Step +1
                Swep = Swep & "&" & CStr(CType(lsActiveSweepers.Items(i), TableData).TableID)
            Next
            curSong.TrackData.Sweepers = Swep
            Swep = Nothing
        Else
            curSong.TrackData.Sweepers = "&"
        End If

        ' If ImportTrack leaves a positive ID, the form closes, telling the main form first when
        ' opened from a playlist. Otherwise NewLoad resets the form for another entry.
        ImportTrack(curSong.TrackData)
        If curSong.TrackData.ID > 0 Then
            If isPlaylist = True Then
                MainForm.RefreshSong = curSong.TrackData.ID
            End If
            Close()
        Else
            NewLoad()
        End If
    End Sub

    ''' <summary>
    ''' Refills the subcategories for the chosen category and selects the first one. A category with
    ''' none leaves cbSubcategory without a selection, and the user is warned that tracks cannot go
    ''' there.
    ''' </summary>
    Private Sub CBCategorySelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbCategory.SelectedIndexChanged
        PopulateSubCatList(CType(cbCategory.SelectedItem, TableData).TableID, cbSubcategory, False)
        If cbSubcategory.Items.Count > 0 Then
            cbSubcategory.SelectedIndex = 0
        Else
            MsgBox("You cannot import songs in this category because it doesn't have any subcategory!", MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub

    ''' <summary>
    ''' Converts the combo index straight into TrackTypes and sets the editing controls to match.
    ''' Streams and podcasts take a typed path checked with butCheck, while every other type is
    ''' chosen through the browse button with a read-only path box. The ID3 and cue buttons are
    ''' enabled only for ordinary file types.
    ''' </summary>
    Private Sub CbsTypeSelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbsType.SelectedIndexChanged
        curSong.TrackData.TrackType = CType(cbsType.SelectedIndex, TrackTypes)
        Select Case curSong.TrackData.TrackType
            Case TrackTypes.InternetStream, TrackTypes.Podcast
                butCue.Enabled = False
                butSaveID3.Enabled = False
                butReloadID3.Enabled = False
                txPath.ReadOnly = False
                bBrowse.Enabled = False
                butCheck.Visible = True
                ckPrecision.Enabled = False
            Case TrackTypes.VDF
                butCue.Enabled = False
                butSaveID3.Enabled = False
                butReloadID3.Enabled = False
                txPath.ReadOnly = True
                bBrowse.Enabled = True
                butCheck.Visible = False
                ckPrecision.Enabled = True
            ' Playlist event entries are refused and the combo returns to index 0, which re-enters
            ' this handler for that type.
            Case TrackTypes.PlaylistEvent, TrackTypes.PlaylistEvent
                MsgBox("The selected track type is dynamically created and it cannot be set manually!", MsgBoxStyle.Exclamation, "Warning")
                cbsType.SelectedIndex = 0
            Case TrackTypes.FileByDate, TrackTypes.NewestFromFolder
                butCue.Enabled = False
                butSaveID3.Enabled = False
                butReloadID3.Enabled = False

                txPath.ReadOnly = True
                bBrowse.Enabled = True
                butCheck.Visible = False
                ckPrecision.Enabled = True
            Case Else
                butSaveID3.Enabled = True
                butReloadID3.Enabled = True
                butCue.Enabled = True
                txPath.ReadOnly = True
                bBrowse.Enabled = True
                butCheck.Visible = False
                ckPrecision.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Each key's character code goes to TrapKey, and a True result marks the key handled so it is
    ''' not typed. The year, BPM, track and disc boxes use the same filter.
    ''' </summary>
    Private Sub TXPlayLimitKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txPlayLimit.KeyPress
        e.Handled = TrapKey(CStr(Asc(e.KeyChar)))
    End Sub

    Private Sub TXYearKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txYear.KeyPress
        e.Handled = TrapKey(CStr(Asc(e.KeyChar)))
    End Sub

    Private Sub TXBpmKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txBpm.KeyPress
        e.Handled = TrapKey(CStr(Asc(e.KeyChar)))
    End Sub

    ''' <summary>
    ''' Mirrors artist and title into the header labels as they are typed or loaded.
    ''' </summary>
    Private Sub TXArtistTextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txArtist.TextChanged
        lbArtist.Text = txArtist.Text
    End Sub

    Private Sub TXTitleTextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txTitle.TextChanged
        lbTrackTitle.Text = txTitle.Text
    End Sub

    Private Sub TXTracknoKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txTrackno.KeyPress
        e.Handled = TrapKey(CStr(Asc(e.KeyChar)))
    End Sub

    Private Sub TXDiscKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txDisc.KeyPress
        e.Handled = TrapKey(CStr(Asc(e.KeyChar)))
    End Sub

    ''' <summary>
    ''' Stops the preview, then opens the cue editor modally with this form's player. Nothing opens
    ''' for a track without a path or for stream and VDF types, and the editor is disposed once it
    ''' closes.
    ''' </summary>
    Private Sub ButCueClick(ByVal sender As Object, ByVal e As EventArgs) Handles butCue.Click
        curSong.StopPlayer()
        If curSong.TrackData.Path Is Nothing Then Return
        If curSong.TrackData.TrackType = TrackTypes.InternetStream Or curSong.TrackData.TrackType = TrackTypes.VDF Then Return

        Dim frmCueEdit As New FormSongCueEdit(Nothing)
        frmCueEdit.editSong = curSong
        frmCueEdit.Form1 = Me
        frmCueEdit.ShowDialog(Me)
        frmCueEdit.Dispose()
    End Sub

    ''' <summary>
    ''' Folder-based types pick a directory and all other types pick a file. Either way, the choice
    ''' is remembered in LastUsedPath and in the general settings section, stored as the track path,
    ''' and loaded through LoadNewTrack.
    ''' </summary>
    Private Sub BBrowseClick(ByVal sender As Object, ByVal e As EventArgs) Handles bBrowse.Click
        Select Case curSong.TrackData.TrackType
            Case TrackTypes.FileByDate, TrackTypes.NewestFromFolder
                With FolderBrowserDialog1
                    ' The dialog opens at the current path when that is an existing directory,
                    ' otherwise at LastUsedPath if that still exists.
                    If Directory.Exists(curSong.TrackData.Path) Then
                        .SelectedPath = curSong.TrackData.Path
                    ElseIf Directory.Exists(LastUsedPath) Then
                        .SelectedPath = LastUsedPath
                    End If
                End With
                If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    LastUsedPath = FolderBrowserDialog1.SelectedPath
                    Settings.Item("settings_general", "LastUsedPath", "") = FolderBrowserDialog1.SelectedPath
                    txPath.Text = FolderBrowserDialog1.SelectedPath
                    curSong.TrackData.Path = FolderBrowserDialog1.SelectedPath
                    LoadNewTrack()
                End If

            Case Else
                With openFileDialog1
                    If Directory.Exists(curSong.TrackData.Path) Then
                        .InitialDirectory = curSong.TrackData.Path
                    ElseIf Directory.Exists(LastUsedPath) Then
                        .InitialDirectory = LastUsedPath
                    End If
                End With
                With openFileDialog1
                    ' The filter is set on every file browse because the album art handlers reuse
                    ' the same dialog with an image filter.
                    .Filter = "All Supported Files|" & PlayFormats & _
                          "|All Files (*.*)|*.*"
                End With
                If openFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    LastUsedPath = GetDirName(openFileDialog1.FileName)
                    Settings.Item("settings_general", "LastUsedPath", "") = GetDirName(openFileDialog1.FileName)
                    txPath.Text = openFileDialog1.FileName
                    curSong.TrackData.Path = openFileDialog1.FileName
                    LoadNewTrack()
                End If
        End Select

    End Sub

    Private Sub BPlayClick(ByVal sender As Object, ByVal e As EventArgs) Handles bPlay.Click
        curSong.Play(True, -1L)
    End Sub

    Private Sub ButFWDClick(ByVal sender As Object, ByVal e As EventArgs) Handles butFWD.Click
        ' Skips ahead by 500000 from bPosition, but only while playing; when stopped, the click
        ' does nothing.
        If curSong.IsPlaying Then curSong.setPosition(curSong.TrackData.bPosition + 500000L)
    End Sub

    Private Sub BStopClick(ByVal sender As Object, ByVal e As EventArgs) Handles bStop.Click
        curSong.StopPlayer()
    End Sub

    ''' <summary>
    ''' Releases the album art and picture box, selects the cue device and disposes the player.
    ''' Every way the form closes, including Cancel and a successful Save, passes through here.
    ''' </summary>
    Private Sub FormSongDetailsFormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If pbAlbumArt.Image IsNot Nothing Then pbAlbumArt.Image.Dispose()
        pbAlbumArt.Dispose()
        Bass.BASS_SetDevice(sc_cue(0))
        curSong.Dispose()
    End Sub

    ''' <summary>
    ''' Used for streams and podcasts with a typed path. The path, title and comments are copied
    ''' into TrackData, and only a new track (ID 0) is reloaded; for a stored track the values wait
    ''' for Save.
    ''' </summary>
    Private Sub ButCheckClick(ByVal sender As Object, ByVal e As EventArgs) Handles butCheck.Click
        curSong.TrackData.Path = txPath.Text
        curSong.TrackData.Title = txTitle.Text
        curSong.TrackData.Comments = rcComments.Text
        If curSong.TrackData.ID = 0 Then LoadNewTrack()
    End Sub

    ''' <summary>
    ''' Fills cbSweepers with the subcategories whose parentid is 3, ordered by ID. Clear leaves no
    ''' selection, so selecting the first entry raises CbSweepersSelectedIndexChanged, which loads
    ''' that entry's songs into lsSweepers. Always returns False.
    ''' </summary>
    Public Function PopulateSongSweepers() As Boolean
        Dim ReturnResult As Integer
        cbSweepers.Items.Clear()
        Dim Sql As New MysqlClass
        Dim resultSet As DataSet = New DataSet

        Dim SQLQuery As String = "SELECT `ID`, `name` FROM `subcategory` WHERE `parentid` = 3 ORDER BY `ID` ASC"
        ReturnResult = Sql.MysqlQuery(SQLQuery, resultSet)
        If ReturnResult > 0 Then
            For i As Integer = 0 To ReturnResult - 1 Step +1
                cbSweepers.Items.Add(New TableData(CInt(resultSet.Tables(0).Rows(i).Item("ID")), CStr(resultSet.Tables(0).Rows(i).Item("name"))))
            Next
        End If
        Sql = Nothing
        SQLQuery = Nothing
        resultSet.Dispose()
        ReturnResult = Nothing
        If cbSweepers.Items.Count > 0 Then cbSweepers.SelectedIndex = 0
        Return False
    End Function

    ''' <summary>
    ''' Lists the enabled songs of song_type 2 in one subcategory, sorted by title, as "artist -
    ''' title" items carrying the song ID; ButSaveClick writes that ID into Sweepers. Always returns
    ''' False.
    ''' </summary>
    Private Function PopulateSwepCat(ByVal Subcategory As Integer) As Boolean
        Dim ReturnResult As Integer
        lsSweepers.Items.Clear()
        Dim Sql As New MysqlClass
        Dim resultSet As DataSet = New DataSet
        Dim SQLQuery As String = "SELECT `ID`, `artist`, `title` FROM `songs` WHERE `id_subcat`=" & Subcategory & " AND `enabled` = 1 AND `song_type` = 2 ORDER BY `title` ASC;"
        ReturnResult = Sql.MysqlQuery(SQLQuery, resultSet)
        If ReturnResult > 0 Then
            For k As Integer = 0 To ReturnResult - 1 Step +1
                lsSweepers.Items.Add(New TableData(CInt(resultSet.Tables(0).Rows(k).Item("ID").ToString), resultSet.Tables(0).Rows(k).Item("artist").ToString & " - " & resultSet.Tables(0).Rows(k).Item("title").ToString))
            Next
        End If
        Sql = Nothing
        SQLQuery = Nothing
        resultSet.Dispose()
        ReturnResult = Nothing
        Return False
    End Function

    Private Sub CbSweepersSelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbSweepers.SelectedIndexChanged
        PopulateSwepCat(CType(cbSweepers.SelectedItem, TableData).TableID)
    End Sub

    ''' <summary>
    ''' The button and a double-click both copy the selected sweeper into the active list, with no
    ''' check for one already there.
    ''' </summary>
    Private Sub ButAddClick(ByVal sender As Object, ByVal e As EventArgs) Handles butAdd.Click
        If lsSweepers.SelectedItems.Count > 0 Then lsActiveSweepers.Items.Add(lsSweepers.SelectedItem)
    End Sub

    ''' <summary>
    ''' Removal affects only the active list; the source list stays as it is.
    ''' </summary>
    Private Sub ButRemoveClick(ByVal sender As Object, ByVal e As EventArgs) Handles butRemove.Click
        If lsActiveSweepers.SelectedItems.Count > 0 Then lsActiveSweepers.Items.RemoveAt(lsActiveSweepers.SelectedIndex)
    End Sub

    Private Sub LSSweepersDoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lsSweepers.DoubleClick
        If lsSweepers.SelectedItems.Count > 0 Then lsActiveSweepers.Items.Add(lsSweepers.SelectedItem)
    End Sub

    Private Sub LSActiveSweepersDoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lsActiveSweepers.DoubleClick
        If lsActiveSweepers.SelectedItems.Count > 0 Then lsActiveSweepers.Items.RemoveAt(lsActiveSweepers.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Lets the user choose a cover image, copies it into ArtworkPath under its own file name and
    ''' links it to the track. A file of the same name already in that folder is overwritten by the
    ''' copy.
    ''' </summary>
    Private Sub PbAlbumArtMouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbAlbumArt.MouseDoubleClick
        With openFileDialog1
            .Filter = "Image Files|*.jpg;*.jpeg;*.png;*.bmp;*.gif;"
            .CheckFileExists = True
        End With
        If openFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If pbAlbumArt.Image IsNot Nothing Then pbAlbumArt.Image.Dispose()
            pbAlbumArt.Image = Nothing
            Dim ArtFile As String
            Dim source As String
            Dim dest As String
            Try
                ' A failure here is only reported; the copy below then fails as well and the art
                ' stays unlinked.
                If Directory.Exists(ArtworkPath) = False Then Directory.CreateDirectory(ArtworkPath)
            Catch ex As Exception
                MsgBox("Cannot create album art folder!" & Environment.NewLine, MsgBoxStyle.Exclamation, "Warning")
            End Try
            source = openFileDialog1.FileName
            ArtFile = Path.GetFileName(source)
            dest = Path.Combine(ArtworkPath, ArtFile)
            Try
                If String.Compare(Path.GetFullPath(source), Path.GetFullPath(dest), True) <> 0 Then File.Copy(source, dest, True)
            Catch ex As Exception
                MsgBox(ex.Message)
                dest = Nothing
            End Try
            ' File.Exists returns False for Nothing, so after a failed copy AlbumArt and both
            ' controls stay unchanged, with the old image already cleared.
            If File.Exists(dest) Then
                curSong.TrackData.AlbumArt = ArtFile
                txAlbumArt.Text = ArtFile
                pbAlbumArt.ImageLocation = dest
            End If
            source = Nothing
            ArtFile = Nothing
            dest = Nothing
        End If
        ' The dialog is disposed after each use. BBrowseClick and the other album art handler
        ' reuse it, and each sets its own filter first.
        openFileDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Same steps as PbAlbumArtMouseDoubleClick, started from the file name box.
    ''' </summary>
    Private Sub TxAlbumArtDoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles txAlbumArt.DoubleClick
        With openFileDialog1
            .Filter = "Image Files|*.jpg;*.jpeg;*.png;*.bmp;*.gif;"
            .CheckFileExists = True
        End With
        If openFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If pbAlbumArt.Image IsNot Nothing Then pbAlbumArt.Image.Dispose()
            pbAlbumArt.Image = Nothing
            Dim ArtFile As String
            Dim source As String
            Dim dest As String
            Try
                If Directory.Exists(ArtworkPath) = False Then Directory.CreateDirectory(ArtworkPath)
            Catch ex As Exception
                MsgBox("Cannot create album art folder!" & Environment.NewLine, MsgBoxStyle.Exclamation, "Warning")
            End Try
            source = openFileDialog1.FileName
            ArtFile = Path.GetFileName(source)
            dest = Path.Combine(ArtworkPath, ArtFile)
            Try
                ' An image already in the artwork folder is linked as it is. Copy errors are
                ' reported, and the album art is then left unlinked.
                If String.Compare(Path.GetFullPath(source), Path.GetFullPath(dest), True) <> 0 Then File.Copy(source, dest, True)
            Catch ex As Exception
                MsgBox(ex.Message)
                dest = Nothing
            End Try
            ' ArtFile, not the full path, is what gets stored, matching how LoadTrackByID rebuilds
            ' the location from ArtworkPath.
            If File.Exists(dest) Then
                curSong.TrackData.AlbumArt = ArtFile
                txAlbumArt.Text = ArtFile
                pbAlbumArt.ImageLocation = dest
            End If
            source = Nothing
            ArtFile = Nothing
            dest = Nothing
        End If
        openFileDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Raised by the player during preview; updates the remaining time label.
    ''' </summary>
    Private Sub monitorTick() Handles curSong.Tick
        lbRemaining.Text = curSong.RemainingString
    End Sub

    ''' <summary>
    ''' Writes the form's current values, including the cue times, into the file's tags with TagLib,
    ''' without saving the database record. The player is freed first and recreated on the Cue card
    ''' at the end, so preview works again afterwards.
    ''' </summary>
    Private Sub butSaveID3_Click(sender As Object, e As EventArgs) Handles butSaveID3.Click
        If Not File.Exists(curSong.TrackData.Path) Then Exit Sub
        curSong.FreePlayer()
        ' Cue times go into the file twice: through Tracks.ID3CueData here and in the MusicIpId
        ' tag below.
        Tracks.ID3CueData(curSong.TrackData.Path) = curSong.TrackData.CueTimes
        Dim f As TagLib.File = Nothing
        Try
            f = TagLib.File.Create(curSong.TrackData.Path)
        Catch ex As Exception
            MsgBox("File cannot be written!")
            f = Nothing
        End Try
        If f IsNot Nothing Then
            Try
                If f.Writeable = True Then
                    f.Tag.Performers = New String() {txArtist.Text}
                    f.Tag.Title = txTitle.Text
                    f.Tag.Album = txAlbum.Text
                    f.Tag.Composers = New String() {txComposer.Text}
                    f.Tag.Copyright = txCopyright.Text
                    f.Tag.Comment = rcComments.Text
                    ' Numeric fields are written only when numeric. Year is skipped otherwise,
                    ' while disc, track and BPM fall back to 0. CUInt rounds half to even, so a
                    ' BPM of "120.5" is written as 120 and "121.5" as 122.
                    If IsNumeric(txYear.Text) Then f.Tag.Year = CUInt(txYear.Text)
                    If IsNumeric(txDisc.Text) Then f.Tag.Disc = CUInt(txDisc.Text) Else f.Tag.Disc = 0
                    If IsNumeric(txTrackno.Text) Then f.Tag.Track = CUInt(txTrackno.Text) Else f.Tag.Track = 0
                    If IsNumeric(txBpm.Text) Then f.Tag.BeatsPerMinute = CUInt(txBpm.Text) Else f.Tag.BeatsPerMinute = 0
                    f.Tag.MusicIpId = curSong.TrackData.CueTimes
                    Try
                        f.Save()
                    Catch ex As Exception
                        MsgBox("Tagger Error: Tags cannot be saved! ")
                    End Try
                End If
                If f IsNot Nothing Then
                    f.Dispose()
                End If
            Catch ex As Exception
                MsgBox("Tagger Error: " + ex.Message + ex.StackTrace)
            Finally
                f.Dispose()
            End Try
        End If
        curSong.Create(SoundCards.Cue, False, False)
    End Sub

    ''' <summary>
    ''' Refills the fields from the file's tags through the open channel, and only when the read
    ''' succeeds. Text fields are always replaced with trimmed values, while year, track, disc and
    ''' BPM change only when the tag value is numeric, so a blank tag keeps what the box held.
    ''' </summary>
    Private Sub butReloadID3_Click(sender As Object, e As EventArgs) Handles butReloadID3.Click
        If Not File.Exists(curSong.TrackData.Path) Then Exit Sub
        Dim tg As New TAG_INFO(curSong.TrackData.Path)
        If BassTags.BASS_TAG_GetFromFile(curSong.TrackData.PlayerID, tg) Then
            txArtist.Text = tg.artist.Trim
            txTitle.Text = tg.title.Trim
            txAlbum.Text = tg.album.Trim
            txComposer.Text = tg.composer.Trim
            txCopyright.Text = tg.copyright.Trim
            rcComments.Text = tg.comment.Trim
            If IsNumeric(tg.year.Trim) Then txYear.Text = tg.year.Trim
            If IsNumeric(tg.track.Trim) Then txTrackno.Text = tg.track.Trim
            If IsNumeric(tg.disc.Trim) Then txDisc.Text = tg.disc.Trim
            If IsNumeric(tg.bpm.Trim) Then txBpm.Text = tg.bpm.Trim
        End If
    End Sub

    ''' <summary>
    ''' The copy, cut and paste menu items act only on the comments box.
    ''' </summary>
    Private Sub tsCopy_Click(sender As Object, e As EventArgs) Handles tsCopy.Click
        rcComments.Copy()
    End Sub

    Private Sub tsCut_Click(sender As Object, e As EventArgs) Handles tsCut.Click
        rcComments.Cut()
    End Sub

    Private Sub tsPaste_Click(sender As Object, e As EventArgs) Handles tsPaste.Click
        rcComments.Paste()
    End Sub

End Class
