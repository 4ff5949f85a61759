' Splits one artist string into separate artists on literal separators read, pipe-delimited, from
' a settings file, and falls back to a built-in list when reading fails.
Imports System.IO

Class UpdateTracks

    Friend Function UpdatePlayedTracks(ByVal ArtistString As String) As String()

        Dim Separators As String() = Nothing
        Dim Artists As String() = Nothing

        'Select artists seperators from the settings file
        Dim SettingsFile As String = Nothing
        Try
            Using sr As StreamReader = New StreamReader("settings_artists.txt")
                SettingsFile = sr.ReadToEnd().TrimEnd(ControlChars.Cr, ControlChars.Lf)
            End Using
        Catch myerror As Exception
        End Try
        If SettingsFile Is Nothing Then SettingsFile = "F.|f.|Ft.|ft.|Feat.|feat.|Featuring|featuring|;|,"

        Separators = SettingsFile.Split({"|"c}, StringSplitOptions.RemoveEmptyEntries)
        If Separators.Length = 0 Then Return {ArtistString}
        ' With the default list, "A ft. B, C" gives "A ", " B" and " C": pieces aren't trimmed.
        Artists = ArtistString.Split(Separators, StringSplitOptions.RemoveEmptyEntries)
        If Artists Is Nothing Then Return {ArtistString}
        Return Artists
    End Function

End Class
