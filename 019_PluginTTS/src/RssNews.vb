' Downloads an RSS feed over HTTP, parses it as XML and fills the public NewsList with title and
' description pairs stripped of HTML tags. Start runs the download on a thread-pool task and
' awaits it. DownloadPageAsync clears NewsList first, so each call replaces the earlier results,
' and the list should be read only after Start's task completes.
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports System.Xml

Public Class RssNews

    Public NewsList As New List(Of NewsItem)

    Public Class NewsItem
        Public Property Title As String
        Public Property Content As String
        Public Overrides Function ToString() As String
            Return _Title
        End Function
    End Class

    ''' <summary>
    ''' Runs of two or more spaces are collapsed first, then anything between angle brackets is
    ''' removed non-greedily, so "&lt;b&gt;Hi&lt;/b&gt;  there" becomes "Hi there".
    ''' </summary>
    Private Shared Function StripTags(html As String) As String
        Return Regex.Replace(Regex.Replace(html, " {2,}", " "), "<.*?>", "").Trim()
    End Function

    Public Async Function Start(RSSurl As String, ItemsLimit As Integer) As Task
        Dim TaskList = New List(Of Task) From {
            Task.Run(Function() DownloadPageAsync(RSSurl, ItemsLimit))
        }
        Await Task.WhenAll(TaskList)
    End Function

    Private Async Function DownloadPageAsync(rssURL As String, Optional LimitItems As Integer = 0) As Task

        ' The list is emptied before the request, so it stays empty if the download or the XML
        ' parsing throws.
        Me.NewsList.Clear()

        Dim Client As New Net.Http.HttpClient
        Try
            Using response = Await Client.GetAsync(rssURL)
                Using responseContent As HttpContent = response.Content
                    Dim Value As String = Await responseContent.ReadAsStringAsync()
                    If Value IsNot Nothing Then
                        Dim RssContent As New XmlDocument
                        RssContent.LoadXml(Value)

                        ' The path is taken from the document root, so only feeds with an rss root
                        ' element and channel/item children produce items.
                        Dim itemNodes As XmlNodeList = RssContent.SelectNodes("rss/channel/item")
                        Dim NumberOfItems As Integer = itemNodes.Count

                        ' A limit of zero or less means no limit. A limit above the item count is
                        ' ignored: a limit of 10 with 4 items reads 4, and a limit of 3 with 4
                        ' items reads the first 3.
                        If LimitItems > 0 AndAlso LimitItems <= NumberOfItems Then NumberOfItems = LimitItems

                        If NumberOfItems > 0 Then

                            For i As Integer = 0 To NumberOfItems - 1

                                ' An item is added only when both its title and its description
                                ' have text. Skipped items still count toward the limit, so fewer
                                ' than LimitItems items may be added.
                                Dim SkipItem As Boolean = False

                                Dim title As XmlNode = itemNodes.Item(i).SelectSingleNode("title")
                                Dim NewsItem As New NewsItem
                                If title IsNot Nothing AndAlso title.InnerText.Length > 0 Then
                                    NewsItem.Title = StripTags(title.InnerText)
                                Else
                                    SkipItem = True
                                End If

                                Dim description As XmlNode = itemNodes.Item(i).SelectSingleNode("description")
                                If description IsNot Nothing AndAlso description.InnerText.Length > 0 Then
                                    NewsItem.Content = StripTags(description.InnerText)
                                Else
                                    SkipItem = True
                                End If

                                If Not SkipItem Then
                                    Me.NewsList.Add(NewsItem)
                                End If

                            Next
                        End If
                    End If
                End Using
            End Using
        Finally
            Client.Dispose()
        End Try

    End Function

End Class
