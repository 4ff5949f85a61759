Imports garraVan
Imports garraVan.Utils

''' <summary>
''' Shows the playlists table in a multi-select list box and rebuilds it from the database on load,
''' on Reload and after each delete, always by clearing and querying again. Each item is a TableData
''' holding a playlist's ID and name, and the delete handler reads the IDs back from the selected
''' items to build its SQL.
''' </summary>
Public Class PlaylistForm
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        Me.TopMost = Vars.AlwaysOnTop
    End Sub
    Private Sub PlaylistForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The window title comes from the language strings, converted to proper case.
        Me.Text = StrConv(Lang.GetString("playlists", "title", ""), VbStrConv.ProperCase, 0)
        LoadPlaylists()
    End Sub
    Private Sub LoadPlaylists()
        Dim Items As ListBox.ObjectCollection = lsPlaylists.Items
        Items.Clear()
        With New MysqlClass
            Dim count As Integer
            Dim Rows As DataRowCollection
            Dim Column As Integer
            Dim ds As New DataSet
            count = .MysqlQuery("SELECT ID,PlaylistName FROM playlists ORDER BY PlaylistName ASC", ds)
            ' The count returned by MysqlQuery serves as the row count; zero or less leaves the
            ' list empty.
            If count > 0 Then
                Rows = ds.Tables(0).Rows
                For Column = 0 To count - 1
                    Items.Add(New TableData(CInt(Rows(Column)("ID")), Rows(Column)("PlaylistName").ToString))
                Next
            End If
            ds.Dispose()
            ds = Nothing
        End With
    End Sub
    Private Sub butDeletePlaylist_Click(sender As Object, e As EventArgs) Handles butDeletePlaylist.Click
        If lsPlaylists.SelectedIndex > -1 Then
            If MsgBox(Lang.GetString("playlists", "delete", ""), MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                Dim cSQL As String
                Dim x As Integer
                With New MysqlClass
                    ' Each selected playlist gets its own batch, sent in one call: its tracks move
                    ' to playlist 1 with LastPlayed reset, then the playlist row is deleted.
                    For x = 0 To lsPlaylists.SelectedItems.Count - 1
                        cSQL = "update tracks SET LastPlayed = '1970-01-01 00:00:00', PlaylistID = 1 WHERE PlaylistID = " & CStr(DirectCast(lsPlaylists.SelectedItems(x), TableData).TableID) & "; "
                        cSQL = cSQL & "Delete from playlists WHERE ID = " & CStr(DirectCast(lsPlaylists.SelectedItems(x), TableData).TableID) & ";"
                        .SQLInsert(cSQL)
                    Next
                End With
                LoadPlaylists()
            End If
        End If
    End Sub
    Private Sub butNewPlaylist_Click(sender As Object, e As EventArgs) Handles butNewPlaylist.Click
        ' Only the first plugin named "Tagger" is shown; with none, the click does nothing.
        For Each plugin As IPlugin In My.Forms.MainForm.PluginList
            If plugin.PluginName = "Tagger" Then
                plugin.ShowMain()
                Exit Sub
            End If
        Next
    End Sub
    Private Sub butRefresh_Click(sender As Object, e As EventArgs) Handles butRefresh.Click
        LoadPlaylists()
    End Sub
    Private Sub butOK_Click(sender As Object, e As EventArgs) Handles butOK.Click
        Me.Close()
    End Sub
End Class
