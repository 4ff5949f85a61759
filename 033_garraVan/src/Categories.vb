' Fills WinForms combo boxes with category, subcategory, genre and track-type choices, and finds
' or creates genre IDs by name. Each Populate method clears its box and, when WithAny is set,
' first adds a localized "any" entry with value 0. It then adds database rows as Utils.TableData
' value/text pairs and selects the first item. PopulateCatList adds negative pseudo-category
' values that PopulateSubCatList switches on, so the selected category's value is meant to be
' passed to PopulateSubCatList. Every query uses a fresh MysqlClass and DataSet, and the DataSet
' is disposed afterwards.
Imports System.Windows.Forms

Public Class Categories
    ''' <summary>
    ''' With WithAny set, five fixed entries come before the database rows, which are ordered by ID.
    ''' With WithAny off and no rows, the box holds a single placeholder item with value 0.
    ''' </summary>
    Public Shared Sub PopulateCatList(ByRef catCombo As ComboBox, ByVal WithAny As Boolean)
        catCombo.Items.Clear()
        If WithAny = True Then
            catCombo.Items.Add(New Utils.TableData(0, Lang.GetString("General.xml", "AnyCategory", "")))
            ' The negative values -6, -5, -4 and -1 are the keys PopulateSubCatList tests for, so
            ' a change here needs the same change there.
            catCombo.Items.Add(New Utils.TableData(-6, "[Artists]"))
            catCombo.Items.Add(New Utils.TableData(-5, "[Albums]"))
            catCombo.Items.Add(New Utils.TableData(-4, "[Years]"))
            catCombo.Items.Add(New Utils.TableData(-1, "[Uncategorized]"))
        End If
        Dim MysqlConn As New MysqlClass
        Dim DS As New DataSet
        Dim sSQL As String = "SELECT `ID`, `name` FROM `category` ORDER BY `ID` ASC"
        ' The number returned by MysqlQuery is used as the row count, and the loop reads exactly
        ' that many rows of Tables(0).
        Dim recordCount As Integer = MysqlConn.MysqlQuery(sSQL, DS)
        If recordCount > 0 Then
            For i As Integer = 0 To recordCount - 1
                catCombo.Items.Add(New Utils.TableData(CInt(DS.Tables(0).Rows(i)("ID")), CStr(DS.Tables(0).Rows(i)("name"))))
            Next
        Else
            If WithAny = False Then
                catCombo.Items.Add(New Utils.TableData(0, "No Category found!"))
            End If
        End If
        sSQL = Nothing
        MysqlConn = Nothing
        DS.Dispose()
        If catCombo.Items.Count > 0 Then
            catCombo.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' catID -1 gives a single "Uncategorized" item and runs no query. catID -6, -5 or -4 lists the
    ''' distinct non-empty artist, album or year values of enabled songs. Any other catID lists the
    ''' subcategories whose parentid equals catID, sorted by name.
    ''' </summary>
    Public Shared Sub PopulateSubCatList(ByVal catID As Integer, ByRef subCatCombo As ComboBox, ByVal WithAny As Boolean)
        subCatCombo.Items.Clear()
        Dim recordCount As Integer = 0
        If WithAny = True Then
            subCatCombo.Items.Add(New Utils.TableData(0, Lang.GetString("General.xml", "AnySubcategory", "")))
        End If
        ' This branch is taken before any query, so the Select Case below never sees -1.
        If catID = -1 Then
            subCatCombo.Items.Add(New Utils.TableData(-1, "Uncategorized"))
        Else
            Dim MysqlConn As New MysqlClass
            Dim sSQL As String = ""
            Dim DS As New DataSet
            Select Case catID
                Case -6
                    sSQL = "SELECT `artist` FROM `songs` WHERE `enabled`=1 AND `artist` <> '' GROUP BY `artist` ORDER by `artist` ASC;"
                Case -5
                    sSQL = "SELECT `album` FROM `songs` WHERE `enabled`=1 AND `album` <> '' GROUP BY `album` ORDER by `album` ASC;"
                Case -4
                    sSQL = "SELECT `year` FROM `songs` WHERE `enabled`=1 AND `year` <> '' GROUP BY `year` ORDER by `year` ASC;"
                Case Else
                    ' For example, catID 3 queries WHERE `parentid` = 3. The "any" value 0 queries
                    ' parentid 0.
                    sSQL = "SELECT `ID`, `name` FROM `subcategory` WHERE `parentid` = " & catID & " ORDER BY `name` ASC"
            End Select
            recordCount = MysqlConn.MysqlQuery(sSQL, DS)
            If recordCount > 0 Then
                Select Case catID
                    Case -6
                        For i As Integer = 0 To recordCount - 1
                            ' Every artist item carries the same value -6, so only the item text
                            ' tells one artist from another; the same holds for -5 albums and -4
                            ' years.
                            subCatCombo.Items.Add(New Utils.TableData(-6, CStr(DS.Tables(0).Rows(i)("artist"))))
                        Next
                    Case -5
                        For i As Integer = 0 To recordCount - 1
                            subCatCombo.Items.Add(New Utils.TableData(-5, CStr(DS.Tables(0).Rows(i)("album"))))
                        Next
                    Case -4
                        For i As Integer = 0 To recordCount - 1
                            subCatCombo.Items.Add(New Utils.TableData(-4, CStr(DS.Tables(0).Rows(i)("year"))))
                        Next
                    Case -1
                        'nothing here
                    Case Else
                        For i As Integer = 0 To recordCount - 1
                            subCatCombo.Items.Add(New Utils.TableData(CInt(DS.Tables(0).Rows(i)("ID")), CStr(DS.Tables(0).Rows(i)("name"))))
                        Next
                End Select
            Else
                ' With WithAny set, an empty result leaves only the "any" entry.
                If WithAny = False Then
                    subCatCombo.Items.Add(New Utils.TableData(0, "No Subcategory found!"))
                End If
            End If
            sSQL = Nothing
            MysqlConn = Nothing
            DS.Dispose()
            recordCount = 0
        End If
        If subCatCombo.Items.Count > 0 Then
            subCatCombo.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Genres are sorted by name, while PopulateCatList sorts categories by ID.
    ''' </summary>
    Public Shared Sub PopulateGenreList(ByRef genreCombo As ComboBox, ByVal WithAny As Boolean)
        genreCombo.Items.Clear()
        If WithAny = True Then
            genreCombo.Items.Add(New Utils.TableData(0, Lang.GetString("General.xml", "AnyGenre", "")))
        End If
        Dim MysqlConn As New MysqlClass
        Dim sSQL As String = "SELECT `ID`, `name` FROM `genre` ORDER BY `name` ASC"
        Dim DS As New DataSet
        Dim recordCount As Integer = MysqlConn.MysqlQuery(sSQL, DS)
        If recordCount > 0 Then
            For i As Integer = 0 To recordCount - 1
                genreCombo.Items.Add(New Utils.TableData(CInt(DS.Tables(0).Rows(i)("ID")), CStr(DS.Tables(0).Rows(i)("name"))))
            Next
        Else
            If WithAny = False Then
                genreCombo.Items.Add(New Utils.TableData(0, "No Genre found!"))
            End If
        End If
        sSQL = Nothing
        MysqlConn = Nothing
        DS.Dispose()
        recordCount = 0
        If genreCombo.Items.Count > 0 Then
            genreCombo.SelectedIndex = 0
        End If
    End Sub

    Public Shared Sub PopulateTrackTypeList(ByRef typeCombobox As ComboBox, Optional ByVal WithAny As Boolean = False)
        typeCombobox.Items.Clear()
        If WithAny Then
            typeCombobox.Items.Add(New Utils.TableData(0, Lang.GetString("General.xml", "AnyTrackType", "")))
        End If
        ' Each loop index is passed to GetName as an enum value, so items follow numeric order and
        ' every member is listed only when the values run from 0 to count−1.
        For i As Integer = 0 To [Enum].GetValues(GetType(Tracks.TrackTypes)).Length - 1
            Dim t As String = [Enum].GetName(GetType(Tracks.TrackTypes), i)
            Dim r As String = Lang.GetString("TrackTypes.xml", t, "")
            ' If TrackTypes.xml has no text for a name, the raw enum name is shown instead.
            If String.IsNullOrEmpty(r) Then
                ' Items here are plain strings, not TableData, so the selected index is the only
                ' link back to the enum value.
                typeCombobox.Items.Add(t)
            Else
                ' This looks up the same key a second time, so the added text equals r.
                typeCombobox.Items.Add(Lang.GetString("TrackTypes.xml", [Enum].GetName(GetType(Tracks.TrackTypes), i), ""))
            End If
            t = Nothing
            r = Nothing
        Next
        If typeCombobox.Items.Count > 0 Then
            typeCombobox.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Returns the ID of the genre whose name matches GenreTitle, inserting the genre first if it
    ''' is missing. Returns 0 for an empty or Nothing title, or when the follow-up select still
    ''' finds no row.
    ''' </summary>
    Public Shared Function AutoGenre(ByVal GenreTitle As String) As Integer
        Dim ret As Integer = 0
        If String.IsNullOrEmpty(GenreTitle) = False Then

            Dim MysqlConn As New MysqlClass
            ' The same QueryFix form of the title is used in the select, the insert and the
            ' re-select, so the stored name matches the one looked up again.
            Dim sSQL As String = "SELECT `ID` FROM `genre` WHERE `name` ='" & Utils.QueryFix(GenreTitle) & "' LIMIT 1;"
            Dim DS As New DataSet
            Dim recordCount As Integer = MysqlConn.MysqlQuery(sSQL, DS)

            If recordCount > 0 Then
                ret = CInt(DS.Tables(0).Rows(0)("ID").ToString)
            Else
                sSQL = "INSERT INTO `genre` SET `name` ='" & Utils.QueryFix(GenreTitle) & "';"
                MysqlConn.SQLInsert(sSQL)
                ' The ID is read back with a second select because the result of SQLInsert is not
                ' used.
                sSQL = "SELECT `ID` FROM `genre` WHERE `name` ='" & Utils.QueryFix(GenreTitle) & "' LIMIT 1;"
                recordCount = MysqlConn.MysqlQuery(sSQL, DS)
                If recordCount > 0 Then
                    ret = CInt(DS.Tables(0).Rows(0)("ID").ToString)
                End If
            End If

            DS.Dispose()
            MysqlConn = Nothing
            sSQL = Nothing
            recordCount = 0
        End If
        Return ret
    End Function

End Class
