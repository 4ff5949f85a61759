' A Windows Forms dialog that copies song metadata between the library's `songs` table and the
' tags embedded in the audio files, in either direction, each on its own background thread. The
' database-to-file worker reads full rows through the host's MySQL query and writes the checked
' fields into each file with TagLib. The file-to-database worker reads tags with BASS, builds one
' UPDATE per file from the checked fields and can export cover art to the artwork folder. Both
' workers publish progress in CurrSong and MaxSongs, which a UI timer polls until neither thread
' is alive. The checkboxes in grFields choose the fields, and the context menu sets them all at
' once.
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Threading
Imports TagLib
Imports garraVan
Imports Un4seen.Bass
Imports Un4seen.Bass.AddOn.Tags

Public Class FormTagger

    ''' <summary>
    ''' Used with Me.Invoke so that DoUpdateGUI runs on the UI thread, not on the worker that calls
    ''' it.
    ''' </summary>
    Private Delegate Sub UpdateGUI()

    ''' <summary>
    ''' Kept as fields so the timer and FormClosing can test IsAlive and Abort the workers.
    ''' </summary>
    Private db2Tag As Thread = Nothing
    Private Tag2DB As Thread = Nothing
    ''' <summary>
    ''' 1-based index of the row being processed. Workers write it and Timer1Tick reads it on the UI
    ''' thread, with no locking; the timer resets it to 0 when all work ends.
    ''' </summary>
    Private CurrSong As Integer
    ''' <summary>
    ''' Row count of the current query. It is set only once a row whose file exists is reached, so
    ''' until then it keeps its previous value, starting at 0.
    ''' </summary>
    Private MaxSongs As Integer
    ''' <summary>
    ''' BASS stream handle opened per file in SaveTag2DB; 0 until the first stream is created.
    ''' </summary>
    Private cuePlayer As Integer = 0

    Public Sub New()
        '
        ' The InitializeComponent() call is required for Windows Forms designer support.
        '
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Each caption is looked up in the language strings under a key equal to the control's name.
    ''' </summary>
    Private Sub FormTaggerLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Text = Lang.GetString(Var.PluginFileName, "TagsTitle", "")
        topLabel.Text = Lang.GetString(Var.PluginFileName, "TagsDescription", "")
        grFields.Text = Lang.GetString(Var.PluginFileName, "grFields", "")
        ckArtist.Text = Lang.GetString(Var.PluginFileName, "ckArtist", "")
        ckTitle.Text = Lang.GetString(Var.PluginFileName, "ckTitle", "")
        ckAlbum.Text = Lang.GetString(Var.PluginFileName, "ckAlbum", "")
        ckComposer.Text = Lang.GetString(Var.PluginFileName, "ckComposer", "")
        ckCopyright.Text = Lang.GetString(Var.PluginFileName, "ckCopyright", "")
        ckComments.Text = Lang.GetString(Var.PluginFileName, "ckComments", "")
        ckTrack.Text = Lang.GetString(Var.PluginFileName, "ckTrack", "")
        ckDisc.Text = Lang.GetString(Var.PluginFileName, "ckDisc", "")
        ckYear.Text = Lang.GetString(Var.PluginFileName, "ckYear", "")
        ckBpm.Text = Lang.GetString(Var.PluginFileName, "ckBpm", "")
        ckCue.Text = Lang.GetString(Var.PluginFileName, "ckCue", "")
        CKTrackImage.Text = Lang.GetString(Var.PluginFileName, "CKTrackImage", "")
        butDB2Tag.Text = Lang.GetString(Var.PluginFileName, "butDB2Tag", "")
        butTag2DB.Text = Lang.GetString(Var.PluginFileName, "butTag2DB", "")
        butClose.Text = Lang.GetString(Var.PluginFileName, "butClose", "")
    End Sub

    ''' <summary>
    ''' Removes every character in the class (slashes, colon, wildcards, quotes, space, equals,
    ''' angle, curly, square and round brackets, underscore, pipe); dots and letters survive, so "My
    ''' Song (Live).mp3" becomes "MySongLive.mp3".
    ''' </summary>
    Private Function BuildFilename(ByVal OriginalName As String) As String
        Const Pattern As String = "[\\\/:\*\?""' =<>\{\}\[\]\(\)_|]"
        Dim rgx As New Regex(Pattern)
        Return rgx.Replace(OriginalName, "")
    End Function

    ''' <summary>
    ''' A Thread that has not started reports IsAlive False, so whenever the previous worker is not
    ''' running a fresh background thread replaces it. Both buttons stay disabled while a worker
    ''' runs, which keeps Start from being called on a live thread.
    ''' </summary>
    Private Sub ButDB2TagClick(ByVal sender As Object, ByVal e As EventArgs) Handles butDB2Tag.Click

        If db2Tag Is Nothing Then
            db2Tag = New Thread(AddressOf SaveDB2Tag)
        End If
        If Not (db2Tag.IsAlive) Then
            db2Tag = New Thread(AddressOf SaveDB2Tag)
            db2Tag.IsBackground = True
        End If
        ' Disabling both buttons keeps the two workers from running together and overwriting the
        ' shared progress counters.
        butDB2Tag.Enabled = False
        butTag2DB.Enabled = False
        timer1.Start()
        db2Tag.Start()

    End Sub

    ''' <summary>
    ''' Runs on the worker thread and reads the checkbox states directly from there.
    ''' </summary>
    Private Sub SaveDB2Tag()

        Dim res As New DataSet
        ' The enum values are concatenated as their numbers, so podcasts and internet streams are
        ' left out.
        Dim sq As String = "SELECT * FROM `songs` WHERE `song_type` <> " & Tracks.TrackTypes.Podcast &
                           " AND `song_type` <> " & Tracks.TrackTypes.InternetStream & ";"
        ' MysqlQuery fills res and returns the row count; the loop relies on Tables(0) holding
        ' that many rows.
        Dim numres As Integer = Var.MyHost.MysqlQuery(sq, res)

        If numres > 0 Then

            CurrSong = 1

            For x As Integer = 0 To numres - 1

                ' Rows whose file is missing are skipped without touching the counters, so the
                ' displayed count can jump ahead.
                If System.IO.File.Exists(res.Tables(0).Rows(x)("path").ToString) Then

                    ' Clearing attributes such as read-only lets TagLib write; if that fails, the
                    ' save is still attempted.
                    Try
                        System.IO.File.SetAttributes(res.Tables(0).Rows(x)("path").ToString, FileAttributes.Normal)
                    Catch ex2 As Exception
                    End Try
                    ' Adds 100 ms per existing file, so 1,000 files take at least 100 seconds.
                    Thread.Sleep(100)

                    ' Row x = 0 shows as 1 of numres.
                    CurrSong = x + 1
                    MaxSongs = numres

                    Dim song As TagLib.File = Nothing

                    Try

                        song = TagLib.File.Create(res.Tables(0).Rows(x)("path").ToString)
                        ' Files TagLib reports as not writeable are left unchanged and still
                        ' disposed in Finally.
                        If song.Writeable Then

                            If ckArtist.Checked Then
                                ' Replaces all performers in the file with a single entry holding
                                ' the database value.
                                song.Tag.Performers = New String() {res.Tables(0).Rows(x)("artist").ToString}
                            End If

                            If ckTitle.Checked = True Then
                                song.Tag.Title = res.Tables(0).Rows(x)("title").ToString
                            End If

                            If ckAlbum.Checked = True Then
                                song.Tag.Album = res.Tables(0).Rows(x)("album").ToString
                            End If

                            If ckComposer.Checked = True Then
                                song.Tag.Composers = New String() {res.Tables(0).Rows(x)("composer").ToString}
                            End If

                            If ckCopyright.Checked = True Then
                                song.Tag.Copyright = res.Tables(0).Rows(x)("copyright").ToString
                            End If

                            If ckComments.Checked = True Then
                                ' A DBNull comment leaves the file's comment as it is, whereas
                                ' other text columns are written through ToString, where DBNull
                                ' becomes an empty string.
                                If Not IsDBNull(res.Tables(0).Rows(x)("comments")) Then
                                    song.Tag.Comment = res.Tables(0).Rows(x)("comments").ToString
                                End If
                            End If

                            If ckYear.Checked = True Then
                                ' A non-numeric year leaves the file's year unchanged, unlike
                                ' disc, track and BPM, which are reset to 0.
                                If IsNumeric(res.Tables(0).Rows(x)("year")) Then
                                    ' "2003" converts to 2003, a fractional value is rounded, and
                                    ' a negative value throws an overflow that the outer Catch
                                    ' logs as an open failure.
                                    song.Tag.Year = CType(res.Tables(0).Rows(x)("year"), UInt32)
                                End If
                            End If

                            If ckDisc.Checked = True Then
                                If IsNumeric(res.Tables(0).Rows(x)("disc_no")) Then
                                    song.Tag.Disc = CType(res.Tables(0).Rows(x)("disc_no"), UInt32)
                                Else
                                    ' 0 is the value TagLib uses for no disc number, so a
                                    ' non-numeric database value clears it.
                                    song.Tag.Disc = 0
                                End If
                            End If

                            If ckTrack.Checked = True Then
                                If IsNumeric(res.Tables(0).Rows(x)("track_no")) Then
                                    song.Tag.Track = CType(res.Tables(0).Rows(x)("track_no"), UInt32)
                                Else
                                    song.Tag.Track = 0
                                End If
                            End If

                            If ckBpm.Checked Then
                                If IsNumeric(res.Tables(0).Rows(x)("bpm")) Then
                                    song.Tag.BeatsPerMinute = CType(res.Tables(0).Rows(x)("bpm"), UInt32)
                                Else
                                    song.Tag.BeatsPerMinute = 0
                                End If
                            End If

                            If ckCue.Checked Then
                                ' The cue_times text is carried in the tag's MusicIP ID field, not
                                ' in a field of its own.
                                song.Tag.MusicIpId = res.Tables(0).Rows(x)("cue_times").ToString
                            End If

                            ' A failed save is only logged, and the loop moves on to the next row.
                            Try
                                song.Save()
                            Catch ex As Exception
                                garraVan.Utils.LogMe("Tagger Error: Tags cannot be saved! " & res.Tables(0).Rows(x)("path").ToString, True)
                            End Try

                        End If

                    Catch ex As Exception

                        ' Any exception from Create or from setting a field ends up here, so this
                        ' message also covers conversion errors.
                        garraVan.Utils.LogMe("Tagger Error: File cannot be opened! " & res.Tables(0).Rows(x)("path").ToString, True)

                    Finally

                        If Not (song Is Nothing) Then
                            song.Dispose()
                        End If
                    End Try


                End If

            Next

        End If

        ' Aborting its own thread raises ThreadAbortException and ends the worker; nothing after
        ' this line runs.
        res.Dispose()

        Thread.CurrentThread.Abort()


    End Sub

    ''' <summary>
    ''' Same thread handling as ButDB2TagClick, for the file-to-database direction.
    ''' </summary>
    Private Sub ButTag2DBClick(ByVal sender As Object, ByVal e As EventArgs) Handles butTag2DB.Click
        If Tag2DB Is Nothing Then
            Tag2DB = New Thread(AddressOf SaveTag2DB)
        End If
        If Not (Tag2DB.IsAlive) Then
            Tag2DB = New Thread(AddressOf SaveTag2DB)
            Tag2DB.IsBackground = True
        End If
        butTag2DB.Enabled = False
        butDB2Tag.Enabled = False
        timer1.Start()
        Tag2DB.Start()
    End Sub

    Private Sub SaveTag2DB()

        Dim sqlQuery As String = Nothing
        Dim res As New DataSet

        ' Only the path is needed, because every value comes from the file's tags.
        sqlQuery = "SELECT `path` FROM `songs` WHERE `song_type` <> " & Tracks.TrackTypes.InternetStream &
                   " AND `song_type` <> " & Tracks.TrackTypes.Podcast & ";"
        Dim numres As Integer = Var.MyHost.MysqlQuery(sqlQuery, res)
        If (numres > 0) Then
            CurrSong = 1
            For x As Integer = 0 To numres - 1

                Dim filePath = res.Tables(0).Rows(x)("path").ToString()
                If System.IO.File.Exists(filePath) Then
                    CurrSong = x + 1
                    MaxSongs = numres
                    ' Empty holder that BASS_TAG_GetFromFile fills for the stream created below.
                    Dim info As New TAG_INFO(filePath)

                    Try
                        ' The stream handle is freed further down, inside the branch where tags
                        ' were read.
                        cuePlayer = Bass.BASS_StreamCreateFile(filePath, 0, 0, BASSFlag.BASS_DEFAULT)

                        ' If no tags can be read, the row is skipped and nothing is written.
                        If (BassTags.BASS_TAG_GetFromFile(cuePlayer, info)) Then

                            ' Collects "`column`='value'," pairs. Tags that are empty or not
                            ' checked are left out, so their database columns keep their values.
                            Dim updateText As String = ""

                            If ckArtist.Checked AndAlso Not String.IsNullOrEmpty(info.artist) Then updateText += "`artist`='" & garraVan.Utils.QueryFix(info.artist.Trim()) & "',"
                            If ckTitle.Checked AndAlso Not String.IsNullOrEmpty(info.title) Then updateText += "`title`='" & garraVan.Utils.QueryFix(info.title.Trim()) & "',"
                            If ckAlbum.Checked AndAlso Not String.IsNullOrEmpty(info.album) Then updateText += "`album`='" & garraVan.Utils.QueryFix(info.album.Trim()) & "',"
                            If ckComposer.Checked AndAlso Not String.IsNullOrEmpty(info.composer) Then updateText += "`composer`='" & garraVan.Utils.QueryFix(info.composer.Trim()) & "',"

                            ' TOPE is the ID3v2 frame for the original artist.
                            If ckOriginalArtist.Checked AndAlso Not String.IsNullOrEmpty(info.NativeTag("TOPE")) Then updateText += "`original_artist`='" & garraVan.Utils.QueryFix(info.NativeTag("TOPE").Trim()) & "',"

                            If ckPublisher.Checked AndAlso Not String.IsNullOrEmpty(info.publisher) Then updateText += "`publisher`='" & garraVan.Utils.QueryFix(info.publisher.Trim()) & "',"
                            If ckISRC.Checked AndAlso Not String.IsNullOrEmpty(info.isrc) Then updateText += "`isrc`='" & garraVan.Utils.QueryFix(info.isrc.Trim()) & "',"

                            ' Year, track and disc go in as quoted text as read, so a track tag
                            ' "3/12" is stored as "3/12".
                            If ckYear.Checked AndAlso Not String.IsNullOrEmpty(info.year) Then updateText += "`year`='" & garraVan.Utils.QueryFix(info.year.Trim()) & "',"
                            If ckTrack.Checked AndAlso Not String.IsNullOrEmpty(info.track) Then updateText += "`track_no`='" & garraVan.Utils.QueryFix(info.track.Trim()) & "',"
                            If ckDisc.Checked AndAlso Not String.IsNullOrEmpty(info.disc) Then updateText += "`disc_no`='" & garraVan.Utils.QueryFix(info.disc.Trim()) & "',"
                            If ckCopyright.Checked AndAlso Not String.IsNullOrEmpty(info.copyright) Then updateText += "`copyright`='" & garraVan.Utils.QueryFix(info.copyright.Trim()) & "',"
                            If ckBpm.Checked AndAlso Not String.IsNullOrEmpty(info.bpm) Then updateText += "`bpm`='" & garraVan.Utils.QueryFix(info.bpm.Trim()) & "',"

                            If ckComments.Checked AndAlso Not String.IsNullOrEmpty(info.comment) Then updateText += "`comments`='" & garraVan.Utils.QueryFix(info.comment.Trim()) & "',"
                            If ckCue.Checked Then

                                Dim cueData As String = Tracks.ID3CueData(filePath)

                                ' Cue data is used only if it contains "&sta=". Every comma in it
                                ' then becomes a period, so "&sta=1,5" is stored as "&sta=1.5".
                                If (Not (String.IsNullOrEmpty(cueData)) AndAlso cueData.Contains("&sta=")) Then
                                    updateText += "`cue_times`='" & garraVan.Utils.QueryFix(cueData).ToString().Replace(",", ".") & "',"

                                End If

                            End If

                            ' Artwork is exported only if the checkbox and the global artwork
                            ' setting are both on and the file has at least one picture.
                            If (CKTrackImage.Checked AndAlso Vars.EnableArtwork AndAlso info.PictureCount > 0) Then


                                ' If creating the folder fails, the error is swallowed and the
                                ' check below skips the artwork.
                                If Not (Directory.Exists(Vars.ArtworkPath)) Then
                                    Try
                                        Directory.CreateDirectory(Vars.ArtworkPath)
                                    Catch ex As Exception
                                    End Try

                                End If


                                If (Directory.Exists(Vars.ArtworkPath)) Then
                                    Dim imageFilename As String = ""
                                    ' The image is named after the audio file's base name, so
                                    ' "C:\a\song.mp3" and "D:\b\song.flac" share song.jpg.
                                    imageFilename = Path.GetFileNameWithoutExtension(res.Tables(0).Rows(x)("path").ToString) & ".jpg"

                                    If Not (String.IsNullOrEmpty(info.album)) Then

                                        ' An existing image is never overwritten, but the album_art
                                        ' column is still set to its name. Without an album tag
                                        ' the column is not touched at all.
                                        If Not (System.IO.File.Exists(Vars.ArtworkPath & "\" & imageFilename)) Then

                                            Dim albumImage As System.Drawing.Image = Nothing

                                            ' If the first picture can't be decoded, albumImage
                                            ' stays Nothing and only the column update below
                                            ' happens.
                                            Try
                                                albumImage = info.PictureGetImage(0)
                                            Catch ex As Exception
                                            End Try
                                            If (albumImage IsNot Nothing) Then
                                                Try

                                                    albumImage.Save(Path.Combine(Vars.ArtworkPath, imageFilename), System.Drawing.Imaging.ImageFormat.Jpeg)
                                                    info.PictureGetImage(0).Dispose()
                                                Catch ex As Exception
                                                Finally
                                                    albumImage.Dispose()
                                                End Try
                                            End If
                                        End If
                                        updateText += "`album_art`='" & garraVan.Utils.QueryFix(imageFilename) & "',"
                                    End If
                                End If
                            End If

                            ' Drops the trailing comma: "`title`='X',`year`='2001'," becomes
                            ' "`title`='X',`year`='2001'".
                            updateText = updateText.TrimEnd(","c)

                            ' When no field qualified, no UPDATE is sent for this file.
                            If Not (String.IsNullOrEmpty(updateText)) Then
                                ' The row is matched by the same path it was selected with.
                                Dim str2 As String = "UPDATE `songs` SET " & updateText & " WHERE `path`='" & garraVan.Utils.QueryFix(res.Tables(0).Rows(x)("path").ToString) & "';"
                                Var.MyHost.MysqlInsert(str2)
                                str2 = Nothing
                            End If

                            Bass.BASS_StreamFree(cuePlayer)

                            updateText = Nothing

                        End If


                    Catch ex As Exception
                        ' Errors for a file are shown in a message box from the worker thread, and
                        ' the loop then continues with the next row.
                        MsgBox(ex.Message & Environment.NewLine & ex.StackTrace)
                    Finally
                        info = Nothing
                    End Try
                End If
            Next

            ' Sets the host's category reload flag on the UI thread, only after a run that
            ' returned rows.
            Me.Invoke(New UpdateGUI(AddressOf DoUpdateGUI))

        End If
        res.Dispose()
        sqlQuery = Nothing
        numres = Nothing

        Thread.CurrentThread.Abort()
    End Sub

    ''' <summary>
    ''' Runs on the UI thread through Invoke from SaveTag2DB; SaveDB2Tag does not call it.
    ''' </summary>
    Private Sub DoUpdateGUI()
        Var.MyHost.ReloadCategories = True
    End Sub

    Private Sub ButCloseClick(ByVal sender As Object, ByVal e As EventArgs) Handles butClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Polls the counters the workers write and derives the button states from the threads'
    ''' IsAlive.
    ''' </summary>
    Private Sub Timer1Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer1.Tick

        lbStatus.Text = CurrSong & "\" & MaxSongs
        progressBar1.Maximum = MaxSongs
        ' While MaxSongs is still 0 and CurrSong is 1, the value is left alone, so Value never
        ' exceeds Maximum.
        If (CurrSong <= progressBar1.Maximum) Then
            progressBar1.Value = CurrSong
        End If

        Dim workerRunning As Boolean = False

        If Not (db2Tag Is Nothing) Then
            If db2Tag.IsAlive Then
                workerRunning = True
                butDB2Tag.Enabled = False
            Else
                ' A finished worker's button comes back only if the other worker isn't running.
                butDB2Tag.Enabled = Tag2DB Is Nothing OrElse Not Tag2DB.IsAlive
            End If
        End If

        If Not Tag2DB Is Nothing Then
            If Tag2DB.IsAlive Then
                workerRunning = True
                butTag2DB.Enabled = False
            Else
                butTag2DB.Enabled = db2Tag Is Nothing OrElse Not db2Tag.IsAlive
            End If
        End If

        ' Once neither thread is alive, both buttons are re-enabled and polling stops; the
        ' progress bar keeps its last value.
        If workerRunning = False Then
            CurrSong = 0
            butDB2Tag.Enabled = True
            butTag2DB.Enabled = True
            timer1.Stop()

        End If
    End Sub

    ''' <summary>
    ''' While a worker is alive, closing asks for confirmation. Cancel keeps the form open, and OK
    ''' aborts both threads.
    ''' </summary>
    Private Sub FormTaggerFormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        Dim workerRunning As Boolean = False
        If Not db2Tag Is Nothing Then
            If (db2Tag.IsAlive) Then
                workerRunning = True
            End If
        End If
        If Not (Tag2DB Is Nothing) Then
            If Tag2DB.IsAlive Then
                workerRunning = True
            End If
        End If
        If workerRunning Then
            If (MsgBox("Are you sure you want to quit?", MsgBoxStyle.OkCancel, "Warning!") <> MsgBoxResult.Ok) Then
                e.Cancel = True
            Else
                ' Each Abort has its own Try, because one of the two threads may still be Nothing.
                Try
                    db2Tag.Abort()
                Catch ex As Exception
                End Try
                Try
                    Tag2DB.Abort()
                Catch ex As Exception
                End Try
            End If
        End If

    End Sub

#Region "Right Click Menu"

    ''' <summary>
    ''' Each control in grFields is cast to CheckBox, so any other control type in the group would
    ''' throw InvalidCastException.
    ''' </summary>
    Private Sub SelectAllToolStripMenuItemClick(ByVal sender As Object, ByVal e As EventArgs) Handles selectAllToolStripMenuItem.Click

        For Each box As CheckBox In grFields.Controls
            box.Checked = True
        Next
    End Sub

    Private Sub SelectNoneToolStripMenuItemClick(ByVal sender As Object, ByVal e As EventArgs) Handles selectNoneToolStripMenuItem.Click
        For Each box As CheckBox In grFields.Controls
            box.Checked = False
        Next
    End Sub

    ''' <summary>
    ''' Flips each box in grFields, with the same CheckBox cast as Select All.
    ''' </summary>
    Private Sub InverseSelectionToolStripMenuItemClick(ByVal sender As Object, ByVal e As EventArgs) Handles inverseSelectionToolStripMenuItem.Click
        For Each box As CheckBox In grFields.Controls
            If (box.Checked) Then
                box.Checked = False
            Else
                box.Checked = True
            End If
        Next
    End Sub

#End Region


End Class
