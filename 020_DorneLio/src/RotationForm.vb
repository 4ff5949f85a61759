Imports garraVan

''' <summary>
''' Edits or creates one rotation rule in the parent RotationEditor's list, picked by the position
''' passed to the constructor. A position of 0 or more loads that row into the controls on Load and
''' overwrites it on OK; a negative one starts from the defaults. The Load handler fills every
''' drop-down first, then restores the stored row, and only then sets formLoaded. Until that point
''' the many change handlers that call UpdateStatus do nothing, because not every combo holds an
''' item yet. UpdateStatus rebuilds a MySQL count query from the current choices and shows how many
''' enabled tracks pass it. Labels and the title are localized from the RotationForm language
''' section.
''' </summary>
Public Class RotationForm
    ''' <summary>
    ''' Stores the parent list and row position for use on Load and OK. TopMost follows the global
    ''' setting, and localization runs here, before Load fills the lists.
    ''' </summary>
    Public Sub New(ByVal ParentList As RotationEditor, ByVal RotationPos As Integer)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ParentRotations = ParentList
        CurRotationPos = RotationPos
        Me.TopMost = Vars.AlwaysOnTop
        CreateToolTips()
    End Sub

    ''' <summary>
    ''' Section name under which every Lang.GetString lookup in this form is keyed, with control
    ''' names or fixed keys as entries.
    ''' </summary>
    Dim langSection As String = "RotationForm"
    Dim ParentRotations As RotationEditor = Nothing
    ''' <summary>
    ''' -1 is the default, and any negative value makes OK build a new row instead of carrying
    ''' RepeatRules over from an existing one.
    ''' </summary>
    Dim CurRotationPos As Integer = -1
    ''' <summary>
    ''' Stays False while Load fills and restores the combos. Setting SelectedIndex there raises
    ''' change events, and without this guard UpdateStatus would read .TableID from an empty
    ''' SelectedItem and throw.
    ''' </summary>
    Dim formLoaded As Boolean = False

    ''' <summary>
    ''' Walks all controls in tab order, nested ones included, and gives buttons, labels, group
    ''' boxes, radio buttons and gradient labels the language string named after the control. When
    ''' the lookup returns nothing, the designer text stays.
    ''' </summary>
    Private Sub CreateToolTips()
        Dim controlList As Control = GetNextControl(Me, True)

        Try
            Do Until controlList Is Nothing
                If TypeOf controlList Is Button Or TypeOf controlList Is Label Or TypeOf controlList Is GroupBox Or TypeOf controlList Is RadioButton Or TypeOf controlList Is Lybra.Forms.Controls.GradientLabel Then
                    If Lang.GetString(langSection, controlList.Name, "").Length > 0 Then
                        controlList.Text = Lang.GetString(langSection, controlList.Name, "")
                    End If
                End If

                controlList = GetNextControl(controlList, True)
            Loop
        Catch ex As Exception
            ' Any failure ends the walk early, so controls not yet reached keep their designer
            ' text, and the error is only logged.
            Utils.LogMe(ex.Message, True)
        Finally
            controlList = Nothing
        End Try

        Me.Text = Lang.GetString(langSection, "edit_rotation", "")
    End Sub

    ''' <summary>
    ''' Order matters here: the lists must exist before the stored row's values can be matched
    ''' against them, and PopulateCategories also fills the subcategories for the first category.
    ''' </summary>
    Private Sub PopulateDropDowns(sender As Object, e As EventArgs) Handles MyBase.Load
        PopulateCategories()

        ' go ahead and populate the genre list here since the cat/subcat have no impact on genre
        PopulateGenres()

        PopulateMood()

        PopulateGender()

        PopulateLanguages()

        PopulateStartTypes()

        PopulateEndTypes()

        ' The position in this list is what gets saved as SelectionType, so the ten entries must
        ' keep this order; only their display text is localized.
        cbSelType.Items.Clear()
        cbSelType.Items.Add(Lang.GetString(langSection, "scan_all", ""))
        cbSelType.Items.Add(Lang.GetString(langSection, "as_category", ""))
        cbSelType.Items.Add(Lang.GetString(langSection, "seltype_2", ""))
        cbSelType.Items.Add(Lang.GetString(langSection, "seltype_3", ""))
        cbSelType.Items.Add(Lang.GetString(langSection, "seltype_4", ""))
        cbSelType.Items.Add(Lang.GetString(langSection, "seltype_5", ""))
        cbSelType.Items.Add(Lang.GetString(langSection, "seltype_6", ""))
        cbSelType.Items.Add(Lang.GetString(langSection, "seltype_7", ""))
        cbSelType.Items.Add(Lang.GetString(langSection, "seltype_8", ""))
        cbSelType.Items.Add(Lang.GetString(langSection, "seltype_9", ""))
        cbSelType.SelectedIndex = 0

        ' Sweeper is also saved as the list index, 0 to 3, so these four entries must keep their
        ' order.
        cbSweeper.Items.Clear()
        cbSweeper.Items.Add(Lang.GetString(langSection, "all", ""))
        cbSweeper.Items.Add(Lang.GetString(langSection, "before", ""))
        cbSweeper.Items.Add(Lang.GetString(langSection, "after", ""))
        cbSweeper.Items.Add(Lang.GetString(langSection, "between", ""))
        cbSweeper.SelectedIndex = 0

        ' Restores an existing row. Start, end, selection and sweeper values are used directly as
        ' indexes, so a stored value outside a list's range throws. The message box then shows the
        ' error, and every later field keeps its default.
        If CurRotationPos >= 0 AndAlso ParentRotations IsNot Nothing Then
            Try
                cbStartType.SelectedIndex = ParentRotations.Rotations(CurRotationPos).StartType
                cbEndType.SelectedIndex = ParentRotations.Rotations(CurRotationPos).EndType
                cbSelType.SelectedIndex = ParentRotations.Rotations(CurRotationPos).SelectionType
                cbSweeper.SelectedIndex = ParentRotations.Rotations(CurRotationPos).Sweeper

                ' Selecting the category raises cbCategory_SelectedIndexChanged, which reloads the
                ' subcategory list for that category; that is why the subcategory search comes
                ' after this loop. A stored ID with no match leaves the default selection in
                ' place.
                For dropDownIndex As Integer = 0 To cbCategory.Items.Count - 1
                    If CType(cbCategory.Items(dropDownIndex), Utils.TableData).TableID = ParentRotations.Rotations(CurRotationPos).CategoryID Then
                        cbCategory.SelectedIndex = dropDownIndex
                        Exit For
                    End If
                Next

                For dropDownIndex As Integer = 0 To cbSubcategory.Items.Count - 1
                    If CType(cbSubcategory.Items(dropDownIndex), Utils.TableData).TableID = ParentRotations.Rotations(CurRotationPos).SubcategoryID Then
                        cbSubcategory.SelectedIndex = dropDownIndex
                        Exit For
                    End If
                Next

                For dropDownIndex As Integer = 0 To cbGenre.Items.Count - 1
                    If CType(cbGenre.Items(dropDownIndex), Utils.TableData).TableID = ParentRotations.Rotations(CurRotationPos).GenreID Then
                        cbGenre.SelectedIndex = dropDownIndex
                        Exit For
                    End If
                Next

                ' Mood, gender and language are stored as display text, so they are matched by
                ' string rather than by ID.
                For dropDownIndex As Integer = 0 To cbMood.Items.Count - 1
                    If cbMood.Items(dropDownIndex).ToString() = ParentRotations.Rotations(CurRotationPos).Mood Then
                        cbMood.SelectedIndex = dropDownIndex
                        Exit For
                    End If
                Next

                For dropDownIndex As Integer = 0 To cbGender.Items.Count - 1
                    If cbGender.Items(dropDownIndex).ToString() = ParentRotations.Rotations(CurRotationPos).Gender Then
                        cbGender.SelectedIndex = dropDownIndex
                        Exit For
                    End If
                Next

                For dropDownIndex As Integer = 0 To cbLanguage.Items.Count - 1
                    If cbLanguage.Items(dropDownIndex).ToString() = ParentRotations.Rotations(CurRotationPos).Language Then
                        cbLanguage.SelectedIndex = dropDownIndex
                        Exit For
                    End If
                Next

                ' NumericUpDown throws for values below 0 or above 10000, and that lands in the
                ' same catch, skipping the remaining intervals.
                nmTrackRepeat.Value = ParentRotations.Rotations(CurRotationPos).TrackSeparation
                nmArtistRepeat.Value = ParentRotations.Rotations(CurRotationPos).ArtistSeparation
                nmTitleRepeat.Value = ParentRotations.Rotations(CurRotationPos).TitleSeparation
                nmAlbumRepeat.Value = ParentRotations.Rotations(CurRotationPos).AlbumSeparation
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

        ' Only from here on may change events recount; this one explicit call shows the count for
        ' the restored or default settings.
        formLoaded = True
        UpdateStatus()
    End Sub

    ''' <summary>
    ''' Relies on PopulateCatList leaving an item selected, since the cast of SelectedItem to
    ''' TableData has nothing to read otherwise. The Boolean result is always False.
    ''' </summary>
    Private Function PopulateCategories() As Boolean
        Categories.PopulateCatList(cbCategory, False)

        PopulateSubcategories(CType(cbCategory.SelectedItem, Utils.TableData).TableID)

        Return False
    End Function

    Private Function PopulateSubcategories(ByVal categoryID As Integer) As Boolean
        Categories.PopulateSubCatList(categoryID, cbSubcategory, False)

        Return False
    End Function

    ''' <summary>
    ''' Genre does not depend on category, so this list is filled once on Load and never reloaded.
    ''' </summary>
    Private Function PopulateGenres() As Boolean
        Categories.PopulateGenreList(cbGenre, True)

        Return False
    End Function

    ''' <summary>
    ''' The leading "All" entry is the no-filter choice: UpdateStatus adds a Mood clause only for
    ''' other text, so a mood row literally named All would also act as no filter. Because of this
    ''' entry the list is never empty, and index 0 can always be selected.
    ''' </summary>
    Private Sub PopulateMood()
        cbMood.Items.Clear()
        cbMood.Items.Add("All")
        Dim rotationClass As New MysqlClass
        Dim rotationData As DataSet = New DataSet

        ' MysqlQuery fills the DataSet and returns the row count; rows are added in the order the
        ' query already sorted them.
        Dim NumRecords As Integer = rotationClass.MysqlQuery("SELECT * FROM Moods ORDER BY Mood ASC;", rotationData)

        If NumRecords > 0 Then
            For counter As Integer = 0 To NumRecords - 1
                cbMood.Items.Add(rotationData.Tables(0).Rows(counter).Item("Mood").ToString())
            Next
        End If

        If cbMood.Items.Count > 0 Then
            cbMood.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as PopulateMood, with the DataSet disposed once the names have been copied into
    ''' the combo.
    ''' </summary>
    Private Sub PopulateGender()
        cbGender.Items.Clear()
        cbGender.Items.Add("All")
        Dim rotationClass As New MysqlClass
        Dim rotationData As DataSet = New DataSet

        Dim NumRecords As Integer = rotationClass.MysqlQuery("SELECT * FROM Genders ORDER BY Gender ASC;", rotationData)

        If NumRecords > 0 Then
            For counter As Integer = 0 To NumRecords - 1
                cbGender.Items.Add(rotationData.Tables(0).Rows(counter).Item("Gender").ToString())
            Next
        End If

        rotationData.Dispose()

        If cbGender.Items.Count > 0 Then
            cbGender.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for languages, with "All" as the no-filter entry at index 0.
    ''' </summary>
    Private Sub PopulateLanguages()
        cbLanguage.Items.Clear()
        cbLanguage.Items.Add("All")
        Dim rotationClass As New MysqlClass
        Dim rotationData As DataSet = New DataSet

        Dim NumRecords As Integer = rotationClass.MysqlQuery("SELECT * FROM Languages ORDER BY Language ASC;", rotationData)

        If NumRecords > 0 Then
            For counter As Integer = 0 To NumRecords - 1
                cbLanguage.Items.Add(rotationData.Tables(0).Rows(counter).Item("Language").ToString())
            Next
        End If

        rotationData.Dispose()

        If cbLanguage.Items.Count > 0 Then
            cbLanguage.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' IDs equal list positions, so Load can restore StartType by index and OK can save the
    ''' TableID. ID 0, All, adds no StartType clause to the count.
    ''' </summary>
    Private Sub PopulateStartTypes()
        cbStartType.Items.Clear()
        cbStartType.Items.Add(New Utils.TableData(0, "All"))
        cbStartType.Items.Add(New Utils.TableData(1, "Linear"))
        cbStartType.Items.Add(New Utils.TableData(2, "Semi-linear"))
        cbStartType.Items.Add(New Utils.TableData(3, "Fixed time (min. next)"))
        cbStartType.Items.Add(New Utils.TableData(4, "Fixed time (hard start)"))
        If cbStartType.Items.Count > 0 Then
            cbStartType.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the start list exactly, so EndType uses the same IDs and the same index-equals-ID
    ''' rule.
    ''' </summary>
    Private Sub PopulateEndTypes()
        cbEndType.Items.Clear()
        cbEndType.Items.Add(New Utils.TableData(0, "All"))
        cbEndType.Items.Add(New Utils.TableData(1, "Linear"))
        cbEndType.Items.Add(New Utils.TableData(2, "Semi-linear"))
        cbEndType.Items.Add(New Utils.TableData(3, "Fixed time (min. next)"))
        cbEndType.Items.Add(New Utils.TableData(4, "Fixed time (hard start)"))
        If cbEndType.Items.Count > 0 Then
            cbEndType.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Looks up the Sweepers row with the given ID and returns its TrackID column as text, or
    ''' Nothing when no row matches. The ID is concatenated into the SQL as a number.
    ''' </summary>
    Private Function getSweeperName(ByVal sweeperID As Integer) As String
        Dim sweeperName As String

        Dim rotationClass As New MysqlClass
        Dim rotationDataSet As New DataSet
        Dim Query As String = "SELECT * FROM Sweepers WHERE ID=" & sweeperID & ";"

        Dim NumRecords As Integer = rotationClass.MysqlQuery(Query, rotationDataSet)

        If NumRecords > 0 Then
            sweeperName = rotationDataSet.Tables(0).Rows(0).Item("TrackID").ToString()
        Else
            sweeperName = Nothing
        End If

        Return sweeperName
    End Function

    ''' <summary>
    ''' Changing the category rebuilds the subcategory list from the new category's ID, so a
    ''' subcategory picked earlier is not carried over.
    ''' </summary>
    Private Sub cbCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbCategory.SelectedIndexChanged
        PopulateSubcategories(CType(cbCategory.SelectedItem, Utils.TableData).TableID)
        cbSweeper.Enabled = True
    End Sub

    ''' <summary>
    ''' Builds a RotationRow from the current controls, in the same argument order as UpdateStatus,
    ''' and writes it back through the parent's default indexer before closing. With no parent, the
    ''' dialog just closes.
    ''' </summary>
    Private Sub butOK_Click(sender As Object, e As EventArgs) Handles butOK.Click
        If ParentRotations IsNot Nothing Then
            If CurRotationPos >= 0 Then
                ' An edited row keeps the RepeatRules flag it already had, because the form has no
                ' control for it.
                Dim editedRotation As RotationEditor.RotationRow = New RotationEditor.RotationRow(CType(cbCategory.SelectedItem, Utils.TableData).TableID, CType(cbCategory.SelectedItem, Utils.TableData).TableName, CType(cbSubcategory.SelectedItem, Utils.TableData).TableID, CType(cbSubcategory.SelectedItem, Utils.TableData).TableName, CType(cbGenre.SelectedItem, Utils.TableData).TableID, CType(cbGenre.SelectedItem, Utils.TableData).TableName, cbMood.SelectedItem.ToString(), cbGender.SelectedItem.ToString(), cbLanguage.SelectedItem.ToString(), CType(cbStartType.SelectedItem, Utils.TableData).TableID, CType(cbEndType.SelectedItem, Utils.TableData).TableID, cbSelType.SelectedIndex, cbSelType.SelectedItem.ToString(), cbSweeper.SelectedIndex, ParentRotations.Rotations(CurRotationPos).RepeatRules, "", CInt(nmTrackRepeat.Value), CInt(nmArtistRepeat.Value), CInt(nmTitleRepeat.Value), CInt(nmAlbumRepeat.Value))
                ParentRotations(CurRotationPos) = editedRotation
            Else
                ' A new row turns on the global repeat rules only when the first category entry is
                ' selected.
                Dim repeatRules As Boolean = False
                If cbCategory.SelectedIndex = 0 Then
                    repeatRules = True
                End If
                Dim newRotation As RotationEditor.RotationRow = New RotationEditor.RotationRow(CType(cbCategory.SelectedItem, Utils.TableData).TableID, CType(cbCategory.SelectedItem, Utils.TableData).TableName, CType(cbSubcategory.SelectedItem, Utils.TableData).TableID, CType(cbSubcategory.SelectedItem, Utils.TableData).TableName, CType(cbGenre.SelectedItem, Utils.TableData).TableID, CType(cbGenre.SelectedItem, Utils.TableData).TableName, cbMood.SelectedItem.ToString(), cbGender.SelectedItem.ToString(), cbLanguage.SelectedItem.ToString(), CType(cbStartType.SelectedItem, Utils.TableData).TableID, CType(cbEndType.SelectedItem, Utils.TableData).TableID, cbSelType.SelectedIndex, cbSelType.SelectedItem.ToString(), cbSweeper.SelectedIndex, repeatRules, "", CInt(nmTrackRepeat.Value), CInt(nmArtistRepeat.Value), CInt(nmTitleRepeat.Value), CInt(nmAlbumRepeat.Value))
                ParentRotations(CurRotationPos) = newRotation
            End If
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without touching the parent list.
    ''' </summary>
    Private Sub butCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each filter control recounts when it changes, and UpdateStatus itself ignores calls made
    ''' before Load finishes.
    ''' </summary>
    Private Sub cbSubcategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSubcategory.SelectedIndexChanged
        UpdateStatus()
    End Sub

    Private Sub cbGenre_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbGenre.SelectedIndexChanged
        UpdateStatus()
    End Sub

    Private Sub cbMood_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbMood.SelectedIndexChanged
        UpdateStatus()
    End Sub

    Private Sub cbGender_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbGender.SelectedIndexChanged
        UpdateStatus()
    End Sub

    Private Sub cbLanguage_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbLanguage.SelectedIndexChanged
        UpdateStatus()
    End Sub

    Private Sub cbStartType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbStartType.SelectedIndexChanged
        UpdateStatus()
    End Sub

    Private Sub cbEndType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbEndType.SelectedIndexChanged
        UpdateStatus()
    End Sub

    Private Sub nmTrackRepeat_ValueChanged(sender As Object, e As EventArgs) Handles nmTrackRepeat.ValueChanged
        UpdateStatus()
    End Sub

    Private Sub nmArtistRepeat_ValueChanged(sender As Object, e As EventArgs) Handles nmArtistRepeat.ValueChanged
        UpdateStatus()
    End Sub

    Private Sub nmTitleRepeat_ValueChanged(sender As Object, e As EventArgs) Handles nmTitleRepeat.ValueChanged
        UpdateStatus()
    End Sub

    Private Sub nmAlbumRepeat_ValueChanged(sender As Object, e As EventArgs) Handles nmAlbumRepeat.ValueChanged
        UpdateStatus()
    End Sub

    ''' <summary>
    ''' Returns the count it displays, or 0 while formLoaded is False.
    ''' </summary>
    Private Function UpdateStatus() As Integer
        'count the tracks that match the current rule and show the result
        Dim rotationClass As MysqlClass
        Dim rotationData As DataSet
        Dim statusRotation As RotationEditor.RotationRow
        Dim Query As String
        Dim NumRecords As Integer = 0

        If formLoaded = True Then
            ' RepeatRules is passed as True here, so the count always applies the global
            ' intervals, whatever flag the row is later saved with.
            statusRotation = New RotationEditor.RotationRow(CType(cbCategory.SelectedItem, Utils.TableData).TableID, CType(cbCategory.SelectedItem, Utils.TableData).TableName, CType(cbSubcategory.SelectedItem, Utils.TableData).TableID, CType(cbSubcategory.SelectedItem, Utils.TableData).TableName, CType(cbGenre.SelectedItem, Utils.TableData).TableID, CType(cbGenre.SelectedItem, Utils.TableData).TableName, cbMood.SelectedItem.ToString(), cbGender.SelectedItem.ToString(), cbLanguage.SelectedItem.ToString(), CType(cbStartType.SelectedItem, Utils.TableData).TableID, CType(cbEndType.SelectedItem, Utils.TableData).TableID, cbSelType.SelectedIndex, cbSelType.SelectedItem.ToString(), cbSweeper.SelectedIndex, True, "", CInt(nmTrackRepeat.Value), CInt(nmArtistRepeat.Value), CInt(nmTitleRepeat.Value), CInt(nmAlbumRepeat.Value))

            Dim fullQuery As String = Nothing

            ' Each nonzero ID or non-All text adds one AND clause. The category ID adds none; only
            ' the subcategory narrows the set. Example: subcategory 5, genre 0, mood Happy and
            ' everything else All give WHERE Enabled=1 AND Subcategory=5 AND Mood='Happy'.
            If statusRotation.SubcategoryID > 0 Then
                Query = "AND Subcategory=" & statusRotation.SubcategoryID & " " & Environment.NewLine
            Else
                Query = ""
            End If

            If statusRotation.GenreID > 0 Then
                Query &= "AND Genre=" & statusRotation.GenreID & " " & Environment.NewLine
            End If

            ' Text values pass through Utils.QueryFix before being placed inside single quotes.
            If statusRotation.Mood <> "All" Then
                Query &= "AND Mood='" & Utils.QueryFix(statusRotation.Mood) & "' " & Environment.NewLine
            End If

            If statusRotation.Gender <> "All" Then
                Query &= "AND Gender='" & Utils.QueryFix(statusRotation.Gender) & "' " & Environment.NewLine
            End If

            If statusRotation.Language <> "All" Then
                Query &= "AND Language='" & Utils.QueryFix(statusRotation.Language) & "' " & Environment.NewLine
            End If

            If statusRotation.StartType > 0 Then
                Query &= "AND StartType=" & statusRotation.StartType & " " & Environment.NewLine
            End If

            If statusRotation.EndType > 0 Then
                Query &= "AND EndType=" & statusRotation.EndType & " " & Environment.NewLine
            End If

            ' Excludes tracks whose ID, artist, title or album appears in History within the
            ' global Vars intervals, each measured in minutes back from NOW().
            If statusRotation.RepeatRules Then
                Query &= "AND ID NOT IN (SELECT TrackID FROM History WHERE DatePlayed > DATE_SUB(NOW(), INTERVAL " & Vars.RepeatTrackInterval & " MINUTE)) "
                Query &= "AND ArtistName NOT IN (SELECT ArtistName FROM History WHERE DatePlayed > DATE_SUB(NOW(), INTERVAL " & Vars.RepeatArtistInteval & " MINUTE)) "
                Query &= "AND SongTitle NOT IN (SELECT SongTitle FROM History WHERE DatePlayed > DATE_SUB(NOW(), INTERVAL " & Vars.RepeatTitleInteval & " MINUTE)) "
                Query &= "AND AlbumTitle NOT IN (SELECT AlbumTitle FROM History WHERE DatePlayed > DATE_SUB(NOW(), INTERVAL " & Vars.RepeatAlbumInteval & " MINUTE)) " & Environment.NewLine
            End If

            ' Overrides add a second exclusion on top of the global one, so the longer interval
            ' wins. Example: a global track interval of 60 with an override of 120 hides tracks
            ' played in the last 120 minutes. An override of 30 still leaves the 60-minute rule in
            ' force, and an override of 0 adds nothing.
            If statusRotation.TrackSeparation > 0 Then
                Query &= "AND ID NOT IN (SELECT TrackID FROM History WHERE DatePlayed > DATE_SUB(NOW(), INTERVAL " & statusRotation.TrackSeparation & " MINUTE)) "
            End If

            If statusRotation.ArtistSeparation > 0 Then
                Query &= "AND ArtistName NOT IN (SELECT ArtistName FROM History WHERE DatePlayed > DATE_SUB(NOW(), INTERVAL " & statusRotation.ArtistSeparation & " MINUTE)) "
            End If

            If statusRotation.TitleSeparation > 0 Then
                Query &= "AND SongTitle NOT IN (SELECT SongTitle FROM History WHERE DatePlayed > DATE_SUB(NOW(), INTERVAL " & statusRotation.TitleSeparation & " MINUTE)) "
            End If

            If statusRotation.AlbumSeparation > 0 Then
                Query &= "AND AlbumTitle NOT IN (SELECT AlbumTitle FROM History WHERE DatePlayed > DATE_SUB(NOW(), INTERVAL " & statusRotation.AlbumSeparation & " MINUTE)) " & Environment.NewLine
            End If

            rotationClass = New MysqlClass
            rotationData = New DataSet

            ' Only enabled tracks are counted, and the number of rows returned is the result.
            fullQuery = "SELECT ID FROM Tracks WHERE Enabled=1 " & Query & ";"
            NumRecords = rotationClass.MysqlQuery(fullQuery, rotationData)

            rotationData.Dispose()
            rotationClass = Nothing
            fullQuery = Nothing
            Query = Nothing

            ' Shows the count followed by the localized tracks_available text.
            lbStatus.Text = NumRecords & " " & Lang.GetString(langSection, "tracks_available", "")
        End If

        Return NumRecords
    End Function
End Class
