' Shows a dialog that edits the player count, plugin zone and stop-fade duration held in the Var
' module. Load copies the current values into the spinners. OK writes any changes to the host
' settings and to Var, then has the hosting PlayersForm rebuild its players.
Imports System
Imports System.Windows.Forms

''' <summary>
''' The Configuration class. This class configures the plugin.
''' </summary>
''' <remarks></remarks>
Public Class FormConfig
#Region "Variables"
    Private oldZone As Integer = 1
    Private noPlayers As Integer = 1
    Dim plForm As New PlayersForm
#End Region

#Region "Form types"
    ''' <summary>
    ''' The Sub initalize the form.
    ''' </summary>
    ''' <remarks></remarks>
    Sub New(ByVal hostForm As PlayersForm)
        'This call is required by the designer
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        plForm = hostForm
    End Sub
#End Region

#Region "Form Load"
    Private Sub FormConfigLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' If reading or assigning throws here, for example because a stored fade value is outside
        ' the spinner's range, the exception is swallowed. The zone and count keep whatever was
        ' read before the failure.
        Try
            oldZone = Var.PluginZone
            noPlayers = Var.playerCount
            nmStopFadeDuration.Value = Var.StopFadeDuration
        Catch ex As Exception
        End Try
        nmZone.Value = oldZone
        nmPlayers.Value = noPlayers
    End Sub
#End Region

#Region "WHEN ok button is pressed"
    Private Sub ButOKClick(ByVal sender As Object, ByVal e As EventArgs) Handles butOK.Click
        ' When all three values match, nothing is saved. Otherwise all three are written, and the
        ' host reloads zones only when the zone changed, for example from 4 to 5.
        If Not nmZone.Value = oldZone Or Not nmPlayers.Value = noPlayers Or Not nmStopFadeDuration.Value = Var.StopFadeDuration Then
            Var.MyHost.SaveSetting(Var.PluginFileName, "PluginZone", nmZone.Value.ToString)
            Var.MyHost.SaveSetting(Var.PluginFileName, "PlayersCount", nmPlayers.Value.ToString)
            Var.MyHost.SaveSetting(Var.PluginFileName, "StopFadeDuration", nmStopFadeDuration.Value.ToString)
            Var.PluginZone = nmZone.Value
            Var.playerCount = nmPlayers.Value
            Var.StopFadeDuration = nmStopFadeDuration.Value
            plForm.RelbuildPlayers = True
            If oldZone <> nmZone.Value Then
                Var.MyHost.ReloadZones = True
            End If
        End If
        Me.Close()
    End Sub
#End Region

#Region "When cancel button is pressed"
    Private Sub ButCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butCancel.Click
        Me.Close()
    End Sub
#End Region

End Class
