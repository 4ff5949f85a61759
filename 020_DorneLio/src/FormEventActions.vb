' Lets the user pick one event action from a grouped list, fill in the inputs that action needs,
' and build it into a single pipe-delimited action string shown in txAction. Choosing an action in
' lsActions, or a plugin action in lsPlugins, enables only the relevant input controls. It may
' also fill cbOptions from a database table, or open a file dialog, folder dialog, song picker or
' category picker. Every change to an input, and any value pushed back through SetFileId, calls
' CreateAction, which rebuilds txAction from the current control state. The Add button passes a
' non-empty string to the opener form, but only when that opener is FormNewEvent.
Imports garraVan

Public Class FormEventActions

    ''' <summary>
    ''' ButAddActionClick checks this opener's Name to decide whether and where the finished action
    ''' string is delivered.
    ''' </summary>
    Dim MasterForm As Form = Nothing 'master OPENER form
    ''' <summary>
    ''' Language file key used by LoadLanguage and for the window title; PopulateActions passes the
    ''' same file name as a literal.
    ''' </summary>
    Dim newFile As String = "Event Actions.xml"
    ''' <summary>
    ''' Holds the last value delivered through SetFileId. CreateAction splices it into track,
    ''' category and plugin song/category strings, and it keeps its value across action switches
    ''' until it is replaced.
    ''' </summary>
    Dim tempSelected As String = Nothing
    Dim EvPlaylistPosition As String = ""
    Dim EvOptions As String = ""
    Dim EvPathUrl As String = ""
    Dim EvArguments As String = ""
    ''' <summary>
    ''' Stays False until Load has finished and cbLoadTrack has entries, so lsPlugins selection
    ''' changes during setup are ignored by lsPlugins_SelectedIndexChanged_1.
    ''' </summary>
    Dim PluginsLoaded As Boolean = False

    Public Sub New(ByVal sender As Form)
        MasterForm = sender ' OPENER form 
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Expects an item to be selected in lsActions when a value arrives, because it reads
    ''' SelectedItems(0) to decide how to store the value; a Nothing value is ignored and nothing is
    ''' rebuilt.
    ''' </summary>
    Public WriteOnly Property SetFileId() As String 'Return selected file from FileBrowser control
        Set(ByVal value As String)
            If value IsNot Nothing Then
                ' Plugin strings already use "|" between plugin name, action name and value, so
                ' sub-fields of the value switch to ";" to keep the field count fixed, e.g.
                ' "12|Song" becomes "12;Song".
                If (lsActions.SelectedItems(0).Tag.ToString() = "Select Plugin Action") Then
                    tempSelected = value.Replace("|", ";")
                Else
                    tempSelected = value
                End If

                ' Rebuilds txAction immediately, so the string reflects the new value even while
                ' the picker dialog that sent it is still open.
                CreateAction()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Order matters: plugins are listed first, then texts are localized and actions added, and
    ''' PluginsLoaded is raised last, so no plugin handler work runs on a half-built form.
    ''' </summary>
    Private Sub FormEventActionsLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TopMost = Vars.AlwaysOnTop
        Dim EventActionData As Events.EventAction
        lsPlugins.Items.Clear()
        ' lsPlugins is filled in the same order as Vars.ActionList, so lsPlugins.SelectedIndex is
        ' used directly as an index into that list by CreateAction and the plugin handler.
        For Each EventActionData In Vars.ActionList
            lsPlugins.Items.Add(EventActionData.ToString())
        Next
        ' Selecting index 0 here raises lsPlugins.SelectedIndexChanged, but PluginsLoaded is still
        ' False, so it has no effect; with no plugins the list stays disabled and "Select Plugin
        ' Action" never enables it.
        If lsPlugins.Items.Count > 0 Then lsPlugins.SelectedIndex = 0 Else lsPlugins.Enabled = False

        LoadLanguage()
        ' Adds a column and groups each time it runs, so it must run only once per form instance.
        PopulateActions()
        ' PluginsLoaded is raised only when cbLoadTrack has entries, because plugin string
        ' building reads cbLoadTrack.SelectedItem for several action types.
        If cbLoadTrack.Items.Count > 0 Then
            cbLoadTrack.SelectedIndex = 0
            PluginsLoaded = True
        End If
    End Sub

    Private Sub LoadLanguage()
        Dim currentControl As Control
        ' Walks controls in tab order starting from the form, descending into containers, so
        ' controls nested in tab pages and group boxes are reached too.
        currentControl = Me.GetNextControl(Me, True)
        Try
            Do While currentControl IsNot Nothing
                ' Only these control types are translated; the lsActions items and group headers
                ' get their localized text in PopulateActions instead.
                If TypeOf currentControl Is System.Windows.Forms.Button Or TypeOf currentControl Is System.Windows.Forms.Label Or TypeOf currentControl Is System.Windows.Forms.TextBox Or TypeOf currentControl Is System.Windows.Forms.TabPage Or TypeOf currentControl Is System.Windows.Forms.GroupBox Then
                    ' The text is replaced only when a translation exists, so the designer text
                    ' stays as the fallback.
                    If (Lang.GetString(newFile, currentControl.Name, "").Length > 0) Then currentControl.Text = Lang.GetString(newFile, currentControl.Name, "")
                End If
                currentControl = Me.GetNextControl(currentControl, True)
            Loop
        Catch ex As Exception
            Utils.LogMe(ex.Message, True)
        Finally
            currentControl = Nothing
        End Try
        ' The title is set after the try block, so it is applied even if the control walk failed.
        Me.Text = Lang.GetString(newFile, "topLabel", "")
    End Sub

    ''' <summary>
    ''' Each item shows localized text but carries a fixed English key in Tag. CreateAction and
    ''' LsActionsSelectedIndexChanged compare against those keys, and the key is also the first
    ''' field of the generated string. A new action needs a Tag here plus a branch in both of those
    ''' methods.
    ''' </summary>
    Private Sub PopulateActions()
        lsActions.Columns.Add("Actions", 280)
        Dim indexStart As Integer = 0
        ' Groups are indexed in the order they are added (0 to 5), and the assignment loops below
        ' rely on those indices.
        lsActions.Groups.Add("grPlaylist", Lang.GetString("Event Actions.xml", "grPlaylist", ""))

        lsActions.Items.Add(Lang.GetString("Event Actions.xml", "LoadTrack", ""))
        lsActions.Items(lsActions.Items.Count - 1).Tag = "Load Track By ID"

        lsActions.Items.Add(Lang.GetString("Event Actions.xml", "LoadTrackFromCategory", ""))
        lsActions.Items(lsActions.Items.Count - 1).Tag = "Load Track From Category"


        lsActions.Items.Add(Lang.GetString("Event Actions.xml", "LoadPlaylist", ""))
        lsActions.Items(lsActions.Items.Count - 1).Tag = "Load Playlist"

        lsActions.Items.Add(Lang.GetString("Event Actions.xml", "LoadM3UPlaylist", ""))
        lsActions.Items(lsActions.Items.Count - 1).Tag = "Load M3U Playlist"
        ' Unlike its neighbours, this lookup supplies a non-empty fallback text.
        lsActions.Items.Add(Lang.GetString("Event Actions.xml", "LoadM3UPlaylistByDateMask", "Load M3U Playlist By Date Mask"))
        lsActions.Items(lsActions.Items.Count - 1).Tag = "Load M3U Playlist By Date Mask"

        lsActions.Items.Add(Lang.GetString("Event Actions.xml", "ClearPlaylist", ""))
        lsActions.Items(lsActions.Items.Count - 1).Tag = "Clear Playlist!"

        ' Records how many items exist before the next group is filled, so each loop tags only the
        ' newly added items. For example, the six playlist items take indices 0 to 5, indexStart
        ' becomes 6, and the four playback items at 6 to 9 go to Groups(1).
        indexStart = lsActions.Items.Count()

        For i As Integer = 0 To lsActions.Items.Count - 1
            lsActions.Items(i).Group = lsActions.Groups(0)
        Next

        lsActions.Groups.Add("grPlayback", Lang.GetString("Event Actions.xml", "grPlayback", ""))

        lsActions.Items.Add(Lang.GetString("Event Actions.xml", "Play", ""))
        lsActions.Items(lsActions.Items.Count - 1).Tag = "Play!"

        lsActions.Items.Add(Lang.GetString("Event Actions.xml", "Pause", ""))
        lsActions.Items(lsActions.Items.Count - 1).Tag = "Pause!"

        lsActions.Items.Add(Lang.GetString("Event Actions.xml", "UnPause", ""))
        lsActions.Items(lsActions.Items.Count - 1).Tag = "UnPause!"

        lsActions.Items.Add(Lang.GetString("Event Actions.xml", "Stop", ""))
        lsActions.Items(lsActions.Items.Count - 1).Tag = "Stop!"

        For i As Integer = indexStart To lsActions.Items.Count - 1
            lsActions.Items(i).Group = lsActions.Groups(1)
        Next

        indexStart = lsActions.Items.Count()
        lsActions.Groups.Add("grAutomation", Lang.GetString("Event Actions.xml", "grAutomation", ""))

        lsActions.Items.Add(Lang.GetString("Event Actions.xml", "EnableAutoDJ", ""))
        lsActions.Items(lsActions.Items.Count - 1).Tag = "AutoDJ Enable!"

        lsActions.Items.Add(Lang.GetString("Event Actions.xml", "DisableAutoDJ", ""))
        lsActions.Items(lsActions.Items.Count - 1).Tag = "AutoDJ Disable!"

        lsActions.Items.Add(Lang.GetString("Event Actions.xml", "AssistedEnable", ""))
        lsActions.Items(lsActions.Items.Count - 1).Tag = "Assisted Enable!"

        lsActions.Items.Add(Lang.GetString("Event Actions.xml", "AssistedDisable", ""))
        lsActions.Items(lsActions.Items.Count - 1).Tag = "Assisted Disable!"

        lsActions.Items.Add(Lang.GetString("Event Actions.xml", "LoadRotation", ""))
        lsActions.Items(lsActions.Items.Count - 1).Tag = "Load Rotation"

        lsActions.Items.Add(Lang.GetString("Event Actions.xml", "SetSweeperCategory", ""))
        lsActions.Items(lsActions.Items.Count - 1).Tag = "Set Sweeper Category"

        lsActions.Items.Add(Lang.GetString("Event Actions.xml", "EnableEventsCategory", ""))
        lsActions.Items(lsActions.Items.Count - 1).Tag = "Enable Events Category"

        lsActions.Items.Add(Lang.GetString("Event Actions.xml", "DisableEventsCategory", ""))
        lsActions.Items(lsActions.Items.Count - 1).Tag = "Disable Events Category"

        lsActions.Items.Add(Lang.GetString("Event Actions.xml", "PauseEvents", ""))
        lsActions.Items(lsActions.Items.Count - 1).Tag = "Pause Events!"


        For i As Integer = indexStart To lsActions.Items.Count - 1
            lsActions.Items(i).Group = lsActions.Groups(2)
        Next

        indexStart = lsActions.Items.Count()
        lsActions.Groups.Add("grInputs", Lang.GetString("Event Actions.xml", "grInputs", ""))

        lsActions.Items.Add(Lang.GetString("Event Actions.xml", "MuteInput", ""))
        lsActions.Items(lsActions.Items.Count - 1).Tag = "Mute Input!"

        lsActions.Items.Add(Lang.GetString("Event Actions.xml", "UnMuteInput", ""))
        lsActions.Items(lsActions.Items.Count - 1).Tag = "Unmute Input!"

        For i As Integer = indexStart To lsActions.Items.Count - 1
            lsActions.Items(i).Group = lsActions.Groups(3)
        Next

        indexStart = lsActions.Items.Count()
        lsActions.Groups.Add("grMisc", Lang.GetString("Event Actions.xml", "grOthers", ""))

        lsActions.Items.Add(Lang.GetString("Event Actions.xml", "RunApplication", ""))
        lsActions.Items(lsActions.Items.Count - 1).Tag = "Run Application"

        lsActions.Items.Add(Lang.GetString("Event Actions.xml", "LaunchInternetLink", ""))
        lsActions.Items(lsActions.Items.Count - 1).Tag = "Launch Internet Link"

        lsActions.Items.Add(Lang.GetString("Event Actions.xml", "SecondsToWait", ""))
        lsActions.Items(lsActions.Items.Count - 1).Tag = "Seconds To Wait"

        For i As Integer = indexStart To lsActions.Items.Count - 1
            lsActions.Items(i).Group = lsActions.Groups(4)
        Next

        indexStart = lsActions.Items.Count()
        ' The plugin group header is not localized, and its single item only unlocks lsPlugins;
        ' the concrete plugin action is chosen there.
        lsActions.Groups.Add("grPlugins", "Plugin Actions")
        lsActions.Items.Add("Select Plugin Action")
        lsActions.Items(lsActions.Items.Count - 1).Tag = "Select Plugin Action"
        For i As Integer = indexStart To lsActions.Items.Count - 1
            lsActions.Items(i).Group = lsActions.Groups(5)
        Next
    End Sub

    ''' <summary>
    ''' Fills cbOptions with ID/name pairs sorted by name. When there are no rows it adds a
    ''' placeholder with ID 0, which CreateAction treats as no selection through its TableID &gt; 0
    ''' checks and answers by clearing txAction.
    ''' </summary>
    Private Sub PopulatePlaylists()
        Dim dbData As New MysqlClass
        Dim dataSet As DataSet
        Dim responseCount As Integer
        cbOptions.Items.Clear()
        dataSet = New DataSet
        Dim SQL As String = "SELECT `ID`, `name` FROM `playlists` ORDER BY `name` ASC;"
        ' The return value of MysqlQuery is used as the row count for iterating Tables(0).
        responseCount = dbData.MysqlQuery(SQL, dataSet)
        If responseCount > 0 Then
            For i As Integer = 0 To responseCount - 1
                cbOptions.Items.Add(New Utils.TableData(dataSet.Tables(0).Rows(i).Item("ID").ToString(), dataSet.Tables(0).Rows(i).Item("name").ToString()))
            Next
        Else
            cbOptions.Items.Add(New Utils.TableData(0, "There are no saved playlists!"))
        End If
        ' Setting SelectedIndex raises CbOptionsSelectedIndexChanged, so txAction is rebuilt with
        ' the first entry before the caller continues.
        If cbOptions.Items.Count > 0 Then cbOptions.SelectedIndex = 0
        dbData = Nothing
        dataSet.Dispose()
        SQL = Nothing
        responseCount = 0
    End Sub

    ''' <summary>
    ''' Same pattern as PopulatePlaylists but without a placeholder. An empty result leaves
    ''' cbOptions empty with SelectedItem Nothing, which the SelectCart plugin branch of
    ''' CreateAction answers by clearing txAction.
    ''' </summary>
    Private Sub PopulateCarts()
        Dim dbData As New MysqlClass
        Dim dataSet As DataSet
        Dim responseCount As Integer
        cbOptions.Items.Clear()
        dataSet = New DataSet
        Dim SQL As String = "SELECT `ID`, `name` FROM `carts` ORDER BY `name` ASC;"
        responseCount = dbData.MysqlQuery(SQL, dataSet)
        If responseCount > 0 Then
            For i As Integer = 0 To responseCount - 1
                cbOptions.Items.Add(New Utils.TableData(dataSet.Tables(0).Rows(i).Item("ID").ToString(), dataSet.Tables(0).Rows(i).Item("name").ToString()))
            Next
        End If
        If cbOptions.Items.Count > 0 Then cbOptions.SelectedIndex = 0
        dbData = Nothing
        dataSet.Dispose()
        SQL = Nothing
        responseCount = 0
    End Sub

    ''' <summary>
    ''' Empty results leave cbOptions without a selection; CreateAction's SelectedItem Is Nothing
    ''' guard and the SelectRotation plugin branch handle that by clearing txAction.
    ''' </summary>
    Private Sub PopulateRotations()
        Dim dbData As New MysqlClass
        Dim dataSet As DataSet
        Dim responseCount As Integer
        cbOptions.Items.Clear()
        dataSet = New DataSet
        Dim SQL As String = "SELECT `ID`, `name` FROM `rotations` ORDER BY `name` ASC;"
        responseCount = dbData.MysqlQuery(SQL, dataSet)
        If responseCount > 0 Then
            For i As Integer = 0 To responseCount - 1
                cbOptions.Items.Add(New Utils.TableData(dataSet.Tables(0).Rows(i).Item("ID").ToString(), dataSet.Tables(0).Rows(i).Item("name").ToString))
            Next
        End If
        If cbOptions.Items.Count > 0 Then cbOptions.SelectedIndex = 0
        dbData = Nothing
        dataSet.Dispose()
        SQL = Nothing
        responseCount = 0
    End Sub

    ''' <summary>
    ''' Only subcategory rows matching the fixed parentid in the WHERE clause are listed. The first
    ''' entry is selected after disposal, which still raises CreateAction through cbOptions.
    ''' </summary>
    Private Sub PopulateSweeperCategories()
        Dim dbData As New MysqlClass
        Dim dataSet As DataSet
        Dim responseCount As Integer
        Dim id As Integer
        Dim name As String
        cbOptions.Items.Clear()
        dataSet = New DataSet
        Dim SQL As String = "SELECT `ID`, `name` FROM `subcategory` WHERE `parentid` = 3 ORDER BY `name` ASC;"
        responseCount = dbData.MysqlQuery(SQL, dataSet)
        If responseCount > 0 Then
            For i As Integer = 0 To responseCount - 1
                id = dataSet.Tables(0).Rows(i).Item("ID")
                name = dataSet.Tables(0).Rows(i).Item("name")
                cbOptions.Items.Add(New Utils.TableData(id, name))
            Next
        End If
        dbData = Nothing
        SQL = Nothing
        dataSet.Dispose()
        responseCount = 0
        If cbOptions.Items.Count > 0 Then cbOptions.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Shared by the Enable and Disable Events Category actions; both read the same combo contents.
    ''' </summary>
    Private Sub PopulateEventsCategories()
        Dim dbData As New MysqlClass
        Dim dataSet As DataSet
        Dim responseCount As Integer
        Dim id As Integer
        Dim name As String
        cbOptions.Items.Clear()
        dataSet = New DataSet
        Dim SQL As String = "SELECT `ID`, `name` FROM `events_categories` ORDER BY `name` ASC;"
        responseCount = dbData.MysqlQuery(SQL, dataSet)
        If responseCount > 0 Then
            For i As Integer = 0 To responseCount - 1
                id = dataSet.Tables(0).Rows(i).Item("ID")
                name = dataSet.Tables(0).Rows(i).Item("name")
                cbOptions.Items.Add(New Utils.TableData(id, name))
            Next
        End If
        dbData = Nothing
        SQL = Nothing
        dataSet.Dispose()
        responseCount = 0
        If cbOptions.Items.Count > 0 Then cbOptions.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Rebuilds txAction from scratch for the selected action key. Fields are joined with "|" and
    ''' the key is the first field; an empty txAction marks the action as incomplete and keeps
    ''' ButAddActionClick from delivering it.
    ''' </summary>
    Private Sub CreateAction()
        If lsActions.SelectedItems.Count > 0 Then
            Dim selectedAction As String = lsActions.SelectedItems(0).Tag.ToString()
            If selectedAction = "Load Track By ID" Then
                ' For example, with cbLoadTrack at index 2 and tempSelected "42", this gives "Load
                ' Track By ID|2|42|" followed by the text of cbLoadTrack's selected item.
                txAction.Text = "Load Track By ID" & "|" & cbLoadTrack.SelectedIndex & "|" & tempSelected & "|" & cbLoadTrack.SelectedItem.ToString()
            ElseIf selectedAction = "Load Track From Category" Then
                txAction.Text = "Load Track From Category" & "|" & cbLoadTrack.SelectedIndex & "|" & tempSelected & "|" & cbLoadTrack.SelectedItem.ToString()
            ElseIf selectedAction = "Load Playlist" Then
                ' Rejects the ID 0 placeholder that PopulatePlaylists adds when no playlists
                ' exist.
                If CType(cbOptions.SelectedItem, Utils.TableData).TableID > 0 Then
                    txAction.Text = "Load Playlist" & "|" & cbLoadTrack.SelectedIndex & "|" & CType(cbOptions.SelectedItem, Utils.TableData).TableID & "|" & CType(cbOptions.SelectedItem, Utils.TableData).TableName & "|" & cbLoadTrack.SelectedItem.ToString()
                Else
                    txAction.Clear()
                End If
            ElseIf selectedAction = "Load M3U Playlist" Then
                If txPath.Text.Length > 0 Then
                    ' The field order differs from the track actions: path first, then the
                    ' cbLoadTrack index and text.
                    txAction.Text = "Load M3U Playlist" & "|" & txPath.Text & "|" & cbLoadTrack.SelectedIndex & "|" & cbLoadTrack.SelectedItem.ToString()
                Else
                    txAction.Clear()
                End If
            ElseIf selectedAction = "Load M3U Playlist By Date Mask" Then
                ' Both inputs are required. The file path is built as folder + "\" + argument text
                ' + ".m3u", e.g. folder "C:\Lists" and argument "abc" give "C:\Lists\abc.m3u".
                If txArguments.Text.Length > 0 And txPath.Text.Length > 0 Then
                    txAction.Text = "Load M3U Playlist By Date Mask" & "|" & txPath.Text & "\" & txArguments.Text & ".m3u" & "|" & cbLoadTrack.SelectedIndex & "|" & cbLoadTrack.SelectedItem.ToString()
                Else
                    txAction.Clear()
                End If
            ElseIf selectedAction = "Clear Playlist!" Then
                ' Parameterless actions consist of the key alone.
                txAction.Text = "Clear Playlist!"
            ElseIf selectedAction = "Play!" Then
                txAction.Text = "Play!"
            ElseIf selectedAction = "Pause!" Then
                txAction.Text = "Pause!"
            ElseIf selectedAction = "UnPause!" Then
                txAction.Text = "UnPause!"
            ElseIf selectedAction = "Stop!" Then
                txAction.Text = "Stop!"
            ElseIf selectedAction = "AutoDJ Enable!" Then
                txAction.Text = "AutoDJ Enable!"
            ElseIf selectedAction = "AutoDJ Disable!" Then
                txAction.Text = "AutoDJ Disable!"
            ElseIf selectedAction = "Assisted Enable!" Then
                txAction.Text = "Assisted Enable!"
            ElseIf selectedAction = "Assisted Disable!" Then
                txAction.Text = "Assisted Disable!"
            ElseIf cbOptions.SelectedItem Is Nothing AndAlso (selectedAction = "Enable Events Category" OrElse selectedAction = "Disable Events Category" OrElse selectedAction = "Load Rotation" OrElse selectedAction = "Set Sweeper Category") Then
                txAction.Clear()
            ElseIf selectedAction = "Enable Events Category" Then
                txAction.Text = "Enable Events Category" & "|" & CType(cbOptions.SelectedItem, Utils.TableData).TableID & "|" & CType(cbOptions.SelectedItem, Utils.TableData).TableName
            ElseIf selectedAction = "Disable Events Category" Then
                txAction.Text = "Disable Events Category" & "|" & CType(cbOptions.SelectedItem, Utils.TableData).TableID & "|" & CType(cbOptions.SelectedItem, Utils.TableData).TableName
            ElseIf selectedAction = "Seconds To Wait" Then
                ' The argument text is appended as typed; empty input gives "Seconds To Wait|".
                txAction.Text = "Seconds To Wait" & "|" & txArguments.Text
            ElseIf selectedAction = "Load Rotation" Then
                txAction.Text = "Load Rotation" & "|" & CType(cbOptions.SelectedItem, Utils.TableData).TableID & "|" & CType(cbOptions.SelectedItem, Utils.TableData).TableName
            ElseIf selectedAction = "Set Sweeper Category" Then
                txAction.Text = "Set Sweeper Category" & "|" & CType(cbOptions.SelectedItem, Utils.TableData).TableID & "|" & CType(cbOptions.SelectedItem, Utils.TableData).TableName
            ElseIf selectedAction = "Pause Events!" Then
                txAction.Text = "Pause Events!"
            ElseIf selectedAction = "Mute Input!" Then
                txAction.Text = "Mute Input!"
            ElseIf selectedAction = "Unmute Input!" Then
                txAction.Text = "Unmute Input!"
            ElseIf selectedAction = "Run Application" Then
                ' For example, path "C:\a.exe" and arguments "-x" give "Run
                ' Application|C:\a.exe|-x".
                txAction.Text = "Run Application" & "|" & txPath.Text & "|" & txArguments.Text
            ElseIf selectedAction = "Launch Internet Link" Then
                txAction.Text = "Launch Internet Link" & "|" & txPath.Text
            ElseIf selectedAction = "Select Plugin Action" AndAlso lsPlugins.SelectedIndex < 0 Then
                txAction.Clear()
            ElseIf selectedAction = "Select Plugin Action" Then
                ' Plugin strings have the form "PluginAction|plugin name|action name|value", where
                ' the value's own sub-fields are separated by ";".
                txAction.Text = "PluginAction" & "|" & Vars.ActionList(lsPlugins.SelectedIndex).PluginName & "|" & Vars.ActionList(lsPlugins.SelectedIndex).ActionName
                Select Case Vars.ActionList(lsPlugins.SelectedIndex).ActionType
                    Case PluginActionTypes.SelectPlaylist
                        ' An empty or placeholder playlist selection invalidates the whole plugin
                        ' string, not just its value field.
                        If cbOptions.SelectedItem IsNot Nothing AndAlso CType(cbOptions.SelectedItem, Utils.TableData).TableID > 0 Then
                            txAction.Text &= "|" & CType(cbOptions.SelectedItem, Utils.TableData).TableID & ";" & CType(cbOptions.SelectedItem, Utils.TableData).TableName
                        Else
                            txAction.Clear()
                        End If
                    Case PluginActionTypes.SelectSong
                        ' tempSelected already has ";" instead of "|" here, because SetFileId
                        ' converts it while "Select Plugin Action" is selected.
                        txAction.Text &= "|" & tempSelected & ";" & txArguments.Text & ";" & cbLoadTrack.SelectedItem.ToString()
                    Case PluginActionTypes.SelectCategory
                        txAction.Text &= "|" & tempSelected & ";" & txArguments.Text & ";" & cbLoadTrack.SelectedItem.ToString()
                    Case PluginActionTypes.SelectFile
                        txAction.Text &= "|" & txPath.Text & ";" & txArguments.Text
                    Case PluginActionTypes.SelectFolder
                        txAction.Text &= "|" & txPath.Text & ";" & txArguments.Text
                    Case PluginActionTypes.SelectRotation
                        If cbOptions.SelectedItem IsNot Nothing AndAlso CType(cbOptions.SelectedItem, Utils.TableData).TableID > 0 Then
                            txAction.Text &= "|" & CType(cbOptions.SelectedItem, Utils.TableData).TableID & ";" & CType(cbOptions.SelectedItem, Utils.TableData).TableName
                        Else
                            txAction.Clear()
                        End If
                    Case PluginActionTypes.SelectCart
                        If cbOptions.SelectedItem IsNot Nothing AndAlso CType(cbOptions.SelectedItem, Utils.TableData).TableID > 0 Then
                            txAction.Text &= "|" & CType(cbOptions.SelectedItem, Utils.TableData).TableID & ";" & CType(cbOptions.SelectedItem, Utils.TableData).TableName
                        Else
                            txAction.Clear()
                        End If

                    Case PluginActionTypes.SelectNumber
                        txAction.Text &= "|" & txArguments.Text
                    Case PluginActionTypes.SelectFloatingNumber
                        txAction.Text &= "|" & txArguments.Text
                    Case PluginActionTypes.SelectColor
                        txAction.Text &= "|" & txArguments.Text
                    Case PluginActionTypes.SelectString
                        txAction.Text &= "|" & txArguments.Text
                    Case PluginActionTypes.SelectBoolean
                        txAction.Text &= "|" & txArguments.Text
                    ' No value field is added, so the string stays at three fields.
                    Case PluginActionTypes.SelectNothing
                    Case PluginActionTypes.SelectPlaylistPosition
                        txAction.Text &= "|" & cbLoadTrack.SelectedItem.ToString & ";" & txArguments.Text
                    ' Any other action type falls back to sending the free argument text.
                    Case Else
                        txAction.Text &= "|" & txArguments.Text
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' This and the three handlers below re-run CreateAction whenever one of its inputs changes, so
    ''' txAction always matches the controls.
    ''' </summary>
    Private Sub CbLoadTrackSelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbLoadTrack.SelectedIndexChanged
        CreateAction()
    End Sub

    Private Sub CbOptionsSelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbOptions.SelectedIndexChanged
        CreateAction()
    End Sub

    Private Sub TxPathTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txPath.TextChanged
        CreateAction()
    End Sub

    Private Sub TxArgumentsTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txArguments.TextChanged
        CreateAction()
    End Sub

    ''' <summary>
    ''' An empty txAction is not delivered; the form closes either way.
    ''' </summary>
    Private Sub ButAddActionClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAddAction.Click
        If Not String.IsNullOrEmpty(txAction.Text) Then
            ' Only a FormNewEvent opener receives the string; any other opener gets nothing.
            Select Case MasterForm.Name
                Case "FormNewEvent" : CType(MasterForm, FormNewEvent).SetAction = txAction.Text
            End Select
        End If
        Me.Close()
    End Sub

    Private Sub ButCloseClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' A gold background marks an incomplete action that Add will not deliver.
    ''' </summary>
    Private Sub TXActionTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txAction.TextChanged
        If String.IsNullOrEmpty(txAction.Text) = True Then
            txAction.BackColor = Color.Gold
        Else
            txAction.BackColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Sets which inputs the chosen action uses, gathers the needed data or opens a picker, and
    ''' then rebuilds the string.
    ''' </summary>
    Private Sub LsActionsSelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lsActions.SelectedIndexChanged
        ' ListView raises this event on deselection as well, when no item is selected; that case
        ' is skipped.
        If lsActions.SelectedItems.Count > 0 Then
            Dim frmSongs As FormSongs
            Dim frmCatSelect As FormCatSelect
            Dim selectedAction As String = lsActions.SelectedItems(0).Tag.ToString()
            If selectedAction = "Load Track By ID" Then
                lsPlugins.Enabled = False
                cbLoadTrack.Enabled = True
                cbOptions.Enabled = False
                txPath.Enabled = False
                txArguments.Enabled = False
                ' The modal song picker receives this form, so it can push its choice back through
                ' SetFileId before closing.
                frmSongs = New FormSongs("Events", Me)
                frmSongs.ShowDialog(Me)
                frmSongs.Dispose()
            ElseIf selectedAction = "Load Track From Category" Then
                lsPlugins.Enabled = False
                cbLoadTrack.Enabled = True
                cbOptions.Enabled = False
                txPath.Enabled = False
                txArguments.Enabled = False
                frmCatSelect = New FormCatSelect(Me)
                frmCatSelect.ShowDialog(Me)
                frmCatSelect.Dispose()
            ElseIf selectedAction = "Load Playlist" Then
                lsPlugins.Enabled = False
                ' cbOptions is filled before it is enabled; the selection it makes already
                ' triggers CreateAction with the new action selected.
                PopulatePlaylists()
                cbLoadTrack.Enabled = True
                cbOptions.Enabled = True
                txPath.Enabled = False
                txArguments.Enabled = False
            ElseIf selectedAction = "Load M3U Playlist" Then
                lsPlugins.Enabled = False
                cbLoadTrack.Enabled = True
                cbOptions.Enabled = False
                txPath.Enabled = False
                txArguments.Enabled = False
                ' openFileDialog1 is shared with Run Application and the plugin SelectFile case,
                ' so its filter is set again before each use here.
                With openFileDialog1
                    .DefaultExt = ".m3u"
                    .Filter = "M3U Playlist (*.m3u)|*.m3u"
                End With
                ' Setting txPath raises TxPathTextChanged, which rebuilds txAction; a cancelled
                ' dialog leaves the previous path.
                If (openFileDialog1.ShowDialog() = DialogResult.OK) Then
                    txPath.Text = openFileDialog1.FileName
                End If
            ElseIf selectedAction = "Load M3U Playlist By Date Mask" Then
                lsPlugins.Enabled = False
                cbLoadTrack.Enabled = True
                cbOptions.Enabled = False
                txPath.Enabled = False
                ' txPath is disabled, so only the folder dialog fills it, while the argument text
                ' supplies the file name part.
                txArguments.Enabled = True
                If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                    txPath.Text = FolderBrowserDialog1.SelectedPath
                End If
            ElseIf selectedAction = "Clear Playlist!" Then
                lsPlugins.Enabled = False
                cbLoadTrack.Enabled = False
                cbOptions.Enabled = False
                txPath.Enabled = True
                txArguments.Enabled = False
            ElseIf selectedAction = "Play!" Then
                lsPlugins.Enabled = False
                cbLoadTrack.Enabled = False
                cbOptions.Enabled = False
                txPath.Enabled = False
                txArguments.Enabled = False
            ElseIf selectedAction = "Pause!" Then
                lsPlugins.Enabled = False
                cbLoadTrack.Enabled = False
                cbOptions.Enabled = False
                txPath.Enabled = False
                txArguments.Enabled = False
            ElseIf selectedAction = "UnPause!" Then
                lsPlugins.Enabled = False
                cbLoadTrack.Enabled = False
                cbOptions.Enabled = False
                txPath.Enabled = False
                txArguments.Enabled = False
            ElseIf selectedAction = "Stop!" Then
                lsPlugins.Enabled = False
                cbLoadTrack.Enabled = False
                cbOptions.Enabled = False
                txPath.Enabled = False
                txArguments.Enabled = False
            ElseIf selectedAction = "AutoDJ Enable!" Then
                lsPlugins.Enabled = False
                cbLoadTrack.Enabled = False
                cbOptions.Enabled = False
                txPath.Enabled = False
                txArguments.Enabled = False
            ElseIf selectedAction = "AutoDJ Disable!" Then
                lsPlugins.Enabled = False
                cbLoadTrack.Enabled = False
                cbOptions.Enabled = False
                txPath.Enabled = False
                txArguments.Enabled = False
            ElseIf selectedAction = "Assisted Enable!" Then
                lsPlugins.Enabled = False
                cbLoadTrack.Enabled = False
                cbOptions.Enabled = False
                txPath.Enabled = False
                txArguments.Enabled = False
            ElseIf selectedAction = "Assisted Disable!" Then
                lsPlugins.Enabled = False
                cbLoadTrack.Enabled = False
                cbOptions.Enabled = False
                txPath.Enabled = False
                txArguments.Enabled = False
            ElseIf selectedAction = "Enable Events Category" Then
                lsPlugins.Enabled = False
                PopulateEventsCategories()
                cbLoadTrack.Enabled = False
                cbOptions.Enabled = True
                txPath.Enabled = False
                txArguments.Enabled = False
            ElseIf selectedAction = "Disable Events Category" Then
                lsPlugins.Enabled = False
                PopulateEventsCategories()
                cbLoadTrack.Enabled = False
                cbOptions.Enabled = True
                txPath.Enabled = False
                txArguments.Enabled = False
            ElseIf selectedAction = "Seconds To Wait" Then
                lsPlugins.Enabled = False
                cbLoadTrack.Enabled = False
                cbOptions.Enabled = False
                txPath.Enabled = False
                txArguments.Enabled = True
            ElseIf selectedAction = "Load Rotation" Then
                lsPlugins.Enabled = False
                PopulateRotations()
                cbLoadTrack.Enabled = False
                cbOptions.Enabled = True
                txPath.Enabled = False
                txArguments.Enabled = False
            ElseIf selectedAction = "Set Sweeper Category" Then
                lsPlugins.Enabled = False
                PopulateSweeperCategories()
                cbLoadTrack.Enabled = False
                cbOptions.Enabled = True
                txPath.Enabled = False
                txArguments.Enabled = False
            ElseIf selectedAction = "Pause Events!" Then
                lsPlugins.Enabled = False
                cbLoadTrack.Enabled = False
                cbOptions.Enabled = False
                txPath.Enabled = False
                txArguments.Enabled = False
            ElseIf selectedAction = "Mute Input!" Then
                lsPlugins.Enabled = False
                cbLoadTrack.Enabled = False
                cbOptions.Enabled = False
                txPath.Enabled = False
                txArguments.Enabled = False
            ElseIf selectedAction = "Unmute Input!" Then
                lsPlugins.Enabled = False
                cbLoadTrack.Enabled = False
                cbOptions.Enabled = False
                txPath.Enabled = False
                txArguments.Enabled = False
            ElseIf selectedAction = "Run Application" Then
                lsPlugins.Enabled = False
                txPath.Enabled = True
                txArguments.Enabled = True
                ' Clearing first means a cancelled dialog leaves an empty path instead of one from
                ' a previous action.
                txPath.Clear()
                With openFileDialog1
                    .DefaultExt = ".exe"
                    .Filter = "Executable File (*.exe)|*.exe"
                End With
                If (openFileDialog1.ShowDialog() = DialogResult.OK) Then
                    txPath.Text = openFileDialog1.FileName
                End If
            ElseIf selectedAction = "Launch Internet Link" Then
                lsPlugins.Enabled = False
                txPath.Enabled = True
                txArguments.Enabled = False
                txPath.Text = "http://"
            ElseIf selectedAction = "Select Plugin Action" Then
                ' Only unlocks the plugin list. The other inputs keep their states until a plugin
                ' is selected, and CreateAction below uses whatever plugin is already selected.
                If lsPlugins.Items.Count > 0 Then
                    lsPlugins.Enabled = True
                End If

            End If
            ' Final rebuild after any dialog has closed or combo has been filled.
            CreateAction()
        End If

    End Sub

    ''' <summary>
    ''' Sets the input controls by the selected plugin's ActionType, mirroring the value fields that
    ''' CreateAction appends for each type, and loads data or opens a picker where that type needs
    ''' one.
    ''' </summary>
    Private Sub lsPlugins_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lsPlugins.SelectedIndexChanged
        If PluginsLoaded = True Then
            Select Case Vars.ActionList(lsPlugins.SelectedIndex).ActionType
                Case PluginActionTypes.SelectPlaylist                               'Plugin select one combox
                    cbLoadTrack.Enabled = True
                    cbOptions.Enabled = True
                    txPath.Enabled = False
                    txArguments.Enabled = False
                    ' Here the combo is enabled before it is filled; its first-entry selection
                    ' raises CreateAction.
                    PopulatePlaylists()
                Case PluginActionTypes.SelectSong
                    cbLoadTrack.Enabled = True
                    cbOptions.Enabled = False
                    txPath.Enabled = False
                    txArguments.Enabled = True
                    ' The song picker's choice comes back through SetFileId, which converts "|" to
                    ' ";" because "Select Plugin Action" is the selected action.
                    Dim frmSongs = New FormSongs("Events", Me)
                    frmSongs.ShowDialog(Me)
                    frmSongs.Dispose()
                Case PluginActionTypes.SelectCategory                               'Plugin select category
                    cbLoadTrack.Enabled = False
                    cbOptions.Enabled = False
                    txPath.Enabled = False
                    txArguments.Enabled = True
                    Dim frmCatSelect = New FormCatSelect(Me)
                    frmCatSelect.ShowDialog(Me)
                    frmCatSelect.Dispose()
                Case PluginActionTypes.SelectFile                                   'Plugin launch openfile dialog
                    cbLoadTrack.Enabled = False
                    cbOptions.Enabled = False
                    txPath.Enabled = False
                    txArguments.Enabled = True
                    If (openFileDialog1.ShowDialog() = DialogResult.OK) Then
                        txPath.Text = openFileDialog1.FileName
                    End If
                Case PluginActionTypes.SelectFolder
                    cbLoadTrack.Enabled = False
                    cbOptions.Enabled = False
                    txPath.Enabled = False
                    txArguments.Enabled = True
                    If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                        txPath.Text = FolderBrowserDialog1.SelectedPath
                    End If
                Case PluginActionTypes.SelectRotation                               'Plugin select rotation combo
                    cbLoadTrack.Enabled = False
                    cbOptions.Enabled = True
                    txPath.Enabled = False
                    txArguments.Enabled = False
                    PopulateRotations()
                Case PluginActionTypes.SelectCart
                    cbLoadTrack.Enabled = False
                    cbOptions.Enabled = True
                    txPath.Enabled = False
                    txArguments.Enabled = False
                    PopulateCarts()

                Case PluginActionTypes.SelectNumber
                    cbLoadTrack.Enabled = False
                    cbOptions.Enabled = False
                    txPath.Enabled = False
                    txArguments.Enabled = True
                Case PluginActionTypes.SelectFloatingNumber
                    cbLoadTrack.Enabled = False
                    cbOptions.Enabled = False
                    txPath.Enabled = False
                    txArguments.Enabled = True
                Case PluginActionTypes.SelectColor
                    cbLoadTrack.Enabled = False
                    cbOptions.Enabled = False
                    txPath.Enabled = False
                    txArguments.Enabled = True
                Case PluginActionTypes.SelectString
                    cbLoadTrack.Enabled = False
                    cbOptions.Enabled = False
                    txPath.Enabled = False
                    txArguments.Enabled = True
                Case PluginActionTypes.SelectBoolean
                    cbLoadTrack.Enabled = False
                    cbOptions.Enabled = False
                    txPath.Enabled = False
                    txArguments.Enabled = True
                Case PluginActionTypes.SelectNothing
                    cbLoadTrack.Enabled = False
                    cbOptions.Enabled = False
                    txPath.Enabled = False
                    txArguments.Enabled = False
                ' Uses both the cbLoadTrack choice and the argument text, joined by ";" in
                ' CreateAction.
                Case PluginActionTypes.SelectPlaylistPosition
                    cbLoadTrack.Enabled = True
                    cbOptions.Enabled = False
                    txPath.Enabled = False
                    txArguments.Enabled = True
                Case Else                                                           'the rest

                    cbLoadTrack.Enabled = False
                    cbOptions.Enabled = False
                    txPath.Enabled = False
                    txArguments.Enabled = True
            End Select
            ' Rebuilds the plugin string after the controls and any dialog result are in place.
            CreateAction()
        End If
    End Sub
End Class
