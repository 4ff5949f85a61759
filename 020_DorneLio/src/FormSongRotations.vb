' Edits song rotations, which are named, ordered lists of slots kept in the `rotations` table
' (names) and the `rotations_list` table (slots keyed by parent `pID` and ordered by `ord`). The
' grid dtClockWheel is the working copy. LoadRotationID fills it from the database, and the add,
' save, remove and duplicate buttons and drag-and-drop change it. SaveRotation writes it back by
' deleting and reinserting every slot of a rotation. Each slot row holds display text in columns 1
' to 5, the repeat flag in 6, ids in hidden columns 7 to 11 and query text in 12; a category id of
' -100, -10 or -50 marks a request, event or query slot. Selection-type and sweeper values are
' stored as indexes into the cbSelType and cbSweeper lists, so LoadLanguage must fill those lists
' before any rotation is loaded.
Imports garraVan

Public Class FormSongRotations
    ''' <summary>
    ''' Index of the row grabbed in column 0 by DtClockWheelMouseDown. DtClockWheelDragDrop moves
    ''' this row and never reads the dropped data itself.
    ''' </summary>
    Private oldRow As Integer
    ''' <summary>
    ''' Row under the pointer at drop time. The moved row is inserted at this index after the source
    ''' row has been removed.
    ''' </summary>
    Private targetRow As Integer
    Private songType As Integer
    Private oldRotation As Integer
    ''' <summary>
    ''' Query text for the next query slot. UpdateRotationRow copies it into column 12, SelectRow
    ''' loads it from an edited query row, and SetQuery writes it.
    ''' </summary>
    Private sQuery As String = ""
    ''' <summary>
    ''' Grid index of the row being edited, set by a double-click. The value -1 means no row, and
    ''' passing -1 to UpdateRotationRow appends a new row instead.
    ''' </summary>
    Private rowEdit As Integer = -1
    ''' <summary>
    ''' Language file name passed to garraVan.Lang.GetString for every translated text on this form.
    ''' </summary>
    Private newFile As String = "Song Rotations.xml"

    ''' <summary>
    ''' A positive value saves the grid as the slots of that rotation, replacing its stored slots,
    ''' and reloads the rotation list with that rotation selected. Zero or less only reloads the
    ''' list, which leaves the first entry selected.
    ''' </summary>
    Friend WriteOnly Property rotationID() As Integer
        Set(ByVal value As Integer)
            If value > 0 Then
                SaveRotation(value)
            Else ' add default's
                PopulateRotations(0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Get returns the current query whatever rowID is. A non-empty value is stored and written
    ''' into grid row rowID at once through UpdateRotationRow, using whichever radio button is
    ''' checked; rowID -1 appends a row. An empty or Nothing value only clears sQuery and leaves the
    ''' grid alone.
    ''' </summary>
    Friend Property SetQuery(ByVal rowID As Integer) As String
        Get
            Return sQuery
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) Then
                sQuery = value
                UpdateRotationRow(rowID)
            Else
                sQuery = ""
            End If
        End Set
    End Property

#Region "Populate categories"
    ''' <summary>
    ''' Fills cbCategory, then fills the subcategory list for whatever item that call left selected.
    ''' Returns False in every case, and callers ignore the result.
    ''' </summary>
    Private Function PopulateCategories() As Boolean
        Categories.PopulateCatList(cbCategory, False)
        PopulateSubcategory(DirectCast(cbCategory.SelectedItem, garraVan.Utils.TableData).TableID)
        Return False
    End Function

    ''' <summary>
    ''' Refills cbSubcategory with the subcategories of category sid. SelectRow relies on this
    ''' running through cbCategory_SelectedIndexChanged before it searches cbSubcategory.
    ''' </summary>
    Private Function PopulateSubcategory(ByVal sid As Integer) As Boolean
        Call Categories.PopulateSubCatList(sid, cbSubcategory, False)
        Return False
    End Function

    ''' <summary>
    ''' Fills cbGenre. LoadRotationID and SelectRow match stored genre ids against its items.
    ''' </summary>
    Private Function PopulateGenre() As Boolean
        Call Categories.PopulateGenreList(cbGenre, True)
        Return False
    End Function

    ''' <summary>
    ''' Looks the name up in the database because cbSubcategory holds only the subcategories of the
    ''' currently selected category. Returns Nothing when no row matches, which leaves the grid cell
    ''' blank.
    ''' </summary>
    Private Function GetSubcategoryName(ByVal CatID As Integer) As String
        Dim qObj As New garraVan.MysqlClass, ds As New DataSet, i As Integer
        'get the subcategory data
        Dim sqlString As String = "SELECT `ID`, `name` FROM `subcategory` WHERE `ID`=" & CatID & " LIMIT 1;"
        i = qObj.MysqlQuery(sqlString, ds)
        If i > 0 Then
            Return ds.Tables(0).Rows(0).Item("name").ToString
        End If
        Return Nothing
    End Function
#End Region

