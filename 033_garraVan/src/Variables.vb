''' <summary>
''' Returns what a new PVariables' ProcessVariables gives for the text, song and urlEncode flag.
''' </summary>
Public Class Variables
    Public Shared Function Update(originalData As String, NowPlaying As SongData, Optional urlEncode As Boolean = False) As String
        Dim data As New PVariables
        Update = data.ProcessVariables(originalData, NowPlaying, urlEncode)
        data = Nothing
    End Function
End Class
