Imports garraVan
Imports garraVan.Events
Imports garraVan.Evritec.Forms.Controls

Partial Public Class MainForm2
    Inherits Form

    Friend Sub ApplyBranding()
        Dim suffix As String = ""
        If CheckVarsState() Then
            suffix = ""
        End If
        SetFormTitle(Me, JoinStrings(New String() {Vars.StationName, "", Vars.StationSlogan, "", GetProductVersion(), suffix}))
        SetTrayTooltip(TrayNotifyIcon, ConcatText("", Vars.StationName))
        ' Starting from the form, the loop takes each next control that GetNextControlOf returns
        ' until it returns Nothing.
        Dim ctl As Control = GetNextControlOf(Me, Me, True)
        Try
            Do While ctl IsNot Nothing
                ' Only these control types get localized text and tooltips. All other controls are
                ' passed over but still advance the walk.
                If TypeOf ctl Is Button Or TypeOf ctl Is Label Or TypeOf ctl Is TextBox Or TypeOf ctl Is CheckBox Or TypeOf ctl Is PictureBox Or TypeOf ctl Is HoverGradientButton Or TypeOf ctl Is GradientLabel Then
                    ' Text is replaced only when a non-empty translation exists, so controls
                    ' without one keep their current text.
                    If GetTextLength(GetLocalizedString(AppKey, GetControlName(ctl), "")) > 0 Then
                        SetControlText(ctl, GetLocalizedString(AppKey, GetControlName(ctl), ""))
                    End If
                    If Not IsEmptyText(GetLocalizedString(AppKey, ConcatText(GetControlName(ctl), ""), "")) Then
                        SetToolTipText(ToolTip, ctl, GetLocalizedString(AppKey, ConcatText(GetControlName(ctl), ""), ""))
                    End If
                End If
                ctl = GetNextControlOf(Me, ctl, True)
            Loop
        Catch exp As Exception
            WriteLog(ConcatText("", GetExceptionMessage(exp)), True)
        Finally
            ctl = Nothing
        End Try
        SetLabelText(OverlayVTLabel, GetLocalizedString(AppKey, "", ""))
        SetLabelText(_statusLabel, GetLocalizedString(AppKey, "", ""))
    End Sub

    Private Sub LoadPlugins()
        Dim p As IPlugin
        ' _pluginAssemblies and Plugins must be non-null. An empty array skips the loop but still
        ' builds the layout.
        For i As Integer = 0 To _pluginAssemblies.Length - 1
            Try
                p = CType(PluginLoader.CreatePluginInstance(_pluginAssemblies(i)), IPlugin)
                ' The plugin is added before InitializePlugin runs, so a plugin whose
                ' initialization throws stays in Plugins.
                Plugins.Add(p)
                InitializePlugin(p, EventHub)
                If HasPluginActions(p) Then
                    Try
                        For Each action As EventAction In GetPluginActions(p)
                            ' If enumeration throws partway, the actions already added stay in
                            ' Vars.ActionList.
                            Vars.ActionList.Add(action)
                        Next action
                    Catch exAction As Exception
                        ShowMessageBox(GetExceptionMessage(exAction), MsgBoxStyle.OkOnly, Nothing)
                    End Try
                End If
            Catch ex As Exception
                ShowMessageBox(GetExceptionMessage(ex), MsgBoxStyle.OkOnly, Nothing)
            End Try
        Next i
        p = Nothing
        ' This runs only after every plugin has been tried, so the layout is built once all
        ' actions are registered.
        LayoutEnabled = True
        BuildLayout()
    End Sub

End Class
