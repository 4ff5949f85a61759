''' <summary>
''' Edits one rotation rule kept by a RotationManagerForm, using a Windows Forms dialog. The
''' constructor stores the owner and a list position, then translates the control captions. On Load,
''' every selection list is filled from fixed values, the localization store and the database. When
''' the position is zero or greater, the entries that match the stored rotation's IDs and names are
''' then selected. Each filter change reruns UpdateCount, which builds a songs query from the
''' current selections and shows how many tracks match; AllowLabels holds that back until loading is
''' finished. OK builds a RotationItem from the controls, writes it back through the owner's indexer
''' and closes.
''' </summary>
Public Class RotationEditor
    ''' <summary>
    ''' Section name passed to garraVan.Lang.GetString for every caption, list entry and message
    ''' lookup in this form.
    ''' </summary>
    Private tp_DorneLio As String = "DorneLio"
    ''' <summary>
    ''' Owner whose Rotations list supplies the values to edit and whose indexer receives the
    ''' result; if the caller passes Nothing, nothing is loaded and OK only closes the form.
    ''' </summary>
    Dim cRules As RotationManagerForm = Nothing
    ''' <summary>
    ''' Position in cRules.Rotations; a negative value skips loading stored values and sends
    ''' butOK_Click down the new-item branch.
    ''' </summary>
    Dim ListPos As Integer = -1
    ''' <summary>
    ''' Gate for UpdateCount: it stays False while the lists are filled and preselected, so the
    ''' SelectedIndexChanged events raised during loading don't query the database with half-set
    ''' filters.
    ''' </summary>
    Dim AllowLabels As Boolean = False

    ''' <summary>
    ''' Both fields are set before Load fires, because FillControls reads them to decide whether to
    ''' preselect stored values.
    ''' </summary>
    Sub New(ByVal rules As RotationManagerForm, ByVal Index As Integer)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.TopMost = garraVan.Vars.AlwaysOnTop
        cRules = rules
        ListPos = Index
        ' Captions are translated now, before the form is shown, so the user never sees the
        ' designer text flash.
        ApplyTranslations()
    End Sub

    Private Sub ApplyTranslations()
        ' GetNextControl(Me, True) returns the first control in tab order; calling it again with
        ' the previous control walks on through nested children such as controls inside group
        ' boxes.
        Dim ctl As Control = Me.GetNextControl(Me, True)
        Try
            Do Until ctl Is Nothing
                ' Only these control types are renamed; text boxes, combo boxes and numeric fields
                ' keep their content.
                If (TypeOf ctl Is Button) Or (TypeOf ctl Is Label) Or (TypeOf ctl Is GroupBox) Or (TypeOf ctl Is RadioButton) Or (TypeOf ctl Is garraVan.Evritec.Forms.Controls.GradientLabel) Then
                    ' An empty lookup result means no translation exists, and the designer text is
                    ' kept; the lookup runs a second time to fetch the value for assignment.
                    If garraVan.Lang.GetString(tp_DorneLio, ctl.Name, "").Length > 0 Then
                        ctl.Text = garraVan.Lang.GetString(tp_DorneLio, ctl.Name, "")
                    End If
                End If
                ctl = Me.GetNextControl(ctl, True)
            Loop
        Catch ex As Exception
            ' An exception ends the walk early, so any controls not yet reached keep their
            ' designer text; the error is only logged.
            garraVan.Utils.LogMe(ex.Message, True)
        Finally
            ctl = Nothing
        End Try
        ' Runs after the Try block, so the title is set even if the walk failed; unlike the
        ' controls, it is assigned even when the lookup returns an empty string.
        Me.Text = garraVan.Lang.GetString(tp_DorneLio, "EditRotationTitle", "")
    End Sub

    Private Sub FillControls(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim i, k, m, c, g, l As Integer
        ' The lists must be filled before the preselection loops below, because those loops search
        ' their items; FillCatList also loads subcategories for the first category.
        FillCatList()
        FillGenre()
        FillMoods()
        FillGenders()
        FillLanguages()
        FillStartTypes()
        FillEndTypes()

        ' Position in this list is the number saved as SelectionType, so the ten keys must stay in
        ' this order for stored rotations to reselect correctly.
        cbSelType.Items.Clear()
        cbSelType.Items.Add(garraVan.Lang.GetString(tp_DorneLio, "RotSelType1", ""))
        cbSelType.Items.Add(garraVan.Lang.GetString(tp_DorneLio, "RotSelType2", ""))
        cbSelType.Items.Add(garraVan.Lang.GetString(tp_DorneLio, "RotSelType3", ""))
        cbSelType.Items.Add(garraVan.Lang.GetString(tp_DorneLio, "RotSelType4", ""))
        cbSelType.Items.Add(garraVan.Lang.GetString(tp_DorneLio, "RotSelType5", ""))
        cbSelType.Items.Add(garraVan.Lang.GetString(tp_DorneLio, "RotSelType6", ""))
        cbSelType.Items.Add(garraVan.Lang.GetString(tp_DorneLio, "RotSelType7", ""))
        cbSelType.Items.Add(garraVan.Lang.GetString(tp_DorneLio, "RotSelType8", ""))
        cbSelType.Items.Add(garraVan.Lang.GetString(tp_DorneLio, "RotSelType9", ""))
        cbSelType.Items.Add(garraVan.Lang.GetString(tp_DorneLio, "RotSelType10", ""))
        cbSelType.SelectedIndex = 0

        ' As with cbSelType, the list position is what gets saved as Sweeper, so the order of the
        ' four entries matters.
        cbSweeper.Items.Clear()
        cbSweeper.Items.Add(garraVan.Lang.GetString(tp_DorneLio, "RotSweeper1", ""))
        cbSweeper.Items.Add(garraVan.Lang.GetString(tp_DorneLio, "RotSweeper2", ""))
        cbSweeper.Items.Add(garraVan.Lang.GetString(tp_DorneLio, "RotSweeper3", ""))
        cbSweeper.Items.Add(garraVan.Lang.GetString(tp_DorneLio, "RotSweeper4", ""))
        cbSweeper.SelectedIndex = 0

        ' Only an existing rotation (position zero or greater) has stored values to show; a new
        ' one keeps the defaults chosen by the fill methods.
        If ListPos >= 0 Then
            If cRules IsNot Nothing Then
                Try
                    ' Selecting the category raises cbCategory_SelectedIndexChanged, which refills
                    ' cbSubcategory for that category, so the next loop searches the matching
                    ' subcategory list.
                    For i = 0 To cbCategory.Items.Count - 1
                        If CType(cbCategory.Items(i), garraVan.Utils.TableData).TableID = cRules.Rotations(ListPos).CategoryID Then
                            cbCategory.SelectedIndex = i
                            Exit For
                        End If
                    Next i

                    ' If no entry has the stored ID, the loop ends without changing the current
                    ' selection.
                    For k = 0 To cbSubcategory.Items.Count - 1
                        If CType(cbSubcategory.Items(k), garraVan.Utils.TableData).TableID = cRules.Rotations(ListPos).SubcategoryID Then
                            cbSubcategory.SelectedIndex = k
                            Exit For
                        End If
                    Next k

                    For m = 0 To cbGenre.Items.Count - 1
                        If CType(cbGenre.Items(m), garraVan.Utils.TableData).TableID = cRules.Rotations(ListPos).GenreID Then
                            cbGenre.SelectedIndex = m
                            Exit For
                        End If
                    Next m

                    ' Mood, gender and language are matched by text, not by ID, so the stored name
                    ' must equal the item text exactly, including the literal "Any".
                    For c = 0 To cbMood.Items.Count - 1
                        If cbMood.Items(c).ToString = cRules.Rotations(ListPos).Mood Then
                            cbMood.SelectedIndex = c
                            Exit For
                        End If
                    Next c

                    For g = 0 To cbGender.Items.Count - 1
                        If cbGender.Items(g).ToString = cRules.Rotations(ListPos).Gender Then
                            cbGender.SelectedIndex = g
                            Exit For
                        End If
                    Next g

                    For l = 0 To cbLanguage.Items.Count - 1
                        If cbLanguage.Items(l).ToString = cRules.Rotations(ListPos).Language Then
                            cbLanguage.SelectedIndex = l
                            Exit For
                        End If
                    Next l

                    ' These are set straight from stored numbers: start and end types work because
                    ' FillStartTypes and FillEndTypes put TableID n at index n, so StartType 3
                    ' selects "Type 3". An index outside a list, or a numeric value outside a
                    ' control's range, throws and is caught below.
                    cbStartType.SelectedIndex = cRules.Rotations(ListPos).StartType
                    cbEndType.SelectedIndex = cRules.Rotations(ListPos).EndType
                    cbSelType.SelectedIndex = cRules.Rotations(ListPos).SelectionType
                    cbSweeper.SelectedIndex = cRules.Rotations(ListPos).Sweeper
                    nmTrackRepeat.Value = cRules.Rotations(ListPos).TrackSeparation
                    nmArtistRepeat.Value = cRules.Rotations(ListPos).ArtistSeparation
                    nmTitleRepeat.Value = cRules.Rotations(ListPos).TitleSeparation
                    nmAlbumRepeat.Value = cRules.Rotations(ListPos).AlbumSeparation
                Catch ex As Exception
                    ' The error is shown to the user, and every field after the failing one keeps
                    ' its default.
                    MsgBox(ex.Message)
                End Try
            End If
        End If

        ' Counting is enabled only now, then run once explicitly, because the events raised during
        ' loading were ignored.
        AllowLabels = True
        UpdateCount()
    End Sub

    ''' <summary>
    ''' Expects PopulateCatList to leave a category selected, because that category's TableID is
    ''' read immediately to load the subcategories.
    ''' </summary>
    Private Function FillCatList() As Boolean
        garraVan.Categories.PopulateCatList(cbCategory, False)
        FillSubcats(CType(cbCategory.SelectedItem, garraVan.Utils.TableData).TableID)
    End Function

    Private Function FillSubcats(ByVal CatID As Integer) As Boolean
        ' Refills cbSubcategory with the subcategories of the given category ID.
        garraVan.Categories.PopulateSubCatList(CatID, cbSubcategory, False)
    End Function

    Private Function FillGenre() As Boolean
        garraVan.Categories.PopulateGenreList(cbGenre, True)
    End Function

    Private Sub FillMoods()
        Dim count, i As Integer
        cbMood.Items.Clear()
        ' "Any" is added first at index 0, so it is the default selection and the value
        ' UpdateCount treats as no filter.
        cbMood.Items.Add("Any")
        Dim conn As New garraVan.MysqlClass
        Dim ds As New DataSet
        ' The return value of MysqlQuery is used as the row count; a count of zero or less leaves
        ' only "Any" in the list.
        count = conn.MysqlQuery("Select Name FROM Mood", ds)
        If count > 0 Then
            For i = 0 To count - 1
                cbMood.Items.Add(ds.Tables(0).Rows(i).Item("Name").ToString)
            Next i
        End If
        If cbMood.Items.Count > 0 Then
            cbMood.SelectedIndex = 0
        End If
    End Sub

    Private Sub FillGenders()
        Dim count, i As Integer
        cbGender.Items.Clear()
        ' Same pattern as FillMoods: "Any" first, then the Gender names in the order the query
        ' returns them.
        cbGender.Items.Add("Any")
        Dim conn As New garraVan.MysqlClass
        Dim ds As New DataSet
        count = conn.MysqlQuery("Select Name FROM Gender", ds)
        If count > 0 Then
            For i = 0 To count - 1
                cbGender.Items.Add(ds.Tables(0).Rows(i).Item("Name").ToString)
            Next i
        End If
        ds.Dispose()
        If cbGender.Items.Count > 0 Then
            cbGender.SelectedIndex = 0
        End If
    End Sub

    Private Sub FillLanguages()
        Dim count, i As Integer
        cbLanguage.Items.Clear()
        ' Same pattern again for Language, with "Any" at index 0 as the unfiltered choice.
        cbLanguage.Items.Add("Any")
        Dim conn As New garraVan.MysqlClass
        Dim ds As New DataSet
        count = conn.MysqlQuery("Select Name FROM Language", ds)
        If count > 0 Then
            For i = 0 To count - 1
                cbLanguage.Items.Add(ds.Tables(0).Rows(i).Item("Name").ToString)
            Next i
        End If
        ds.Dispose()
        If cbLanguage.Items.Count > 0 Then
            cbLanguage.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' TableID equals list position (0 to 4), which FillControls relies on when it sets
    ''' SelectedIndex directly from a stored StartType.
    ''' </summary>
    Private Sub FillStartTypes()
        cbStartType.Items.Clear()
        cbStartType.Items.Add(New garraVan.Utils.TableData(0, "Any"))
        cbStartType.Items.Add(New garraVan.Utils.TableData(1, "Type 1"))
        cbStartType.Items.Add(New garraVan.Utils.TableData(2, "Type 2"))
        cbStartType.Items.Add(New garraVan.Utils.TableData(3, "Type 3"))
        cbStartType.Items.Add(New garraVan.Utils.TableData(4, "Type 4"))
        If cbStartType.Items.Count > 0 Then
            cbStartType.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Mirrors FillStartTypes; ID 0 ("Any") adds no end_type clause in UpdateCount.
    ''' </summary>
    Private Sub FillEndTypes()
        cbEndType.Items.Clear()
        cbEndType.Items.Add(New garraVan.Utils.TableData(0, "Any"))
        cbEndType.Items.Add(New garraVan.Utils.TableData(1, "Type 1"))
        cbEndType.Items.Add(New garraVan.Utils.TableData(2, "Type 2"))
        cbEndType.Items.Add(New garraVan.Utils.TableData(3, "Type 3"))
        cbEndType.Items.Add(New garraVan.Utils.TableData(4, "Type 4"))
        If cbEndType.Items.Count > 0 Then
            cbEndType.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Returns the name of the category row with the given ID, or Nothing when the query returns no
    ''' rows.
    ''' </summary>
    Private Function GetNameByID(ByVal ID As Integer) As String
        Dim result As String
        Dim conn As New garraVan.MysqlClass
        Dim ds As New DataSet
        Dim query As String = "SELECT name FROM category WHERE ID = " & CStr(ID) & ";"
        If conn.MysqlQuery(query, ds) > 0 Then
            result = ds.Tables(0).Rows(0).Item("name").ToString
        Else
            result = Nothing
        End If
        Return result
    End Function

    Private Sub cbCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbCategory.SelectedIndexChanged
        ' A new category brings a new subcategory list, and the sweeper choice is enabled again.
        FillSubcats(CType(cbCategory.SelectedItem, garraVan.Utils.TableData).TableID)
        cbSweeper.Enabled = True
    End Sub

    Private Sub butOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butOK.Click
        Dim rItem As RotationManagerForm.RotationItem
        Dim useRepeat As Boolean
        ' Without an owner nothing is saved; the form only closes.
        If cRules IsNot Nothing Then
            If ListPos >= 0 Then
                ' Editing keeps the rotation's stored RepeatRules flag and copies every other
                ' field from the controls, with an empty string as the sixteenth argument.
                rItem = New RotationManagerForm.RotationItem(CType(cbCategory.SelectedItem, garraVan.Utils.TableData).TableID,
                    CType(cbCategory.SelectedItem, garraVan.Utils.TableData).TableName,
                    CType(cbSubcategory.SelectedItem, garraVan.Utils.TableData).TableID,
                    CType(cbSubcategory.SelectedItem, garraVan.Utils.TableData).TableName,
                    CType(cbGenre.SelectedItem, garraVan.Utils.TableData).TableID,
                    CType(cbGenre.SelectedItem, garraVan.Utils.TableData).TableName,
                    cbMood.SelectedItem.ToString,
                    cbGender.SelectedItem.ToString,
                    cbLanguage.SelectedItem.ToString,
                    CType(cbStartType.SelectedItem, garraVan.Utils.TableData).TableID,
                    CType(cbEndType.SelectedItem, garraVan.Utils.TableData).TableID,
                    cbSelType.SelectedIndex,
                    cbSelType.SelectedItem.ToString,
                    cbSweeper.SelectedIndex,
                    cRules.Rotations(ListPos).RepeatRules,
                    "",
                    CInt(nmTrackRepeat.Value),
                    CInt(nmArtistRepeat.Value),
                    CInt(nmTitleRepeat.Value),
                    CInt(nmAlbumRepeat.Value))
                ' The edited item replaces the entry at the same position through the owner's
                ' default indexer.
                cRules(ListPos) = rItem
            Else
                ' For a new rotation, repeat rules are on only when the first category (index 0)
                ' is selected; any other category saves with RepeatRules False.
                useRepeat = False
                If cbCategory.SelectedIndex = 0 Then
                    useRepeat = True
                End If
                Dim newItem As New RotationManagerForm.RotationItem(CType(cbCategory.SelectedItem, garraVan.Utils.TableData).TableID,
                    CType(cbCategory.SelectedItem, garraVan.Utils.TableData).TableName,
                    CType(cbSubcategory.SelectedItem, garraVan.Utils.TableData).TableID,
                    CType(cbSubcategory.SelectedItem, garraVan.Utils.TableData).TableName,
                    CType(cbGenre.SelectedItem, garraVan.Utils.TableData).TableID,
                    CType(cbGenre.SelectedItem, garraVan.Utils.TableData).TableName,
                    cbMood.SelectedItem.ToString,
                    cbGender.SelectedItem.ToString,
                    cbLanguage.SelectedItem.ToString,
                    CType(cbStartType.SelectedItem, garraVan.Utils.TableData).TableID,
                    CType(cbEndType.SelectedItem, garraVan.Utils.TableData).TableID,
                    cbSelType.SelectedIndex,
                    cbSelType.SelectedItem.ToString,
                    cbSweeper.SelectedIndex,
                    useRepeat,
                    "",
                    CInt(nmTrackRepeat.Value),
                    CInt(nmArtistRepeat.Value),
                    CInt(nmTitleRepeat.Value),
                    CInt(nmAlbumRepeat.Value))
                ' On this branch ListPos is negative, and that value is passed to the owner's
                ' indexer as it stands.
                cRules(ListPos) = newItem
            End If
        End If
        ' Runs on every path, including when nothing was saved.
        Me.Close()
    End Sub

    Private Sub butCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns the number of matching songs, or 0 without querying while AllowLabels is False.
    ''' </summary>
    Private Function UpdateCount() As Integer
        Dim conn As garraVan.MysqlClass
        Dim ds As DataSet
        Dim rItem As RotationManagerForm.RotationItem
        Dim where As String
        Dim query As String
        Dim count As Integer = 0
        If AllowLabels Then
            conn = New garraVan.MysqlClass
            ds = New DataSet
            ' RepeatRules is forced to True here, so the preview count always applies the
            ' separation filters, whatever flag is stored for the rotation.
            rItem = New RotationManagerForm.RotationItem(CType(cbCategory.SelectedItem, garraVan.Utils.TableData).TableID,
                CType(cbCategory.SelectedItem, garraVan.Utils.TableData).TableName,
                CType(cbSubcategory.SelectedItem, garraVan.Utils.TableData).TableID,
                CType(cbSubcategory.SelectedItem, garraVan.Utils.TableData).TableName,
                CType(cbGenre.SelectedItem, garraVan.Utils.TableData).TableID,
                CType(cbGenre.SelectedItem, garraVan.Utils.TableData).TableName,
                cbMood.SelectedItem.ToString,
                cbGender.SelectedItem.ToString,
                cbLanguage.SelectedItem.ToString,
                CType(cbStartType.SelectedItem, garraVan.Utils.TableData).TableID,
                CType(cbEndType.SelectedItem, garraVan.Utils.TableData).TableID,
                cbSelType.SelectedIndex,
                cbSelType.SelectedItem.ToString,
                cbSweeper.SelectedIndex,
                True,
                "",
                CInt(nmTrackRepeat.Value),
                CInt(nmArtistRepeat.Value),
                CInt(nmTitleRepeat.Value),
                CInt(nmAlbumRepeat.Value))
            ' Every clause begins with AND, so the clauses can be appended in any order after the
            ' fixed song_type = 0 condition.
            where = ""
            query = Nothing

            ' The category adds no clause of its own; only a subcategory or genre ID above zero
            ' narrows the set.
            If rItem.SubcategoryID > 0 Then
                where = "AND id_subcat = " & CStr(rItem.SubcategoryID) & " " & Environment.NewLine
            End If
            If rItem.GenreID > 0 Then
                where = where & "AND id_genre = " & CStr(rItem.GenreID) & " " & Environment.NewLine
            End If
            ' Disabled songs are always excluded from the count.
            where = where & "AND enabled = 1" & Environment.NewLine
            ' The text "Any" means no filter; any other text goes through QueryFix before it is
            ' placed in quotes.
            If rItem.Mood <> "Any" Then
                where = where & "AND mood = '" & garraVan.Utils.QueryFix(rItem.Mood) & "' " & Environment.NewLine
            End If
            If rItem.Gender <> "Any" Then
                where = where & "AND gender = '" & garraVan.Utils.QueryFix(rItem.Gender) & "' " & Environment.NewLine
            End If
            If rItem.Language <> "Any" Then
                where = where & "AND language = '" & garraVan.Utils.QueryFix(rItem.Language) & "' " & Environment.NewLine
            End If
            ' ID 0 is the "Any" entry, so it adds no clause.
            If rItem.StartType > 0 Then
                where = where & "AND start_type = " & CStr(rItem.StartType) & " " & Environment.NewLine
            End If
            If rItem.EndType > 0 Then
                where = where & "AND end_type = " & CStr(rItem.EndType) & " " & Environment.NewLine
            End If

            ' Each separation uses the form's value when it is above zero, or the global default
            ' otherwise. For example, TrackSeparation 0 with RepeatTrackInterval 60 adds "> 60",
            ' which keeps only tracks last played more than 60 minutes ago.
            If rItem.RepeatRules Then
                If rItem.TrackSeparation > 0 Then
                    where = where & "AND TIMESTAMPDIFF(MINUTE, date_played, NOW()) > " & CStr(rItem.TrackSeparation) & " "
                Else
                    where = where & "AND TIMESTAMPDIFF(MINUTE, date_played, NOW()) > " & CStr(garraVan.Vars.RepeatTrackInterval) & " "
                End If
                If rItem.ArtistSeparation > 0 Then
                    where = where & "AND TIMESTAMPDIFF(MINUTE, artist_played, NOW()) > " & CStr(rItem.ArtistSeparation) & " "
                Else
                    where = where & "AND TIMESTAMPDIFF(MINUTE, artist_played, NOW()) > " & CStr(garraVan.Vars.RepeatArtistInteval) & " "
                End If
                If rItem.TitleSeparation > 0 Then
                    where = where & "AND TIMESTAMPDIFF(MINUTE, title_played, NOW()) > " & CStr(rItem.TitleSeparation) & " "
                Else
                    where = where & "AND TIMESTAMPDIFF(MINUTE, title_played, NOW()) > " & CStr(garraVan.Vars.RepeatTitleInteval) & " "
                End If
                If rItem.AlbumSeparation > 0 Then
                    where = where & "AND TIMESTAMPDIFF(MINUTE, album_played, NOW()) > " & CStr(rItem.AlbumSeparation) & " " & Environment.NewLine
                Else
                    where = where & "AND TIMESTAMPDIFF(MINUTE, album_played, NOW()) > " & CStr(garraVan.Vars.RepeatAlbumInteval) & " " & Environment.NewLine
                End If
            End If

            ' The count is the number of rows MysqlQuery reports for this ID query, shown with a
            ' localized suffix.
            query = "SELECT ID FROM songs WHERE song_type = 0 " & where & ";"
            count = conn.MysqlQuery(query, ds)
            lbStatus.Text = CStr(count) & " " & garraVan.Lang.GetString(tp_DorneLio, "msgTracksFound", "")
            ds.Dispose()
            conn = Nothing
            query = Nothing
            where = Nothing
        End If
        Return count
    End Function

    Private Sub cbSubcategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSubcategory.SelectedIndexChanged
        ' Each filter control has a handler like this one; cbSelType and cbSweeper have none,
        ' because neither value is used in the count query.
        UpdateCount()
    End Sub

    Private Sub cbGenre_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbGenre.SelectedIndexChanged
        UpdateCount()
    End Sub

    Private Sub cbMood_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbMood.SelectedIndexChanged
        UpdateCount()
    End Sub

    Private Sub cbGender_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbGender.SelectedIndexChanged
        UpdateCount()
    End Sub

    Private Sub cbLanguage_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbLanguage.SelectedIndexChanged
        UpdateCount()
    End Sub

    Private Sub cbStartType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbStartType.SelectedIndexChanged
        UpdateCount()
    End Sub

    Private Sub cbEndType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbEndType.SelectedIndexChanged
        UpdateCount()
    End Sub

    ''' <summary>
    ''' The repeat fields refresh the count as well, since they set the minute thresholds in the
    ''' separation clauses.
    ''' </summary>
    Private Sub nmTrackRepeat_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmTrackRepeat.ValueChanged
        UpdateCount()
    End Sub

    Private Sub nmArtistRepeat_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmArtistRepeat.ValueChanged
        UpdateCount()
    End Sub

    Private Sub nmTitleRepeat_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmTitleRepeat.ValueChanged
        UpdateCount()
    End Sub

    Private Sub nmAlbumRepeat_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmAlbumRepeat.ValueChanged
        UpdateCount()
    End Sub
End Class
