''' <summary>
''' Lets the user edit the plugin zone, the separate-window mode and two grid sizes. On load, the
''' controls are filled from Var and from stored host settings. OK copies the choices into Var,
''' saves them all through the host, applies the grid that matches the chosen window mode, asks for
''' a zone reload only if the zone changed, and then rebuilds the carts.
''' </summary>
Public Class FormConfig
    ''' <summary>
    ''' Read once when the form is created, so it holds the zone from before editing and drives the
    ''' reload check.
    ''' </summary>
    Dim oldZone As Integer = Var.pluginZone
    Public Sub New()

        Me.InitializeComponent()

    End Sub

    Private Sub FormConfigLoad(sender As Object, e As EventArgs) Handles MyBase.Load

        ckSeparate.Checked = Var.SepWindow
        nmZone.Value = oldZone
        nmColumns.Value = CInt(Var.MyHost.GetSetting(Var.PluginFileName, "Columns", "4"))
        nmRows.Value = CInt(Var.MyHost.GetSetting(Var.PluginFileName, "Rows", "6"))
        nmSepColumns.Value = CInt(Var.MyHost.GetSetting(Var.PluginFileName, "SepColumns", "6"))
        nmSepRows.Value = CInt(Var.MyHost.GetSetting(Var.PluginFileName, "SepRows", "10"))

    End Sub

    Private Sub ButOKClick(sender As Object, e As EventArgs) Handles butOK.Click
        Var.pluginZone = nmZone.Value
        Var.SepWindow = ckSeparate.Checked
        Var.MyHost.SaveSetting(Var.PluginFileName, "PluginZone", Var.pluginZone.ToString)
        Var.MyHost.SaveSetting(Var.PluginFileName, "SeparateWindow", Var.SepWindow.ToString)
        Var.MyHost.SaveSetting(Var.PluginFileName, "Columns", CStr(nmColumns.Value))
        Var.MyHost.SaveSetting(Var.PluginFileName, "Rows", CStr(nmRows.Value))
        Var.MyHost.SaveSetting(Var.PluginFileName, "SepColumns", CStr(nmSepColumns.Value))
        Var.MyHost.SaveSetting(Var.PluginFileName, "SepRows", CStr(nmSepRows.Value))

        ' Only the grid for the chosen window mode becomes active; for example, with the box
        ' checked and values 6 and 10, swColumns becomes 6 and swRows becomes 10.
        If Var.SepWindow Then
            Var.swColumns = nmSepColumns.Value
            Var.swRows = nmSepRows.Value
        Else
            Var.swColumns = nmColumns.Value
            Var.swRows = nmRows.Value
        End If

        If oldZone <> nmZone.Value Then
            Var.MyHost.ReloadZones = True

        End If

        PluginClass.MyGUI.ReloadCarts()
        Me.Close()
    End Sub

    Private Sub butCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
        Me.Close()
    End Sub
End Class
