' Fills a tag-editing form from the track held in CurrentTrackPlayer, sets localized captions on
' its controls, and can reset the form to a blank "new track" state. The write-only properties are
' meant to be set before the form loads: Track copies track data into the existing player, which
' PopulateForm then reads to choose combo entries and decide how to load details. PopulateForm
' calls ApplyLocalizedText first, so the play-action list exists before it is selected. ClearForm
' replaces the player with a fresh one and redraws the track list from its defaults.
Imports System.IO
Imports garraVan
Imports garraVan.Evritec.Forms.Controls
Imports garraVan.Utils

Partial Public Class TagEditorForm
    Inherits Form

#Region "Variables"

    ''' <summary>
    ''' Set to True only as the last step of PopulateForm, so it stays False while the controls are
    ''' being filled.
    ''' </summary>
    Private _isLoaded As Boolean
#End Region

#Region "Properties"
    ''' <summary>
    ''' Copies only TrackData into the existing CurrentTrackPlayer rather than replacing the player.
    ''' A Nothing value throws here.
    ''' </summary>
    Friend WriteOnly Property Track As TrackPlayer
        Set(ByVal Value As TrackPlayer)
            CurrentTrackPlayer.TrackData = Value.TrackData
        End Set
    End Property

    Friend WriteOnly Property PlaylistIndex As Integer
        Set(ByVal Value As Integer)
            _playPosition = Value
        End Set
    End Property

    Friend WriteOnly Property IsNewTrack As Boolean
        Set(ByVal Value As Boolean)
            _isNewTrack = Value
        End Set
    End Property
#End Region

