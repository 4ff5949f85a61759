Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Threading.Tasks
Imports garraVan
Imports File = System.IO.File
Imports Orientation = System.Windows.Forms.Orientation

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

#Region "Playlist actions"

    Private Sub TlClearPlaylist_Click(sender As Object, e As EventArgs) Handles tlClearPlaylist.Click

        If xPlaylist.Count > 0 Then
            If MsgBox(Lang.GetString(Var.PluginFileName, "txNewPlaylist", ""), MsgBoxStyle.OkCancel, "DorneLio") = MsgBoxResult.Ok Then
                xPlaylist.Clear()
                Me.RefreshPlaylist()
            End If
        End If

    End Sub

    Private Sub TlEdit_Click(sender As Object, e As EventArgs) Handles tlEdit.Click
        If dtPlayList.SelectedRows.Count = 0 Then Exit Sub
        If xPlaylist.Item(dtPlayList.SelectedRows(0).Index).TrackData.TrackType = Tracks.TrackTypes.PlaylistEvent Then Exit Sub

        MyHost.ShowTrackDetails(xPlaylist.Item(dtPlayList.SelectedRows(0).Index), False, -1)

    End Sub

    Private Sub TlTempEdit_Click(sender As Object, e As EventArgs) Handles tlTempEdit.Click
        If dtPlayList.SelectedRows.Count = 0 Then Exit Sub

        Select Case (xPlaylist.Item(dtPlayList.SelectedRows(0).Index).TrackData.TrackType)
            Case Tracks.TrackTypes.Voiceover, Tracks.TrackTypes.VDF, Tracks.TrackTypes.Podcast, Tracks.TrackTypes.PlaylistEvent, Tracks.TrackTypes.FileByDate, Tracks.TrackTypes.NewestFromFolder
                'do not edit metronome
            Case Tracks.TrackTypes.InternetStream

                If (xPlaylist.Item(dtPlayList.SelectedRows(0).Index).TrackData.TrackType <> Tracks.TrackTypes.InternetStream) Then Exit Sub

                Dim FormDuration As New FormDuration(Me, dtPlayList.SelectedRows(0).Index, xPlaylist.Item(dtPlayList.SelectedRows(0).Index).TrackData.Duration)
                FormDuration.Show()
            Case Else
                MyHost.ShowTrackEditor(xPlaylist.Item(dtPlayList.SelectedRows(0).Index), PluginName, dtPlayList.SelectedRows(0).Index)
        End Select

    End Sub

    Private Sub TlReloadTrack_Click(sender As Object, e As EventArgs) Handles tlReloadTrack.Click
        If dtPlayList.SelectedRows.Count = 0 Then Exit Sub
        If xPlaylist.Item(dtPlayList.SelectedRows(0).Index).TrackData.TrackType = Tracks.TrackTypes.PlaylistEvent Then Exit Sub

        'reload track
        Dim OldPlayer As TrackPlayer = xPlaylist.Item(dtPlayList.SelectedRows(0).Index)
        Dim tmpPlayer As New TrackPlayer
        tmpPlayer.LoadInfo(xPlaylist.Item(dtPlayList.SelectedRows(0).Index).TrackData.ID, False, True)
        tmpPlayer.TrackData.SwID = OldPlayer.TrackData.SwID
        tmpPlayer.TrackData.SwName = OldPlayer.TrackData.SwName
        tmpPlayer.TrackData.SwPlay = OldPlayer.TrackData.SwPlay
        tmpPlayer.TrackData.VtID = OldPlayer.TrackData.VtID
        tmpPlayer.TrackData.VtName = OldPlayer.TrackData.VtName
        tmpPlayer.TrackData.VtPlay = OldPlayer.TrackData.VtPlay
        tmpPlayer.TrackData.VtName = OldPlayer.TrackData.VtName
        SetTrackData(dtPlayList.SelectedRows(0).Index) = tmpPlayer

        OldPlayer.FreePlayer()

    End Sub

    Private Sub DeleteSelection(list As List(Of Integer))
        If list.Count > 0 Then

            list.Sort(Function(valueA, valueB) valueB.CompareTo(valueA))
            For Each SelectedRow As Integer In list
                xPlaylist.RemoveAt(SelectedRow)
            Next
            Me.RefreshPlaylist()

        End If
    End Sub

    Private Sub TlDelete_Click(sender As Object, e As EventArgs) Handles tlDelete.Click
        If dtPlayList.SelectedRows.Count = 0 Then Exit Sub
        If MsgBox(Lang.GetString(Var.PluginFileName, "DeleteFromPlaylistConfirmation", ""), MsgBoxStyle.OkCancel, Lang.GetString(Var.PluginFileName, "WarningTitle", "")) = MsgBoxResult.Ok Then
            Dim list As New List(Of Integer)
            For Each SelectedRow As DataGridViewRow In dtPlayList.SelectedRows
                list.Add(SelectedRow.Index)
            Next
            DeleteSelection(list)

        End If
    End Sub

    Private Sub GenerateCuePoints(ItemID As Integer)

        Dim CuePoint As String = ""

        If xPlaylist.Item(ItemID).TrackData.CueStart >= 0 Then CuePoint &= "&sta=" & xPlaylist.Item(ItemID).TrackData.CueStart
        If xPlaylist.Item(ItemID).TrackData.CueIntro >= 0 Then CuePoint &= "&int=" & xPlaylist.Item(ItemID).TrackData.CueIntro
        If xPlaylist.Item(ItemID).TrackData.CueLoopIn >= 0 Then CuePoint &= "&pin=" & xPlaylist.Item(ItemID).TrackData.CueLoopIn
        If xPlaylist.Item(ItemID).TrackData.CueLoopOut >= 0 Then CuePoint &= "&pou=" & xPlaylist.Item(ItemID).TrackData.CueLoopOut
        If xPlaylist.Item(ItemID).TrackData.CueOutro >= 0 Then CuePoint &= "&out=" & xPlaylist.Item(ItemID).TrackData.CueOutro
        If xPlaylist.Item(ItemID).TrackData.CueNext >= 0 Then CuePoint &= "&xta=" & xPlaylist.Item(ItemID).TrackData.CueNext
        If xPlaylist.Item(ItemID).TrackData.CueEnd >= 0 Then CuePoint &= "&end=" & xPlaylist.Item(ItemID).TrackData.CueEnd
        CuePoint &= "&fin=" & xPlaylist.Item(ItemID).TrackData.FadeIn
        CuePoint &= "&fou=" & xPlaylist.Item(ItemID).TrackData.FadeOut

        xPlaylist.Item(ItemID).TrackData.CueTimes = CuePoint

    End Sub

