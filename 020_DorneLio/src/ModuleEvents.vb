' Reads scheduled events from the MySQL `events` table. LoadStartupEvents returns the `data`
' column of the enabled type-4 rows as plain strings. LoadEvents rebuilds the shared
' Vars.EventsList from the enabled rows of other types that fall on today and whose time has not
' passed yet, and it turns a row with an hours list into one item per hour. LoadEvents clears the
' list first, so each call replaces the previous schedule instead of adding to it.
Imports garraVan
Imports garraVan.Events

Public Module ModuleEvents

    ''' <summary>
    ''' Only rows with `type`=4 are read, and their `data` values are kept in row order; if no row
    ''' matches, the list comes back empty.
    ''' </summary>
    Friend Function LoadStartupEvents() As List(Of String)
        Dim StartupEvents As New List(Of String)
        Dim MySQL As New MysqlClass
        Dim Count As Integer
        Dim dt As New DataSet
        Dim sql As String

        sql = "SELECT `data` FROM `events` WHERE `enabled`='True' AND `type`=4;"
        ' The returned value is used as the number of rows to read from the DataSet's first table,
        ' so zero or a negative value skips the loop.
        Count = MySQL.MysqlQuery(sql, dt)

        If Count > 0 Then
            For i = 0 To Count - 1
                StartupEvents.Add(dt.Tables(0).Rows(i).Item("data").ToString)
            Next
        End If
        MySQL = Nothing
        dt.Dispose()
        sql = Nothing
        Return StartupEvents
    End Function

    Friend Function LoadEvents() As Boolean
        ' Because the list is cleared first, an empty result leaves Vars.EventsList empty and the
        ' function returns False.
        Vars.EventsList.Clear()
        Dim MySQL As New MysqlClass
        Dim Count As Integer
        Dim dt As New DataSet
        Dim sql As String
        sql = "SELECT `ID`, `type`, `time`, `name`, `date`, `day`, `hours`, `data` FROM `events` WHERE `enabled`='True';"
        Count = MySQL.MysqlQuery(sql, dt)

        Dim data As String
        Dim eventDate As DateTime
        Dim day As String
        Dim hours As String
        If Count > 0 Then
            For i = 0 To Count - 1
                Dim eventId As Integer = dt.Tables(0).Rows(i).Item("ID")
                Dim eventType As Integer = dt.Tables(0).Rows(i).Item("type")
                Dim eventTime As String = dt.Tables(0).Rows(i).Item("time")
                Dim eventName As String = dt.Tables(0).Rows(i).Item("name")
                ' If the date text does not parse, TryParse sets eventDate to DateTime.MinValue,
                ' which never equals today, so only the day list can select that row.
                DateTime.TryParse(dt.Tables(0).Rows(i).Item("date").ToString, eventDate)
                day = dt.Tables(0).Rows(i).Item("day")
                hours = dt.Tables(0).Rows(i).Item("hours")
                data = dt.Tables(0).Rows(i).Item("data")

                ' Rows of type 3 or 4 are left out of the schedule; type 4 rows are the ones
                ' LoadStartupEvents reads.
                If eventType <> 3 And eventType <> 4 Then
                    ' Assigning the DayOfWeek enum to a String gives its number, from Sunday as 0
                    ' to Saturday as 6, so `day` holds numbers joined by '&', e.g. "1&3&5" for
                    ' Monday, Wednesday and Friday.
                    Dim tnow As String = DateTime.Now.DayOfWeek
                    Dim daysArray As String() = day.Split(New Char() {CType("&", Char)}, StringSplitOptions.RemoveEmptyEntries)
                    Dim nowToday As Integer = Array.IndexOf(daysArray, tnow)
                    Dim ed As New DateTime
                    Try
                        ed = eventDate
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                    ' A row qualifies when today's number appears in its day list or its single
                    ' date is today.
                    If nowToday > -1 Or ed.Date = DateTime.Now.Date Then
                        ' Empty entries are kept, so index 0 holds whatever comes before the first
                        ' '&' and the loop starts at 1: "&8&14" splits into {"", "8", "14"} and
                        ' yields two events.
                        Dim hour As String() = hours.Split(Char.Parse("&"))
                        ' When there is no usable hours list, the row is scheduled once at its own
                        ' `time`.
                        If UBound(hour) > 0 And hours <> "&" Then
                            For j = 1 To UBound(hour)
                                Dim thours As String = hour(j)
                                ' Only the minutes and seconds of `time` are kept, and each listed
                                ' hour replaces the hour: "10:30:00" with hour "14" becomes
                                ' "14:30:00". A `time` without two colons makes index 2 fail, so
                                ' that hour is reported and skipped.
                                Dim eventHour As String() = eventTime.Split(New Char() {CType(":", Char)}, StringSplitOptions.RemoveEmptyEntries)
                                Dim hr As String = String.Concat(thours.ToString, ":")
                                Dim ev As New eventData
                                Try
                                    hr = String.Concat(hr, eventHour(1).ToString, ":")
                                    hr = String.Concat(hr, eventHour(2).ToString)
                                    ' Formatting to HH:mm:ss and converting back to Date puts both
                                    ' values on today's date, so the comparison is by time of day
                                    ' only and hours that have already passed are dropped.
                                    Dim eventTimeOfDay As Date = DateTime.Parse(hr).ToString("HH:mm:ss")
                                    Dim theTimeNow As Date = DateTime.Now.ToString("HH:mm:ss")
                                    If eventTimeOfDay >= theTimeNow Then
                                        ev.EventID = eventId
                                        ev.EventName = eventName
                                        ' DateTime.Parse of a bare time fills in today's date, so
                                        ' EventTime is a full timestamp for today.
                                        ev.EventTime = DateTime.Parse(hr)
                                        ev.EventAction = data
                                        Vars.EventsList.Add(ev)
                                    End If
                                    eventTimeOfDay = Nothing
                                    theTimeNow = Nothing
                                Catch ex As Exception
                                    MsgBox(ex.Message)
                                Finally
                                    thours = Nothing
                                    eventHour = Nothing
                                    hr = Nothing
                                    ev = Nothing
                                End Try
                            Next
                        Else
                            Dim ev As New eventData
                            Try
                                ' This is the same time-of-day test as above, but it uses the
                                ' row's `time` unchanged.
                                Dim eventTimeOfDay As Date = DateTime.Parse(eventTime).ToString("HH:mm:ss")
                                Dim theTimeNow As Date = DateTime.Now.ToString("HH:mm:ss")
                                If eventTimeOfDay >= theTimeNow Then
                                    ev.EventID = eventId
                                    ev.EventName = eventName
                                    ev.EventTime = DateTime.Parse(eventTime)
                                    ev.EventAction = data
                                    Vars.EventsList.Add(ev)
                                End If
                                eventTimeOfDay = Nothing
                                theTimeNow = Nothing
                            Catch ex As Exception
                                MsgBox(ex.Message)
                            Finally
                                ev = Nothing
                            End Try
                        End If
                        hour = Nothing
                    End If
                    tnow = Nothing
                    daysArray = Nothing
                    nowToday = Nothing
                    ed = Nothing
                End If

                eventId = Nothing
                eventType = Nothing
                eventTime = Nothing
                eventName = Nothing
                eventDate = Nothing
                day = Nothing
                hours = Nothing
                data = Nothing
            Next
        End If

        ' Sort relies on eventData's default comparison; any exception from it is swallowed and
        ' True is still returned with the list in whatever order it then has.
        If Vars.EventsList.Count > 0 Then
            Try
                Vars.EventsList.Sort()
            Catch ex As Exception
            End Try
            Return True
        Else
            Return False
        End If
    End Function

End Module
