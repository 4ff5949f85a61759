' Fills the playlist in the background from the auto-DJ engine, using a flag so only one fill runs
' at a time, and declares private delegate types plus small holder classes for feature state
' notices and numbered, timestamped cue events.
Imports garraVan

Partial Public Class MainForm2

    Inherits Form

    Private Async Sub FillPlaylistFromAutoDj(ByVal trackCount As Integer)
        ' IsHealthy acts as a busy flag here: set True before the await and False after appending,
        ' so a call arriving mid-generation does nothing.
        If Not IsHealthy Then
            IsHealthy = True
            Dim NewItems As New List(Of TrackPlayer)
            ' Generation runs on a thread-pool thread; the result replaces the empty list created
            ' above.
            NewItems = Await Task.Run(Function() AutoDjEngine.GeneratePlaylist(Vars.RotationID, trackCount, 0))
            ' RecordCount counts consecutive empty batches, e.g. three empty results in a row give
            ' 3, and any non-empty batch resets it to 0.
            If NewItems.Count = 0 Then
                RecordCount += 1
            Else
                RecordCount = 0
            End If
            Vars.Playlist.AddRange(NewItems)
            ' Set even when the batch was empty.
            PlaylistChanged = True
            IsHealthy = False
        End If
    End Sub

    Private Delegate Sub FeatureStateHandler(ByVal feature As Features, ByVal e As Object)
    Private Class FeatureNotice

        Public Property Feature As Features
        Public Property Value As Object
            Set(newValue As Object)
                _value = newValue
            End Set
            Get
                Return _value
            End Get
        End Property

        Public Sub New(featureValue As Features, state As Object)
            Me.Feature = featureValue
            Me.Value = state
        End Sub
        Private _value As Object
    End Class
    Private Delegate Sub ActionHandler()
    Private Delegate Sub ActionDispatcher(EvData As String)
    Private Delegate Sub CommandHandler(EventContent As List(Of String))
    Private Delegate Sub ChannelsHandler(xChannels() As Integer)
    Private Delegate Sub PlaylistHandler(ByVal thisPlaylist As TrackPlayer)
    Private Class CueEvent
        Public Number As Integer = 0
        Public Timestamp As Date

        Public Sub New(eventNumber As Integer, eventTime As Date)
            Number = eventNumber
            Timestamp = eventTime
        End Sub

        ''' <summary>
        ''' Only the number is returned, so the timestamp never appears when the event is shown as
        ''' text.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return Number.ToString()
        End Function
    End Class

End Class