#End Region

#Region "Search"

    Private Sub TlEdit2_Click(sender As Object, e As EventArgs) Handles tlEdit2.Click
        If Not Vars.currentUser.ACLExists("Main", "Track Edit", True) Then Exit Sub
        If dtSearch.SelectedRows.Count = 0 Then Exit Sub

        Dim tmpTrack As New TrackPlayer
        tmpTrack.LoadInfo(CInt(dtSearch.SelectedRows(0).Cells(4).Value.ToString), False, True)
        MyHost.ShowTrackDetails(tmpTrack, False, -1)

    End Sub

    Private Sub TlDelete2_Click(sender As Object, e As EventArgs) Handles tlDelete2.Click
        If Not Vars.currentUser.ACLExists("Main", "Track Delete", True) Then Exit Sub
        If dtSearch.SelectedRows.Count = 0 Then Exit Sub

        Dim ResultOK As MsgBoxResult = MsgBox(Lang.GetString(Var.PluginFileName, "DeleteFromDatabaseConfirmation", ""), MsgBoxStyle.OkCancel, Lang.GetString(Var.PluginFileName, "WarningTitle", ""))
        If ResultOK = MsgBoxResult.Ok Then
            Tracks.DeleteTrack(CInt(dtSearch.SelectedRows(0).Cells(4).Value.ToString))
            SearchResults(Utils.QueryFix(txSearch.Text), SearchResultsStart)
        End If

    End Sub

