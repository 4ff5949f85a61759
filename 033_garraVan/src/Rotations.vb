''' <summary>
''' Loads a saved rotation into the shared Vars state. RotationData holds one step: category,
''' subcategory, genre, selection type, sweeper, repeat flag and a free data string. LoadRotationID
''' reads the rotation's name and its steps, ordered by `ord`, replaces Vars.RotationItems with them
''' and stores the ID in settings.
''' </summary>
Public Class Rotations
    Public Class RotationData
        Public CategoryID As Integer
        Public SubcategoryID As Integer
        Public GenreID As Integer
        Public SelectionType As Integer
        Public Sweeper As Integer
        Public RepeatRules As Boolean
        Public RotationData As String
        Sub New(ByVal newCategoryID As Integer, ByVal newSubcategoryID As Integer, ByVal newGenreID As Integer, ByVal newSelectionType As Integer, ByVal newSweeper As Integer, ByVal newRepeatRules As Boolean)
            CategoryID = newCategoryID
            SubcategoryID = newSubcategoryID
            GenreID = newGenreID
            SelectionType = newSelectionType
            Sweeper = newSweeper
            RepeatRules = newRepeatRules
        End Sub
        Public Overrides Function ToString() As String
            ' Returns only the subcategory number as text, for example 12 becomes "12".
            Return CStr(SubcategoryID)
        End Function
    End Class

    ''' <summary>
    ''' Returns True only when at least one step was loaded. RotationItems is cleared even when none
    ''' are found, and RotationName keeps its previous value when the rotation row is missing.
    ''' </summary>
    Public Shared Function LoadRotationID(ByVal rotID As Integer) As Boolean
        Dim MysqlConn As New MysqlClass
        Dim DS As New DataSet
        Dim recordCount As Integer = 0

        Dim sSQL As String = "SELECT `name` FROM `rotations` WHERE `ID`=" & rotID & " LIMIT 1;"
        recordCount = MysqlConn.MysqlQuery(sSQL, DS)
        If recordCount > 0 Then
            Vars.RotationName = DS.Tables(0).Rows(0)("name").ToString
        End If
        sSQL = Nothing

        Vars.RotationItems.Clear()

        Dim bRes As Boolean = False
        ' Removes the rows from the name query before DS is reused for the step query.
        DS.Clear()
        sSQL = "SELECT `catID`, `subID`, `genID`, `selType`, `sweeper`, `repeatRule`, `data` FROM `rotations_list` WHERE `pID`=" & rotID & " ORDER BY `ord` ASC;"
        recordCount = MysqlConn.MysqlQuery(sSQL, DS)
        If recordCount > 0 Then
            For i As Integer = 0 To recordCount - 1
                ' CBool accepts "True" or "False" as well as numeric text, and any nonzero number
                ' becomes True.
                Vars.RotationItems.Add(New RotationData(CInt(DS.Tables(0).Rows(i)("catID").ToString), CInt(DS.Tables(0).Rows(i)("subID").ToString), CInt(DS.Tables(0).Rows(i)("genID").ToString), CInt(DS.Tables(0).Rows(i)("selType").ToString), CInt(DS.Tables(0).Rows(i)("sweeper").ToString), CBool(DS.Tables(0).Rows(i)("repeatRule").ToString)))
                ' The data column is set after construction because the constructor does not take
                ' it.
                Vars.RotationItems(Vars.RotationItems.Count - 1).RotationData = DS.Tables(0).Rows(i)("data").ToString
                bRes = True
            Next
            ' The rotation ID is saved as current only when it has steps.
            Settings.Item("settings_general", "RotationID", "") = rotID.ToString
        End If

        DS.Dispose()
        MysqlConn = Nothing
        sSQL = Nothing
        recordCount = 0

        Return bRes
    End Function

End Class
