Imports PluginInterface
Imports garraVan
Imports garraVan.Utils

Partial Public Class SearchControl
    Inherits UserControl

    ''' <summary>
    ''' Runs one query per filter group and adds a root node with one child per distinct value; a
    ''' group whose query returns no rows gets no root node at all. With KeepSelection, each new
    ''' node is ticked again when CheckOldFilter finds a remembered match.
    ''' </summary>
    Private Sub PopulateTree(Optional KeepSelection As Boolean = False)
        isLoaded = False
        If AdvancedFilters Then
            ' Categories
            Dim list As New DataSet
            ' MysqlQuery fills the DataSet, and its return value is used as the row count of
            ' Tables(0); the loops read rows 0 through rows - 1.
            Dim rows As Integer = MyHost.MysqlQuery("SELECT * FROM category ORDER BY ID ASC;", list)
            ' The tree is cleared here, before the category branch, so it is emptied on every
            ' rebuild.
            treeFilter.Nodes.Clear()
            If rows > 0 Then
                ' Without KeepSelection the remembered ticks are dropped, so nothing is ticked
                ' again in this rebuild.
                If KeepSelection = False Then
                    oldFilters.Clear()
                End If
                Dim Node As New TreeNode
                ' Group roots carry itemID -1. This root is tagged "category", but each category
                ' under it is tagged "subcategory" with the category's own ID.
                Node.Tag = New DBFilter("category", -1)
                Node.Text = "Category"
                If KeepSelection = True Then CheckOldFilter(Node)
                treeFilter.Nodes.Add(Node)
                Dim Count As Integer = 0
                Do While Count <= rows - 1
                    Node = New TreeNode
                    Node.Tag = New DBFilter("subcategory", CInt(list.Tables(0).Rows(Count).Item("ID").ToString))
                    Node.Text = list.Tables(0).Rows(Count).Item("name").ToString
                    If KeepSelection = True Then CheckOldFilter(Node)
                    ' Add returns the new node's index, and the subcategory loop below uses it to
                    ' reach this category node.
                    Dim j = treeFilter.Nodes(0).Nodes.Add(Node)
                    'SubCats
                    Dim listsub As New DataSet
                    ' Runs one query per category to fetch the subcategories whose parentid equals
                    ' the category ID, sorted by name. CInt and then CStr turn the ID into plain
                    ' digits for the query text.
                    Dim rowsub As Integer = MyHost.MysqlQuery("SELECT * FROM `subcategory` WHERE `parentid`=" & CStr(CInt(list.Tables(0).Rows(Count).Item("ID").ToString)) & " ORDER BY `name` ASC;", listsub)
                    If rowsub > 0 Then
                        Dim Countsub As Integer = 0
                        Do While Countsub <= rowsub - 1
                            Node = New TreeNode
                            Node.Tag = New DBFilter("subcategory", CInt(listsub.Tables(0).Rows(Countsub).Item("ID").ToString))
                            Node.Text = listsub.Tables(0).Rows(Countsub).Item("name").ToString
                            If KeepSelection = True Then CheckOldFilter(Node)
                            treeFilter.Nodes(0).Nodes(j).Nodes.Add(Node)
                            Countsub += 1
                        Loop
                    End If
                    listsub.Dispose()
                    rowsub = Nothing
                    Count += 1
                Loop

            End If
            list.Dispose()

            ' Genres
            list = New DataSet
            ' Genre children carry their database IDs, so a remembered genre matches on both name
            ' and ID.
            rows = MyHost.MysqlQuery("SELECT * FROM `genre` ORDER BY `name` ASC;", list)
            If rows > 0 Then
                Dim Node As New TreeNode
                Node.Tag = New DBFilter("genre", -1)
                Node.Text = "Genre"
                If KeepSelection = True Then CheckOldFilter(Node)
                ' Add returns the index of the new root, which addresses it while its children are
                ' added.
                Dim i = treeFilter.Nodes.Add(Node)
                Dim Count As Integer = 0
                Do While Count <= rows - 1
                    Node = New TreeNode
                    Node.Tag = New DBFilter("genre", CInt(list.Tables(0).Rows(Count).Item("ID").ToString))
                    Node.Text = list.Tables(0).Rows(Count).Item("name").ToString
                    If KeepSelection = True Then CheckOldFilter(Node)
                    treeFilter.Nodes(i).Nodes.Add(Node)
                    Count += 1
                Loop

            End If
            list.Dispose()

            ' Artists
            list = New DataSet
            ' The text-valued groups from here on use DISTINCT, skip empty values and give every
            ' child itemID 0. For example, an artist "Abba" becomes ("artist", 0), so after a
            ' rebuild it matches only by its text.
            rows = MyHost.MysqlQuery("SELECT DISTINCT `artist` FROM `songs` WHERE `artist` <> '' ORDER BY `artist` ASC;", list)
            If rows > 0 Then
                Dim Node As New TreeNode
                Node.Tag = New DBFilter("artist", -1)
                Node.Text = "Artist"
                If KeepSelection = True Then CheckOldFilter(Node)
                Dim i = treeFilter.Nodes.Add(Node)
                Dim Count As Integer = 0
                Do While Count <= rows - 1
                    Node = New TreeNode
                    Node.Tag = New DBFilter("artist", 0)
                    Node.Text = list.Tables(0).Rows(Count).Item("artist").ToString
                    If KeepSelection = True Then CheckOldFilter(Node)
                    treeFilter.Nodes(i).Nodes.Add(Node)
                    Count += 1
                Loop

            End If
            list.Dispose()

            ' Albums
            list = New DataSet
            rows = MyHost.MysqlQuery("SELECT DISTINCT `album` FROM `songs` WHERE `album` <> '' ORDER BY `album` ASC;", list)
            If rows > 0 Then
                Dim Node As New TreeNode
                Node.Tag = New DBFilter("album", -1)
                Node.Text = "Album"
                If KeepSelection = True Then CheckOldFilter(Node)
                Dim i = treeFilter.Nodes.Add(Node)
                Dim Count As Integer = 0
                Do While Count <= rows - 1
                    Node = New TreeNode
                    Node.Tag = New DBFilter("album", 0)
                    Node.Text = list.Tables(0).Rows(Count).Item("album").ToString
                    If KeepSelection = True Then CheckOldFilter(Node)
                    treeFilter.Nodes(i).Nodes.Add(Node)
                    Count += 1
                Loop

            End If
            list.Dispose()

            ' Years
            list = New DataSet
            ' Year, BPM and the groups that follow are sorted and shown as the raw column text.
            rows = MyHost.MysqlQuery("SELECT DISTINCT `year` FROM `songs` WHERE `year` <> '' ORDER BY `year` ASC;", list)
            If rows > 0 Then
                Dim Node As New TreeNode
                Node.Tag = New DBFilter("year", -1)
                Node.Text = "Year"
                If KeepSelection = True Then CheckOldFilter(Node)
                Dim i = treeFilter.Nodes.Add(Node)
                Dim Count As Integer = 0
                Do While Count <= rows - 1
                    Node = New TreeNode
                    Node.Tag = New DBFilter("year", 0)
                    Node.Text = list.Tables(0).Rows(Count).Item("year").ToString
                    If KeepSelection = True Then CheckOldFilter(Node)
                    treeFilter.Nodes(i).Nodes.Add(Node)
                    Count += 1
                Loop

            End If
            list.Dispose()

            ' BPM
            list = New DataSet
            rows = MyHost.MysqlQuery("SELECT DISTINCT `bpm` FROM `songs` WHERE `bpm` <> '' ORDER BY `bpm` ASC;", list)
            If rows > 0 Then
                Dim Node As New TreeNode
                Node.Tag = New DBFilter("bpm", -1)
                Node.Text = "BPM"
                If KeepSelection = True Then CheckOldFilter(Node)
                Dim i = treeFilter.Nodes.Add(Node)
                Dim Count As Integer = 0
                Do While Count <= rows - 1
                    Node = New TreeNode
                    Node.Tag = New DBFilter("bpm", 0)
                    Node.Text = list.Tables(0).Rows(Count).Item("bpm").ToString
                    If KeepSelection = True Then CheckOldFilter(Node)
                    treeFilter.Nodes(i).Nodes.Add(Node)
                    Count += 1
                Loop

            End If
            list.Dispose()

            ' Mood
            list = New DataSet
            rows = MyHost.MysqlQuery("SELECT DISTINCT `mood` FROM `songs` WHERE `mood` <> '' ORDER BY `mood` ASC;", list)
            If rows > 0 Then
                Dim Node As New TreeNode
                Node.Tag = New DBFilter("mood", -1)
                Node.Text = "Mood"
                If KeepSelection = True Then CheckOldFilter(Node)
                Dim i = treeFilter.Nodes.Add(Node)
                Dim Count As Integer = 0
                Do While Count <= rows - 1
                    Node = New TreeNode
                    Node.Tag = New DBFilter("mood", 0)
                    Node.Text = list.Tables(0).Rows(Count).Item("mood").ToString
                    If KeepSelection = True Then CheckOldFilter(Node)
                    treeFilter.Nodes(i).Nodes.Add(Node)
                    Count += 1
                Loop

            End If
            list.Dispose()

            ' Gender
            list = New DataSet
            rows = MyHost.MysqlQuery("SELECT DISTINCT `gender` FROM `songs` WHERE `gender` <> '' ORDER BY `gender` ASC;", list)
            If rows > 0 Then
                Dim Node As New TreeNode
                Node.Tag = New DBFilter("gender", -1)
                Node.Text = "Gender"
                If KeepSelection = True Then CheckOldFilter(Node)
                Dim i = treeFilter.Nodes.Add(Node)
                Dim Count As Integer = 0
                Do While Count <= rows - 1
                    Node = New TreeNode
                    Node.Tag = New DBFilter("gender", 0)
                    Node.Text = list.Tables(0).Rows(Count).Item("gender").ToString
                    If KeepSelection = True Then CheckOldFilter(Node)
                    treeFilter.Nodes(i).Nodes.Add(Node)
                    Count += 1
                Loop
            End If
            list.Dispose()

            ' Language
            list = New DataSet
            ' The column read is lang, but the DBFilter field name stored in the tag is
            ' "language".
            rows = MyHost.MysqlQuery("SELECT DISTINCT `lang` FROM `songs` WHERE `lang` <> '' ORDER BY `lang` ASC;", list)
            If rows > 0 Then
                Dim Node As New TreeNode
                Node.Tag = New DBFilter("language", -1)
                Node.Text = "Language"
                If KeepSelection = True Then CheckOldFilter(Node)
                Dim i = treeFilter.Nodes.Add(Node)
                Dim Count As Integer = 0
                Do While Count <= rows - 1
                    Node = New TreeNode
                    Node.Tag = New DBFilter("language", 0)
                    Node.Text = list.Tables(0).Rows(Count).Item("lang").ToString
                    If KeepSelection = True Then CheckOldFilter(Node)
                    treeFilter.Nodes(i).Nodes.Add(Node)
                    Count += 1
                Loop
            End If
            list.Dispose()

            'Rating
            list = New DataSet
            rows = MyHost.MysqlQuery("SELECT DISTINCT `rating` FROM `songs` WHERE `rating` <> '' ORDER BY `rating` ASC;", list)
            If rows > 0 Then
                Dim Node As New TreeNode
                Node.Tag = New DBFilter("rating", -1)
                Node.Text = "Rating"
                If KeepSelection = True Then CheckOldFilter(Node)
                Dim i = treeFilter.Nodes.Add(Node)
                Dim Count As Integer = 0
                Do While Count <= rows - 1
                    Node = New TreeNode
                    Node.Tag = New DBFilter("rating", 0)
                    Node.Text = list.Tables(0).Rows(Count).Item("rating").ToString
                    If KeepSelection = True Then CheckOldFilter(Node)
                    treeFilter.Nodes(i).Nodes.Add(Node)
                    Count += 1
                Loop
            End If
            list.Dispose()

            'Start Type
            list = New DataSet
            ' Start types are stored as numeric codes. Codes 0 to 4 get labels, and CInt needs
            ' each distinct value to parse as a number.
            rows = MyHost.MysqlQuery("SELECT DISTINCT `start_type` FROM `songs` WHERE `start_type` <> '' ORDER BY `start_type` ASC;", list)
            If rows > 0 Then
                Dim Node As New TreeNode
                Node.Tag = New DBFilter("start_type", -1)
                Node.Text = "Start Type"
                If KeepSelection = True Then CheckOldFilter(Node)
                Dim i = treeFilter.Nodes.Add(Node)
                Dim Count As Integer = 0
                Do While Count <= rows - 1
                    Node = New TreeNode
                    ' This tag is replaced in every branch of the Select below, so the label and
                    ' the tag always agree.
                    Node.Tag = New DBFilter("start_type", CInt(list.Tables(0).Rows(Count).Item("start_type").ToString))
                    Dim s As Integer = CInt(list.Tables(0).Rows(Count).Item("start_type").ToString)
                    Select Case s
                        Case 0
                            Node.Text = "Not Set"
                            Node.Tag = New DBFilter("start_type", 0)
                        Case 1
                            Node.Text = "Soft"
                            Node.Tag = New DBFilter("start_type", 1)
                        Case 2
                            Node.Text = "Hard"
                            Node.Tag = New DBFilter("start_type", 2)
                        Case 3
                            Node.Text = "Fade"
                            Node.Tag = New DBFilter("start_type", 3)
                        Case 4
                            Node.Text = "Voice"
                            Node.Tag = New DBFilter("start_type", 4)
                        ' Any other code, such as 7, is shown as "Not Set" with itemID 0, exactly
                        ' like code 0. Both then appear as separate nodes with identical text and
                        ' tag, so CheckOldFilter ticks both when either was remembered.
                        Case Else
                            Node.Text = "Not Set"
                            Node.Tag = New DBFilter("start_type", 0)
                    End Select

                    If KeepSelection = True Then CheckOldFilter(Node)
                    treeFilter.Nodes(i).Nodes.Add(Node)
                    Count += 1
                Loop
            End If
            list.Dispose()

            'End Type
            list = New DataSet
            rows = MyHost.MysqlQuery("SELECT DISTINCT `end_type` FROM `songs` WHERE `end_type` <> '' ORDER BY `end_type` ASC;", list)
            If rows > 0 Then
                Dim Node As New TreeNode
                Node.Tag = New DBFilter("end_type", -1)
                Node.Text = "End Type"
                If KeepSelection = True Then CheckOldFilter(Node)
                Dim i = treeFilter.Nodes.Add(Node)
                Dim Count As Integer = 0
                Do While Count <= rows - 1
                    Node = New TreeNode
                    ' End types use the same code-to-label mapping as start types, including the
                    ' fallback to "Not Set" with itemID 0.
                    Node.Tag = New DBFilter("end_type", CInt(list.Tables(0).Rows(Count).Item("end_type").ToString))
                    Select Case CInt(list.Tables(0).Rows(Count).Item("end_type").ToString)
                        Case 0
                            Node.Text = "Not Set"
                            Node.Tag = New DBFilter("end_type", 0)
                        Case 1
                            Node.Text = "Soft"
                            Node.Tag = New DBFilter("end_type", 1)
                        Case 2
                            Node.Text = "Hard"
                            Node.Tag = New DBFilter("end_type", 2)
                        Case 3
                            Node.Text = "Fade"
                            Node.Tag = New DBFilter("end_type", 3)
                        Case 4
                            Node.Text = "Voice"
                            Node.Tag = New DBFilter("end_type", 4)
                        Case Else
                            Node.Text = "Not Set"
                            Node.Tag = New DBFilter("end_type", 0)
                    End Select
                    If KeepSelection = True Then CheckOldFilter(Node)
                    treeFilter.Nodes(i).Nodes.Add(Node)
                    Count += 1
                Loop
            End If
            list.Dispose()
        Else
            ' In simple mode the selection is remembered as TableIDs, because the lists are
            ' refilled with new items.
            If KeepSelection = True Then
                Dim oldCategory As Integer = 0
                Dim oldSubcategory As Integer = 0
                Dim oldGenre As Integer = 0

                ' With no selected item the cast yields Nothing, and reading TableID throws. Each
                ' read has its own catch, so a missing selection leaves only that value at 0.
                Try
                    oldCategory = CType(cbCategory.SelectedItem, TableData).TableID
                Catch ex As Exception
                End Try
                Try
                    oldSubcategory = CType(cbSubcategory.SelectedItem, TableData).TableID
                Catch ex As Exception
                End Try
                Try
                    oldGenre = CType(cbGenre.SelectedItem, TableData).TableID
                Catch ex As Exception
                End Try

                ' Each list is refilled and then selected again by TableID. When several items
                ' match, the last one wins; when none match, the list keeps whatever selection the
                ' refill left.
                Categories.PopulateCatList(cbCategory, True)
                If oldCategory > 0 Then
                    For i As Integer = 0 To cbCategory.Items.Count - 1
                        If CType(cbCategory.Items(i), TableData).TableID = oldCategory Then
                            cbCategory.SelectedIndex = i
                        End If
                    Next
                End If
                ' The subcategory list is rebuilt for the remembered category, which is 0 when
                ' none could be read.
                Categories.PopulateSubCatList(oldCategory, cbSubcategory, True)
                If oldSubcategory > 0 Then
                    For i As Integer = 0 To cbSubcategory.Items.Count - 1
                        If CType(cbSubcategory.Items(i), TableData).TableID = oldSubcategory Then
                            cbSubcategory.SelectedIndex = i
                        End If
                    Next
                End If
                Categories.PopulateGenreList(cbGenre, True)
                If oldGenre > 0 Then
                    For i As Integer = 0 To cbGenre.Items.Count - 1
                        If CType(cbGenre.Items(i), TableData).TableID = oldGenre Then
                            cbGenre.SelectedIndex = i
                        End If
                    Next
                End If
            Else
                ' Without KeepSelection the subcategory list is not refilled here.
                Categories.PopulateCatList(cbCategory, True)

                Categories.PopulateGenreList(cbGenre, True)
            End If
        End If
        isLoaded = True
    End Sub


    ''' <summary>
    ''' Ticks the node when any remembered node has the same Text, the same itemID and the same
    ''' field name, so an artist and an album both named "Gold" (both itemID 0) do not match.
    ''' </summary>
    Private Sub CheckOldFilter(ByRef node As TreeNode)
        For Each child As TreeNode In oldFilters
            If node.Text = child.Text And DirectCast(node.Tag, DBFilter).itemID = DirectCast(child.Tag, DBFilter).itemID And DirectCast(node.Tag, DBFilter).dbField = DirectCast(child.Tag, DBFilter).dbField Then
                node.Checked = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns True after it has run the cascade and the search, and False when it is reached
    ''' during a cascade that is already in progress.
    ''' </summary>
    Private Function CheckAllChildNodes(ByRef treeNode As TreeNode, ByVal nodeChecked As Boolean) As Boolean
        If autoLoop = False Then
            autoLoop = True
            ' RecurseDown first sets all descendants to the new state. The upward walk then starts
            ' at the clicked node itself and climbs to the top-level root.
            Dim ppNode As TreeNode = treeNode
            RecurseDown(ppNode, nodeChecked)

            ' A ticked or unticked top-level root has no parent, so only its descendants change.
            If ppNode.Parent IsNot Nothing Then
                Do Until ppNode Is Nothing
                    Dim anyChecked As Boolean = False
                    If ppNode.Nodes.Count > 0 Then
                        For Each tn As TreeNode In ppNode.Nodes
                            If tn.Checked = True Then
                                anyChecked = True
                                Exit For
                            End If
                        Next
                    End If
                    ' A node is ticked whenever any child is ticked; otherwise it copies the
                    ' clicked node's state. For example, ticking Rock under Genre ticks Genre.
                    ' Unticking Rock while Pop is still ticked leaves Genre ticked, and unticking
                    ' the last ticked child unticks Genre.
                    If anyChecked = False Then
                        ppNode.Checked = treeNode.Checked
                    Else
                        ppNode.Checked = True
                    End If
                    ppNode = ppNode.Parent
                Loop
            End If
            ' The search runs once per user tick, after every tick change has been made.
            DoSearch(SearchResultsStart)
            autoLoop = False
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Sets every descendant, depth first, to the given state. Each assignment raises AfterCheck
    ''' with Action Unknown, which the handler ignores.
    ''' </summary>
    Private Sub RecurseDown(ByVal tNode As TreeNode, ByVal nodeChecked As Boolean)
        If tNode.Nodes.Count > 0 Then
            For Each cNode As TreeNode In tNode.Nodes
                cNode.Checked = nodeChecked
                If cNode.Nodes.Count > 0 Then
                    RecurseDown(cNode, nodeChecked)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Appends to both lists without clearing them, so the lists must be emptied before a fresh
    ''' walk or entries repeat. Example: Category &gt; Music &gt; Rock with Music and Rock ticked
    ''' adds Music and Rock to oldFilters, but only Rock to filters.
    ''' </summary>
    Private Sub CreateFilters(tNode As TreeNode)
        For Each cNode As TreeNode In tNode.Nodes
            If cNode.Checked Then
                oldFilters.Add(cNode)
            End If
            ' A category with no subcategories is a leaf, so it goes into filters with its
            ' "subcategory" tag and category ID.
            If cNode.Nodes.Count > 0 Then
                CreateFilters(cNode)
            Else
                If cNode.Checked Then
                    filters.Add(cNode)
                End If
            End If
        Next
    End Sub

    Private Sub TreeView1_AfterCheck(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles treeFilter.AfterCheck
        ' Ticks set from code arrive with Action Unknown and are ignored here, so only a user's
        ' tick starts a cascade.
        If e.Action = TreeViewAction.Unknown Then Exit Sub
        If autoLoop = True Then Exit Sub
        CheckAllChildNodes(e.Node, e.Node.Checked)
    End Sub

    Private Sub TreeFilter_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles treeFilter.AfterSelect
        ' Selecting a node also expands it, so its values show without a separate click on the
        ' expander.
        e.Node.Expand()
    End Sub

    ''' <summary>
    ''' Tag carried by every tree node. dbField names the filter group; itemID is -1 on group roots,
    ''' 0 on text-matched values, and a database ID or type code otherwise. ToString returns only
    ''' the field name.
    ''' </summary>
    Private Class DBFilter
        Public dbField As String
        Public itemID As Integer
        Public Sub New(db_Field As String, db_ID As Integer)
            dbField = db_Field
            itemID = db_ID
        End Sub
        Public Overrides Function ToString() As String
            Return dbField
        End Function
    End Class

    Public Class NewTreeView
        Inherits TreeView

        Protected Overrides Sub WndProc(ByRef m As Message)
            ' One window message is intercepted. When the hit test puts the cursor on a node's
            ' check box (the state image), the result is set to zero and the message never reaches
            ' the base TreeView; every other message and position goes to the base as usual.
            If m.Msg = &H203 Then
                Dim localPos As Point = PointToClient(Cursor.Position)
                Dim hitTestInfo As TreeViewHitTestInfo = Me.HitTest(localPos)
                If hitTestInfo.Location = TreeViewHitTestLocations.StateImage Then
                    m.Result = IntPtr.Zero
                Else
                    MyBase.WndProc(m)
                End If
            Else
                MyBase.WndProc(m)
            End If
        End Sub
    End Class
#Region "Bookmarks"
    Private Sub BookmarkBtn1_Click(sender As Object, e As EventArgs) Handles BookmarkBtn1.Click
    End Sub

    Private Sub BookmarkBtn2_Click(sender As Object, e As EventArgs) Handles BookmarkBtn2.Click
    End Sub

    Private Sub BookmarkBtn3_Click(sender As Object, e As EventArgs) Handles BookmarkBtn3.Click
    End Sub

    Private Sub BookmarkBtn4_Click(sender As Object, e As EventArgs) Handles BookmarkBtn4.Click
    End Sub

    Private Sub BookmarkBtn5_Click(sender As Object, e As EventArgs) Handles BookmarkBtn5.Click
    End Sub

    Private Sub BookmarkBtn6_Click(sender As Object, e As EventArgs) Handles BookmarkBtn6.Click
    End Sub

    Private Sub BookmarkBtn7_Click(sender As Object, e As EventArgs) Handles BookmarkBtn7.Click
    End Sub

    Private Sub BookmarkBtn8_Click(sender As Object, e As EventArgs) Handles BookmarkBtn8.Click
    End Sub
#End Region
End Class