#End Region

    Private Sub SufflePlaylist()
        Dim r As New Random
        Dim MaxListId As Integer = xPlaylist.Count - 1
        For i As Integer = 0 To MaxListId
            Dim randomIndex As Integer = r.Next(i, MaxListId + 1)
            Dim temp As TrackPlayer = xPlaylist.Item(i)
            xPlaylist.Item(i) = xPlaylist.Item(randomIndex)
            xPlaylist.Item(randomIndex) = temp
        Next
        RefreshPlaylist()
    End Sub

    Private Sub FormMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        CuePlayer.Dispose()
        For Each Item As TrackPlayer In xPlaylist
            Item.Dispose()
        Next
    End Sub

    Private Sub PlayList_Scroll(sender As Object, e As ScrollEventArgs) Handles dtPlayList.Scroll
        If e.ScrollOrientation = ScrollOrientation.VerticalScroll Then LastRow = dtPlayList.FirstDisplayedScrollingRowIndex
    End Sub

    Private Sub SideBySideToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tsSidebySide.Click
        splitContainer1.Orientation = Orientation.Vertical
        splitContainer1.SplitterDistance = CInt(splitContainer1.Width / 2)

        Settings.Item(Var.PluginFileName, "PanelsOrientation", "") = "SideBySide"

        tsTopBottom.Checked = False
        tsSidebySide.Checked = True
    End Sub

    Private Sub TopBottomToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tsTopBottom.Click
        splitContainer1.Orientation = Orientation.Horizontal
        splitContainer1.SplitterDistance = CInt(splitContainer1.Height / 2)

        Settings.Item(Var.PluginFileName, "PanelsOrientation", "") = "TopBottom"

        tsTopBottom.Checked = True
        tsSidebySide.Checked = False
    End Sub

    Private Sub DtPlayList_MouseUp(sender As Object, e As MouseEventArgs) Handles dtPlayList.MouseUp
        MouseIsDown = False
    End Sub

    Private Class RotationData
        Public CategoryID, SubcategoryID, GenreID, SelectionType, Sweeper As Integer
        Public RepeatRules As Boolean

        Public Sub New(newCategoryID As Integer, newSubcategoryID As Integer, newGenreID As Integer, newSelectionType As Integer,
                       newSweeper As Integer, newRepeatRules As Boolean)
            CategoryID = newCategoryID
            SubcategoryID = newSubcategoryID
            GenreID = newGenreID
            SelectionType = newSelectionType
            Sweeper = newSweeper
            RepeatRules = newRepeatRules
        End Sub

        Public Overrides Function ToString() As String
            Return CStr(SubcategoryID)
        End Function
    End Class

    Private Sub GenerateFromRotationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GenerateFromRotationToolStripMenuItem.Click
        Dim FormPlaylistFromRotation As New FormPlaylistFromRotation(Me)
        FormPlaylistFromRotation.ShowDialog()
    End Sub

    Private Async Sub GeneratePlaylist(rotID As Integer, duration As Double, Position As Integer)
        IsGenerating = True
        Dim r As List(Of TrackPlayer) = New List(Of TrackPlayer)
        r = Await Task.Run(Function() ADJ.GeneratePlaylist(rotID, 0, duration))

        Select Case Position
            Case 0
                xPlaylist.InsertRange(0, r)
            Case 1
                xPlaylist.AddRange(r)
            Case Else
                xPlaylist = r
        End Select

        IsGenerating = False
        LbStatusPlaylist.Text = "Done."
        dtSearch.Enabled = True
        dtPlayList.Enabled = True
        RefreshPlaylist()
    End Sub

End Class
