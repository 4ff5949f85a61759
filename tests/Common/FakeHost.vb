Imports garraVan

Namespace Tests.Common

    ''' <summary>
    ''' A small IHost for plug-in tests, doing what the program's host does where a test looks:
    ''' each call that acts on the player is written to Calls ("Name arg1 arg2"), properties keep
    ''' what was set, settings go through garraVan Settings.Item and queries through MysqlClass, as
    ''' in 020's ClassIHost.
    ''' </summary>
    Public Class FakeHost
        Implements IHost

        Public ReadOnly Calls As New List(Of String)
        Public Playlist As New List(Of TrackPlayer)
        Public RunEventResult As Boolean = True
        ''' <summary>The thread of the last logged call.</summary>
        Public LastThread As Integer

        Private Sub Log(ParamArray parts() As Object)
            SyncLock Calls
                Calls.Add(String.Join(" ", parts))
                LastThread = Threading.Thread.CurrentThread.ManagedThreadId
            End SyncLock
        End Sub

        Public ReadOnly Property ProgramName As String Implements IHost.ProgramName
            Get
                Return "DorneLio"
            End Get
        End Property
        Public ReadOnly Property ProgramAuthor As String Implements IHost.ProgramAuthor
            Get
                Return ""
            End Get
        End Property
        Public ReadOnly Property ProgramPath As String Implements IHost.ProgramPath
            Get
                Return Application.StartupPath
            End Get
        End Property
        ''' <summary>The `songs` rows matching sql, each grid column filled from the field its name gives (OriginalArtist: original_artist).</summary>
        Public Function GetSongs(sql As String, ByRef dgv As DataGridView) As Integer Implements IHost.GetSongs
            Log("GetSongs", sql)
            dgv.Rows.Clear()
            Dim ds As New DataSet
            Dim n As Integer = New MysqlClass().MysqlQuery("SELECT * FROM `songs` WHERE " & sql, ds)
            For i As Integer = 0 To n - 1
                Dim row As New List(Of Object)
                For Each c As DataGridViewColumn In dgv.Columns
                    Dim field As String = Text.RegularExpressions.Regex.Replace(c.Name, "(?<=[a-z])([A-Z])", "_$1")
                    row.Add(If(ds.Tables(0).Columns.Contains(field), ds.Tables(0).Rows(i)(field).ToString, ""))
                Next
                dgv.Rows.Add(row.ToArray())
            Next
            Return n
        End Function
        Public Property MainAutoDJ As Boolean Implements IHost.MainAutoDJ
        Public Property MainAssisted As Boolean Implements IHost.MainAssisted
        Public Property UnmuteInput As Boolean Implements IHost.UnmuteInput
        Public Property PauseEvents As Boolean Implements IHost.PauseEvents
        Public Property Playlist2FullScreen As Boolean Implements IHost.Playlist2FullScreen
        Public ReadOnly Property SearchResults As Integer Implements IHost.SearchResults
            Get
                Return Vars.SearchResult
            End Get
        End Property
        Public WriteOnly Property ReloadZones As Boolean Implements IHost.ReloadZones
            Set(value As Boolean)
                Log("ReloadZones", value)
            End Set
        End Property
        Public Property titleMain As String Implements IHost.titleMain
        Default Public ReadOnly Property GetTypeTitle(TrackType As Integer) As String Implements IHost.GetTypeTitle
            Get
                Return CType(TrackType, Tracks.TrackTypes).ToString
            End Get
        End Property
        Public ReadOnly Property GetTypeColor(TrackType As Integer) As Integer Implements IHost.GetTypeColor
            Get
                Return 0
            End Get
        End Property
        Public ReadOnly Cards As New Dictionary(Of SoundCards, Integer())
        Public ReadOnly Property GetSoundCard(sc As SoundCards) As Integer() Implements IHost.GetSoundCard
            Get
                Return If(Cards.ContainsKey(sc), Cards(sc), New Integer() {1})
            End Get
        End Property
        Public Property MainVolume As Single Implements IHost.MainVolume
        Public Property MainTrackVolume As Single Implements IHost.MainTrackVolume
        Public Property MainMute As Boolean Implements IHost.MainMute

        Public Sub PlayPlaylistTrack(trackNumber As Integer, WithFade As Boolean) Implements IHost.PlayPlaylistTrack
            Log("PlayPlaylistTrack", trackNumber, WithFade)
        End Sub
        Public WriteOnly Property PlayFromIntro As Boolean Implements IHost.PlayFromIntro
            Set(value As Boolean)
                Log("PlayFromIntro", value)
            End Set
        End Property
        Public WriteOnly Property PlayFromLoop As Boolean Implements IHost.PlayFromLoop
            Set(value As Boolean)
                Log("PlayFromLoop", value)
            End Set
        End Property
        Public WriteOnly Property PlayFromOutro As Boolean Implements IHost.PlayFromOutro
            Set(value As Boolean)
                Log("PlayFromOutro", value)
            End Set
        End Property
        Public WriteOnly Property RestartTrack As Boolean Implements IHost.RestartTrack
            Set(value As Boolean)
                Log("RestartTrack", value)
            End Set
        End Property
        Public Property Pause As Boolean Implements IHost.Pause
        Public WriteOnly Property StopPlaying As Boolean Implements IHost.StopPlaying
            Set(value As Boolean)
                Log("StopPlaying", value)
            End Set
        End Property
        Public WriteOnly Property StopPlayingWithoutFade As Boolean Implements IHost.StopPlayingWithoutFade
            Set(value As Boolean)
                Log("StopPlayingWithoutFade", value)
            End Set
        End Property
        Public WriteOnly Property UpdatePlaylist As Boolean Implements IHost.UpdatePlaylist
            Set(value As Boolean)
                Log("UpdatePlaylist", value)
            End Set
        End Property
        Public Sub Add2Playlist(trackID As Integer, Optional playlistPosition As Integer = 0) Implements IHost.Add2Playlist
            Log("Add2Playlist", trackID, playlistPosition)
        End Sub
        Public Sub Add2Playlist(trackData As TrackPlayer, Optional playlistPosition As Integer = 0) Implements IHost.Add2Playlist
            Playlist.Insert(Math.Min(Math.Max(playlistPosition, 0), Playlist.Count), trackData)
        End Sub
        Public Sub DeleteFromPlaylist(trackNumber As Integer) Implements IHost.DeleteFromPlaylist
            Log("DeleteFromPlaylist", trackNumber)
        End Sub
        Public Property MainPlaylist As List(Of TrackPlayer) Implements IHost.MainPlaylist
            Get
                Return Playlist
            End Get
            Set(value As List(Of TrackPlayer))
                Playlist = value
            End Set
        End Property
        Public WriteOnly Property ClearPlaylist As Boolean Implements IHost.ClearPlaylist
            Set(value As Boolean)
                Log("ClearPlaylist", value)
            End Set
        End Property
        Public ReadOnly Property QueueCount As Integer Implements IHost.QueueCount
            Get
                Return Playlist.Count
            End Get
        End Property
        Public Function AddPlaylist(PlaylistID As Integer, PlaylistPosition As Integer) As Boolean Implements IHost.AddPlaylist
            Log("AddPlaylist", PlaylistID, PlaylistPosition)
            Return True
        End Function
        Public Function AddPlaylist(PlaylistPath As String, PlaylistPosition As Integer) As Boolean Implements IHost.AddPlaylist
            Log("AddPlaylist", PlaylistPath, PlaylistPosition)
            Return True
        End Function
        Public Function ImportFile(FileData As TrackPlayer) As Integer Implements IHost.ImportFile
            Log("ImportFile", FileData.TrackData.Path)
            Return 0
        End Function
        Public Function ImportFile(FilePath As String, fromURL As Boolean, Optional subcatID As Integer = 0, Optional genreID As Integer = 0) As Integer Implements IHost.ImportFile
            Log("ImportFile", FilePath, subcatID, genreID)
            Return 0
        End Function
        Public Function ImportFile(filePaths() As String, fromURL As Boolean, Optional subcatID As Integer = 0, Optional genreID As Integer = 0) As Integer Implements IHost.ImportFile
            Log("ImportFile", String.Join(";", filePaths), subcatID, genreID)
            Return 0
        End Function
        Public ReadOnly Property NowPlayingHandle As Integer Implements IHost.NowPlayingHandle
        Public ReadOnly Property RemainingTime As Double Implements IHost.RemainingTime
        Public Property TrackLoop As Boolean Implements IHost.TrackLoop
        Public Property Record As Boolean Implements IHost.Record

        Public WriteOnly Property RefreshEvents As Boolean Implements IHost.RefreshEvents
            Set(value As Boolean)
                Log("RefreshEvents", value)
            End Set
        End Property
        Public Function RunEvent(eventID As Integer) As Boolean Implements IHost.RunEvent
            Log("RunEvent", eventID)
            Return RunEventResult
        End Function

        Public Sub ShowTracksWindow(plugName As String, trackType As Integer, maxTrackDuration As Double, Optional Position As Integer = -1) Implements IHost.ShowTracksWindow
            Log("ShowTracksWindow", plugName, trackType, maxTrackDuration, Position)
        End Sub
        Public Sub ShowTrackDetails(trackData As TrackPlayer, RefreshPlaylist As Boolean, Optional Position As Integer = -1) Implements IHost.ShowTrackDetails
            Log("ShowTrackDetails", trackData.TrackData.ID, RefreshPlaylist, Position)
        End Sub
        Public Sub ShowTrackEditor(trackData As TrackPlayer, PluginName As String, Optional Position As Integer = -1) Implements IHost.ShowTrackEditor
            Log("ShowTrackEditor", trackData.TrackData.ID, PluginName, Position)
        End Sub
        Public Sub ShowImportFolder() Implements IHost.ShowImportFolder
            Log("ShowImportFolder")
        End Sub
        Public Sub ShowCategoriesEditor() Implements IHost.ShowCategoriesEditor
            Log("ShowCategoriesEditor")
        End Sub
        Public Sub ShowTrackDetailsWindow(TrackData As TrackPlayer) Implements IHost.ShowTrackDetailsWindow
            Log("ShowTrackDetailsWindow", TrackData.TrackData.ID)
        End Sub
        Public WriteOnly Property RefreshGUI As Boolean Implements IHost.RefreshGUI
            Set(value As Boolean)
                Log("RefreshGUI", value)
            End Set
        End Property
        Public WriteOnly Property ReloadCategories As Boolean Implements IHost.ReloadCategories
            Set(value As Boolean)
                Log("ReloadCategories", value)
            End Set
        End Property

        Public PluginActions As New List(Of Events.EventAction)
        Public Function GetPluginActions() As List(Of Events.EventAction) Implements IHost.GetPluginActions
            Return PluginActions
        End Function
        Public Sub RunPluginAction(EventItem As Events.EventAction, Optional args() As String = Nothing) Implements IHost.RunPluginAction
            Log("RunPluginAction", EventItem.ToString & If(args Is Nothing, "", " " & String.Join(";", args)))
        End Sub
        Public Sub PlayCartByNumber(cartNumber As Integer) Implements IHost.PlayCartByNumber
            Log("PlayCartByNumber", cartNumber)
        End Sub
        Public WriteOnly Property CartsChanged As Boolean Implements IHost.CartsChanged
            Set(value As Boolean)
                Log("CartsChanged", value)
            End Set
        End Property
        Public WriteOnly Property CartStarted As Integer Implements IHost.CartStarted
            Set(value As Integer)
                Log("CartStarted", value)
            End Set
        End Property
        Public Function UpdateHistory(Track As SongData) As Boolean Implements IHost.UpdateHistory
            Log("UpdateHistory", Track.ID)
            Return True
        End Function
        Public Sub ShowBaloon(iTitle As String, iMessage As String, iDuration As Integer) Implements IHost.ShowBaloon
            Log("ShowBaloon", iTitle, iMessage)
        End Sub
        Public Sub DebugAddLine(entry As String) Implements IHost.DebugAddLine
            Log("DebugAddLine", entry)
        End Sub

        Public Function MysqlQuery(query As String, ByRef ds As DataSet) As Integer Implements IHost.MysqlQuery
            Return New MysqlClass().MysqlQuery(query, ds)
        End Function
        Public Function MysqlInsert(query As String) As Integer Implements IHost.MysqlInsert
            Return New MysqlClass().SQLInsert(query)
        End Function
        Public Function SaveSetting(FileName As String, Key As String, Value As String) As Boolean Implements IHost.SaveSetting
            Settings.Item(FileName, Key, "") = Value
            Return True
        End Function
        Public Function GetSetting(FileName As String, Key As String, Optional defaultValue As String = "0") As String Implements IHost.GetSetting
            Return Settings.Item(FileName, Key, defaultValue)
        End Function

    End Class

End Namespace
