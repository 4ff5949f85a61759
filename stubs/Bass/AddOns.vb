' Stand-in for the BASS sound library (no sound device; plays nothing).
' Add-ons: BASSmix (mixer streams holding source channels), BASS_FX (effect parameters kept) and
' the tag reader (tags read with TagLibSharp).
Imports System.IO
Imports Un4seen.Bass

Namespace Un4seen.Bass.AddOn.Mix

    Public Enum BASSMIXEnvelope
        BASS_MIXER_ENV_FREQ = 1
        BASS_MIXER_ENV_VOL = 2
        BASS_MIXER_ENV_PAN = 3
    End Enum

    Public Structure BASS_MIXER_NODE
        Public pos As Long
        Public val As Single
        Public Sub New(pos As Long, val As Single)
            Me.pos = pos
            Me.val = val
        End Sub
    End Structure

    ''' <summary>Mixer streams: a source's position advances while the mixer plays and the source is not paused.</summary>
    Public NotInheritable Class BassMix

        Public Shared Function FreeMe() As Boolean
            Return True
        End Function

        Public Shared Function BASS_Mixer_StreamCreate(freq As Integer, chans As Integer, flags As BASSFlag) As Integer
            SyncLock Engine.Lock
                Return Engine.AddChan(ChanKind.Mixer, flags And Not BASSFlag.BASS_STREAM_PRESCAN, freq, chans).Handle
            End SyncLock
        End Function

        Public Shared Function BASS_Mixer_StreamAddChannel(handle As Integer, channel As Integer, flags As BASSFlag) As Boolean
            SyncLock Engine.Lock
                Dim m As Chan = Engine.GetChan(handle)
                If m Is Nothing OrElse m.Kind <> ChanKind.Mixer Then Return Engine.Fail(BASSError.BASS_ERROR_HANDLE)
                Dim c As Chan = Engine.GetChan(channel)
                If c Is Nothing Then Return False
                If Not c.IsDecode Then Return Engine.Fail(BASSError.BASS_ERROR_DECODE)
                c.Settle(Engine.Now())
                c.Mixer = m
                c.MixFlags = flags
                c.MixPaused = (flags And BASSFlag.BASS_MIXER_PAUSE) <> 0
            End SyncLock
            Return Engine.Ok()
        End Function

        Public Shared Function BASS_Mixer_ChannelRemove(handle As Integer) As Boolean
            SyncLock Engine.Lock
                Dim c As Chan = Source(handle)
                If c Is Nothing Then Return False
                c.Settle(Engine.Now())
                c.Mixer = Nothing
            End SyncLock
            Return Engine.Ok()
        End Function

        Public Shared Function BASS_Mixer_ChannelPlay(handle As Integer) As Boolean
            Return SetPaused(handle, False)
        End Function

        Public Shared Function BASS_Mixer_ChannelPause(handle As Integer) As Boolean
            Return SetPaused(handle, True)
        End Function

        Public Shared Function BASS_Mixer_ChannelIsActive(handle As Integer) As BASSActive
            SyncLock Engine.Lock
                Dim c As Chan = Source(handle)
                If c Is Nothing OrElse c.Active() = BASSActive.BASS_ACTIVE_STOPPED Then Return BASSActive.BASS_ACTIVE_STOPPED
                Return If(c.MixPaused, BASSActive.BASS_ACTIVE_PAUSED, BASSActive.BASS_ACTIVE_PLAYING)
            End SyncLock
        End Function

        Public Shared Function BASS_Mixer_ChannelSetPosition(handle As Integer, pos As Long) As Boolean
            SyncLock Engine.Lock
                If Source(handle) Is Nothing Then Return False
            End SyncLock
            Return Bass.BASS_ChannelSetPosition(handle, pos)
        End Function

        Public Shared Function BASS_Mixer_ChannelSetPosition(handle As Integer, pos As Long, mode As BASSMode) As Boolean
            Return BASS_Mixer_ChannelSetPosition(handle, pos)
        End Function

        ''' <summary>Keeps the envelope nodes of a source (positions in the mixer's bytes).</summary>
        Public Shared Function BASS_Mixer_ChannelSetEnvelope(handle As Integer, type As BASSMIXEnvelope, nodes As BASS_MIXER_NODE()) As Boolean
            SyncLock Engine.Lock
                Dim c As Chan = Source(handle)
                If c Is Nothing Then Return False
                c.Envelope = nodes
                c.EnvelopeStart = c.Mixer.Pos(Engine.Now())
            End SyncLock
            Return Engine.Ok()
        End Function

        ''' <summary>
        ''' The envelope's position (mixer bytes since it was set) and its value there: the first node's
        ''' before it, the last node's after it, in a straight line between two nodes.
        ''' </summary>
        Public Shared Function BASS_Mixer_ChannelGetEnvelopePos(handle As Integer, type As BASSMIXEnvelope, ByRef value As Single) As Long
            SyncLock Engine.Lock
                Dim c As Chan = Source(handle)
                If c Is Nothing OrElse c.Envelope Is Nothing OrElse c.Envelope.Length = 0 Then Return -1
                Dim pos As Long = c.Mixer.Pos(Engine.Now()) - c.EnvelopeStart
                Dim n As BASS_MIXER_NODE() = c.Envelope
                Dim i As Integer = Array.FindIndex(n, Function(x) x.pos > pos)
                If i = 0 Then
                    value = n(0).val
                ElseIf i < 0 Then
                    value = n(n.Length - 1).val
                Else
                    value = n(i - 1).val + (n(i).val - n(i - 1).val) * CSng((pos - n(i - 1).pos) / (n(i).pos - n(i - 1).pos))
                End If
                Engine.Ok()
                Return pos
            End SyncLock
        End Function

        Private Shared Function SetPaused(handle As Integer, paused As Boolean) As Boolean
            SyncLock Engine.Lock
                Dim c As Chan = Source(handle)
                If c Is Nothing Then Return False
                c.Settle(Engine.Now())
                c.MixPaused = paused
            End SyncLock
            Return Engine.Ok()
        End Function

        ''' <summary>The channel if it is plugged into a mixer; otherwise Nothing with BASS_ERROR_HANDLE.</summary>
        Private Shared Function Source(handle As Integer) As Chan
            Dim c As Chan = Engine.GetChan(handle)
            If c IsNot Nothing AndAlso c.Mixer IsNot Nothing AndAlso Engine.Channels.ContainsKey(c.Mixer.Handle) Then Return c
            Engine.Fail(BASSError.BASS_ERROR_HANDLE)
            Return Nothing
        End Function
    End Class

End Namespace

Namespace Un4seen.Bass.AddOn.Fx

    Public NotInheritable Class BassFx
        Public Const BASSFXVERSION As Integer = &H204

        Public Shared Function FreeMe() As Boolean
            Return True
        End Function

        Public Shared Function BASS_FX_GetVersion() As Integer
            Return BASSFXVERSION << 16
        End Function
    End Class

    Public Structure BASS_BFX_ENV_NODE
        Public pos As Double
        Public val As Single
        Public Sub New(pos As Double, val As Single)
            Me.pos = pos
            Me.val = val
        End Sub
    End Structure

    Public Class BASS_BFX_VOLUME_ENV
        Public lChannel As Integer = -1
        Public lNodeCount As Integer
        Public pNodes As BASS_BFX_ENV_NODE()
        Public bFollow As Boolean = True
        Public Sub New(nodes As BASS_BFX_ENV_NODE())
            pNodes = nodes
            lNodeCount = If(nodes Is Nothing, 0, nodes.Length)
        End Sub
    End Class

    ''' <summary>Dynamic amplification ("AGC") parameters.</summary>
    Public Class BASS_BFX_DAMP
        Public fTarget As Single = 1
        Public fQuiet As Single
        Public fRate As Single
        Public fGain As Single
        Public fDelay As Single
        Public lChannel As Integer = -1

        Public Sub Preset_Hard()
            fTarget = 1.0F : fQuiet = 0.0F : fRate = 0.02F : fGain = 1.0F : fDelay = 0.5F
        End Sub
    End Class

End Namespace

Namespace Un4seen.Bass.AddOn.Tags

    ''' <summary>Tags of a file or stream; New(FileName) starts the title as the bare file name.</summary>
    Public Class TAG_INFO
        Public filename As String = ""
        Public title As String = ""
        Public artist As String = ""
        Public album As String = ""
        Public albumartist As String = ""
        Public year As String = ""
        Public comment As String = ""
        Public genre As String = ""
        Public track As String = ""
        Public disc As String = ""
        Public composer As String = ""
        Public copyright As String = ""
        Public publisher As String = ""
        Public isrc As String = ""
        Public bpm As String = ""
        Public duration As Double
        Public bitrate As Integer
        Public channelinfo As New BASS_CHANNELINFO
        Friend ReadOnly Native As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Friend ReadOnly Pictures As New List(Of Byte())

        Public Sub New()
        End Sub

        Public Sub New(FileName As String)
            filename = FileName
            Try
                title = Path.GetFileNameWithoutExtension(FileName)
            Catch
                title = FileName
            End Try
        End Sub

        ''' <summary>A native tag by its frame name (e.g. "TOPE"), Nothing when absent.</summary>
        Public Function NativeTag(tagname As String) As String
            Dim v As String = Nothing
            Return If(Native.TryGetValue(tagname, v), v, Nothing)
        End Function

        Public ReadOnly Property PictureCount As Integer
            Get
                Return Pictures.Count
            End Get
        End Property

        Public Function PictureGetImage(i As Integer) As Image
            If i < 0 OrElse i >= Pictures.Count Then Return Nothing
            Try
                Return Image.FromStream(New MemoryStream(Pictures(i)))
            Catch
                Return Nothing
            End Try
        End Function
    End Class

    Public NotInheritable Class BassTags

        ''' <summary>Reads the tags of the channel's file with TagLibSharp; False when none can be read.</summary>
        Public Shared Function BASS_TAG_GetFromFile(handle As Integer, tags As TAG_INFO) As Boolean
            If tags Is Nothing Then Return False
            Dim path As String = Nothing
            SyncLock Engine.Lock
                Dim c As Chan = Engine.GetChan(handle)
                If c Is Nothing Then Return False
                path = If(c.Path, tags.filename)
                FillChannel(c, tags)
            End SyncLock
            If String.IsNullOrEmpty(path) OrElse Not File.Exists(path) Then Return False
            tags.filename = path
            Try
                Using f As TagLib.File = TagLib.File.Create(path)
                    Dim t As TagLib.Tag = f.Tag
                    If Not String.IsNullOrEmpty(t.Title) Then tags.title = t.Title
                    tags.artist = If(t.JoinedPerformers, "")
                    tags.album = If(t.Album, "")
                    tags.albumartist = If(t.JoinedAlbumArtists, "")
                    tags.year = If(t.Year > 0, t.Year.ToString(), "")
                    tags.comment = If(t.Comment, "")
                    tags.genre = If(t.JoinedGenres, "")
                    tags.track = If(t.Track > 0, t.Track.ToString(), "")
                    tags.disc = If(t.Disc > 0, t.Disc.ToString(), "")
                    tags.composer = If(t.JoinedComposers, "")
                    tags.copyright = If(t.Copyright, "")
                    tags.publisher = If(t.Publisher, "")
                    tags.isrc = If(t.ISRC, "")
                    tags.bpm = If(t.BeatsPerMinute > 0, t.BeatsPerMinute.ToString(), "")
                    If f.Properties IsNot Nothing Then
                        If f.Properties.Duration > TimeSpan.Zero Then tags.duration = f.Properties.Duration.TotalSeconds
                        tags.bitrate = f.Properties.AudioBitrate
                    End If
                    For Each p As TagLib.IPicture In t.Pictures
                        If p IsNot Nothing AndAlso p.Data IsNot Nothing Then tags.Pictures.Add(p.Data.Data)
                    Next
                    Dim id3 As TagLib.Id3v2.Tag = TryCast(f.GetTag(TagLib.TagTypes.Id3v2, False), TagLib.Id3v2.Tag)
                    If id3 IsNot Nothing Then
                        For Each fr As TagLib.Id3v2.TextInformationFrame In id3.GetFrames(Of TagLib.Id3v2.TextInformationFrame)()
                            tags.Native(fr.FrameId.ToString()) = String.Join("/", fr.Text)
                        Next
                    End If
                End Using
                Return True
            Catch
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Tags of a stream opened from an address: the server's icy-* headers (name as album, genre,
        ''' description as comment, bitrate). A local file reads as BASS_TAG_GetFromFile.
        ''' </summary>
        Public Shared Function BASS_TAG_GetFromURL(handle As Integer, tags As TAG_INFO) As Boolean
            If tags Is Nothing Then Return False
            SyncLock Engine.Lock
                Dim c As Chan = Engine.GetChan(handle)
                If c Is Nothing Then Return False
                If c.Kind = ChanKind.File Then
                    ' Falls through to the file reader below, outside the lock.
                Else
                    FillChannel(c, tags)
                    Dim v As String = Nothing
                    If c.Headers.TryGetValue("icy-name", v) Then tags.album = v
                    If c.Headers.TryGetValue("icy-genre", v) Then tags.genre = v
                    If c.Headers.TryGetValue("icy-description", v) Then tags.comment = v
                    Dim br As Integer
                    If c.Headers.TryGetValue("icy-br", v) AndAlso Integer.TryParse(v.Split(","c)(0), br) Then tags.bitrate = br
                    Return True
                End If
            End SyncLock
            Return BASS_TAG_GetFromFile(handle, tags)
        End Function

        Private Shared Sub FillChannel(c As Chan, tags As TAG_INFO)
            tags.channelinfo = New BASS_CHANNELINFO With {.freq = c.Freq, .chans = c.Chans, .flags = c.Flags, .filename = c.Path}
            If c.LenBytes >= 0 Then tags.duration = c.LenBytes / CDbl(c.BytesPerSecond)
        End Sub
    End Class

End Namespace
