Imports garraVan
''' <summary>
''' Maintains categories, subcategories and genres. Every call that passes its argument check makes
''' plugins with NotifyOnUIChange reload categories, whether or not the write changed anything.
''' </summary>
Public Class MyDatabase
#Region "Category"
    ''' <summary>
    ''' Add new category
    ''' </summary>
    ''' <param name="catName">Category Name</param>
    ''' <param name="catID">Category ID for editing, or 0 for insert new it</param>
    ''' <returns>True for success</returns>
    Friend Shared Function AddCategory(ByVal catName As String, Optional ByVal catID As Integer = 0) As Boolean
        If String.IsNullOrEmpty(catName) = True Then Return False
        Dim myDB As New MysqlClass()
        Dim strSQL As String = Nothing
        ' catID 0 inserts a new category; any other value renames that ID.
        If catID = 0 Then
            strSQL = "INSERT INTO `category` (`name`) VALUES ('" & Utils.QueryFix(catName) & "');"
        Else
            strSQL = "UPDATE `category` SET `name` = '" & Utils.QueryFix(catName) & "' WHERE `ID`=" & catID & ";"
        End If
        myDB.SQLInsert(strSQL)
        myDB = Nothing
        If MainForm.Plugins Is Nothing = False Then
            Dim p As IPlugin
            For Each p In MainForm.PluginList
                If p.NotifyOnUIChange = True Then p.ReloadCategories()
            Next
        End If
        Return True
    End Function

    ''' <summary>
    ''' Delete category
    ''' </summary>
    ''' <param name="catID">ID of category</param>
    ''' <returns>True if success</returns>
    Friend Shared Function DeleteCategory(ByVal catID As Integer) As Boolean
        Dim success As Boolean = False
        If catID <= 0 Then Return False
        Dim myDB As New MysqlClass()
        Dim myDs As New DataSet()
        ' A category is kept while any subcategory names it as parent. Only existence matters, so
        ' one row is enough.
        Dim strSQL As String = "SELECT `ID` FROM `subcategory` WHERE `parentid` = " & catID & " LIMIT 1;"
        Dim qExec As Integer = myDB.MysqlQuery(strSQL, myDs)
        If qExec > 0 Then
            'this category have subcategories, do not delete it
            success = False
        Else
            strSQL = "DELETE FROM `category` WHERE `ID`=" & catID & ";"
            myDB.SQLInsert(strSQL)
            success = True
        End If
        strSQL = Nothing
        myDB = Nothing
        myDs.Dispose()
        ' Plugins are told to reload even when the deletion was refused.
        If MainForm.Plugins Is Nothing = False Then
            Dim p As IPlugin
            For Each p In MainForm.PluginList
                If p.NotifyOnUIChange = True Then p.ReloadCategories()
            Next
        End If
        Return success
    End Function
#End Region

#Region "Subcategory"
    ''' <summary>
    ''' Add new subcategory
    ''' </summary>
    ''' <param name="subName">Subcategory name</param>
    ''' <param name="parentID">ID of parent category</param>
    ''' <param name="subID">Subcategory ID for editing, or 0 for insert new one</param>
    ''' <returns>True if success</returns>
    Friend Shared Function AddSubcategory(ByVal subName As String, ByVal parentID As Integer, Optional ByVal subID As Integer = 0) As Boolean
        If String.IsNullOrEmpty(subName) = True Then Return False
        Dim myDB As New MysqlClass()
        Dim strSQL As String = Nothing
        ' When editing, only the name changes; parentID is not applied.
        If subID = 0 Then
            strSQL = "INSERT INTO `subcategory` (`parentid`, `name`) VALUES ('" & parentID & "', '" & Utils.QueryFix(subName) & "');"
        Else
            'update subcategory
            strSQL = "UPDATE `subcategory` SET `name` = '" & Utils.QueryFix(subName) & "' WHERE `ID`='" & subID & "';"
        End If
        myDB.SQLInsert(strSQL)
        myDB = Nothing
        If MainForm.Plugins Is Nothing = False Then
            Dim p As IPlugin
            For Each p In MainForm.PluginList
                If p.NotifyOnUIChange = True Then p.ReloadCategories()
            Next
        End If
        Return True
    End Function

    ''' <summary>
    ''' Delete subcategory
    ''' </summary>
    ''' <param name="subID">Subcategory ID</param>
    ''' <returns>True if success</returns>
    Friend Shared Function DeleteSubcategory(ByVal subID As Integer) As Boolean
        If subID <= 0 Then Return False
        Dim success As Boolean
        Dim myDB As New MysqlClass()
        Dim myDs As New DataSet()
        ' A subcategory is kept while any song still references it. One row is enough to refuse.
        Dim strSQL As String = "SELECT `ID` FROM `songs` WHERE `id_subcat`='" & subID & "' LIMIT 1;"
        Dim qExec As Integer = myDB.MysqlQuery(strSQL, myDs)
        If qExec > 0 Then
            'there is at least one track in this subcategory, disable deletion
            success = False
        Else
            'safe to delete subcategory
            strSQL = "DELETE FROM `subcategory` WHERE `ID`='" & subID & "';"
            myDB.SQLInsert(strSQL)
            success = True
        End If
        strSQL = Nothing
        myDB = Nothing
        myDs.Dispose()
        If MainForm.Plugins Is Nothing = False Then
            Dim p As IPlugin
            For Each p In MainForm.PluginList
                If p.NotifyOnUIChange = True Then p.ReloadCategories()
            Next
        End If
        Return success
    End Function
#End Region

#Region "Genre"
    ''' <summary>
    ''' Add new genre
    ''' </summary>
    ''' <param name="genreName">Genre name</param>
    ''' <param name="genreID">ID for editing, or 0 for insert new one</param>
    ''' <returns>True if success</returns>
    Friend Shared Function AddGenre(ByVal genreName As String, Optional ByVal genreID As Integer = 0) As Boolean
        If String.IsNullOrEmpty(genreName) = True Then Return False
        Dim myDB As New MysqlClass()
        Dim strSQL As String = Nothing
        ' genreID 0 inserts a new genre; any other value renames that ID.
        If genreID = 0 Then
            strSQL = "INSERT INTO genre (name) VALUES ('" & Utils.QueryFix(genreName) & "');"
        Else
            strSQL = "UPDATE genre SET `name` = '" & Utils.QueryFix(genreName) & "' WHERE `ID`= " & genreID & ";"
        End If
        myDB.SQLInsert(strSQL)
        myDB = Nothing
        If MainForm.Plugins Is Nothing = False Then
            Dim p As IPlugin
            For Each p In MainForm.PluginList
                If p.NotifyOnUIChange = True Then p.ReloadCategories()
            Next
        End If
        Return True
    End Function

    ''' <summary>
    ''' Delete genre
    ''' </summary>
    ''' <param name="genreID">Genre ID</param>
    ''' <returns>True if success</returns>
    Friend Shared Function DeleteGenre(ByVal genreID As Integer) As Boolean
        ' Unlike subcategories, there is no check for songs still using the genre.
        If genreID <= 0 Then Return False
        Dim myDB As New MysqlClass()
        Dim strSQL As String = "DELETE FROM `genre` WHERE `ID` = " & genreID & ";"
        myDB.SQLInsert(strSQL)
        myDB = Nothing
        ' Genre changes also trigger ReloadCategories on plugins.
        If MainForm.Plugins Is Nothing = False Then
            Dim p As IPlugin
            For Each p In MainForm.PluginList
                If p.NotifyOnUIChange = True Then p.ReloadCategories()
            Next
        End If
        Return True
    End Function
#End Region

End Class
