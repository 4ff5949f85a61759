Imports garraVan
Imports garraVan.Events

''' <summary>
''' Reads the events table and turns its rows into the events that still fire on or after a given
''' moment. GetRowValues returns only the names of active events in time order. GetEvents filters
''' the rows and decides for each one whether it applies to the date of d. It expands rows that list
''' several dates into one entry per date, drops entries already past and sorts what remains. Each
''' call makes its own MysqlClass and DataSet, so the two functions share no state and can be called
''' in any order.
''' </summary>
Module DatabaseHelpers
    Friend Function GetRowValues() As List(Of String)
        Dim M As New MysqlClass
        Dim ds As New DataSet
        Dim L2 As New List(Of String)
        ' The query fills ds, and its result is used as the row count; with zero rows the returned
        ' list is empty.
        Dim rows = M.MysqlQuery("SELECT EventName FROM events WHERE Active = 1 ORDER BY Event_Time ASC", ds)
        If rows > 0 Then
            Dim i As Integer
            For i = 0 To rows - 1
                L2.Add(ds.Tables(0).Rows(i).Item("EventName").ToString)
            Next
        End If
        ds.Dispose()
        Return L2
    End Function
    ''' <summary>
    ''' d is both the day whose events are wanted and the cutoff: entries earlier than d are left
    ''' out.
    ''' </summary>
    Friend Function GetEvents(d As DateTime, Optional active As Integer = 0, Optional term As String = Nothing) As List(Of EventData)

        Dim o As New List(Of EventData)
        Dim M As New MysqlClass
        Dim ds As New DataSet
        Dim q As String = ""

        If active > 0 Then q = q & "Active = " & CStr(active) & " "
        If term IsNot Nothing Then q = q & "EventName LIKE " & Utils.QueryFix(term) & " "

        Dim r As Integer = M.MysqlQuery("SELECT * FROM events WHERE " & q & " ORDER BY Event_Time ASC", ds)
        For i = 0 To r - 1
            Dim ev_id As Integer = CInt(ds.Tables(0).Rows(i).Item("ID"))
            Dim sub_id As Integer = CInt(ds.Tables(0).Rows(i).Item("SubID"))
            Dim sdow As String = CStr(ds.Tables(0).Rows(i).Item("Event_Day"))
            Dim evN As String = CStr(ds.Tables(0).Rows(i).Item("EventName"))
            Dim sto = DateTime.Parse(ds.Tables(0).Rows(i).Item("Event_Time").ToString)
            Dim sdays As String = CStr(ds.Tables(0).Rows(i).Item("Event_Days"))
            Dim sdates As String = CStr(ds.Tables(0).Rows(i).Item("Event_Date"))
            Dim evA As String = CStr(ds.Tables(0).Rows(i).Item("EventAction"))
            Dim smart As Boolean = False
            If CInt(ds.Tables(0).Rows(i).Item("SmartTiming")) = 1 Then smart = True
            ' Rows with SubID 3 or 4 are never returned.
            If Not sub_id = 3 And Not sub_id = 4 Then
                Dim dow As String = CStr(d.DayOfWeek)
                ' n is the position of d's day-of-week string among the '&'-separated Event_Days
                ' entries, or -1 if it is absent.
                Dim n As Integer = Array.IndexOf(sdays.Split(New Char() {"&"c}, StringSplitOptions.RemoveEmptyEntries), dow)
                Dim StartTime As DateTime
                Try
                    StartTime = sto
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
                ' For SubID 5 and 6 the stored month, day and time are moved into d's year, so a
                ' row stored as 14 March matches 14 March in every year.
                If sub_id = 5 Or sub_id = 6 Then
                    StartTime = New DateTime(d.Year, sto.Month, sto.Day, sto.Hour, sto.Minute, sto.Second)
                End If
                ' A row qualifies when its day list names d's weekday or its start falls on d's
                ' date.
                If n > -1 Or StartTime.Date = d.Date Then
                    Dim subs() As String = sdates.Split(Char.Parse("&"))
                    Dim sdata() As String = sdow.Split(New Char() {":"c}, StringSplitOptions.RemoveEmptyEntries)
                    ' A multi-date row holds '&'-separated entries in Event_Date, and entry 0 is
                    ' skipped, so "a&b&c" yields two events, from b and c.
                    If UBound(subs) > 0 And sdates <> "x" Then
                        For A = 1 To UBound(subs)
                            Dim sday As String = subs(A)
                            Dim evID As String = sday.ToString & "-"
                            Dim evt As New EventData
                            Try
                                ' The date entry is joined with the second and third ':' fields of
                                ' Event_Day; if there are fewer fields this throws, the message is
                                ' shown, and only this entry is skipped.
                                evID = evID & sdata(1).ToString & "-"
                                evID &= sdata(2).ToString
                                Dim evTT = DateTime.Parse(evID)
                                ' Passing through a seconds-precision string drops fractions, so
                                ' with d at 10:00:00 an entry at 09:59:59 is dropped while one at
                                ' exactly 10:00:00 is kept.
                                Dim evDate = CDate(evTT.ToString("yyyy-MM-dd HH:mm:ss"))
                                Dim curDate = CDate(d.ToString("yyyy-MM-dd HH:mm:ss"))
                                Dim evTime As String = d.ToString("yyyy-MM-dd " & evID, Nothing)
                                If evDate < curDate Then
                                    evDate = Nothing
                                Else
                                    evt.EventID = ev_id
                                    evt.EventTime = DateTime.Parse(evTime)
                                    evt.EventName = evN
                                    evt.EventAction = evA
                                    evt.SmartTiming = smart
                                    o.Add(evt)
                                End If
                                curDate = Nothing
                            Catch ex As Exception
                                MsgBox(ex.Message)
                            End Try
                        Next
                    Else
                        ' Single-date rows parse Event_Day itself as the full event date and time.
                        Dim evt As New EventData
                        Try
                            Dim evTT = DateTime.Parse(sdow)
                            Dim evDate = CDate(evTT.ToString("yyyy-MM-dd HH:mm:ss"))
                            Dim curDate = CDate(d.ToString("yyyy-MM-dd HH:mm:ss"))
                            If evDate >= curDate Then
                                evt.EventID = ev_id
                                evt.EventTime = DateTime.Parse(sdow)
                                evt.EventAction = evA
                                evt.EventName = evN
                                evt.SmartTiming = smart
                                o.Add(evt)
                            End If
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                End If
            End If
        Next
        If o.Count > 0 Then
            Try
                ' Sort relies on EventData's default comparison; if it throws, the list is
                ' returned unsorted.
                o.Sort()
            Catch ex As Exception
            End Try
        End If
        Return o
    End Function
End Module
