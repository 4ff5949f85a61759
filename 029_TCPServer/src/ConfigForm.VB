Imports System.Text
Imports System.Net
Public Class ConfigForm
    Private MasterClass As TCPServer = Nothing
    Private ServerOnline As Boolean
    Public Sub New(ByVal sender As TCPServer)
        MyBase.New()
        MasterClass = sender
        Me.InitializeComponent
    End Sub
    Private Sub ConfigFormLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        If txIP.Text = Nothing Then txIP.Text = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName()).AddressList(0).ToString
        Dim myControl As Control
        Me.Text = garraVan.Lang.GetString(Var.pluginFileName,"MainTitle","")
        myControl = Me.GetNextControl(Me, True)
        Do While Not (myControl Is Nothing)
            If TypeOf myControl Is Button Or TypeOf myControl Is Label Or TypeOf myControl Is GroupBox Or TypeOf myControl Is CheckBox Then
                If garraVan.Lang.GetString(Var.pluginFileName, myControl.Name, "").Length > 0 Then myControl.Text = garraVan.Lang.GetString(Var.pluginFileName, myControl.Name, "")
            End If
            myControl = Me.GetNextControl(myControl, True)
        Loop
        myControl = Nothing
        Try
            txIP.Text = Var.MyHost.GetSetting(Var.pluginFileName, "IP", "127.0.0.1")
            txPort.Text = Var.MyHost.GetSetting(Var.pluginFileName, "Port", "8000")
            txPassword.Text = Var.MyHost.GetSetting(Var.pluginFileName, "Pass", "MySuperPass")
            ckAutoStart.Checked = Var.MyHost.GetSetting(Var.pluginFileName, "AutoStart", "False")
            ckLog.Checked = Var.MyHost.GetSetting(Var.pluginFileName, "LogEnabled", "False")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        
        Dim lsEnum() As String = System.Enum.GetNames(GetType(Var.WebScriptCommand))
        For Each s As String In lsEnum
            lsCommands.Items.Add(s)
        Next
    End Sub
    Private Sub ButSaveClick(sender As Object, e As EventArgs) Handles butSave.Click
        Try
            Var.MyHost.SaveSetting(Var.pluginFileName, "IP", txIP.Text)
            Var.MyHost.SaveSetting(Var.pluginFileName, "Port", txPort.Text)
            Var.MyHost.SaveSetting(Var.pluginFileName, "Pass", txPassword.Text)
            Var.MyHost.SaveSetting(Var.pluginFileName, "AutoStart", CStr(ckAutoStart.Checked))
            Var.MyHost.SaveSetting(Var.pluginFileName, "LogEnabled", ckLog.Checked.ToString)
            Var.sIP = txIP.Text
            Var.sPort = CInt(txPort.Text)
            Var.xPass = txPassword.Text
            Var.LogMe = ckLog.Checked
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Me.Close
    End Sub
    Private Sub ButCloseClick(sender As Object, e As EventArgs) Handles butClose.Click
        Me.Close
    End Sub
    Private Sub Timer1Tick(sender As Object, e As EventArgs) Handles timer1.Tick
        If TCPServer.MyServer.ServerEnabled
            butStart.Text = garraVan.Lang.GetString(Var.pluginFileName,"txtStop","")
            butStart.BackColor = Color.Red
            ServerOnline = True
        Else
            butStart.Text = garraVan.Lang.GetString(Var.pluginFileName,"txtStart","")
            butStart.BackColor = Color.YellowGreen
            ServerOnline = False
        End If
    End Sub
    Private Sub ButStartClick(sender As Object, e As EventArgs) Handles butStart.Click
        If ServerOnline
            MasterClass.StartServer = false
        Else
            MasterClass.StartServer = true
        End If
    End Sub
End Class
