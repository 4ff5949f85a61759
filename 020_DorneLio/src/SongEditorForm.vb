Imports System.IO
Imports Microsoft.VisualBasic.FileIO
Imports Un4seen.Bass
Imports Un4seen.Bass.Misc
Imports garraVan

Public Class SongEditorForm
    ''' <summary>
    ''' Gate for the grid handlers: False while code fills or edits the grid, so
    ''' dtSongs_CellValueChanged does not write back; saveData and AddTitleButton_Click do nothing
    ''' until it is True.
    ''' </summary>
    Private isLoaded As Boolean = False
    ''' <summary>
    ''' Track id passed to TrackPlayer.LoadInfo; the form loads data only when it is greater than
    ''' zero.
    ''' </summary>
    Private newID As Integer = 0
    ''' <summary>
    ''' Marker file path: same folder and base name as the audio file with a .txt extension, e.g.
    ''' C:\Music\mix.mp3 gives C:\Music\mix.txt.
    ''' </summary>
    Private fName As String = ""
    ''' <summary>
    ''' One entry per marker, in the same order as the grid rows. GetDisplayName always contains " -
    ''' ", so it is never empty, UpdateList gives every entry a row, and list index equals row
    ''' index.
    ''' </summary>
    Private Tracks As New List(Of SongEntry)
    Private WithEvents CurSong As TrackPlayer = Nothing
    ''' <summary>
    ''' Flipped by each low-quality redraw request so that only every second such request actually
    ''' renders.
    ''' </summary>
    Private drawToggle As Boolean
    Private lastBytePosition As Long = -100
    ''' <summary>
    ''' Visible frame window passed to CreateBitmap and GetBytePositionFromX; -1 for both ends means
    ''' the whole waveform, and drawPosition moves the window in zoom mode.
    ''' </summary>
    Private startFrame As Integer = -1
    Private startBytes As Long = -1
    Private endFrame As Integer = -1
    ''' <summary>
    ''' Width of the zoom window in seconds, converted to frames with Position2Frames.
    ''' </summary>
    Private zoomSeconds As Single = 10
    Private zoomMode As Boolean = False
    Private myWaveForm As WaveForm = Nothing
    Private tmrWave As BASSTimer = Nothing
    ''' <summary>
    ''' Playhead timer period in milliseconds.
    ''' </summary>
    Private tmrInterval As Integer = 50
    ''' <summary>
    ''' Tick counter for tmrWavePosition, used to thin out playhead redraws.
    ''' </summary>
    Private oCount As Integer
    ''' <summary>
    ''' True between a single-click mouse down and mouse up on the waveform; while set, mouse moves
    ''' drag the selected marker's time.
    ''' </summary>
    Private MouseOverImage As Boolean = False
    Private validTitles As New List(Of String)

    ''' <summary>
    ''' Import outcome; any value other than OK stops reading the file and picks the message that is
    ''' shown.
    ''' </summary>
    Public Enum ImportStatus
        InvalidFields = 0
        IncompleteFields = 1
        DuplicateFields = 2
        EmptyFile = 3
        InvalidValue = 4
        OK = 5
    End Enum

    ''' <summary>
    ''' One marker: start time in seconds plus the text tags written to each line of the marker
    ''' file.
    ''' </summary>
    Private Class SongEntry
        Public Time As Double = 0.0
        Public Artist As String = ""
        Public Title As String = ""
        Public Album As String = ""
        Public Year As String = ""
        Public Image As String = ""

        Public Sub New(ByVal songTime As Double,
                       ByVal songArtist As String,
                       ByVal songTitle As String,
                       ByVal songAlbum As String,
                       ByVal songYear As String,
                       ByVal songImage As String)
            Me.Time = songTime
            Me.Artist = songArtist
            Me.Title = songTitle
            Me.Album = songAlbum
            Me.Year = songYear
            Me.Image = songImage
        End Sub

        ''' <summary>
        ''' Label used both to draw the marker on the waveform and to find it again in RemoveMarker,
        ''' e.g. "Artist - Title".
        ''' </summary>
        Public Function GetDisplayName() As String
            Return JoinParts(Me.Artist, " - ", Me.Title)
        End Function

        Friend Shared Function JoinParts(ByVal first As String, ByVal separator As String, ByVal second As String) As String
            Return first & separator & second
        End Function
    End Class

    Private Class ParsedField
        Public Index As Integer = -1
        Public Key As String = ""
        Public Label As String = ""
        Public Category As String = ""
        Public Group As String = ""
        Public Note As String = ""
    End Class

    ''' <summary>
    ''' Stores the track id for the Load handler and closes the form at once when the Vars check
    ''' returns False.
    ''' </summary>
    Public Sub New(ByVal songID As Integer)
        InitializeComponent()
        newID = songID
        If Not Vars.LP5njU8hi8nyPk6Jju3Nu9nYr0ftGy1i() Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Applies the always-on-top setting and loads data only for a positive track id, so with an id
    ''' of zero no player or waveform is created.
    ''' </summary>
    Private Sub SongEditorForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.TopMost = Vars.AlwaysOnTop

        If newID > 0 Then
            LoadSongsFromFile()
        End If
    End Sub

    ''' <summary>
    ''' Sets up playback and the waveform before reading the file, so UpdateList can add markers. A
    ''' missing file simply leaves the list empty.
    ''' </summary>
    Friend Sub LoadSongsFromFile()
        Dim inputLine As String
        Dim lineInfo() As String
        Dim mySongTime As Double
        Dim artist As String
        Dim title As String
        Dim album As String
        Dim year As String
        Dim imageFile As String
        Dim entry As SongEntry

        isLoaded = False
        tmrWave = New BASSTimer(tmrInterval)
        AddHandler tmrWave.Tick, AddressOf tmrWavePosition
        CurSong = New TrackPlayer
        CurSong.LoadInfo(newID, False, False)
        fName = Path.GetDirectoryName(CurSong.TrackData.Path) & "\" & Path.GetFileNameWithoutExtension(CurSong.TrackData.Path) & ".txt"
        ' The player is created before setWaveForm because SyncPlayback needs the player's channel
        ' id.
        CurSong.Create(SoundCards.Preview, False, True)
        setWaveForm()
        tmrWave.Start()

        If File.Exists(fName) Then
            Dim m_file As New StreamReader(fName)
            Try
                ' Reads until Peek reports the end of the stream; blank lines are skipped after
                ' trimming.
                While m_file.Peek <> -1
                    inputLine = m_file.ReadLine.Trim

                    If Not String.IsNullOrEmpty(inputLine) Then
                        ' Empty fields are kept, so values are taken by position among all
                        ' fields.
                        lineInfo = inputLine.Split(New Char() {"|"c}, StringSplitOptions.None)
                        mySongTime = 0.0
                        artist = ""
                        title = ""
                        album = ""
                        year = ""
                        imageFile = ""
                        ' Missing trailing fields stay empty, e.g. "95|Band|Song" gives time 95,
                        ' artist Band, title Song and empty album, year and image.
                        If lineInfo.Length >= 1 Then
                            ' A non-numeric time such as "abc" leaves the time at 0 instead of
                            ' making CDbl throw.
                            If IsNumeric(lineInfo(0)) Then
                                mySongTime = CDbl(lineInfo(0).Trim)
                            End If
                        End If
                        If lineInfo.Length >= 2 Then
                            artist = lineInfo(1).Trim
                        End If
                        If lineInfo.Length >= 3 Then
                            title = lineInfo(2).Trim
                        End If
                        If lineInfo.Length >= 4 Then
                            album = lineInfo(3).Trim
                        End If
                        If lineInfo.Length >= 5 Then
                            year = lineInfo(4).Trim
                        End If
                        If lineInfo.Length >= 6 Then
                            imageFile = lineInfo(5).Trim
                        End If
                        entry = New SongEntry(mySongTime, artist, title, album, year, imageFile)
                        Tracks.Add(entry)
                    End If
                End While
            Catch exp As Exception
                ' A read error ends the loop; entries already read stay in Tracks and are still
                ' shown.
                MsgBox(exp.Message)
            Finally
                m_file.Dispose()
            End Try
        End If
        UpdateList(False)

        ' Each low-quality call flips drawToggle, so of two calls in a row exactly one renders
        ' whatever the toggle's starting state.
        setTimeInfo(False)
        isLoaded = True
        setTimeInfo(False)
    End Sub

    ''' <summary>
    ''' Rebuilds the grid and the waveform markers from Tracks. It keeps the previously selected row
    ''' index unless selectLast asks for the last row, and it clears isLoaded so the row additions
    ''' do not re-enter dtSongs_CellValueChanged.
    ''' </summary>
    Private Sub UpdateList(ByVal selectLast As Boolean)
        isLoaded = False
        Dim selection As Integer = 0
        If Not selectLast And dtSongs.Rows.Count > 0 Then
            If dtSongs.SelectedRows.Count > 0 Then
                selection = dtSongs.SelectedRows(0).Index
            End If
        End If
        dtSongs.Rows.Clear()

        Try
            For Each track As SongEntry In Tracks
                If Not String.IsNullOrEmpty(track.GetDisplayName) Then
                    dtSongs.Rows.Add(New String() {track.Time.ToString, track.Artist, track.Title, track.Album, track.Year, track.Image})
                    myWaveForm.AddMarker(track.GetDisplayName, track.Time)
                End If
            Next

            If dtSongs.Rows.Count > 0 Then
                If selectLast Then
                    selection = dtSongs.Rows.Count - 1
                End If
                If (dtSongs.Rows.Count >= selection) And selection >= 0 Then
                    dtSongs.Rows(selection).Selected = True
                End If
            Else
                setTimeInfo(False)
            End If
            setTimeInfo(False)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        isLoaded = True
    End Sub

    ''' <summary>
    ''' Writes every entry as time|artist|title|album|year|image, sorted by time, with the time
    ''' rounded to whole seconds and any decimal comma turned into a dot, e.g. 95.6 becomes
    ''' "96|Band|Song|Album|1999|". It writes nothing while isLoaded is False.
    ''' </summary>
    Private Sub saveData()
        If isLoaded Then
            Try
                ' The file is emptied first because FileMode.OpenOrCreate does not truncate;
                ' without this, shorter new content would leave the tail of the old file behind.
                File.WriteAllText(fName, "")
            Catch ex As Exception
            End Try

            Try
                Using writer As New StreamWriter(File.Open(fName, FileMode.OpenOrCreate))
                    Tracks.Sort(Function(first As SongEntry, second As SongEntry) first.Time.CompareTo(second.Time))

                    For Each mSong As SongEntry In Tracks
                        writer.WriteLine(Math.Round(mSong.Time, 0).ToString.Replace(",", ".") & "|" & mSong.Artist & "|" & mSong.Title & "|" & mSong.Album & "|" & mSong.Year & "|" & mSong.Image)
                    Next
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The track bar value sets the waveform's pixel width, then the waveform is redrawn at high
    ''' quality for the new width.
    ''' </summary>
    Private Sub trackBar1_Scroll(sender As Object, e As EventArgs) Handles trackBar1.Scroll
        waveFormBox.Width = trackBar1.Value
        setTimeInfo(True)
    End Sub

    ''' <summary>
    ''' Stops waveform rendering and releases the player and the timer; each is checked because they
    ''' exist only after LoadSongsFromFile ran.
    ''' </summary>
    Private Sub SongEditorForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If myWaveForm IsNot Nothing Then
            myWaveForm.RenderStop()
        End If
        If CurSong IsNot Nothing Then
            CurSong.Dispose()
            CurSong = Nothing
        End If
        If tmrWave IsNot Nothing Then
            tmrWave.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Renders the audio file in the background with float samples. A frame resolution of 0.02 s
    ''' gives 50 frames per second, so the 10-second zoom window spans 500 frames. Markers are drawn
    ''' as lines with names at alternating heights.
    ''' </summary>
    Private Sub setWaveForm()
        myWaveForm = New WaveForm(CurSong.TrackData.Path, AddressOf WaveFormCallback, Me)
        myWaveForm.FrameResolution = 0.02
        myWaveForm.CallbackFrequency = 250 ' every 250ms
        myWaveForm.ColorBackground = Color.FromArgb(Vars.ColorScheme.Tracks.waveBackground)
        myWaveForm.ColorLeft = Color.FromArgb(Vars.ColorScheme.Tracks.waveForm)
        myWaveForm.ColorRight = Color.FromArgb(Vars.ColorScheme.Tracks.waveForm)
        myWaveForm.ColorLeftEnvelope = Color.GreenYellow
        myWaveForm.ColorRightEnvelope = Color.Green
        myWaveForm.DrawWaveForm = WaveForm.WAVEFORMDRAWTYPE.Mono
        myWaveForm.DrawEnvelope = False
        myWaveForm.ColorMarker = Color.FromArgb(Vars.ColorScheme.Tracks.MarkerColor)
        myWaveForm.DrawMarker = WaveForm.MARKERDRAWTYPE.Line Or WaveForm.MARKERDRAWTYPE.Name Or WaveForm.MARKERDRAWTYPE.NamePositionAlternate
        myWaveForm.MarkerLength = 0.7F
        myWaveForm.RenderStart(True, BASSFlag.BASS_SAMPLE_FLOAT)
        myWaveForm.SyncPlayback(CurSong.TrackData.PlayerID)
    End Sub

    ''' <summary>
    ''' Called during rendering; partial results go through the toggled low-quality path and the
    ''' final result is drawn once at high quality.
    ''' </summary>
    Private Sub WaveFormCallback(framesDone As Integer, framesTotal As Integer, elapsedTime As TimeSpan, finished As Boolean)
        setTimeInfo(False)

        If finished Then
            setTimeInfo(True)
        End If
    End Sub

    ''' <summary>
    ''' Draws the waveform and markers as the picture box's background image, leaving the foreground
    ''' image free for the playhead line drawn by drawPosition.
    ''' </summary>
    Private Sub setTimeInfo(Optional ByVal highQuality As Boolean = False)
        If Not highQuality Then
            drawToggle = Not drawToggle
            If drawToggle Then
                Exit Sub
            End If
        End If

        If myWaveForm Is Nothing Then
            waveFormBox.BackgroundImage = Nothing
            Exit Sub
        End If

        waveFormBox.BackgroundImage = myWaveForm.CreateBitmap(waveFormBox.Width, waveFormBox.Height, startFrame, endFrame, highQuality)
    End Sub

    ''' <summary>
    ''' Draws the playhead as a one-pixel vertical line on an otherwise transparent foreground
    ''' bitmap. For example, a length of 10,000,000 bytes on a 1000-pixel box gives 10,000 bytes per
    ''' pixel, so position 2,500,000 lands at x = 250.
    ''' </summary>
    Private Sub drawPosition(ByVal bytePosition As Long, ByVal songLength As Long)
        Dim margin As Integer
        Dim lineColor As Color = myWaveForm.ColorRightEnvelope

        ' A zero length would divide by zero below, and a negative position has nothing to draw,
        ' so the line is cleared instead.
        If songLength = 0 OrElse bytePosition < 0 Then
            waveFormBox.Image = Nothing
            Exit Sub
        End If

        Dim bmp As Bitmap = Nothing
        Dim g As Graphics = Nothing
        Dim linePen As Pen = Nothing
        Dim bytesPerPixel As Double = 0
        Dim x As Integer

        Try
            ' In zoom mode, once the position comes within 10 frames of the window's right edge,
            ' the window moves so the position sits 10 frames from its left edge.
            If zoomMode Then
                songLength = myWaveForm.Frame2Bytes(endFrame) - startBytes
                margin = 10
                If bytePosition > startBytes + songLength - margin * myWaveForm.Wave.bpf Then
                    startFrame = myWaveForm.Position2Frames(bytePosition - margin * myWaveForm.Wave.bpf)
                    If startFrame < 0 Then
                        startFrame = 0
                    End If
                    startBytes = myWaveForm.Frame2Bytes(startFrame)
                    endFrame = startFrame + myWaveForm.Position2Frames(zoomSeconds) - 1
                    ' Near the end of the track the window is pinned to the last frame and keeps
                    ' its full width by moving its start back.
                    If endFrame >= myWaveForm.Wave.data.Length Then
                        endFrame = myWaveForm.Wave.data.Length - 1
                        startFrame = endFrame - myWaveForm.Position2Frames(zoomSeconds) + 1
                        startBytes = myWaveForm.Frame2Bytes(startFrame)
                    End If
                    songLength = myWaveForm.Frame2Bytes(endFrame) - startBytes
                    setTimeInfo(True)
                End If
                ' The position becomes relative to the window start so that x is measured from the
                ' left of the visible slice.
                bytePosition = bytePosition - startBytes
                bytesPerPixel = songLength / waveFormBox.Width
            Else
                bytesPerPixel = songLength / waveFormBox.Width
            End If

            linePen = New Pen(lineColor)
            bmp = New Bitmap(waveFormBox.Width, waveFormBox.Height)
            g = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            x = CInt(bytePosition / bytesPerPixel)
            g.DrawLine(linePen, x, 0, x, waveFormBox.Height - 1)
            ' White is made transparent so only the line covers the waveform background.
            bmp.MakeTransparent(Color.White)
        Catch ex As Exception
            ' On any drawing error the line is removed rather than left at a stale place.
            bmp = Nothing
        Finally
            If linePen IsNot Nothing Then
                linePen.Dispose()
            End If
            If g IsNot Nothing Then
                g.Dispose()
            End If
        End Try

        waveFormBox.Image = bmp
    End Sub

    ''' <summary>
    ''' Ignores presses in the 30-pixel bands at the top and bottom of the box. A double click plays
    ''' from the clicked spot; a single click arms marker dragging.
    ''' </summary>
    Private Sub waveFormBox_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles waveFormBox.MouseDown
        Dim bytePosition As Long

        If myWaveForm IsNot Nothing Then
            If (e.Y >= 30) And (e.Y <= waveFormBox.Height - 30) Then
                bytePosition = myWaveForm.GetBytePositionFromX(e.X, waveFormBox.Width, startFrame, endFrame)
                lastBytePosition = bytePosition

                If e.Clicks = 2 Then
                    CurSong.Play(True, bytePosition)
                Else
                    MouseOverImage = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' While dragging with a row selected, moves that entry's time to the pointer position in whole
    ''' seconds and updates the list, the grid cell and the waveform marker. isLoaded is cleared so
    ''' the cell write does not trigger a full grid rebuild.
    ''' </summary>
    Private Sub waveFormBox_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles waveFormBox.MouseMove
        Dim myTime As Double
        Dim bytePosition As Long = -1000

        If myWaveForm IsNot Nothing AndAlso (e.X >= 0) And (e.X <= waveFormBox.Width) Then
            bytePosition = myWaveForm.GetBytePositionFromX(e.X, waveFormBox.Width, startFrame, endFrame)
            If MouseOverImage Then
                If dtSongs.SelectedRows.Count > 0 Then
                    isLoaded = False
                    ' Converts bytes to seconds on the player channel and rounds, e.g. 95.4 s
                    ' becomes 95.
                    myTime = Math.Round(Bass.BASS_ChannelBytes2Seconds(CurSong.TrackData.PlayerID, bytePosition), 0)
                    Tracks(dtSongs.SelectedRows(0).Index).Time = myTime
                    dtSongs.SelectedRows(0).Cells(0).Value = myTime
                    myWaveForm.AddMarker(Tracks(dtSongs.SelectedRows(0).Index).GetDisplayName, bytePosition)
                    isLoaded = True
                    ' Two low-quality requests in a row, so one of them renders.
                    setTimeInfo(False)
                    setTimeInfo(False)
                End If
            End If
        End If
    End Sub

    Private Sub waveFormBox_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles waveFormBox.MouseUp
        If myWaveForm IsNot Nothing Then
            lastBytePosition = myWaveForm.GetBytePositionFromX(e.X, waveFormBox.Width, startFrame, endFrame)
        End If
        MouseOverImage = False
    End Sub

    ''' <summary>
    ''' Runs every 50 ms and acts only while the channel is playing.
    ''' </summary>
    Private Sub tmrWavePosition(sender As Object, e As EventArgs)
        Dim currentPosition As Long
        Dim SongLength As Long

        If Bass.BASS_ChannelIsActive(CurSong.TrackData.PlayerID) = BASSActive.BASS_ACTIVE_PLAYING Then
            currentPosition = Bass.BASS_ChannelGetPosition(CurSong.TrackData.PlayerID)
            SongLength = Bass.BASS_ChannelGetLength(CurSong.TrackData.PlayerID)

            ' After the increment the counter runs 1 to 5 and is then reset, so the line is drawn
            ' on ticks 2, 3 and 4 of each five-tick, 250 ms cycle.
            oCount = oCount + 1

            If (oCount = 0) Or (oCount = 2) Or (oCount = 3) Or (oCount = 4) Then
                'change playing Track on tracklistView
                drawPosition(currentPosition, SongLength)
            End If

            If oCount = 5 Then
                oCount = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the tag columns 1 to 5 of every row back into Tracks by row index; the time column is
    ''' not copied, since times change only by dragging on the waveform. All markers are then
    ''' cleared and re-added by UpdateList.
    ''' </summary>
    Private Sub dtSongs_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dtSongs.CellValueChanged, dtSongs.CellClick
        Dim end_row_index As Integer
        Dim index As Integer

        If isLoaded Then
            end_row_index = dtSongs.Rows.Count - 1
            myWaveForm.ClearAllMarker()

            For index = 0 To end_row_index
                Tracks(index).Artist = dtSongs.Rows(index).Cells(1).Value.ToString
                Tracks(index).Title = dtSongs.Rows(index).Cells(2).Value.ToString
                Tracks(index).Album = dtSongs.Rows(index).Cells(3).Value.ToString
                Tracks(index).Year = dtSongs.Rows(index).Cells(4).Value.ToString
                Tracks(index).Image = dtSongs.Rows(index).Cells(5).Value.ToString
            Next

            setTimeInfo(False)
            UpdateList(False)
        End If
    End Sub

    ''' <summary>
    ''' Imports a delimited file whose first row names the columns time, artist, title, album and
    ''' year. Tracks and the markers are cleared before reading, so on an error the list holds only
    ''' the rows read before it.
    ''' </summary>
    Private Sub ImportButton_Click(sender As Object, e As EventArgs) Handles ImportButton.Click
        Dim delimiterType As Integer
        Dim fields() As String
        Dim fieldParser As TextFieldParser
        Dim isFirstLine As Boolean
        Dim status As ImportStatus
        Dim timeIndex As Integer
        Dim artistIndex As Integer
        Dim titleIndex As Integer
        Dim albumIndex As Integer
        Dim yearIndex As Integer
        Dim importedSong As SongEntry

        ImportDialog.CheckFileExists = True
        ImportDialog.Filter = "Marker Files (*.txt)|*.txt"
        ImportDialog.Title = "Import Marker File"
        If ImportDialog.ShowDialog = DialogResult.OK Then
            fields = Nothing
            fieldParser = Nothing
            fieldParser = New TextFieldParser(ImportDialog.FileName)

            validTitles.Clear()
            validTitles.Add("time")
            validTitles.Add("artist")
            validTitles.Add("title")
            validTitles.Add("album")
            validTitles.Add("year")
            ' With a value of 5 neither the comma nor the semicolon branch matches, so fields are
            ' tab-separated.
            delimiterType = 5

            With fieldParser
                .TextFieldType = FieldType.Delimited
                If delimiterType = 0 Then
                    .Delimiters = New String() {","}
                ElseIf delimiterType = 1 Then
                    .Delimiters = New String() {";"}
                Else
                    .Delimiters = New String() {vbTab}
                End If
                ' Lets quoted fields contain the delimiter.
                .HasFieldsEnclosedInQuotes = True
            End With

            timeIndex = -1
            artistIndex = -1
            titleIndex = -1
            albumIndex = -1
            yearIndex = -1
            Tracks.Clear()
            If myWaveForm IsNot Nothing Then
                myWaveForm.ClearAllMarker()
            End If

            isFirstLine = True
            status = ImportStatus.OK

            Do While Not fieldParser.EndOfData
                fields = fieldParser.ReadFields

                If fields IsNot Nothing Then
                    If fields.Length > 0 Then
                        If isFirstLine Then
                            isFirstLine = False
                            For index As Integer = 0 To fields.Length - 1
                                ' Header names match without regard to case; unknown column names
                                ' are ignored.
                                Select Case fields(index).ToLower
                                    Case "time"
                                        If timeIndex <> -1 Then
                                            status = ImportStatus.DuplicateFields
                                        Else
                                            timeIndex = index
                                        End If
                                    Case "artist"
                                        If artistIndex <> -1 Then
                                            status = ImportStatus.DuplicateFields
                                        Else
                                            artistIndex = index
                                        End If
                                    Case "title"
                                        If titleIndex <> -1 Then
                                            status = ImportStatus.DuplicateFields
                                        Else
                                            titleIndex = index
                                        End If
                                    Case "album"
                                        If albumIndex <> -1 Then
                                            status = ImportStatus.DuplicateFields
                                        Else
                                            albumIndex = index
                                        End If
                                    Case "year"
                                        If yearIndex <> -1 Then
                                            status = ImportStatus.DuplicateFields
                                        Else
                                            yearIndex = index
                                        End If
                                End Select
                            Next

                            ' All five columns are required; if any is missing the import ends as
                            ' IncompleteFields.
                            If timeIndex = -1 Or artistIndex = -1 Or titleIndex = -1 Or albumIndex = -1 Or yearIndex = -1 Then
                                status = ImportStatus.IncompleteFields
                            End If
                        Else
                            importedSong = New SongEntry(0.0, "", "", "", "", "")
                            For column As Integer = 0 To fields.Length - 1
                                ' Each column is matched against the header positions; columns
                                ' with no mapping are skipped. For example, with header
                                ' "Time<TAB>Artist<TAB>Title<TAB>Album<TAB>Year", the row
                                ' "95<TAB>Band<TAB>Song<TAB>LP<TAB>1999" gives time 95.
                                Select Case column
                                    Case timeIndex
                                        ' A non-numeric time ends the whole import, and that row
                                        ' is not added.
                                        If IsNumeric(fields(column).ToString) Then
                                            importedSong.Time = CDbl(fields(column).ToString)
                                        Else
                                            status = ImportStatus.InvalidValue
                                            Exit For
                                        End If
                                    Case artistIndex
                                        importedSong.Artist = fields(column).ToString
                                    Case titleIndex
                                        importedSong.Title = fields(column).ToString
                                    Case albumIndex
                                        importedSong.Album = fields(column).ToString
                                    Case yearIndex
                                        importedSong.Year = fields(column).ToString
                                End Select
                            Next

                            If status = ImportStatus.InvalidValue Then
                                Exit Do
                            End If
                            Tracks.Add(importedSong)
                        End If
                    End If
                End If

                If status <> ImportStatus.OK Then
                    Exit Do
                End If
            Loop
            fieldParser.Close()

            ' IncompleteFields falls into the last branch and gets the general format message.
            If status = ImportStatus.DuplicateFields Then
                MsgBox("File contains one or more duplicate fields (columns).", MsgBoxStyle.Exclamation)
            ElseIf status = ImportStatus.InvalidValue Then
                MsgBox("File contains one or more invalid values (text where numbers are expected).", MsgBoxStyle.Exclamation)
            ElseIf status <> ImportStatus.OK Then
                MsgBox("Selected file is not the proper file format." & Environment.NewLine & "File contains one or more incomplete fields.", MsgBoxStyle.Exclamation)
            End If

            ' Selects the last imported row.
            UpdateList(True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an entry at the player's current position with placeholder tags numbered by the current
    ''' marker count, e.g. "Artist 3" when three markers exist.
    ''' </summary>
    Private Sub AddTitleButton_Click(sender As Object, e As EventArgs) Handles AddTitleButton.Click
        Dim newMarker As SongEntry
        If isLoaded Then
            newMarker = New SongEntry(CurSong.TrackData.Position, "Artist " & myWaveForm.GetMarkerCount, "Title " & myWaveForm.GetMarkerCount, "Album " & myWaveForm.GetMarkerCount, "", "")
            Tracks.Add(newMarker)
            UpdateList(True)
        End If
    End Sub

    ''' <summary>
    ''' The marker is removed by its display name before the entry is removed, since the name comes
    ''' from that entry.
    ''' </summary>
    Private Sub DeleteTitleButton_Click(sender As Object, e As EventArgs) Handles DeleteTitleButton.Click
        If dtSongs.SelectedRows.Count > 0 Then
            myWaveForm.RemoveMarker(Tracks(dtSongs.SelectedRows(0).Index).GetDisplayName)
            Tracks.RemoveAt(dtSongs.SelectedRows(0).Index)
            UpdateList(True)
        End If
    End Sub

    ''' <summary>
    ''' With a row selected, playback starts at that entry's time converted to bytes on the player
    ''' channel; otherwise the player is started without a position.
    ''' </summary>
    Private Sub PlayPreviewButton_Click(sender As Object, e As EventArgs) Handles PlayPreviewButton.Click
        Dim newPos As Double = 0.0
        Dim newByte As Long = 0
        If dtSongs.SelectedRows.Count > 0 Then
            newPos = Tracks(dtSongs.SelectedRows(0).Index).Time
            newByte = Bass.BASS_ChannelSeconds2Bytes(CurSong.TrackData.PlayerID, newPos)
            CurSong.Play(True, newByte)
        Else
            CurSong.Play(False, -1)
        End If
    End Sub

    Private Sub StopPreviewButton_Click(sender As Object, e As EventArgs) Handles StopPreviewButton.Click
        CurSong.StopPlayer()
    End Sub

    ''' <summary>
    ''' Saves and then closes; saveData skips the write if loading never finished.
    ''' </summary>
    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click
        saveData()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without saving; edits made since the last save are discarded.
    ''' </summary>
    Private Sub CloseButton_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

End Class
