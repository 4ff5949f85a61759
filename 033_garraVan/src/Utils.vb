Imports System.IO
Imports System.Text.RegularExpressions
Imports Un4seen.Bass
Imports System.Xml
Imports System.Globalization

Public Class Utils

    Friend Shared Function StripTags(ByVal html As String) As String
        ' Removes tags from passed HTML 
        Return New Regex("<.*?>").Replace(html, "")
    End Function


    ''' <summary>
    ''' Invariant culture makes "1.5" parse as 1.5 on any system locale. On failure the user sees a
    ''' message box and 0 is returned.
    ''' </summary>
    Public Shared Function String2Double(ByVal value As String) As Double
        ' Convert string to double

        Dim resVal As Double

        Try
            resVal = Double.Parse(value, CultureInfo.InvariantCulture)
        Catch ex As Exception
            MsgBox(ex.Message & ": " & value)
        End Try
        Return resVal
    End Function

    Public Shared Function Double2String(ByVal value As Double) As String
        ' Convert double to string 
        Return value.ToString(CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' trackData.Path is read as the feed location, and only the first &lt;item&gt; is examined.
    ''' Title and Comments are replaced only when they hold "$auto$". Returns Nothing when that item
    ''' has no enclosure url or when any error occurs.
    ''' </summary>
    Public Shared Function GetPodcastFile(trackData As SongData) As String
        ' Gets the audio URI from specified RSS feed URL
        ' Get path from SongData structure. 

        Dim mSongPath As String = Nothing

        Try
            Using reader As XmlReader = XmlReader.Create(trackData.Path)

                While reader.Read
                    If reader.IsStartElement() AndAlso reader.Name = "item" Then
                        Dim itemReader As XmlReader
                        itemReader = reader.ReadSubtree()
                        While itemReader.Read()
                            If trackData.Title = "$auto$" Then
                                If itemReader.Name = "title" Then
                                    trackData.Title = Utils.StripTags(itemReader.ReadString())
                                End If
                            End If
                            If trackData.Comments = "$auto$" Then
                                If itemReader.Name = "description" Then
                                    trackData.Comments = Utils.StripTags(itemReader.ReadString())
                                End If
                            End If

                            If itemReader.Name = "enclosure" Then
                                ' If an item has several enclosures with a url, the last one wins.
                                Dim scratch As String = itemReader("url")
                                If scratch IsNot Nothing Then
                                    mSongPath = scratch
                                End If
                            End If
                        End While
                        Exit While
                    End If
                End While
            End Using
        Catch ex As Exception

        End Try

        Return mSongPath
    End Function

    ''' <summary>
    ''' Returns 0 when the file is missing or the path is invalid, so callers cannot tell this apart
    ''' from an empty file.
    ''' </summary>
    Public Shared Function GetFileSize(ByVal MyFilePath As String) As Long
        ''-----------------------------------------------------------------------------
        ''   This function retrieves the file size of the file by passing
        ''   the file path name to it.
        ''-----------------------------------------------------------------------------
        Dim count As Long = 0
        Try
            Dim myFile As New System.IO.FileInfo(MyFilePath)
            count = myFile.Length
        Catch ex As Exception

        End Try
        Return (count)
    End Function

    Public Shared Function BuildFilename(ByVal OriginalName As String) As String
        ' This function makes filenames SQL insertable and filesystem Usable.
        Return New Regex("[\\\/:\*\?""' =<>\{\}\[\]\(\)_|]").Replace(OriginalName, "")

    End Function

    ''' <summary>
    ''' Writes nothing when logging is off. When the event source does not exist yet, it is created
    ''' and True is returned without writing this message. Creation needs administrator rights, and
    ''' if it fails the error is swallowed and the write is still tried. Otherwise the result is
    ''' always False.
    ''' </summary>
    Public Shared Function LogMe(ByVal LogMessage As String, ByVal ErrorLog As Boolean) As Boolean
        ' Writes a message to Windows Event Log

        If Vars.LogActive = False Then Return Nothing

        Dim MyErrorLog As Boolean = False

        If Not String.IsNullOrEmpty(LogMessage) Then

            Dim mEventType As EventLogEntryType = Nothing

            If ErrorLog Then mEventType = EventLogEntryType.Error Else mEventType = EventLogEntryType.Information

            Dim mEventSource As String = "DorneLio" ' name of the event source in the registry
            Dim mEventLog As String = "Application" ' log to which to log
            Dim mEventMachine As String = "." ' machine on which to log

            Try
                If Not EventLog.SourceExists(mEventSource, mEventMachine) Then
                    EventLog.CreateEventSource(mEventSource, mEventLog)
                    Return True
                End If
            Catch ex As Exception

            End Try

            Using Log As New EventLog(mEventLog, mEventMachine, mEventSource)
            Try

                Log.WriteEntry(LogMessage, mEventType)
            Catch ex As Exception
                Return False

            End Try
            End Using

        End If
        Return MyErrorLog
    End Function

    Public Shared Function RunApplication(exePath As String, exeArguments As String) As Boolean
        ' Run a Windows application
        Dim success As Boolean = False

        ' Process.Start uses shell execute by default here, so documents and URLs open in their
        ' associated program. Disposing the Process object does not stop the started program.
        ' False is returned when Start reports no new process or throws, and errors are logged.
        Using pProcess = New Process()
            Try
                ' Start the process with the info we specified.
                pProcess.StartInfo.FileName = exePath
                If Not String.IsNullOrEmpty(exeArguments) Then
                    pProcess.StartInfo.Arguments = exeArguments
                End If
                If pProcess.Start Then
                    success = True
                Else
                    success = False
                End If
            Catch ex As Exception
                Utils.LogMe("Run Aplication Event Error: " & ex.Message, True)
            End Try
        End Using
        Return success
    End Function

    ''' <summary>
    ''' Relies on shell execute so a URL opens in the default browser.
    ''' </summary>
    Public Shared Function LaunchInternetLink(webLink As String) As Boolean
        ' Starts the default Windows browser and opens provided link.
        Dim success As Boolean = False
        Using pProcess As New Process()
        'Start the process with the info we specified.
        Try
            pProcess.StartInfo.FileName = webLink
            If pProcess.Start Then
                success = True
            Else
                success = False
            End If
        Catch ex As Exception
            Utils.LogMe("Launch Internet Link Event Error: " & ex.Message, True)
        End Try
        End Using
        Return success
    End Function

    Public Shared Function QueryFix(txtInput As String) As String
        Try
            ' Backslashes must be doubled first, or the backslashes added by the later
            ' replacements would be doubled too. For example, C:\O'Neil becomes C:\\O''Neil. A
            ' null input makes Replace throw, the error is swallowed, and Nothing is returned.
            txtInput = txtInput.Replace("\", "\\")
            txtInput = txtInput.Replace("'", "''")
            txtInput = txtInput.Replace("’", "\’")
            txtInput = txtInput.Replace("`", "\`")
            txtInput = txtInput.Replace("|", "\|")
            txtInput = txtInput.Replace("""", "\""")
        Catch ex As Exception

        End Try
        Return txtInput
    End Function

    Public Shared Function ResetHistory() As Boolean
        ' Resets Tracks Played counter for all audio files
        Dim MysqlConn As MysqlClass = New MysqlClass()
        Dim strCommand As String
        ' Chr(96) is the backtick that quotes the table name. The whole history table is emptied,
        ' and True is returned whatever SQLInsert reports.
        strCommand = "TRUNCATE " & Chr(96) & "history" & Chr(96) & ";"
        MysqlConn.SQLInsert(strCommand)
        strCommand = Nothing
        MysqlConn = Nothing
        Return True
    End Function

    Public Shared Function GetFilesRecursive(ByVal initial As String, ByVal fileTypes As String, recurseDir As Boolean) As List(Of String)
        ' This function return a list containing the full path of all files found
        ' in "initial" path. It takes a list of file extensions divided by semicolons
        ' as second parameter: ".mp3;.wav;.wma"

        Dim Result As New List(Of String)
        Dim Stack As New Stack(Of String)
        Dim FilesArray As String()

        ' Each entry is used as a Directory.GetFiles search pattern, so it needs a wildcard such
        ' as *.mp3 to match by extension.
        FilesArray = fileTypes.Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)

        ' Add the initial directory
        Stack.Push(initial)

        ' Continue while there are directories to process
        Do While (Stack.Count > 0)
            ' Get top directory string
            Dim dir As String = Stack.Pop
            ' An unreadable directory is skipped together with its subfolders, and the scan
            ' continues with the rest.
            Try
                For Each typ As String In FilesArray
                    ' Add all immediate file paths
                    For Each myFile As String In Directory.GetFiles(dir, typ)
                        ' This prevents duplicates when two patterns match the same file, for
                        ' example "*.mp3;*.*". The check is a linear scan.
                        If Not Result.Contains(myFile) Then Result.Add(myFile)

                    Next

                Next
                ' Loop through all subdirectories and add them to the stack.
                If recurseDir = True Then
                    Dim directoryName As String
                    For Each directoryName In Directory.GetDirectories(dir)
                        Stack.Push(directoryName)
                    Next
                End If
            Catch ex As Exception
            End Try

        Loop

        ' Resort our list
        Result.Sort()
        Return Result
    End Function

    ''' <summary>
    ''' Searches only the top folder. The name must equal the formatted date exactly, compared
    ''' case-sensitively.
    ''' </summary>
    Public Shared Function GetFileByDate(FilesPath As String, fileTypes As String, Optional DateMask As String = "yyyy-MM-dd") As String
        ' Looks for a file whose name (without extension) is today's date
        ' in the given format (ex: 2015-06-22.mp3) and returns its full path,
        ' or Nothing if no such file exists.

        Dim MyDate As String = DateTime.Now.ToString(DateMask)
        Dim fileList As List(Of String) = GetFilesRecursive(FilesPath, fileTypes, False)

        Try
            For Each singleFile As String In fileList
                If FileNameWithoutExtension(singleFile) = MyDate Then
                    MyDate = singleFile
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try

        fileList = Nothing
        ' MyDate still holds the date text only when no file matched.
        If MyDate = DateTime.Now.ToString(DateMask) Then MyDate = Nothing

        Return MyDate
    End Function

    Public Shared Function FileNameWithoutExtension(FullPath As String) As String
        Return Path.GetFileNameWithoutExtension(FullPath)
    End Function

    Public Shared Function FileNameExtension(FullPath As String) As String
        Return LCase(Path.GetExtension(FullPath))
    End Function

    Public Shared Function GetFileName(FullPath As String) As String
        Return LCase(Path.GetFileName(FullPath))
    End Function

    Public Shared Function GetDirName(FullPath As String) As String
        ' Returns the last path segment, so "C:\Music\Jazz" gives "Jazz". A trailing backslash
        ' gives an empty string.
        Return Path.GetFileName(FullPath)
    End Function

    Public Shared Function FixThisTimespan(Seconds As Double, Format As String) As String
        Return Un4seen.Bass.Utils.FixTimespan(Seconds, Format)
    End Function

    Public Shared Function GetRandom(Min As Integer, Max As Integer) As Integer
        ' Max is exclusive, so GetRandom(1, 10) returns 1 to 9. A new clock-seeded Random on each
        ' call can repeat values when calls come very close together.
        Return New System.Random().Next(Min, Max)
    End Function

    Public Shared Function TrapKey(KCode As String) As Boolean
        ' This function limits user input to numeric only for certain forms
        ' Returns True for keys that must be blocked.
        If (KCode >= Chr(48) And KCode <= Chr(57)) Or (KCode = Chr(8)) Then
            TrapKey = False
        Else
            TrapKey = True
        End If
    End Function

    Public Shared Function SearchNextPage(currStart As Integer, MaxValue As Integer, ForWard As Boolean) As Integer
        ' This function helps paginate through values based on the Search Results value set
        ' in the Editor overtop of a value. Doing the math here should avoid borders errors in page forms
        Dim newvalue As Integer = 0
        If ForWard = True Then
            ' With SearchResult 50 and MaxValue 120, going forward from 50 gives 100, and from 100
            ' it stays at 100. Going back from 30 gives 0.
            If currStart < MaxValue - Vars.SearchResult Then
                newvalue = currStart + Vars.SearchResult
            Else
                newvalue = currStart
            End If
        Else
            If currStart <= Vars.SearchResult Then
                newvalue = 0
            Else
                newvalue = currStart - Vars.SearchResult
            End If
        End If
        Return newvalue
    End Function

    Public Shared Function SetSpeakers(speakerID As Integer) As BASSFlag
        ' Used by bass.net library for setting the speaker mode when the
        'output device is opened.
        Select Case speakerID
            Case 0
                Return BASSFlag.BASS_SPEAKER_FRONT
            Case 1
                Return BASSFlag.BASS_SPEAKER_REAR
            Case 2
                Return BASSFlag.BASS_SPEAKER_CENLFE
            Case Else
                ' Any other ID gives the zero flag value.
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' Takes the first unplayed request for this song ID. Both fields are cleared when none is
    ''' found.
    ''' </summary>
    Public Shared Sub GetRequestData(ByRef reqTrack As SongData)
        ' Populate SongData structure with username and message of a track request 


        If reqTrack.TrackType = Tracks.TrackTypes.Request Then
            Dim MysqlConn As MysqlClass = New MysqlClass()
            Dim ds As DataSet
            Dim sql As String
            Dim reccount As Integer
            ds = New DataSet
            sql = "SELECT `username`, `message` FROM `requests` WHERE `played`=0 AND `songID`=" & reqTrack.ID & " LIMIT 1;"
            reccount = MysqlConn.MysqlQuery(sql, ds)
            If reccount > 0 Then
                reqTrack.RequestUser = ds.Tables(0).Rows(0)("username").ToString
                reqTrack.RequestMessage = ds.Tables(0).Rows(0)("message").ToString
            Else
                reqTrack.RequestUser = ""
                reqTrack.RequestMessage = ""
            End If

            ds.Dispose()
            sql = Nothing
            reccount = Nothing
            MysqlConn = Nothing
        End If

    End Sub

    Class TableData
        'This class houses the table data
        Public TableID As Integer
        Public TableName As String
        Public Sub New(ByVal newId As Integer, ByVal newTableName As String)
            TableID = newId
            TableName = newTableName
        End Sub

        ''' <summary>
        ''' List controls show the table name.
        ''' </summary>
        Public Overloads Overrides Function ToString() As String
            Return TableName
        End Function
    End Class
    ''' <summary>
    ''' The file stays locked until the image is disposed.
    ''' </summary>
    Public Shared Function LoadImageFromFile(fileName As String) As Image
        Return Image.FromFile(fileName)
    End Function

End Class
