' Stand-in for System.Speech.Synthesis (the Windows speech engine), which Mono lacks and NuGet serves
' only for Windows. Only the members that 019_PluginTTS calls. No speech engine: the one voice it
' offers renders silence, a 16-bit mono 22050 Hz WAV as long as the text would take at the set rate.
Imports System.Collections.ObjectModel
Imports System.IO

Namespace System.Speech.Synthesis

    Public Class VoiceInfo
        Public ReadOnly Property Name As String
        Friend Sub New(name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class InstalledVoice
        Public ReadOnly Property VoiceInfo As VoiceInfo
        Public Property Enabled As Boolean = True
        Friend Sub New(info As VoiceInfo)
            VoiceInfo = info
        End Sub
    End Class

    Public Class SpeechSynthesizer

        Private Const SampleRate As Integer = 22050
        ''' <summary>Characters per second at rate 0.</summary>
        Private Const CharsPerSecond As Double = 14
        Private Shared ReadOnly Voices As New List(Of InstalledVoice) From {New InstalledVoice(New VoiceInfo("Stand-in Silent Voice"))}
        Private output As Stream = Nothing
        Private _rate As Integer = 0
        Private _volume As Integer = 100

        Public Function GetInstalledVoices() As ReadOnlyCollection(Of InstalledVoice)
            Return Voices.AsReadOnly()
        End Function

        Public Sub SelectVoice(name As String)
            If Not Voices.Exists(Function(v) v.VoiceInfo.Name = name AndAlso v.Enabled) Then Throw New ArgumentException("Cannot set voice. No matching voice is installed or the voice was disabled.")
        End Sub

        ''' <summary>-10 (slowest) to 10 (fastest); each 10 steps speed speech up threefold.</summary>
        Public Property Rate As Integer
            Get
                Return _rate
            End Get
            Set(value As Integer)
                If value < -10 OrElse value > 10 Then Throw New ArgumentOutOfRangeException(NameOf(Rate))
                _rate = value
            End Set
        End Property

        Public Property Volume As Integer
            Get
                Return _volume
            End Get
            Set(value As Integer)
                If value < 0 OrElse value > 100 Then Throw New ArgumentOutOfRangeException(NameOf(Volume))
                _volume = value
            End Set
        End Property

        Public Sub SetOutputToWaveStream(audioDestination As Stream)
            output = audioDestination
        End Sub

        Public Sub SetOutputToNull()
            output = Nothing
        End Sub

        ''' <summary>Writes the WAV to the wave stream set; with no stream there is nothing to play it on.</summary>
        Public Sub Speak(textToSpeak As String)
            If output Is Nothing Then Exit Sub
            Dim seconds As Double = Math.Max(0.2, textToSpeak.Length / CharsPerSecond) / Math.Pow(3, _rate / 10)
            Dim dataBytes As Integer = CInt(seconds * SampleRate) * 2
            Dim w As New BinaryWriter(output)
            w.Write(Text.Encoding.ASCII.GetBytes("RIFF"))
            w.Write(36 + dataBytes)
            w.Write(Text.Encoding.ASCII.GetBytes("WAVEfmt "))
            w.Write(16)
            w.Write(CShort(1))
            w.Write(CShort(1))
            w.Write(SampleRate)
            w.Write(SampleRate * 2)
            w.Write(CShort(2))
            w.Write(CShort(16))
            w.Write(Text.Encoding.ASCII.GetBytes("data"))
            w.Write(dataBytes)
            w.Write(New Byte(dataBytes - 1) {})
            w.Flush()
        End Sub
    End Class

End Namespace
