Imports System.Text.RegularExpressions

Partial Public Class MainForm2
    Inherits Form

    ''' <summary>
    ''' The saved order is applied in two passes per zone. Every window starts tagged "New"; the
    ''' first pass docks those named in the saved list and retags them "Docked"; the second pass
    ''' docks whatever is still "New". For example, a saved Zone2 of "Library;Debug" with windows
    ''' Debug, Library and Cart gives the tabs Library, Debug, Cart.
    ''' </summary>
    Private Sub BuildLayout()
        Dim frm As Form = Nothing
        Dim pattern As String
        Dim replacement As String
        Dim regex As Regex
        Dim control As UserControl
        Dim zone As Integer
        Dim names As String()

        ' The divider setting is read as text with "0" as its default, then converted to a number.
        SetSplitterDistance(MainSplitter, ToInt(ReadSetting("Workspaces", "TopDivider", "0")))

        'Empty the top panel and the three zones before they are filled again.
        ClearControls(GetControls(TopPanel))
        ClearCollection(GetTabPages(Zone2Panel))
        ClearCollection(GetTabPages(Zone3Panel))
        ClearCollection(GetTabPages(Zone4Panel))

        Dim zone2Forms As New List(Of Form)
        Dim zone3Forms As New List(Of Form)
        Dim zone4Forms As New List(Of Form)

        ' Removes every character that is not a letter, digit or underscore, so "My Plugin-2"
        ' becomes "MyPlugin2".
        pattern = "[^A-Za-z0-9_]"
        replacement = ""
        regex = CreateRegex(pattern)

        'The debug window holds the log list.
        If garraVan.Vars.DebugOn Then
            Dim debugForm As Form = CreateForm()
            ' "Debug" already has only allowed characters, so the window name stays "Debug", and
            ' that is the name a saved zone list must hold.
            SetControlName(debugForm, ReplaceWithRegex(regex, "Debug", replacement))
            SetFormTitle(debugForm, "Debug")
            ' The "New" tag marks the window as not yet docked, which the second docking pass
            ' relies on.
            SetControlTag(debugForm, "New")
            frm = debugForm

            Dim debugList As ListBox = CreateListBox()
            SetContextMenu(debugList, DebugContextMenu)
            SetListBoxBackColor(debugList, Color.Black)
            SetListBoxForeColor(debugList, Color.YellowGreen)
            SetControlName(debugList, "DebugList")
            SetControlDock(debugList, DockStyle.Fill)
            TrackList = debugList
            AddControl(GetControls(frm), TrackList)

            SetFormIcon(frm, Resources.hpl)
            ' The debug window always goes to zone 2 and is added before any plugin window, so it
            ' leads the unsaved tabs there.
            zone2Forms.Add(frm)
        End If

        'Create a window for each plugin that has a user interface and put it into its zone list.
        For Each plugin As garraVan.IPlugin In Plugins
            control = LoadPluginGui(plugin)
            ' Plugins that return no control or have an empty name get no window, though they are
            ' still sent the "Loaded" action below.
            If control IsNot Nothing And Not IsEmptyText(GetPluginName(plugin)) Then
                ' The cleaned name goes on the plugin's inner control, but the window built for it
                ' in zones 2 to 4 is named with the raw plugin name. Saved zone lists are compared
                ' against that raw name.
                SetControlName(control, ReplaceWithRegex(regex, GetPluginName(plugin), replacement))
                SetControlTag(control, ReplaceWithRegex(regex, GetPluginName(plugin), replacement))
                SetControlVisibility(control, True)
                SetControlDock(control, DockStyle.Fill)
                zone = GetPluginZone(plugin)

                Select Case zone
                    Case 1 'Top panel.
                        AddControl(GetControls(TopPanel), control)
                    Case 2
                        frm = CreateForm()
                        SetControlName(frm, GetPluginName(plugin))
                        SetFormTitle(frm, ToUpperText(GetPluginTitle(plugin)))
                        SetControlTag(frm, "New")
                        AddControl(GetControls(frm), control)
                        SetFormIcon(frm, Resources.hpl)
                        zone2Forms.Add(frm)
                    Case 3
                        frm = CreateForm()
                        SetControlName(frm, GetPluginName(plugin))
                        SetFormTitle(frm, ToUpperText(GetPluginTitle(plugin)))
                        SetControlTag(frm, "New")
                        AddControl(GetControls(frm), control)
                        SetFormIcon(frm, Resources.hpl)
                        zone3Forms.Add(frm)
                    Case 4
                        frm = CreateForm()
                        SetControlName(frm, GetPluginName(plugin))
                        SetFormTitle(frm, ToUpperText(GetPluginTitle(plugin)))
                        SetControlTag(frm, "New")
                        AddControl(GetControls(frm), control)
                        SetFormIcon(frm, Resources.hpl)
                        zone4Forms.Add(frm)
                    ' Any zone number other than 1 to 4 is treated as zone 2.
                    Case Else
                        frm = CreateForm()
                        SetControlName(frm, GetPluginName(plugin))
                        SetFormTitle(frm, ToUpperText(GetPluginTitle(plugin)))
                        SetControlTag(frm, "New")
                        AddControl(GetControls(frm), control)
                        SetFormIcon(frm, Resources.hpl)
                        zone2Forms.Add(frm)
                End Select
            End If

            ' Runs for every plugin in the list, after its control, if any, has been placed.
            RunPluginAction(plugin, "Loaded", Nothing)
        Next

        'Zone 2: first the windows in the saved order, then the rest.
        names = Nothing
        ' Empty entries are dropped, so "A;;B;" gives A and B, and a missing setting gives an
        ' empty array, leaving the ordered pass with nothing to do.
        names = SplitText(ReadSetting("Workspaces", "Zone2", ""), New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)
        If zone2Forms.Count > 0 Then
            For Each name As String In names
                For Each zoneForm As Form In zone2Forms
                    ' Saved names with no matching window are skipped. A window whose name is not
                    ' in the list keeps its "New" tag for the pass below.
                    If CompareStrings(GetControlName(zoneForm), name, False) = 0 Then
                        AddTabPage(GetTabPages(Zone2Panel), zoneForm)
                        ShowControl(zoneForm)
                        SetControlTag(zoneForm, "Docked")
                    End If
                Next
            Next

            For Each zoneForm As Form In zone2Forms
                ' Only windows still tagged "New" are docked here, so a window docked by the
                ' ordered pass is not added a second time.
                If CompareStrings(ConvertObjectToString(GetControlTag(zoneForm)), "New", False) = 0 Then
                    AddTabPage(GetTabPages(Zone2Panel), zoneForm)
                    ShowControl(zoneForm)
                    SetControlTag(zoneForm, "Docked")
                End If
            Next
        End If

        'Zone 3.
        names = Nothing
        names = SplitText(ReadSetting("Workspaces", "Zone3", ""), New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)
        If zone3Forms.Count > 0 Then
            ' Any exception in zone 3's ordered pass is caught and ignored, so the pass for
            ' unsaved windows below still runs.
            Try
                For Each name As String In names
                    For Each zoneForm As Form In zone3Forms
                        If CompareStrings(GetControlName(zoneForm), name, False) = 0 Then
                            AddTabPage(GetTabPages(Zone3Panel), zoneForm)
                            ShowControl(zoneForm)
                            SetControlTag(zoneForm, "Docked")
                        End If
                    Next
                Next
            Catch ex As Exception
            End Try

            For Each zoneForm As Form In zone3Forms
                If CompareStrings(ConvertObjectToString(GetControlTag(zoneForm)), "New", False) = 0 Then
                    AddTabPage(GetTabPages(Zone3Panel), zoneForm)
                    ShowControl(zoneForm)
                    SetControlTag(zoneForm, "Docked")
                End If
            Next
        End If

        'Zone 4.
        names = Nothing
        names = SplitText(ReadSetting("Workspaces", "Zone4", ""), New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)
        If zone4Forms.Count > 0 Then
            For Each name As String In names
                For Each zoneForm As Form In zone4Forms
                    If CompareStrings(GetControlName(zoneForm), name, False) = 0 Then
                        AddTabPage(GetTabPages(Zone4Panel), zoneForm)
                        ShowControl(zoneForm)
                        SetControlTag(zoneForm, "Docked")
                    End If
                Next
            Next

            For Each zoneForm As Form In zone4Forms
                If CompareStrings(ConvertObjectToString(GetControlTag(zoneForm)), "New", False) = 0 Then
                    AddTabPage(GetTabPages(Zone4Panel), zoneForm)
                    ShowControl(zoneForm)
                    SetControlTag(zoneForm, "Docked")
                End If
            Next
        End If

        ' Only these local lists are cleared; the windows themselves stay in the tab pages they
        ' were added to.
        zone2Forms.Clear()
        zone3Forms.Clear()
        zone4Forms.Clear()
        zone2Forms = Nothing
        zone3Forms = Nothing
        zone4Forms = Nothing
        names = Nothing

        DispatchFeature(CType(28, garraVan.Features), True)

        'Collapse the zones that stay empty, restore the dividers of the others.
        If GetCollectionCount(GetTabPages(Zone3Panel)) = 0 Then
            SetPanel2Collapsed(PrimarySplitter, True)
        Else
            SetPanel2Collapsed(PrimarySplitter, False)
            Try
                ' The stored value is used directly as the divider distance; if setting it throws,
                ' the exception is ignored and the current distance is kept.
                SetSplitterDistance(PrimarySplitter, garraVan.Vars.LeftZonesDivider)
            Catch ex As Exception
            End Try
        End If

        If GetCollectionCount(GetTabPages(Zone4Panel)) = 0 Then
            SetPanel2Collapsed(SecondarySplitter, True)
            ' When zone 4 has no tabs, the method ends here and the right divider is left
            ' unchanged.
            Return
        End If

        SetPanel2Collapsed(SecondarySplitter, False)
        Try
            ' The stored divider is measured up from the bottom of the splitter. With a height of
            ' 800 and a divider of 200, the distance becomes 600.
            SetSplitterDistance(SecondarySplitter, GetControlHeight(SecondarySplitter) - garraVan.Vars.RightZonesDivider)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Registers ten group and permission pairs, and a group may appear more than once; GroupA, for
    ''' instance, receives three permissions.
    ''' </summary>
    Private Sub InitializeSettings()
        AddProgramPermission(CreateAcl("GroupA", "Permission1"))
        AddProgramPermission(CreateAcl("GroupB", "Permission2"))
        AddProgramPermission(CreateAcl("GroupB", "Permission3"))
        AddProgramPermission(CreateAcl("GroupC", "Permission4"))
        AddProgramPermission(CreateAcl("GroupC", "Permission5"))
        AddProgramPermission(CreateAcl("GroupA", "Permission6"))
        AddProgramPermission(CreateAcl("GroupC", "Permission7"))
        AddProgramPermission(CreateAcl("GroupD", "Permission8"))
        AddProgramPermission(CreateAcl("GroupE", "Permission9"))
        AddProgramPermission(CreateAcl("GroupA", "Permission10"))
    End Sub

End Class
