' Shows a dialog where the user picks a playlist source: a stored database playlist, the main
' playlist or an m3u file, plus a position. On load it localizes captions, selects the database
' option and fills the playlist combo from the `playlists` table. The Open button reads which
' option is checked and writes a display name to the host form. It then writes the playlist ID or
' file path at the chosen position and closes.
Imports System.IO

Public Partial Class FormOpen
    ''' <summary>
    ''' The instance created here is replaced by the constructor argument, so the Open button writes
    ''' to the form that was passed in.
    ''' </summary>
    Private ReadOnly hostForm As New FormMain()

    Public Sub New(ByVal FormHost As FormMain)
        InitializeComponent()
        hostForm = FormHost
    End Sub

    Private Sub FormOpenLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = garraVan.Lang.GetString(Var.PluginFileName, "OpenFormTitle", "")
        ' GetNextControl walks controls in tab order, including nested ones. A caption is replaced
        ' only when a non-empty translation exists under the control's name, so the designer text
        ' stays as the fallback.
        Dim MyControl As Control = GetNextControl(Me, True)
        While MyControl IsNot Nothing
            If TypeOf MyControl Is RadioButton Or TypeOf MyControl Is Label Or TypeOf MyControl Is GroupBox _
       Or TypeOf MyControl Is garraVan.Evritec.Forms.Controls.HoverGradientButton Or TypeOf MyControl Is CheckBox Then
                If garraVan.Lang.GetString(Var.PluginFileName, MyControl.Name, "").Length > 0 Then
                    MyControl.Text = garraVan.Lang.GetString(Var.PluginFileName, MyControl.Name, "")
                End If
            End If

            MyControl = GetNextControl(MyControl, True)
        End While
        ' Setting this option raises its CheckedChanged handler when the state changes, which
        ' enables the combo.
        RdPlaylists.Checked = True
        LoadPlaylists()
        cbPosition.SelectedIndex = 0
    End Sub

    Private Sub LoadPlaylists()
        PopulatePLists()
    End Sub

    Private Sub PopulatePLists()
        cbPlaylists.Items.Clear()
        Dim ds As New DataSet
        Dim sSql As String = "SELECT `ID`, `name` FROM `playlists` WHERE `ID` > 0 ORDER BY `name`;"
        ' The return value is used as the row count, so rows 0 to Result-1 are read from the first
        ' table. When it is zero or less, a single placeholder with ID 0 is added instead.
        Dim Result As Integer = Var.MyHost.MysqlQuery(sSql, ds)
        If Result > 0 Then
            For t As Integer = 0 To Result - 1 Step +1
                cbPlaylists.Items.Add(New garraVan.Utils.TableData(CInt(ds.Tables(0).Rows(t)("ID").ToString), ds.Tables(0).Rows(t)("name").ToString))
            Next
        Else
            cbPlaylists.Items.Add(
                New garraVan.Utils.TableData(0, garraVan.Lang.GetString(Var.PluginFileName, "txNoPlaylist", "")))
        End If
        ds.Dispose()
        If cbPlaylists.Items.Count > 0 Then
            cbPlaylists.SelectedIndex = 0
        End If
    End Sub

    Private Sub RdRdj_CheckedChanged(sender As Object, e As EventArgs) Handles RdPlaylists.CheckedChanged
        If RdPlaylists.Checked Then
            cbPlaylists.Enabled = True
        End If
    End Sub

    Private Sub RdMainPlaylist_CheckedChanged(sender As Object, e As EventArgs) Handles RdMainPlaylist.CheckedChanged
        If RdMainPlaylist.Checked Then
           cbPlaylists.Enabled = false
        End If
    End Sub

    ''' <summary>
    ''' The file dialog opens each time this option becomes checked. Cancelling it leaves txPlaylist
    ''' as it was, and Open skips the m3u branch if the box is empty.
    ''' </summary>
    Private Sub RdM3u_CheckedChanged(sender As Object, e As EventArgs) Handles RdM3u.CheckedChanged
        If RdM3u.Checked Then
            openFileDialog1.Filter = "m3u Playlist (*.m3u)|*.m3u|All files (*.*)|*.*"
            If openFileDialog1.ShowDialog = DialogResult.OK Then
                txPlaylist.Text = openFileDialog1.FileName
            End If
            cbPlaylists.Enabled = False
        End If
    End Sub

    Private Sub ButOpenClick(sender As Object, e As EventArgs) Handles butOpen.Click
        If RdPlaylists.Checked Then
            Dim ListID As Integer = DirectCast(cbPlaylists.SelectedItem, garraVan.Utils.TableData).TableID
            ' ID 0 marks the placeholder item, so this catches an empty playlist table.
            If Not ListID > 0 Then
                MsgBox(garraVan.Lang.GetString(Var.PluginFileName, "txNoPlaylistMsg", ""), MsgBoxStyle.Exclamation,
                       "DorneLio")
                Return
            End If
            ' Only position index 2 passes True to SetPlaylistName; every other index passes
            ' False. Next, the indexed property stores the ID at the selected position.
            Select Case cbPosition.SelectedIndex
                Case 2
                    hostForm.SetPlaylistName(True) = DirectCast(cbPlaylists.SelectedItem, garraVan.Utils.TableData).TableName
                Case Else
                    hostForm.SetPlaylistName(False) = DirectCast(cbPlaylists.SelectedItem, garraVan.Utils.TableData).TableName
            End Select
            hostForm(cbPosition.SelectedIndex) = ListID
        End If
        If RdMainPlaylist.Checked Then
            hostForm.SetPlaylistName(False) = "Main Playlist"
            ' The main playlist is sent as ID 0, the value the database query excludes.
            hostForm(cbPosition.SelectedIndex) = 0
        End If
        If RdM3u.Checked AndAlso txPlaylist.Text.Length > 0 Then
            hostForm.SetPlaylistName(False) = Path.GetFileNameWithoutExtension(txPlaylist.Text)
            hostForm.LoadM3uPlaylist(cbPosition.SelectedIndex) = txPlaylist.Text
        End If
        ' The dialog closes whichever branch ran, even when nothing was written to the host form.
        Close()
    End Sub

    Private Sub ButCancelClick(sender As Object, e As EventArgs) Handles butCancel.Click
        Close()
    End Sub
End Class
