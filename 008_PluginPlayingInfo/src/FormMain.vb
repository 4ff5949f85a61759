' Edits the plugin's export settings, which are held in the shared Var module: a custom title,
' file, web, serial and network targets, and a text encoding. FormMainLoad copies Var values into
' the controls, and butSave_Click_1 copies them back and persists each one through
' Var.MyHost.SaveSetting. Encoding and web method are not handled by Save: their change handlers
' apply and store them at once, but only after isLoaded turns True. The custom title button
' changes the host title at once and sets a flag on the NewClass instance given to the
' constructor.
Imports System.Text
Imports garraVan


#Region "Settings Main Dialog"
Public Class FormMain
    ''' <summary>
    ''' Used only by butUpdateCustomTitle_Click, which sets UpdateTitleNow on it.
    ''' </summary>
    Dim xMaster As NewClass

    Public Sub New(ByVal mForm As NewClass)
        InitializeComponent()
        xMaster = mForm
    End Sub

    ''' <summary>
    ''' Walks the form's controls in tab order with GetNextControl and replaces only Button, Label,
    ''' CheckBox and GroupBox captions. Each translation is looked up by the control's Name.
    ''' </summary>
    Private Sub LoadLanguage()
        Me.Text = Lang.GetString(Var.PluginFileName, "MainTitle", "")

        Dim nextCtrl As Control = Me.GetNextControl(Me, True)
        Do While nextCtrl IsNot Nothing


            If TypeOf nextCtrl Is Button Or _
            TypeOf nextCtrl Is Label Or _
             TypeOf nextCtrl Is CheckBox Or _
             TypeOf nextCtrl Is GroupBox Then
                ' An empty lookup result means no translation, so the designer caption is kept.
                If Not Lang.GetString(Var.PluginFileName, nextCtrl.Name, "").Length = 0 Then
                    nextCtrl.Text = Lang.GetString(Var.PluginFileName, nextCtrl.Name, "")
                End If

            End If

            nextCtrl = Me.GetNextControl(nextCtrl, True)
        Loop

    End Sub

    ''' <summary>
    ''' Stays False while FormMainLoad sets combo indexes. This stops the SelectedIndexChanged
    ''' handlers from writing settings back during loading.
    ''' </summary>
    Dim isLoaded As Boolean = False

    Private Sub FormMainLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadLanguage()

        ' Is compares references to the shared Encoding instances. The index order here must match
        ' cbEncoding's items and the Select Case in cbEncoding_SelectedIndexChanged; for example,
        ' UTF8 gives index 5 both ways. An unrecognised encoding shows index 1 but leaves
        ' Var.txtEncoding unchanged, because isLoaded is still False.
        If Var.txtEncoding Is Encoding.Default Then
            cbEncoding.SelectedIndex = 0
        ElseIf Var.txtEncoding Is Encoding.ASCII Then
            cbEncoding.SelectedIndex = 1
        ElseIf Var.txtEncoding Is Encoding.BigEndianUnicode Then
            cbEncoding.SelectedIndex = 2
        ElseIf Var.txtEncoding Is Encoding.Unicode Then
            cbEncoding.SelectedIndex = 3
        ElseIf Var.txtEncoding Is Encoding.UTF7 Then
            cbEncoding.SelectedIndex = 4
        ElseIf Var.txtEncoding Is Encoding.UTF8 Then
            cbEncoding.SelectedIndex = 5
        ElseIf Var.txtEncoding Is Encoding.UTF32 Then
            cbEncoding.SelectedIndex = 6
        Else
            cbEncoding.SelectedIndex = 1
        End If

        ' The stored value is the combo index itself, the same number
        ' cbWebMethod_SelectedIndexChanged saves.
        cbWebMethod.SelectedIndex = Var.WebMethod

        If String.IsNullOrEmpty(Var.TargetPath) Then
            ' The default goes only into Var. It is persisted only if the user saves.
            Var.TargetPath = "C:\NowPlaying.txt"
        End If

        Try
            txCustomTitle.Text = Var.CustomTitle
        Catch ex As Exception

        End Try


        Try
            ckFile.Checked = Var.Export2File
            txPath.Text = Var.TargetPath
            txFileTemplate.Text = Var.txtFileTemplate
            ckWeb.Checked = Var.Export2Web
            txWebPass.Text = Var.TargetPassword
            txCustomData.Text = Var.CustomData
            txTarget.Text = Var.TargetURL
            txTemplatePath.Text = Var.SerialTemplate
            ckSerial.Checked = Var.Export2Serial

            ' This inner Try means a failed port enumeration only logs and leaves the list empty,
            ' which leads to the "NO SERIAL PORT" branch below.
            Try
                Dim x As String
                For Each x In System.IO.Ports.SerialPort.GetPortNames
                    cbSerial.Items.Add(x)
                Next
            Catch ex As Exception
                Utils.LogMe("Plugin Playing Error #006: " & ex.Message, True)
            End Try

            ' Starts on the first port, then looks for an exact text match with the saved
            ' TargetPort. For example, with ports COM1 and COM3 and a saved COM3, the index is 1;
            ' with no match it stays 0.
            If cbSerial.Items.Count > 0 Then
                cbSerial.SelectedIndex = 0
                Dim i As Integer
                For i = 0 To cbSerial.Items.Count - 1
                    If cbSerial.Items(i).ToString = Var.TargetPort Then
                        cbSerial.SelectedIndex = i
                        Exit For
                    End If
                Next
            Else
                ' The placeholder becomes cbSerial.Text. Save will then store "NO SERIAL PORT" as
                ' TargetPort, with Export2Serial False.
                cbSerial.Items.Add("NO SERIAL PORT")
                cbSerial.SelectedIndex = 0
                ckSerial.Checked = False
                ckSerial.Enabled = False
            End If

            ' The serial settings are stored as combo indexes, not as real baud rates or enum
            ' values, matching what Save reads from SelectedIndex.
            If cbBaudRate.Items.Count >= Var.SerialBaudRate Then cbBaudRate.SelectedIndex = Var.SerialBaudRate
            If cbParity.Items.Count >= Var.SerialParity Then cbParity.SelectedIndex = Var.SerialParity
            If cbStopBits.Items.Count >= Var.SerialStopBits Then cbStopBits.SelectedIndex = Var.SerialStopBits
            If cbHandshake.Items.Count >= Var.SerialHandshake Then cbHandshake.SelectedIndex = Var.SerialHandshake
            ckDtr.Checked = Var.Serialdtr
            ckRTS.Checked = Var.Serialrts
            nmDatabits.Value = Var.SerialDataBits

        Catch ex As Exception
            Utils.LogMe("Plugin Playing Error #007: " & ex.Message, True)
        End Try

        ' The network section has its own Try, so a failure here is ignored silently and does not
        ' undo the fields loaded above.
        Try
            If cbNetProtocol.Items.Count > 0 Then
                cbNetProtocol.SelectedIndex = Var.NetProtocol
            End If
            txNetIp.Text = Var.NetIP
            nmNetPort.Value = Var.NetPort
            txNetTemplate.Text = Var.NetTemplate
            ckNetEnable.Checked = Var.NetEnable

        Catch ex As Exception

        End Try


        ' Set last so that the change handlers persist only the user's later choices.
        isLoaded = True
    End Sub

    Private Sub butSave_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSave.Click
        ' TryParse leaves ipCheck as Nothing on failure. An empty or bad IP aborts the whole save
        ' and keeps the dialog open, even when network export is off.
        Dim ipCheck As System.Net.IPAddress = Nothing
        System.Net.IPAddress.TryParse(txNetIp.Text, ipCheck)
        If ipCheck Is Nothing Then
            MsgBox("You entered an invalid IP address for network!" & Environment.NewLine & "Please correct it.", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If

        Try
            Var.CustomTitle = txCustomTitle.Text
            ' An empty title is saved as an empty string, and titleMain is cleared.
            Var.MyHost.SaveSetting(Var.PluginFileName, "CustomTitle", Var.CustomTitle)
            If txCustomTitle.Text.Length = 0 Then
                Var.MyHost.titleMain = Nothing
            End If
        Catch ex As Exception

        End Try

        Try
            Var.Export2File = ckFile.Checked
            Var.TargetPath = txPath.Text
            Var.txtFileTemplate = txFileTemplate.Text
            ' An empty or unusable path with file export enabled exits here. The web, serial and network
            ' sections are then not saved, even though the title and the in-memory file values
            ' were already assigned.
            If ckFile.Checked Then
                If txPath.Text.Length > 0 Then
                    txPath.BackColor = Color.White
                    Try
                        ' Creates an empty file if it is missing, then clears only the read-only
                        ' bit. For example, ReadOnly plus Archive becomes Archive. Any I/O error
                        ' marks the box pink and aborts the save.
                        If Not IO.File.Exists(txPath.Text) Then
                            IO.File.Create(txPath.Text).Close()
                        End If
                        Dim attrs As IO.FileAttributes = IO.File.GetAttributes(txPath.Text)
                        If (attrs And IO.FileAttributes.ReadOnly) = IO.FileAttributes.ReadOnly Then IO.File.SetAttributes(txPath.Text, attrs And Not IO.FileAttributes.ReadOnly)
                    Catch ex As Exception
                        txPath.BackColor = Color.Pink
                        Exit Sub
                    End Try
                Else
                    txPath.BackColor = Color.Pink
                    Exit Sub
                End If
            End If

            ' Reached only when file export is off or the path checks passed.
            Var.MyHost.SaveSetting(Var.PluginFileName, "TargetPath", Var.TargetPath)
            Var.MyHost.SaveSetting(Var.PluginFileName, "txtFileTemplate", Var.txtFileTemplate)
            Var.MyHost.SaveSetting(Var.PluginFileName, "Export2File", Var.Export2File.ToString)

        Catch ex As Exception
            Utils.LogMe("Plugin Playing Error #008: " & ex.Message, True)
        End Try

        Try
            Var.TargetURL = txTarget.Text
            Var.TargetPassword = txWebPass.Text
            Var.CustomData = txCustomData.Text
            Var.Export2Web = ckWeb.Checked

            Var.MyHost.SaveSetting(Var.PluginFileName, "TargetURL", Var.TargetURL)
            Var.MyHost.SaveSetting(Var.PluginFileName, "TargetPassword", Var.TargetPassword)
            ' The setting key is TargetData, not CustomData.
            Var.MyHost.SaveSetting(Var.PluginFileName, "TargetData", Var.CustomData)
            Var.MyHost.SaveSetting(Var.PluginFileName, "Export2Web", Var.Export2Web.ToString)

        Catch ex As Exception
            Utils.LogMe("Plugin Playing Error #009: " & ex.Message, True)
        End Try

        Try
            Var.Export2Serial = ckSerial.Checked
            Var.SerialTemplate = txTemplatePath.Text
            Var.TargetPort = cbSerial.Text
            Var.Serialdtr = ckDtr.Checked
            Var.Serialrts = ckRTS.Checked
            ' Indexes are saved, not actual serial values; FormMainLoad maps them straight back to
            ' SelectedIndex.
            Var.SerialBaudRate = cbBaudRate.SelectedIndex
            Var.SerialParity = cbParity.SelectedIndex
            Var.SerialStopBits = cbStopBits.SelectedIndex
            Var.SerialDataBits = nmDatabits.Value
            Var.SerialHandshake = cbHandshake.SelectedIndex

            Var.MyHost.SaveSetting(Var.PluginFileName, "TargetPort", Var.TargetPort)
            Var.MyHost.SaveSetting(Var.PluginFileName, "Serialdtr", Var.Serialdtr.ToString)
            Var.MyHost.SaveSetting(Var.PluginFileName, "Serialrts", Var.Serialrts.ToString)
            Var.MyHost.SaveSetting(Var.PluginFileName, "SerialBaudRate", Var.SerialBaudRate.ToString)
            Var.MyHost.SaveSetting(Var.PluginFileName, "SerialParity", Var.SerialParity.ToString)
            Var.MyHost.SaveSetting(Var.PluginFileName, "SerialStopBits", Var.SerialStopBits.ToString)
            Var.MyHost.SaveSetting(Var.PluginFileName, "SerialDataBits", Var.SerialDataBits.ToString)
            Var.MyHost.SaveSetting(Var.PluginFileName, "SerialHandshake", Var.SerialHandshake.ToString)
            Var.MyHost.SaveSetting(Var.PluginFileName, "SerialDataBits", Var.SerialDataBits.ToString)
            Var.MyHost.SaveSetting(Var.PluginFileName, "Export2Serial", Var.Export2Serial.ToString)
            ' The template path is persisted only when the file exists. Otherwise Var keeps the
            ' new value in memory while the stored setting keeps the old one.
            If IO.File.Exists(Var.SerialTemplate) Then Var.MyHost.SaveSetting(Var.PluginFileName, "SerialTemplate", Var.SerialTemplate)

        Catch ex As Exception
            Utils.LogMe("Plugin Playing Error #010: " & ex.Message, True)
        End Try


        Try
            Var.NetEnable = ckNetEnable.Checked
            Var.NetProtocol = cbNetProtocol.SelectedIndex
            ' nmNetPort.Value is a Decimal and is converted implicitly on assignment.
            Var.NetPort = nmNetPort.Value
            Var.NetTemplate = txNetTemplate.Text
            Var.NetIP = txNetIp.Text

            Var.MyHost.SaveSetting(Var.PluginFileName, "NetEnable", Var.NetEnable.ToString)
            Var.MyHost.SaveSetting(Var.PluginFileName, "NetProtocol", Var.NetProtocol.ToString)
            Var.MyHost.SaveSetting(Var.PluginFileName, "NetPort", Var.NetPort.ToString)
            Var.MyHost.SaveSetting(Var.PluginFileName, "NetTemplate", Var.NetTemplate)
            Var.MyHost.SaveSetting(Var.PluginFileName, "NetIP", Var.NetIP)
       
        Catch ex As Exception
        End Try

        ' Reached unless the IP check or the file-path check exited early.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only fills txPath. The path is checked and created when the user saves.
    ''' </summary>
    Private Sub butTarget_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butTarget.Click
        With Me.saveFileDialog1
            .DefaultExt = "txt"
            .Filter = "Text files (*.txt)|*.txt|All files (*.*)|*.*"
        End With
        If Me.saveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.txPath.Text = Me.saveFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' The three Browse handlers share openFileDialog1, so each one resets DefaultExt and Filter
    ''' before showing it.
    ''' </summary>
    Private Sub butOpenFileTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOpenFileTemplate.Click

        With Me.openFileDialog1
            .DefaultExt = "txt"
            .Filter = "Text files (*.txt)|*.txt|XML files (*.xml)|*.xml|All files (*.*)|*.*"
        End With

        If Me.openFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.txFileTemplate.Text = Me.openFileDialog1.FileName
        End If
    End Sub

    Private Sub butOpenTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOpenTemplate.Click
        With Me.openFileDialog1
            .DefaultExt = "txt"
            .Filter = "Text files (*.txt)|*.txt|XML files (*.xml)|*.xml|All files (*.*)|*.*"
        End With
        If Me.openFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.txTemplatePath.Text = Me.openFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Takes effect at once, without Save or Cancel. An empty box clears titleMain and turns
    ''' UpdateTitleNow off.
    ''' </summary>
    Private Sub butUpdateCustomTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butUpdateCustomTitle.Click
        If txCustomTitle.Text.Length > 0 Then
            Var.MyHost.titleMain = txCustomTitle.Text
            xMaster.UpdateTitleNow = True
        Else
            Var.MyHost.titleMain = Nothing
            xMaster.UpdateTitleNow = False
        End If
    End Sub

    ''' <summary>
    ''' Applies and stores the encoding straight away through Settings.Item, bypassing Save. The
    ''' case order mirrors FormMainLoad, and unknown indexes fall back to Encoding.Default.
    ''' </summary>
    Private Sub cbEncoding_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEncoding.SelectedIndexChanged
        If isLoaded = False Then Exit Sub
        Select Case cbEncoding.SelectedIndex
            Case 0
                Var.txtEncoding = Encoding.Default
            Case 1
                Var.txtEncoding = Encoding.ASCII
            Case 2
                Var.txtEncoding = Encoding.BigEndianUnicode
            Case 3
                Var.txtEncoding = Encoding.Unicode
            Case 4
                Var.txtEncoding = Encoding.UTF7
            Case 5
                Var.txtEncoding = Encoding.UTF8
            Case 6
                Var.txtEncoding = Encoding.UTF32
            Case Else
                Var.txtEncoding = Encoding.Default
        End Select

        Settings.Item(Var.PluginFileName, "txtEncoding", "") = cbEncoding.SelectedIndex.ToString
    End Sub

    ''' <summary>
    ''' Any custom data disables the password box. Its text is kept and is still saved as
    ''' TargetPassword.
    ''' </summary>
    Private Sub txCustomData_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txCustomData.TextChanged
        If txCustomData.Text.Length > 0 Then
            txWebPass.Enabled = False
        Else
            txWebPass.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Like the encoding handler, this persists at once, so Cancel does not undo it.
    ''' </summary>
    Private Sub cbWebMethod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbWebMethod.SelectedIndexChanged
        If isLoaded = False Then Exit Sub
        Var.WebMethod = cbWebMethod.SelectedIndex
        Settings.Item(Var.PluginFileName, "WebMethod", "") = cbWebMethod.SelectedIndex.ToString
    End Sub

    Private Sub butNetTemplateBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butNetTemplateBrowse.Click
        With Me.openFileDialog1
            .DefaultExt = "txt"
            .Filter = "Text files (*.txt)|*.txt|XML files (*.xml)|*.xml|All files (*.*)|*.*"
        End With
        If Me.openFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.txNetTemplate.Text = Me.openFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Closes without saving the other fields. It does not revert the encoding, web method or
    ''' custom title, which were already applied.
    ''' </summary>
    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click
        Me.Close()
    End Sub
End Class
#End Region
