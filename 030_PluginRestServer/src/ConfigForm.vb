''' <summary>
''' Options of the REST server, after 029_TCPServer's ConfigForm: the URL the server listens on (IP,
''' with its port), password, auto start and log; Start/Stop through PluginClass.ServerState; the
''' Commands tab lists the /opt command names.
''' </summary>
Public Class ConfigForm
    Private MasterClass As PluginClass = Nothing
    Private ServerOnline As Boolean
    Public Sub New(ByVal sender As PluginClass)
        MyBase.New()
        MasterClass = sender
        Me.InitializeComponent()
    End Sub
    Private Sub ConfigFormLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            txIP.Text = Var.MyHost.GetSetting(Var.PluginFileName, "IP", "http://127.0.0.1:8080/")
            txPassword.Text = Var.MyHost.GetSetting(Var.PluginFileName, "Pass", "changeme")
            ckAutoStart.Checked = Var.MyHost.GetSetting(Var.PluginFileName, "AutoStart", "True")
            ckLog.Checked = Var.MyHost.GetSetting(Var.PluginFileName, "LogEnabled", "True")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        For Each s As String In System.Enum.GetNames(GetType(Var.WebScriptCommand))
            lsCommands.Items.Add(s)
        Next
    End Sub
    Private Sub ButSaveClick(sender As Object, e As EventArgs) Handles butSave.Click
        Try
            Var.MyHost.SaveSetting(Var.PluginFileName, "IP", txIP.Text)
            Var.MyHost.SaveSetting(Var.PluginFileName, "Pass", txPassword.Text)
            Var.MyHost.SaveSetting(Var.PluginFileName, "AutoStart", ckAutoStart.Checked.ToString)
            Var.MyHost.SaveSetting(Var.PluginFileName, "LogEnabled", ckLog.Checked.ToString)
            ' A new URL is used from the next Start.
            Var.sIP = txIP.Text
            Var.xPass = txPassword.Text
            Var.AutoStart = ckAutoStart.Checked
            Var.LogMe = ckLog.Checked
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Me.Close()
    End Sub
    Private Sub ButCloseClick(sender As Object, e As EventArgs) Handles butClose.Click
        Me.Close()
    End Sub
    Private Sub Timer1Tick(sender As Object, e As EventArgs) Handles timer1.Tick
        If MasterClass.ServerState Then
            butStart.Text = "Stop"
            butStart.BackColor = Color.Red
            ServerOnline = True
        Else
            butStart.Text = "Start"
            butStart.BackColor = Color.YellowGreen
            ServerOnline = False
        End If
    End Sub
    Private Sub ButStartClick(sender As Object, e As EventArgs) Handles butStart.Click
        MasterClass.ServerState = Not ServerOnline
    End Sub
End Class
