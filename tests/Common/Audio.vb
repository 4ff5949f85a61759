Imports System.IO
Imports garraVan
Imports Un4seen.Bass
Imports Un4seen.Bass.AddOn.Mix

Namespace Tests.Common

    ''' <summary>
    ''' Playback as the program sets it up at start (020 MainForm.Startup): BASS device 1 started and the
    ''' main mixer playing, again after a closed main window freed BASS; and WAV files of silence.
    ''' </summary>
    Public NotInheritable Class Audio

        Public Shared Sub Start()
            If Vars.MainMixer <> 0 AndAlso Bass.BASS_ChannelIsActive(Vars.MainMixer) = BASSActive.BASS_ACTIVE_PLAYING Then Return
            Bass.BASS_Init(1, 44100, BASSInit.BASS_DEVICE_DEFAULT, IntPtr.Zero)
            Vars.MainMixer = BassMix.BASS_Mixer_StreamCreate(44100, 2, BASSFlag.BASS_MIXER_NONSTOP)
            Bass.BASS_ChannelPlay(Vars.MainMixer, False)
        End Sub

        ''' <summary>Writes a 16-bit stereo 44.1 kHz WAV of silence lasting seconds.</summary>
        Public Shared Function Wav(path As String, seconds As Double) As String
            Dim data As Integer = CInt(seconds * 44100) * 4
            Using w As New BinaryWriter(File.Create(path))
                w.Write(Text.Encoding.ASCII.GetBytes("RIFF")) : w.Write(36 + data) : w.Write(Text.Encoding.ASCII.GetBytes("WAVEfmt "))
                w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(2)) : w.Write(44100) : w.Write(44100 * 4) : w.Write(CShort(4)) : w.Write(CShort(16))
                w.Write(Text.Encoding.ASCII.GetBytes("data")) : w.Write(data) : w.Write(New Byte(data - 1) {})
            End Using
            Return path
        End Function

    End Class

End Namespace
