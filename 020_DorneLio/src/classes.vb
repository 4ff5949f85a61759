' Holds the nested data-holder types passed around the player (playlist entries, events, rotation
' rows, sweepers, id/name pairs) together with shared helpers. Database helpers build SQL text,
' escaping user strings through QueryPrevent, and run it through a fresh MysqlClass each time:
' SELECTs through MysqlQuery, everything else through SQLInsert. Other helpers parse cue and
' event-time strings, page search results using Vars.SearchResult, walk folders, launch processes
' and write size-capped log files. LogMe is the common error sink for the process launchers and
' for ClassAutodj.
Imports System.IO
Imports grpfrm

Public Class Classes

    Public Class PlaylistData
        Public ID As Integer
        Public Path As String
        Public Artist As String
        Public Title As String
        Public Duration As Double
        Public cueStart As Double
        Public cueIntro As Double
        Public cueLoopIn As Double
        Public cueLoopOut As Double
        Public cueOutro As Double
        Public cueEnd As Double
        Public WithSweeper As Boolean
        Public TrackType As Integer
        Public FadeType As Integer
        Public Sweepers As String

        Sub New(ByVal newID As Integer, ByVal newPath As String, ByVal newArtist As String, ByVal newTitle As String, ByVal newDuration As Double, ByVal newStart As Double, ByVal newIntro As Double, ByVal newLoopIn As Double, ByVal newLoopOut As Double, ByVal newOutro As Double, ByVal newEnd As Double, ByVal newWithSweeper As Boolean, ByVal newTrackType As Integer, ByVal newFadeType As Integer, ByVal newSweepers As String)
            ID = newID
            Path = newPath
            Artist = newArtist
            Title = newTitle
            Duration = newDuration
            cueStart = newStart
            cueIntro = newIntro
            cueLoopIn = newLoopIn
            cueLoopOut = newLoopOut
            cueOutro = newOutro
            cueEnd = newEnd
            WithSweeper = newWithSweeper
            TrackType = newTrackType
            FadeType = newFadeType
            Sweepers = newSweepers
        End Sub

        ''' <summary>
        ''' Lists that display a PlaylistData show its numeric ID, converted implicitly to text.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return ID
        End Function
    End Class

    Public Class EventsData
        Public EvID As Integer
        Public EvName As String
        Public EvType As Integer
        Public EvTime As String
        Public EvDate As String
        Public EvDay As String
        Public EvHours As String
        Public ActionData As String
        Public EvEnabled As Boolean

        Sub New(ByVal newID As Integer, ByVal newName As String, ByVal newType As Integer, ByVal newTime As String, ByVal newDate As String, ByVal newDay As String, ByVal newHours As String, ByVal newActionData As String, ByVal newEnabled As Boolean)
            EvID = newID
            EvName = newName
            EvType = newType
            EvTime = newTime
            EvDate = newDate
            EvDay = newDay
            EvHours = newHours
            ActionData = newActionData
            EvEnabled = newEnabled
        End Sub

        Public Overrides Function ToString() As String
            Return EvID
        End Function
    End Class

    ''' <summary>
    ''' Keeps the grid combo cells for one rotation row. ToString yields rowNumber.
    ''' </summary>
    Public Class RotationDataXXX
        Public rowNumber As Integer
        Public rowCategory As System.Windows.Forms.DataGridViewComboBoxCell
        Public rowGenre As System.Windows.Forms.DataGridViewComboBoxCell
        Public rowSelectionType As System.Windows.Forms.DataGridViewComboBoxCell
        Public rowSweeper As Boolean

        Sub New(ByVal newNumber As Integer, ByVal newCategory As DataGridViewComboBoxCell, ByVal newGenre As DataGridViewComboBoxCell, ByVal newwSelectionType As DataGridViewComboBoxCell, ByVal newSweeper As Boolean)
            rowNumber = newNumber
            rowCategory = newCategory
            rowGenre = newGenre
            rowSelectionType = newwSelectionType
            rowSweeper = newSweeper
        End Sub

        Public Overrides Function ToString() As String
            Return rowNumber
        End Function
    End Class

    Public Class TableData
        Public TableId As Integer
        Public TableName As String

        Sub New(ByVal newId As Integer, ByVal newTableName As String)
            TableId = newId
            TableName = newTableName
        End Sub

        ''' <summary>
        ''' Returning the name lets a ComboBox display the category name while each item still
        ''' carries its TableId, which is how SetCategories fills its list.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return TableName
        End Function
    End Class

    Public Class SweeperData
        Public SwButton As Integer
        Public SwID As Integer
        Public SwHandle As Integer
        Public SwPath As String
        Public SwArtist As String
        Public SwTitle As String
        Public SwCUEStart As Double
        Public SwCUEEnd As Double

        Sub New(ByVal newSwButton As Integer, ByVal newSwID As Integer, ByVal newSwHandle As Integer, ByVal newSwPath As String, ByVal newSwArtist As String, ByVal newSwTitle As String, ByVal newSwCUEStart As Double, ByVal newSwCUEEnd As Double)
            SwButton = newSwButton
            SwID = newSwID
            SwHandle = newSwHandle
            SwPath = newSwPath
            SwArtist = newSwArtist
            SwTitle = newSwTitle
            SwCUEStart = newSwCUEStart
            SwCUEEnd = newSwCUEEnd
        End Sub

        Public Overrides Function ToString() As String
            Return SwPath
        End Function
    End Class

    ''' <summary>
    ''' One rotation step as read by ClassAutodj.ChooseTrack. A zero SubcategoryID or GenreID
    ''' disables that filter, SelectionType picks the ordering, and RepeatRules turns on the track
    ''' and artist repeat intervals.
    ''' </summary>
    Public Class RotationData
        Public CategoryID As Integer
        Public SubcategoryID As Integer
        Public GenreID As Integer
        Public SelectionType As Integer
        Public WithSweeper As Boolean
        Public RepeatRules As Boolean

        Sub New(ByVal newCategoryID As Integer, ByVal newSubcategoryID As Integer, ByVal newGenreID As Integer, ByVal newSelectionType As Integer, ByVal newWithSweeper As Boolean, ByVal newRepeatRules As Boolean)
            CategoryID = newCategoryID
            SubcategoryID = newSubcategoryID
            GenreID = newGenreID
            SelectionType = newSelectionType
            WithSweeper = newWithSweeper
            RepeatRules = newRepeatRules
        End Sub

        Public Overrides Function ToString() As String
            Return SubcategoryID
        End Function
    End Class

    ''' <summary>
    ''' Doubles single quotes and backslashes so the text can sit inside a quoted MySQL literal;
    ''' "O'Brien" becomes "O''Brien". A Nothing input makes Replace throw, which is swallowed, so
    ''' Nothing is returned.
    ''' </summary>
    Public Function QueryPrevent(ByVal txtInput As String) As String
        Try
            txtInput = txtInput.Replace("'", "''")
            txtInput = txtInput.Replace("\", "\\")
        Catch ex As Exception
        End Try
        Return txtInput
    End Function

    ''' <summary>
    ''' obj must be a ComboBox or CType throws. Existing items are kept and one TableData per
    ''' category row is appended in ID order, using the row count MysqlQuery returns as the loop
    ''' bound.
    ''' </summary>
    Friend Sub SetCategories(ByVal obj As Object)
        Dim mRow As MysqlClass
        Dim sqlQ As String
        Dim myCnt As Integer

        mRow = New MysqlClass()
        sqlQ = "SELECT ID, name FROM category ORDER BY ID ASC"
        Dim ds As New DataSet, MaxRows As Integer = mRow.MysqlQuery(sqlQ, ds)
        For myCnt = 0 To MaxRows - 1
            CType(obj, ComboBox).Items.Add(New Classes.TableData(ds.Tables(0).Rows(myCnt).Item("ID"), ds.Tables(0).Rows(myCnt).Item("name")))
        Next

        ds.Dispose()
        mRow = Nothing
        sqlQ = Nothing
        myCnt = Nothing
    End Sub

    ''' <summary>
    ''' KCode is a string compared to numbers, so VB converts it numerically. Codes 48 to 57 (digits
    ''' 0 to 9) and Backspace give False; every other key gives True.
    ''' </summary>
    Public Overloads Shared Function TrapKey(ByVal KCode As String) As Boolean
        If ((KCode >= 48 And KCode <= 57) Or KCode = Keys.Back) Then
            TrapKey = False
        Else
            TrapKey = True
        End If
    End Function

    ''' <summary>
    ''' Makes a display title from a file name. "a_b__c" becomes "a b  c" after the underscore swap,
    ''' then "a b c". The double-space replace runs once, so three spaces shrink to two, not one.
    ''' </summary>
    Friend Function FormatTitle(ByVal txtInput As String) As String
        Try
            txtInput = txtInput.Replace("_", " ")
            txtInput = txtInput.Replace("  ", " ")
            txtInput = txtInput.Replace("[", "(")
            txtInput = txtInput.Replace("]", ")")
        Catch ex As Exception
        End Try
        Return txtInput
    End Function

    Friend Function FileNameWithoutExtension(ByVal FullPath As String) As String
        FileNameWithoutExtension = Path.GetFileNameWithoutExtension(FullPath)
    End Function

    ''' <summary>
    ''' The result includes the dot and is lower-cased: "C:\Music\Song.MP3" gives ".mp3".
    ''' </summary>
    Friend Function FileNameExtension(ByVal FullPath As String) As String
        Dim FileExt As String = Path.GetExtension(FullPath)
        FileExt = LCase(FileExt)
        FileNameExtension = FileExt
    End Function

    Friend Function GetFileName(ByVal FullPath As String) As String
        Dim FileName As String = Path.GetFileName(FullPath)
        FileName = LCase(FileName)
        GetFileName = FileName
    End Function

    ''' <summary>
    ''' Path.GetFileName on a folder path returns its last segment, so "C:\Music\Rock" gives "Rock".
    ''' Unlike GetFileName, the case is kept.
    ''' </summary>
    Friend Function GetDirName(ByVal FullPath As String) As String
        GetDirName = Path.GetFileName(FullPath)
    End Function

    ''' <summary>
    ''' Steps by Vars.SearchResult without going past the last full page. With Vars.SearchResult 50 and
    ''' MaxValue 120, forward from 60 gives 110 and from 80 stays 80. Backward from 30 gives 0, and
    ''' from 120 gives 70.
    ''' </summary>
    Friend Function SearchNextPage(ByVal currStart As Integer, ByVal MaxValue As Integer, ByVal ForWard As Boolean) As Integer
        Dim overlap As Integer = 0
        If ForWard = True Then
            If currStart < MaxValue - Vars.SearchResult Then
                overlap = CSng(currStart + Vars.SearchResult)
            Else
                overlap = currStart
            End If
        Else
            If currStart <= Vars.SearchResult Then
                overlap = 0
            Else
                overlap = CSng(currStart - Vars.SearchResult)
            End If
        End If
        SearchNextPage = overlap
    End Function

    ''' <summary>
    ''' SongTime is a list of segments split on "&amp;". Every segment containing cuePoint loses its
    ''' first four characters, and the rest is parsed as a Double. With segment "abc=12.5" and
    ''' cuePoint "abc", the result is 12.5. The last match wins, no match gives 0, and a non-numeric
    ''' remainder throws.
    ''' </summary>
    Friend Function SplitSongCue(ByVal SongTime As String, ByVal cuePoint As String) As Double
        Dim cueValue As Double = 0
        Dim MySplit() As String = SongTime.Split("&")
        Dim Tcnt As Integer
        For Tcnt = 0 To UBound(MySplit)
            If MySplit(Tcnt).Contains(cuePoint) Then
                cueValue = Double.Parse(MySplit(Tcnt).Remove(0, 4))
            End If
        Next
        Tcnt = Nothing
        cuePoint = Nothing
        SongTime = Nothing
        MySplit = Nothing
        SplitSongCue = cueValue
    End Function

    ''' <summary>
    ''' EventTime must have at least three ":" parts or indexing throws. The hour part may be
    ''' replaced from EventHours; the minutes and seconds are copied as they are.
    ''' </summary>
    Friend Function SplitEventTime(ByVal EventTime As String, ByVal EventHours As String) As String
        Dim EventArray() As String = Nothing
        EventArray = EventTime.Split(":")
        Dim hourArray() As String = Nothing
        hourArray = EventHours.Split("&")
        Dim toReturn As String = EventArray(0).ToString & ":"
        Dim nHour As Date = Date.Now.AddHours(-1)

        ' A list such as "9&10&11" at 10:15 gives "10:30:00" for "07:30:00". At 13:05 it gives
        ' "12", the previous hour. A single-entry list or "&" keeps the stored hour. Now.Hour is
        ' unpadded, so list entries must be too.
        If UBound(hourArray) > 0 And EventHours <> "&" Then
            Dim EventFinder As Integer = Array.IndexOf(hourArray, Now.Hour.ToString)
            If EventFinder >= 0 Then
                toReturn = nHour.AddHours(1).Hour & ":"
            Else
                toReturn = nHour.Hour & ":"
            End If
        End If
        toReturn += EventArray(1).ToString & ":"
        toReturn += EventArray(2).ToString
        EventArray = Nothing
        Return toReturn
    End Function

    ''' <summary>
    ''' Walks the tree depth-first using an explicit stack, so no recursion depth limit applies.
    ''' targetFile is a GetFiles search pattern. The subfolder pushed last is searched first.
    ''' </summary>
    Public Shared Function GetFilesRecursive(ByVal targetPath As String, ByVal targetFile As String, ByVal recurseDir As Boolean) As List(Of String)
        GetFilesRecursive = New List(Of String)
        Dim stack As Stack(Of String) = New Stack(Of String)()

        ' Add root directory to the stack
        stack.Push(targetPath)

        ' If there is anything in the stack, keep processing
        While (stack.Count > 0)
            ' Get top directory string
            Dim dir As String = stack.Pop
            ' Any exception here (access denied, a vanished folder) skips that folder, and its
            ' subfolders are never queued. The search continues with the rest of the stack.
            Try
                ' Add all immediate file paths
                GetFilesRecursive.AddRange(Directory.GetFiles(dir, targetFile))

                If recurseDir = True Then
                    ' Loop through all subdirectories and add to the stack
                    For Each directoryName As String In Directory.GetDirectories(dir)
                        stack.Push(directoryName)
                    Next
                End If
            Catch ex As Exception
            End Try
            dir = Nothing
        End While
        stack = Nothing
    End Function

    ''' <summary>
    ''' EventID 0 inserts a new event; any other value updates that ID. EventType 0 stores a date, 1
    ''' a day, and 2 a day plus an hours list. EventEnabled is written as the text "True" or
    ''' "False".
    ''' </summary>
    Friend Function AddSchedule(ByVal EventType As Integer, ByVal EventTime As String, ByVal EventName As String, ByVal EventDate As String, ByVal EventDay As String, ByVal EventHours As String, ByVal ActionData As String, ByVal EventEnabled As Boolean, Optional ByVal EventID As Integer = 0) As Boolean
        AddSchedule = False
        Dim mRow As MysqlClass
        mRow = New MysqlClass()

        Dim sqlQ As String = Nothing
        If EventID = 0 Then
            sqlQ = "INSERT INTO `events` SET `type` = '" & EventType & "', `time` = '" & QueryPrevent(EventTime) & "', `name` = '" & QueryPrevent(EventName) & "', "
            Select Case EventType
                Case 0
                    sqlQ += "`date` = '" & QueryPrevent(EventDate) & "', "
                Case 1
                    sqlQ += "`day` = '" & QueryPrevent(EventDay) & "', "
                Case 2
                    sqlQ += "`day` = '" & QueryPrevent(EventDay) & "', "
                    sqlQ += "`hours` = '" & QueryPrevent(EventHours) & "', "
            End Select
            sqlQ += "`data` = '" & QueryPrevent(ActionData) & "', `enabled` = '" & EventEnabled & "'"
        Else
            sqlQ = "UPDATE `events` SET `type` = '" & EventType & "', `time` = '" & QueryPrevent(EventTime) & "', `name` = '" & QueryPrevent(EventName) & "', "

            ' Updates overwrite the fields the new type does not use: day and hours become "&",
            ' which SplitEventTime treats as no hours list, and date becomes a fixed placeholder.
            ' An insert simply leaves those columns to the table's defaults.
            Select Case EventType
                Case 0
                    sqlQ += "`date` = '" & QueryPrevent(EventDate) & "', "
                    sqlQ += "`day` = '&', "
                    sqlQ += "`hours` = '&', "
                Case 1
                    sqlQ += "`date` = '2002-01-01', "
                    sqlQ += "`day` = '" & QueryPrevent(EventDay) & "', "
                    sqlQ += "`hours` = '&', "
                Case 2
                    sqlQ += "`date` = '2002-01-01', "
                    sqlQ += "`day` = '" & QueryPrevent(EventDay) & "', "
                    sqlQ += "`hours` = '" & QueryPrevent(EventHours) & "', "
            End Select
            sqlQ += "`data` = '" & QueryPrevent(ActionData) & "', `enabled` = '" & EventEnabled & "' WHERE ID = " & EventID
        End If

        mRow.SQLInsert(sqlQ)

        mRow = Nothing
        sqlQ = Nothing
    End Function

    Friend Function DeleteSchedule(ByVal EvID As Integer) As Boolean
        Dim mRow As MysqlClass
        mRow = New MysqlClass()

        Dim sqlQ As String = Nothing
        sqlQ = "DELETE FROM `events` WHERE ID =" & EvID

        mRow.SQLInsert(sqlQ)

        mRow = Nothing
        sqlQ = Nothing
    End Function

    Friend Function DeleteSong(ByVal songID As Integer) As Boolean
        Dim mRow As New MysqlClass()
        Dim sqlquery As String = "DELETE FROM `songs` WHERE ID=" & songID
        mRow.SQLInsert(sqlquery)
        mRow = Nothing
        sqlquery = Nothing
        Return True
    End Function

    ''' <summary>
    ''' Keeps the row but sets enabled to 'False', so the rotation and category queries, which
    ''' require enabled = 'True', stop picking the song.
    ''' </summary>
    Friend Function DisableSong(ByVal songID As Integer) As Boolean
        Dim mRow As New MysqlClass()
        Dim sqlquery As String = "UPDATE `songs` SET `enabled`='False' WHERE ID=" & songID
        mRow.SQLInsert(sqlquery)
        mRow = Nothing
        sqlquery = Nothing
        Return True
    End Function

    Friend Function OptimizeDatabase() As Boolean
        Dim mRow As New MysqlClass()
        Dim sqlquery As String = "OPTIMIZE TABLE `category`, `events`, `genre`, `history`, `queuelist`, `songs`, `subcategory`"
        mRow.SQLInsert(sqlquery)
        mRow = Nothing
        sqlquery = Nothing
        Return True
    End Function

    ''' <summary>
    ''' Sets both play timestamps to the fixed sentinel. The TIMESTAMPDIFF repeat checks then pass
    ''' for every song, and "oldest played" ordering treats them all as equally old.
    ''' </summary>
    Friend Function ResetHistory() As Boolean
        Dim mRow As New MysqlClass()
        Dim sqlquery As String = "UPDATE `songs` SET `date_played` = '2002-01-01 00:00:01', `artist_played` = '2002-01-01 00:00:01'"
        mRow.SQLInsert(sqlquery)
        mRow = Nothing
        sqlquery = Nothing
        Return True
    End Function

    ''' <summary>
    ''' Sets every song back to weight 70, which selection type 4 sorts on.
    ''' </summary>
    Friend Function ResetWeight() As Boolean
        Dim mRow As New MysqlClass()
        Dim sqlquery As String = "UPDATE `songs` SET `weight` = '70'"
        mRow.SQLInsert(sqlquery)
        mRow = Nothing
        sqlquery = Nothing
        Return True
    End Function

    Friend Function ClearReports() As Boolean
        Dim mRow As New MysqlClass()
        Dim sqlquery As String = "TRUNCATE history"
        mRow.SQLInsert(sqlquery)
        mRow = Nothing
        sqlquery = Nothing
        Return True
    End Function

    ''' <summary>
    ''' Zeroes the counter that selection types 2 and 3 sort on.
    ''' </summary>
    Friend Function ResetPlayCount() As Boolean
        Dim mRow As New MysqlClass()
        Dim sqlquery As String = "UPDATE `songs` SET `count_played` = '0'"
        mRow.SQLInsert(sqlquery)
        mRow = Nothing
        sqlquery = Nothing
        Return True
    End Function

    ''' <summary>
    ''' Returns True when Process.Start reports a newly started process. Exceptions are logged to
    ''' the error log, and the function then ends with its default False.
    ''' </summary>
    Friend Function RunApplication(ByVal exePath As String, ByVal exeArguments As String) As Boolean
        Dim myProcess As New Process
        Try
            myProcess.StartInfo.FileName = exePath
            ' In VB an empty string also equals Nothing, so empty arguments are skipped as well.
            If exeArguments <> Nothing Then
                myProcess.StartInfo.Arguments = exeArguments
            End If
            If myProcess.Start() Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogMe("Run Aplication Event Error: " & ex.Message, True)
        Finally
            ' Dispose releases only this Process component; the launched program keeps running.
            myProcess.Dispose()
        End Try
    End Function

    Friend Function LaunchInternetLink(ByVal webLink As String) As Boolean
        Dim myProcess As New Process
        Try
            myProcess.StartInfo.FileName = webLink
            If myProcess.Start() Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogMe("Launch Internet Link Event Error: " & ex.Message, True)
        Finally
            myProcess.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Picks one song and queues it through ClassPlaylist.AddToPlaylist. Repeat rules always apply
    ''' here, using Vars.RepeatTrackInterval and Vars.RepeatArtistInteval. Only IDs above zero
    ''' filter, whereas ChooseTrack filters on any non-zero ID.
    ''' </summary>
    Friend Function AddTrackFromCategory(ByVal subCatID As Integer, ByVal GenreID As Integer, ByVal selType As Integer, ByVal playlistPosition As Integer) As Boolean
        Dim sqlSelQuery As String = Nothing
        Dim sqlQ As String = Nothing
        Dim mRow As New MysqlClass
        If subCatID > 0 Then
            sqlQ += " AND id_subcat=" & subCatID
        End If
        If GenreID > 0 Then
            sqlQ += " AND id_genre=" & GenreID
        End If
        sqlQ += " AND ((`start_date` <= Now()) AND (`end_date` >= NOW() OR `end_date` = '2002-01-01 00:00:01'))"

        Select Case selType
            Case 0
                sqlQ += " ORDER BY `date_played` ASC, RAND()"
            Case 1
                sqlQ += " ORDER BY `date_played` DESC, RAND()"
            Case 2
                sqlQ += " ORDER BY `count_played` ASC, RAND()"
            Case 3
                sqlQ += " ORDER BY `count_played` DESC, RAND()"
            Case 4
                sqlQ += " ORDER BY `weight` DESC, RAND()"
            Case 5
                sqlQ += " ORDER BY RAND()"
            Case Else
                sqlQ += " ORDER BY RAND()"
        End Select
        sqlSelQuery = "SELECT songs.ID, songs.artist FROM `songs` LEFT JOIN `queuelist` ON (songs.ID = queuelist.songID OR songs.artist = queuelist.artist) " & _
                                   "WHERE (queuelist.songID IS NULL OR queuelist.artist IS NULL) AND songs.enabled = 'True' AND (TIMESTAMPDIFF(MINUTE, songs.date_played, NOW()) > " & Vars.RepeatTrackInterval & ") AND (TIMESTAMPDIFF(MINUTE, songs.artist_played, NOW()) > " & Vars.RepeatArtistInteval & ")" & sqlQ & " LIMIT 0,1"
        Dim ds As New DataSet, MaxRows As Integer = mRow.MysqlQuery(sqlSelQuery, ds)
        If MaxRows > 0 Then
            ' playlistPosition 0 passes position 0; any other value passes 9999, the same value
            ' ChooseTrack uses.
            If playlistPosition = 0 Then
                ClassPlaylist.AddToPlaylist(ds.Tables(0).Rows(0).Item("ID"), -1, 0, False)
            Else
                ClassPlaylist.AddToPlaylist(ds.Tables(0).Rows(0).Item("ID"), -1, 9999, False)
            End If
        End If
        sqlSelQuery = Nothing
        ds.Dispose()
        mRow = Nothing
        sqlQ = Nothing
    End Function

    ''' <summary>
    ''' Length is in bytes. FileInfo throws for a missing file, so LogMe calls this only after
    ''' confirming the file exists.
    ''' </summary>
    Private Function GetFileSize(ByVal MyFilePath As String) As Long
        Dim myInfo As FileInfo = New FileInfo(MyFilePath)
        Dim myFileSizeInBytes As Long
        myFileSizeInBytes = myInfo.Length
        Return myFileSizeInBytes
    End Function

    ''' <summary>
    ''' Appends one "short date, short time - message" line, in the current culture, to
    ''' Logs\ErrorLog.txt or Logs\EventLog.txt under the startup folder. Returns True only when the
    ''' write completes. Any failure, such as a missing Logs folder, is swallowed and yields False.
    ''' </summary>
    Friend Function LogMe(ByVal LogMessage As String, ByVal ErrorLog As Boolean) As Boolean
        Dim fullLog As String = Date.Now.ToShortDateString & " " & Date.Now.ToShortTimeString & " - " & LogMessage
        Dim FilePath As String = Nothing
        If ErrorLog Then
            FilePath = Application.StartupPath & "\Logs\ErrorLog.txt"
        Else
            FilePath = Application.StartupPath & "\Logs\EventLog.txt"
        End If
        LogMe = False

        Try
            Dim sw As StreamWriter
            If Not File.Exists(FilePath) Then
                ' File.Create returns an open stream. Disposing it at once frees the file for the
                ' StreamWriter below.
                File.Create(FilePath).Dispose()
                ' The comparison matches only when ReadOnly is the sole attribute set; that case
                ' is cleared to Normal so the writer can append.
                If File.GetAttributes(FilePath) = FileAttributes.ReadOnly Then
                    File.SetAttributes(FilePath, FileAttributes.Normal)
                End If
                sw = New StreamWriter(FilePath, True)
                sw.Write(fullLog)
                sw.Write(System.Environment.NewLine)
                sw.Close()
            Else
                If File.GetAttributes(FilePath) = FileAttributes.ReadOnly Then
                    File.SetAttributes(FilePath, FileAttributes.Normal)
                End If
                ' 3145728 bytes is 3 × 1024 × 1024. Past that size the log is deleted and
                ' restarted empty, so all earlier entries are lost.
                If GetFileSize(FilePath) > 3145728 Then '3MB
                    File.Delete(FilePath)
                    File.Create(FilePath).Dispose()
                End If
                sw = New StreamWriter(FilePath, True)
                sw.Write(fullLog)
                sw.Write(System.Environment.NewLine)
                sw.Close()
            End If
            sw.Dispose()
            fullLog = Nothing
            FilePath = Nothing
            LogMe = True
        Catch ex As Exception
        End Try
    End Function

End Class
