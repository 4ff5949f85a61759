' Sets up the plugin's settings form: the constructor stores the owning plugin, and the Load
' handler translates captions, copies the shared Var settings into the controls, fills the grids
' through the Refresh methods, and sets isLoaded last. Click handlers pick the output file and the
' template files, and manage the web target list held in Var.listWEB. Editing a web target follows
' a fixed order: EditWebItem copies the entry into the input fields, locks the grid and leaves
' only Save enabled. Save then passes the selected row index to UpdateWeb, while Add passes -10.
Imports System.Text
Imports System.IO

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    Private WithEvents contextMenuTypes As ContextMenuStrip
    Private WithEvents TabStreamServer As System.Windows.Forms.TabPage
    Private WithEvents grStreamServer As System.Windows.Forms.GroupBox
    Private WithEvents cbStreamServerType As System.Windows.Forms.ComboBox
    Private WithEvents lbStreamServerType As System.Windows.Forms.Label
    Private WithEvents txStreamServerUser As System.Windows.Forms.TextBox
    Private WithEvents lbStreamServerUser As System.Windows.Forms.Label
    Private WithEvents txStreamServerPassword As System.Windows.Forms.TextBox
    Private WithEvents lbStreamServerPassword As System.Windows.Forms.Label
    Private WithEvents ckStreamServerEnabled As System.Windows.Forms.CheckBox
    Private WithEvents txStreamServerAddress As System.Windows.Forms.TextBox
    Private WithEvents lbStreamServer As System.Windows.Forms.Label
    Private WithEvents ButStreamServerSave As System.Windows.Forms.Button
    Private WithEvents ButStreamServerEdit As System.Windows.Forms.Button
    Private WithEvents ButStreamServerRemove As System.Windows.Forms.Button
    Private WithEvents ButStreamServerAdd As System.Windows.Forms.Button
    Private WithEvents dtStreamingServers As System.Windows.Forms.DataGridView
    Private WithEvents ckStreamServerActive As System.Windows.Forms.CheckBox
    Private WithEvents TxStreamingServerCustomData As System.Windows.Forms.TextBox
    Private WithEvents lbStreamingServerCustomDta As System.Windows.Forms.Label
    Private WithEvents TxStreamServerMountPoint As System.Windows.Forms.TextBox
    Private WithEvents lbStreamingServerMountPoint As System.Windows.Forms.Label
    Private WithEvents DTSerial As System.Windows.Forms.DataGridView
    Private WithEvents ButSaveSerial As System.Windows.Forms.Button
    Private WithEvents ButEditSerial As System.Windows.Forms.Button
    Private WithEvents ButRemoveSerial As System.Windows.Forms.Button
    Private WithEvents ButAddSerial As System.Windows.Forms.Button
    Private WithEvents CkSerialEnable As CheckBox
