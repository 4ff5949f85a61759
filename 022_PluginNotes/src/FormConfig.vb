Imports System.Windows.Forms
Public Class FormConfig

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Copies the stored zone into the numeric box; an exception, such as a value outside the
    ''' control's range, is ignored so the form still opens.
    ''' </summary>
    Sub FormConfigLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            nmZone.Value = Var.PluginZone
        Catch ex As Exception

        End Try
    End Sub

    Sub ButOkClick(sender As Object, e As EventArgs) Handles ButOk.Click
        ' Saves the zone and asks the host to reload zones only when the value changed; otherwise
        ' OK just closes.
        If Var.PluginZone <> nmZone.Value Then
            Var.PluginZone = nmZone.Value

            Var.MyHost.SaveSetting(Var.PluginFileName, "PluginZone", Var.PluginZone.ToString)

            Var.MyHost.ReloadZones = True
        End If

        Me.Close()
    End Sub

    Private Sub ButCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
        Me.Close()
    End Sub
End Class
