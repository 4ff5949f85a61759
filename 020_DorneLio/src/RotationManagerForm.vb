' Edits one rotation, an ordered list of RotationItem objects held in arlItems and shown one row
' per item in the dtClockWheel grid. Picking a group in cbRotations loads its tblRotations rows
' through LoadRotations, which looks up display names for each row. Edits made here and through
' the editor dialogs change arlItems and then call ListItems to rebuild the grid, so grid row i
' always shows list item i. SaveRotation writes the whole list back by deleting the group's rows
' and inserting one row per item, with the list position as its Order. ButtonPressed marks an
' unsaved new rotation; while it is set, saving asks for a group through RotationEditForm.
Imports garraVan

Partial Public Class RotationManagerForm

    Public Sub New()
        InitializeComponent()
        ' TopMost is set here and again in Load, so the form follows the AlwaysOnTop setting from
        ' the moment it is built.
        TopMost = garraVan.Vars.AlwaysOnTop
    End Sub

    ''' <summary>
    ''' Strings are translated first. Populating the selector changes its selection, which can
    ''' already load a group through cbRotations_SelectedIndexChanged. LoadRotations then loads the
    ''' requested group once more so the grid matches the start-up id.
    ''' </summary>
    Private Sub Rotations_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TopMost = garraVan.Vars.AlwaysOnTop
        UpdateStrings()
        PopulateRotationSelector(garraVan.Vars.RotationID)
        LoadRotations(garraVan.Vars.RotationID)
    End Sub

    ''' <summary>
    ''' Adds display names to the stored rotation fields. They are resolved at load time or set by
    ''' the editor dialogs. SaveRotation writes only the inherited id and value fields, never these
    ''' names.
    ''' </summary>
    Friend Class RotationItem
        Inherits garraVan.Rotations.RotationData
        Public CategoryName As String
        Public SubcategoryName As String
        Public GenreName As String
        Public SelectionName As String

        Public Sub New(tCategoryID As Integer, tCategoryName As String, tSubcategoryID As Integer, tSubcategoryName As String,
                       tGenreID As Integer, tGenreName As String, tMood As String, tGender As String, tLanguage As String,
                       tStartType As Integer, tEndType As Integer, tSelectionType As Integer, tSelectionName As String,
                       tSweeper As Integer, tRepeatRules As Boolean, tRotationData As String, tTrackSeparation As Integer,
                       tArtistSeparation As Integer, tTitleSeparation As Integer, tAlbumSeparation As Integer)
            MyBase.New(tCategoryID, tSubcategoryID, tGenreID, tMood, tGender, tLanguage, tStartType, tEndType,
                       tSelectionType, tSweeper, tRepeatRules, tRotationData, tTrackSeparation, tArtistSeparation,
                       tTitleSeparation, tAlbumSeparation)
            Me.CategoryName = tCategoryName
            Me.SubcategoryName = tSubcategoryName
            Me.GenreName = tGenreName
            Me.SelectionName = tSelectionName
        End Sub

        Public Function CloneItem() As RotationItem
            ' MemberwiseClone makes a shallow copy: every field is copied one level, so strings
            ' and value fields are independent, and any reference-typed member would be shared
            ' with the source.
            Return DirectCast(MyBase.MemberwiseClone(), RotationItem)
        End Function

        Public Overrides Function ToString() As String
            ' The text form is the subcategory id, so an item with SubcategoryID 12 prints as
            ' "12".
            Return GetSubcategoryOf(Me).ToString()
        End Function

        Friend Shared Function GetSubcategoryOf(item As garraVan.Rotations.RotationData) As Integer
            Return item.SubcategoryID
        End Function

    End Class

    ''' <summary>
    ''' Both hold arlItems indices. dragIndex is set when a drag starts in MouseDown; dropIndex is
    ''' the row under the pointer in DragDrop.
    ''' </summary>
    Private dragIndex As Integer
    Private dropIndex As Integer

    ReadOnly rdjRotationID As Integer
    ReadOnly rdjRotationGroupID As Integer
    ReadOnly rdjRotationName As String = ""
    ReadOnly rdjCategoryID As Integer = -1
    ''' <summary>
    ''' Section name used for every Lang.GetString lookup in this form, including control names and
    ''' column names.
    ''' </summary>
    ReadOnly rdjCategoryName As String = "Rotations"

    ''' <summary>
    ''' List order is the play order. It is stored as the Order column and matches grid row order
    ''' after each ListItems call.
    ''' </summary>
    Private ReadOnly arlItems As New List(Of RotationItem)
    ''' <summary>
    ''' True after New, or when no groups exist. False once a group with a positive id is selected.
    ''' Delete and save branch on it.
    ''' </summary>
    Private ButtonPressed As Boolean = False
    ''' <summary>
    ''' Top visible row recorded by the Scroll handler and restored after each grid rebuild.
    ''' </summary>
    Private nScrollTo As Integer = 0

    Friend ReadOnly Property Rotations As List(Of RotationItem)
        Get
            Return arlItems
        End Get
    End Property

    ''' <summary>
    ''' The editor dialogs get -1 for a new item or a row index for an edit. A negative index
    ''' appends and any other index replaces, e.g. -1 adds at the end, while 3 overwrites item 3. An
    ''' index past the end makes the List indexer throw. The grid is rebuilt in both cases.
    ''' </summary>
    Default Friend WriteOnly Property Item(index As Integer) As RotationItem
        Set(value As RotationItem)
            If index < 0 Then
                arlItems.Add(value)
            Else
                arlItems(index) = value
            End If
            ListItems()
        End Set
    End Property

    ''' <summary>
    ''' A positive id saves the current list under that group and reselects it. Zero or a negative
    ''' id only reloads the selector, which then selects its first entry.
    ''' </summary>
    Friend WriteOnly Property LoadedRotationId As Integer
        Set(value As Integer)
            If value > 0 Then
                SaveRotation(value)
            Else
                PopulateRotationSelector(0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returns True if the delete removed any row or any insert affected a row. Saving an empty
    ''' list clears the group and returns True only if rows existed before.
    ''' </summary>
    Private Function SaveRotation(nRotationGroup As Integer) As Boolean
        Dim MyC As New MysqlClass
        Dim b As Boolean = False

        ' The group's old rows are removed first, so the inserts below fully replace its contents
        ' instead of adding to them.
        Dim sSQL As String = "DELETE FROM tblRotations WHERE GroupID = '" & CStr(nRotationGroup) & "'"
        If MyC.SQLInsert(sSQL) > 0 Then
            b = True
        End If

        ' An exception shows its message and ends the loop. The delete and any inserts already
        ' made stay in the table.
        Try
            For X As Integer = 0 To arlItems.Count - 1
                sSQL = "INSERT INTO tblRotations SET "
                sSQL = sSQL & "GroupID = '" & CStr(nRotationGroup) & "', "
                sSQL = sSQL & "CategoryID = '" & CStr(arlItems.Item(X).CategoryID) & "', "
                sSQL = sSQL & "SubcategoryID = '" & CStr(arlItems.Item(X).SubcategoryID) & "', "
                sSQL = sSQL & "GenreID = '" & CStr(arlItems.Item(X).GenreID) & "', "
                ' Text fields pass through Utils.QueryFix before being quoted. Numeric fields are
                ' written with CStr.
                sSQL = sSQL & "Mood = '" & Utils.QueryFix(arlItems.Item(X).Mood) & "', "
                sSQL = sSQL & "Gender = '" & Utils.QueryFix(arlItems.Item(X).Gender) & "', "
                sSQL = sSQL & "Language = '" & Utils.QueryFix(arlItems.Item(X).Language) & "', "
                sSQL = sSQL & "StartType = '" & CStr(arlItems.Item(X).StartType) & "', "
                sSQL = sSQL & "EndType = '" & CStr(arlItems.Item(X).EndType) & "', "
                sSQL = sSQL & "SelType = '" & CStr(arlItems.Item(X).SelectionType) & "', "
                sSQL = sSQL & "Sweeper = '" & CStr(arlItems.Item(X).Sweeper) & "', "
                ' CStr on a Boolean yields "True" or "False". LoadRotations reads the stored value
                ' back as text and converts it with CBool.
                sSQL = sSQL & "RepeatRules = '" & CStr(arlItems.Item(X).RepeatRules) & "', "
                ' The list position becomes Order, and LoadRotations sorts by it. Item 0 is
                ' written as Order 0, item 1 as Order 1, and so on.
                sSQL = sSQL & "`Order` = '" & CStr(X) & "', "
                sSQL = sSQL & "RotationData = '" & Utils.QueryFix(arlItems.Item(X).RotationData) & "', "
                sSQL = sSQL & "TrackSeparation = '" & CStr(arlItems.Item(X).TrackSeparation) & "', "
                sSQL = sSQL & "ArtistSeparation = '" & CStr(arlItems.Item(X).ArtistSeparation) & "', "
                sSQL = sSQL & "TitleSeparation = '" & CStr(arlItems.Item(X).TitleSeparation) & "', "
                sSQL = sSQL & "AlbumSeparation = '" & CStr(arlItems.Item(X).AlbumSeparation) & "'"
                If MyC.SQLInsert(sSQL) > 0 Then
                    b = True
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, Nothing)
        End Try

        MyC = Nothing
        ' Refills the selector and selects the saved group, which can reload the list from the
        ' rows just written.
        PopulateRotationSelector(nRotationGroup)
        Return b
    End Function

    ''' <summary>
    ''' Rebuilds every grid row from arlItems, so it must run after any change to the list for row
    ''' indices to stay equal to list indices.
    ''' </summary>
    Private Sub ListItems()
        Dim strSweeper As String = Nothing
        dtClockWheel.Rows.Clear()

        For X As Integer = 0 To arlItems.Count - 1
            ' Sweeper values 0, 1 and 2 have their own labels. Any other value, e.g. 5, uses
            ' sweeper_other.
            Select Case arlItems.Item(X).Sweeper
                Case 0
                    strSweeper = Lang.GetString(rdjCategoryName, "sweeper_0", "").ToUpperInvariant()
                Case 1
                    strSweeper = Lang.GetString(rdjCategoryName, "sweeper_1", "").ToUpperInvariant()
                Case 2
                    strSweeper = Lang.GetString(rdjCategoryName, "sweeper_2", "").ToUpperInvariant()
                Case Else
                    strSweeper = Lang.GetString(rdjCategoryName, "sweeper_other", "").ToUpperInvariant()
            End Select

            ' Negative category ids mark special items. -100 is a request slot. -50 is a SQL
            ' query, shown with its RotationData text. -10 is an event, whose SubcategoryID holds
            ' the event id and is looked up on every rebuild. Other ids show the names stored on
            ' the item.
            Select Case arlItems.Item(X).CategoryID
                Case -100
                    ' The first cell is the 1-based position, so item 0 shows as 1.
                    dtClockWheel.Rows.Add(New String() {CStr(X + 1), Lang.GetString(rdjCategoryName, "rota_type_request", ""), "", "-", "-", strSweeper, arlItems.Item(X).RepeatRules.ToString()})
                Case -50
                    dtClockWheel.Rows.Add(New String() {CStr(X + 1), Lang.GetString(rdjCategoryName, "rota_type_sql", ""), arlItems.Item(X).RotationData, "", "-", strSweeper, arlItems.Item(X).RepeatRules.ToString()})
                Case -10
                    dtClockWheel.Rows.Add(New String() {CStr(X + 1), Lang.GetString(rdjCategoryName, "rota_type_event", ""), GetEventNameFromID(arlItems.Item(X).SubcategoryID), "-", "-", strSweeper, arlItems.Item(X).RepeatRules.ToString()})
                Case Else
                    dtClockWheel.Rows.Add(New String() {CStr(X + 1), arlItems.Item(X).CategoryName, arlItems.Item(X).SubcategoryName, arlItems.Item(X).GenreName, arlItems.Item(X).SelectionName, strSweeper, arlItems.Item(X).RepeatRules.ToString()})
            End Select
        Next

        ' The saved scroll row is restored only if it still exists. For example, nScrollTo 10 with
        ' 5 rows leaves the scroll position as it is.
        If dtClockWheel.Rows.Count > 0 Then
            If nScrollTo < dtClockWheel.Rows.Count Then
                dtClockWheel.FirstDisplayedScrollingRowIndex = nScrollTo
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True for any group id of 1 or more, even one with no rows. For a smaller id, the
    ''' list is emptied but the grid is not rebuilt, and False is returned.
    ''' </summary>
    Friend Function LoadRotations(nRotationGroup As Integer) As Boolean
        Dim b As Boolean
        Dim strGenre As String = Nothing
        Dim strSelection As String = Nothing
        arlItems.Clear()

        If nRotationGroup >= 1 Then
            Dim MyC As New MysqlClass
            Dim DS As New DataSet
            ' Rows come back sorted by Order, so adding them in sequence restores the saved play
            ' order.
            Dim sSQL As String = "SELECT * FROM tblRotations WHERE GroupID = '" & CStr(nRotationGroup) & "' ORDER BY `Order`"
            Dim Count As Integer = MyC.MysqlQuery(sSQL, DS)

            If Count > 0 Then
                For X As Integer = 0 To Count - 1
                    ' Genre 0 means no genre filter and shows the localized "all" text. Other ids
                    ' are looked up in tblGenres.
                    If CInt(DS.Tables(0).Rows(X).Item("GenreID").ToString()) <> 0 Then
                        strGenre = GetGenreNameFromID(CInt(DS.Tables(0).Rows(X).Item("GenreID").ToString()))
                    Else
                        strGenre = Lang.GetString(rdjCategoryName, "all", "")
                    End If

                    ' SelType 0 to 8 each map to their own label. Any other value falls back to
                    ' the seltype_5 label, e.g. 9 displays like 5.
                    Select Case CInt(DS.Tables(0).Rows(X).Item("SelType").ToString())
                        Case 0
                            strSelection = Lang.GetString(rdjCategoryName, "seltype_0", "")
                        Case 1
                            strSelection = Lang.GetString(rdjCategoryName, "seltype_1", "")
                        Case 2
                            strSelection = Lang.GetString(rdjCategoryName, "seltype_2", "")
                        Case 3
                            strSelection = Lang.GetString(rdjCategoryName, "seltype_3", "")
                        Case 4
                            strSelection = Lang.GetString(rdjCategoryName, "seltype_4", "")
                        Case 5
                            strSelection = Lang.GetString(rdjCategoryName, "seltype_5", "")
                        Case 6
                            strSelection = Lang.GetString(rdjCategoryName, "seltype_6", "")
                        Case 7
                            strSelection = Lang.GetString(rdjCategoryName, "seltype_7", "")
                        Case 8
                            strSelection = Lang.GetString(rdjCategoryName, "seltype_8", "")
                        Case Else
                            strSelection = Lang.GetString(rdjCategoryName, "seltype_5", "")
                    End Select

                    ' Each row costs a category and a subcategory lookup, plus a genre lookup when
                    ' GenreID is not 0, one query each.
                    Dim rItem As New RotationItem(CInt(DS.Tables(0).Rows(X).Item("CategoryID").ToString()),
                                                  GetCategoryNameFromID(CInt(DS.Tables(0).Rows(X).Item("CategoryID").ToString())),
                                                  CInt(DS.Tables(0).Rows(X).Item("SubcategoryID").ToString()),
                                                  GetSubcategoryNameFromID(CInt(DS.Tables(0).Rows(X).Item("SubcategoryID").ToString())),
                                                  CInt(DS.Tables(0).Rows(X).Item("GenreID").ToString()),
                                                  strGenre,
                                                  DS.Tables(0).Rows(X).Item("Mood").ToString(),
                                                  DS.Tables(0).Rows(X).Item("Gender").ToString(),
                                                  DS.Tables(0).Rows(X).Item("Language").ToString(),
                                                  CInt(DS.Tables(0).Rows(X).Item("StartType").ToString()),
                                                  CInt(DS.Tables(0).Rows(X).Item("EndType").ToString()),
                                                  CInt(DS.Tables(0).Rows(X).Item("SelType").ToString()),
                                                  strSelection,
                                                  CInt(DS.Tables(0).Rows(X).Item("Sweeper").ToString()),
                                                  CBool(DS.Tables(0).Rows(X).Item("RepeatRules").ToString()),
                                                  DS.Tables(0).Rows(X).Item("RotationData").ToString(),
                                                  CInt(DS.Tables(0).Rows(X).Item("TrackSeparation").ToString()),
                                                  CInt(DS.Tables(0).Rows(X).Item("ArtistSeparation").ToString()),
                                                  CInt(DS.Tables(0).Rows(X).Item("TitleSeparation").ToString()),
                                                  CInt(DS.Tables(0).Rows(X).Item("AlbumSeparation").ToString()))
                    arlItems.Add(rItem)
                Next
            End If

            ListItems()
            b = True
        Else
            b = False
        End If

        Return b
    End Function

    ''' <summary>
    ''' Returns "" when no row matches. If several rows match, the first one is used.
    ''' </summary>
    Private Function GetCategoryNameFromID(CategoryID As Integer) As String
        Dim MyC As New MysqlClass
        Dim DS As New DataSet

        Dim strCategoryName As String = "" 'No result if this item doesn't exist
        Dim sSQL As String = "SELECT Category FROM tblCategories WHERE CategoryID = '" & CStr(CategoryID) & "'"
        If MyC.MysqlQuery(sSQL, DS) > 0 Then
            strCategoryName = DS.Tables(0).Rows(0).Item("Category").ToString()
        End If
        DS.Dispose()
        sSQL = Nothing
        Return strCategoryName
    End Function

    ''' <summary>
    ''' Same pattern as the category lookup: the first matching row's name, or "" when none exists.
    ''' </summary>
    Private Function GetSubcategoryNameFromID(SubcategoryID As Integer) As String
        Dim MyC As New MysqlClass
        Dim DS As New DataSet

        Dim strSubcategoryName As String = "" 'No result if this item doesn't exist
        Dim sSQL As String = "SELECT SubcategoryName FROM tblSubcategoryList WHERE SubcategoryID = '" & CStr(SubcategoryID) & "'"
        If MyC.MysqlQuery(sSQL, DS) > 0 Then
            strSubcategoryName = DS.Tables(0).Rows(0).Item("SubcategoryName").ToString()
        End If
        DS.Dispose()
        sSQL = Nothing
        Return strSubcategoryName
    End Function

    Private Function GetGenreNameFromID(GenreID As Integer) As String
        Dim MyC As New MysqlClass
        Dim DS As New DataSet

        Dim strGenreName As String = "" 'No result if this item doesn't exist
        Dim sSQL As String = "SELECT Genre FROM tblGenres WHERE GenreID = '" & CStr(GenreID) & "'"
        If MyC.MysqlQuery(sSQL, DS) > 0 Then
            strGenreName = DS.Tables(0).Rows(0).Item("Genre").ToString()
        End If
        DS.Dispose()
        sSQL = Nothing
        Return strGenreName
    End Function

    ''' <summary>
    ''' An event id with no matching row shows the localized event_not_found text instead of "".
    ''' </summary>
    Private Function GetEventNameFromID(EventID As Integer) As String
        Dim strEventName As String
        Dim MyC As New MysqlClass
        Dim DS As New DataSet

        Dim sSQL As String = "SELECT EventName FROM tblEvents WHERE EventID = '" & CStr(EventID) & "'"
        If MyC.MysqlQuery(sSQL, DS) > 0 Then
            strEventName = DS.Tables(0).Rows(0).Item("EventName").ToString()
        Else
            strEventName = Lang.GetString(rdjCategoryName, "event_not_found", "")
        End If
        DS.Dispose()
        sSQL = Nothing
        Return strEventName
    End Function

    ''' <summary>
    ''' Rebuilds the group list, leaving out GroupID -2. Selects the first entry, then the entry
    ''' whose id equals nRotationID if one exists. Changing the selection raises
    ''' SelectedIndexChanged, which loads that group's items.
    ''' </summary>
    Friend Sub PopulateRotationSelector(nRotationID As Integer)
        Dim MyC As New MysqlClass
        Dim DS As New DataSet

        Dim sSQL As String = "SELECT * FROM tblRotationGroups WHERE GroupID <> '-2'"
        Dim Count As Integer = MyC.MysqlQuery(sSQL, DS)

        cbRotations.Items.Clear()

        If Count > 0 Then
            For X As Integer = 0 To Count - 1
                cbRotations.Items.Add(New Utils.TableData(CInt(DS.Tables(0).Rows(X).Item("GroupID").ToString()), DS.Tables(0).Rows(X).Item("GroupName").ToString()))
            Next
        Else
            ButtonPressed = True
            cbRotations.Items.Add(New Utils.TableData(-1, Lang.GetString(rdjCategoryName, "new_rotation", "")))
        End If

        If cbRotations.Items.Count > 0 Then
            cbRotations.SelectedIndex = 0
        End If

        If nRotationID > 0 Then
            For Each rotation As Utils.TableData In cbRotations.Items
                If rotation.TableID = nRotationID Then
                    cbRotations.SelectedItem = rotation
                    Exit For
                End If
            Next
        End If

        DS.Dispose()
        sSQL = Nothing
        Count = 0
    End Sub

    ''' <summary>
    ''' Walks the form's controls in tab order through GetNextControl. Buttons, labels, group boxes,
    ''' radio buttons and gradient labels get a translation keyed by control name. When the
    ''' translation is empty, the designer text is kept.
    ''' </summary>
    Private Sub UpdateStrings()
        Dim ctrl As Control = GetNextControl(Me, True)
        Try
            Do Until ctrl Is Nothing
                If TypeOf ctrl Is Button Or TypeOf ctrl Is Label Or TypeOf ctrl Is GroupBox Or TypeOf ctrl Is RadioButton Or TypeOf ctrl Is garraVan.Evritec.Forms.Controls.GradientLabel Then
                    If Lang.GetString(rdjCategoryName, ctrl.Name, "").Length > 0 Then
                        ctrl.Text = Lang.GetString(rdjCategoryName, ctrl.Name, "")
                    End If
                End If
                ctrl = GetNextControl(ctrl, True)
            Loop
        Catch ex As Exception
            Utils.LogMe(ex.Message, True)
        Finally
            ctrl = Nothing
        End Try

        Me.Text = Lang.GetString(rdjCategoryName, "manage_rotations", "")

        ' Column headers are keyed by column name and, like controls, keep their designer text
        ' when the translation is empty.
        For Each col As DataGridViewColumn In dtClockWheel.Columns
            If Lang.GetString(rdjCategoryName, col.Name, "").Length > 0 Then
                col.HeaderText = Lang.GetString(rdjCategoryName, col.Name, "")
            End If
        Next

        ' Menu items are not in the control walk, so they are set here directly. Unlike the
        ' controls, they take the translation even when it is empty.
        TrackFromCategoryToolStripMenuItem.Text = Lang.GetString(rdjCategoryName, TrackFromCategoryToolStripMenuItem.Name, "")
        TrackFromSQLQueryToolStripMenuItem.Text = Lang.GetString(rdjCategoryName, TrackFromSQLQueryToolStripMenuItem.Name, "")
        TrackFromRequestsToolStripMenuItem.Text = Lang.GetString(rdjCategoryName, TrackFromRequestsToolStripMenuItem.Name, "")
        butAddManualEvent.Text = Lang.GetString(rdjCategoryName, butAddManualEvent.Name, "")
    End Sub

#Region "Actions"
    ''' <summary>
    ''' Columns are identified from the right edge: third from last toggles repeat rules, second
    ''' from last edits, last deletes. A press on any other cell starts a drag of that row. Clicks
    ''' outside a cell give -1 and are ignored.
    ''' </summary>
    Private Sub DatagridView1_MouseDown(sender As Object, e As MouseEventArgs) Handles dtClockWheel.MouseDown
        Dim CurrentColumn As Integer = dtClockWheel.HitTest(e.X, e.Y).ColumnIndex
        Dim CurrentRow As Integer = dtClockWheel.HitTest(e.X, e.Y).RowIndex

        If CurrentColumn >= 0 AndAlso CurrentRow >= 0 Then
            Select Case CurrentColumn
                Case dtClockWheel.ColumnCount - 3
                    'Prevent repeat
                    If arlItems.Item(CurrentRow).CategoryID <> -50 AndAlso arlItems.Item(CurrentRow).CategoryID <> -10 Then
                        arlItems.Item(CurrentRow).RepeatRules = Not arlItems.Item(CurrentRow).RepeatRules
                        ListItems()
                    End If
                Case dtClockWheel.ColumnCount - 2
                    'Edit
                    Select Case arlItems.Item(CurrentRow).CategoryID
                        Case -100
                            Dim f As New RequestOptionsForm(Me, CurrentRow)
                            f.ShowDialog()
                        Case -50
                            Dim f As New QueryForm(Me, CurrentRow)
                            f.ShowDialog()
                        Case -10
                            Dim f As New EventNameDialog(Me, CurrentRow)
                            f.ShowDialog()
                        Case Else
                            Dim f As New RotationEditor(Me, CurrentRow)
                            f.ShowDialog()
                    End Select
                Case dtClockWheel.ColumnCount - 1
                    'Delete
                    Dim MSG = MsgBox(Lang.GetString(rdjCategoryName, "delete_rotation_item_?", ""), MsgBoxStyle.YesNo, Lang.GetString(rdjCategoryName, "please_confirm", ""))
                    If MSG = MsgBoxResult.Yes Then
                        arlItems.RemoveAt(CurrentRow)
                        ListItems()
                    End If
                Case Else
                    If dtClockWheel.HitTest(e.X, e.Y).RowIndex >= 0 Then
                        dragIndex = CurrentRow
                        If dragIndex <> -1 Then
                            ' The payload is the row index. DragDrop uses dragIndex instead of
                            ' reading the payload back.
                            dtClockWheel.DoDragDrop(dragIndex, DragDropEffects.Move)
                        End If
                    End If
            End Select
        End If
    End Sub

    Private Sub dtClockWheel_DragOver(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles dtClockWheel.DragOver
        ' Every drag over the grid is accepted as a move. Whether it lands on a row is checked in
        ' DragDrop.
        e.Effect = DragDropEffects.Move
    End Sub

    Private Sub dtClockWheel_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles dtClockWheel.DragDrop
        ' Drag event coordinates are in screen space and are converted to grid client space before
        ' the hit test.
        Dim clientPoint As Point = dtClockWheel.PointToClient(New Point(e.X, e.Y))
        dropIndex = dtClockWheel.HitTest(clientPoint.X, clientPoint.Y).RowIndex

        ' A drop below the last row gives -1 and a drop on the source row changes nothing; both
        ' are ignored. Moving item 0 of A,B,C,D to row 2 removes A, giving B,C,D, then inserts at
        ' 2, giving B,C,A,D.
        If ((dropIndex > -1) And (dropIndex <> dragIndex)) Then
            Dim rowMove As RotationItem = arlItems.Item(dragIndex)
            arlItems.RemoveAt(dragIndex)
            arlItems.Insert(dropIndex, rowMove)
            ListItems()
        End If

    End Sub

    ''' <summary>
    ''' Flags rotations as changed for the session and closes, without writing anything itself.
    ''' </summary>
    Private Sub lCreatePlaylist_Click(sender As Object, e As EventArgs)
        App.Core.AppSession.RotationsChanged = True
        Close()
    End Sub

    ''' <summary>
    ''' Starts an unsaved new rotation. The selector keeps its current entry, and the ButtonPressed
    ''' flag sends saving to RotationEditForm.
    ''' </summary>
    Private Sub butNew_Click(sender As Object, e As EventArgs) Handles butNew.Click
        ButtonPressed = True
        arlItems.Clear()
        ListItems()
    End Sub

    Private Sub butAddRotationItem_Click(sender As Object, e As EventArgs) Handles TrackFromCategoryToolStripMenuItem.Click
        'Add a rotation item from a category
        Dim f As New RotationEditor(Me, -1)
        f.ShowDialog()
    End Sub

    Private Sub TrackFromSQLQueryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TrackFromSQLQueryToolStripMenuItem.Click
        Dim f As New QueryForm(Me, -1)
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' The copy is appended at the end of the list, not placed after the selected row. The count
    ''' check keeps the selected index inside the list.
    ''' </summary>
    Private Sub butDuplicate_Click(sender As Object, e As EventArgs) Handles butDuplicate.Click
        If arlItems.Count > 0 Then
            If arlItems.Count > dtClockWheel.SelectedRows.Item(0).Index Then
                Dim rItem As RotationItem = arlItems.Item(dtClockWheel.SelectedRows.Item(0).Index).CloneItem()
                arlItems.Add(rItem)
                ListItems()
            End If
        End If
    End Sub

    Private Sub cbRotations_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbRotations.SelectedIndexChanged
        If cbRotations.Items.Count > 0 Then
            ' Loads whichever group is selected. Only a positive id leaves new-rotation mode, so
            ' the -1 placeholder keeps ButtonPressed set.
            Dim nGroup As Integer = DirectCast(cbRotations.SelectedItem, Utils.TableData).TableID
            LoadRotations(nGroup)
            If DirectCast(cbRotations.SelectedItem, Utils.TableData).TableID > 0 Then
                ButtonPressed = False
            End If
        End If
    End Sub

    Private Sub butDeleteRotation_Click(sender As Object, e As EventArgs) Handles butDeleteRotation.Click
        ' In new-rotation mode there is no stored group, so only a notice is shown.
        If ButtonPressed Then
            MsgBox(Lang.GetString(rdjCategoryName, "there's_currently_no_item_to_delete!", ""), MsgBoxStyle.Exclamation, Lang.GetString(rdjCategoryName, "please_note!", ""))
        Else
            Dim MSG As MsgBoxResult = MsgBox(Lang.GetString(rdjCategoryName, "delete_rotation_?", ""), MsgBoxStyle.YesNo, Lang.GetString(rdjCategoryName, "please_confirm", ""))
            If MSG = MsgBoxResult.Yes Then
                Dim MyC As New MysqlClass
                Dim DS As New DataSet
                ' The group record and its rotation rows are removed, both keyed by the selected
                ' group id, and sent in one call.
                Dim sSQL As String = "DELETE FROM tblRotationGroups WHERE GroupID = '" & CStr(DirectCast(cbRotations.SelectedItem, Utils.TableData).TableID) & "'; "
                sSQL = sSQL & "DELETE FROM tblRotations WHERE GroupID = '" & CStr(DirectCast(cbRotations.SelectedItem, Utils.TableData).TableID) & "'"
                DS.Dispose()
                MyC.SQLInsert(sSQL)
                ' Setting 0 repopulates the selector and selects its first entry, which loads that
                ' group. The grid is then rebuilt.
                LoadedRotationId = 0
                ListItems()
            End If
        End If
    End Sub

    Private Sub bSaveRotation_Click(sender As Object, e As EventArgs) Handles bSaveRotation.Click
        ' For an existing group this button does not write anything. It flags the session as
        ' changed and closes. In new mode it asks for a group through RotationEditForm, unless the
        ' list is empty.
        If Not ButtonPressed Then
            App.Core.AppSession.RotationsChanged = True
            Close()
        Else
            If Rotations.Count <= 0 Then
                MsgBox(Lang.GetString(rdjCategoryName, "there's_currently_nothing_to_save!", ""), MsgBoxStyle.Exclamation, Lang.GetString(rdjCategoryName, "please_note!", ""))
            Else
                Dim f As New RotationEditForm(Me)
                f.ShowDialog()
            End If
        End If
    End Sub

    Private Sub butSaveRotation_Click(sender As Object, e As EventArgs) Handles butSaveRotation.Click
        ' A selected group with a positive id is saved in place. The placeholder, or new mode,
        ' goes through RotationEditForm. An empty list only shows a notice.
        If Not ButtonPressed Then
            If Rotations.Count > 0 Then
                If DirectCast(cbRotations.SelectedItem, Utils.TableData).TableID > 0 Then
                    SaveRotation(DirectCast(cbRotations.SelectedItem, Utils.TableData).TableID)
                Else
                    Dim f As New RotationEditForm(Me)
                    f.ShowDialog()
                End If
            Else
                MsgBox(Lang.GetString(rdjCategoryName, "there's_currently_nothing_to_save!", ""), MsgBoxStyle.Exclamation, Lang.GetString(rdjCategoryName, "please_note!", ""))
            End If
        Else
            If Rotations.Count > 0 Then
                Dim f As New RotationEditForm(Me)
                f.ShowDialog()
            Else
                MsgBox(Lang.GetString(rdjCategoryName, "there's_currently_nothing_to_save!", ""), MsgBoxStyle.Exclamation, Lang.GetString(rdjCategoryName, "please_note!", ""))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Always goes through RotationEditForm, so the list can be stored under another group. An
    ''' empty list only shows a notice.
    ''' </summary>
    Private Sub butSaveRotationAs_Click(sender As Object, e As EventArgs) Handles butSaveRotationAs.Click
        If Rotations.Count > 0 Then
            Dim f As New RotationEditForm(Me)
            f.ShowDialog()
        Else
            MsgBox(Lang.GetString(rdjCategoryName, "there's_currently_nothing_to_save!", ""), MsgBoxStyle.Exclamation, Lang.GetString(rdjCategoryName, "please_note!", ""))
        End If
    End Sub

    Private Sub butAddManualEvent_Click(sender As Object, e As EventArgs) Handles butAddManualEvent.Click
        'Add a manual event
        Dim f As New EventNameDialog(Me, -1)
        f.ShowDialog()
    End Sub

    Private Sub TrackFromRequestsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TrackFromRequestsToolStripMenuItem.Click
        ' Index -1 makes the dialog add a new request item.
        Dim f As New RequestOptionsForm(Me, -1)
        f.ShowDialog()
    End Sub
#End Region

    Private Sub dtClockWheel_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs) Handles dtClockWheel.Scroll
        ' FirstDisplayedCell can be Nothing, for example on an empty grid. The exception is
        ' swallowed and the last value is kept.
        Try
            nScrollTo = dtClockWheel.FirstDisplayedCell.RowIndex
        Catch
        End Try
    End Sub

    Private Sub dtClockWheel_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dtClockWheel.KeyUp
        ' Delete removes the first selected row after confirmation. Its grid index is also its
        ' list index.
        If e.KeyCode = Keys.Delete Then
            If dtClockWheel.SelectedRows.Count > 0 Then
                Dim MSG = MsgBox(Lang.GetString(rdjCategoryName, "delete_rotation_item_?", ""), MsgBoxStyle.YesNo, Lang.GetString(rdjCategoryName, "please_confirm", ""))
                If MSG = MsgBoxResult.Yes Then
                    arlItems.RemoveAt(dtClockWheel.SelectedRows.Item(0).Index)
                    ListItems()
                End If
            End If
        End If
    End Sub

End Class
