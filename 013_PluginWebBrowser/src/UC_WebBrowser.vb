Imports Microsoft.Web.WebView2.WinForms
Imports PluginInterface
Imports System.IO

Public Class UC_WebBrowser

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        ReadAutoCompletteCB()

    End Sub

    Public Sub ButGoClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles butGo.Click
        Try
            ' The normalized text is parsed into a Uri first, so a UriFormatException skips the
            ' history write below and shows a message instead.
            WebView21.Source = New Uri(DoURL(cbURL.Text))
            WriteAutoCompletteCB(DoURL(cbURL.Text))
        Catch ex As UriFormatException
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Web Browser Plugin")
        End Try
    End Sub

    Public Sub CbURLPreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles cbURL.PreviewKeyDown
        ' Enter in the combo is routed to the Go handler, so typed URLs navigate and are recorded
        ' the same way as a button click.
        If e.KeyValue = Keys.Enter Then
            'aqui es el enter
            ButGoClick(sender, e)
        End If
    End Sub

    Public Sub CbURLSelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbURL.SelectedIndexChanged
        ' Picking an entry from the list navigates and passes it back to WriteAutoCompletteCB,
        ' which finds the matching line and appends nothing.
        WebView21.Source = New Uri(DoURL(cbURL.Text))
        WriteAutoCompletteCB(DoURL(cbURL.Text))
    End Sub

    Private Sub ReadAutoCompletteCB()
        'leemos el archivo linea a linea
        If (File.Exists(Environment.CurrentDirectory & Var.HistoryFile)) Then
            Dim objReader As StreamReader = Nothing
            Dim sLine As String
            Try
                ' Each line is added as it stands, blank ones included. Nothing is loaded when the
                ' file does not exist.
                objReader = File.OpenText(Environment.CurrentDirectory & Var.HistoryFile)
                'leemos la linea actual
                sLine = objReader.ReadLine()
                'recorremos hasta terminar el archivo
                Do Until sLine Is Nothing
                    'agregamos la url al combo 
                    cbURL.AutoCompleteCustomSource.Add(sLine)

                    'leemos la proxima linea
                    sLine = objReader.ReadLine()
                Loop

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Web Browser Plugin")
            Finally
                'finalmente cerramos el archivo
                If objReader IsNot Nothing Then objReader.Dispose()
                sLine = Nothing
            End Try

        End If

    End Sub

    Private Sub WriteAutoCompletteCB(ByVal NewValue As String)

        ' existe stays False unless a line matches NewValue exactly, comparing case. If reading
        ' fails partway, it keeps only what was found before the error.
        Dim existe As Boolean

        'leemos el archivo linea a linea
        If (File.Exists(Environment.CurrentDirectory & Var.HistoryFile)) Then
            Dim objReader As StreamReader = Nothing
            Dim sLine As String
            Try
                objReader = File.OpenText(Environment.CurrentDirectory & Var.HistoryFile)
                'leemos la linea actual
                sLine = objReader.ReadLine()
                'recorremos hasta terminar el archivo
                Do Until sLine Is Nothing
                    'verificamos que no exista
                    If sLine = NewValue Then
                        existe = True
                        Exit Do
                    End If
                    'leemos la proxima linea
                    sLine = objReader.ReadLine()
                Loop

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Web Browser Plugin")
            Finally
                'finalmente cerramos el archivo
                If objReader IsNot Nothing Then objReader.Dispose()
                sLine = Nothing
            End Try

            Dim objWriter As StreamWriter
            If Not existe Then
                objWriter = New StreamWriter(Environment.CurrentDirectory & Var.HistoryFile, True)
                Try
                    objWriter.WriteLine(NewValue)
                    cbURL.AutoCompleteCustomSource.Add(NewValue)
                Catch ex As Exception
                    MsgBox(ex.Message)
                Finally
                    objWriter.Close()
                End Try
            End If

        End If
    End Sub

    Public Sub ButRefreshClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles butRefresh.Click
        WebView21.Reload()
    End Sub

    Public Sub ButHomeClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles butHome.Click
        WebView21.Source = New Uri(DoURL(Var.HomePage))
    End Sub

    Public Function DoURL(ByVal urlsource As String) As String
        Dim urlresult As String = ""
        If urlsource.ToLower.StartsWith("http://") Or urlsource.ToLower.StartsWith("https://") Or urlsource.ToLower.StartsWith("ftp://") Then
            urlresult = urlsource
        Else
            urlresult = "http://" & urlsource
        End If
        Return urlresult
    End Function

    Private Async Sub UC_WebBrowser_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Passing Nothing initializes the core with the default environment. The await finishes
        ' that setup before the home page is assigned to Source.
        Await WebView21.EnsureCoreWebView2Async(Nothing)
        WebView21.Source = New Uri(DoURL(Var.HomePage))
    End Sub


End Class
