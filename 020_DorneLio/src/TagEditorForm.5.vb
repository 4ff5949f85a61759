' Edits one track's tags and also holds the form's small UI handlers. Saving frees the current
' player, writes cue times into the file, writes the form's fields through TagLib and then
' recreates the player for the track editor. Loading reads the file's tags through BassTags into
' the same text boxes. The category and genre handlers store the chosen IDs in Vars and Settings
' only once _loaded is set. PopulateTrackList fills the start and end boxes from the categories
' table, with a "none" entry always at index 0.
Imports System.IO
Imports System.Text.RegularExpressions
Imports garraVan
Imports Un4seen.Bass.AddOn.Tags

Partial Public Class TagEditorForm
    Inherits Form

    ''' <summary>
    ''' Read only by the save-last-used handlers, which write nothing while it is False.
    ''' </summary>
    Private _loaded As Boolean

    Private Sub SaveTags(ByVal sender As Object, ByVal e As EventArgs)
        If File.Exists(CurrentTrackPlayer.TrackData.Path) Then
            ' The player is freed before the file is written and is recreated once tagging ends,
            ' even if TagLib could not open the file.
            CurrentTrackPlayer.FreePlayer()
            ' The same cue-time value is also stored in the MusicIpId tag below, so the file
            ' carries it in two places.
            SetId3CueData(CurrentTrackPlayer.TrackData.Path, GetCueTimes(CurrentTrackPlayer.TrackData))

            Dim tagFile As TagLib.File
            Try
                tagFile = TagLib.File.Create(CurrentTrackPlayer.TrackData.Path)
            Catch ex As Exception
                ' On a failed open, tagFile stays Nothing, so the whole tag block is skipped.
                MsgBox("dialog_track.error_cannot_tag_file", MsgBoxStyle.OkOnly, Nothing)
                tagFile = Nothing
            End Try

            If tagFile IsNot Nothing Then
                Try
                    ' A file that is not writeable is left unchanged, with no message.
                    If tagFile.Writeable Then
                        tagFile.Tag.Performers = New String() {ArtistTextBox.Text}
                        tagFile.Tag.Title = TitleTextBox.Text
                        tagFile.Tag.Album = AlbumTextBox.Text
                        tagFile.Tag.Composers = New String() {ArtistBox.Text}
                        tagFile.Tag.Copyright = AlbumBox.Text
                        tagFile.Tag.Comment = CommentsBox.Text
                        ' A non-numeric year leaves the existing Year tag as it is, while a
                        ' non-numeric disc, track or BPM sets that tag to 0. CUInt rounds, so
                        ' "120.6" becomes 121. A negative entry such as "-1" passes IsNumeric but
                        ' CUInt throws, and the outer Catch reports it.
                        If IsNumeric(YearTextBox.Text) Then
                            tagFile.Tag.Year = CUInt(YearTextBox.Text)
                        End If
                        If IsNumeric(DiscTextBox.Text) Then
                            tagFile.Tag.Disc = CUInt(DiscTextBox.Text)
                        Else
                            tagFile.Tag.Disc = 0
                        End If
                        If IsNumeric(TrackNumberTextBox.Text) Then
                            tagFile.Tag.Track = CUInt(TrackNumberTextBox.Text)
                        Else
                            tagFile.Tag.Track = 0
                        End If
                        If IsNumeric(BpmTextBox.Text) Then
                            tagFile.Tag.BeatsPerMinute = CUInt(BpmTextBox.Text)
                        Else
                            tagFile.Tag.BeatsPerMinute = 0
                        End If
                        tagFile.Tag.MusicIpId = GetCueTimes(CurrentTrackPlayer.TrackData)
                        ' A failed save has its own message, so it is not reported as a read
                        ' error. The Finally below disposes the file on every path.
                        Try
                            tagFile.Save()
                        Catch ex As Exception
                            MsgBox("dialog_track.error_cannot_write_tag", MsgBoxStyle.OkOnly, Nothing)
                        End Try
                    End If
                Catch ex As Exception
                    MsgBox("dialog_track.error_cannot_read_tag" & ex.Message & ex.StackTrace, MsgBoxStyle.OkOnly, Nothing)
                Finally
                    tagFile.Dispose()
                End Try
            End If

            CurrentTrackPlayer.Create(SoundCard.CardTypes.TrackEditor, False, False)
        End If
    End Sub

    Private Sub LoadTagFields(ByVal sender As Object, ByVal e As EventArgs)
        Dim tags As TAG_INFO
        If File.Exists(CurrentTrackPlayer.TrackData.Path) Then
            tags = New TAG_INFO(CurrentTrackPlayer.TrackData.Path)
            ' If BassTags returns False, every box keeps its current text. The numeric boxes are
            ' also left alone when the trimmed tag value is not numeric.
            If BassTags.BASS_TAG_GetFromFile(GetPlayerId(CurrentTrackPlayer.TrackData), tags) Then
                ArtistTextBox.Text = Trim(tags.artist)
                TitleTextBox.Text = Trim(tags.title)
                AlbumTextBox.Text = Trim(tags.album)
                ArtistBox.Text = Trim(tags.composer)
                AlbumBox.Text = Trim(tags.copyright)
                CommentsBox.Text = Trim(tags.comment)
                PublisherBox.Text = Trim(tags.publisher)
                If IsNumeric(Trim(tags.year)) Then
                    YearTextBox.Text = Trim(tags.year)
                End If
                If IsNumeric(Trim(tags.track)) Then
                    TrackNumberTextBox.Text = Trim(tags.track)
                End If
                If IsNumeric(Trim(tags.disc)) Then
                    DiscTextBox.Text = Trim(tags.disc)
                End If
                If IsNumeric(Trim(tags.bpm)) Then
                    BpmTextBox.Text = Trim(tags.bpm)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The cut, copy and paste handlers all pass CommentsBox to the shared selection helpers.
    ''' </summary>
    Private Sub CutComment(ByVal sender As Object, ByVal e As EventArgs)
        CutSelection(CommentsBox)
    End Sub

    Private Sub CopyComment(ByVal sender As Object, ByVal e As EventArgs)
        CopySelection(CommentsBox)
    End Sub

    Private Sub PasteComment(ByVal sender As Object, ByVal e As EventArgs)
        PasteSelection(CommentsBox)
    End Sub

    Private Sub SaveLastUsedCategories(ByVal sender As Object, ByVal e As EventArgs)
        If _loaded Then
            ' Both combos must hold a selected TableData item, or reading TableID fails. The IDs
            ' are kept in Vars and persisted as strings under the "General" section.
            Vars.LastUsedCategory = DirectCast(CategoryComboBox.SelectedItem, Utils.TableData).TableID
            Vars.LastUsedSubcategory = DirectCast(SubcategoryComboBox.SelectedItem, Utils.TableData).TableID
            Settings.Item("General", "LastUsedCategory", "") = Vars.LastUsedCategory.ToString()
            Settings.Item("General", "LastUsedSubcategory", "") = Vars.LastUsedSubcategory.ToString()
        End If
    End Sub

    Private Sub SaveLastUsedGenre(ByVal sender As Object, ByVal e As EventArgs)
        If _loaded Then
            ' Same pattern as the category handler, for the genre combo.
            Vars.LastUsedGenre = DirectCast(GenreComboBox.SelectedItem, Utils.TableData).TableID
            Settings.Item("General", "LastUsedGenre", "") = Vars.LastUsedGenre.ToString()
        End If
    End Sub

    Private Sub ApplyNameChanges(ByVal sender As Object, ByVal e As EventArgs)
        ' Validation errors are cleared only when a path has been entered. An empty path keeps
        ' them.
        If PathTextBox.Text.Length > 0 Then
            ValidationErrors.Clear()
        End If
    End Sub

    Private Function NormalizeText(ByVal text As String) As String
        Dim pattern As String = ""

        Return New Regex(pattern).Replace(text, "")
    End Function

    Private Sub BrowseForFile(ByVal sender As Object, ByVal e As EventArgs)
        ' The filter offers mp3, wav and aac files, with "All Files" as a fallback. A file is
        ' imported only after the user confirms with OK.
        With _openFileDialog
            .Filter = "Music Files (*.mp3, *.wav, *.aac)|*.mp3;*.wav;*.aac|All Files (*.*)|*.*"
            .CheckFileExists = True
        End With
        If _openFileDialog.ShowDialog() = DialogResult.OK Then
            ImportMediaFile(_openFileDialog.FileName)
        End If
        _openFileDialog.Dispose()
    End Sub

    Private Sub ReloadSubcategories(ByVal sender As Object, ByVal e As EventArgs)
        ' Needs a selected TableData item in CatMoveToBox. The subcategory list is rebuilt for
        ' that category ID.
        Dim categoryId As Integer = DirectCast(CatMoveToBox.SelectedItem, Utils.TableData).TableID
        PopulateSubCategories(categoryId, SubcatMoveToBox, False)
    End Sub

    Private Sub SetControlsEnabled(ByVal sender As Object, ByVal e As EventArgs)
        ' The move-to category and subcategory boxes are usable only for play action index 3 and
        ' are disabled for every other index.
        If PlayActionComboBox.SelectedIndex = 3 Then
            CatMoveToBox.Enabled = True
            SubcatMoveToBox.Enabled = True
        Else
            CatMoveToBox.Enabled = False
            SubcatMoveToBox.Enabled = False
        End If
    End Sub

    Private Sub ValidateSubcategorySelection(ByVal sender As Object, ByVal e As EventArgs)
        If SubcatMoveToBox.Items.Count > 0 Then
            ' A selected subcategory with ID 0 or below is rejected, and the play action falls
            ' back to index 0. An empty subcategory list skips this check.
            If DirectCast(SubcatMoveToBox.SelectedItem, Utils.TableData).TableID <= 0 Then
                MsgBox("dialog_track.error_no_subtracktype", MsgBoxStyle.Exclamation, "error")
                PlayActionComboBox.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' An ID of -1 means "no preselection". Row i of the result lands at item i + 1, because "none"
    ''' occupies index 0.
    ''' </summary>
    Private Sub PopulateTrackList(Optional ByVal startId As Integer = -1, Optional ByVal endId As Integer = -1)
        Dim startIndex As Integer
        Dim endIndex As Integer
        Dim mysql As New MysqlClass
        Dim data As New DataSet
        Dim query As String = "SELECT * FROM categories ORDER BY Name"
        Dim count As Integer = RunMysqlQuery(mysql, query, data)

        StartEventBox.Items.Clear()
        EndEventBox.Items.Clear()
        startIndex = -1
        endIndex = -1

        If count > 0 Then
            StartEventBox.Items.Add(New Utils.TableData(0, "none"))
            EndEventBox.Items.Add(New Utils.TableData(0, "none"))

            For i As Integer = 0 To count - 1
                If startId > -1 Then
                    ' IDs are compared after converting through CStr and CInt. If several rows
                    ' match, the last match wins.
                    If CInt(CStr(data.Tables(0).Rows(i).Item("ID"))) = startId Then
                        startIndex = i
                    End If
                End If
                If endId > -1 Then
                    If CInt(CStr(data.Tables(0).Rows(i).Item("ID"))) = endId Then
                        endIndex = i
                    End If
                End If
                StartEventBox.Items.Add(New Utils.TableData(CInt(CStr(data.Tables(0).Rows(i).Item("ID"))), CStr(data.Tables(0).Rows(i).Item("Name"))))
                EndEventBox.Items.Add(New Utils.TableData(CInt(CStr(data.Tables(0).Rows(i).Item("ID"))), CStr(data.Tables(0).Rows(i).Item("Name"))))
            Next

            If startIndex <= -1 Then
                StartEventBox.SelectedIndex = 0
            Else
                ' Example: startId 7 found at row 2 gives SelectedIndex 3. An ID that matches no
                ' row leaves "none" selected.
                StartEventBox.SelectedIndex = startIndex + 1
            End If

            If endIndex <= -1 Then
                EndEventBox.SelectedIndex = 0
            Else
                EndEventBox.SelectedIndex = endIndex + 1
            End If
        Else
            ' With no categories, each box holds only "none" and selects it.
            StartEventBox.Items.Add(New Utils.TableData(0, "none"))
            StartEventBox.SelectedIndex = 0
            EndEventBox.Items.Add(New Utils.TableData(0, "none"))
            EndEventBox.SelectedIndex = 0
        End If
    End Sub

    Private Sub OpenTrackInPlayer(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim proc As New Process
            ' Starts an external program from the application folder. The argument is a fixed word
            ' followed by the track path in quotes, so a path with spaces stays one argument. Any
            ' start failure shows its message.
            proc.StartInfo.FileName = Path.Combine(Application.StartupPath, "dialog_track.add_to_audacity")
            proc.StartInfo.Arguments = "RIFF """ & CurrentTrackPlayer.TrackData.Path & """"
            proc.Start()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, Nothing)
        End Try
    End Sub
End Class
