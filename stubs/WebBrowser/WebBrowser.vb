' Stand-in for System.Windows.Forms.WebBrowser, which has no browser engine under Mono: it renders
' nothing but keeps the HTML it is given (Document.Write, Url of a local file), parses its tags
' for GetElementsByTagName/GetAttribute, shows the page's text, and prints that text.
Imports System.Drawing.Printing
Imports System.IO
Imports System.Text.RegularExpressions

Public Class WebBrowser
    Inherits Control

    Private ReadOnly view As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill}
    Private _document As HtmlDocument
    Private _url As Uri

    Public Sub New()
        Controls.Add(view)
    End Sub

    Public Property AllowWebBrowserDrop As Boolean
    Public Property WebBrowserShortcutsEnabled As Boolean
    Public Property IsWebBrowserContextMenuEnabled As Boolean
    Public Property ScriptErrorsSuppressed As Boolean
    Public Property AllowNavigation As Boolean = True

    Public ReadOnly Property Document As HtmlDocument
        Get
            Return _document
        End Get
    End Property

    Public Property DocumentText As String
        Get
            Return If(_document Is Nothing, "", _document.Html)
        End Get
        Set(value As String)
            _document = New HtmlDocument(Me) With {.Html = value}
            Refresh()
        End Set
    End Property

    Public Property Url As Uri
        Get
            Return _url
        End Get
        Set(value As Uri)
            Navigate(value.ToString)
        End Set
    End Property

    ''' <summary>
    ''' about:blank gives an empty document; a local file is read; anything else is not fetched.
    ''' </summary>
    Public Sub Navigate(urlString As String)
        _url = New Uri(urlString)
        _document = New HtmlDocument(Me)
        If _url.IsFile AndAlso File.Exists(_url.LocalPath) Then _document.Html = File.ReadAllText(_url.LocalPath)
        Refresh()
    End Sub

    Public Overrides Sub Refresh()
        view.Text = PlainText()
        MyBase.Refresh()
    End Sub

    Private Function PlainText() As String
        Dim html As String = Regex.Replace(DocumentText, "\s+", " ")
        html = Regex.Replace(html, "<(script|style|head)[^>]*>.*?</\1>", "", RegexOptions.Singleline Or RegexOptions.IgnoreCase)
        html = Regex.Replace(html, "</tr>|</(p|div|li|h\d)>(?!\s*</t[dh]>)|<br\s*/?>", vbCrLf, RegexOptions.IgnoreCase)
        html = Regex.Replace(html, "</t[dh]>", vbTab, RegexOptions.IgnoreCase)
        Return Net.WebUtility.HtmlDecode(Regex.Replace(html, "<[^>]+>", "")).Trim()
    End Function

    Public Sub ShowPrintPreviewDialog()
        Dim lines() As String = PlainText().Split(New String() {vbCrLf, vbLf}, StringSplitOptions.None)
        Dim doc As New PrintDocument
        Dim line As Integer = 0
        AddHandler doc.BeginPrint, Sub() line = 0
        AddHandler doc.PrintPage, Sub(s As Object, e As PrintPageEventArgs)
                                      Dim y As Single = e.MarginBounds.Top
                                      While line < lines.Length AndAlso y < e.MarginBounds.Bottom
                                          e.Graphics.DrawString(lines(line), Font, Brushes.Black, e.MarginBounds.Left, y)
                                          y += Font.GetHeight(e.Graphics)
                                          line += 1
                                      End While
                                      e.HasMorePages = line < lines.Length
                                  End Sub
        Using dlg As New PrintPreviewDialog With {.Document = doc}
            dlg.ShowDialog()
        End Using
    End Sub

End Class

Public Class HtmlDocument
    Private ReadOnly owner As WebBrowser
    Friend Html As String = ""

    Friend Sub New(browser As WebBrowser)
        owner = browser
    End Sub

    Public Function OpenNew(replaceInHistory As Boolean) As HtmlDocument
        Html = ""
        Return Me
    End Function

    Public Sub Write(text As String)
        Html &= text
    End Sub

    ''' <summary>
    ''' Each start tag of that name, with its attributes.
    ''' </summary>
    Public Function GetElementsByTagName(tagName As String) As HtmlElementCollection
        Dim found As New HtmlElementCollection
        For Each m As Match In Regex.Matches(Html, "<" & tagName & "\b([^>]*)>", RegexOptions.IgnoreCase)
            Dim element As New HtmlElement
            For Each a As Match In Regex.Matches(m.Groups(1).Value, "([\w-]+)\s*=\s*(?:""([^""]*)""|'([^']*)'|([^\s>]+))")
                element.Attributes(a.Groups(1).Value.ToLower()) = a.Groups(2).Value & a.Groups(3).Value & a.Groups(4).Value
            Next
            found.Add(element)
        Next
        Return found
    End Function
End Class

Public Class HtmlElementCollection
    Inherits List(Of HtmlElement)
End Class

Public Class HtmlElement
    Friend ReadOnly Attributes As New Dictionary(Of String, String)

    Public Function GetAttribute(attributeName As String) As String
        Dim value As String = ""
        Attributes.TryGetValue(attributeName.ToLower(), value)
        Return value
    End Function
End Class
