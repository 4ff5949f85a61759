Imports garraVan
Imports garraVan.Utils

Partial Public Class TrackEditForm
    Inherits System.Windows.Forms.Form

#Region "Form Elements"

#End Region

    ''' <summary>
    ''' Fills the editor from one track. A non-positive trackId skips everything, and the function
    ''' returns True on every path. The player is rebuilt first because every later step reads its
    ''' fields from Player.TrackData: controls, artwork, text fields, dates, sweepers, weight and
    ''' then the combo selections. Combo selections come last and rely on the combos already holding
    ''' their items.
    ''' </summary>
    Private Function LoadTrackDetails(trackId As Integer) As Boolean
        Dim queryCount As Integer
        Dim startDate As DateTime
        Dim endDate As DateTime
        Dim categoryId As Integer
        Dim sql As MysqlClass
        Dim data As DataSet
        Dim query As String
        Dim index As Integer
        Dim selectedIndex As Integer
        Dim sweeperIds() As String
        Dim sweeperIndex As Integer
        Dim sweeperData As DataSet
        Dim sweeperQuery As String
        Dim row As Integer
        Dim moveCategoryId As Integer
        Dim moveCategoryIndex As Integer
        Dim moveSubcategoryIndex As Integer

        If trackId > 0 Then
            ' The previous track's player is freed and marked not created before LoadTrackInfo
            ' reloads Player. Auto-free is turned off so the data stays available while the form
            ' shows it.
            FreeTrackPlayer(Player)
            Player.IsCreated = False
            SetAutoFree(Player.TrackData, False)
            ' The type is preset to InternetStream before LoadTrackInfo runs. The Select below
            ' reads the type back afterwards.
            SetTrackType(Player.TrackData, Tracks.TrackTypes.InternetStream)
            LoadTrackInfo(Player, trackId, False, False)
            ' Only a preview-card player is created, so editing does not touch the on-air outputs.
            CreatePlayerOnCard(Player, SoundCard.CardTypes.Preview, False, False)
            SetTextBoxText(PathBox, GetSongPath(Player.TrackData))

            ' The track type decides which controls are enabled. Stream, podcast,
            ' variable-duration and file-by-date/newest-from-folder types all disable cue and
            ' multi-track, and their duration label shows a status text instead of a length. Only
            ' the remaining types enable cue, show the real duration, and enable multi-track,
            ' which additionally requires CheckLicenseStatus to return True.
            Select Case GetTrackType(Player.TrackData)
                Case Tracks.TrackTypes.InternetStream
                    SetEnabled(CueButton, False)
                    SetEnabled(MultiTrackButton, False)
                    SetEnabled(PrecisionCheckBox, False)
                    SetLabelText(_durationLabel, "Updating info...")
                Case Tracks.TrackTypes.VariableDuration
                    SetEnabled(CueButton, False)
                    SetEnabled(MultiTrackButton, False)
                    SetEnabled(PrecisionCheckBox, True)
                    SetLabelText(_durationLabel, "On the air...")
                Case Tracks.TrackTypes.Podcast
                    SetEnabled(CueButton, False)
                    SetEnabled(MultiTrackButton, False)
                    SetEnabled(PrecisionCheckBox, False)
                    SetLabelText(_durationLabel, "Updating info...")
                Case Tracks.TrackTypes.FileByDate, Tracks.TrackTypes.NewestFromFolder
                    SetEnabled(CueButton, False)
                    SetEnabled(MultiTrackButton, False)
                    SetEnabled(PrecisionCheckBox, True)
                    SetLabelText(_durationLabel, "On the air...")
                Case Else
                    SetEnabled(CueButton, True)
                    SetEnabled(MultiTrackButton, CheckLicenseStatus())
                    SetEnabled(PrecisionCheckBox, True)
                    SetLabelText(_durationLabel, GetDurationText(Player))
            End Select

            ' High precision counts as on for any value of zero or more, so 0 checks the box and
            ' -1 clears it.
            If GetHighPrecision(Player.TrackData) >= 0 Then
                SetCheckBoxChecked(PrecisionCheckBox, True)
            Else
                SetCheckBoxChecked(PrecisionCheckBox, False)
            End If

            ' Overlay is on for any non-zero value, e.g. 1 or -1.
            If GetIsOverlay(Player.TrackData) <> 0 Then
                SetCheckBoxChecked(OverlayCheckBox, True)
            Else
                SetCheckBoxChecked(OverlayCheckBox, False)
            End If

            ' The old artwork image is disposed before the picture is cleared, so its resources
            ' are released rather than waiting for collection. Any exception is swallowed so that
            ' a clearing failure never stops the load.
            Try
                Dim oldImage As Image = GetPictureImage(AlbumArtPicture)
                If oldImage IsNot Nothing Then
                    oldImage.Dispose()
                End If
                SetPictureImage(AlbumArtPicture, Nothing)
                SetControlBackColor(AlbumArtPicture, Color.Empty)
                InvalidateControl(AlbumArtPicture)
            Catch ex As Exception

            End Try

            ' Artwork is loaded only when the track names a file and that file exists under
            ' Vars.ArtworkPath. Otherwise the picture stays cleared from the step above.
            If GetAlbumArt(Player.TrackData) <> Nothing Then
                If FileExists(CombinePath(Vars.ArtworkPath, GetAlbumArt(Player.TrackData))) Then
                    Dim currentImage As Image = GetPictureImage(AlbumArtPicture)
                    If currentImage IsNot Nothing Then
                        currentImage.Dispose()
                    End If
                    If GetPictureImage(AlbumArtPicture) Is Nothing Then
                        SetPictureImage(AlbumArtPicture, LoadImageFile(CombinePath(Vars.ArtworkPath, GetAlbumArt(Player.TrackData))))
                    End If
                    SetTextBoxText(AlbumArtBox, GetAlbumArt(Player.TrackData))
                End If
            End If

            SetLabelText(AddedLabel, ConcatStrings("", DateToString(GetDateAdded(Player.TrackData))))
            SetLabelText(ModifiedLabel, ConcatStrings("", DateToString(GetDateModified(Player.TrackData))))

            SetTextBoxText(ArtistBox, GetArtist(Player.TrackData))
            SetTextBoxText(AssociatedArtistsTextBox, GetAssociatedArtists(Player.TrackData))
            SetTextBoxText(TitleBox, GetTitle(Player.TrackData))
            SetTextBoxText(AlternateTitleTextBox, GetAlternateTitle(Player.TrackData))
            SetTextBoxText(AlbumBox, GetAlbum(Player.TrackData))
            SetTextBoxText(BuyLinkBox, GetBuyLink(Player.TrackData))
            SetTextBoxText(Url1TextBox, GetUrl1(Player.TrackData))
            SetTextBoxText(Url2TextBox, GetUrl2(Player.TrackData))

            ' The pickers are given the text of the stored dates. Their checked states come from
            ' comparing each date with the same fixed threshold: start is checked only when it is
            ' after the threshold, and end is checked only when it is after it.
            SetPickerText(DpStart, DateToString(GetStartDate(Player.TrackData)))
            SetPickerText(DpEnd, DateToString(GetEndDate(Player.TrackData)))
            startDate = CDate(GetStartDate(Player.TrackData).ToString(""))
            endDate = CDate(Player.TrackData.EndDate.ToString(""))
            If startDate <= CDate("") Then
                DpStart.Checked = False
            Else
                DpStart.Checked = True
            End If
            If endDate > CDate("") Then
                DpEnd.Checked = True
            Else
                DpEnd.Checked = False
            End If

            _artistBox.Text = Player.TrackData.Composer
            LabelTextBox.Text = Player.TrackData.Label
            IdLabel.Text = "" & Player.TrackData.ID.ToString
            TxPlayLimit.Text = Player.TrackData.PlayLimit.ToString
            YearBox.Text = Player.TrackData.Year
            TrackNumberBox.Text = Player.TrackData.TrackNo.ToString
            DiscBox.Text = Player.TrackData.DiscNo.ToString
            _commentTextBox.Text = Player.TrackData.Publisher
            _albumBox.Text = Player.TrackData.Copyright
            IsrcBox.Text = Player.TrackData.Isrc
            _commentBox2.Text = Player.TrackData.OriginalArtist
            BpmBox.Text = Player.TrackData.BPM.ToString
            _commentBox.Text = Player.TrackData.Comments
            _chkEnabled.Checked = Player.TrackData.Enabled
            ' The type combo index is the numeric track type, so the combo's item order must match
            ' the TrackTypes values.
            CbsType.SelectedIndex = CInt(Player.TrackData.TrackType)

            ' This runs before the category, subcategory and move-to combos are searched below,
            ' because those searches read the combos' items.
            LoadCategoryData(Player.TrackData.StartEvent, Player.TrackData.EndEvent)

            ' A non-negative LimitAction is used directly as the action combo index. A negative
            ' value is handled further down as a move-to target.
            If Player.TrackData.LimitAction >= 0 Then
                PlayActionCombo.SelectedIndex = Player.TrackData.LimitAction
            End If

            ' Sweepers holds IDs separated by '&'. Empty pieces are skipped, so "3&&7&" queries
            ' only 3 and 7. Each ID that returns a row adds one list entry keyed by its ID and
            ' shown as "Type - RDB_Weight". Each ID uses its own MysqlClass and DataSet, and the
            ' DataSet is disposed after use.
            If Player.TrackData.Sweepers <> Nothing Then
                sweeperIds = Player.TrackData.Sweepers.Split("&"c)
                For sweeperIndex = 0 To UBound(sweeperIds)
                    If Not String.IsNullOrEmpty(sweeperIds(sweeperIndex)) Then
                        Dim sweeperSql As New MysqlClass
                        sweeperData = New DataSet
                        sweeperQuery = "" & sweeperIds(sweeperIndex) & ""
                        queryCount = sweeperSql.MysqlQuery(sweeperQuery, sweeperData)
                        If queryCount > 0 Then
                            ActiveSweepersList.Items.Add(New TableData(CInt(sweeperData.Tables(0).Rows(0)("ID")), sweeperData.Tables(0).Rows(0)("Type").ToString & " - " & sweeperData.Tables(0).Rows(0)("RDB_Weight").ToString))
                        End If
                        sweeperData.Dispose()
                    End If
                Next
            End If

            ' The weight is clamped into 0–100 and written back to TrackData, so the form and the
            ' stored value agree. For example, 150 becomes 100 and -5 becomes 0.
            If Player.TrackData.Weight < 0 Then
                Player.TrackData.Weight = 0
            End If
            If Player.TrackData.Weight > 100 Then
                Player.TrackData.Weight = 100
            End If
            _nudWeight.Value = Player.TrackData.Weight

            ' categoryId starts at 0 and takes the ID read from the rows returned for the track's
            ' subcategory. With no rows it stays 0, and the category search below then falls back
            ' to index 0.
            categoryId = 0
            sql = New MysqlClass
            data = New DataSet
            query = "" & CStr(Player.TrackData.IDSubcat)
            queryCount = sql.MysqlQuery(query, data)
            If queryCount > 0 Then
                For row = 0 To queryCount - 1
                    categoryId = CInt(data.Tables(0).Rows(row)("ID"))
                Next
            End If

            ' A negative LimitAction means "move to subcategory". Its absolute value is the
            ' subcategory ID, and the action combo is set to index 3. For example, -12 selects
            ' subcategory 12 and queries for its category. If either ID is not found in its combo,
            ' that combo stays at index 0.
            If Player.TrackData.LimitAction < 0 Then
                PlayActionCombo.SelectedIndex = 3
                moveCategoryId = 0
                query = "" & CStr(Math.Abs(Player.TrackData.LimitAction))
                ' The DataSet is disposed and replaced before the shared MysqlClass is queried
                ' again, so the earlier subcategory result cannot mix with this one.
                data.Dispose()
                data = New DataSet
                queryCount = sql.MysqlQuery(query, data)
                If queryCount > 0 Then
                    moveCategoryId = CInt(data.Tables(0).Rows(0)("ID"))
                End If
                CategoryMoveToComboBox.SelectedIndex = 0
                For moveCategoryIndex = 0 To CategoryMoveToComboBox.Items.Count - 1
                    If DirectCast(CategoryMoveToComboBox.Items(moveCategoryIndex), TableData).TableID = moveCategoryId Then
                        CategoryMoveToComboBox.SelectedIndex = moveCategoryIndex
                        Exit For
                    End If
                Next
                SubcategoryMoveToComboBox.SelectedIndex = 0
                For moveSubcategoryIndex = 0 To SubcategoryMoveToComboBox.Items.Count - 1
                    If DirectCast(SubcategoryMoveToComboBox.Items(moveSubcategoryIndex), TableData).TableID = Math.Abs(Player.TrackData.LimitAction) Then
                        SubcategoryMoveToComboBox.SelectedIndex = moveSubcategoryIndex
                        Exit For
                    End If
                Next
            End If
            data.Dispose()

            ' Each of the three searches takes the first item whose TableID matches and falls back
            ' to index 0. Setting index 0 requires the combo to hold at least one item; on an
            ' empty combo the assignment throws ArgumentOutOfRangeException.
            selectedIndex = 0
            For index = 0 To CbCategory.Items.Count - 1
                If DirectCast(CbCategory.Items(index), TableData).TableID = categoryId Then
                    selectedIndex = index
                    Exit For
                End If
            Next
            CbCategory.SelectedIndex = selectedIndex

            selectedIndex = 0
            ' The subcategory search matches the track's IDSubcat directly, so it does not depend
            ' on whether the category lookup above found anything.
            For index = 0 To SubcategoryCombo.Items.Count - 1
                If DirectCast(SubcategoryCombo.Items(index), TableData).TableID = Player.TrackData.IDSubcat Then
                    selectedIndex = index
                    Exit For
                End If
            Next
            SubcategoryCombo.SelectedIndex = selectedIndex

            selectedIndex = 0
            ' The genre search matches IDGenre and falls back to the first genre when the ID is
            ' not present.
            For index = 0 To GenreCombo.Items.Count - 1
                If DirectCast(GenreCombo.Items(index), TableData).TableID = Player.TrackData.IDGenre Then
                    selectedIndex = index
                    Exit For
                End If
            Next
            GenreCombo.SelectedIndex = selectedIndex
        End If

        ' No step reports failure through the result; any error surfaces as an exception instead.
        Return True
    End Function

End Class