#Region "Rotations"
    ''' <summary>
    ''' Rebuilds cbRotations from the `rotations` table, sorted by name. Each selection change below
    ''' fires cbRotations_SelectedIndexChanged, which loads that rotation into the grid. So the grid
    ''' ends up showing defID when it is listed, and otherwise the first rotation.
    ''' </summary>
    Private Sub PopulateRotations(ByVal defID As Integer)
        Dim qobj As New garraVan.MysqlClass, ds As New DataSet, i As Integer
        'get the rotations
        Dim sqlString As String = "SELECT `ID`, `name` FROM `rotations` ORDER BY `name` ASC;"
        i = qobj.MysqlQuery(sqlString, ds)
        'add the rotations to the list
        cbRotations.Items.Clear()
        If i > 0 Then
            For x As Integer = 0 To i - 1
                cbRotations.Items.Add(New garraVan.Utils.TableData(CInt(ds.Tables(0).Rows(x).Item("ID").ToString), ds.Tables(0).Rows(x).Item("name").ToString))
            Next
        End If
        If cbRotations.Items.Count > 0 Then
            cbRotations.SelectedIndex = 0
        End If

        'set default
        If defID > 0 Then
            ' When defID is 0 or not in the list, the first entry set above stays selected.
            For Each t As garraVan.Utils.TableData In cbRotations.Items
                If t.TableID = defID Then
                    cbRotations.SelectedItem = t
                    Exit For
                End If
            Next
        End If

        qobj = Nothing
        ds.Dispose()
        sqlString = Nothing
        i = Nothing
    End Sub

    ''' <summary>
    ''' This runs on code changes as well as user changes: the reset in UpdateRotationRow and the
    ''' lookup in SelectRow both change cbCategory, so the subcategory list is rebuilt for the new
    ''' category. It also re-enables cbSweeper, even after the event radio button has disabled it.
    ''' </summary>
    Private Sub cbCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCategory.SelectedIndexChanged
        PopulateSubcategory(DirectCast(cbCategory.SelectedItem, garraVan.Utils.TableData).TableID)
        cbSweeper.Enabled = True
    End Sub

    ''' <summary>
    ''' Fills cbEvents with the enabled events of type 3 for event slots. When there are none, a
    ''' placeholder with id 0 keeps the list selectable, and rdEvent is disabled so the user cannot
    ''' choose event slots.
    ''' </summary>
    Private Sub LoadEvents()
        Dim qobj As New garraVan.MysqlClass, ds As New DataSet, i As Integer
        'get the manual events
        Dim sqlString As String = "SELECT `ID`, `name` FROM `events` WHERE `enabled`='True' AND `type`=3 ORDER BY `name` ASC;"
        i = qobj.MysqlQuery(sqlString, ds)
        '------------------------------
        ' Add to list
        '------------------------------
        cbEvents.Items.Clear()
        If i > 0 Then
            For x As Integer = 0 To i - 1
                cbEvents.Items.Add(New garraVan.Utils.TableData(CInt(ds.Tables(0).Rows(x).Item("ID").ToString), ds.Tables(0).Rows(x).Item("name").ToString))
            Next
            cbEvents.SelectedIndex = 0
        Else
            cbEvents.Items.Add(New garraVan.Utils.TableData(0, "No Manual Events Avaiable!"))
            rdEvent.Enabled = False
            cbEvents.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Returns an empty string, not Nothing, when the event id no longer exists.
    ''' </summary>
    Private Function GetEventName(ByVal eventID As Integer) As String
        Dim qobj As New garraVan.MysqlClass, ds As New DataSet, i As Integer
        Dim sqlString As String = "SELECT `name` FROM `events` WHERE `ID`=" & eventID & " LIMIT 1;"
        i = qobj.MysqlQuery(sqlString, ds)
        Dim ret As String = ""
        If i > 0 Then
            ret = ds.Tables(0).Rows(0).Item("name").ToString
        End If
        Return ret
    End Function

    ''' <summary>
    ''' Writes every grid row as a slot of rotation rotationIDX. All INSERT statements are built
    ''' first, and then the old slots are deleted and the new ones inserted. The stored `ord` is
    ''' therefore the grid order at save time; row 0 gets ord 0. The result is True when any
    ''' statement reports affected rows, and exceptions are shown in a message box. The function
    ''' always ends by reloading the rotation list with rotationIDX selected, which reloads the grid
    ''' from what was stored.
    ''' </summary>
    Private Function SaveRotation(ByVal rotationIDX As Integer) As Boolean
        Dim qobj As New garraVan.MysqlClass, i As Integer, sqlString As String = Nothing
        Dim ret As Boolean = False
        Dim inserts As New List(Of String)
        Try
            For x As Integer = 0 To dtClockWheel.Rows.Count - 1
                'add the new items
                sqlString = "INSERT INTO `rotations_list` SET "
                sqlString += "`pID`=" & rotationIDX & ", "          ' parent
                ' Cells are read by position: 7 CatID, 8 SbCatID, 9 GenID, 10 SelTypeID, 11 SwID,
                ' 6 repeat and 12 data. Reordering the grid columns changes what is written. A
                ' cell whose Value is Nothing throws here and ends the loop in the Catch, before
                ' anything is deleted or inserted.
                sqlString += "`catID`=" & dtClockWheel.Rows(x).Cells(7).Value.ToString & ", "
                sqlString += "`subID`=" & dtClockWheel.Rows(x).Cells(8).Value.ToString & ", "
                sqlString += "`genID`=" & dtClockWheel.Rows(x).Cells(9).Value.ToString & ", "
                sqlString += "`selType`=" & dtClockWheel.Rows(x).Cells(10).Value.ToString & ", "
                sqlString += "`sweeper`=" & dtClockWheel.Rows(x).Cells(11).Value.ToString & ", "
                ' The repeat flag is stored as the text of the cell's Boolean, for example True,
                ' which LoadRotationID reads back with CBool.
                sqlString += "`repeatRule`='" & dtClockWheel.Rows(x).Cells(6).Value.ToString & "', "
                ' A row with no column 12 value stores an empty query; ord is written the same way
                ' on both paths.
                If Not dtClockWheel.Rows(x).Cells(12).Value Is Nothing Then
                    sqlString += "`ord`=" & x & ", "                            ' order
                    sqlString += "`data`='" & Utils.QueryFix(dtClockWheel.Rows(x).Cells(12).Value.ToString) & "';"        ' query
                Else
                    sqlString += "`ord`=" & x & ", "                            ' order
                    sqlString += "`data`='';"        ' query
                End If
                inserts.Add(sqlString)
            Next
            sqlString = "DELETE FROM `rotations_list` WHERE `pID`=" & rotationIDX & ";"
            ' With an empty grid only this DELETE runs, so the rotation is left with no slots.
            i = qobj.SQLInsert(sqlString) : If i > 0 Then ret = True
            For Each s As String In inserts
                i = qobj.SQLInsert(s) : If i > 0 Then ret = True
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        'update
        qobj = Nothing
        ' Reselecting the saved rotation reloads the grid from the database through
        ' cbRotations_SelectedIndexChanged.
        Call PopulateRotations(rotationIDX)
        Return ret
    End Function

    ''' <summary>
    ''' Replaces the grid with the slots of rotation rotID, in `ord` order. An id below 1 returns
    ''' False and leaves the grid untouched; otherwise the function returns True, even for a
    ''' rotation with no slots. garraVan.Vars.RotationID is updated only when at least one slot is
    ''' found. Names are resolved through the combo lists, so cbCategory, cbGenre, cbSelType and
    ''' cbSweeper must already be filled.
    ''' </summary>
    Private Function LoadRotationID(ByVal rotID As Integer) As Boolean
        If rotID < 1 Then
            Return False
        End If
        Dim qobj As New garraVan.MysqlClass, ds As New DataSet, i As Integer
        'get the saved rotation songs
        Dim sqlString As String = "SELECT * FROM `rotations_list` WHERE `pID`=" & rotID & " ORDER BY `ord` ASC;"
        i = qobj.MysqlQuery(sqlString, ds)
        dtClockWheel.Rows.Clear()
        If i > 0 Then
            garraVan.Vars.RotationID = rotID
            ' This local songType hides the field of the same name. It carries selection-type and
            ' sweeper indexes, which must lie within cbSelType (0 to 5) and cbSweeper (0 to 3) or
            ' the Items lookup throws.
            Dim songType As Integer = 0, tempType As Integer
            For x As Integer = 0 To i - 1
                dtClockWheel.Rows.Add()
                '--------------------
                ' category
                '--------------------
                tempType = CInt(ds.Tables(0).Rows(x).Item("catID").ToString)
                ' A positive catID is a real category, and a category id missing from cbCategory
                ' leaves columns 1 and 7 empty. Zero, or a negative id not handled in the Select
                ' Case below, leaves the added row blank.
                If tempType > 0 Then
                    For c As Integer = 0 To cbCategory.Items.Count - 1
                        Dim catID As Integer = DirectCast(cbCategory.Items(c), garraVan.Utils.TableData).TableID
                        If catID = tempType Then
                            dtClockWheel.Rows(x).Cells(1).Value = DirectCast(cbCategory.Items(c), garraVan.Utils.TableData).TableName
                            'hidden field
                            dtClockWheel.Rows(x).Cells(7).Value = tempType
                            Exit For
                        End If
                    Next
                    '--------------------
                    ' subcategory
                    '--------------------
                    tempType = CInt(ds.Tables(0).Rows(x).Item("subID").ToString)
                    dtClockWheel.Rows(x).Cells(2).Value = GetSubcategoryName(tempType)
                    dtClockWheel.Rows(x).Cells(8).Value = tempType
                    '--------------------
                    ' genre
                    '--------------------
                    tempType = CInt(ds.Tables(0).Rows(x).Item("genID").ToString)
                    For c As Integer = 0 To cbGenre.Items.Count - 1
                        Dim genID As Integer = DirectCast(cbGenre.Items(c), garraVan.Utils.TableData).TableID
                        If genID = tempType Then
                            dtClockWheel.Rows(x).Cells(3).Value = DirectCast(cbGenre.Items(c), garraVan.Utils.TableData).TableName
                            'hidden field
                            dtClockWheel.Rows(x).Cells(9).Value = tempType
                            Exit For
                        End If
                    Next
                    '--------------------
                    ' selection type
                    '--------------------
                    songType = CInt(ds.Tables(0).Rows(x).Item("selType").ToString)
                    ' The stored selType is an index into the translated cbSelType list, so column
                    ' 4 shows the text for the current language; for example, 2 shows the
                    ' cbSelType2 string.
                    dtClockWheel.Rows(x).Cells(4).Value = cbSelType.Items(songType).ToString
                    'hidden field
                    dtClockWheel.Rows(x).Cells(10).Value = songType
                    '--------------------
                    ' sweeper
                    '--------------------
                    songType = CInt(ds.Tables(0).Rows(x).Item("sweeper").ToString)
                    dtClockWheel.Rows(x).Cells(5).Value = cbSweeper.Items(songType).ToString
                    'hidden field
                    dtClockWheel.Rows(x).Cells(11).Value = songType
                    '--------------------
                    ' repeat
                    '--------------------
                    dtClockWheel.Rows(x).Cells(6).Value = CBool(ds.Tables(0).Rows(x).Item("repeatRule").ToString)
                    songType = 0
                Else
                    ' no category
                    Select Case tempType
                        ' For a request slot, every id column holds the -100 marker, and only the
                        ' sweeper and repeat values come from the stored row.
                        Case -100   ' request
                            dtClockWheel.Rows(x).Cells(1).Value = "REQUEST"
                            'hidden field
                            dtClockWheel.Rows(x).Cells(7).Value = -100
                            '--------------------
                            ' subcategory
                            '--------------------
                            dtClockWheel.Rows(x).Cells(2).Value = "-"
                            'hidden field
                            dtClockWheel.Rows(x).Cells(8).Value = -100
                            '--------------------
                            ' genre
                            '--------------------
                            dtClockWheel.Rows(x).Cells(3).Value = "-"
                            'hidden field
                            dtClockWheel.Rows(x).Cells(9).Value = -100
                            '--------------------
                            ' selection type
                            '--------------------
                            dtClockWheel.Rows(x).Cells(4).Value = "-"
                            'hidden field
                            dtClockWheel.Rows(x).Cells(10).Value = 0
                            '--------------------
                            ' sweeper
                            '--------------------
                            songType = CInt(ds.Tables(0).Rows(x).Item("sweeper").ToString)
                            dtClockWheel.Rows(x).Cells(5).Value = cbSweeper.Items(songType).ToString
                            'hidden field
                            dtClockWheel.Rows(x).Cells(11).Value = songType
                            '--------------------
                            ' repeat
                            '--------------------
                            dtClockWheel.Rows(x).Cells(6).Value = CBool(ds.Tables(0).Rows(x).Item("repeatRule").ToString)
                            songType = 0
                        ' For an event slot, subID holds the event id, which is shown by name
                        ' through GetEventName. The sweeper is 0, repeat is False and column 5
                        ' stays empty.
                        Case -10    ' manual event
                            dtClockWheel.Rows(x).Cells(1).Value = "EVENT"
                            'hidden field
                            dtClockWheel.Rows(x).Cells(7).Value = -10
                            '--------------------
                            ' subcategory
                            '--------------------
                            dtClockWheel.Rows(x).Cells(2).Value = GetEventName(CInt(ds.Tables(0).Rows(x).Item("subID").ToString))
                            'hidden field
                            dtClockWheel.Rows(x).Cells(8).Value = CInt(ds.Tables(0).Rows(x).Item("subID").ToString)
                            '--------------------
                            ' genre
                            '--------------------
                            dtClockWheel.Rows(x).Cells(3).Value = "-"
                            'hidden field
                            dtClockWheel.Rows(x).Cells(9).Value = -10
                            '--------------------
                            ' selection type
                            '--------------------
                            dtClockWheel.Rows(x).Cells(4).Value = "-"
                            'hidden field
                            dtClockWheel.Rows(x).Cells(10).Value = 0
                            '--------------------
                            ' sweeper
                            '--------------------
                            'hidden field
                            dtClockWheel.Rows(x).Cells(11).Value = 0
                            '--------------------
                            ' repeat
                            '--------------------
                            dtClockWheel.Rows(x).Cells(6).Value = False
                        ' For a query slot, column 12 receives the stored query text. The sweeper
                        ' index read further down replaces the 0 written first.
                        Case -50    ' track from query
                            dtClockWheel.Rows(x).Cells(1).Value = "QUERY"
                            'hidden field
                            dtClockWheel.Rows(x).Cells(7).Value = -50
                            '--------------------
                            ' subcategory
                            '--------------------
                            dtClockWheel.Rows(x).Cells(2).Value = "-"
                            'hidden field
                            dtClockWheel.Rows(x).Cells(8).Value = -50
                            '--------------------
                            ' genre
                            '--------------------
                            dtClockWheel.Rows(x).Cells(3).Value = "-"
                            'hidden field
                            dtClockWheel.Rows(x).Cells(9).Value = -50
                            '--------------------
                            ' selection type
                            '--------------------
                            dtClockWheel.Rows(x).Cells(4).Value = "-"
                            'hidden field
                            dtClockWheel.Rows(x).Cells(10).Value = 0
                            '--------------------
                            ' sweeper
                            '--------------------
                            'hidden field
                            dtClockWheel.Rows(x).Cells(11).Value = 0
                            '--------------------
                            ' repeat
                            '--------------------
                            dtClockWheel.Rows(x).Cells(6).Value = False
                            '--------------------
                            ' query
                            '--------------------
                            If String.IsNullOrEmpty(ds.Tables(0).Rows(x).Item("data").ToString) Then
                                ' A NULL `data` value becomes an empty string through ToString, so
                                ' NULL and empty both store "".
                                dtClockWheel.Rows(x).Cells(12).Value = ""
                            Else
                                dtClockWheel.Rows(x).Cells(12).Value = ds.Tables(0).Rows(x).Item("data").ToString
                            End If
                            '--------------------
                            ' sweeper
                            '--------------------
                            songType = CInt(ds.Tables(0).Rows(x).Item("sweeper").ToString)
                            dtClockWheel.Rows(x).Cells(5).Value = cbSweeper.Items(songType).ToString
                            'hidden field
                            dtClockWheel.Rows(x).Cells(11).Value = songType
                            '--------------------
                            ' repeat
                            '--------------------
                            dtClockWheel.Rows(x).Cells(6).Value = False
                            songType = 0
                    End Select
                End If
            Next
        End If
        Return True
    End Function

    ''' <summary>
    ''' Order matters here. The language lists, categories, genres and events are all filled before
    ''' any rotation is loaded, because LoadRotationID indexes into them. PopulateRotations already
    ''' loads the selected rotation through cbRotations_SelectedIndexChanged. The following
    ''' LoadRotationID then loads garraVan.Vars.RotationID directly, and does nothing when that id
    ''' is below 1.
    ''' </summary>
    Private Sub FormSongRotations_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TopMost = garraVan.Vars.AlwaysOnTop
        Call LoadLanguage()
        rdCategory.Checked = True
        'populate list
        PopulateCategories()
        PopulateGenre()
        LoadEvents()
        cbSelType.SelectedIndex = 0

        ' load rotations
        Call PopulateRotations(garraVan.Vars.RotationID)
        LoadRotationID(garraVan.Vars.RotationID)
    End Sub
