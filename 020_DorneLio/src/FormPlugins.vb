''' <summary>
''' Shows the loaded plugins in a list and lets the user open a chosen plugin's main window,
''' settings, about box or description. On load, the form's title and its buttons and labels are
''' given translated text from the "Config.xml" language entries, and the list is then filled from
''' MainForm.PluginList. Each button and the list's double-click act on the plugin at the selected
''' list index.
''' </summary>
Public Class FormPlugins

    Private Sub FormPlugins_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim filename As String = "Config.xml"
        Me.Text = garraVan.Lang.GetString(filename, "tabPlugins", "")
        topLabel.Text = garraVan.Lang.GetString(filename, "tabPlugins", "")

        ' Passing True walks forward through every nested control in tab order, and the loop ends
        ' when GetNextControl returns Nothing.
        Dim Ctrl As Control = Me.GetNextControl(Me, True)
        Do Until Ctrl Is Nothing
            If TypeOf Ctrl Is Button = True Or TypeOf Ctrl Is Label = True Then
                ' Text is replaced only when the lookup returns a non-empty string, so a control
                ' with no translation keeps its designer text.
                If garraVan.Lang.GetString(filename, Ctrl.Name, "").Length > 0 Then Ctrl.Text = garraVan.Lang.GetString(filename, Ctrl.Name, "")
            End If
            Ctrl = Me.GetNextControl(Ctrl, True)
        Loop
        Ctrl = Nothing

        ' Items are added in PluginList order, so list index N is PluginList(N), which every
        ' handler below depends on.
        For Each Plugin As garraVan.IPlugin In MainForm.PluginList
            lsPlugins.Items.Add(Plugin.PluginName & " - " & Plugin.PluginDescription & " " & Plugin.PluginVersion)
        Next
    End Sub

    Private Sub butShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butShow.Click
        ' A selected item means SelectedIndex is not -1, so the PluginList lookup has a valid
        ' index.
        If MainForm.Plugins IsNot Nothing And lsPlugins.SelectedItems.Count > 0 Then
            MainForm.PluginList(lsPlugins.SelectedIndex).ShowMain()
        End If
    End Sub

    Private Sub butConfigure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butConfigure.Click
        If MainForm.Plugins IsNot Nothing And lsPlugins.SelectedItems.Count > 0 Then
            MainForm.PluginList(lsPlugins.SelectedIndex).ShowConfig()
        End If
    End Sub

    Private Sub butDescription_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDescription.Click
        If MainForm.Plugins IsNot Nothing And lsPlugins.SelectedItems.Count > 0 Then
            MessageBox.Show(MainForm.PluginList(lsPlugins.SelectedIndex).PluginDescription, MainForm.PluginList(lsPlugins.SelectedIndex).PluginName)
        End If
    End Sub

    Private Sub butAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAbout.Click
        If MainForm.Plugins IsNot Nothing And lsPlugins.SelectedItems.Count > 0 Then
            MainForm.PluginList(lsPlugins.SelectedIndex).ShowAbout()
        End If
    End Sub

    ''' <summary>
    ''' A double-click does the same as the Configure button.
    ''' </summary>
    Private Sub lsPlugins_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsPlugins.DoubleClick
        If MainForm.Plugins IsNot Nothing And lsPlugins.SelectedItems.Count > 0 Then
            MainForm.PluginList(lsPlugins.SelectedIndex).ShowConfig()
        End If
    End Sub

    Private Sub butClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancelGenSet.Click
        Me.Close()
    End Sub
End Class
