' Builds and drives the bottom button bar of the main form: one button per entry in
' XmlExporter.Records, followed by five fixed buttons. Every button stores an
' XmlExporter.RecordItem in its Tag, and OnPluginButtonClick routes on that record's Summary and
' then its Title. The bar is rebuilt by setting PluginBarEnabled to True, which must run before
' any click so the button fields are assigned. The insert button's toggle state lives in
' IsResizing, so it is kept when the bar is rebuilt. UpdateInsertEnabled separately syncs a shared
' insert flag and announces changes.
Imports System.IO
Imports garraVan
Imports garraVan.Evritec.Forms.Controls

Partial Public Class MainForm2
    Inherits Form

    ''' <summary>
    ''' Shared click handler for every bar button; the sender must be a HoverGradientButton whose
    ''' Tag is a RecordItem, otherwise the casts throw.
    ''' </summary>
    Private Sub OnPluginButtonClick(sender As Object, e As EventArgs)
        Dim channel As XmlExporter.RecordItem = CType(CType(sender, HoverGradientButton).Tag, XmlExporter.RecordItem)

        Dim Drop As String = channel.Summary

        ' The first level of dispatch is on Summary: "ReloadDB" opens a plugin, "btnAutojock" runs
        ' a built-in action named by Title, and any other value is treated as a file to open.
        Select Case Drop
            Case "ReloadDB"
                ' Matches the record's Content against each plugin's PluginName and shows only the
                ' first match; if nothing matches, the click does nothing.
                For Each plugin As IPlugin In Plugins
                    If plugin.PluginName = channel.Content Then
                        ShowPluginMain(plugin)
                        Return
                    End If
                Next

            Case "btnAutojock"
                Dim state As String = channel.Title

                Select Case state
                    Case "EventsConsole"
                        ' The events dialog opens only when CheckAclExists passes; the list button
                        ' is deselected before the modal dialog opens.
                        If CheckAclExists(Vars.currentUser, "ModifyCG", "RunCG", True) Then
                            EventsListButton2.Selected = False
                            Dim eventsDialog As New EventsForm
                            eventsDialog.ShowDialog()
                            eventsDialog.Dispose()
                        End If

                    Case "OpenSettings"
                        Dim optionsDialog As New OptionsForm
                        optionsDialog.ShowDialog()
                        optionsDialog.Dispose()

                    Case "FullscreenPlayerToolbar"
                        ' Any style other than Sizable counts as fullscreen, so this branch
                        ' restores a normal sizable window and reapplies the user's always-on-top
                        ' setting.
                        If FormBorderStyle <> FormBorderStyle.Sizable Then
                            FormBorderStyle = FormBorderStyle.Sizable
                            WindowState = FormWindowState.Normal
                            TopMost = Vars.AlwaysOnTop
                        Else
                            ' The window is set back to Normal before the border is removed so
                            ' that the later Maximized state is applied fresh to the borderless
                            ' window.
                            WindowState = FormWindowState.Normal
                            FormBorderStyle = FormBorderStyle.None
                            WindowState = FormWindowState.Maximized
                            BringToFront()
                        End If

                    Case "Login"
                        Dim loginDialog As New LoginForm
                        loginDialog.ShowDialog()

                    Case "EventsStopButton"
                        ' This runs only when Vars.EventsStopButton is on. It copies the button's
                        ' Selected state into IsResizing, and PluginBarEnabled later reads that
                        ' value to restore the toggle after a rebuild.
                        If Vars.EventsStopButton Then
                            IsResizing = EventPauseButton2.Selected
                            If Not IsResizing Then
                                EventPauseButton2.ToolTipText = "Insert new carts and log entries into playlist"
                                EventPauseButton2.AccessibleName = "Dummy1"
                            Else
                                EventPauseButton2.ToolTipText = "Insert paused"
                                EventPauseButton2.AccessibleName = "Dummy2"
                            End If
                        End If
                End Select

            Case Else
                ' Fallback for records that are neither plugins nor built-in actions: Content is a
                ' path that is opened through the shell, but only if the file exists.
                If File.Exists(channel.Content) Then
                    Process.Start(channel.Content)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Write-only; assigning False does nothing. Assigning True disposes every control in
    ''' BottomTable2 and builds the bar again from XmlExporter.Records.
    ''' </summary>
    Friend WriteOnly Property PluginBarEnabled As Boolean
        Set(value As Boolean)
            If value Then
                Try
                    Dim rowIndex As Integer
                    Dim rowCount As Integer = BottomTable2.RowCount - 1

                    For rowIndex = 0 To rowCount
                        Dim colCount As Integer = BottomTable2.ColumnCount - 1
                        Dim colIndex As Integer
                        For colIndex = 0 To colCount
                            Dim cellControl As Control = BottomTable2.GetControlFromPosition(colIndex, rowIndex)
                            If cellControl IsNot Nothing Then
                                ' Disposing a control also removes it from the table, so the cell
                                ' scan finds only controls that are still in place.
                                cellControl.Dispose()
                            End If
                        Next
                    Next
                Catch ex As Exception
                    ' A failure here is reported but does not stop the rebuild below, so old
                    ' controls may remain beside the new ones.
                    MsgBox("Button Set Error: " & ex.Message & vbCrLf & ex.StackTrace)
                End Try
                Try
                    Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(MainForm2))
                    ' The grid has one column per record plus five trailing columns. For example,
                    ' 3 records give 8 columns: records at 0 to 2, and the fixed buttons at 3 to
                    ' 7.
                    BottomTable2.ColumnCount = XmlExporter.Records.Count + 5
                    Dim columnIndex As Integer = 0
                    ' This assumes at least one column style already exists; if none does, the
                    ' indexer throws and the whole rebuild falls to the error handler below.
                    BottomTable2.ColumnStyles(0) = New ColumnStyle(SizeType.Absolute, CSng(150))

                    For Each record As XmlExporter.RecordItem In XmlExporter.Records
                        BottomTable2.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, CSng(150)))
                        ' Each record adds a 150-pixel style and also overwrites the style at its
                        ' own index, so the record columns are 150 wide even if styles were left
                        ' over from an earlier build.
                        BottomTable2.ColumnStyles(columnIndex) = New ColumnStyle(SizeType.Absolute, CSng(150))
                        ' MenuButton2 is reused as a scratch field; after the loop it holds only
                        ' the last record's button.
                        MenuButton2 = New HoverGradientButton
                        StyleHoverButton(MenuButton2)
                        MenuButton2.Font = New Font("Arial", CSng(8.25), FontStyle.Regular)
                        MenuButton2.Name = "btnPlugin" & CStr(columnIndex)
                        MenuButton2.Size = New Size(130, 50)

                        ' Tab order starts at 600 so record buttons come after the fixed buttons
                        ' (100 to 500).
                        MenuButton2.TabIndex = 600 + columnIndex
                        ' Plugin records get their caption from the matching plugin, using
                        ' PluginTitle or falling back to PluginName. This changes the record
                        ' inside XmlExporter.Records itself, so the click handler and later
                        ' rebuilds see the new Title.
                        If record.Summary = "ReloadDB" Then
                            For Each plugin As IPlugin In Plugins
                                If plugin.PluginName = record.Content Then
                                    If Not String.IsNullOrEmpty(plugin.PluginTitle) Then
                                        record.Title = plugin.PluginTitle
                                    Else
                                        record.Title = plugin.PluginName
                                    End If

                                End If
                            Next
                        End If
                        MenuButton2.Text = record.Title.ToUpper

                        MenuButton2.Tag = record
                        MenuButton2.ToolTipText = record.Title.ToUpper
                        MenuButton2.AccessibleName = record.Title
                        If MenuButton2 IsNot Nothing Then
                            BottomTable2.Controls.Add(MenuButton2, columnIndex, 0)
                        End If

                        columnIndex += 1
                    Next


                    ' The five trailing styles are appended, then the last five indices are
                    ' overwritten. This keeps the middle column, which holds the events list
                    ' button, at 100 percent of the leftover width and the others at 50 pixels,
                    ' whatever the style count is.
                    BottomTable2.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, CSng(50)))
                    BottomTable2.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, CSng(100)))
                    BottomTable2.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, CSng(50)))
                    BottomTable2.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, CSng(50)))
                    BottomTable2.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, CSng(50)))
                    BottomTable2.ColumnStyles(BottomTable2.ColumnCount - 5) = New ColumnStyle(SizeType.Absolute, CSng(50))
                    BottomTable2.ColumnStyles(BottomTable2.ColumnCount - 4) = New ColumnStyle(SizeType.Percent, CSng(100))
                    BottomTable2.ColumnStyles(BottomTable2.ColumnCount - 3) = New ColumnStyle(SizeType.Absolute, CSng(50))
                    BottomTable2.ColumnStyles(BottomTable2.ColumnCount - 2) = New ColumnStyle(SizeType.Absolute, CSng(50))
                    BottomTable2.ColumnStyles(BottomTable2.ColumnCount - 1) = New ColumnStyle(SizeType.Absolute, CSng(50))

                    EventPauseButton2 = New HoverGradientButton
                    BottomTable2.Controls.Add(EventPauseButton2, BottomTable2.ColumnCount - 5, 0)
                    StyleHoverButton(EventPauseButton2)
                    EventPauseButton2.ButtonType = HoverGradientButton.HoverButtonType.LeftText
                    EventPauseButton2.Image = CType(ImageResources.ResourceManager.GetObject("goright"), Image)
                    EventPauseButton2.Name = "btnInsert"
                    EventPauseButton2.TabIndex = 100
                    EventPauseButton2.ToolTipText = "Insert new carts and log entries into playlist"
                    EventPauseButton2.AccessibleName = "Dummy1"
                    ' The Tag carries the action name that OnPluginButtonClick matches under its
                    ' "btnAutojock" case; the same pattern applies to the four fixed buttons
                    ' below.
                    EventPauseButton2.Tag = New XmlExporter.RecordItem("EventsStopButton", "", "btnAutojock")
                    EventPauseButton2.Text = ""
                    ' This restores the toggle state that was saved in IsResizing when the button
                    ' was last clicked.
                    EventPauseButton2.Selected = IsResizing

                    EventsListButton2 = New HoverGradientButton
                    BottomTable2.Controls.Add(EventsListButton2, BottomTable2.ColumnCount - 4, 0)
                    StyleHoverButton(EventsListButton2)
                    EventsListButton2.ButtonType = HoverGradientButton.HoverButtonType.LeftText
                    EventsListButton2.Name = "btnCut"
                    EventsListButton2.Text = "..."
                    EventsListButton2.TabIndex = 200
                    EventsListButton2.Size = New Size(414, 50)
                    EventsListButton2.ToolTipText = "Cue"
                    EventsListButton2.AccessibleName = "Dummy5"
                    EventsListButton2.Tag = New XmlExporter.RecordItem("EventsConsole", "", "btnAutojock")
                    EventsListButton2.Font = New Font("Arial", CSng(12), FontStyle.Bold)

                    OptionsButton2 = New HoverGradientButton
                    BottomTable2.Controls.Add(OptionsButton2, BottomTable2.ColumnCount - 3, 0)
                    StyleHoverButton(OptionsButton2)
                    OptionsButton2.Image = CType(ImageResources.ResourceManager.GetObject("cuts16"), Image)
                    OptionsButton2.Name = "btnDump"
                    OptionsButton2.TabIndex = 300
                    OptionsButton2.ToolTipText = "Remove selected playlist Or log item(s)"
                    OptionsButton2.AccessibleName = "Dummy4"
                    OptionsButton2.Tag = New XmlExporter.RecordItem("OpenSettings", "", "btnAutojock")
                    OptionsButton2.Text = ""

                    LoginButton2 = New HoverGradientButton
                    BottomTable2.Controls.Add(LoginButton2, BottomTable2.ColumnCount - 2, 0)
                    StyleHoverButton(LoginButton2)
                    LoginButton2.Image = CType(ImageResources.ResourceManager.GetObject("call16"), Image)
                    LoginButton2.Name = "btnOpenRequests"
                    LoginButton2.TabIndex = 400
                    LoginButton2.ToolTipText = "Streamcast Call"
                    LoginButton2.AccessibleName = "Dummy3"
                    LoginButton2.Tag = New XmlExporter.RecordItem("Login", "", "btnAutojock")
                    LoginButton2.Text = ""

                    FullScreenButton2 = New HoverGradientButton
                    BottomTable2.Controls.Add(FullScreenButton2, BottomTable2.ColumnCount - 1, 0)
                    StyleHoverButton(FullScreenButton2)
                    FullScreenButton2.Image = CType(ImageResources.ResourceManager.GetObject("filedownload"), Image)
                    FullScreenButton2.Name = "btndownload"
                    FullScreenButton2.TabIndex = 500
                    FullScreenButton2.ToolTipText = "Download DJ File"
                    FullScreenButton2.AccessibleName = "Dummy6"
                    FullScreenButton2.Tag = New XmlExporter.RecordItem("FullscreenPlayerToolbar", "", "btnAutojock")
                    FullScreenButton2.Text = ""

                    BottomTable2.RowCount = 1
                    BottomTable2.RowStyles.Add(New RowStyle(SizeType.Percent, CSng(100)))

                    ' When Vars.LP5njU8hi8nyPk6Jju3Nu9nYr0ftGy1i() returns True, the insert button
                    ' follows Vars.EventsStopButton; otherwise it is always enabled.
                    If Vars.LP5njU8hi8nyPk6Jju3Nu9nYr0ftGy1i() Then
                        EventPauseButton2.Enabled = Vars.EventsStopButton
                    Else
                        EventPauseButton2.Enabled = True
                    End If
                Catch ex As Exception
                    MsgBox("Player Button Load Error: " & ex.Message & vbCrLf & ex.StackTrace)
                End Try
                ' TopMost is reapplied after the rebuild even if either block failed.
                TopMost = Vars.AlwaysOnTop
            End If
        End Set
    End Property

    ''' <summary>
    ''' Only Features.WebPlayerInsertEnabled with a Boolean value is handled. NotifyFeature is
    ''' called only when the value differs from Vars.MainPlaylistInsertEnabled, so repeating the
    ''' same value sends no notification.
    ''' </summary>
    Public Sub UpdateInsertEnabled(type As Features, obj As Object)
        Select Case type
            Case Features.WebPlayerInsertEnabled
                If obj.GetType() Is GetType(Boolean) Then
                    If CBool(obj) <> Vars.MainPlaylistInsertEnabled Then
                        Vars.MainPlaylistInsertEnabled = CBool(obj)
                        NotifyFeature(Features.WebPlayerInsertEnabled, obj)
                    End If
                End If
        End Select
    End Sub
End Class
