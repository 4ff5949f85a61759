' Lists the plugins held in the session collection and lets the user open a plugin's main window,
' configuration, about box or description. On load the form first takes its caption and labels
' from the "plugins" language section, then fills the list in collection order. Each button
' handler therefore uses the list's SelectedIndex directly as an index into the same collection,
' so the two must stay in the same order while the form is open.
Imports garraVan

Partial Public Class PluginManagerForm

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Reads the global always-on-top setting once, at construction; changing it later does not
        ' affect a form that is already open.
        Me.TopMost = Vars.AlwaysOnTop
    End Sub

    Private Sub ProgramLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim activeControl As Control = Nothing
        Dim langSection As String = "plugins"
        Me.Text = Lang.GetString(langSection, "title", "")
        topLabel.Text = Lang.GetString(langSection, "components", "")
        ' GetNextControl walks the controls in tab order, including nested ones, and returns
        ' Nothing after the last one, which ends the loop.
        activeControl = Me.GetNextControl(Me, True)
        While (Not activeControl Is Nothing)
            If TypeOf (activeControl) Is Button Or TypeOf (activeControl) Is Label Then
                ' A control's text is replaced only when a non-empty translation exists under its
                ' name, so a missing key keeps the designer text.
                If Lang.GetString(langSection, activeControl.Name, "").Length > 0 Then
                    activeControl.Text = Lang.GetString(langSection, activeControl.Name, "")
                End If
            End If
            activeControl = Me.GetNextControl(activeControl, True)
        End While
        activeControl = Nothing
        For Each tmpPlugin As IPlugin In App.Core.AppSession.gew
            ' An entry reads, for example, "Clock, Shows time v2".
            lsPlugins.Items.Add(tmpPlugin.PluginTitle & ", " & tmpPlugin.PluginDescription & " v" & tmpPlugin.PluginVersion)
        Next
    End Sub

    Private Sub butShow_Click(sender As Object, e As EventArgs) Handles butShow.Click
        ' Without a selection SelectedIndex is -1, so this check keeps the index valid.
        If Not App.Core.AppSession.geu Is Nothing And lsPlugins.SelectedItems.Count > 0 Then
            App.Core.AppSession.gew(lsPlugins.SelectedIndex).ShowMain()
        End If
    End Sub

    Private Sub butConfigure_Click(sender As Object, e As EventArgs) Handles butConfigure.Click
        If Not App.Core.AppSession.geu Is Nothing And lsPlugins.SelectedItems.Count > 0 Then
            App.Core.AppSession.gew(lsPlugins.SelectedIndex).ShowConfig()
        End If
    End Sub

    Private Sub butAbout_Click(sender As Object, e As EventArgs) Handles butAbout.Click
        If Not App.Core.AppSession.geu Is Nothing And lsPlugins.SelectedItems.Count > 0 Then
            App.Core.AppSession.gew(lsPlugins.SelectedIndex).ShowAbout()
        End If
    End Sub

    Private Sub butDescription_Click(sender As Object, e As EventArgs) Handles butDescription.Click
        If Not App.Core.AppSession.geu Is Nothing And lsPlugins.SelectedItems.Count > 0 Then
            MessageBox.Show(App.Core.AppSession.gew(lsPlugins.SelectedIndex).PluginDescription, App.Core.AppSession.gew(lsPlugins.SelectedIndex).PluginTitle)
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking an entry does the same as the Configure button.
    ''' </summary>
    Private Sub lsPlugins_DoubleClick(sender As Object, e As EventArgs) Handles lsPlugins.DoubleClick
        If Not App.Core.AppSession.geu Is Nothing And lsPlugins.SelectedItems.Count > 0 Then
            App.Core.AppSession.gew(lsPlugins.SelectedIndex).ShowConfig()
        End If
    End Sub

    ''' <summary>
    ''' Despite the handler's name, it is wired to the cancel button and only closes the form.
    ''' </summary>
    Private Sub bPlugins_Click(sender As Object, e As EventArgs) Handles bCancelGenSet.Click
        Me.Close()
    End Sub

End Class
