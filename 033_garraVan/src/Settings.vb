' Stores program settings as Key/Value rows in XML files beside the executable, and moves them
' between those files and the shared fields of Vars. The shared Item property picks a file from
' the sender name and loads it into a DataSet with one "Settings" table of Key and Value string
' columns. It then either returns a value or writes one back. The getter also records the default
' for any key it cannot find, so a first LoadSettings run fills each file with defaults.
' SaveSettings and LoadSettings call Item once per key, so each key costs its own read and, for
' sets, its own full rewrite.
Imports System.Globalization
Imports System.IO
Imports System.Windows.Forms
Imports Bass.Net

''' <summary>
''' Has only shared members and keeps no state between calls; every access works from the file on
''' disk.
''' </summary>
Public Class Settings
    ''' <summary>
    ''' The key is spliced into a DataTable.Select filter, so single quotes are doubled first: key
    ''' O'Brien becomes the filter Key = 'O''Brien'. The getter returns defaultValue whenever the
    ''' lookup fails or the stored text is empty, while the setter ignores defaultValue entirely.
    ''' </summary>
    Public Shared Property Item(ByVal sender As String, ByVal key As String, Optional ByVal defaultValue As String = "") As String
        Get

            ' Starts empty so every path that finds nothing falls through to the default check
            ' before the Return.
            Dim valueToReturn As String = String.Empty

            'Lets check if this settings file already exists
            Dim settingsFile As String = ""
            ' The test is case-sensitive and matches anywhere in the name: "MyPlugin" maps to
            ' StartupPath\Plugins\MyPlugin.xml, while "settings_general" maps to
            ' StartupPath\settings_general.xml.
            If sender.Contains("Plugin") Then
                settingsFile = Application.StartupPath & "\Plugins\" & sender & ".xml"
            Else
                settingsFile = Application.StartupPath & "\" & sender & ".xml"
            End If
            Using ds As New DataSet
                ' The DataSet locale is passed to its tables and governs how they compare strings
                ' when evaluating the Select filter.
                ds.Locale = CultureInfo.CurrentCulture
                If File.Exists(settingsFile) Then
                    ' A file that exists but cannot be parsed leaves failed True, so the getter
                    ' neither reads nor rewrites it and simply returns the default.
                    Dim failed = False
                    Try
                        ds.ReadXml(settingsFile)
                    Catch ex As Exception
                        failed = True
                    End Try
                    If failed = False Then
                        Dim drArr = ds.Tables("Settings").Select("Key = '" & Replace(key, "'", "''") & "'")
                        ' Exactly one matching row counts as found; with zero matches, or with
                        ' duplicates, the branch below appends a new row holding the default and
                        ' the default is returned.
                        If drArr.Length = 1 Then
                            ' A stored empty string is still replaced by defaultValue further
                            ' down.
                            valueToReturn = drArr(0)("Value").ToString
                        Else
                            Try
                                ' Appending and saving the default means the next read finds the
                                ' key, so the file comes to list every key the program has asked
                                ' for.
                                Dim dr As DataRow = ds.Tables("Settings").NewRow()
                                dr("Key") = key
                                dr("Value") = defaultValue
                                ds.Tables("Settings").Rows.Add(dr)
                                ' Write errors are swallowed, so a read-only folder still yields
                                ' the default, just without recording it.
                                ds.WriteXml(settingsFile)
                            Catch ex As Exception

                            End Try

                        End If
                    End If


                Else
                    ' With no file yet, the schema is built in memory so WriteXml produces a file
                    ' containing only this key and its default; later keys are appended by the
                    ' branch above.
                    ds.Tables.Add("Settings")
                    ds.Tables(0).Columns.Add("Key", GetType(String))
                    ds.Tables(0).Columns.Add("Value", GetType(String))
                    Dim dr As DataRow = ds.Tables("Settings").NewRow()
                    dr("Key") = key
                    dr("Value") = defaultValue
                    ds.Tables("Settings").Rows.Add(dr)
                    Try
                        ds.WriteXml(settingsFile)
                    Catch ex As Exception
                    End Try
                End If

            End Using

            'return value
            If String.IsNullOrEmpty(valueToReturn) Then valueToReturn = defaultValue
            ' Because of the empty check just above, a value saved as "" always reads back as
            ' defaultValue.
            Return valueToReturn
        End Get
        Set(ByVal value As String)
            'Lets check if this settings file already exists
            Dim settingsFile As String = ""
            ' Same file-naming rule as the getter, so a set and a later get with the same sender
            ' always touch the same file.
            If sender.Contains("Plugin") Then
                settingsFile = Application.StartupPath & "\Plugins\" & sender & ".xml"
            Else
                settingsFile = Application.StartupPath & "\" & sender & ".xml"
            End If
            Using ds As New DataSet
                ds.Locale = CultureInfo.CurrentCulture
                If File.Exists(settingsFile) Then
                    Try
                        ' Read errors are ignored; if the read fails or yields no "Settings"
                        ' table, the Select below throws, drArr stays Nothing, and the final
                        ' branch rebuilds the table.
                        ds.ReadXml(settingsFile)
                    Catch ex As Exception

                    End Try

                Else
                    Try
                        ' Creates an empty placeholder and disposes the stream at once so the
                        ' handle is released before WriteXml opens the same path.
                        File.Create(settingsFile).Dispose()
                    Catch ex As Exception

                    End Try

                    ds.Tables.Add("Settings")
                    ds.Tables(0).Columns.Add("Key", GetType(String))
                    ds.Tables(0).Columns.Add("Value", GetType(String))
                End If
                ' Nothing means no usable table was found, as distinct from an empty array, which
                ' means the table exists but the key is new.
                Dim drArr As DataRow() = Nothing
                Try
                    drArr = ds.Tables("Settings").Select("Key = '" & Replace(key, "'", "''") & "'")
                Catch ex As Exception

                End Try

                If drArr IsNot Nothing Then
                    If drArr.Length > 0 Then
                        ' Only the first match is updated; if duplicates exist, the getter, which
                        ' needs exactly one match, keeps returning its default.
                        drArr(0)("Value") = value
                    Else
                        Dim dr As DataRow = ds.Tables("Settings").NewRow()
                        dr("Key") = key
                        dr("Value") = value
                        ds.Tables("Settings").Rows.Add(dr)
                    End If
                Else
                    ' Reached when the Select failed, for example after an unreadable or empty
                    ' file; a fresh table is added and holds only this key.
                    ds.Tables.Add("Settings")
                    ds.Tables(0).Columns.Add("Key", GetType(String))
                    ds.Tables(0).Columns.Add("Value", GetType(String))
                    Dim dr As DataRow = ds.Tables("Settings").NewRow()
                    dr("Key") = key
                    dr("Value") = value
                    ds.Tables("Settings").Rows.Add(dr)
                End If
                Try
                    ds.WriteXml(settingsFile)
                Catch ex As Exception
                    ' Unlike the getter, write failures propagate to the caller, so SaveSettings
                    ' stops at the first key it cannot save and leaves later keys untouched.
                    Throw
                End Try

            End Using

        End Set
    End Property

    ''' <summary>
    ''' Writes every value through the setter, one file rewrite per key. ToString on numeric fields
    ''' uses the current culture, so decimal values are written in local format and must be read
    ''' back the same way.
    ''' </summary>
    Public Shared Sub SaveSettings()
        Settings.Item("settings_general", "Priority") = Vars.ProgramPriority.ToString
        Settings.Item("settings_general", "Language") = Vars.AppplicationLanguage.ToString
        Settings.Item("settings_general", "StationName") = Vars.StationName
        Settings.Item("settings_general", "StationSlogan") = Vars.StationSlogan
        'BASS Configs
        Settings.Item("settings_general", "BASS_CONFIG_BUFFER") = Vars.BASS_CONFIG_BUFFER.ToString
        Settings.Item("settings_general", "BASS_CONFIG_REC_BUFFER") = Vars.BASS_CONFIG_REC_BUFFER.ToString
        Settings.Item("settings_general", "BASS_CONFIG_MIXER_BUFFER") = Vars.BASS_CONFIG_MIXER_BUFFER.ToString
        Settings.Item("settings_general", "BASS_CONFIG_VISTA_TRUEPOS") = Vars.BASS_CONFIG_VISTA_TRUEPOS.ToString
        ' Each device pair is stored as two keys: index 0 under the sc_ name and index 1 under the
        ' ch_ name. The cue pair uses the names sc_monitor and ch_monitor, which LoadSettings must
        ' match.
        Settings.Item("settings_soundcards", "sc_main") = Vars.sc_main(0).ToString
        Settings.Item("settings_soundcards", "ch_main") = Vars.sc_main(1).ToString
        Settings.Item("settings_soundcards", "sc_monitor") = Vars.sc_cue(0).ToString
        Settings.Item("settings_soundcards", "ch_monitor") = Vars.sc_cue(1).ToString
        Settings.Item("settings_soundcards", "sc_sweeper") = Vars.sc_sweeper(0).ToString
        Settings.Item("settings_soundcards", "ch_sweeper") = Vars.sc_sweeper(1).ToString
        Settings.Item("settings_soundcards", "sc_vt") = Vars.sc_vt(0).ToString
        Settings.Item("settings_soundcards", "ch_vt") = Vars.sc_vt(1).ToString
        Settings.Item("settings_soundcards", "sc_carts") = Vars.sc_carts(0).ToString
        Settings.Item("settings_soundcards", "ch_carts") = Vars.sc_carts(1).ToString
        Settings.Item("settings_soundcards", "sc_aux1") = Vars.sc_aux1(0).ToString
        Settings.Item("settings_soundcards", "ch_aux1") = Vars.sc_aux1(1).ToString
        Settings.Item("settings_soundcards", "sc_aux2") = Vars.sc_aux2(0).ToString
        Settings.Item("settings_soundcards", "ch_aux2") = Vars.sc_aux2(1).ToString
        Settings.Item("settings_soundcards", "sc_aux3") = Vars.sc_aux3(0).ToString
        Settings.Item("settings_soundcards", "ch_aux3") = Vars.sc_aux3(1).ToString
        Settings.Item("settings_soundcards", "sc_aux4") = Vars.sc_aux4(0).ToString
        Settings.Item("settings_soundcards", "ch_aux4") = Vars.sc_aux4(1).ToString
        Settings.Item("settings_soundcards", "sc_aux5") = Vars.sc_aux5(0).ToString
        Settings.Item("settings_soundcards", "ch_aux5") = Vars.sc_aux5(1).ToString
        Settings.Item("settings_soundcards", "sc_input") = Vars.sc_input(0).ToString
        Settings.Item("settings_soundcards", "ch_input") = Vars.sc_input(1).ToString
        'settings_general
        Settings.Item("settings_general", "in_Fade2Input") = Vars.in_Fade2Input.ToString
        Settings.Item("settings_general", "vol_onsweeper") = Vars.vol_onsweeper.ToString
        Settings.Item("settings_general", "vol_overlay") = Vars.vol_overlay.ToString
        Settings.Item("settings_general", "vol_vt") = Vars.vol_vt.ToString
        Settings.Item("settings_general", "dur_fadeout") = Vars.dur_fadeout.ToString
        Settings.Item("settings_general", "volume_out") = Vars.volume_out.ToString
        Settings.Item("settings_general", "remove_silence") = Vars.remove_silence.ToString
        Settings.Item("settings_general", "ThresholdStart") = Vars.ThresholdStart.ToString
        Settings.Item("settings_general", "ThresholdNext") = Vars.ThresholdNext.ToString
        Settings.Item("settings_general", "ThresholdEnd") = Vars.ThresholdEnd.ToString
        Settings.Item("settings_general", "full_clock") = Vars.full_clock.ToString
        Settings.Item("settings_general", "SearchResult") = Vars.SearchResult.ToString
        Settings.Item("settings_general", "AlwaysOnTop") = Vars.AlwaysOnTop.ToString
        Settings.Item("settings_general", "Minimize2Tray") = Vars.Minimize2Tray.ToString
        Settings.Item("settings_general", "RotationID") = Vars.RotationID.ToString
        Settings.Item("settings_general", "DateFormat") = Vars.DateFormat.ToString
        Settings.Item("settings_general", "AutoDJStart") = Vars.AutoDJStart.ToString
        Settings.Item("settings_general", "AutoPlay") = Vars.AutoPlay.ToString
        Settings.Item("settings_general", "RepeatTrackInterval") = Vars.RepeatTrackInterval.ToString
        Settings.Item("settings_general", "RepeatArtistInteval") = Vars.RepeatArtistInteval.ToString
        Settings.Item("settings_general", "ReducePriorityBy") = Vars.ReducePriorityBy.ToString()
        Settings.Item("settings_general", "ArtistSeparation") = Vars.ArtistSeparation.ToString
        Settings.Item("settings_general", "ResetSubcategories") = Vars.ResetSubcategories.ToString
        Settings.Item("settings_general", "SweeperIntroOverride") = Vars.SweeperIntroOverride.ToString
        Settings.Item("settings_general", "SweeperOverrideFit") = Vars.SweeperOverrideFit.ToString
        ' One color key and one title key per track type, named from TypeName, for example Color_
        ' followed by the name.
        For Each trackTypeDays As Tracks.TrackTypesData In Vars.TypesData
            Settings.Item("settings_titles", "Color_" & trackTypeDays.TypeName) = trackTypeDays.TypeColor.ToString
            ' The third argument has no effect here because the setter ignores defaultValue; the
            ' same applies to the InputFadeIn and InputFadeOut lines below.
            Settings.Item("settings_titles", "Title_" & trackTypeDays.TypeName, "$artist$ - $title$") = trackTypeDays.TypeTitle
        Next
        Settings.Item("settings_titles", "EnableLineInTitle") = Vars.EnableLineInTitle.ToString
        Settings.Item("settings_titles", "LineInTitle") = Vars.LineInTitle
        Settings.Item("settings_general", "ShowInfoWindow") = Vars.ShowInfoWindow.ToString
        Settings.Item("settings_general", "DefaultTrackPriority") = Vars.DefaultTrackPriority.ToString
        Settings.Item("settings_general", "ShortcutButton1") = Vars.ShortcutButton1
        Settings.Item("settings_general", "ShortcutButton2") = Vars.ShortcutButton2
        Settings.Item("settings_general", "ShortcutButton3") = Vars.ShortcutButton3
        Settings.Item("settings_general", "ShortcutButton4") = Vars.ShortcutButton4
        Settings.Item("settings_general", "ShortcutButton5") = Vars.ShortcutButton5
        Settings.Item("settings_general", "LogActive") = Vars.LogActive.ToString
        Settings.Item("settings_general", "RightZonesDivider") = Vars.RightZonesDivider.ToString

        Settings.Item("settings_general", "EnableArtwork") = Vars.EnableArtwork.ToString
        Settings.Item("settings_general", "ArtworkPath") = Vars.ArtworkPath.ToString

        Settings.Item("settings_general", "DAYS_2_KEEP_HISTORY") = Vars.DAYS_2_KEEP_HISTORY.ToString
        Settings.Item("settings_soundcards", "InputFadeIn", "0") = Vars.InputFadeIn.ToString
        Settings.Item("settings_soundcards", "InputFadeOut", "2500") = Vars.InputFadeOut.ToString

        Settings.Item("settings_general", "ColorPlayed") = Vars.ColorPlayed.ToString
        Settings.Item("settings_general", "ColorDisabled") = Vars.ColorDisabled.ToString

        ' The key name HighlightArtist differs from the field name; LoadSettings reads the same
        ' key back into HighPlayedArtists.
        Settings.Item("settings_general", "HighlightArtist") = Vars.HighPlayedArtists.ToString

        ' The key PreloadTracks is paired with the field preLoadTrack in both routines.
        Settings.Item("settings_general", "PreloadTracks") = Vars.preLoadTrack.ToString
        Settings.Item("settings_general", "StopFadeDuration") = Vars.stopFadeDuration.ToString

    End Sub

    ''' <summary>
    ''' Item returns text, so any field that is not a String receives it through Visual Basic's
    ''' implicit conversion, which throws on text that does not parse, such as a hand-edited "abc".
    ''' Missing keys are written with their defaults by the getter, so a first run seeds the files.
    ''' </summary>
    Public Shared Sub LoadSettings()
        ' The defaults here are the values a fresh install gets and are written into
        ' settings_general.xml on first read.
        Vars.ProgramPriority = Settings.Item("settings_general", "Priority", "2")
        Vars.AppplicationLanguage = Settings.Item("settings_general", "Language", "English (United States)")
        Vars.StationName = Settings.Item("settings_general", "StationName", "Your Station Name")
        Vars.StationSlogan = Settings.Item("settings_general", "StationSlogan", "Your Station Slogan")
        Vars.BASS_CONFIG_BUFFER = Settings.Item("settings_general", "BASS_CONFIG_BUFFER", "400")
        Vars.BASS_CONFIG_REC_BUFFER = Settings.Item("settings_general", "BASS_CONFIG_REC_BUFFER", "2000")
        Vars.BASS_CONFIG_MIXER_BUFFER = Settings.Item("settings_general", "BASS_CONFIG_MIXER_BUFFER", "1")
        Vars.BASS_CONFIG_VISTA_TRUEPOS = Settings.Item("settings_general", "BASS_CONFIG_VISTA_TRUEPOS", "True")
        ' Every output device pair defaults to "1" for index 0 and "0" for index 1.
        Vars.sc_main(0) = Settings.Item("settings_soundcards", "sc_main", "1")
        Vars.sc_main(1) = Settings.Item("settings_soundcards", "ch_main", "0")

        Vars.sc_cue(0) = Settings.Item("settings_soundcards", "sc_monitor", "1")
        Vars.sc_cue(1) = Settings.Item("settings_soundcards", "ch_monitor", "0")

        Vars.sc_sweeper(0) = Settings.Item("settings_soundcards", "sc_sweeper", "1")
        Vars.sc_sweeper(1) = Settings.Item("settings_soundcards", "ch_sweeper", "0")

        Vars.sc_vt(0) = Settings.Item("settings_soundcards", "sc_vt", "1")
        Vars.sc_vt(1) = Settings.Item("settings_soundcards", "ch_vt", "0")

        Vars.sc_carts(0) = Settings.Item("settings_soundcards", "sc_carts", "1")
        Vars.sc_carts(1) = Settings.Item("settings_soundcards", "ch_carts", "0")

        Vars.sc_aux1(0) = Settings.Item("settings_soundcards", "sc_aux1", "1")
        Vars.sc_aux1(1) = Settings.Item("settings_soundcards", "ch_aux1", "0")
        Vars.sc_aux2(0) = Settings.Item("settings_soundcards", "sc_aux2", "1")
        Vars.sc_aux2(1) = Settings.Item("settings_soundcards", "ch_aux2", "0")
        Vars.sc_aux3(0) = Settings.Item("settings_soundcards", "sc_aux3", "1")
        Vars.sc_aux3(1) = Settings.Item("settings_soundcards", "ch_aux3", "0")
        Vars.sc_aux4(0) = Settings.Item("settings_soundcards", "sc_aux4", "1")
        Vars.sc_aux4(1) = Settings.Item("settings_soundcards", "ch_aux4", "0")
        Vars.sc_aux5(0) = Settings.Item("settings_soundcards", "sc_aux5", "1")
        Vars.sc_aux5(1) = Settings.Item("settings_soundcards", "ch_aux5", "0")
        'input
        Vars.sc_input(0) = Settings.Item("settings_soundcards", "sc_input", "-100")
        ' Both input values default to -100, unlike the output pairs above.
        Vars.sc_input(1) = Settings.Item("settings_soundcards", "ch_input", "-100")



        'settings_general
        Vars.in_Fade2Input = Settings.Item("settings_general", "in_Fade2Input", "False")
        Vars.vol_onsweeper = Settings.Item("settings_general", "vol_onsweeper", "4")
        Vars.vol_overlay = Settings.Item("settings_general", "vol_overlay", "2")
        Vars.vol_vt = Settings.Item("settings_general", "vol_vt", "2")
        Vars.dur_fadeout = Settings.Item("settings_general", "dur_fadeout", "1500")
        Vars.volume_out = Settings.Item("settings_general", "volume_out", "40")
        Vars.remove_silence = Settings.Item("settings_general", "remove_silence", "True")
        Vars.ThresholdStart = Settings.Item("settings_general", "ThresholdStart", "-25")
        Vars.ThresholdNext = Settings.Item("settings_general", "ThresholdNext", "-15")
        Vars.ThresholdEnd = Settings.Item("settings_general", "ThresholdEnd", "-28")
        Vars.full_clock = Settings.Item("settings_general", "full_clock", "False")
        Vars.SearchResult = Settings.Item("settings_general", "SearchResult", "100")
        Vars.AlwaysOnTop = Settings.Item("settings_general", "AlwaysOnTop", "False")
        Vars.Minimize2Tray = Settings.Item("settings_general", "Minimize2Tray", "False")
        Vars.RotationID = Settings.Item("settings_general", "RotationID", "1")
        Vars.DateFormat = Settings.Item("settings_general", "DateFormat", "dddd, d MMMM yyyy")
        Vars.AutoDJStart = Settings.Item("settings_general", "AutoDJStart", "False")
        Vars.AutoPlay = Settings.Item("settings_general", "AutoPlay", "True")
        Vars.RepeatTrackInterval = Settings.Item("settings_general", "RepeatTrackInterval", "60")
        Vars.RepeatArtistInteval = Settings.Item("settings_general", "RepeatArtistInteval", "60")
        Vars.ArtistSeparation = Settings.Item("settings_general", "ArtistSeparation", "False")
        ' Unlike its neighbours, this value is converted explicitly through Utils.String2Double
        ' instead of relying on implicit conversion.
        Vars.ReducePriorityBy = Utils.String2Double(Settings.Item("settings_general", "ReducePriorityBy", "0"))
        Vars.ResetSubcategories = Settings.Item("settings_general", "ResetSubcategories", "False")
        Vars.SweeperIntroOverride = Settings.Item("settings_general", "SweeperIntroOverride", "60")
        Vars.SweeperOverrideFit = Settings.Item("settings_general", "SweeperOverrideFit", "False")
        'load track type color from list
        Vars.TypesData.Clear()
        Dim I As Integer

        ' Any exception ends the loop silently, leaving TypesData holding only the types loaded
        ' before the failure.
        Try
            For I = 0 To [Enum].GetValues(GetType(Tracks.TrackTypes)).Length - 1
                Dim data = New Tracks.TrackTypesData
                data.TypeName = [Enum].GetName(GetType(Tracks.TrackTypes), I)
                data.TypeColor = Settings.Item("settings_titles", "Color_" & data.TypeName, "-10395295")
                data.TypeTitle = Settings.Item("settings_titles", "Title_" & data.TypeName, "$artist$ - $title$")
                Vars.TypesData.Add(data)
                ' Clears only the local variable; the list still holds the object added just
                ' above.
                data = Nothing
            Next I
        Catch ex As Exception

        End Try

        ' Read from settings_titles, the same file that holds the per-type color and title keys.
        Vars.EnableLineInTitle = Settings.Item("settings_titles", "EnableLineInTitle", "False")
        Vars.LineInTitle = Settings.Item("settings_titles", "LineInTitle", "LIVE!")
        Vars.ShowInfoWindow = Settings.Item("settings_general", "ShowInfoWindow", "True")
        Vars.DefaultTrackPriority = Settings.Item("settings_general", "DefaultTrackPriority", "50")
        Vars.ShortcutButton1 = Settings.Item("settings_general", "ShortcutButton1", "---")
        Vars.ShortcutButton2 = Settings.Item("settings_general", "ShortcutButton2", "---")
        Vars.ShortcutButton3 = Settings.Item("settings_general", "ShortcutButton3", "---")
        Vars.ShortcutButton4 = Settings.Item("settings_general", "ShortcutButton4", "---")
        Vars.ShortcutButton5 = Settings.Item("settings_general", "ShortcutButton5", "---")
        Vars.LogActive = Settings.Item("settings_general", "LogActive", "False")
        ' Stored as text like every other value; its meaning and units are set by the code that
        ' reads Vars.RightZonesDivider.
        Vars.RightZonesDivider = Settings.Item("settings_general", "RightZonesDivider", "194")

        Vars.EnableArtwork = Settings.Item("settings_general", "EnableArtwork", "False")
        Vars.ArtworkPath = Settings.Item("settings_general", "ArtworkPath", "C:\DorneLio\Album-Art")

        Vars.DAYS_2_KEEP_HISTORY = Settings.Item("settings_general", "DAYS_2_KEEP_HISTORY", "0")
        Vars.InputFadeIn = Settings.Item("settings_soundcards", "InputFadeIn", "0")
        Vars.InputFadeOut = Settings.Item("settings_soundcards", "InputFadeOut", "2500")

        ' Uses the field's current value as the fallback, so whatever Vars holds before loading
        ' becomes the default and is written to the file on first run.
        Vars.ColorPlayed = Settings.Item("settings_general", "ColorPlayed", Vars.ColorPlayed.ToString)
        Vars.ColorDisabled = Settings.Item("settings_general", "ColorDisabled", Vars.ColorDisabled.ToString)
        'DEBUG
        Vars.DebugOn = Settings.Item("settings_database", "DebugEnable", "False")
        Vars.HighPlayedArtists = Settings.Item("settings_general", "HighlightArtist", "False")
        Vars.preLoadTrack = Settings.Item("settings_general", "PreloadTracks", "10")
        Vars.stopFadeDuration = Settings.Item("settings_general", "StopFadeDuration", "1000")
        ' The default is empty, so a missing key is recorded with an empty value and reads back as
        ' ""; SaveSettings does not write this key.
        Vars.LastUsedPath = Settings.Item("settings_general", "LastUsedPath", "")


    End Sub
End Class
