' Saves the host form's track list in one of three ways: as a new named database playlist, by
' overwriting an existing playlist picked from the database, or as an M3U file chosen on disk. The
' constructor receives the list and the owning FormMain. On load, the control captions are
' localized and the existing playlists are read into the combo box. The radio buttons switch which
' input is enabled, and the save button acts on the checked option, gives the host form the
' resulting playlist name, and then closes.
Option Strict On
Option Explicit On


Imports System.IO

Public Class FormSave
    Private xList As New List(Of garraVan.TrackPlayer)
    Private ReadOnly hostForm As New FormMain

    Public Sub New(myhostForm As FormMain, PlaylistToSave As List(Of garraVan.TrackPlayer))
        hostForm = myhostForm
        xList = PlaylistToSave
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Walks every control in tab order, including those inside containers, and gives buttons,
    ''' radio buttons and group boxes the translation keyed by the control's name. An empty
    ''' translation keeps the designer text.
    ''' </summary>
    Private Sub FormSaveLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = garraVan.Lang.GetString(Var.PluginFileName, "SaveFormTitle", "")
        Dim ctr As Control = Me.GetNextControl(Me, True)
        Do Until ctr Is Nothing
            If TypeOf ctr Is Button Or TypeOf ctr Is RadioButton Or TypeOf ctr Is GroupBox Or TypeOf ctr Is garraVan.Evritec.Forms.Controls.HoverGradientButton Then
                If garraVan.Lang.GetString(Var.PluginFileName, ctr.Name, "").Length > 0 Then
                    ctr.Text = garraVan.Lang.GetString(Var.PluginFileName, ctr.Name, "")
                End If
            End If
            ctr = Me.GetNextControl(ctr, True)
        Loop
        rdNewPlaylist.Checked = True
        LoadPlaylists()
    End Sub

    ''' <summary>
    ''' Fills the combo box from the playlists table, sorted by name and limited to IDs above 0, and
    ''' uses the query's return value as the row count. With 3 rows, items 0 to 2 are added and the
    ''' first is selected. With none, a single placeholder with ID 0 is added, and the replace
    ''' branch treats that as no playlist.
    ''' </summary>
    Private Sub LoadPlaylists()
        Dim resultset As New DataSet
        Dim lSQL As String = "SELECT `ID`, `name` FROM `playlists` WHERE `ID`>0 ORDER BY `name`;"
        Dim A As Integer
        A = Var.MyHost.MysqlQuery(lSQL, resultset)
        cbPlaylists.Items.Clear()
        If A > 0 Then
            For I32 As Integer = 0 To A - 1
                cbPlaylists.Items.Add(New garraVan.Utils.TableData(CInt(resultset.Tables(0).Rows(I32).Item("ID").ToString), resultset.Tables(0).Rows(I32).Item("name").ToString))
            Next
        Else
            cbPlaylists.Items.Add(New garraVan.Utils.TableData(0, garraVan.Lang.GetString(Var.PluginFileName, "txNoPlaylist", "")))
        End If
        If cbPlaylists.Items.Count > 0 Then cbPlaylists.SelectedIndex = 0
        resultset.Dispose()
    End Sub

    ''' <summary>
    ''' Each option saves only when its input is valid. An empty name turns the box pink and keeps
    ''' the dialog open, and an ID of 0 shows a message and also keeps it open. Cancelling the
    ''' replace prompt, or having no M3U path, closes the dialog without saving. For M3U files the
    ''' name passed to the host is the path without folder or extension, so C:\Music\Set.m3u gives
    ''' Set.
    ''' </summary>
    Private Sub ButSaveClick(sender As Object, e As EventArgs) Handles butSave.Click
        If rdNewPlaylist.Checked Then
            If txPlaylistName.Text.Length = 0 Then
                txPlaylistName.BackColor = Color.Pink
                Exit Sub
            Else
                txPlaylistName.BackColor = Color.White
                If txPlaylistName.Text.Length > 0 Then
                    hostForm.SetPlaylistName(True) = txPlaylistName.Text
                    garraVan.Playlist.SavePlayList(xList, txPlaylistName.Text)
                End If
            End If
        End If
        If rdReplacePlaylist.Checked Then
            If CType(cbPlaylists.SelectedItem, garraVan.Utils.TableData).TableID > 0 Then
                If MsgBox(garraVan.Lang.GetString(Var.PluginFileName, "txReplaceMsg", ""), MsgBoxStyle.OkCancel, "DorneLio") = MsgBoxResult.Ok Then
                    If cbPlaylists.Items.Count > 0 Then
                        hostForm.SetPlaylistName(True) = CType(cbPlaylists.SelectedItem, garraVan.Utils.TableData).TableName
                        garraVan.Playlist.SavePlayList(xList, CType(cbPlaylists.SelectedItem, garraVan.Utils.TableData).TableName)
                    End If
                End If
            Else
                MsgBox(garraVan.Lang.GetString(Var.PluginFileName, "txNoPlaylistMsg", ""), MsgBoxStyle.Exclamation, "DorneLio")
                Exit Sub
            End If
        End If
        If rdM3u.Checked Then
            If txFileName.Text.Length > 0 Then
                hostForm.SetPlaylistName(True) = Path.GetFileNameWithoutExtension(txFileName.Text)
                garraVan.Playlist.SaveM3UPlaylist(txFileName.Text, xList)
            End If
        End If
        Me.Close()
    End Sub
    Private Sub ButCancelClick(sender As Object, e As EventArgs) Handles butCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Drops only this dialog's reference, and the caller's list is not cleared.
    ''' </summary>
    Private Sub FormSave_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        xList = Nothing
    End Sub

    Private Sub RdName_CheckedChanged(sender As Object, e As EventArgs) Handles rdNewPlaylist.CheckedChanged
        If rdNewPlaylist.Checked Then
            txPlaylistName.Enabled = True
            cbPlaylists.Enabled = False
        End If
    End Sub

    Private Sub RdReplace_CheckedChanged(sender As Object, e As EventArgs) Handles rdReplacePlaylist.CheckedChanged
        If rdReplacePlaylist.Checked Then
            txPlaylistName.Enabled = False
            cbPlaylists.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The save dialog opens as soon as the option is picked, and cancelling it leaves the previous
    ''' path in the box.
    ''' </summary>
    Private Sub RdM3UPlaylist_CheckedChanged(sender As Object, e As EventArgs) Handles rdM3u.CheckedChanged
        If rdM3u.Checked Then
            SaveFileDialog1.Filter = "m3u Playlist (*.m3u)|*.m3u|All files (*.*)|*.*"
            If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                txFileName.Text = SaveFileDialog1.FileName
            End If
        End If
    End Sub

End Class
