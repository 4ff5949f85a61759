' Polls an HTTP endpoint for an XML playlist and shows the current track and the upcoming queue on
' a form. The Connect button tests the host, port and password with one request. Only if that
' succeeds are they stored in fields and settings and IsValid set. The timer calls UpdateData only
' while IsValid is true, and a failed request clears it, so polling stops until the next
' successful connect.
Imports System.Net
Imports System.IO

Public Class MainForm
    ''' <summary>
    ''' One playlist row with times in seconds. A field whose column is absent stays Nothing or 0.
    ''' </summary>
    Private Class TrackData
        Public Artist As String
        Public Title As String
        Public Duration As Double
        Public Elapsed As Double
        Public Remaining As Double
        Public Intro As Double
    End Class

    Private inStream As StreamReader
    Private webRequest As WebRequest
    Private webresponse As WebResponse
    Private queue As New List(Of TrackData)
    ''' <summary>
    ''' Gate for timer polling. It is set only by a successful connect test and cleared by a failed
    ''' request.
    ''' </summary>
    Private IsValid As Boolean = False

    Public Sub New()
        InitializeComponent()
        ExtensionMethods.DoubleBuffered(dtNext, True)
    End Sub
    ''' <summary>
    ''' Parses with the invariant culture, so "12.5" reads as 12.5 whatever the machine locale.
    ''' Unparsable text is logged and yields 0.
    ''' </summary>
    Private Function String2Double(value As String) As Double
        Dim res As Double
        Try
            res = Double.Parse(value, System.Globalization.CultureInfo.InvariantCulture)
        Catch ex As Exception
            System.Diagnostics.Debug.WriteLine(ex.Message & ": " & value)
            res = 0
        End Try
        Return res
    End Function
    Private Sub UpdateData()
        ' Both are cleared before the request, so a failed poll leaves the grid empty rather than
        ' stale.
        dtNext.Rows.Clear()
        queue.Clear()
        Try
            webRequest = WebRequest.Create("http://" & cHost & ":" & cPort & "/p?auth=" & Uri.EscapeDataString(cPass))
            webresponse = webRequest.GetResponse()
        Catch ex As Exception
            IsValid = False
            MsgBox(ex.Message)
        End Try


        If IsValid Then
            inStream = New StreamReader(webresponse.GetResponseStream())
            Dim ds As New DataSet()
            Try
                ds.ReadXml(New StringReader(inStream.ReadToEnd))
            Finally
                inStream.Close()
                webresponse.Close()
            End Try
            If ds.Tables.Count > 0 Then
                ' Columns are matched by name, so their order does not matter and unknown columns
                ' are ignored.
                For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                    Dim td As New TrackData
                    For j As Integer = 0 To ds.Tables(0).Columns.Count - 1
                        Select Case ds.Tables(0).Columns(j).ToString()
                            Case "Artist"
                                td.Artist = ds.Tables(0).Rows(i)(j).ToString()
                            Case "Title"
                                td.Title = ds.Tables(0).Rows(i)(j).ToString()
                            Case "cueIntro"
                                td.Intro = String2Double(ds.Tables(0).Rows(i)(j).ToString())
                            Case "Elapsed"
                                td.Elapsed = String2Double(ds.Tables(0).Rows(i)(j).ToString())
                            Case "Remaining"
                                td.Remaining = String2Double(ds.Tables(0).Rows(i)(j).ToString())
                            Case "Duration"
                                td.Duration = String2Double(ds.Tables(0).Rows(i)(j).ToString())
                            Case Else
                        End Select
                    Next
                    queue.Add(td)
                Next
            End If

            If queue.Count > 0 Then
                lbNowArtist.Text = queue(0).Artist
                lbNowTitle.Text = queue(0).Title
                If queue(0).Intro > 0 Then
                    ' Countdown to the intro cue: intro 15 and elapsed 10 gives 00:00:05. Once
                    ' elapsed passes the cue, the negative result shows 00:00:00.
                    lbIntroTime.Text = FormatTime(queue(0).Intro - queue(0).Elapsed)
                Else
                    lbIntroTime.Text = "00:00:00"
                End If
                lbDurationTime.Text = FormatTime(queue(0).Duration)
                lbElapsedTime.Text = FormatTime(queue(0).Elapsed)
                lbRemainingTime.Text = FormatTime(queue(0).Remaining)

                ' Starts at 1 because row 0 is the track already shown in the labels.
                For i As Integer = 1 To queue.Count - 1
                    dtNext.Rows.Add(queue(i).Artist, queue(i).Title, FormatTime(queue(i).Intro), FormatTime(queue(i).Duration))
                Next
            End If


        End If

    End Sub
    ''' <summary>
    ''' Connection used by polling. It is replaced only after the test request in butConnect_Click
    ''' succeeds.
    ''' </summary>
    Private cHost As String = "127.0.0.1"
    Private cPort As String = "7000"
    Private cPass As String = "changeme"
    Private Sub butConnect_Click(sender As Object, e As EventArgs) Handles butConnect.Click
        IsValid = False
        If txHost.Text.Length > 0 AndAlso txPassword.Text.Length > 0 AndAlso IsNumeric(txPort.Text) Then
            IsValid = True
            Try
                ' The password is URL-escaped so characters such as & or = keep the query string
                ' intact. The response is closed at once because only reachability is checked.
                webRequest = WebRequest.Create("http://" & txHost.Text & ":" & txPort.Text & "/p?auth=" & Uri.EscapeDataString(txPassword.Text))
                webresponse = webRequest.GetResponse()
                webresponse.Close()
            Catch ex As Exception
                IsValid = False
                MsgBox(ex.Message)
            End Try
        End If

        If IsValid Then
            cHost = txHost.Text
            cPort = txPort.Text
            cPass = txPassword.Text
            Settings.SetSetting("host", txHost.Text)
            Settings.SetSetting("port", txPort.Text)
            Settings.SetSetting("pass", txPassword.Text)
        End If

    End Sub

    ''' <summary>
    ''' Builds a DateTime from the tick count and formats its time of day, so 3725 gives 01:02:05
    ''' and 24 hours or more wrap back to 00.
    ''' </summary>
    Private Function FormatTime(seconds As Double) As String
        If seconds < 0 Then Return "00:00:00"

        Return New DateTime(TimeSpan.FromSeconds(seconds).Ticks).ToString("HH:mm:ss")
    End Function

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If IsValid Then UpdateData()
    End Sub

    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Only fills the text boxes, so polling waits for Connect. Any settings error is ignored.
        Try
            txHost.Text = Settings.GetSetting("host")
            txPort.Text = Settings.GetSetting("port")
            txPassword.Text = Settings.GetSetting("pass")
        Catch ex As Exception

        End Try
    End Sub
End Class
