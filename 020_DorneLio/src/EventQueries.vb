' Runs stored query text through MysqlClass and walks the first table of the returned DataSet row
' by row, reaching each cell through a chain of small wrapper functions. LoadRowStrings collects
' one column of every row as text. GetEventsForDate keeps event rows that match a given moment,
' either by a weekday list or by calendar date, and turns each into EventData, expanding an entry
' that lists several hours into one EventData per hour. Each call creates its own MysqlClass and
' DataSet, so calls share no state.
Imports System.ComponentModel
Imports garraVan
Imports garraVan.Events

Public Module EventQueries
    ''' <summary>
    ''' Returns one string per result row, taken from the same column that GetEventsForDate reads as
    ''' the event action; when the query reports zero or fewer rows, the list is empty.
    ''' </summary>
    Friend Function LoadRowStrings() As List(Of String)
        Dim s As New List(Of String)
        Dim ds As DataSet
        Dim rows As Integer
        Dim total As Integer
        Dim iel As Integer
        Dim sql As MysqlClass = CreateConnection()
        ds = CreateDataSet()
        Dim query As String = [Module].dm(Of String)(1706901514UI)
        rows = ExecuteQuery(sql, query, ds)
        If rows > 0 Then
            ' The loop stops once iel passes rows - 1, so a count of 3 reads rows 0, 1 and 2 of
            ' the first table.
            total = rows - 1
            iel = 0

            Do Until iel > total
                s.Add(ToText(GetCell(GetRow(GetRows(GetTable(GetTables(ds), 0)), iel), [Module].dr(Of String)(281054001UI))))
                iel += 1
            Loop
        End If
        DisposeComponent(ds)

        Return s
    End Function

    ''' <summary>
    ''' When listener_id is 0 or less and listener_key is Nothing, ClientID stays empty and the
    ''' query runs without either fragment.
    ''' </summary>
    Friend Function GetEventsForDate(ByVal currenttime As Date, Optional ByVal listener_id As Integer = 0, Optional ByVal listener_key As String = Nothing) As List(Of EventData)
        Dim tmp As New List(Of EventData)
        Dim ds As DataSet
        Dim rows As Integer
        Dim total As Integer
        Dim iel As Integer
        Dim eventid As Integer
        Dim eventname As String
        Dim eventtime As String
        Dim eventtype As Integer
        Dim eventdata As String
        Dim eventaction As String
        Dim eventdate As Date
        Dim daysOfWeek As String
        Dim smartTiming As Boolean
        Dim baseDate As Date
        Dim sql As MysqlClass = CreateConnection()
        ds = CreateDataSet()

        Dim ClientID As String = ""
        If listener_id > 0 Then ClientID += [Module].dp(Of String)(2575961251UI) & CStr(listener_id) & [Module].dn(Of String)(1328221574UI)
        ' The key passes through Utils.QueryFix before it is spliced into the query text, while
        ' the id goes in as plain digits.
        If listener_key IsNot Nothing Then ClientID += [Module].dp(Of String)(582915858UI) & Utils.QueryFix(listener_key) & [Module].dm(Of String)(1839409545UI)

        Dim str As String = [Module].dm(Of String)(1535182951UI) & ClientID & [Module].dp(Of String)(3807902018UI)
        rows = ExecuteQuery(sql, str, ds)
        If (rows > 0) Then
            total = rows - 1
            iel = 0

            Do Until iel > total
                eventid = ToInt(GetCell(GetRow(GetRows(GetTable(GetTables(ds), 0)), iel), [Module].dr(Of String)(1263561090UI)))
                eventtype = ToInt(GetCell(GetRow(GetRows(GetTable(GetTables(ds), 0)), iel), [Module].dp(Of String)(1041479202UI)))
                eventtime = ToStringValue(GetCell(GetRow(GetRows(GetTable(GetTables(ds), 0)), iel), [Module].dp(Of String)(615387316UI)))
                eventname = ToStringValue(GetCell(GetRow(GetRows(GetTable(GetTables(ds), 0)), iel), [Module].dp(Of String)(2842465802UI)))
                eventdate = DateTime.Parse(ToText(GetCell(GetRow(GetRows(GetTable(GetTables(ds), 0)), iel), [Module].dr(Of String)(3202480489UI))))
                daysOfWeek = ToStringValue(GetCell(GetRow(GetRows(GetTable(GetTables(ds), 0)), iel), [Module].dm(Of String)(2061385900UI)))
                eventdata = ToStringValue(GetCell(GetRow(GetRows(GetTable(GetTables(ds), 0)), iel), [Module].dm(Of String)(3641997968UI)))
                eventaction = ToStringValue(GetCell(GetRow(GetRows(GetTable(GetTables(ds), 0)), iel), [Module].dr(Of String)(281054001UI)))
                smartTiming = False
                ' Only a stored value of exactly 1 turns smart timing on; any other number leaves
                ' it False.
                If ToInt(GetCell(GetRow(GetRows(GetTable(GetTables(ds), 0)), iel), [Module].dn(Of String)(2876214828UI))) = 1 Then
                    smartTiming = True
                End If

                ' Rows of type 3 or 4 are skipped entirely and never produce an entry.
                If Not (eventtype = 3) And Not (eventtype = 4) Then
                    Dim dayString As String = CStr(CInt(currenttime.DayOfWeek))
                    ' DayOfWeek converts to 0 for Sunday through 6 for Saturday, so a daysOfWeek
                    ' value of "1&3&5" matches a Wednesday (3) at index 1; RemoveEmptyEntries lets
                    ' "1&&3" match in the same way.
                    Dim dayIndex As Integer = Array.IndexOf(daysOfWeek.Split(New Char() {"&"c}, StringSplitOptions.RemoveEmptyEntries), dayString)

                    Try
                        baseDate = eventdate
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try

                    If (eventtype = 5 Or eventtype = 6) Then
                        ' Types 5 and 6 recur yearly: the stored month, day and time are moved
                        ' into the current year, and the day is clamped to that month's length, so
                        ' a 29 February event becomes the 28th in a non-leap year.
                        baseDate = New Date(currenttime.Year, eventdate.Month, Math.Min(eventdate.Day, Date.DaysInMonth(currenttime.Year, eventdate.Month)), eventdate.Hour, eventdate.Minute, eventdate.Second)
                    End If

                    ' A row qualifies when today's weekday is listed or when its base date falls
                    ' on the same calendar day as currenttime.
                    If dayIndex > -1 Or baseDate.Date = currenttime.Date Then
                        Dim geek() As String = eventdata.Split(Char.Parse([Module].dn(Of String)(1365882370UI)))
                        ' More than one split part marks a multi-hour entry; part 0 is never used
                        ' as an hour, since the loop below starts at index 1.
                        If (UBound(geek) > 0 And eventdata <> [Module].dq(Of String)(1656466712UI)) Then

                            Dim ids As Integer = UBound(geek)
                            Dim id As Integer = 1
                            While (id <= ids)
                                Dim gid As String = geek(id)
                                ' eventtime must split into at least three colon-separated parts;
                                ' with fewer parts, indexing fails at the next Try, the message
                                ' box shows and the loop moves on to the next hour.
                                Dim event_time() As String = eventtime.Split(New Char() {":"c}, StringSplitOptions.RemoveEmptyEntries)
                                ' Each listed part takes the hour position, combined with the
                                ' minute and second of eventtime.
                                Dim etime As String = gid.ToString() & [Module].dq(Of String)(891962342UI)

                                Dim carts As New EventData
                                Try
                                    etime = etime & event_time(1).ToString() & [Module].dn(Of String)(2353595868UI)
                                    etime += event_time(2).ToString()
                                    Dim tmr As DateTime = DateTime.Parse(etime)
                                    Dim baseMin As Date = CDate(tmr.ToString([Module].dr(Of String)(2964573474UI)))
                                    Dim baseMax As Date = CDate(currenttime.ToString([Module].dn(Of String)(3545611038UI)))
                                    ' The event's full time comes from formatting currenttime with
                                    ' a fixed prefix followed by etime as the format string, then
                                    ' parsing that result back.
                                    Dim eventstr As String = currenttime.ToString([Module].dm(Of String)(1191745825UI) & etime, Nothing)
                                    ' The hour is kept only when its formatted value is not
                                    ' earlier than currenttime's formatted value, so hours already
                                    ' passed are dropped.
                                    If (baseMin >= baseMax) Then
                                        carts.EventID = eventid
                                        carts.EventName = eventname
                                        carts.EventTime = DateTime.Parse(eventstr)
                                        carts.EventAction = eventaction
                                        carts.SmartTiming = smartTiming
                                        tmp.Add(carts)
                                    End If
                                Catch ex As Exception
                                    MsgBox(ex.Message)
                                End Try
                                id += 1
                            End While
                        Else
                            Dim carts As New EventData
                            Try
                                ' The single-time branch formats both values with the same format
                                ' and keeps the event only when it is not earlier than now;
                                ' EventTime is the parsed eventtime itself.
                                Dim e As DateTime = DateTime.Parse(eventtime)
                                Dim baseMin As Date = CDate(e.ToString([Module].dp(Of String)(1450937700UI)))
                                Dim baseMax As Date = CDate(currenttime.ToString([Module].dp(Of String)(1450937700UI)))
                                If (baseMin >= baseMax) Then
                                    carts.EventID = eventid
                                    carts.EventName = eventname
                                    carts.EventTime = DateTime.Parse(eventtime)
                                    carts.EventAction = eventaction
                                    carts.SmartTiming = smartTiming
                                    tmp.Add(carts)
                                End If
                            Catch ex As Exception
                                MsgBox(ex.Message)
                            End Try
                        End If
                    End If
                End If
                iel += 1
            Loop
        End If
        If tmp.Count > 0 Then
            Try
                ' A failure while sorting is swallowed, and the list is then returned in query
                ' order.
                tmp.Sort()
            Catch ex As Exception
                'do nothing
            End Try
        End If
        Return tmp
    End Function

    Friend Function CreateConnection() As MysqlClass
        Return New MysqlClass()
    End Function

    Friend Function CreateDataSet() As DataSet
        Return New DataSet()
    End Function

    ''' <summary>
    ''' ds is passed ByRef so MysqlQuery can fill or replace it; the returned integer is what
    ''' callers treat as the row count.
    ''' </summary>
    Friend Function ExecuteQuery(ByVal sql As MysqlClass, ByVal query As String, ByRef ds As DataSet) As Integer
        Return sql.MysqlQuery(query, ds)
    End Function

    Friend Function GetTables(ByVal ds As DataSet) As DataTableCollection
        Return ds.Tables
    End Function

    Friend Function GetTable(ByVal tables As DataTableCollection, ByVal index As Integer) As DataTable
        Return tables(index)
    End Function

    Friend Function GetRows(ByVal table As DataTable) As DataRowCollection
        Return table.Rows
    End Function

    Friend Function GetRow(ByVal rows As DataRowCollection, ByVal index As Integer) As DataRow
        Return rows(index)
    End Function

    Friend Function GetCell(ByVal row As DataRow, ByVal column As String) As Object
        Return row(column)
    End Function

    ''' <summary>
    ''' Uses Object.ToString, so a DBNull cell becomes an empty string rather than raising an error.
    ''' </summary>
    Friend Function ToText(ByVal value As Object) As String
        Return value.ToString()
    End Function

    Friend Sub DisposeComponent(ByVal component As MarshalByValueComponent)
        component.Dispose()
    End Sub

    Friend Function IntToText(ByVal value As Integer) As String
        Return CStr(value)
    End Function

    ''' <summary>
    ''' Joins the four parts in the order given, with no separator between them.
    ''' </summary>
    Friend Function JoinParts(ByVal first As String, ByVal second As String, ByVal third As String, ByVal fourth As String) As String
        Return first & second & third & fourth
    End Function

    Friend Function QuoteForQuery(ByVal value As String) As String
        Return Utils.QueryFix(value)
    End Function

    Friend Function ConcatThree(ByVal first As String, ByVal second As String, ByVal third As String) As String
        Return first & second & third
    End Function

    ''' <summary>
    ''' CInt rounds fractional values to the nearest integer, with ties going to the even number,
    ''' and raises an error on text that is not numeric.
    ''' </summary>
    Friend Function ToInt(ByVal value As Object) As Integer
        Return CInt(value)
    End Function

    ''' <summary>
    ''' Uses VB's CStr conversion rules, unlike ToText, which calls the value's own ToString.
    ''' </summary>
    Friend Function ToStringValue(ByVal value As Object) As String
        Return CStr(value)
    End Function
End Module
