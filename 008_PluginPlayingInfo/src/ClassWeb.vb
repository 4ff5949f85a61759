Imports System.Web

''' <summary>
''' Web export: the custom data, filled with the track (values URL-encoded), goes to TargetURL by
''' WebMethod: 0 POST as the body after pass=TargetPassword, 1 GET as the query after
''' pass=TargetPassword, 2 GET (CUSTOM) appended to the URL as it stands.
''' </summary>
Friend Class ClassWeb

    ''' <summary>
    ''' A Nothing track (custom or line-in title) sends Var.CustomTitle, URL-encoded.
    ''' </summary>
    Friend Sub WRequest(ByVal track As garraVan.SongData)
        Dim data As String = HttpUtility.UrlEncode(Var.CustomTitle)
        If track IsNot Nothing Then data = garraVan.Variables.Update(Var.CustomData, track, True)
        Dim fields As String = "pass=" & HttpUtility.UrlEncode(Var.TargetPassword) & "&" & data
        Try
            Using client As New Net.WebClient
                Select Case Var.WebMethod
                    Case 0
                        client.Headers(Net.HttpRequestHeader.ContentType) = "application/x-www-form-urlencoded"
                        client.UploadString(Var.TargetURL, "POST", fields)
                    Case 1
                        client.DownloadString(Var.TargetURL & "?" & fields)
                    Case 2
                        client.DownloadString(Var.TargetURL & data)
                End Select
            End Using
        Catch ex As Exception
            garraVan.Utils.LogMe("Plugin Playing Error #012: " & ex.Message, True)
        End Try
    End Sub

End Class