#End Region

    ''' <summary>
    ''' Translates the form from the newFile language file. GetNextControl walks every control in
    ''' tab order, nested ones included, and a control keeps its designer text when the file has no
    ''' non-empty string for its name. The window title is set even when its key is missing. The
    ''' position of each entry in cbSelType and cbSweeper is the value stored in `selType` and
    ''' `sweeper`, so the entries must stay in this order.
    ''' </summary>
    Private Sub LoadLanguage()
        Dim c As Control = Me.GetNextControl(Me, True)
        Try
            Do While Not c Is Nothing
                If TypeOf c Is Button Or _
                 TypeOf c Is Label Or _
                 TypeOf c Is GroupBox Or _
                 TypeOf c Is RadioButton Or _
                 TypeOf c Is Lybra.Forms.Controls.GradientLabel Then
                    If garraVan.Lang.GetString(newFile, c.Name, "").Length > 0 Then c.Text = garraVan.Lang.GetString(newFile, c.Name, "")
                End If
                c = Me.GetNextControl(c, True)
            Loop
        Catch ex As Exception
            garraVan.Utils.LogMe(ex.Message, True)
        Finally
            c = Nothing
        End Try
        Me.Text = garraVan.Lang.GetString(newFile, "topLabel", "")
        '--------------
        Dim column As DataGridViewColumn
        For Each column In dtClockWheel.Columns
            If garraVan.Lang.GetString(newFile, column.Name, "").Length > 0 Then
                column.HeaderText = garraVan.Lang.GetString(newFile, column.Name, "")
            End If
        Next
        column = Nothing
        '--------------
        cbSelType.Items.Clear()
        cbSelType.Items.Add(garraVan.Lang.GetString(newFile, "cbSelType0", ""))
        cbSelType.Items.Add(garraVan.Lang.GetString(newFile, "cbSelType1", ""))
        cbSelType.Items.Add(garraVan.Lang.GetString(newFile, "cbSelType2", ""))
        cbSelType.Items.Add(garraVan.Lang.GetString(newFile, "cbSelType3", ""))
        cbSelType.Items.Add(garraVan.Lang.GetString(newFile, "cbSelType4", ""))
        cbSelType.Items.Add(garraVan.Lang.GetString(newFile, "cbSelType5", ""))
        cbSelType.SelectedIndex = 0
        '--------------
        cbSweeper.Items.Clear()
        ' Four sweeper options, indexes 0 to 3, stored the same way.
        cbSweeper.Items.Add(garraVan.Lang.GetString(newFile, "swOption0", ""))
        cbSweeper.Items.Add(garraVan.Lang.GetString(newFile, "swOption1", ""))
        cbSweeper.Items.Add(garraVan.Lang.GetString(newFile, "swOption2", ""))
        cbSweeper.Items.Add(garraVan.Lang.GetString(newFile, "swOption3", ""))
        cbSweeper.SelectedIndex = 0
    End Sub

#Region "Datagrid"
    ''' <summary>
    ''' Only a press in column 0, the position number, starts a drag, and a press outside any row
    ''' gives -1. DoDragDrop carries the row index, but the move itself uses oldRow.
    ''' </summary>
    Private Sub DtClockWheelMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dtClockWheel.MouseDown
        Dim hti As DataGridView.HitTestInfo = dtClockWheel.HitTest(e.X, e.Y)
        If hti.ColumnIndex = 0 Then
            oldRow = hti.RowIndex
            ' Start dragging the row under the mouse
            If oldRow <> -1 Then
                dtClockWheel.DoDragDrop(oldRow, DragDropEffects.Move)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Setting Move is what allows a drop on the grid. Selecting the row under the pointer shows
    ''' where the dragged row will land.
    ''' </summary>
    Private Sub DtClockWheelDragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles dtClockWheel.DragOver
        ' The mouse locations are relative to the screen, so they must be 
        ' converted to client coordinates.
        e.Effect = DragDropEffects.Move
        Dim clientPoint As Point = dtClockWheel.PointToClient(New Point(e.X, e.Y))
        Dim hitRow As Integer = dtClockWheel.HitTest(clientPoint.X, clientPoint.Y).RowIndex
        If hitRow > -1 Then dtClockWheel.Rows(hitRow).Selected = True
    End Sub

    ''' <summary>
    ''' Moves the dragged row object itself: it is removed and then inserted at targetRow, an index
    ''' taken before the removal. For example, with rows A, B, C, dropping A on C removes A to leave
    ''' B, C and inserts at 2, giving B, C, A; dropping C on A gives C, A, B. A drop outside any row
    ''' or onto the row itself changes nothing.
    ''' </summary>
    Private Sub DtClockWheelDragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles dtClockWheel.DragDrop
        ' The mouse locations are relative to the screen, so they must be 
        ' converted to client coordinates.
        Dim clientPoint As Point = dtClockWheel.PointToClient(New Point(e.X, e.Y))
        ' Get the row that is dragged and use it as a template
        Dim rowTemplate As DataGridViewRow = dtClockWheel.Rows(oldRow)
        ' Get the row index of the item the mouse is below.
        targetRow = dtClockWheel.HitTest(clientPoint.X, clientPoint.Y).RowIndex
        ' If the drag-and-drop row is found and it's not the same than the dragged one:
        If (targetRow > -1) And (targetRow <> rowTemplate.Index) Then
            ' Remove the  Row
            dtClockWheel.Rows.RemoveAt(oldRow)
            ' Insert the row in the new location.
            dtClockWheel.Rows.Insert(targetRow, rowTemplate)
        End If
    End Sub

    ''' <summary>
    ''' Renumbers column 0 with 1-based positions on every tick, so numbers catch up after adds,
    ''' removals, duplicates, drags and loads without those handlers doing it.
    ''' </summary>
    Private Sub timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer1.Tick
        Dim ordID As Integer = 0
        For ordID = 0 To dtClockWheel.Rows.Count - 1
            dtClockWheel.Rows(ordID).Cells(0).Value = ordID + 1
        Next
    End Sub

    ''' <summary>
    ''' Writes the form's current choices into grid row rowID, or into a new last row when rowID is
    ''' -1. Which block runs depends on the checked radio button. Each block sets both the visible
    ''' text columns and the hidden id columns that SaveRotation reads, plus column 12.
    ''' </summary>
    Private Sub UpdateRotationRow(ByVal rowID As Integer)
        If rowID = -1 Then
            dtClockWheel.Rows.Add()
            rowID = dtClockWheel.Rows.Count - 1
            ' Column 5 gets a placeholder here, which each block below overwrites.
            dtClockWheel.Rows(rowID).Cells(5).Value = False
            ' A new row repeats by default only when the selected category has id 1, whatever slot
            ' type is checked; the event and query blocks then reset repeat to False. An edited
            ' row keeps its repeat value in the category and request blocks, which never set
            ' column 6.
            If DirectCast(cbCategory.SelectedItem, garraVan.Utils.TableData).TableID = 1 Then
                dtClockWheel.Rows(rowID).Cells(6).Value = True
            Else
                dtClockWheel.Rows(rowID).Cells(6).Value = False
            End If
        End If

        If rdCategory.Checked = True Then
            dtClockWheel.Rows(rowID).Cells(1).Value = DirectCast(cbCategory.SelectedItem, garraVan.Utils.TableData).TableName
            dtClockWheel.Rows(rowID).Cells(7).Value = DirectCast(cbCategory.SelectedItem, garraVan.Utils.TableData).TableID
            dtClockWheel.Rows(rowID).Cells(2).Value = DirectCast(cbSubcategory.SelectedItem, garraVan.Utils.TableData).TableName
            dtClockWheel.Rows(rowID).Cells(8).Value = DirectCast(cbSubcategory.SelectedItem, garraVan.Utils.TableData).TableID
            dtClockWheel.Rows(rowID).Cells(3).Value = DirectCast(cbGenre.SelectedItem, garraVan.Utils.TableData).TableName
            dtClockWheel.Rows(rowID).Cells(9).Value = DirectCast(cbGenre.SelectedItem, garraVan.Utils.TableData).TableID
            ' Column 4 holds the selected text and column 10 its index; for example, the third
            ' entry stores 2.
            dtClockWheel.Rows(rowID).Cells(4).Value = cbSelType.SelectedItem
            dtClockWheel.Rows(rowID).Cells(10).Value = cbSelType.SelectedIndex
            dtClockWheel.Rows(rowID).Cells(5).Value = cbSweeper.SelectedItem
            dtClockWheel.Rows(rowID).Cells(11).Value = cbSweeper.SelectedIndex
            dtClockWheel.Rows(rowID).Cells(12).Value = ""
            '-----------------------------------------
            cbCategory.SelectedIndex = 0
            ' The preceding category reset fires cbCategory_SelectedIndexChanged and refills
            ' cbSubcategory, so these guards check the refreshed lists.
            If cbSubcategory.Items.Count > 0 Then cbSubcategory.SelectedIndex = 0
            If cbGenre.Items.Count > 0 Then cbGenre.SelectedIndex = 0
            cbSelType.SelectedIndex = 0
        End If

        ' Request slots keep only the sweeper choice. The -100 in the id columns lets
        ' LoadRotationID and SelectRow recognise the row.
        If rdRequest.Checked = True Then
            dtClockWheel.Rows(rowID).Cells(1).Value = "REQUEST"
            dtClockWheel.Rows(rowID).Cells(7).Value = -100
            dtClockWheel.Rows(rowID).Cells(2).Value = "-"
            dtClockWheel.Rows(rowID).Cells(8).Value = -100
            dtClockWheel.Rows(rowID).Cells(3).Value = "-"
            dtClockWheel.Rows(rowID).Cells(9).Value = -100
            dtClockWheel.Rows(rowID).Cells(4).Value = "-"
            dtClockWheel.Rows(rowID).Cells(10).Value = 0
            dtClockWheel.Rows(rowID).Cells(5).Value = cbSweeper.SelectedItem
            dtClockWheel.Rows(rowID).Cells(11).Value = cbSweeper.SelectedIndex
            dtClockWheel.Rows(rowID).Cells(12).Value = ""
        End If

        ' The chosen event's id goes into column 8, which is saved as `subID`. Column 5 is emptied
        ' and the sweeper index is forced to 0.
        If rdEvent.Checked = True Then
            '------------------------
            ' setup Datagrid
            '------------------------
            dtClockWheel.Rows(rowID).Cells(1).Value = "EVENT"
            dtClockWheel.Rows(rowID).Cells(7).Value = -10
            dtClockWheel.Rows(rowID).Cells(2).Value = DirectCast(cbEvents.SelectedItem, garraVan.Utils.TableData).TableName
            dtClockWheel.Rows(rowID).Cells(8).Value = DirectCast(cbEvents.SelectedItem, garraVan.Utils.TableData).TableID
            dtClockWheel.Rows(rowID).Cells(3).Value = "-"
            dtClockWheel.Rows(rowID).Cells(9).Value = -10
            dtClockWheel.Rows(rowID).Cells(4).Value = "-"
            dtClockWheel.Rows(rowID).Cells(10).Value = 0
            dtClockWheel.Rows(rowID).Cells(5).Value = ""
            dtClockWheel.Rows(rowID).Cells(11).Value = 0
            dtClockWheel.Rows(rowID).Cells(6).Value = False
            dtClockWheel.Rows(rowID).Cells(12).Value = ""
        End If

        'track from query
        If rdTrackFromQuery.Checked = True Then
            ' Column 12 takes sQuery as it was last set by SetQuery or SelectRow.
            dtClockWheel.Rows(rowID).Cells(1).Value = "QUERY"
            dtClockWheel.Rows(rowID).Cells(7).Value = -50
            dtClockWheel.Rows(rowID).Cells(2).Value = "-"
            dtClockWheel.Rows(rowID).Cells(8).Value = -50
            dtClockWheel.Rows(rowID).Cells(3).Value = "-"
            dtClockWheel.Rows(rowID).Cells(9).Value = -50
            dtClockWheel.Rows(rowID).Cells(4).Value = "-"
            dtClockWheel.Rows(rowID).Cells(10).Value = 0
            dtClockWheel.Rows(rowID).Cells(5).Value = "-"
            dtClockWheel.Rows(rowID).Cells(11).Value = 0
            dtClockWheel.Rows(rowID).Cells(6).Value = False
            If String.IsNullOrEmpty(sQuery) Then
                dtClockWheel.Rows(rowID).Cells(12).Value = ""
            Else
                dtClockWheel.Rows(rowID).Cells(12).Value = sQuery
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads grid row rowEdit back into the editing controls and switches to edit mode: Save is
    ''' enabled, and Add and Remove are disabled until butSave_Click writes the row back. Does
    ''' nothing when no row is selected. The ByRef parameter hides the field of the same name.
    ''' </summary>
    Private Sub SelectRow(ByRef rowEdit As Integer)
        'populate fields
        If dtClockWheel.SelectedRows.Count > 0 Then
            butSave.Enabled = True
            butAdd.Enabled = False
            butRemove.Enabled = False
            'get selected row contents
            Dim i As Integer
            ' Checking rdCategory and selecting the category fire their change handlers, so the
            ' subcategory list is rebuilt for this category before it is searched.
            If CInt(dtClockWheel.Rows(rowEdit).Cells(7).Value.ToString) > 0 Then
                rdCategory.Checked = True
                For i = 0 To cbCategory.Items.Count - 1
                    If DirectCast(cbCategory.Items(i), garraVan.Utils.TableData).TableID = CInt(dtClockWheel.Rows(rowEdit).Cells(7).Value) Then
                        cbCategory.SelectedIndex = i
                        Exit For
                    End If
                Next
                For i = 0 To cbSubcategory.Items.Count - 1
                    If DirectCast(cbSubcategory.Items(i), garraVan.Utils.TableData).TableID = CInt(dtClockWheel.Rows(rowEdit).Cells(8).Value) Then
                        cbSubcategory.SelectedIndex = i
                        Exit For
                    End If
                Next
                For i = 0 To cbGenre.Items.Count - 1
                    If DirectCast(cbGenre.Items(i), garraVan.Utils.TableData).TableID = CInt(dtClockWheel.Rows(rowEdit).Cells(9).Value) Then
                        cbGenre.SelectedIndex = i
                        Exit For
                    End If
                Next
                ' Selection type and sweeper are restored straight from their stored indexes.
                cbSelType.SelectedIndex = CInt(dtClockWheel.Rows(rowEdit).Cells(10).Value)
            Else
                Select Case CInt(dtClockWheel.Rows(rowEdit).Cells(7).Value.ToString)
                    Case -100   ' request
                        rdRequest.Checked = True
                    Case -10    ' event
                        rdEvent.Checked = True
                    Case -50    ' track from query
                        rdTrackFromQuery.Checked = True
                        ' The row's query is copied into sQuery before the query dialog opens
                        ' modally for this row.
                        sQuery = dtClockWheel.Rows(rowEdit).Cells(12).Value.ToString
                        Dim fQuery As New FormQuery(Me, rowEdit)
                        fQuery.ShowDialog()
                End Select
            End If
            'sweeper
            cbSweeper.SelectedIndex = CInt(dtClockWheel.Rows(rowEdit).Cells(11).Value)
        End If 'end selected rows
    End Sub

    ''' <summary>
    ''' Edits the first selected row rather than the clicked cell's row. The index is kept in
    ''' rowEdit for butSave_Click.
    ''' </summary>
    Private Sub DTClockWheelCellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dtClockWheel.CellDoubleClick
        If dtClockWheel.SelectedRows.Count > 0 Then
            rowEdit = dtClockWheel.SelectedRows(0).Index   ' single selection
            SelectRow(rowEdit)
        End If
    End Sub

    ''' <summary>
    ''' Writes the controls back into rowEdit and leaves edit mode. If rowEdit is still -1, the call
    ''' appends a row as Add does.
    ''' </summary>
    Private Sub butSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butSave.Click
        butSave.Enabled = False
        butAdd.Enabled = True
        butRemove.Enabled = True
        UpdateRotationRow(rowEdit)
    End Sub

    Private Sub butAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAdd.Click
        ' Appends a slot built from the current controls. Nothing reaches the database until
        ' SaveRotation runs.
        UpdateRotationRow(-1)
    End Sub

    Private Sub butRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butRemove.Click
        ' Changes only the grid; the stored rotation changes on the next save.
        If dtClockWheel.SelectedRows.Count > 0 Then
            dtClockWheel.Rows.RemoveAt(dtClockWheel.SelectedRows(0).Index)
        End If
    End Sub
#End Region

#Region "Load rotations"
    Private Sub cbRotations_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbRotations.SelectedIndexChanged
        ' Skips loading until cbCategory has items, because LoadRotationID maps category ids
        ' through that list. Each selection, including those made by PopulateRotations, reloads
        ' the grid and discards unsaved edits.
        If cbCategory.Items.Count > 0 Then
            LoadRotationID(DirectCast(cbRotations.SelectedItem, garraVan.Utils.TableData).TableID)
        End If
    End Sub
#End Region

#Region "Button enables"
    Private Sub rdRequest_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdRequest.CheckedChanged
        ' Request slots take only a sweeper choice.
        If rdRequest.Checked = True Then
            cbCategory.Enabled = False
            cbSubcategory.Enabled = False
            cbGenre.Enabled = False
            cbSelType.Enabled = False
            cbEvents.Enabled = False
            cbSweeper.Enabled = True
        End If
    End Sub

    Private Sub rdCategory_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdCategory.CheckedChanged
        ' Category slots use every list except cbEvents.
        If rdCategory.Checked = True Then
            cbCategory.Enabled = True
            cbSubcategory.Enabled = True
            cbGenre.Enabled = True
            cbSelType.Enabled = True
            cbEvents.Enabled = False
            cbSweeper.Enabled = True
        End If
    End Sub

    Private Sub rdEvent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdEvent.CheckedChanged
        ' Event slots take only an event; the sweeper stays disabled and is saved as 0.
        If rdEvent.Checked = True Then
            cbEvents.Enabled = True
            cbCategory.Enabled = False
            cbSubcategory.Enabled = False
            cbGenre.Enabled = False
            cbSweeper.Enabled = False
            cbSelType.Enabled = False
        End If
    End Sub

    Private Sub rdTrackFromQuery_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdTrackFromQuery.CheckedChanged
        ' Query slots take a sweeper, and their query text comes from sQuery.
        If rdTrackFromQuery.Checked = True Then
            cbCategory.Enabled = False
            cbSubcategory.Enabled = False
            cbGenre.Enabled = False
            cbSelType.Enabled = False
            cbEvents.Enabled = False
            cbSweeper.Enabled = True
        End If
    End Sub
#End Region

#Region "Form buttons"
    ''' <summary>
    ''' Clears only the grid. Saving afterwards replaces the selected rotation's stored slots with
    ''' none.
    ''' </summary>
    Private Sub butNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butNew.Click
        'empty datagrid
        dtClockWheel.Rows.Clear()
    End Sub

    Private Sub butSaveRotationName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSaveRotationName.Click
        ' Opens the rotation-name dialog modally and passes this form to it.
        Dim fr As New FormRotationSave(Me)
        fr.ShowDialog()
    End Sub

    ''' <summary>
    ''' Saves the grid into the selected rotation. SaveRotation reselects the same id, so the id
    ''' read again afterwards is the one just saved; MainForm.LoadRotation is set to it before the
    ''' form closes.
    ''' </summary>
    Private Sub bSaveRotation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSaveRotation.Click
        'save current?
        SaveRotation(DirectCast(cbRotations.SelectedItem, garraVan.Utils.TableData).TableID)
        'make sure it will be loaded when the main form load's itself
        My.Forms.MainForm.LoadRotation = DirectCast(cbRotations.SelectedItem, garraVan.Utils.TableData).TableID
        Me.Close()
    End Sub

    Private Sub bCancelRotation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancelRotation.Click
        'exit
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies each cell value of the selected row into its clone and inserts the copy at the
    ''' selected index, above the original. For example, duplicating row 2 puts the copy at 2 and
    ''' moves the original to 3.
    ''' </summary>
    Private Sub butDuplicate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDuplicate.Click
        If dtClockWheel.SelectedRows.Count > 0 Then
            Dim rowCopy As New DataGridViewRow
            rowCopy = DirectCast(dtClockWheel.Rows(dtClockWheel.SelectedRows(0).Index).Clone, DataGridViewRow)
            For i As Integer = 0 To rowCopy.Cells.Count - 1
                rowCopy.Cells(i).Value = dtClockWheel.SelectedRows(0).Cells(i).Value
            Next
            dtClockWheel.Rows.Insert(dtClockWheel.SelectedRows(0).Index, rowCopy)
        End If
    End Sub
#End Region

End Class
