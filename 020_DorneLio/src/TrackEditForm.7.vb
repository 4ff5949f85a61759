Partial Public Class TrackEditForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the form's fields and the track's cue times back into the song file, then rebuilds
    ''' the preview player. Nothing happens if the song path does not exist. The player is freed
    ''' first and recreated on the Preview card at the end, whether or not the write succeeded. Any
    ''' caller that relied on the old player state must therefore reload it.
    ''' </summary>
    Private Sub SaveTagsToFile(sender As Object, e As EventArgs)
        If FileExists(GetSongPath(Player.TrackData)) Then
            FreeTrackPlayer(Player)
            ' Cue times are stored twice: here through SetId3CueData, and again below in the
            ' MusicIP id field of the TagLib tag. Both use the same GetCueTimes value.
            SetId3CueData(GetSongPath(Player.TrackData), GetCueTimes(Player.TrackData))
            Dim tagFile As TagLib.File
            Try
                ' If opening fails, a message is shown and tagFile becomes Nothing. The whole tag
                ' block is then skipped, but the player is still recreated.
                tagFile = OpenTagFile(GetSongPath(Player.TrackData))
            Catch openEx As Exception
                ShowMsgBox("", MsgBoxStyle.OkOnly, Nothing)
                tagFile = Nothing
            End Try
            If tagFile IsNot Nothing Then
                Try
                    ' When the file is not writeable, no field is touched. The Finally block still
                    ' disposes the tag file.
                    If IsWriteable(tagFile) Then
                        ' Performers and composers are each written as a one-element array. Any
                        ' extra performers or composers already in the file are replaced by this
                        ' single value.
                        SetPerformers(GetTag(tagFile), New String() {GetTextBoxText(ArtistBox)})
                        SetTagTitle(GetTag(tagFile), GetTextBoxText(TitleBox))
                        SetTagAlbum(GetTag(tagFile), GetTextBoxText(AlbumBox))
                        SetComposers(GetTag(tagFile), New String() {GetTextBoxText(_artistBox)})
                        SetTagCopyright(GetTag(tagFile), GetTextBoxText(_albumBox))
                        SetTagComment(GetTag(tagFile), GetRichTextBoxText(_commentBox))
                        ' The year is only written when its box passes IsNumericValue. Otherwise
                        ' the year already in the file is left as it was. This differs from track,
                        ' disc and BPM, which are reset to 0 below.
                        If IsNumericValue(GetTextBoxText(YearBox)) Then
                            SetTagYear(GetTag(tagFile), ParseUInt(GetTextBoxText(YearBox)))
                        End If
                        ' Example: if TrackNumberBox fails IsNumericValue, the track number is
                        ' written as 0UI rather than left unchanged. Disc and BPM follow the same
                        ' rule.
                        If IsNumericValue(GetTextBoxText(TrackNumberBox)) Then
                            SetTagTrack(GetTag(tagFile), ParseUInt(GetTextBoxText(TrackNumberBox)))
                        Else
                            SetTagTrack(GetTag(tagFile), 0UI)
                        End If
                        If IsNumericValue(GetTextBoxText(DiscBox)) Then
                            SetTagDisc(GetTag(tagFile), ParseUInt(GetTextBoxText(DiscBox)))
                        Else
                            SetTagDisc(GetTag(tagFile), 0UI)
                        End If
                        If IsNumericValue(GetTextBoxText(BpmBox)) Then
                            SetTagBeatsPerMinute(GetTag(tagFile), ParseUInt(GetTextBoxText(BpmBox)))
                        Else
                            SetTagBeatsPerMinute(GetTag(tagFile), 0UI)
                        End If
                        SetTagMusicIpId(GetTag(tagFile), GetCueTimes(Player.TrackData))
                        ' A save failure is caught here and reported with a plain message. It does
                        ' not reach the outer Catch, so the stack trace is shown only for errors
                        ' raised while setting fields.
                        Try
                            SaveTagFile(tagFile)
                        Catch saveEx As Exception
                            ShowMsgBox("", MsgBoxStyle.OkOnly, Nothing)
                        End Try
                    End If
                Catch ex As Exception
                    ' The message joins the exception text and the stack trace, so the user sees
                    ' where the error was raised.
                    ShowMsgBox(ConcatThreeStrings("", GetExceptionMessage(ex), GetStackTrace(ex)), MsgBoxStyle.OkOnly, Nothing)
                Finally
                    ' The tag file is disposed in every path once it has been opened, including
                    ' after a failed save or a non-writeable file.
                    DisposeTagFile(tagFile)
                End Try
            End If
            ' The preview player is rebuilt here for the same track data, on the Preview card
            ' type, with both flags False.
            CreatePlayerOnCard(Player, garraVan.SoundCard.CardTypes.Preview, False, False)
        End If
    End Sub

    ''' <summary>
    ''' Fills the form from the file's tags through Bass.Net's TAG_INFO rather than TagLib. Nothing
    ''' changes unless the file exists and ReadFileTags returns True for the player id.
    ''' </summary>
    Private Sub ReadTagsFromFile(sender As Object, e As EventArgs)
        Dim tagInfo As Un4seen.Bass.AddOn.Tags.TAG_INFO = Nothing
        If FileExists(GetSongPath(Player.TrackData)) Then
            tagInfo = CreateTagInfo(GetSongPath(Player.TrackData))
            If ReadFileTags(GetPlayerId(Player.TrackData), tagInfo) Then
                ' Every text field is trimmed and always overwritten, even with empty values. The
                ' numeric boxes below are different: they keep their previous text when the tag
                ' value does not pass IsNumericValue.
                SetTextBoxText(TitleBox, TrimText(tagInfo.title))
                SetTextBoxText(ArtistBox, TrimText(tagInfo.artist))
                SetTextBoxText(AlbumBox, TrimText(tagInfo.album))
                SetTextBoxText(_artistBox, TrimText(tagInfo.composer))
                SetTextBoxText(_albumBox, TrimText(tagInfo.copyright))
                ' The publisher goes into _commentTextBox. SaveTagsToFile has no matching write
                ' for it.
                SetTextBoxText(_commentTextBox, TrimText(tagInfo.publisher))
                SetRichText(_commentBox, TrimText(tagInfo.comment))
                ' Example: a year tag that passes IsNumericValue replaces YearBox. One that does
                ' not leaves whatever YearBox already held.
                If IsNumericValue(TrimText(tagInfo.year)) Then
                    SetTextBoxText(YearBox, TrimText(tagInfo.year))
                End If
                If IsNumericValue(TrimText(tagInfo.track)) Then
                    SetTextBoxText(TrackNumberBox, TrimText(tagInfo.track))
                End If
                If IsNumericValue(TrimText(tagInfo.disc)) Then
                    SetTextBoxText(DiscBox, TrimText(tagInfo.disc))
                End If
                If IsNumericValue(TrimText(tagInfo.bpm)) Then
                    SetTextBoxText(BpmBox, TrimText(tagInfo.bpm))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Despite its name, this only copies the selection of the comment box.
    ''' </summary>
    Private Sub FormatComment(sender As Object, e As EventArgs)
        CopyText(_commentBox)
    End Sub

    ''' <summary>
    ''' Despite its name, this only cuts the selection of the comment box.
    ''' </summary>
    Private Sub TrimComment(sender As Object, e As EventArgs)
        CutText(_commentBox)
    End Sub

    ''' <summary>
    ''' Despite its name, this only pastes into the comment box.
    ''' </summary>
    Private Sub NormalizeComment(sender As Object, e As EventArgs)
        PasteText(_commentBox)
    End Sub

    ''' <summary>
    ''' Stores the selected category and subcategory ids in the shared Vars and in the settings
    ''' store, as strings. The cast yields Nothing when no item is selected. Reading TableID would
    ''' then throw, so both combos need a selection once _categoriesLoaded is True.
    ''' </summary>
    Private Sub SaveLastCategories(sender As Object, e As EventArgs)
        If _categoriesLoaded Then
            garraVan.Vars.LastUsedCategory = CType(GetSelectedItem(CbCategory), garraVan.Utils.TableData).TableID
            garraVan.Vars.LastUsedSubcategory = CType(GetSelectedItem(SubcategoryCombo), garraVan.Utils.TableData).TableID
            ' Both values are converted with ToString, so the settings store always receives the
            ' integer id as text.
            garraVan.Settings.Item("", "", "") = garraVan.Vars.LastUsedCategory.ToString()
            garraVan.Settings.Item("", "", "") = garraVan.Vars.LastUsedSubcategory.ToString()
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as SaveLastCategories, for the genre combo only, under the same
    ''' _categoriesLoaded gate.
    ''' </summary>
    Private Sub SaveLastGenre(sender As Object, e As EventArgs)
        If _categoriesLoaded Then
            garraVan.Vars.LastUsedGenre = CType(GetSelectedItem(GenreCombo), garraVan.Utils.TableData).TableID
            garraVan.Settings.Item("", "", "") = garraVan.Vars.LastUsedGenre.ToString()
        End If
    End Sub

    ''' <summary>
    ''' Clears every error shown by ErrorProvider as soon as the publisher box is non-empty.
    ''' Emptying it again does not restore the errors.
    ''' </summary>
    Private Sub RefreshOnTitleInput(sender As Object, e As EventArgs)
        If GetLength(GetTextBoxText(_commentTextBox)) > 0 Then
            ClearErrors(ErrorProvider)
        End If
    End Sub

    ''' <summary>
    ''' Returns the input with every match of the regex built here replaced by the given replacement
    ''' text.
    ''' </summary>
    Private Function TranslateText(text As String) As String
        Dim pattern As String = ""
        Return ReplaceRegex(CreateRegex(pattern), text, "")
    End Function

    ''' <summary>
    ''' The local and the field refer to the same dialog. The filter and the file-must-exist check
    ''' are set on it before it is shown.
    ''' </summary>
    Private Sub BrowseForFile(sender As Object, e As EventArgs)
        Dim dialog As OpenFileDialog = _openFileDialog
        SetFileFilter(dialog, "")
        SetCheckFileExists(dialog, True)
        ' Artwork is loaded only when the user confirms with OK. The dialog is disposed on both
        ' outcomes.
        If ShowDialogBox(_openFileDialog) = DialogResult.OK Then
            LoadArtwork(GetFileName(_openFileDialog))
        End If
        DisposeComponent(_openFileDialog)
    End Sub

    ''' <summary>
    ''' Refills the "move to" subcategory list with the subcategories of the selected "move to"
    ''' category, using that item's TableID.
    ''' </summary>
    Private Sub PopulateSubcategoryBox(sender As Object, e As EventArgs)
        Dim categoryId As Integer = CType(GetSelectedItem(CategoryMoveToComboBox), garraVan.Utils.TableData).TableID
        PopulateSubCategories(categoryId, SubcategoryMoveToComboBox, False)
    End Sub

    ''' <summary>
    ''' The two "move to" combos are enabled only while PlayActionCombo is at index 3. Every other
    ''' index, including -1 for no selection, disables them.
    ''' </summary>
    Private Sub UpdateCategoryControls(sender As Object, e As EventArgs)
        If GetSelectedIndex(PlayActionCombo) = 3 Then
            SetEnabled(CategoryMoveToComboBox, True)
            SetEnabled(SubcategoryMoveToComboBox, True)
        Else
            SetEnabled(CategoryMoveToComboBox, False)
            SetEnabled(SubcategoryMoveToComboBox, False)
        End If
    End Sub

    ''' <summary>
    ''' Rejects a "move to" subcategory whose TableID is zero or negative by warning the user and
    ''' resetting PlayActionCombo to index 0. An empty subcategory list skips the check entirely.
    ''' </summary>
    Private Sub ValidateCategorySelection(sender As Object, e As EventArgs)
        If GetItemCount(GetItems(SubcategoryMoveToComboBox)) > 0 Then
            ' The cast yields Nothing when the list has items but none is selected. Reading
            ' TableID on Nothing throws.
            If CType(GetSelectedItem(SubcategoryMoveToComboBox), garraVan.Utils.TableData).TableID <= 0 Then
                ShowMsgBox("", MsgBoxStyle.Exclamation, "")
                SetSelectedIndex(PlayActionCombo, 0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the start and end event combos from one query and preselects the given event ids.
    ''' The default of -1 means no preselection, and index 0 is chosen instead.
    ''' </summary>
    Private Sub LoadCategoryData(Optional startEventId As Integer = -1, Optional endEventId As Integer = -1)
        Dim db As garraVan.MysqlClass = CreateMysqlClient()
        Dim data As DataSet = CreateDataSet()
        Dim query As String = ""
        ' rowCount comes from RunMysqlQuery. The loop reads that many rows from table 0 of the
        ' data set, so the count must not exceed that table's rows.
        Dim rowCount As Integer = RunMysqlQuery(db, query, data)
        ' Both lists are cleared before refilling, so repeated calls do not accumulate items.
        ClearItems(GetItems(StartEventComboBox))
        ClearItems(GetItems(EndEventComboBox))
        Dim startIndex As Integer = -1
        Dim endIndex As Integer = -1
        If rowCount > 0 Then
            ' Each combo first gets an entry with id 0. This shifts every database row down by one
            ' position in the list.
            AddItem(GetItems(StartEventComboBox), CreateTableData(0, ""))
            AddItem(GetItems(EndEventComboBox), CreateTableData(0, ""))
            For i As Integer = 0 To rowCount - 1
                If startEventId > -1 Then
                    If ParseInteger(ObjectToString(GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(data), 0)), i), ""))) = startEventId Then
                        ' The last matching row wins if several rows carry the same id. No match
                        ' leaves the index at -1.
                        startIndex = i
                    End If
                End If
                If endEventId > -1 Then
                    If ParseInteger(ObjectToString(GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(data), 0)), i), ""))) = endEventId Then
                        endIndex = i
                    End If
                End If
                ' Both combos receive identical items in the same order, so the same offset
                ' applies to each.
                AddItem(GetItems(StartEventComboBox), CreateTableData(ParseInteger(ObjectToString(GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(data), 0)), i), ""))), ObjectToString(GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(data), 0)), i), ""))))
                AddItem(GetItems(EndEventComboBox), CreateTableData(ParseInteger(ObjectToString(GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(data), 0)), i), ""))), ObjectToString(GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(data), 0)), i), ""))))
            Next
            If startIndex > -1 Then
                ' The +1 skips the leading id-0 entry. Example: startEventId 12 found at row i = 2
                ' selects list index 3.
                SetSelectedIndex(StartEventComboBox, startIndex + 1)
            Else
                ' With no match, or with the default id of -1, the leading id-0 entry is selected.
                SetSelectedIndex(StartEventComboBox, 0)
            End If
            If endIndex > -1 Then
                SetSelectedIndex(EndEventComboBox, endIndex + 1)
            Else
                SetSelectedIndex(EndEventComboBox, 0)
            End If
        Else
            ' With zero or negative rowCount, each combo holds only the id-0 entry, and that entry
            ' is selected.
            AddItem(GetItems(StartEventComboBox), CreateTableData(0, ""))
            SetSelectedIndex(StartEventComboBox, 0)
            AddItem(GetItems(EndEventComboBox), CreateTableData(0, ""))
            SetSelectedIndex(EndEventComboBox, 0)
        End If
    End Sub

    ''' <summary>
    ''' Starts a program located under the application's startup path. The song path is passed
    ''' between two fixed pieces of argument text. Any failure while building or starting the
    ''' process is shown in a message box and not rethrown.
    ''' </summary>
    Private Sub LaunchExternalEditor(sender As Object, e As EventArgs)
        Try
            Dim editor As Process = CreateProcess()
            SetProcessFileName(GetStartInfo(editor), CombinePath(GetStartupPath(), ""))
            SetProcessArguments(GetStartInfo(editor), ConcatThreeStrings("", GetSongPath(Player.TrackData), ""))
            StartProcess(editor)
        Catch ex As Exception
            ShowMsgBox(GetExceptionMessage(ex), MsgBoxStyle.OkOnly, Nothing)
        End Try
    End Sub

    ''' <summary>
    ''' The static helpers below wrap single framework or library calls. They add no checks, so
    ''' Nothing arguments fail exactly as the wrapped member would.
    ''' </summary>
    Friend Shared Sub DisposeObject(target As IDisposable)
        target.Dispose()
    End Sub

    Friend Shared Function CreateContainer() As System.ComponentModel.Container
        Return New System.ComponentModel.Container()
    End Function

    Friend Shared Function GetTypeFromHandle(handle As RuntimeTypeHandle) As Type
        Return Type.GetTypeFromHandle(handle)
    End Function

    Friend Shared Function CreateResourceManager(resourceType As Type) As System.ComponentModel.ComponentResourceManager
        Return New System.ComponentModel.ComponentResourceManager(resourceType)
    End Function

    Friend Shared Function CreateTabControl() As TabControl
        Return New TabControl()
    End Function

    Friend Shared Function CreateTabPage() As TabPage
        Return New TabPage()
    End Function

    Friend Shared Function CreateLabel() As Label
        Return New Label()
    End Function

    Friend Shared Function CreateCheckBox() As CheckBox
        Return New CheckBox()
    End Function

    Friend Shared Function CreateComboBox() As ComboBox
        Return New ComboBox()
    End Function

    Friend Shared Function CreateButton() As Button
        Return New Button()
    End Function

    Friend Shared Function CreateTextBox() As TextBox
        Return New TextBox()
    End Function

    Friend Shared Function CreateNumericUpDown() As NumericUpDown
        Return New NumericUpDown()
    End Function

    Friend Shared Function CreateDateTimePicker() As DateTimePicker
        Return New DateTimePicker()
    End Function

    Friend Shared Function CreateGroupBox() As GroupBox
        Return New GroupBox()
    End Function

    Friend Shared Function CreateListBox() As ListBox
        Return New ListBox()
    End Function

    Friend Shared Function CreateRichTextBox() As RichTextBox
        Return New RichTextBox()
    End Function

    Friend Shared Function CreateToolStrip() As ToolStrip
        Return New ToolStrip()
    End Function

    Friend Shared Function CreateToolStripButton() As ToolStripButton
        Return New ToolStripButton()
    End Function

    Friend Shared Function CreatePictureBox() As PictureBox
        Return New PictureBox()
    End Function

    Friend Shared Function CreateOpenFileDialog() As OpenFileDialog
        Return New OpenFileDialog()
    End Function

    Friend Shared Function CreateFolderBrowserDialog() As FolderBrowserDialog
        Return New FolderBrowserDialog()
    End Function

    Friend Shared Function CreateErrorProvider(container As System.ComponentModel.IContainer) As System.Windows.Forms.ErrorProvider
        Return New System.Windows.Forms.ErrorProvider(container)
    End Function

    Friend Shared Function CreateToolTip(container As System.ComponentModel.IContainer) As ToolTip
        Return New ToolTip(container)
    End Function

    Friend Shared Function CreateHoverGradientButton() As garraVan.Evritec.Forms.Controls.HoverGradientButton
        Return New garraVan.Evritec.Forms.Controls.HoverGradientButton()
    End Function

    Friend Shared Function CreateGradientLabel() As garraVan.Evritec.Forms.Controls.GradientLabel
        Return New garraVan.Evritec.Forms.Controls.GradientLabel()
    End Function

    Friend Shared Sub SuspendControlLayout(target As Control)
        target.SuspendLayout()
    End Sub

    Friend Shared Sub BeginInitialize(target As System.ComponentModel.ISupportInitialize)
        target.BeginInit()
    End Sub

    Friend Shared Sub SuspendPanelLayout(target As Control)
        target.SuspendLayout()
    End Sub

    ''' <summary>
    ''' Returns the live collection. Adding to it through AddControl changes the control's children
    ''' directly.
    ''' </summary>
    Friend Shared Function GetControls(target As Control) As Control.ControlCollection
        Return target.Controls
    End Function

    Friend Shared Sub AddControl(collection As Control.ControlCollection, item As Control)
        collection.Add(item)
    End Sub

    ''' <summary>
    ''' RemoveHandler with a handler that was never attached is silently ignored by Visual Basic.
    ''' Removing before adding therefore avoids duplicate subscriptions.
    ''' </summary>
    Friend Shared Sub RemoveDoubleClickHandler(target As Control, handler As EventHandler)
        RemoveHandler target.DoubleClick, handler
    End Sub

    Friend Shared Sub AddDoubleClickHandler(target As Control, handler As EventHandler)
        AddHandler target.DoubleClick, handler
    End Sub

    Friend Shared Sub RemoveMouseDoubleClickHandler(target As Control, handler As MouseEventHandler)
        RemoveHandler target.MouseDoubleClick, handler
    End Sub

    Friend Shared Sub AddMouseDoubleClickHandler(target As Control, handler As MouseEventHandler)
        AddHandler target.MouseDoubleClick, handler
    End Sub

    Friend Shared Sub RemoveClickHandler(target As Control, handler As EventHandler)
        RemoveHandler target.Click, handler
    End Sub

    Friend Shared Sub AddClickHandler(target As Control, handler As EventHandler)
        AddHandler target.Click, handler
    End Sub

    Friend Shared Sub RemoveSelectedIndexChangedHandler(target As ComboBox, handler As EventHandler)
        RemoveHandler target.SelectedIndexChanged, handler
    End Sub

    Friend Shared Sub AddSelectedIndexChangedHandler(target As ComboBox, handler As EventHandler)
        AddHandler target.SelectedIndexChanged, handler
    End Sub

    Friend Shared Sub RemoveTextChangedHandler(target As Control, handler As EventHandler)
        RemoveHandler target.TextChanged, handler
    End Sub

    Friend Shared Sub AddTextChangedHandler(target As Control, handler As EventHandler)
        AddHandler target.TextChanged, handler
    End Sub

    Friend Shared Sub RemoveKeyPressHandler(target As Control, handler As KeyPressEventHandler)
        RemoveHandler target.KeyPress, handler
    End Sub

    Friend Shared Sub AddKeyPressHandler(target As Control, handler As KeyPressEventHandler)
        AddHandler target.KeyPress, handler
    End Sub

    Friend Shared Sub RemoveItemClickHandler(target As ToolStripItem, handler As EventHandler)
        RemoveHandler target.Click, handler
    End Sub

    Friend Shared Sub AddItemClickHandler(target As ToolStripItem, handler As EventHandler)
        AddHandler target.Click, handler
    End Sub

    Friend Shared Sub AddLoadHandler(target As Form, handler As EventHandler)
        AddHandler target.Load, handler
    End Sub

    Friend Shared Sub AddFormClosingHandler(target As Form, handler As FormClosingEventHandler)
        AddHandler target.FormClosing, handler
    End Sub

    Friend Shared Function CreateTrackPlayer() As garraVan.TrackPlayer
        Return New garraVan.TrackPlayer()
    End Function

    Friend Shared Function CreateChannelInfo() As Un4seen.Bass.BASS_CHANNELINFO
        Return New Un4seen.Bass.BASS_CHANNELINFO()
    End Function

    Friend Shared Sub SetTopMost(target As Form, value As Boolean)
        target.TopMost = value
    End Sub

    ''' <summary>
    ''' Returns whatever the shared Vars member called here returns, with no caching.
    ''' </summary>
    Friend Shared Function CheckLicenseStatus() As Boolean
        Return garraVan.Vars.LP5njU8hi8nyPk6Jju3Nu9nYr0ftGy1i()
    End Function

    Friend Shared Sub SetVisible(target As Control, value As Boolean)
        target.Visible = value
    End Sub

    ''' <summary>
    ''' Paired with AddTickHandler. Each AddHandler call subscribes once more, so an add without a
    ''' matching remove makes the handler run several times per tick.
    ''' </summary>
    Friend Shared Sub RemoveTickHandler(target As garraVan.TrackPlayer, handler As garraVan.TrackPlayer.TickEventHandler)
        RemoveHandler target.Tick, handler
    End Sub

    Friend Shared Sub AddTickHandler(target As garraVan.TrackPlayer, handler As garraVan.TrackPlayer.TickEventHandler)
        AddHandler target.Tick, handler
    End Sub

    Friend Shared Sub SetEnabled(target As Control, value As Boolean)
        target.Enabled = value
    End Sub

    ''' <summary>
    ''' ByRef is passed through to the Categories method unchanged. That method receives the
    ''' caller's variable, not a copy of the reference.
    ''' </summary>
    Friend Shared Sub PopulateTrackTypeList(ByRef combo As ComboBox, value As Boolean)
        garraVan.Categories.PopulateTrackTypeList(combo, value)
    End Sub

    Friend Shared Sub PopulateCategoryList(ByRef combo As ComboBox, value As Boolean)
        garraVan.Categories.PopulateCatList(combo, value)
    End Sub

    Friend Shared Function GetItems(combo As ComboBox) As ComboBox.ObjectCollection
        Return combo.Items
    End Function

    Friend Shared Function GetItemCount(items As ComboBox.ObjectCollection) As Integer
        Return items.Count
    End Function

    ''' <summary>
    ''' Indexing outside 0 to Count - 1 throws ArgumentOutOfRangeException, as
    ''' ComboBox.ObjectCollection does.
    ''' </summary>
    Friend Shared Function GetItemAt(items As ComboBox.ObjectCollection, index As Integer) As Object
        Return items(index)
    End Function

    ''' <summary>
    ''' Setting the index raises SelectedIndexChanged when the value changes, so attached handlers
    ''' run during programmatic selection too.
    ''' </summary>
    Friend Shared Sub SetSelectedIndex(combo As ComboBox, index As Integer)
        combo.SelectedIndex = index
    End Sub

    Friend Shared Sub PopulateGenreList(ByRef combo As ComboBox, value As Boolean)
        garraVan.Categories.PopulateGenreList(combo, value)
    End Sub

    Friend Shared Function FindNextControl(container As Control, current As Control, forward As Boolean) As Control
        Return container.GetNextControl(current, forward)
    End Function

    Friend Shared Function GetControlName(target As Control) As String
        Return target.Name
    End Function

    ''' <summary>
    ''' Looks up the text by key and section. The default text is passed along for the lookup to
    ''' use.
    ''' </summary>
    Friend Shared Function GetLocalizedString(key As String, section As String, defaultText As String) As String
        Return garraVan.Lang.GetString(key, section, defaultText)
    End Function

    ''' <summary>
    ''' Throws when text is Nothing, because the call reads Length directly.
    ''' </summary>
    Friend Shared Function GetLength(text As String) As Integer
        Return text.Length
    End Function

    Friend Shared Sub SetControlText(target As Control, text As String)
        target.Text = text
    End Sub

    Friend Shared Function GetSongId(song As garraVan.SongData) As Integer
        Return song.ID
    End Function

    Friend Shared Sub SetFormText(target As Form, text As String)
        target.Text = text
    End Sub

    Friend Shared Sub SetButtonText(target As ButtonBase, text As String)
        target.Text = text
    End Sub

    Friend Shared Sub ClearItems(items As ComboBox.ObjectCollection)
        items.Clear()
    End Sub

    ''' <summary>
    ''' Returns the index at which the item was added. For an unsorted combo this is the previous
    ''' item count.
    ''' </summary>
    Friend Shared Function AddItem(items As ComboBox.ObjectCollection, item As Object) As Integer
        Return items.Add(item)
    End Function

    Friend Shared Sub SetTextBoxText(target As TextBox, text As String)
        target.Text = text
    End Sub

    ''' <summary>
    ''' CStr gives the plain integer text, for example 42 becomes "42".
    ''' </summary>
    Friend Shared Function ToStringValue(value As Integer) As String
        Return CStr(value)
    End Function

    Friend Shared Sub SetDateChecked(target As DateTimePicker, value As Boolean)
        target.Checked = value
    End Sub

    Friend Shared Sub SetRichText(target As RichTextBox, text As String)
        target.Text = text
    End Sub

    Friend Shared Sub SetCheckBoxChecked(target As CheckBox, value As Boolean)
        target.Checked = value
    End Sub

    ''' <summary>
    ''' Frees the player's resources. SaveTagsToFile calls this before writing to the song file,
    ''' then recreates the player afterwards.
    ''' </summary>
    Friend Shared Sub FreeTrackPlayer(target As garraVan.TrackPlayer)
        target.FreePlayer()
    End Sub

    Friend Shared Sub SetAutoFree(song As garraVan.SongData, value As Boolean)
        song.AutoFree = value
    End Sub

    Friend Shared Sub SetTrackType(song As garraVan.SongData, trackType As garraVan.Tracks.TrackTypes)
        song.TrackType = trackType
    End Sub

    ''' <summary>
    ''' Returns the Boolean result of LoadInfo for the given track id and the two flags, unchanged.
    ''' </summary>
    Friend Shared Function LoadTrackInfo(target As garraVan.TrackPlayer, trackId As Integer, firstFlag As Boolean, secondFlag As Boolean) As Boolean
        Return target.LoadInfo(trackId, firstFlag, secondFlag)
    End Function
End Class
