Imports garraVan

''' <summary>
''' Lists the playback engine's loaded plugins and passes the user's button clicks on to the
''' selected one. On load, captions are read from the language file, then the list is filled in the
''' order of the Plugins collection. The handlers rely on that order, because they use the list's
''' SelectedIndex directly as the index into Plugins. Every action runs only when a PluginHost
''' exists and a row is selected; otherwise the click does nothing.
''' </summary>
Public Class PluginListForm
    Public Sub New()
        InitializeComponent()
        ' Read once at construction, so a later change to the setting does not affect a dialog
        ' that is already open.
        TopMost = Vars.AlwaysOnTop
    End Sub

    Private Sub Form_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Text = Lang.GetString("plugins_config", "title", "Plugins Configuration")
        topLabel.Text = Lang.GetString("plugins_config", "top_label", "Here you can control loaded plugins.")

        Dim ctrl As Control
        ' GetNextControl with True walks every child control in tab order and returns Nothing
        ' after the last one, which ends the loop.
        ctrl = GetNextControl(Me, True)
        While (Not ctrl Is Nothing)
            If TypeOf ctrl Is Button Or TypeOf ctrl Is Label Then
                ' An empty translation keeps the caption set by the designer, so control names
                ' without an entry still show readable text.
                If Lang.GetString("plugins_config", ctrl.Name, "").Length > 0 Then
                    ctrl.Text = Lang.GetString("plugins_config", ctrl.Name, "")
                End If
            End If
            ctrl = GetNextControl(ctrl, True)
        End While

        Dim item As IPlugin

        For Each item In MyServices.Forms.PlaybackEngine.Plugins
            ' One row is added per plugin in collection order; sorting or filtering here would
            ' break the index lookup in the click handlers.
            lsPlugins.Items.Add(item.PluginTitle & " v." & item.PluginVersion & ": " & item.PluginDescription)
        Next
    End Sub
    Private Sub butShow_Click(sender As Object, e As System.EventArgs) Handles butShow.Click
        If (MyServices.Forms.PlaybackEngine.PluginHost IsNot Nothing) And (lsPlugins.SelectedItems.Count > 0) Then
            MyServices.Forms.PlaybackEngine.Plugins.Item(lsPlugins.SelectedIndex).ShowMain()
        End If
    End Sub

    Private Sub butConfigure_Click(sender As Object, e As System.EventArgs) Handles butConfigure.Click
        If (MyServices.Forms.PlaybackEngine.PluginHost IsNot Nothing) And (lsPlugins.SelectedItems.Count > 0) Then
            MyServices.Forms.PlaybackEngine.Plugins.Item(lsPlugins.SelectedIndex).ShowConfig()
        End If
    End Sub

    Private Sub butDescription_Click(sender As Object, e As System.EventArgs) Handles butDescription.Click
        If (MyServices.Forms.PlaybackEngine.PluginHost IsNot Nothing) And (lsPlugins.SelectedItems.Count > 0) Then
            MessageBox.Show(MyServices.Forms.PlaybackEngine.Plugins.Item(lsPlugins.SelectedIndex).PluginDescription, MyServices.Forms.PlaybackEngine.Plugins.Item(lsPlugins.SelectedIndex).PluginTitle)
        End If
    End Sub

    Private Sub butAbout_Click(sender As Object, e As System.EventArgs) Handles butAbout.Click
        If (MyServices.Forms.PlaybackEngine.PluginHost IsNot Nothing) And (lsPlugins.SelectedItems.Count > 0) Then
            MyServices.Forms.PlaybackEngine.Plugins.Item(lsPlugins.SelectedIndex).ShowAbout()
        End If
    End Sub

    Private Sub lsPlugins_DoubleClick(sender As Object, e As System.EventArgs) Handles lsPlugins.DoubleClick
        If (MyServices.Forms.PlaybackEngine.PluginHost IsNot Nothing) And (lsPlugins.SelectedItems.Count > 0) Then
            ' A double-click opens the same settings window as the Configure button.
            MyServices.Forms.PlaybackEngine.Plugins.Item(lsPlugins.SelectedIndex).ShowConfig()
        End If
    End Sub
    Private Sub bCancelGenSet_Click(sender As Object, e As EventArgs) Handles bCancelGenSet.Click
        Me.Close()
    End Sub
End Class