#Region "Methods"
    ''' <summary>
    ''' The signature matches an event handler. Localization must run first because it rebuilds
    ''' PlayActionComboBox, whose index 0 is selected further down.
    ''' </summary>
    Private Sub PopulateForm(ByVal e As Object, ByVal av As EventArgs)
        ApplyLocalizedText()

        SetEnabled(CueButton, False)
        SetEnabled(MultiTrackButton, ReadVarsFlag())

        'Initialize categories & genres
        PopulateTrackTypeCombo(TypeComboBox, False)
        PopulateCategoryCombo(CategoryComboBox, False)
        PopulateCategoryCombo(CatMoveToBox, False)

        ' Selects the category whose TableID equals the last used one. If none match, the
        ' selection stays as PopulateCategoryCombo left it. If several match, the last one wins.
        ' Each item must be a TableData or the cast throws.
        For j As Integer = 0 To GetItemCount(GetItems(CategoryComboBox)) - 1
            If CType(GetItemAt(GetItems(CategoryComboBox), j), TableData).TableID = garraVan.Vars.LastUsedCategory Then
                SetSelectedIndex(CategoryComboBox, j)
            End If
        Next

        PopulateGenreCombo(GenreComboBox, False)

        For j As Integer = 0 To GetItemCount(GetItems(GenreComboBox)) - 1
            If CType(GetItemAt(GetItems(GenreComboBox), j), TableData).TableID = garraVan.Vars.LastUsedGenre Then
                SetSelectedIndex(GenreComboBox, j)
            End If
        Next

        UpdateDatabaseRows()

        SetSelectedIndex(TypeComboBox, 0)
        SetSelectedIndex(PlayActionComboBox, 0)
        PriorityInput.Value = New Decimal(garraVan.Vars.DefaultTrackPriority)

        ' Index 0 is set first as a fallback. The track's mood is then tried as the selected item,
        ' and any exception is caught.
        If MoodComboBox.Items.Count > 0 Then
            MoodComboBox.SelectedIndex = 0

            Try
                MoodComboBox.SelectedItem = CurrentTrackPlayer.TrackData.Mood
            Catch ex As Exception
            End Try
        End If

        If GenderComboBox.Items.Count > 0 Then GenderComboBox.SelectedIndex = 0 : GenderComboBox.SelectedItem = CurrentTrackPlayer.TrackData.Gender

        If LanguageComboBox.Items.Count > 0 Then
            LanguageComboBox.SelectedIndex = 0
            LanguageComboBox.SelectedItem = CurrentTrackPlayer.TrackData.Language
        End If

        If StartTypeBox.Items.Count > 0 Then
            ' StartType is used directly as a list index. A value equal to or above the item count
            ' falls back to 0, e.g. StartType 5 with 3 items selects index 0.
            If CurrentTrackPlayer.TrackData.StartType < StartTypeBox.Items.Count Then
                StartTypeBox.SelectedIndex = CurrentTrackPlayer.TrackData.StartType
            Else
                StartTypeBox.SelectedIndex = 0
            End If
        End If

        If EndTypeBox.Items.Count > 0 Then
            ' Same fallback as StartType, with the test written the other way round. EndType 3
            ' with 3 items gives index 0.
            If CurrentTrackPlayer.TrackData.EndType >= EndTypeBox.Items.Count Then
                EndTypeBox.SelectedIndex = 0
            Else
                EndTypeBox.SelectedIndex = CurrentTrackPlayer.TrackData.EndType
            End If
        End If

        If MixTypeBox.Items.Count > 0 Then
            If CurrentTrackPlayer.TrackData.MixType >= MixTypeBox.Items.Count Then
                MixTypeBox.SelectedIndex = 0
            Else
                MixTypeBox.SelectedIndex = CurrentTrackPlayer.TrackData.MixType
            End If
        End If

        If RatingBox.Items.Count > 0 Then
            If CurrentTrackPlayer.TrackData.Rating < RatingBox.Items.Count Then
                RatingBox.SelectedIndex = CurrentTrackPlayer.TrackData.Rating
            Else
                RatingBox.SelectedIndex = 0
            End If
        End If

        OriginalStreamTitleCheck.Checked = CurrentTrackPlayer.TrackData.UseStreamTitle

        ' ID -1 shows a warning and closes the form. A positive ID loads stored details.
        ' Otherwise, an empty path only disables Cue, and an existing file fills the path and
        ' fields. A path to a missing file matches no branch. The track list and _isLoaded still
        ' run after Close.
        If CurrentTrackPlayer.TrackData.ID = -1 Then
            MsgBox([Module].dp(Of String)(1599829216UI) & Environment.NewLine & [Module].dn(Of String)(3886508511UI), MsgBoxStyle.Exclamation, [Module].dr(Of String)(2818958715UI))
            Close()
        ElseIf CurrentTrackPlayer.TrackData.ID > 0 Then
            LoadTrackDetails(CurrentTrackPlayer.TrackData.ID)
        ElseIf String.IsNullOrEmpty(CurrentTrackPlayer.TrackData.Path) Then
            CueButton.Enabled = False
        ElseIf File.Exists(CurrentTrackPlayer.TrackData.Path) Then
            PathTextBox.Text = CurrentTrackPlayer.TrackData.Path
            PopulateFields()
        End If

        PopulateTrackList(CurrentTrackPlayer.TrackData.StartEvent, CurrentTrackPlayer.TrackData.EndEvent)
        _isLoaded = True
    End Sub

    ''' <summary>
    ''' Walks each control returned by GetNextControlOf, starting from the form, until it returns
    ''' Nothing. A control's text is replaced only when its localized string is non-empty, so the
    ''' designer text remains as a fallback.
    ''' </summary>
    Private Sub ApplyLocalizedText()
        Dim eoi As Control = Me.GetNextControlOf(Me, Me, True)

        Do Until eoi Is Nothing
            If TypeOf eoi Is Button Or TypeOf eoi Is Label Or TypeOf eoi Is TextBox Or TypeOf eoi Is GroupBox Or TypeOf eoi Is CheckBox Or TypeOf eoi Is TabPage Or TypeOf eoi Is HoverGradientButton Or TypeOf eoi Is GradientLabel Or TypeOf eoi Is GradientLabel Then
                If GetLength(GetLocalizedString(Me._configText, GetControlName(eoi), "")) > 0 Then
                    SetControlText(eoi, GetLocalizedString(Me._configText, GetControlName(eoi), ""))
                End If
            End If

            eoi = Me.GetNextControlOf(Me, eoi, True)
        Loop

        ' A song id of 0 picks the new-track caption and save-button text. Any other id picks the
        ' edit-mode pair.
        If GetSongId(CurrentTrackPlayer.TrackData) = 0 Then
            SetFormText(Me, GetLocalizedString(Me._configText, [Module].dm(Of String)(2373625378UI), ""))
            SetButtonText(SaveButton, GetLocalizedString(Me._configText, [Module].dm(Of String)(2158630752UI), ""))
        Else
            SetFormText(Me, GetLocalizedString(Me._configText, [Module].dq(Of String)(3158667398UI), ""))
            SetButtonText(SaveButton, GetLocalizedString(Me._configText, [Module].dm(Of String)(245746996UI), ""))
        End If

        ' The list is cleared and refilled with exactly four entries on each call. Their add order
        ' fixes what each index means, including the index 0 chosen in PopulateForm and ClearForm.
        ClearItems(GetItems(PlayActionComboBox))

        AddItem(GetItems(PlayActionComboBox), GetLocalizedString(Me._configText, [Module].dn(Of String)(601567920UI), ""))
        AddItem(GetItems(PlayActionComboBox), GetLocalizedString(Me._configText, [Module].dq(Of String)(1754208979UI), ""))
        AddItem(GetItems(PlayActionComboBox), GetLocalizedString(Me._configText, [Module].dm(Of String)(1986912189UI), ""))
        AddItem(GetItems(PlayActionComboBox), GetLocalizedString(Me._configText, [Module].dp(Of String)(1233921996UI), ""))
    End Sub

    ''' <summary>
    ''' Resets the form to its "new track" state.
    ''' </summary>
    Private Function ClearForm() As Boolean
        ' Always returns True. Text fields are emptied, and the play limit is set to the string
        ' form of 0.
        SetTextBoxText(PathTextBox, Nothing)
        SetTextBoxText(PlayLimitTextBox, ConvertToString(0))

        SetSelectedIndex(PlayActionComboBox, 0)

        SetRichText(CommentsBox, Nothing)
        SetChecked(PrecisionCheckBox, True)

        SetTextBoxText(PublisherBox, Nothing)
        SetTextBoxText(ArtistBox, Nothing)
        SetTextBoxText(AlbumBox, Nothing)
        SetTextBoxText(CommentBox, Nothing)

        SetTextBoxText(LabelBox, Nothing)
        SetTextBoxText(YearTextBox, Nothing)
        SetTextBoxText(TitleTextBox, Nothing)

        ' The old player is disposed and replaced. The track list drawn below therefore uses the
        ' new TrackPlayer's default start and end events.
        CurrentTrackPlayer.Dispose()
        CurrentTrackPlayer = New TrackPlayer

        ApplyAllCheckBox.Checked = True

        SetTextBoxText(ArtistTextBox, Nothing)
        SetTextBoxText(DiscTextBox, Nothing)
        SetTextBoxText(AlbumTextBox, Nothing)
        SetTextBoxText(TrackNumberTextBox, Nothing)
        SetTextBoxText(BpmTextBox, Nothing)
        SetTextBoxText(IsrcTextBox, Nothing)

        SetSelectedIndex(TypeComboBox, 0)
        SetPickerChecked(StartDatePicker, False)
        SetPickerChecked(EndDatePicker, False)

        PriorityInput.Value = New Decimal(garraVan.Vars.DefaultTrackPriority)

        CueButton.Enabled = False

        ' Browse is re-enabled so a new file can be chosen for the blank track.
        DirectCast(BrowseButton, Control).Enabled = True

        PopulateTrackList(CurrentTrackPlayer.TrackData.StartEvent, CurrentTrackPlayer.TrackData.EndEvent)

        Try
            ' The old image is disposed before its reference is dropped, to release its resources.
            ' Any exception while clearing the picture box is caught.
            If AlbumArtPictureBox.Image IsNot Nothing Then
                AlbumArtPictureBox.Image.Dispose()
            End If

            AlbumArtPictureBox.Image = Nothing
            AlbumArtPictureBox.BackColor = Color.Empty

            AlbumArtPictureBox.Invalidate()
        Catch ex As Exception
        End Try

        Return True
    End Function

#End Region
End Class
