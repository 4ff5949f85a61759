''' <summary>
''' Fills the placeholders in a template string with details of the current track, station values
''' from Vars and the current clock, and returns the result. Each placeholder is swapped by its own
''' case-sensitive String.Replace call, so placeholders absent from the template leave it unchanged
''' and unknown ones stay as written. With urlEncode set, almost every value goes through
''' HttpUtility.UrlEncode first so the result can be placed in a URL. The two branches list the same
''' placeholders in the same order.
''' </summary>
Friend Class PVariables
    Friend Function ProcessVariables(ByVal originalData As String, ByVal NowPlaying As SongData, Optional urlEncode As Boolean = False) As String
        Dim mResult As String = originalData
        ' In the encoded branch, HttpUtility.UrlEncode writes spaces as "+" and escapes reserved
        ' characters in lowercase hex, so an artist "AC/DC & Co" becomes "AC%2fDC+%26+Co".
        If urlEncode Then
            ' If a value is Nothing, UrlEncode returns Nothing, and Replace with a null new value
            ' removes the placeholder from the text.
            mResult = mResult.Replace("$path$", System.Web.HttpUtility.UrlEncode(NowPlaying.Path))
            mResult = mResult.Replace("$track_id$", System.Web.HttpUtility.UrlEncode(NowPlaying.ID.ToString))
            mResult = mResult.Replace("$artist$", System.Web.HttpUtility.UrlEncode(NowPlaying.Artist))
            mResult = mResult.Replace("$title$", System.Web.HttpUtility.UrlEncode(NowPlaying.Title))
            mResult = mResult.Replace("$album$", System.Web.HttpUtility.UrlEncode(NowPlaying.Album))
            mResult = mResult.Replace("$album_cover$", System.Web.HttpUtility.UrlEncode(NowPlaying.AlbumArt))
            mResult = mResult.Replace("$year$", System.Web.HttpUtility.UrlEncode(NowPlaying.Year))
            mResult = mResult.Replace("$track_no$", System.Web.HttpUtility.UrlEncode(NowPlaying.TrackNo.ToString))
            mResult = mResult.Replace("$disc_no$", System.Web.HttpUtility.UrlEncode(NowPlaying.DiscNo.ToString))
            mResult = mResult.Replace("$bpm$", System.Web.HttpUtility.UrlEncode(NowPlaying.BPM.ToString))
            mResult = mResult.Replace("$rotation_name$", System.Web.HttpUtility.UrlEncode(Vars.RotationName))
            mResult = mResult.Replace("$rotation_id$", System.Web.HttpUtility.UrlEncode(Vars.RotationID.ToString))
            ' "$duration$" does not collide with "$durationinSeconds$" or
            ' "$durationinMilliseconds$", because each placeholder ends in "$" and the longer ones
            ' have other characters after "duration".
            mResult = mResult.Replace("$duration$", System.Web.HttpUtility.UrlEncode(Utils.FixThisTimespan(NowPlaying.Duration, "MMSS")))
            ' Math.Round with zero digits uses banker's rounding, so a Duration of 215.6 gives
            ' "216", while 2.5 gives "2".
            mResult = mResult.Replace("$durationinSeconds$", System.Web.HttpUtility.UrlEncode(Math.Round(NowPlaying.Duration, 0).ToString))
            ' The seconds value is scaled before rounding, so 215.6 becomes "215600" and the exact
            ' millisecond count is kept.
            mResult = mResult.Replace("$durationinMilliseconds$", System.Web.HttpUtility.UrlEncode(CStr(Math.Round(NowPlaying.Duration * 1000, 0))))
            mResult = mResult.Replace("$request_username$", System.Web.HttpUtility.UrlEncode(NowPlaying.RequestUser))
            mResult = mResult.Replace("$request_message$", System.Web.HttpUtility.UrlEncode(NowPlaying.RequestMessage))
            mResult = mResult.Replace("$station_name$", System.Web.HttpUtility.UrlEncode(Vars.StationName))
            mResult = mResult.Replace("$station_slogan$", System.Web.HttpUtility.UrlEncode(Vars.StationSlogan))
            ' The clock placeholders use the local time, read again for each Replace call, and
            ' their numeric parts are not zero-padded, so 9:05 gives hour "9" and minute "5".
            mResult = mResult.Replace("$now-hour$", System.Web.HttpUtility.UrlEncode(Now.Hour.ToString))
            mResult = mResult.Replace("$now-minute$", System.Web.HttpUtility.UrlEncode(Now.Minute.ToString))
            mResult = mResult.Replace("$now-second$", System.Web.HttpUtility.UrlEncode(Now.Second.ToString))
            mResult = mResult.Replace("$now-year$", System.Web.HttpUtility.UrlEncode(Now.Year.ToString))
            mResult = mResult.Replace("$now-month$", System.Web.HttpUtility.UrlEncode(Now.Month.ToString))
            mResult = mResult.Replace("$now-day$", System.Web.HttpUtility.UrlEncode(Now.Day.ToString))
            ' The short and long time and date forms follow the current culture's format, so the
            ' same template can give different text on machines with different regional settings.
            mResult = mResult.Replace("$now-shorttime$", System.Web.HttpUtility.UrlEncode(Now.ToShortTimeString))
            mResult = mResult.Replace("$now-longtime$", System.Web.HttpUtility.UrlEncode(Now.ToLongTimeString))
            mResult = mResult.Replace("$now-shortdate$", System.Web.HttpUtility.UrlEncode(Now.ToShortDateString))
            mResult = mResult.Replace("$now-longdate$", System.Web.HttpUtility.UrlEncode(Now.ToLongDateString))
            mResult = mResult.Replace("$listeners$", System.Web.HttpUtility.UrlEncode(Vars.ListenersNumber.ToString))
            ' The track type is written as its integer enum value rather than its name.
            mResult = mResult.Replace("$track-type$", CInt(NowPlaying.TrackType).ToString)
            mResult = mResult.Replace("$subcat-id$", System.Web.HttpUtility.UrlEncode(NowPlaying.IDSubcat.ToString))
            mResult = mResult.Replace("$genre-id$", System.Web.HttpUtility.UrlEncode(NowPlaying.IDGenre.ToString))
        Else
            ' The plain branch inserts the values exactly as they are; a Nothing value removes the
            ' placeholder here as well.
            mResult = mResult.Replace("$path$", NowPlaying.Path)
            mResult = mResult.Replace("$track_id$", NowPlaying.ID.ToString)
            mResult = mResult.Replace("$artist$", NowPlaying.Artist)
            mResult = mResult.Replace("$title$", NowPlaying.Title)
            mResult = mResult.Replace("$album$", NowPlaying.Album)
            mResult = mResult.Replace("$album_cover$", NowPlaying.AlbumArt)
            mResult = mResult.Replace("$year$", NowPlaying.Year)
            mResult = mResult.Replace("$track_no$", NowPlaying.TrackNo.ToString)
            mResult = mResult.Replace("$disc_no$", NowPlaying.DiscNo.ToString)
            mResult = mResult.Replace("$bpm$", NowPlaying.BPM.ToString)
            mResult = mResult.Replace("$rotation_name$", Vars.RotationName)
            mResult = mResult.Replace("$rotation_id$", Vars.RotationID.ToString)
            mResult = mResult.Replace("$duration$", Utils.FixThisTimespan(NowPlaying.Duration, "MMSS"))
            mResult = mResult.Replace("$durationinSeconds$", Math.Round(NowPlaying.Duration, 0).ToString)
            mResult = mResult.Replace("$durationinMilliseconds$", CStr(Math.Round(NowPlaying.Duration * 1000, 0)))
            mResult = mResult.Replace("$request_username$", NowPlaying.RequestUser)
            mResult = mResult.Replace("$request_message$", NowPlaying.RequestMessage)
            mResult = mResult.Replace("$station_name$", Vars.StationName)
            mResult = mResult.Replace("$station_slogan$", Vars.StationSlogan)
            mResult = mResult.Replace("$now-hour$", Now.Hour.ToString)
            mResult = mResult.Replace("$now-minute$", Now.Minute.ToString)
            mResult = mResult.Replace("$now-second$", Now.Second.ToString)
            mResult = mResult.Replace("$now-year$", Now.Year.ToString)
            mResult = mResult.Replace("$now-month$", Now.Month.ToString)
            mResult = mResult.Replace("$now-day$", Now.Day.ToString)
            mResult = mResult.Replace("$now-shorttime$", Now.ToShortTimeString)
            mResult = mResult.Replace("$now-longtime$", Now.ToLongTimeString)
            mResult = mResult.Replace("$now-shortdate$", Now.ToShortDateString)
            mResult = mResult.Replace("$now-longdate$", Now.ToLongDateString)
            mResult = mResult.Replace("$listeners$", Vars.ListenersNumber.ToString)
            mResult = mResult.Replace("$track-type$", CInt(NowPlaying.TrackType).ToString)
            mResult = mResult.Replace("$subcat-id$", NowPlaying.IDSubcat.ToString)
            mResult = mResult.Replace("$genre-id$", NowPlaying.IDGenre.ToString)
        End If
        ' The template itself is never changed; the substituted copy is what gets returned.
        Return mResult
    End Function
End Class
