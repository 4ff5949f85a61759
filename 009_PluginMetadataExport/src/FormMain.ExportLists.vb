' Manages the form's four export-target lists (web, network, stream server and serial), each held
' in a list field and mirrored row for row by a grid. Edit copies the selected entry into the
' input fields, disables the grid and leaves only Save enabled. Save or Add then checks the
' fields, builds a new item, writes it into the list and calls the matching Refresh method, which
' rebuilds the grid from the list and restores the buttons. New entries are checked for duplicates
' and capped at LimitItems. ButSave_Click_1 hands the lists and checkbox states to the shared
' export fields, stores settings through MyHost and closes the form.
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Drawing.Text
Imports System.Xml
Imports System.IO
Imports System.Net
Imports garraVan

Partial Public Class FormMain
    Inherits Form

    ''' <summary>
    ''' Checks the web fields, then adds a new entry or replaces an existing one. The default itemID
    ''' of -10 marks an add, and any value of zero or more marks an edit. Both checks run before the
    ''' decision, so a missing URL and a duplicate can each show a message in one call.
    ''' </summary>
    Private Sub UpdateWeb(Optional itemID As Integer = -10)
        Dim cancel As Boolean = False
        If txTarget.Text.Length = 0 Then
            MsgBox("Please enter the web URL path!", MsgBoxStyle.Critical, "Missing Information")
            cancel = True
        End If
        ' Only adds look for a matching URL, so an edited entry may keep its own URL without being
        ' rejected as a duplicate of itself.
        If itemID = -10 Then
            'only new items are checked for doublettes
            For Each i In listWEB
                If i.nURL = txTarget.Text Then
                    MsgBox("Your web list already contains an entry to the same URL!", MsgBoxStyle.Critical, "Error")
                    cancel = True
                    Exit For
                End If
            Next
        End If
        If Not cancel Then
            'READY -> SAVE IT
            Dim EntryNew As New WebItem(txTarget.Text, txWebPass.Text, cbWebMethod.SelectedItem.ToString, txCustomData.Text, ckWeb.Checked)
            ' On an edit, the slot written is the grid's selected row index. That index matches
            ' the list position because RefreshWebItems adds one row per entry in list order.
            If itemID >= 0 Then
                listWEB.Item(dtWeb.SelectedRows(0).Index) = EntryNew
            ElseIf listWEB.Count < LimitItems Then
                listWEB.Add(EntryNew)
            Else
                Dim message As String = ""
                message += "This version of the plugin only allows " & LimitItems & " web export entries!" & Environment.NewLine
                MsgBox(message, MsgBoxStyle.Information, "Free Version Limitation")
            End If
            ' The fields are cleared even when the cap blocked the add, so the typed entry is
            ' dropped after the message.
            txTarget.Text = ""
            txWebPass.Text = ""
            cbWebMethod.SelectedIndex = 0
            txCustomData.Text = ""
            ckWeb.Checked = True
            ' Re-enabling the grid ends edit mode. RefreshWebItems then puts the buttons back into
            ' their list-view state.
            dtWeb.Enabled = True

            RefreshWebItems()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the web grid from listWEB, one row per entry in list order, which lets the other
    ''' handlers use a grid row index as a list index. Save is left disabled here because it is only
    ''' enabled during an edit. Remove and Edit need at least one entry.
    ''' </summary>
    Private Sub RefreshWebItems()
        Me.dtWeb.Rows.Clear()
        For Each i In listWEB
            Me.dtWeb.Rows.Add(New String() {i.nURL, i.nPASS, i.nCustomData, i.nMethod, i.nActive.ToString})
        Next
        Me.butWebAdd.Enabled = True
        If listWEB.Count > 0 Then
            Me.butWebRemove.Enabled = True
            Me.butWebEdit.Enabled = True
            Me.butWebSave.Enabled = False
        Else
            Me.butWebRemove.Enabled = False
            Me.butWebEdit.Enabled = False
            Me.butWebSave.Enabled = False
        End If
    End Sub

    Private Sub ButNetTemplateBrowse_Click(sender As Object, e As EventArgs) Handles butNetTemplateBrowse.Click
        ' The filter and default extension are set each time before the dialog opens. Only an OK
        ' result copies the chosen path into the template field.
        With Me.openFileDialog1
            .DefaultExt = "txt"
            .Filter = "Text files (*.txt)|*.txt|XML files (*.xml)|*.xml|All files (*.*)|*.*"
        End With
        If openFileDialog1.ShowDialog = DialogResult.OK Then
            Me.txNetTemplate.Text = openFileDialog1.FileName
        End If
    End Sub

    Private Sub ButEdit_Click(sender As Object, e As EventArgs) Handles butEditNetwork.Click
        ' Without a selected row the click does nothing, so an empty grid never reaches
        ' EditNetworkItem.
        If Me.dtNetwork.RowCount > 0 AndAlso Me.dtNetwork.SelectedRows.Count > 0 Then
            EditNetworkItem(Me.dtNetwork.SelectedRows(0).Index)
        End If
    End Sub

    Private Sub DtNetwork_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtNetwork.CellDoubleClick
        ' A double-click on the column header gives RowIndex -1, which is rejected here.
        If Me.dtNetwork.RowCount > 0 AndAlso e.RowIndex >= 0 Then
            EditNetworkItem(e.RowIndex)
        End If
    End Sub

    Private Sub EditNetworkItem(index As Integer)
        ' The grid is disabled while editing because UpdateNetwork writes back to the currently
        ' selected row. A selection change mid-edit would redirect the save.
        If Me.dtNetwork.RowCount > 0 AndAlso listNetwork.Count >= index Then
            Me.dtNetwork.Enabled = False
            Me.txNetIp.Text = listNetwork.Item(index).nAddress
            Me.nmNetPort.Value = listNetwork.Item(index).nPort
            Me.txNetTemplate.Text = listNetwork.Item(index).nTemplate
            Me.ckNetEnable.Checked = listNetwork.Item(index).nActive
            Try
                ' Maps the stored protocol text onto the combo. "TCP-IP" selects index 1. "UDP",
                ' "UDP-IP" and any unknown text fall back to index 0, so an unknown value is shown
                ' as the first item and saved as that item's text on the next Save.
                Select Case listNetwork.Item(index).nProtocol
                    Case "TCP-IP"
                        Me.cbNetProtocol.SelectedIndex = 1
                    Case "UDP", "UDP-IP"
                        Me.cbNetProtocol.SelectedIndex = 0
                    Case Else
                        Me.cbNetProtocol.SelectedIndex = 0
                End Select
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            ' Add, Edit and Remove stay disabled until UpdateNetwork succeeds and
            ' RefreshNetworkItems restores them, so Save is the only button left to end the edit.
            Me.butAddNetwork.Enabled = False
            Me.butEditNetwork.Enabled = False
            Me.butRemoveNetwork.Enabled = False
            Me.butSaveNetwork.Enabled = True
        End If
    End Sub

    Private Sub ButAdd_Click(sender As Object, e As EventArgs) Handles butAddNetwork.Click
        ' Called without an argument, so itemID keeps its default of -10 and the call is treated
        ' as an add with a duplicate check.
        UpdateNetwork()
    End Sub

    Private Sub ButRemove_Click(sender As Object, e As EventArgs) Handles butRemoveNetwork.Click
        If Me.dtNetwork.SelectedRows.Count > 0 Then
            If MsgBox("Do you really want to delete this entry?", MsgBoxStyle.YesNo, "Confirmation") = MsgBoxResult.Yes Then
                ' The list entry is removed at the grid's selected index, which relies on the grid
                ' and list sharing order. The grid is then rebuilt from the list.
                listNetwork.RemoveAt(Me.dtNetwork.SelectedRows(0).Index)
                RefreshNetworkItems()
            End If
        End If
    End Sub

    Private Sub ButSaveNetwork_Click(sender As Object, e As EventArgs) Handles butSaveNetwork.Click
        If Me.dtNetwork.SelectedRows.Count > 0 Then
            ' The selected index is zero or more, so UpdateNetwork treats this as an edit and
            ' skips the duplicate check.
            UpdateNetwork(Me.dtNetwork.SelectedRows(0).Index)
        End If
    End Sub

    ''' <summary>
    ''' Checks the network fields, then adds or replaces an entry, using the same -10 add marker as
    ''' UpdateWeb. The address must parse as an IP address and the template path must not be empty.
    ''' Every failed check shows its message before the single abort decision.
    ''' </summary>
    Private Sub UpdateNetwork(Optional itemID As Integer = -10)
        Dim abort As Boolean = False
        Dim tempIP As System.Net.IPAddress = Nothing
        ' TryParse leaves tempIP as Nothing when the text is not a valid IP address, and that is
        ' the failure test used next. Host names therefore never pass.
        System.Net.IPAddress.TryParse(txNetIp.Text, tempIP)
        If tempIP Is Nothing Then
            MsgBox("You entered an invalid IP address for network!" & Environment.NewLine & "Please correct it.", MsgBoxStyle.Critical, "Error")
            abort = True
        Else
            ' The duplicate check runs only for adds, and only when the address parsed.
            If itemID = -10 Then
                'only new items are checked for doublettes
                For Each i In listNetwork
                    ' A duplicate needs both the same address text and the same port, so the same
                    ' address on another port is allowed. And does not short-circuit, but with two
                    ' Boolean operands the result equals AndAlso.
                    If i.nAddress = txNetIp.Text And i.nPort = nmNetPort.Value Then
                        MsgBox("Your network list already contains an entry to the same address and port!", MsgBoxStyle.Critical, "Error")
                        abort = True
                        Exit For
                    End If
                Next
            End If
        End If
        If txNetTemplate.Text.Length = 0 Then
            MsgBox("Please enter the template path!", MsgBoxStyle.Critical, "Missing Information")
            abort = True
        End If
        If Not abort Then
            'READY -> SAVE IT
            Dim EntryNew As New NetworkItem(txNetTemplate.Text, cbNetProtocol.SelectedItem.ToString, txNetIp.Text, nmNetPort.Value, ckNetEnable.Checked)
            If itemID >= 0 Then
                listNetwork.Item(Me.dtNetwork.SelectedRows(0).Index) = EntryNew
            ElseIf listNetwork.Count < LimitItems Then
                listNetwork.Add(EntryNew)
            Else
                Dim strMessage As String = ""
                strMessage += "This version of the plugin only allows " & LimitItems & " network entries!" & Environment.NewLine
                MsgBox(strMessage, MsgBoxStyle.Information, "Free Version Limitation")
            End If
            Me.txNetTemplate.Text = ""
            Me.cbNetProtocol.SelectedIndex = 0
            Me.txNetIp.Text = ""
            ' The port box goes back to 21100 after every successful save, so each new entry
            ' starts from that value.
            Me.nmNetPort.Value = 21100
            Me.ckNetEnable.Checked = True
            Me.dtNetwork.Enabled = True

            RefreshNetworkItems()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the network grid in list order with columns template, protocol, address, port and
    ''' active. The buttons are then reset the same way RefreshWebItems does it.
    ''' </summary>
    Private Sub RefreshNetworkItems()
        Me.dtNetwork.Rows.Clear()
        For Each I In listNetwork
            Me.dtNetwork.Rows.Add(New String() {I.nTemplate, I.nProtocol, I.nAddress, I.nPort.ToString, I.nActive.ToString})
        Next
        Me.butAddNetwork.Enabled = True
        If listNetwork.Count > 0 Then
            Me.butRemoveNetwork.Enabled = True
            Me.butEditNetwork.Enabled = True
            Me.butSaveNetwork.Enabled = False
        Else
            Me.butRemoveNetwork.Enabled = False
            Me.butEditNetwork.Enabled = False
            Me.butSaveNetwork.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A non-empty title turns the custom title on, passes it to MyHost.TitleMain and sets
    ''' xMaster.UpdateTitleNow. An empty box turns it off and sets TitleMain to Nothing. This
    ''' applies at once, separately from the Save button.
    ''' </summary>
    Private Sub ButUpdateCustomTitle_Click(sender As Object, e As EventArgs) Handles butUpdateCustomTitle.Click
        If Me.txCustomTitle.Text.Length > 0 Then
            CustomTitleEnabled = True
            MyHost.TitleMain = Me.txCustomTitle.Text
            xMaster.UpdateTitleNow = True
        Else
            CustomTitleEnabled = False
            MyHost.TitleMain = Nothing
            xMaster.UpdateTitleNow = False
        End If
    End Sub

    Private Sub CbEncoding_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbEncoding.SelectedIndexChanged
        ' Changes are ignored until isLoaded is True, so setting the combo before then neither
        ' changes txtEncoding nor writes the setting.
        If Me.isLoaded Then
            ' The combo index picks the encoding, and the index rather than an encoding name is
            ' what gets stored. Index 0 and any out-of-range value use Encoding.Default, so a
            ' stored 5 maps back to UTF8 only while the combo keeps this item order.
            Select Case Me.cbEncoding.SelectedIndex
                Case 0
                    txtEncoding = System.Text.Encoding.Default
                Case 1
                    txtEncoding = System.Text.Encoding.ASCII
                Case 2
                    txtEncoding = System.Text.Encoding.BigEndianUnicode
                Case 3
                    txtEncoding = System.Text.Encoding.Unicode
                Case 4
                    txtEncoding = System.Text.Encoding.UTF7
                Case 5
                    txtEncoding = System.Text.Encoding.UTF8
                Case 6
                    txtEncoding = System.Text.Encoding.UTF32
                Case Else
                    txtEncoding = System.Text.Encoding.Default
            End Select

            ' The setting is written at once through Settings.Item, not at Save time, so closing
            ' with Cancel does not undo an encoding change.
            Settings.Item(PluginFileName, "txtEncoding", "") = Me.cbEncoding.SelectedIndex.ToString
        End If
    End Sub

    ''' <summary>
    ''' Applies all settings in stages and then closes the form. Most stages sit in their own Try,
    ''' so a failure in one is logged or ignored without stopping the rest. An empty or unusable
    ''' export file path exits early, leaving the form open, the path box pink and the later stages
    ''' unapplied.
    ''' </summary>
    Private Sub ButSave_Click_1(sender As Object, e As EventArgs) Handles butSave.Click
        Try
            ' Errors while saving the custom title are swallowed silently. An empty title box also
            ' clears TitleMain.
            CustomTitle = Me.txCustomTitle.Text
            MyHost.SaveSetting(PluginFileName, "CustomTitle", CustomTitle)
            If Me.txCustomTitle.Text.Length = 0 Then
                MyHost.TitleMain = Nothing
            End If
        Catch ex As Exception
        End Try
        Try
            Export2File = Me.ckFile.Checked
            TargetPath = Me.txPath.Text
            txtFileTemplate = Me.txFileTemplate.Text
            ' The path is checked only when file export is on. With file export off, any path text
            ' is stored unchanged.
            If Me.ckFile.Checked Then
                If Me.txPath.Text.Length > 0 Then
                    Me.txPath.BackColor = Color.White
                    Try
                        If Not File.Exists(Me.txPath.Text) Then
                            ' Creates an empty file when it is missing and disposes the returned
                            ' stream at once, so no handle stays open on the file.
                            File.Create(Me.txPath.Text).Dispose()
                        End If
                        ' Only the ReadOnly flag is cleared. Any other attributes, such as archive,
                        ' are kept.
                        If (File.GetAttributes(Me.txPath.Text) And FileAttributes.ReadOnly) = FileAttributes.ReadOnly Then
                            File.SetAttributes(Me.txPath.Text, File.GetAttributes(Me.txPath.Text) And Not FileAttributes.ReadOnly)
                        End If
                    Catch e2 As Exception
                        ' Any IO error, such as a malformed path or missing rights, shows its
                        ' message, marks the box pink and stops the whole save. By this point
                        ' Export2File, TargetPath and txtFileTemplate already hold the new values
                        ' in memory, but they have not been stored as settings.
                        MsgBox(e2.Message, MsgBoxStyle.Critical, "Error")
                        Me.txPath.BackColor = Color.Pink
                        Exit Sub
                    End Try
                Else
                    Me.txPath.BackColor = Color.Pink
                    Exit Sub
                End If
            End If

            Export2Serial = Me.CkSerialEnable.Checked
            ' Settings are written only after the path checks pass, so a rejected path leaves the
            ' stored values as they were.
            MyHost.SaveSetting(PluginFileName, "TargetPath", TargetPath)
            MyHost.SaveSetting(PluginFileName, "txtFileTemplate", txtFileTemplate)
            MyHost.SaveSetting(PluginFileName, "Export2File", Export2File.ToString)
            MyHost.SaveSetting(PluginFileName, "Export2Serial", Export2Serial.ToString)

        Catch ex As Exception
            Utils.LogMe("Plugin Metadata Export Error #008: " & ex.Message, True)
        End Try
        Try
            ' Hands the serial list to the serial exporter. An exception from that setter is
            ' logged under its own number and does not stop the rest of the save.
            _SerialExport.SerialSet = ListSerial
        Catch ex As Exception
            Utils.LogMe("Plugin Metadata Export Error #010: " & ex.Message, True)
        End Try
        ' Each list goes to its export setter along with its activation checkbox. Only the
        ' activation flags are stored here, under the keys Export2Web, StreamServerExport and
        ' NetEnable.
        WebListSet = listWEB
        WebExport = ckActivateWebExport.Checked
        MyHost.SaveSetting(PluginFileName, "Export2Web", WebExport.ToString)

        StreamServerListSet = listStreamServer
        StreamServerExport = ckStreamServerActive.Checked
        MyHost.SaveSetting(PluginFileName, "StreamServerExport", StreamServerExport.ToString)

        NetworkListSet = listNetwork
        NetExport = ckActivateNetworkExport.Checked
        MyHost.SaveSetting(PluginFileName, "NetEnable", NetExport.ToString)
        ' TrackTypes is rebuilt from the checked positions in ckTrackTypes, and SetFilters treats
        ' each position as an enum value. For example, checking items 0 and 3 stores the string
        ' "0;3;", trailing separator included.
        TrackTypes.Clear()
        Dim supportedtypes As String = ""
        For Each i In Me.ckTrackTypes.CheckedIndices
            ' CheckedIndices yields each index as Object, which is why it goes through ToString
            ' and CInt before being added.
            TrackTypes.Add(CInt(i.ToString))
            supportedtypes += i.ToString & ";"
        Next
        MyHost.SaveSetting(PluginFileName, "TypesToExport", supportedtypes)

        Me.Close()
    End Sub

    Private Sub ButCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the checklist with one localized label per TrackTypes enum value, looked up by the
    ''' enum's name, then ticks the positions stored in TrackTypes. GetName is called with the loop
    ''' counter, so labels and saved positions line up only when the enum values run consecutively
    ''' from zero.
    ''' </summary>
    Private Sub SetFilters()

        Me.ckTrackTypes.Items.Clear()
        For i As Integer = 0 To [Enum].GetValues(GetType(garraVan.Tracks.TrackTypes)).Length - 1
            Me.ckTrackTypes.Items.Add(Lang.GetString("TrackTypes.xml", [Enum].GetName(GetType(garraVan.Tracks.TrackTypes), i), ""))
        Next

        'set checked Items to true
        For Each i As Integer In TrackTypes
            ' Each stored index must be below the item count added above, because
            ' SetItemCheckState does not accept an index outside the list.
            Me.ckTrackTypes.SetItemCheckState(i, CheckState.Checked)
        Next
    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelectAllToolStripMenuItem.Click
        ' Only the check boxes change here. TrackTypes is updated from them when Save is pressed.
        For i = 0 To Me.ckTrackTypes.Items.Count - 1
            Me.ckTrackTypes.SetItemCheckState(i, CheckState.Checked)
        Next
    End Sub

    Private Sub SelectNoneToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelectNoneToolStripMenuItem.Click
        ' Like Select All, this changes only the check boxes, and TrackTypes stays as it was until
        ' Save.
        For i = 0 To Me.ckTrackTypes.Items.Count - 1
            Me.ckTrackTypes.SetItemCheckState(i, CheckState.Unchecked)
        Next
    End Sub

    Private Sub ButStreamServerAdd_Click(sender As Object, e As EventArgs) Handles ButStreamServerAdd.Click
        ' Called without an argument, so UpdateStreamServer gets the -10 add marker and runs its
        ' duplicate check.
        UpdateStreamServer()
    End Sub

    Private Sub ButStreamServerDelete_Click(sender As Object, e As EventArgs) Handles ButStreamServerRemove.Click
        If Me.dtStreamingServers.SelectedRows.Count > 0 Then
            If MsgBox("Do you really want to delete this entry?", MsgBoxStyle.YesNo, "Confirmation") = MsgBoxResult.Yes Then
                ' Removes by grid index, which matches the list position because
                ' RefreshStreamServerItems writes the rows in list order.
                listStreamServer.RemoveAt(Me.dtStreamingServers.SelectedRows(0).Index)
                RefreshStreamServerItems()
            End If
        End If
    End Sub

    Private Sub ButStreamServerEdit_Click(sender As Object, e As EventArgs) Handles ButStreamServerEdit.Click
        If Me.dtStreamingServers.RowCount > 0 AndAlso Me.dtStreamingServers.SelectedRows.Count > 0 Then
            EditStreamingServerItem(Me.dtStreamingServers.SelectedRows(0).Index)
        End If
    End Sub

    Private Sub ButStreamServerSave_Click(sender As Object, e As EventArgs) Handles ButStreamServerSave.Click
        If Me.dtStreamingServers.SelectedRows.Count > 0 Then
            ' A selected index of zero or more makes UpdateStreamServer replace an entry rather
            ' than add one.
            UpdateStreamServer(Me.dtStreamingServers.SelectedRows(0).Index)
        End If
    End Sub

    Private Sub DtStreamingServers_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtStreamingServers.CellDoubleClick
        If Me.dtStreamingServers.RowCount > 0 AndAlso e.RowIndex >= 0 Then
            EditStreamingServerItem(e.RowIndex)
        End If
    End Sub

    ''' <summary>
    ''' EditMode is set before the fields are filled. Changing the server type below raises
    ''' CbStreamServerType_SelectedIndexChanged, which would clear the address just loaded unless
    ''' EditMode is True. Only UpdateStreamServer resets it.
    ''' </summary>
    Private Sub EditStreamingServerItem(index As Integer)
        EditMode = True
        If Me.dtStreamingServers.RowCount > 0 AndAlso listStreamServer.Count >= index Then
            Me.dtStreamingServers.Enabled = False
            Me.txStreamServerAddress.Text = listStreamServer.Item(index).Ip
            Me.TxStreamServerMountPoint.Text = listStreamServer.Item(index).nMOUNTPOINT
            Me.txStreamServerUser.Text = listStreamServer.Item(index).nUSER
            Me.txStreamServerPassword.Text = listStreamServer.Item(index).nPASS
            Me.TxStreamingServerCustomData.Text = listStreamServer.Item(index).nCUSTOMDATA
            Me.ckStreamServerEnabled.Checked = listStreamServer.Item(index).nACTIVE
            Try
                ' The server type is stored as the digit string "0", "1" or "2", and anything else
                ' is shown as type 0. For type 2 the change handler replaces the loaded address
                ' with its fixed one, even in edit mode.
                Select Case listStreamServer.Item(index).nSERVERTYPE
                    Case "0"
                        Me.cbStreamServerType.SelectedIndex = 0
                    Case "1"
                        Me.cbStreamServerType.SelectedIndex = 1
                    Case "2"
                        Me.cbStreamServerType.SelectedIndex = 2
                    Case Else
                        Me.cbStreamServerType.SelectedIndex = 0
                End Select
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            Me.ButStreamServerAdd.Enabled = False
            Me.ButStreamServerRemove.Enabled = False
            Me.ButStreamServerEdit.Enabled = False
            Me.ButStreamServerSave.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Checks and adds or replaces a stream-server entry using the -10 add marker. EditMode is
    ''' cleared at the end on every path, including when a check cancels the save.
    ''' </summary>
    Private Sub UpdateStreamServer(Optional itemID As Integer = -10)
        Dim cancel As Boolean = False
        If txStreamServerAddress.Text.Length = 0 Then
            MsgBox("Please enter the stream server IP or domain!", MsgBoxStyle.Critical, "Missing Information")
            cancel = True
        End If
        If itemID = -10 Then
            'only new items are checked for doublettes
            For Each i In listStreamServer
                ' Duplicates are judged on the address alone, ignoring mount point and type. Two
                ' entries for one host with different mount points are therefore refused.
                If i.Ip = txStreamServerAddress.Text Then
                    MsgBox("Your stream server list already contains an entry to the same IP/domain!", MsgBoxStyle.Critical, "Error")
                    cancel = True
                    Exit For
                End If
            Next
        End If
        If Not cancel Then
            'READY -> SAVE IT

            Dim EntryNew As New StreamServer(txStreamServerAddress.Text, TxStreamServerMountPoint.Text, txStreamServerUser.Text, txStreamServerPassword.Text, TxStreamingServerCustomData.Text, Me.cbStreamServerType.SelectedIndex.ToString, ckStreamServerEnabled.Checked)
            If itemID >= 0 Then
                listStreamServer.Item(Me.dtStreamingServers.SelectedRows(0).Index) = EntryNew
            ElseIf listStreamServer.Count < LimitItems Then
                listStreamServer.Add(EntryNew)
            Else
                Dim message As String = ""
                message += "This version of the plugin only allows " & LimitItems & " stream server entries!" & Environment.NewLine
                MsgBox(message, MsgBoxStyle.Information, "Free Version Limitation")
            End If
            Me.txStreamServerAddress.Clear()
            Me.TxStreamServerMountPoint.Clear()
            Me.txStreamServerUser.Clear()
            Me.txStreamServerPassword.Clear()
            Me.TxStreamingServerCustomData.Clear()
            ' When this changes the index, it raises the type handler. The handler restores the
            ' default labels and re-enables the address box if type 2 had disabled it.
            Me.cbStreamServerType.SelectedIndex = 0
            ckStreamServerEnabled.Checked = True
            Me.dtStreamingServers.Enabled = True

            RefreshStreamServerItems()
        End If
        EditMode = False
    End Sub

    ''' <summary>
    ''' Rebuilds the grid in list order and shows a display name for each stored type digit. Unknown
    ''' digits get the type-0 name, as in EditStreamingServerItem. Mount point, user and password
    ''' are not shown in the grid.
    ''' </summary>
    Private Sub RefreshStreamServerItems()
        Me.dtStreamingServers.Rows.Clear()
        For Each i In listStreamServer
            Dim typeString As String = ""
            Select Case i.nSERVERTYPE
                Case "0"
                    typeString = "Icecast v2"
                Case "1"
                    typeString = "Shoutcast v2"
                Case "2"
                    typeString = "Tunein"
                Case Else
                    typeString = "Icecast v2"
            End Select
            Me.dtStreamingServers.Rows.Add(New String() {i.Ip, i.nCUSTOMDATA, typeString, i.nACTIVE.ToString})
            typeString = Nothing
        Next
        Me.ButStreamServerAdd.Enabled = True
        If listStreamServer.Count > 0 Then
            Me.ButStreamServerRemove.Enabled = True
            Me.ButStreamServerEdit.Enabled = True
            Me.ButStreamServerSave.Enabled = False
        Else
            Me.ButStreamServerRemove.Enabled = False
            Me.ButStreamServerEdit.Enabled = False
            Me.ButStreamServerSave.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Relabels the user, password and mount-point fields for the chosen type using Lang strings.
    ''' Types 0 and 1 re-enable the address box and clear it unless an edit is in progress. Type 1
    ''' changes only the mount-point label, so the user and password labels keep whatever the
    ''' previous type set. Type 2 fills in a fixed address and disables the box.
    ''' </summary>
    Private Sub CbStreamServerType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbStreamServerType.SelectedIndexChanged
        Select Case Me.cbStreamServerType.SelectedIndex
            Case 0
                ' The current label text is passed as the fallback, so a missing translation
                ' leaves the label as it is.
                Me.lbStreamServerUser.Text = Lang.GetString(PluginFileName, "lbStreamServerUser", Me.lbStreamServerUser.Text)
                Me.lbStreamServerPassword.Text = Lang.GetString(PluginFileName, "lbStreamServerPassword", Me.lbStreamServerPassword.Text)
                Me.lbStreamingServerMountPoint.Text = Lang.GetString(PluginFileName, "lbStreamingServerMountPoint", Me.lbStreamingServerMountPoint.Text)
                Me.txStreamServerAddress.Enabled = True
                If EditMode = False Then
                    Me.txStreamServerAddress.Clear()
                End If
            Case 1
                Me.lbStreamingServerMountPoint.Text = Lang.GetString(PluginFileName, "StreamID", "")
                Me.txStreamServerAddress.Enabled = True
                If EditMode = False Then
                    Me.txStreamServerAddress.Clear()
                End If
            Case 2
                Me.lbStreamServerUser.Text = Lang.GetString(PluginFileName, "TuneInPartenerID", "")
                Me.lbStreamServerPassword.Text = Lang.GetString(PluginFileName, "TuneInPartenerKey", "")
                Me.lbStreamingServerMountPoint.Text = Lang.GetString(PluginFileName, "TuneInID", "")
                Me.txStreamServerAddress.Text = "http://air.radiotime.com"
                Me.txStreamServerAddress.Enabled = False
            Case Else
                Me.lbStreamServerUser.Text = Lang.GetString(PluginFileName, "lbStreamServerUser", Me.lbStreamServerUser.Text)
                Me.lbStreamServerPassword.Text = Lang.GetString(PluginFileName, "lbStreamServerPassword", Me.lbStreamServerPassword.Text)
                Me.lbStreamingServerMountPoint.Text = Lang.GetString(PluginFileName, "lbStreamingServerMountPoint", Me.lbStreamingServerMountPoint.Text)
                Me.txStreamServerAddress.Enabled = True
                If EditMode = False Then
                    Me.txStreamServerAddress.Clear()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Adds a serial entry when the selected port name starts with "COM", the template file exists
    ''' and no entry already uses that port. Handshake, stop bits, baud rate and parity are stored
    ''' as combo indices, not values, so they only make sense with the combos' current item order.
    ''' </summary>
    Private Sub ButAddSerial_Click(sender As Object, e As EventArgs) Handles ButAddSerial.Click
        Dim abort As Boolean = False
        ' A port name that does not start with "COM" is refused before any other check runs.
        If Me.cbSerial.SelectedItem.ToString.StartsWith("COM") Then
            If Me.txSerialTemplatePath.Text.Length > 0 Then
                If Not File.Exists(Me.txSerialTemplatePath.Text) Then
                    abort = True
                    MsgBox("Selected template file doesn't exist!")
                End If

                ' The port check runs even when the template file is missing, so both messages can
                ' appear in one click.
                For Each itm In ListSerial
                    If itm.SerialPort = Me.cbSerial.SelectedItem.ToString Then
                        abort = True
                        MsgBox("Selected serial port is already in used!")
                        Exit For
                    End If
                Next
            Else
                abort = True
                MsgBox("Please select the template file!")
            End If

            ' The cap is checked after the other checks, so the limit message can follow their
            ' messages. At the cap nothing is added, even when every check passed.
            If ListSerial.Count < LimitItems Then
                If abort = False Then
                    Dim itmEntry As New SerialExport.SerialItem
                    itmEntry.SerialPort = Me.cbSerial.SelectedItem.ToString
                    itmEntry.SerialTemplate = Me.txSerialTemplatePath.Text
                    itmEntry.SerialHandshake = Me.cbSerialHandshake.SelectedIndex
                    itmEntry.SerialStopBits = Me.cbSerialStopBits.SelectedIndex
                    itmEntry.SerialBaudRate = Me.cbSerialBaudRate.SelectedIndex
                    itmEntry.SerialParity = Me.cbSerialParity.SelectedIndex
                    itmEntry.SerialDataBits = Me.nmSerialDatabits.Value
                    itmEntry.SerialDTR = Me.ckSerialDtr.Checked
                    itmEntry.SerialRTS = Me.ckSerialRTS.Checked
                    itmEntry.ItemEnabled = Me.ckEnableSerial.Checked
                    ListSerial.Add(itmEntry)
                    RefreshSerialItems()
                End If
            Else
                Dim message As String = ""
                message += "This version of the plugin only allows " & LimitItems & " serial export entries!" & Environment.NewLine
                MsgBox(message, MsgBoxStyle.Information, "Free Version Limitation")
            End If
        Else
            abort = True
            MsgBox("Please select a valid serial port first!")
        End If
    End Sub

    Private Sub ButRemoveSerial_Click(sender As Object, e As EventArgs) Handles ButRemoveSerial.Click
        If Me.DTSerial.SelectedRows.Count > 0 Then
            If MsgBox("Do you really want to delete this entry?", MsgBoxStyle.YesNo, "Confirmation") = MsgBoxResult.Yes Then
                ' Removes by the selected grid index, which matches the list position because
                ' RefreshSerialItems writes rows in list order.
                ListSerial.RemoveAt(Me.DTSerial.SelectedRows(0).Index)
                RefreshSerialItems()
            End If
        End If
    End Sub

    Private Sub ButEditSerial_Click(sender As Object, e As EventArgs) Handles ButEditSerial.Click
        ' Loads the currently selected row into the fields for editing.
        EditSerialItem()
    End Sub

    Private Sub DTSerial_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DTSerial.CellDoubleClick
        ' Uses the selected row rather than e.RowIndex, so a double-click on the header still
        ' opens the selected entry.
        EditSerialItem()
    End Sub

    Private Sub ButSaveSerial_Click(sender As Object, e As EventArgs) Handles ButSaveSerial.Click
        If Me.DTSerial.SelectedRows.Count > 0 Then
            ' This row index is also the list position written when the save succeeds.
            Dim index As Integer = Me.DTSerial.SelectedRows(0).Index
            ' These are the same port and file checks as Add, but each failure exits at once. The
            ' grid stays disabled, so the edit can be corrected and saved again.
            If Not Me.cbSerial.SelectedItem.ToString.StartsWith("COM") Then
                MsgBox("Please select a valid serial port first!")
                Exit Sub
            End If
            If Not File.Exists(Me.txSerialTemplatePath.Text) Then
                MsgBox("Selected template file doesn't exist!")
                Exit Sub
            End If
            ' The port may stay on the edited row, but on no other.
            For i As Integer = 0 To ListSerial.Count - 1
                ' For example, when editing row 1 that uses COM3, the entry may keep COM3, but
                ' choosing COM4 while row 0 already has COM4 is refused.
                If i <> index AndAlso ListSerial(i).SerialPort = Me.cbSerial.SelectedItem.ToString Then
                    MsgBox("Selected serial port is already in used!")
                    Exit Sub
                End If
            Next
            Dim itmEntry As New SerialExport.SerialItem
            itmEntry.SerialPort = Me.cbSerial.SelectedItem.ToString
            itmEntry.SerialTemplate = Me.txSerialTemplatePath.Text
            itmEntry.SerialHandshake = Me.cbSerialHandshake.SelectedIndex
            itmEntry.SerialStopBits = Me.cbSerialStopBits.SelectedIndex
            itmEntry.SerialBaudRate = Me.cbSerialBaudRate.SelectedIndex
            itmEntry.SerialParity = Me.cbSerialParity.SelectedIndex
            itmEntry.SerialDataBits = Me.nmSerialDatabits.Value
            itmEntry.SerialDTR = Me.ckSerialDtr.Checked
            itmEntry.SerialRTS = Me.ckSerialRTS.Checked
            itmEntry.ItemEnabled = Me.ckEnableSerial.Checked
            ' Replacing in place needs no LimitItems check because the count does not change.
            ListSerial(index) = itmEntry
            Me.DTSerial.Enabled = True
            RefreshSerialItems()
        End If
    End Sub

    ''' <summary>
    ''' Loads the selected entry into the serial fields and leaves only Save enabled, as
    ''' EditNetworkItem does for the network list.
    ''' </summary>
    Private Sub EditSerialItem()
        If Me.DTSerial.RowCount > 0 AndAlso Me.DTSerial.SelectedRows.Count > 0 Then
            ' The entry is read at the grid's selected index. Nothing changes in the list until
            ' ButSaveSerial_Click writes a new item back.
            Dim itm As SerialExport.SerialItem = ListSerial(Me.DTSerial.SelectedRows(0).Index)
            Me.DTSerial.Enabled = False
            Me.cbSerial.SelectedItem = itm.SerialPort
            Me.txSerialTemplatePath.Text = itm.SerialTemplate
            ' The stored indices are restored directly, so each one must still be within its
            ' combo's item count.
            Me.cbSerialHandshake.SelectedIndex = itm.SerialHandshake
            Me.cbSerialStopBits.SelectedIndex = itm.SerialStopBits
            Me.cbSerialBaudRate.SelectedIndex = itm.SerialBaudRate
            Me.cbSerialParity.SelectedIndex = itm.SerialParity
            Me.nmSerialDatabits.Value = itm.SerialDataBits
            Me.ckSerialDtr.Checked = itm.SerialDTR
            Me.ckSerialRTS.Checked = itm.SerialRTS
            Me.ckEnableSerial.Checked = itm.ItemEnabled
            Me.ButAddSerial.Enabled = False
            Me.ButEditSerial.Enabled = False
            Me.ButRemoveSerial.Enabled = False
            Me.ButSaveSerial.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the serial grid with port, template and enabled flag. The buttons are reset the
    ''' same way as in the other Refresh methods, which leaves Save disabled until the next edit.
    ''' </summary>
    Private Sub RefreshSerialItems()
        Me.DTSerial.Rows.Clear()
        For Each I In ListSerial
            Me.DTSerial.Rows.Add(New String() {I.SerialPort, I.SerialTemplate, I.ItemEnabled.ToString})
        Next
        Me.ButAddSerial.Enabled = True
        If ListSerial.Count > 0 Then
            Me.ButRemoveSerial.Enabled = True
            Me.ButEditSerial.Enabled = True
            Me.ButSaveSerial.Enabled = False
        Else
            Me.ButRemoveSerial.Enabled = False
            Me.ButEditSerial.Enabled = False
            Me.ButSaveSerial.Enabled = False
        End If
    End Sub
End Class
