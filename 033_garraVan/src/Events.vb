''' <summary>
''' Stores, copies, deletes and reads scheduled events in the `events` table and defines the kinds
''' of action an event can carry. AddEvent writes an eventDB either as a new row when evID is 0 or
''' as an update of the row with that ID. DuplicateEvent and DeleteEvent work on one row chosen by
''' ID. Event2Playlist turns an event row into a TrackPlayer of type PlaylistEvent whose Path holds
''' the event's data. eventData holds an event's ID, name, time and action and sorts by time. Each
''' method creates its own MysqlClass, and the write methods return True whatever the database does.
''' </summary>
Public Class Events
    ''' <summary>
    ''' Each member is given an explicit number, so reordering the list does not change any member's
    ''' value.
    ''' </summary>
    Public Enum EventType
        PlayNext = 0
        StopPlayer = 1
        PausePlayer = 2
        UnpausePlayer = 3
        LoadTrackByID = 4
        LoadTrackFromCategory = 5
        LoadDBPlaylist = 6
        LoadM3UPlaylist = 7
        ClearPlaylist = 8
        AutoDJEnable = 9
        AutoDJDisable = 10
        AssitedEnable = 11
        AssitedDisable = 12
        EventCategoryEnable = 13
        EventCategoryDisable = 14
        InputEnable = 15
        InputDisable = 16
        LoadRotation = 17
        SetSweeperCategory = 18
        RunApplication = 19
        LaunchInternetLink = 20
        PluginAction = 21
    End Enum

    Public Class EventAction
        Public PluginName As String
        Public ActionName As String
        Public ActionType As PluginActionTypes
        Public Description As String
        Sub New(ByVal PluginsName As String, ByVal actionsName As String, ByVal actionsType As PluginActionTypes, ByVal actionsDescription As String)
            PluginName = PluginsName
            ActionName = actionsName
            ActionType = actionsType
            Description = actionsDescription
        End Sub
        ''' <summary>
        ''' For example, plugin "X", action "Start" and description "go" give "[X] Start: go".
        ''' </summary>
        Public Overrides Function ToString() As String
            Return "[" & PluginName & "] " & ActionName & ": " & Description
        End Function
    End Class

    ''' <summary>
    ''' When no event has this ID, the returned TrackPlayer keeps Path as Nothing, which lets the
    ''' caller tell a miss from a hit.
    ''' </summary>
    Public Shared Function Event2Playlist(ByVal EventID As Integer) As TrackPlayer
        Dim MysqlConn As New MysqlClass
        Dim DS As New DataSet
        Dim trk As New TrackPlayer
        trk.TrackData.Path = Nothing
        Dim sSQL As String = "SELECT `ID`, `name`, `data` FROM `events` WHERE `ID` = " & EventID & " LIMIT 1;"
        Dim recordCount As Integer = MysqlConn.MysqlQuery(sSQL, DS)
        If recordCount > 0 Then
            trk.TrackData.TrackType = Tracks.TrackTypes.PlaylistEvent
            trk.TrackData.Path = DS.Tables(0).Rows(0)("data").ToString
            trk.TrackData.ID = CInt(DS.Tables(0).Rows(0)("ID").ToString)
            ' The fixed artist "EVENT" and the event name as title are what identify this entry as
            ' an event.
            trk.TrackData.Artist = "EVENT"
            trk.TrackData.Title = DS.Tables(0).Rows(0)("name").ToString
        End If
        MysqlConn = Nothing
        DS.Dispose()
        sSQL = Nothing
        Return trk
    End Function

    ''' <summary>
    ''' evID 0 marks a new event for AddEvent. evType 0, 1 or 2 decides which of evDate, evDay and
    ''' evHours are written.
    ''' </summary>
    Public Class eventDB
        Public evID As Integer = 0
        Public evType As Integer
        Public evTime As String
        Public evName As String
        Public evDate As String
        Public evDay As String
        Public evHours As String
        Public evActions As String
        Public evEnabled As Boolean = True
        Public evCat As Integer = 0
    End Class

    Public Shared Function AddEvent(ByVal newEvent As eventDB) As Boolean
        Dim MysqlConn As New MysqlClass
        Dim sSQL As String = Nothing
        ' Insert path: columns that the given evType does not use are left out of the statement.
        ' An evType outside 0–2 writes none of date, day or hours.
        If newEvent.evID = 0 Then
            'insert new event
            sSQL = "INSERT INTO `events` SET "
            sSQL &= "`type` = '" & newEvent.evType & "', "
            sSQL &= "`time` = '" & newEvent.evTime & "', "
            sSQL &= "`name` = '" & Utils.QueryFix(newEvent.evName) & "', "
            Select Case newEvent.evType
                Case 0
                    sSQL &= "`date` = '" & newEvent.evDate & "', "
                Case 1
                    sSQL &= "`day` = '" & newEvent.evDay & "', "
                Case 2
                    sSQL &= "`day` = '" & newEvent.evDay & "', "
                    sSQL &= "`hours` = '" & newEvent.evHours & "', "
            End Select
            sSQL &= "`data` = '" & Utils.QueryFix(newEvent.evActions) & "', "
            sSQL &= "`catID` = '" & newEvent.evCat.ToString & "', "
            ' evEnabled is a Boolean joined into the text, so it is written as True or False
            ' inside quotes.
            sSQL &= "`enabled` = '" & newEvent.evEnabled & "'"
        Else
            'update existing event
            sSQL = "UPDATE `events` SET "
            sSQL &= "`type` = '" & newEvent.evType & "', "
            sSQL &= "`time` = '" & newEvent.evTime & "', "
            sSQL &= "`name` = '" & Utils.QueryFix(newEvent.evName) & "', "
            ' The update writes all three schedule columns and puts fixed filler into the ones
            ' this evType does not use, so changing an event's type overwrites the old values.
            Select Case newEvent.evType
                Case 0
                    sSQL &= "`date` = '" & newEvent.evDate & "', "
                    sSQL &= "`day` = '&', "
                    sSQL &= "`hours` = '&', "
                Case 1
                    sSQL &= "`date` = '2002-01-01', "
                    sSQL &= "`day` = '" & newEvent.evDay & "', "
                    sSQL &= "`hours` = '&', "
                Case 2
                    sSQL &= "`date` = '2002-01-01', "
                    sSQL &= "`day` = '" & newEvent.evDay & "', "
                    sSQL &= "`hours` = '" & newEvent.evHours & "', "
            End Select
            sSQL &= "`data` = '" & Utils.QueryFix(newEvent.evActions) & "', "
            sSQL &= "`enabled` = '" & newEvent.evEnabled & "', "
            sSQL &= "`catID` = '" & newEvent.evCat & "' "
            sSQL &= "WHERE ID=" & newEvent.evID & ";"
        End If
        MysqlConn.SQLInsert(sSQL)
        sSQL = Nothing
        MysqlConn = Nothing
        Return True
    End Function

    Public Shared Function DuplicateEvent(ByVal eventID As Integer) As Boolean
        Dim MysqlConn As New MysqlClass
        ' Copies the listed columns of the source row into a new row. If no row has eventID, the
        ' SELECT returns nothing and no row is inserted.
        Dim sSQL As String = "INSERT INTO `events` (`type`, `time`, `name`, `date`, `day`, `hours`, `data`, `enabled`) SELECT `type`, `time`, `name`, `date`, `day`, `hours`, `data`, `enabled` FROM `events` WHERE `ID`=" & eventID & ";"
        MysqlConn.SQLInsert(sSQL)
        sSQL = Nothing
        MysqlConn = Nothing
        Return True
    End Function

    ''' <summary>
    ''' Deleting a missing ID changes nothing, and the method still returns True.
    ''' </summary>
    Public Shared Function DeleteEvent(ByVal eventID As Integer) As Boolean
        Dim MysqlConn As New MysqlClass
        Dim sSQL As String = "DELETE FROM `events` WHERE ID =" & eventID & ";"
        MysqlConn.SQLInsert(sSQL)
        sSQL = Nothing
        MysqlConn = Nothing
        Return True
    End Function

    ''' <summary>
    ''' Implementing IComparable lets a list of these be sorted by EventTime.
    ''' </summary>
    Public Class eventData
        Implements IComparable

        Private _EventID As Integer
        Public Property EventID() As Integer
            Get
                Return _EventID
            End Get
            Set(ByVal value As Integer)
                _EventID = value
            End Set
        End Property
        Private _EventName As String
        Public Property EventName() As String
            Get
                Return _EventName
            End Get
            Set(ByVal value As String)
                _EventName = value
            End Set
        End Property
        Private _EventTime As DateTime
        Public Property EventTime() As DateTime
            Get
                Return _EventTime
            End Get
            Set(ByVal value As DateTime)
                _EventTime = value
            End Set
        End Property

        Private _EventAction As String
        Public Property EventAction() As String
            Get
                Return _EventAction
            End Get
            Set(ByVal value As String)
                _EventAction = value
            End Set
        End Property

        Public Function CompareTo(ByVal obj As Object) As Integer Implements System.IComparable.CompareTo
            ' The types must match exactly, so a subclass instance is rejected. A Nothing argument
            ' fails at the GetType call.
            If Me.GetType IsNot obj.GetType Then
                Throw New ApplicationException("The object are not same type")
            End If
            ' An earlier time returns a negative value, so earlier events sort first.
            Return _EventTime.CompareTo((TryCast(obj, eventData)).EventTime)
        End Function

        Public Overrides Function ToString() As String
            Return _EventTime & ": " & _EventName
        End Function
    End Class

End Class
