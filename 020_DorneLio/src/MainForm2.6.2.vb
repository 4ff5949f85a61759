Imports System.Text.RegularExpressions
Imports garraVan

Partial Public Class MainForm2
    Inherits Form

    Private Sub BuildPluginViews()

        Dim frm As Form = Nothing
        Dim zone2Forms As List(Of Form) = Nothing
        Dim zone3Forms As List(Of Form) = Nothing
        Dim zone4Forms As List(Of Form) = Nothing
        Dim pattern As String = Nothing
        Dim replacement As String = Nothing
        Dim nameRegex As Regex = Nothing
        Dim pluginControl As UserControl = Nothing
        Dim zone As Integer = 0
        Dim order() As String

        SetSplitterDistance(MainSplitter2, ToInt(GetSettingItem(cjb.dm(1980961615UI), cjb.dr(4240945415UI), cjb.dm(2841439473UI))))
        ' The panel and tab strips are emptied first so that running this again does not duplicate
        ' views.
        ClearControls(GetControlCollection(ContentPanel))
        ClearCollection(GetTabPages(Zone2Tabs2))
        ClearCollection(GetTabPages(Zone3Tabs2))
        ClearCollection(GetTabPages(Zone4Tabs2))

        zone2Forms = New List(Of Form)
        zone3Forms = New List(Of Form)
        zone4Forms = New List(Of Form)

        pattern = cjb.dr(1965355384UI)
        replacement = ""
        nameRegex = CreateRegex(pattern)

        If Vars.DebugOn Then
            frm = CreateForm()
            SetControlName(frm, ReplaceWithRegex(nameRegex, cjb.dm(1879414876UI), replacement))
            SetFormText(frm, cjb.dn(359988577UI))
            SetControlTag(frm, cjb.dm(2923985157UI))

            Dim logBox As ListBox = CreateListBox()
            SetContextMenu(logBox, DebugMenu2)
            SetListBoxBackColor(logBox, Color.Black)
            SetListBoxForeColor(logBox, Color.YellowGreen)
            SetControlName(logBox, cjb.dr(2139700256UI))
            SetControlDock(logBox, DockStyle.Fill)
            ' This method sets the log box only in debug mode and leaves it untouched otherwise.
            Me.LogListBox = logBox

            AddControl(GetControlCollection(frm), LogListBox)
            SetFormIcon(frm, ImageResources.Icon05)
            zone2Forms.Add(frm)
        End If

        For Each plugin As IPlugin In Plugins

            pluginControl = LoadPluginGui(plugin)

            If pluginControl IsNot Nothing And Not IsNullOrEmptyString(GetPluginName(plugin)) Then

                ' The control's name and tag get the cleaned name, while the hosting form below
                ' keeps the raw name.
                SetControlName(pluginControl, ReplaceWithRegex(nameRegex, GetPluginName(plugin), replacement))
                SetControlTag(pluginControl, ReplaceWithRegex(nameRegex, GetPluginName(plugin), replacement))
                SetControlShown(pluginControl, True)
                SetControlDock(pluginControl, DockStyle.Fill)

                zone = GetPluginZone(plugin)

                Select Case zone

                    Case 1
                        ' Zone 1 controls all dock-fill the same panel, so several zone 1 plugins
                        ' overlap.
                        AddControl(GetControlCollection(ContentPanel), pluginControl)

                    Case 2
                        frm = CreateForm()
                        SetControlName(frm, GetPluginName(plugin))
                        SetFormText(frm, ToUpperText(GetPluginTitle(plugin)))
                        SetControlTag(frm, cjb.dq(1690871600UI))
                        AddControl(GetControlCollection(frm), pluginControl)
                        SetFormIcon(frm, ImageResources.Icon05)
                        zone2Forms.Add(frm)

                    Case 3
                        frm = CreateForm()
                        SetControlName(frm, GetPluginName(plugin))
                        SetFormText(frm, ToUpperText(GetPluginTitle(plugin)))
                        SetControlTag(frm, cjb.dr(1396879654UI))
                        AddControl(GetControlCollection(frm), pluginControl)
                        SetFormIcon(frm, ImageResources.Icon05)
                        zone3Forms.Add(frm)

                    Case 4
                        frm = CreateForm()
                        SetControlName(frm, GetPluginName(plugin))
                        SetFormText(frm, ToUpperText(GetPluginTitle(plugin)))
                        SetControlTag(frm, cjb.dq(1690871600UI))
                        AddControl(GetControlCollection(frm), pluginControl)
                        SetFormIcon(frm, ImageResources.Icon05)
                        zone4Forms.Add(frm)

                    ' Any zone other than 1 to 4 falls back to a zone 2 tab.
                    Case Else
                        frm = CreateForm()
                        SetControlName(frm, GetPluginName(plugin))
                        SetFormText(frm, ToUpperText(GetPluginTitle(plugin)))
                        SetControlTag(frm, cjb.dm(2923985157UI))
                        AddControl(GetControlCollection(frm), pluginControl)
                        SetFormIcon(frm, ImageResources.Icon05)
                        zone2Forms.Add(frm)

                End Select

            End If

            ' This runs for every plugin, including those skipped for having no control or no
            ' name.
            RunPluginAction(plugin, cjb.dm(1764935834UI), Nothing)

        Next

        order = Nothing
        ' The saved order is a semicolon-separated list with empty entries dropped. For example,
        ' "a;;b" gives {"a", "b"}. An empty setting gives no entries, so only the tag pass below
        ' adds tabs.
        order = SplitString(GetSettingItem(cjb.dq(405969385UI), cjb.dn(1490996516UI), ""), New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)

        If zone2Forms.Count > 0 Then

            For Each item As String In order
                For Each tabForm As Form In zone2Forms
                    ' This matches against the form's name, which holds the raw plugin name, not
                    ' the regex-cleaned one. Saved order entries must therefore match raw names.
                    If CompareStrings(GetControlName(tabForm), item, False) = 0 Then
                        AddTabPage(GetTabPages(Zone2Tabs2), tabForm)
                        ShowControl(tabForm)
                        ' Retagging moves the form off the value the next loop selects on, so a
                        ' form placed by the saved order is not added a second time.
                        SetControlTag(tabForm, cjb.dm(3850864753UI))
                    End If
                Next
            Next

            ' Forms left out of the saved order are appended after the ordered ones, in creation
            ' order. In debug mode the log window comes first.
            For Each tabForm As Form In zone2Forms
                If CompareStrings(ObjectToString(GetControlTag(tabForm)), cjb.dp(1903165816UI), False) = 0 Then
                    AddTabPage(GetTabPages(Zone2Tabs2), tabForm)
                    ShowControl(tabForm)
                    SetControlTag(tabForm, cjb.dq(3357308580UI))
                End If
            Next

        End If

        order = Nothing
        order = SplitString(GetSettingItem(cjb.dr(2611191841UI), cjb.dn(825083115UI), ""), New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)

        If zone3Forms.Count > 0 Then

            ' Any exception here ends the ordered pass silently. The tag pass below still runs
            ' over all zone 3 forms.
            Try
                For Each item As String In order
                    For Each tabForm As Form In zone3Forms
                        If CompareStrings(GetControlName(tabForm), item, False) = 0 Then
                            AddTabPage(GetTabPages(Zone3Tabs2), tabForm)
                            ShowControl(tabForm)
                            SetControlTag(tabForm, cjb.dm(3850864753UI))
                        End If
                    Next
                Next
            Catch ex As Exception
            End Try

            For Each tabForm As Form In zone3Forms
                If CompareStrings(ObjectToString(GetControlTag(tabForm)), cjb.dp(1903165816UI), False) = 0 Then
                    AddTabPage(GetTabPages(Zone3Tabs2), tabForm)
                    ShowControl(tabForm)
                    SetControlTag(tabForm, cjb.dp(2426672076UI))
                End If
            Next

        End If

        order = Nothing
        order = SplitString(GetSettingItem(cjb.dn(1003588771UI), cjb.dm(104989725UI), ""), New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)

        If zone4Forms.Count > 0 Then

            For Each item As String In order
                For Each tabForm As Form In zone4Forms
                    If CompareStrings(GetControlName(tabForm), item, False) = 0 Then
                        AddTabPage(GetTabPages(Zone4Tabs2), tabForm)
                        ShowControl(tabForm)
                        SetControlTag(tabForm, cjb.dp(2426672076UI))
                    End If
                Next
            Next

            For Each tabForm As Form In zone4Forms
                If CompareStrings(ObjectToString(GetControlTag(tabForm)), cjb.dq(1690871600UI), False) = 0 Then
                    AddTabPage(GetTabPages(Zone4Tabs2), tabForm)
                    ShowControl(tabForm)
                    SetControlTag(tabForm, cjb.dn(3315513350UI))
                End If
            Next

        End If

        ' clear all List, memory cleanup
        zone2Forms.Clear()
        zone3Forms.Clear()
        zone4Forms.Clear()

        zone2Forms = Nothing
        zone3Forms = Nothing
        zone4Forms = Nothing
        order = Nothing

        ' This notification is sent after all plugin views are built and placed.
        NotifyFeature(Features.ReturnPrograms, True)

        ' An empty zone collapses its panel so that it takes no space.
        If GetCollectionCount(GetTabPages(Zone3Tabs2)) = 0 Then
            SetPanel2Collapsed(FirstSplitter, True)
        Else
            SetPanel2Collapsed(FirstSplitter, False)

            Try
                ' An out-of-range saved divider throws here. The splitter then keeps its current
                ' distance.
                SetSplitterDistance(FirstSplitter, Vars.LeftZonesDivider)
            Catch ex As Exception
            End Try
        End If

        If GetCollectionCount(GetTabPages(Zone4Tabs2)) = 0 Then
            SetPanel2Collapsed(SecondSplitter, True)
            ' Returning early is safe only while nothing follows that must run for an empty zone
            ' 4.
            Return
        End If

        SetPanel2Collapsed(SecondSplitter, False)

        Try
            ' The distance is measured from the top, so subtracting the saved divider keeps the
            ' bottom panel that tall. For example, a height of 800 and a divider of 200 give 600.
            ' An out-of-range value makes SplitterDistance throw, and the layout is then left as
            ' is.
            SetSplitterDistance(SecondSplitter, GetControlHeight(SecondSplitter) - Vars.RightZonesDivider)
        Catch ex As Exception
        End Try

    End Sub

    Private Sub ApplyConfiguration()
        AddProgramPermission(CreateAcl(cjb.dm(2520215045UI), cjb.dp(487078462UI)))
        AddProgramPermission(CreateAcl(cjb.dn(2077838538UI), cjb.dn(351223481UI)))
        AddProgramPermission(CreateAcl(cjb.dq(1931610160UI), cjb.dn(3336677182UI)))
        AddProgramPermission(CreateAcl(cjb.dm(2520215045UI), cjb.dq(375602054UI)))
        AddProgramPermission(CreateAcl(cjb.dq(1931610160UI), cjb.dn(3788223609UI)))
        AddProgramPermission(CreateAcl(cjb.dm(2520215045UI), cjb.dq(1359413671UI)))
        AddProgramPermission(CreateAcl(cjb.dm(2520215045UI), cjb.dp(3272109303UI)))
        AddProgramPermission(CreateAcl(cjb.dp(425303160UI), cjb.dn(3037190292UI)))
        AddProgramPermission(CreateAcl(cjb.dr(717898278UI), cjb.dm(270757714UI)))
        AddProgramPermission(CreateAcl(cjb.dq(1931610160UI), cjb.dn(739963199UI)))
    End Sub

End Class
