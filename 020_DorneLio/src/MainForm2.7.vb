Imports System.IO
Imports garraVan
Imports garraVan.Evritec.Forms.Controls

Partial Public Class MainForm2
    Inherits Form

    ''' <summary>
    ''' Shared click handler for every bottom-bar button. It routes on the StoredItem in the
    ''' button's Tag: Description "FEATURED" opens a plugin, "BACK" selects a built-in action by
    ''' Name, and anything else treats Value as a file path.
    ''' </summary>
    Private Sub HandleButtonClick(sender As Object, e As EventArgs)
        Dim btn As XmlItemStore.StoredItem = DirectCast(DirectCast(sender, HoverGradientButton).Tag, XmlItemStore.StoredItem)
        Select Case btn.Description
            Case "FEATURED"
                ' If no plugin name matches Value, the click does nothing.
                For Each p As IPlugin In Plugins
                    If p.PluginName = btn.Value Then
                        ShowPluginMain(p)
                        Exit For
                    End If
                Next
            Case "BACK"
                Select Case btn.Name
                    Case "QUOTES"
                        ' The events dialog opens only when AclExists grants the current user the
                        ' EVENTS/VIEW right; otherwise the click is ignored.
                        If AclExists(Vars.currentUser, "EVENTS", "VIEW", True) Then
                            EventsListButton.Selected = False
                            Call New EventManagerForm().ShowDialog()
                        End If
                    Case "IMPORT"
                        Call New MainForm().ShowDialog()
                    Case "SEARCH"
                        ' Toggles full screen. A border style other than Sizable means the window
                        ' is currently borderless, so it goes back to a sizable, normal window.
                        If Me.FormBorderStyle <> FormBorderStyle.Sizable Then
                            Me.FormBorderStyle = FormBorderStyle.Sizable
                            Me.WindowState = FormWindowState.Normal
                        Else
                            ' The window is set to Normal before the border is removed and it is
                            ' maximized again, so the maximize applies to the borderless window.
                            Me.WindowState = FormWindowState.Normal
                            Me.FormBorderStyle = FormBorderStyle.None
                            Me.WindowState = FormWindowState.Maximized
                            Me.BringToFront()
                        End If
                        ' Reapplied after the border and state change so the always-on-top setting
                        ' still holds.
                        TopMost = Vars.AlwaysOnTop
                    Case "SECTION"
                        Call New LoginForm().ShowDialog()
                    Case "TOP"
                        ' The pause toggle acts only when Vars.EventsStopButton is set. Its state
                        ' is read back from the button's Selected flag rather than flipped here.
                        If Vars.EventsStopButton Then
                            IsFlashing = EventPauseButton.Selected
                            If Not IsFlashing Then
                                EventPauseButton.ToolTipText = "TOP"
                                EventPauseButton.AccessibleName = "TOP"
                            Else
                                EventPauseButton.ToolTipText = "Events paused"
                                EventPauseButton.AccessibleName = "PAUSED"
                            End If
                        End If
                End Select
            Case Else
                ' A missing file is skipped silently, so a stale path in the item store produces
                ' no error.
                If File.Exists(btn.Value) Then
                    Process.Start(btn.Value)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Setting False does nothing; setting True tears down and rebuilds the whole bottom bar from
    ''' XmlItemStore.Items and the five built-in buttons.
    ''' </summary>
    Friend WriteOnly Property LayoutEnabled() As Boolean
        Set(value As Boolean)
            If value Then
                Try
                    ' Visits every cell of the current table. Any exception here is only reported,
                    ' and the rebuild below still runs.
                    For row As Integer = 0 To BottomTable.RowCount - 1
                        For col As Integer = 0 To BottomTable.ColumnCount - 1
                            Dim ctl As Control = BottomTable.GetControlFromPosition(col, row)
                            If ctl IsNot Nothing Then
                                ctl.Dispose()
                            End If
                        Next
                    Next
                Catch ex As Exception
                    MsgBox("Error: " & ex.Message & " - " & ex.StackTrace)
                End Try
                Try
                    Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(MainForm2))
                    ' One column per stored item plus five fixed columns. For example, 3 items
                    ' give 8 columns: menu buttons in 0–2, pause in 3, the messages button in 4,
                    ' then options, login and full screen in 5–7.
                    BottomTable.ColumnCount = XmlItemStore.Items.Count + 5
                    Dim idx As Integer = 0
                    ' Column 0 is given its width before the loop, so the first menu button has a
                    ' 150-pixel column even when styles from an earlier layout remain.
                    BottomTable.ColumnStyles(0) = New ColumnStyle(SizeType.Absolute, 150.0!)
                    For Each btn As XmlItemStore.StoredItem In XmlItemStore.Items
                        BottomTable.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 150.0!))
                        ' Overwrites the style at this button's own index, so each item column is
                        ' 150 pixels absolute regardless of styles already present.
                        BottomTable.ColumnStyles(idx) = New ColumnStyle(SizeType.Absolute, 150.0!)
                        MenuButton = New HoverGradientButton
                        StyleHoverButton(MenuButton)
                        MenuButton.Font = New Font("Arial", 8.25!, FontStyle.Regular)
                        MenuButton.Name = "menuButton" & idx.ToString()
                        MenuButton.Size = New Size(130, 50)
                        MenuButton.TabIndex = 600 + idx
                        ' The label of a featured item is taken from the matching plugin:
                        ' PluginTitle when it is not empty, else PluginName. With no match, the
                        ' item keeps its own Name.
                        If btn.Description = "FEATURED" Then
                            For Each p As IPlugin In Plugins
                                If p.PluginName = btn.Value Then
                                    If Not String.IsNullOrEmpty(p.PluginTitle) Then
                                        btn.Name = p.PluginTitle
                                    Else
                                        btn.Name = p.PluginName
                                    End If
                                    Exit For
                                End If
                            Next
                        End If
                        MenuButton.Text = btn.Name.ToUpper()
                        ' The item is stored in Tag so HandleButtonClick can route the click.
                        MenuButton.Tag = btn
                        MenuButton.ToolTipText = btn.Name.ToUpper()
                        MenuButton.AccessibleName = btn.Name
                        If MenuButton IsNot Nothing Then BottomTable.Controls.Add(MenuButton, idx, 0)
                        idx += 1
                    Next
                    ' Appends the five trailing styles: a wide percent column between fixed
                    ' 50-pixel ones.
                    BottomTable.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 50.0!))
                    BottomTable.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0!))
                    BottomTable.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 50.0!))
                    BottomTable.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 50.0!))
                    BottomTable.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 50.0!))
                    ' The last five styles are set by index from the end, so the fixed layout
                    ' holds even if earlier styles shifted the appended ones.
                    BottomTable.ColumnStyles(BottomTable.ColumnCount - 5) = New ColumnStyle(SizeType.Absolute, 50.0!)
                    BottomTable.ColumnStyles(BottomTable.ColumnCount - 4) = New ColumnStyle(SizeType.Percent, 100.0!)
                    BottomTable.ColumnStyles(BottomTable.ColumnCount - 3) = New ColumnStyle(SizeType.Absolute, 50.0!)
                    BottomTable.ColumnStyles(BottomTable.ColumnCount - 2) = New ColumnStyle(SizeType.Absolute, 50.0!)
                    BottomTable.ColumnStyles(BottomTable.ColumnCount - 1) = New ColumnStyle(SizeType.Absolute, 50.0!)
                    '-----------
                    EventPauseButton = New HoverGradientButton
                    BottomTable.Controls.Add(EventPauseButton, BottomTable.ColumnCount - 5, 0)
                    StyleHoverButton(EventPauseButton)
                    EventPauseButton.ButtonType = HoverGradientButton.HoverButtonType.Icon
                    EventPauseButton.Image = CType(My.Resources.ResourceManager.GetObject("DEC16"), Image)
                    EventPauseButton.Name = "top_down_arrow"
                    EventPauseButton.TabIndex = 100
                    EventPauseButton.ToolTipText = "Top of playlist"
                    EventPauseButton.AccessibleName = "TOP"
                    ' Tag Name "TOP" with Description "BACK" routes clicks to the pause branch of
                    ' HandleButtonClick.
                    EventPauseButton.Tag = New XmlItemStore.StoredItem("TOP", "", "BACK")
                    EventPauseButton.Text = ""
                    ' Restores the pause state captured in IsFlashing before the rebuild.
                    EventPauseButton.Selected = IsFlashing
                    '-----------
                    EventsListButton = New HoverGradientButton
                    ' Placed in the only percent-sized column, so it absorbs the remaining width
                    ' of the bar.
                    BottomTable.Controls.Add(EventsListButton, BottomTable.ColumnCount - 4, 0)
                    StyleHoverButton(EventsListButton)
                    EventsListButton.ButtonType = HoverGradientButton.HoverButtonType.Icon
                    EventsListButton.Name = "quotes"
                    EventsListButton.Text = "MESSAGES"
                    EventsListButton.TabIndex = 200
                    EventsListButton.Size = New Size(414, 50)
                    EventsListButton.ToolTipText = "Display quotes or custom messages"
                    EventsListButton.AccessibleName = "Display quotes or custom messages"
                    ' Clicking this opens the events dialog through the "QUOTES" branch, subject
                    ' to the ACL check.
                    EventsListButton.Tag = New XmlItemStore.StoredItem("QUOTES", "", "BACK")
                    EventsListButton.Font = New Font("Arial", 12.0!, FontStyle.Bold)
                    '-----------
                    OptionsButton = New HoverGradientButton
                    BottomTable.Controls.Add(OptionsButton, BottomTable.ColumnCount - 3, 0)
                    StyleHoverButton(OptionsButton)
                    OptionsButton.Image = CType(My.Resources.ResourceManager.GetObject("new16"), Image)
                    OptionsButton.Name = "import"
                    OptionsButton.TabIndex = 300
                    OptionsButton.ToolTipText = "Import Music"
                    OptionsButton.AccessibleName = "IMPORT"
                    ' Routes to the "IMPORT" branch, which opens a MainForm dialog.
                    OptionsButton.Tag = New XmlItemStore.StoredItem("IMPORT", "", "BACK")
                    OptionsButton.Text = ""
                    '-----------
                    LoginButton = New HoverGradientButton
                    BottomTable.Controls.Add(LoginButton, BottomTable.ColumnCount - 2, 0)
                    StyleHoverButton(LoginButton)
                    LoginButton.Image = CType(My.Resources.ResourceManager.GetObject("eye16"), Image)
                    LoginButton.Name = "SECTION"
                    LoginButton.TabIndex = 400
                    LoginButton.ToolTipText = "Section headings"
                    LoginButton.AccessibleName = "SECTION"
                    ' Routes to the "SECTION" branch, which shows the login dialog.
                    LoginButton.Tag = New XmlItemStore.StoredItem("SECTION", "", "BACK")
                    LoginButton.Text = ""
                    '-----------
                    FullScreenButton = New HoverGradientButton
                    BottomTable.Controls.Add(FullScreenButton, BottomTable.ColumnCount - 1, 0)
                    StyleHoverButton(FullScreenButton)
                    FullScreenButton.Image = CType(My.Resources.ResourceManager.GetObject("search16"), Image)
                    FullScreenButton.Name = "search"
                    FullScreenButton.TabIndex = 500
                    FullScreenButton.ToolTipText = "Search music library"
                    FullScreenButton.AccessibleName = "SEARCH"
                    ' Routes to the "SEARCH" branch, which toggles full screen rather than
                    ' searching.
                    FullScreenButton.Tag = New XmlItemStore.StoredItem("SEARCH", "", "BACK")
                    FullScreenButton.Text = ""
                    '-----------
                    BottomTable.RowCount = 1
                    BottomTable.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0!))
                    ' When Vars.LP5njU8hi8nyPk6Jju3Nu9nYr0ftGy1i returns False, the pause button
                    ' is always enabled; otherwise it is enabled only when Vars.EventsStopButton
                    ' is set.
                    If Not Vars.LP5njU8hi8nyPk6Jju3Nu9nYr0ftGy1i() Then
                        EventPauseButton.Enabled = True
                    Else
                        EventPauseButton.Enabled = Vars.EventsStopButton
                    End If
                Catch ex As Exception
                    MsgBox("Error: " & ex.Message & " - " & ex.StackTrace)
                End Try
                ' Reapplied after the rebuild so the window keeps the always-on-top setting.
                TopMost = Vars.AlwaysOnTop
            End If
        End Set
    End Property

    ''' <summary>
    ''' Only MainPlaylistInsert is handled, and only when v is a boxed Boolean. Other features and
    ''' value types are ignored.
    ''' </summary>
    Public Sub ApplyFeature(f As Features, v As Object)
        Select Case f
            Case Features.MainPlaylistInsert
                If v.GetType() Is GetType(Boolean) Then
                    ' Dispatches only on a real change. For example, with the setting already
                    ' True, passing True does nothing; passing False stores False and calls
                    ' DispatchFeature once.
                    If CBool(v) <> Vars.MainPlaylistInsertEnabled Then
                        Vars.MainPlaylistInsertEnabled = CBool(v)
                        DispatchFeature(Features.MainPlaylistInsert, v)
                    End If
                End If
        End Select
    End Sub

End Class
