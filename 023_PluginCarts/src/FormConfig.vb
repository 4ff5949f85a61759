' Lets the user edit the cart plugin's options and apply them to the shared Var settings. On load,
' the form fills its captions from Lang and its controls from Var and the host's saved settings,
' with fallback defaults. OK saves every value, copies the active grid size into Var, flags the
' host and the cart control to reload, then closes. Cancel closes without saving anything.
Imports garraVan

Public Class FormConfig
    ''' <summary>
    ''' Captures the zone when the form is created so OK can tell whether it changed.
    ''' </summary>
    Dim oldZone As Integer = Var.pluginZone

    Public Sub New()

        InitializeComponent()

    End Sub

    Private Sub FormConfigLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        grOptions.Text = Lang.GetString(Var.PluginFileName, "grOptions", "")
        ckSeparate.Text = Lang.GetString(Var.PluginFileName, "ckSeparate", "")
        lbZone.Text = Lang.GetString(Var.PluginFileName, "lbZone", "")
        lbColumns.Text = Lang.GetString(Var.PluginFileName, "lbColumns", "")
        lbRows.Text = Lang.GetString(Var.PluginFileName, "lbRows", "")
        lbSepColumns.Text = Lang.GetString(Var.PluginFileName, "lbSepColumns", "")
        lbStopDurationDuration.Text = Lang.GetString(Var.PluginFileName, "lbStopDurationDuration", "")
        lbSepRows.Text = Lang.GetString(Var.PluginFileName, "lbSepRows", "")
        butOK.Text = Lang.GetString(Var.PluginFileName, "butOK", "")

        ckSeparate.Checked = Var.SepWindow
        nmZone.Value = oldZone
        ' CInt throws on a stored value that is not numeric, and a NumericUpDown throws if the
        ' value falls outside its Minimum..Maximum.
        nmColumns.Value = CInt(Var.MyHost.GetSetting(Var.PluginFileName, "Columns", "4"))
        nmRows.Value = CInt(Var.MyHost.GetSetting(Var.PluginFileName, "Rows", "6"))
        nmSepColumns.Value = CInt(Var.MyHost.GetSetting(Var.PluginFileName, "SepColumns", "6"))
        nmSepRows.Value = CInt(Var.MyHost.GetSetting(Var.PluginFileName, "SepRows", "10"))
        nmStopFadeDuration.Value = CInt(Var.MyHost.GetSetting(Var.PluginFileName, "StopFadeDuration", "1"))
    End Sub

    Private Sub ButOKClick(ByVal sender As Object, ByVal e As EventArgs) Handles butOK.Click
        Var.pluginZone = Convert.ToInt32(nmZone.Value)
        Var.SepWindow = ckSeparate.Checked
        Var.MyHost.SaveSetting(Var.PluginFileName, "PluginZone", Var.pluginZone.ToString)
        Var.MyHost.SaveSetting(Var.PluginFileName, "SeparateWindow", Var.SepWindow.ToString)
        Var.MyHost.SaveSetting(Var.PluginFileName, "Columns", nmColumns.Value.ToString)
        Var.MyHost.SaveSetting(Var.PluginFileName, "Rows", nmRows.Value.ToString)
        Var.MyHost.SaveSetting(Var.PluginFileName, "SepColumns", nmSepColumns.Value.ToString)
        Var.MyHost.SaveSetting(Var.PluginFileName, "SepRows", nmSepRows.Value.ToString)
        Var.MyHost.SaveSetting(Var.PluginFileName, "StopFadeDuration", nmStopFadeDuration.Value.ToString)

        ' Both the docked and the separate-window grid sizes are saved above, but only the pair
        ' matching the checkbox becomes active. For example, with the box checked and SepColumns 6
        ' and SepRows 10, swColumns becomes 6 and swRows becomes 10.
        Var.StopDurationFade = Convert.ToInt32(nmStopFadeDuration.Value)
        If Var.SepWindow Then
            Var.swColumns = Convert.ToInt32(nmSepColumns.Value)
            Var.swRows = Convert.ToInt32(nmSepRows.Value)
        Else
            Var.swColumns = Convert.ToInt32(nmColumns.Value)
            Var.swRows = Convert.ToInt32(nmRows.Value)
        End If

        ' Zones are reloaded only when the zone actually changed.
        If nmZone.Value <> oldZone Then
            Var.MyHost.ReloadZones = True
        End If

        ' Reload plugin for the changes to take effect
        PluginClass.MyGUI.ReloadCarts = True
        Me.Close()
    End Sub

    Private Sub ButCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
        Me.Close()
    End Sub
End Class