#Region "Declarations"
    ''' <summary>
    ''' Set True only at the very end of FormMainLoad, so it marks that every control already holds
    ''' the loaded settings.
    ''' </summary>
    Public isLoaded As Boolean = False
    Public EditMode As Boolean = False
    ''' <summary>
    ''' In the code shown here it only supplies the serial port names listed in cbSerial.
    ''' </summary>
    Private _SerialExport As New Var.SerialExport
#End Region
#Region "Form"
    ''' <summary>
    ''' InitializeComponent runs before xMaster is stored, so all designer controls exist before any
    ''' load code touches them.
    ''' </summary>
    Public Sub New(ByVal mForm As PluginClass)

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        xMaster = mForm
    End Sub
    ''' <summary>
    ''' Walks the form's controls in tab order with GetNextControl. For buttons, labels, check boxes
    ''' and group boxes, it replaces the Text with the language string keyed by the control's Name.
    ''' </summary>
    Private Sub LoadLanguage()
        Me.Text = garraVan.Lang.GetString(Var.PluginFileName, "MainTitle", "")
        Dim nextControl As Control = Me.GetNextControl(Me, True)
        While Not nextControl Is Nothing
            If TypeOf nextControl Is System.Windows.Forms.Button _
            Or TypeOf nextControl Is System.Windows.Forms.Label _
            Or TypeOf nextControl Is System.Windows.Forms.CheckBox _
            Or TypeOf nextControl Is System.Windows.Forms.GroupBox Then
                ' The string is looked up twice, first to test it and then to assign it, so a
                ' missing translation never blanks the designer caption.
                If garraVan.Lang.GetString(Var.PluginFileName, nextControl.Name, "").Length > 0 Then
                    nextControl.Text = garraVan.Lang.GetString(Var.PluginFileName, nextControl.Name, "")
                End If
            End If
            nextControl = Me.GetNextControl(nextControl, True)
        End While
        nextControl = Nothing 'supprime l'objet

        ' Tab pages are handled by fixed keys instead of the loop. Passing the current caption as
        ' the default keeps the designer text when no translation exists.
        TabCustomTitle.Text = garraVan.Lang.GetString(Var.PluginFileName, "TabCustomTitle", TabCustomTitle.Text)
        TabFileExport.Text = garraVan.Lang.GetString(Var.PluginFileName, "TabFileExport", TabFileExport.Text)
        TabWebExport.Text = garraVan.Lang.GetString(Var.PluginFileName, "TabWebExport", TabWebExport.Text)
        TabStreamServer.Text = garraVan.Lang.GetString(Var.PluginFileName, "TabStreamServer", TabStreamServer.Text)
        TabNetwork.Text = garraVan.Lang.GetString(Var.PluginFileName, "TabNetwork", TabNetwork.Text)
        TabSerialExport.Text = garraVan.Lang.GetString(Var.PluginFileName, "TabSerialExport", TabSerialExport.Text)
        TabFilters.Text = garraVan.Lang.GetString(Var.PluginFileName, "TabFilters", TabFilters.Text)
    End Sub
    Private Sub FormMainLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadLanguage()

        'Encoding
        Select Case Var.txtEncoding.EncodingName
            Case System.Text.Encoding.Default.EncodingName : cbEncoding.SelectedIndex = 0
            Case "US-ASCII" : cbEncoding.SelectedIndex = 1
            Case "Unicode (Big-Endian)" : cbEncoding.SelectedIndex = 2
            Case "Unicode" : cbEncoding.SelectedIndex = 3
            Case "Unicode (UTF-7)" : cbEncoding.SelectedIndex = 4
            Case "Unicode (UTF-8)" : cbEncoding.SelectedIndex = 5
            Case "Unicode (UTF-32)" : cbEncoding.SelectedIndex = 6
            Case Else : cbEncoding.SelectedIndex = 0
        End Select

        ' A missing target path is replaced before txPath is filled below, so the file tab never
        ' shows an empty path.
        If String.IsNullOrEmpty(Var.TargetPath) Then Var.TargetPath = "C:\NowPlaying.txt"

        'Custom Title
        Try
            txCustomTitle.Text = Var.CustomTitle
        Catch ex As Exception

        End Try

        'File Tab
        Try
            ckFile.Checked = Var.Export2File
            txPath.Text = Var.TargetPath
            txFileTemplate.Text = Var.txtFileTemplate
        Catch ex As Exception
            garraVan.Utils.LogMe("Plugin Metadata Export Error #007: " & ex.Message, True)
        End Try

        'Web Tab
        cbWebMethod.Items.Clear()
        ' The order of these items must match the indexes chosen in EditWebItem: 0 = POST, 1 =
        ' GET, 2 = GET (CUSTOM), 3 = ICECAST.
        cbWebMethod.Items.Add("POST")
        cbWebMethod.Items.Add("GET")
        cbWebMethod.Items.Add("GET (CUSTOM)")
        cbWebMethod.Items.Add("ICECAST")
        ' POST is preselected so that a new web entry starts with a method.
        cbWebMethod.SelectedIndex = 0

        'Network Tab
        If cbNetProtocol.Items.Count > 0 Then cbNetProtocol.SelectedIndex = 0


        'General
        ckActivateWebExport.Checked = Var.WebExport
        ckActivateNetworkExport.Checked = Var.NetExport
        ckStreamServerActive.Checked = Var.StreamServerExport

        'New StreamingServer
        cbStreamServerType.SelectedIndex = 0


        'Serial Tab
        CkSerialEnable.Checked = Var.Export2Serial
        ' The port names are appended to any designer items, and the first item is selected.
        cbSerial.Items.AddRange(_SerialExport.GetSerialPorts)
        cbSerial.SelectedIndex = 0

        ' The grids are rebuilt from Var's lists after the general check boxes are set.
        RefreshNetworkItems()
        RefreshWebItems()
        RefreshStreamServerItems()
        RefreshSerialItems()
        ckEnableSerial.Checked = Var.Export2Serial
        SetFilters()

        ' When this check returns False, the stream server tab is disabled.
        If garraVan.Vars.LP5njU8hi8nyPk6Jju3Nu9nYr0ftGy1i() = False Then
            TabStreamServer.Enabled = False
        End If

        isLoaded = True
    End Sub


#End Region
#Region "Events"
    ''' <summary>
    ''' Only writes the chosen path into txPath; nothing is stored in Var here.
    ''' </summary>
    Private Sub ButTarget_Click(sender As System.Object, e As System.EventArgs) Handles butTarget.Click
        With saveFileDialog1
            .DefaultExt = "txt"
            .Filter = "Text files (*.txt)|*.txt|All files (*.*)|*.*"
        End With
        If saveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txPath.Text = saveFileDialog1.FileName
        End If
    End Sub

    Private Sub ButOpenFileTemplate_Click(sender As System.Object, e As System.EventArgs) Handles butOpenFileTemplate.Click
        With openFileDialog1
            ' Starts in the templates folder under the application's startup directory. The serial
            ' template picker below sets no start folder.
            .InitialDirectory = Application.StartupPath & "\templates\Metadata Export\"
            .DefaultExt = "txt"
            .Filter = "Text files (*.txt)|*.txt|XML files (*.xml)|*.xml|All files (*.*)|*.*"
        End With
        If openFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txFileTemplate.Text = openFileDialog1.FileName
        End If
    End Sub

    Private Sub ButOpenTemplate_Click(sender As System.Object, e As System.EventArgs) Handles butOpenTemplate.Click
        With openFileDialog1
            .DefaultExt = "txt"
            .Filter = "Text files (*.txt)|*.txt|XML files (*.xml)|*.xml|All files (*.*)|*.*"
        End With

        If openFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txSerialTemplatePath.Text = openFileDialog1.FileName
        End If
    End Sub

    Private Sub TxCustomData_TextChanged(sender As Object, e As EventArgs) Handles txCustomData.TextChanged

    End Sub

    Private Sub ButWebAdd_Click(sender As Object, e As EventArgs) Handles butWebAdd.Click

        ' Add passes -10 instead of a row index, while Save passes the index of the selected grid
        ' row.
        UpdateWeb(-10)
    End Sub

    Private Sub ButWebRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butWebRemove.Click
        ' AndAlso makes the confirmation appear only when a row is selected. The grid row index is
        ' used directly as the list index, so the grid rows must stay in Var.listWEB order, and
        ' RefreshWebItems redraws them afterwards.
        If dtWeb.SelectedRows.Count > 0 _
        AndAlso MsgBox("Do you really want to delete this entry?", MsgBoxStyle.YesNo, "Confirmation") = MsgBoxResult.Yes Then
            Var.listWEB.RemoveAt(dtWeb.SelectedRows(0).Index)
            RefreshWebItems()
        End If

    End Sub

    Private Sub ButWebEdit_Click(sender As Object, e As EventArgs) Handles butWebEdit.Click

        ' With no rows or no selection the button does nothing. Only the first selected row is
        ' edited.
        If Not dtWeb.RowCount > 0 Then Exit Sub
        If Not dtWeb.SelectedRows.Count > 0 Then Exit Sub

        EditWebItem(dtWeb.SelectedRows(0).Index)
    End Sub

    Private Sub DtWeb_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtWeb.CellDoubleClick
        If Not dtWeb.RowCount > 0 Then Exit Sub
        ' A double click on the column header gives RowIndex -1, which is ignored.
        If e.RowIndex < 0 Then Exit Sub
        EditWebItem(e.RowIndex)
    End Sub

    Private Sub ButWebSave_Click(sender As Object, e As EventArgs) Handles butWebSave.Click
        ' Save writes back to whichever row is selected when it is clicked.
        If Not dtWeb.SelectedRows.Count > 0 Then Exit Sub
        UpdateWeb(dtWeb.SelectedRows(0).Index)
    End Sub

    Private Sub EditWebItem(index As Integer)
        If Not dtWeb.RowCount > 0 Then Exit Sub
        If Not Var.listWEB.Count >= index Then Exit Sub

        ' The grid is disabled so the selection cannot change while the fields hold this entry.
        ' The buttons below leave only Save available.
        dtWeb.Enabled = False

        txTarget.Text = Var.listWEB(index).nURL
        txWebPass.Text = Var.listWEB(index).nPASS
        txCustomData.Text = Var.listWEB(index).nCustomData
        ckWeb.Checked = Var.listWEB(index).nActive

        Try
            ' The stored method text is mapped back to the combo index. For example "GET (CUSTOM)"
            ' selects 2, and any unknown text falls back to POST.
            Select Case Var.listWEB(index).nMethod
                Case "POST" : cbWebMethod.SelectedIndex = 0
                Case "GET" : cbWebMethod.SelectedIndex = 1
                Case "GET (CUSTOM)" : cbWebMethod.SelectedIndex = 2
                Case "ICECAST" : cbWebMethod.SelectedIndex = 3
                Case Else : cbWebMethod.SelectedIndex = 0
            End Select
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


        butWebAdd.Enabled = False
        butWebRemove.Enabled = False
        butWebEdit.Enabled = False
        butWebSave.Enabled = True
    End Sub
#End Region
End Class
