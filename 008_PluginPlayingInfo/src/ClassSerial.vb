Imports System.IO.Ports

''' <summary>
''' Serial export: fills the serial template with the track and writes it to TargetPort. The
''' stored serial settings are indexes into FormMain's combo lists, mapped here by item text.
''' </summary>
Friend Class ClassSerial

    Private ReadOnly BaudRates() As Integer = {4800, 9600, 19200, 38400, 57600, 115200, 230400}
    Private ReadOnly Parities() As Parity = {Parity.None, Parity.Even, Parity.Odd, Parity.Space, Parity.Mark}
    Private ReadOnly Stops() As StopBits = {StopBits.None, StopBits.One, StopBits.OnePointFive, StopBits.Two}
    Private ReadOnly Handshakes() As Handshake = {Handshake.None, Handshake.RequestToSend, Handshake.RequestToSendXOnXOff, Handshake.XOnXOff}

    ''' <summary>
    ''' A Nothing track (custom or line-in title) sends Var.CustomTitle.
    ''' </summary>
    Friend Sub Send2Serial(ByVal track As garraVan.SongData)
        Try
            Dim text As String = Var.CustomTitle
            If track IsNot Nothing Then text = garraVan.Variables.Update(IO.File.ReadAllText(Var.SerialTemplate), track)
            Using port As New SerialPort(Var.TargetPort, BaudRates(Var.SerialBaudRate), Parities(Var.SerialParity), Var.SerialDataBits, Stops(Var.SerialStopBits))
                port.Handshake = Handshakes(Var.SerialHandshake)
                port.DtrEnable = Var.Serialdtr
                port.RtsEnable = Var.Serialrts
                port.Encoding = Var.txtEncoding
                port.Open()
                port.Write(text)
            End Using
        Catch ex As Exception
            garraVan.Utils.LogMe("Plugin Playing Error #014: " & ex.Message, True)
        End Try
    End Sub

End Class
