Imports System.Net.Sockets

''' <summary>
''' Network export: fills the network template with the track and sends it to NetIP:NetPort by
''' NetProtocol (0 UDP broadcast, 1 TCP-IP client).
''' </summary>
Friend Class ClassNetwork

    ''' <summary>
    ''' A Nothing track (custom or line-in title) sends Var.CustomTitle.
    ''' </summary>
    Friend Sub NetworkUpdate(ByVal track As garraVan.SongData)
        Try
            Dim text As String = Var.CustomTitle
            If track IsNot Nothing Then text = garraVan.Variables.Update(IO.File.ReadAllText(Var.NetTemplate), track)
            Dim data() As Byte = Var.txtEncoding.GetBytes(text)
            If Var.NetProtocol = 1 Then
                Using client As New TcpClient(Var.NetIP, Var.NetPort)
                    client.GetStream().Write(data, 0, data.Length)
                End Using
            Else
                Using client As New UdpClient()
                    client.EnableBroadcast = True
                    client.Send(data, data.Length, Var.NetIP, Var.NetPort)
                End Using
            End If
        Catch ex As Exception
            garraVan.Utils.LogMe("Plugin Playing Error #013: " & ex.Message, True)
        End Try
    End Sub

End Class
