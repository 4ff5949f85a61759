' Lets the user save the host's main playlist either as an M3U file or under a playlist name, with
' two radio buttons choosing the format. On load, captions are localized and the current date and
' time is proposed as the name. Choosing M3U clears the name and opens a file dialog for the path,
' while choosing the other format clears the path. Saving writes whichever format is checked and
' has non-empty input, then always closes the form.
Imports garraVan
Imports garraVan.Extensions
Imports garraVan.Evritec.Forms.Controls

Public Class FormSave
    Sub New()
        InitializeComponent()
    End Sub

    Private Sub FormSaveLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = garraVan.Lang.GetString(Var.PluginFileName, "txtSavePlaylist", "")
        ' GetNextControl walks the form's controls in tab order; a caption is replaced only when
        ' the language file has a non-empty entry under the control's name, so the designer text
        ' stays as fallback.
        Dim myControl As Control = GetNextControl(Me, True)
        While Not myControl Is Nothing
            If TypeOf myControl Is Button OrElse TypeOf myControl Is RadioButton OrElse TypeOf myControl Is Label OrElse TypeOf myControl Is GroupBox Then
                If Lang.GetString(Var.PluginFileName, myControl.Name, "").Length > 0 Then
                    myControl.Text = Lang.GetString(Var.PluginFileName, myControl.Name, "")
                End If
            ElseIf TypeOf myControl Is HoverGradientButton Then
                If Lang.GetString(Var.PluginFileName, myControl.Name, "").Length > 0 Then
                    myControl.Text = Lang.GetString(Var.PluginFileName, myControl.Name, "")
                End If
            End If
            myControl = GetNextControl(myControl, True)
        End While
        ' The default name is the current date and time in the local culture's format.
        txPlaylistName.Text = DateTime.Now.ToString
    End Sub

    Private Sub ButSaveClick(sender As Object, e As EventArgs) Handles butSave.Click
        ' Both checks are independent; for example, if M3U is chosen but its file dialog is
        ' cancelled, the filename stays empty, nothing is saved and the form still closes.
        If rdM3uPlaylist.Checked AndAlso txFilename.Text.Length > 0 Then
            Playlist.SaveM3UPlaylist(txFilename.Text, Var.MyHost.MainPlaylist)
        End If
        If rdRdjPlaylist.Checked AndAlso txPlaylistName.Text.Length > 0 Then
            Playlist.SavePlayList(Var.MyHost.MainPlaylist, txPlaylistName.Text)
        End If

        Me.Close()
    End Sub

    Private Sub ButCancelClick(sender As Object, e As EventArgs) Handles butCancel.Click
        Me.Close()
    End Sub

    Private Sub rdRdjPlaylist_CheckedChanged(sender As Object, e As EventArgs) Handles rdRdjPlaylist.CheckedChanged
        If rdRdjPlaylist.Checked Then
            ' Clearing the path stops an earlier M3U choice from lingering after the format is
            ' switched.
            txFilename.Clear()
        End If
    End Sub

    Private Sub rdM3uPlaylist_CheckedChanged(sender As Object, e As EventArgs) Handles rdM3uPlaylist.CheckedChanged
        If rdM3uPlaylist.Checked Then
            txPlaylistName.Clear()
            With SaveFileDialog1
                .DefaultExt = ".m3u"
                .Filter = "M3U Playlist (*.m3u)|*.m3u"
            End With
            ' On cancel, the filename box keeps whatever text it already had.
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                txFilename.Text = SaveFileDialog1.FileName
            End If
        End If
    End Sub
End Class
