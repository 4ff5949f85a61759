' A window that lists the playlists recorded in tblTableInfo and lets the user reload the list,
' drop the tables of the selected playlists, or hand off to the editor plugin to make a new one.
' Loading sets the localised caption and fills the list, and every change goes straight to the
' database before the list is rebuilt.
Imports garraVan

Public Class ah

    Public Sub New()
        InitializeComponent()
        ' The always-on-top setting is read once, when the window is built.
        Me.TopMost = Vars.AlwaysOnTop
    End Sub

    Private Sub ah_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Text = StrConv(Lang.GetString("Window", "playlist_manager", ""), VbStrConv.ProperCase)
        RefreshList()
    End Sub

    Private Sub RefreshList()
        ' Clearing first makes each call replace the list rather than add to it.
        lsPlaylists.Items.Clear()

        Dim m As New MysqlClass
        Dim ds As New DataSet
        Dim r As Integer = m.MysqlQuery("SELECT TableID, TableName FROM tblTableInfo WHERE TableType = 'Playlist'", ds)
        ' The returned count drives the loop, so zero or a negative value leaves the list empty.
        If r > 0 Then
            For i = 0 To r - 1
                ' Each item keeps its TableID, which the delete handler reads back to name the
                ' table.
                lsPlaylists.Items.Add(New Utils.TableData(CInt(ds.Tables(0).Rows(i)("TableID")), ds.Tables(0).Rows(i)("TableName").ToString))
            Next
        End If

        ds.Dispose()
        ds = Nothing
    End Sub

    Private Sub butRefresh_Click(sender As Object, e As EventArgs) Handles butRefresh.Click
        RefreshList()
    End Sub

    Private Sub butDeletePlaylist_Click(sender As Object, e As EventArgs) Handles butDeletePlaylist.Click
        ' Nothing happens without a selection, and one confirmation covers all selected items.
        If lsPlaylists.SelectedIndex > -1 Then
            If MsgBox(Lang.GetString("Window", "really_delete_list", ""), MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                Dim m As New MysqlClass
                For i = 0 To lsPlaylists.SelectedItems.Count - 1
                    Dim listSQL As String = "DROP TABLE tbl" + CInt(CType(lsPlaylists.SelectedItems(i), Utils.TableData).TableID).ToString + "_Playlist"
                    listSQL = listSQL + "" + CInt(CType(lsPlaylists.SelectedItems(i), Utils.TableData).TableID).ToString + ""
                    m.SQLInsert(listSQL)
                Next
                m = Nothing

                ' Reloading from the database drops the deleted entries from the list.
                RefreshList()
            End If
        End If
    End Sub

    Private Sub butNewPlaylist_Click(sender As Object, e As EventArgs) Handles butNewPlaylist.Click
        ' Only the first plugin named "Editor" is opened, and if there is none the click does
        ' nothing.
        For Each p As IPlugin In App.Core.AppSession.Plugins
            If p.PluginName = "Editor" Then
                p.ShowMain()
                Return
            End If
        Next
    End Sub

    Private Sub butOK_Click(sender As Object, e As EventArgs) Handles butOK.Click
        Me.Close()
    End Sub
End Class
