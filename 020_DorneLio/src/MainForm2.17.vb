Option Strict On
Imports garraVan

Partial Public Class MainForm2
    Inherits Form

#Region "Init"

	''' <summary>
	''' Pairs an integer ID with a timestamp; ToString returns only the ID, so a list that displays
	''' these entries shows just the number.
	''' </summary>
	Private Class PlaylistEntry

        Public Value As Integer = 0
        Public Timestamp As DateTime

        Public Sub New(ByVal ID As Integer, ByVal DateValue As DateTime)
            Value = ID
            Timestamp = DateValue
        End Sub

        Public Overrides Function ToString() As String
            Return Value.ToString
        End Function
    End Class

    ''' <summary>
    ''' Pairs a Features value with an untyped state object, so callers must cast State to whatever
    ''' type they stored.
    ''' </summary>
    Private Class FeatureState

        Private _feature As Features
        Private _state As Object

        Public Property Feature As Features
            Get
                Return _feature
            End Get
            Set(value As Features)
                _feature = value
            End Set
        End Property

        Public Property State As Object
            Get
                Return _state
            End Get
            Set(value As Object)
                _state = value
            End Set
        End Property

        Public Sub New(ByVal newFeature As Features, ByVal newState As Object)
            Feature = newFeature
            State = newState
        End Sub
    End Class

    Private Async Sub FillPlaylist(ByVal Limit As Integer)
        ' A call made while a refill is pending returns at once and is dropped, not queued.
        If IsBusy Then
            Return
        End If
        ' Set before the Await so that calls arriving during background generation are turned
        ' away.
        IsBusy = True
        Try
        Dim tracks As New List(Of TrackPlayer)
        ' Generation runs on a thread-pool thread; when called from the UI thread, the code after
        ' the Await resumes there.
        tracks = Await Task.Run(Function() AutoDj.GeneratePlaylist(Vars.RotationID, Limit, 0))
        If tracks.Count = 0 Then
            ' Counter counts consecutive empty attempts, for example three empty results in a row
            ' give 3.
            Counter += 1
        Else
            ' Any non-empty result resets the run.
            Counter = 0
            Vars.Playlist.AddRange(tracks)
            ' Raised only when tracks were actually appended.
            PlaylistChanged = True
        End If
        Finally
        IsBusy = False
        End Try
    End Sub

#End Region

#Region "Events"

    Private Delegate Sub SimpleCallback()
    Private Delegate Sub EventContentHandler(EventContent As List(Of String))
    Private Delegate Sub ChannelsHandler(xChannels As Integer())
    Private Delegate Sub TrackPlaylistHandler(thisPlaylist As TrackPlayer)
    Private Delegate Sub FeatureStateHandler(ByVal feature As Features, ByVal e As Object)
    Private Delegate Sub EventDataHandler(ByVal EvData As String)

#End Region
End Class
