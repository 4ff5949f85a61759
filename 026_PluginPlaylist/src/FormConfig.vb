' Sets up the plugin's settings dialog: on load it shows localized captions and the stored style,
' zone and slot count. On OK it always saves the style index. It saves zone and slot count, and
' sets the host's ReloadZones flag, only when one of them has changed. Cancel closes without
' saving anything.
Public Partial Class FormConfig
	Public Sub New()
		' The Me.InitializeComponent call is required for Windows Forms designer support.
		Me.InitializeComponent()
	End Sub
	
	Private Sub FormConfigLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Text = garraVan.Lang.GetString(PluginFileName, "txtSettings", "")
        topLabel.Text = garraVan.Lang.GetString(PluginFileName, "txtDescription", "")
        grOptions.Text = garraVan.Lang.GetString(PluginFileName, "txtSettings", "")
        lbZone.Text = garraVan.Lang.GetString(PluginFileName, "lbZone", "")
        lbStyle.Text = garraVan.Lang.GetString(PluginFileName, "lbStyle", "")
        butOK.Text = garraVan.Lang.GetString(PluginFileName, "butOK", "")
        cbStyle.Items.Clear()
        cbStyle.Items.Add(garraVan.Lang.GetString(PluginFileName, "txtStyleCart", ""))
        cbStyle.Items.Add(garraVan.Lang.GetString(PluginFileName, "txtStyleList", ""))
        ' The style is stored as a string index and defaults to "0" when absent; CInt throws if
        ' the stored text is not numeric.
        Dim setStyle As Integer = CInt(MyHost.GetSetting(PluginFileName, "Style", "0"))
        If cbStyle.Items.Count >= setStyle Then
            cbStyle.SelectedIndex = setStyle
        Else
            cbStyle.SelectedIndex = 0
        End If
        nmZone.Value = PluginZone
        nmSlotsNumber.Value = SlotsTotal
    End Sub
	
	Private Sub ButOKClick(ByVal sender As Object, ByVal e As EventArgs) Handles butOK.Click
        MyHost.SaveSetting(PluginFileName, "Style", CStr(cbStyle.SelectedIndex))

        ' Or evaluates both tests, so if either value differs, both are rewritten; e.g. zone
        ' unchanged and slots 8→10 still saves zone and slots and requests a zone reload.
        If ( PluginZone <> nmZone.Value Or SlotsTotal <> CInt(nmSlotsNumber.Value) ) Then
            PluginZone = CInt(nmZone.Value)
            MyHost.SaveSetting(PluginFileName, "PluginZone", PluginZone.ToString)
            SlotsTotal = CInt(nmSlotsNumber.Value)
            MyHost.SaveSetting(PluginFileName, "SlotsTotal", SlotsTotal.ToString)
            MyHost.ReloadZones = True
        End If
        Close()
	End Sub
	
	Private Sub butCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butCancel.Click
        Close()
	End Sub
End Class
