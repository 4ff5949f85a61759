' Stand-in for the update server of 028_AutoUpdate, which can't be had here.
' Usage: UpdateServer.exe <folder> [port]. Listens on 127.0.0.1 only.
'   GET .../index.php?v=x  -> the update index: a row (Name, Version, FilePath) for each file in the folder
'   GET /files/<name>      -> that file
Imports System.IO
Imports System.Net
Imports System.Text

Module UpdateServer

    Sub Main(args() As String)
        Dim folder As String = Path.GetFullPath(args(0))
        Dim port As String = If(args.Length > 1, args(1), "8090")
        Dim prefix As String = "http://127.0.0.1:" & port & "/"
        Dim listener As New HttpListener
        listener.Prefixes.Add(prefix)
        listener.Start()
        Console.WriteLine("Update server on " & prefix & " serving " & folder)
        Do
            Dim ctx As HttpListenerContext = listener.GetContext()
            Dim body As Byte()
            Dim urlPath As String = ctx.Request.Url.AbsolutePath
            If urlPath.StartsWith("/files/") AndAlso File.Exists(Path.Combine(folder, Path.GetFileName(Uri.UnescapeDataString(urlPath.Substring(7))))) Then
                body = File.ReadAllBytes(Path.Combine(folder, Path.GetFileName(Uri.UnescapeDataString(urlPath.Substring(7)))))
            ElseIf urlPath.EndsWith("index.php") Then
                Dim index As New DataSet("Updates")
                Dim table As DataTable = index.Tables.Add("File")
                table.Columns.Add("Name")
                table.Columns.Add("Version")
                table.Columns.Add("FilePath")
                For Each f As String In Directory.GetFiles(folder)
                    table.Rows.Add(Path.GetFileName(f), FileVersionInfo.GetVersionInfo(f).ProductVersion, prefix & "files/" & Uri.EscapeDataString(Path.GetFileName(f)))
                Next
                body = Encoding.UTF8.GetBytes(index.GetXml())
            Else
                ctx.Response.StatusCode = 404
                body = New Byte() {}
            End If
            ctx.Response.OutputStream.Write(body, 0, body.Length)
            ctx.Response.Close()
        Loop
    End Sub

End Module
