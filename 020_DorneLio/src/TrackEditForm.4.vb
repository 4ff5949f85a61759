Imports garraVan.Evritec.Forms.Controls
Imports garraVan

Partial Public Class TrackEditForm
    Inherits System.Windows.Forms.Form

    Private Sub PopulateFromTrack(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim categoryIndex, genreIndex As Integer
        ApplyControlTheme()
        SetEnabled(Me.CueButton, False)
        ' The multi-track button's enabled state follows the CheckLicenseStatus result.
        SetEnabled(Me.MultiTrackButton, CheckLicenseStatus())
        PopulateTrackTypeList(Me.CbsType, False)
        PopulateCategoryList(Me.CbCategory, False)
        ' The move-to list gets the same categories but no preselection.
        PopulateCategoryList(Me.CategoryMoveToComboBox, False)
        ' Selects the entry whose TableID equals the last-used category; for IDs 3, 7, 9 and
        ' LastUsedCategory 7, index 1 is chosen. With no match the selection stays unchanged, and
        ' with duplicates the last match wins.
        For categoryIndex = 0 To GetItemCount(GetItems(Me.CbCategory)) - 1
            If DirectCast(GetItemAt(GetItems(Me.CbCategory), categoryIndex), Utils.TableData).TableID = Vars.LastUsedCategory Then
                SetSelectedIndex(Me.CbCategory, categoryIndex)
            End If
        Next
        PopulateGenreList(Me.GenreCombo, False)
        For genreIndex = 0 To GetItemCount(GetItems(Me.GenreCombo)) - 1
            If DirectCast(GetItemAt(GetItems(Me.GenreCombo), genreIndex), Utils.TableData).TableID = Vars.LastUsedGenre Then
                SetSelectedIndex(Me.GenreCombo, genreIndex)
            End If
        Next
        UpdateTrackRecords()
        ' The type list is reset to its first entry after UpdateTrackRecords.
        SetSelectedIndex(Me.CbsType, 0)
        SetSelectedIndex(Me.PlayActionCombo, 0)
        Me._nudWeight.Value = Vars.DefaultTrackPriority
        If Me.MoodBox.Items.Count > 0 Then
            ' Index 0 is selected first as a starting choice, then the track's mood is applied;
            ' any exception from that is swallowed and index 0 stays.
            Me.MoodBox.SelectedIndex = 0
            Try
                Me.MoodBox.SelectedItem = Player.TrackData.Mood
            Catch ex As Exception
            End Try
        End If
        If Me.GenderBox.Items.Count > 0 Then
            ' Same pattern as the mood list, but without a Try, so an exception here ends the
            ' method.
            Me.GenderBox.SelectedIndex = 0
            Me.GenderBox.SelectedItem = Player.TrackData.Gender
        End If
        If Me.LanguageBox.Items.Count > 0 Then
            Me.LanguageBox.SelectedIndex = 0
            Me.LanguageBox.SelectedItem = Player.TrackData.Language
        End If
        If Me.StartTypeComboBox.Items.Count > 0 Then
            ' The stored number is used directly as a list index, and values past the end fall
            ' back to 0. With three items, StartType 2 selects index 2, while StartType 5 selects
            ' index 0.
            If Player.TrackData.StartType < Me.StartTypeComboBox.Items.Count Then
                Me.StartTypeComboBox.SelectedIndex = Player.TrackData.StartType
            Else
                Me.StartTypeComboBox.SelectedIndex = 0
            End If
        End If
        If Me.EndTypeComboBox.Items.Count > 0 Then
            If Player.TrackData.EndType < Me.EndTypeComboBox.Items.Count Then
                Me.EndTypeComboBox.SelectedIndex = Player.TrackData.EndType
            Else
                Me.EndTypeComboBox.SelectedIndex = 0
            End If
        End If
        If Me.MixTypeComboBox.Items.Count > 0 Then
            If Player.TrackData.MixType < Me.MixTypeComboBox.Items.Count Then
                Me.MixTypeComboBox.SelectedIndex = Player.TrackData.MixType
            Else
                Me.MixTypeComboBox.SelectedIndex = 0
            End If
        End If
        If Me.RatingComboBox.Items.Count > 0 Then
            If Player.TrackData.Rating < Me.RatingComboBox.Items.Count Then
                Me.RatingComboBox.SelectedIndex = Player.TrackData.Rating
            Else
                Me.RatingComboBox.SelectedIndex = 0
            End If
        End If
        Me.OriginalStreamTitleCheckBox.Checked = Player.TrackData.UseStreamTitle
        ' An ID of -1 shows a warning and closes the form. Zero or other non-positive IDs are
        ' treated as an unsaved file. Positive IDs load the stored record.
        If Player.TrackData.ID = -1 Then
            MsgBox("" & Environment.NewLine & "", MsgBoxStyle.Exclamation, "")
            Close()
        ElseIf Player.TrackData.ID <= 0 Then
            ' A non-empty path is shown and passed to emk only if the file exists; otherwise
            ' nothing changes. An empty path disables the cue button.
            If Not String.IsNullOrEmpty(Player.TrackData.Path) Then
                If System.IO.File.Exists(Player.TrackData.Path) Then
                    Me.PathBox.Text = Player.TrackData.Path
                    emk()
                End If
            Else
                Me.CueButton.Enabled = False
            End If
        Else
            LoadTrackDetails(Player.TrackData.ID)
        End If
        ' Runs on every branch, including after Close on the -1 branch.
        LoadCategoryData(Player.TrackData.StartEvent, Player.TrackData.EndEvent)
        _categoriesLoaded = True
    End Sub

    ''' <summary>
    ''' Assigns the given player's TrackData to this form's existing Player; the Player object
    ''' itself is not replaced.
    ''' </summary>
    Friend WriteOnly Property Player2 As garraVan.TrackPlayer
        Set(ByVal value As garraVan.TrackPlayer)
            Player.TrackData = value.TrackData
        End Set
    End Property

    Friend WriteOnly Property TrackIndex As Integer
        Set(ByVal value As Integer)
            _currentIndex = value
        End Set
    End Property

    ''' <summary>
    ''' Stores the value in _isModified.
    ''' </summary>
    Friend WriteOnly Property IsReadOnly As Boolean
        Set(ByVal value As Boolean)
            _isModified = value
        End Set
    End Property

    Private Sub ApplyControlTheme()
        ' Walks the controls in tab order, starting from the form and ending when FindNextControl
        ' returns Nothing.
        Dim ctl As Control = FindNextControl(Me, Me, True)
        While ctl IsNot Nothing
            If TypeOf ctl Is Button Or TypeOf ctl Is Label Or TypeOf ctl Is TextBox Or TypeOf ctl Is GroupBox Or TypeOf ctl Is CheckBox Or TypeOf ctl Is TabPage Or TypeOf ctl Is HoverGradientButton Or TypeOf ctl Is GradientLabel Or TypeOf ctl Is GradientLabel Then
                ' A caption is replaced only when the lookup for the control's name yields a
                ' non-empty string, so other controls keep their designer text.
                If GetLength(GetLocalizedString(_lookupText, GetControlName(ctl), "")) > 0 Then
                    SetControlText(ctl, GetLocalizedString(_lookupText, GetControlName(ctl), ""))
                End If
            End If
            ctl = FindNextControl(Me, ctl, True)
        End While
        ' Chooses the window and save-button captions depending on whether the track has a nonzero
        ' song id.
        If GetSongId(Player.TrackData) <> 0 Then
            SetFormText(Me, GetLocalizedString(_lookupText, "", ""))
            SetButtonText(Me.SaveButton, GetLocalizedString(_lookupText, "", ""))
        Else
            SetFormText(Me, GetLocalizedString(_lookupText, "", ""))
            SetButtonText(Me.SaveButton, GetLocalizedString(_lookupText, "", ""))
        End If
        ' The list is cleared before the four entries are added, so repeated calls don't duplicate
        ' them and valid indexes stay 0 to 3.
        ClearItems(GetItems(Me.PlayActionCombo))
        AddItem(GetItems(Me.PlayActionCombo), GetLocalizedString(_lookupText, "", ""))
        AddItem(GetItems(Me.PlayActionCombo), GetLocalizedString(_lookupText, "", ""))
        AddItem(GetItems(Me.PlayActionCombo), GetLocalizedString(_lookupText, "", ""))
        AddItem(GetItems(Me.PlayActionCombo), GetLocalizedString(_lookupText, "", ""))
    End Sub

    ''' <summary>
    ''' Returns every field to the new-track state and always returns True.
    ''' </summary>
    Private Function ClearForm() As Boolean
        SetTextBoxText(Me.PathBox, Nothing)
        SetTextBoxText(Me.TxPlayLimit, ToStringValue(0))
        SetSelectedIndex(Me.PlayActionCombo, 0)
        SetSelectedIndex(Me.CbsType, 0)
        SetDateChecked(Me.DpStart, False)
        SetDateChecked(Me.DpEnd, False)
        SetTextBoxText(Me.ArtistBox, Nothing)
        SetTextBoxText(Me.TitleBox, Nothing)
        SetTextBoxText(Me.AlternateTitleTextBox, Nothing)
        SetTextBoxText(Me.AlbumBox, Nothing)
        SetTextBoxText(Me._artistBox, Nothing)
        SetTextBoxText(Me.LabelTextBox, Nothing)
        SetTextBoxText(Me.YearBox, Nothing)
        SetTextBoxText(Me.DiscBox, Nothing)
        SetTextBoxText(Me.TrackNumberBox, Nothing)
        SetTextBoxText(Me._commentTextBox, Nothing)
        SetTextBoxText(Me._albumBox, Nothing)
        SetTextBoxText(Me.IsrcBox, Nothing)
        SetTextBoxText(Me._commentBox2, Nothing)
        SetTextBoxText(Me.BpmBox, Nothing)
        SetRichText(Me._commentBox, Nothing)
        SetCheckBoxChecked(Me.PrecisionCheckBox, True)
        Me._nudWeight.Value = Vars.DefaultTrackPriority
        Me._chkEnabled.Checked = True
        Me.CueButton.Enabled = False
        Me.BrowseButton.Enabled = True
        ' The old player is disposed before it is replaced, so the LoadCategoryData call below
        ' reads the fresh player's default start and end events.
        Player.Dispose()
        Player = New garraVan.TrackPlayer()
        LoadCategoryData(Player.TrackData.StartEvent, Player.TrackData.EndEvent)
        Try
            ' The old album art image is disposed before its reference is dropped; any exception
            ' while clearing the picture is swallowed.
            Dim oldImage As System.Drawing.Image = Me.AlbumArtPicture.Image
            If oldImage IsNot Nothing Then
                oldImage.Dispose()
            End If
            Me.AlbumArtPicture.Image = Nothing
            Me.AlbumArtPicture.BackColor = System.Drawing.Color.Empty
            Me.AlbumArtPicture.Invalidate()
        Catch ex As Exception
        End Try
        Return True
    End Function
End Class
