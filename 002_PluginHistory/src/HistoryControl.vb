' Shows recently played tracks in a grid, newest at the top and capped at Var.RowsDisplay rows,
' with an optional listener count read from a file on each timer tick. LoadPreviousSession fills
' the grid from the history table, and UpdateHistory then puts each new track at the top and trims
' the oldest rows. Pressing on a row stores its track ID and a small drag box around the pointer.
' Moving outside that box starts a drag carrying the ID, and a double click opens the track
' details.
Imports System.Collections.Specialized
Imports System.IO
Imports garraVan

Public Class HistoryControl

#Region "Variables"

    ''' <summary>
    ''' Highest listener count seen while the control exists, shown in parentheses after the current
    ''' count. It only ever grows.
    ''' </summary>
    Private maxListeners As Integer = 0
    Private MouseIsDown As Boolean = False
    Private selectedTrack As Integer = -1

    ''' <summary>
    ''' Set to -1 when the press was not on a row, such as the header or the empty area below the
    ''' rows.
    ''' </summary>
    Private rowIndexFromMouseDown As Integer = -1
    ''' <summary>
    ''' Rectangle.Empty means no drag is armed, so MouseMove will not start one.
    ''' </summary>
    Private dragBoxFromMouseDown As Rectangle
    ''' <summary>
    ''' Holds the track ID from cell 0 of the pressed row. It is set to Nothing after a drag and
    ''' rebuilt on the next press over a row.
    ''' </summary>
    Private DropList As New StringCollection

#End Region

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

#Region "Procedures"

    Friend Sub ReloadGUI()
        'setting colors for each controls
        garraVan.Vars.ColorScheme.SetControlStyle(dtHistory)
        Me.BackColor = Color.FromArgb(garraVan.Vars.ColorScheme.MainColor)


        lbListeners.BackColor = Color.FromArgb(garraVan.Vars.ColorScheme.MainColor)
        lbListeners.ForeColor = Color.FromArgb(garraVan.Vars.ColorScheme.ColorMainText)

        ' Follows the module setting. The ShowListeners property below also switches the timer and
        ' the label.
        Me.cListeners.Visible = Var.ShowListeners
    End Sub

    Private Sub HistoryControlLoad(sender As Object, e As EventArgs) Handles Me.Load
        LoadLanguage()
        ReloadGUI()
    End Sub

    Friend WriteOnly Property ReloadLanguage As Boolean
        Set(ShouldReload As Boolean)
            If ShouldReload Then
                LoadLanguage()
            End If
        End Set
    End Property

    Friend WriteOnly Property ShowListeners As Boolean
        Set(DoIt As Boolean)
            ' The timer only runs while listeners are shown. Timer1_Tick still checks
            ' Var.ShowListeners as well.
            Timer1.Enabled = DoIt
            lbListeners.Visible = DoIt
            cListeners.Visible = DoIt
        End Set
    End Property

    Private Sub LoadLanguage()
        cDatePlayed.HeaderText = Lang.GetString(Var.PluginFileName, "cDatePlayed", "")
        cArtist.HeaderText = Lang.GetString(Var.PluginFileName, "cArtist", "")
        cTitle.HeaderText = Lang.GetString(Var.PluginFileName, "cTitle", "")
        cDuration.HeaderText = Lang.GetString(Var.PluginFileName, "cDuration", "")

        ' Shows the count without the maximum, which Timer1_Tick appends on its next run.
        lbListeners.Text = Lang.GetString(Var.PluginFileName, "lbListeners", "") & Vars.ListenersNumber.ToString()
    End Sub

    Friend Sub ClearHistory()
        ' The grid is cleared only when the host reports a result above -1, so a failed TRUNCATE
        ' leaves the rows on screen.
        If Var.MyHost.MysqlInsert("TRUNCATE `history`;") > -1 Then
            dtHistory.Rows.Clear()
        End If
    End Sub

    Private Function GetFileContents(FullPath As String) As String

        Dim strContents As String = Nothing
        Dim objReader As StreamReader = Nothing
        Try
            objReader = New StreamReader(FullPath, True)
            strContents = objReader.ReadToEnd
            objReader.Close()
        Catch ex As Exception
            ' On any error the function returns Nothing after logging. IsNumeric(Nothing) is
            ' False, so the caller keeps the previous count.
            Utils.LogMe("Plugin History Error #002: " & ex.Message, True)
        Finally
            If objReader IsNot Nothing Then
                objReader.Dispose()
            End If
        End Try
        Return strContents
    End Function

    Friend Sub UpdateHistory(ByVal track As SongData)
        ' Column order is ID, time played now, artist, title, duration, player ID, "Y", listeners.
        ' LoadPreviousSession must build rows in the same order.
        dtHistory.Rows.Insert(0, New String() {track.ID.ToString, DateTime.Now.ToString(Vars.iCulture), track.Artist, track.Title, Utils.FixThisTimespan(track.Duration, "HHMMSS"), track.PlayerID.ToString, "Y", Vars.ListenersNumber.ToString})
        If (dtHistory.Rows.Count > Var.RowsDisplay) Then
            ' Removing from the end keeps the lower indices valid. With RowsDisplay 30 and 31
            ' rows, i runs only over 30, which drops the oldest row and leaves 30.
            For i = dtHistory.Rows.Count - 1 To Var.RowsDisplay Step -1
                dtHistory.Rows.RemoveAt(i)
            Next
        End If
    End Sub

    Friend Sub LoadPreviousSession()
        Dim ds As New System.Data.DataSet
        ' Fetches the newest rows first, up to the display limit.
        Dim strQuery As String = "SELECT trackID, date_played, artist, title, duration, listeners FROM history ORDER BY date_played DESC LIMIT " & Var.RowsDisplay & ";"
        ' The value returned by the query is used as the row count. Walking from the last (oldest)
        ' row to the first and inserting each at index 0 leaves the newest on top. A count of 0
        ' skips the loop, and the player ID column gets "0".
        For c As Integer = Var.MyHost.MysqlQuery(strQuery, ds) - 1 To 0 Step -1
            Me.dtHistory.Rows.Insert(0, New String() {ds.Tables(0).Rows(c)("trackID").ToString, CDate(ds.Tables(0).Rows(c)("date_played").ToString).ToString(Vars.iCulture), ds.Tables(0).Rows(c)("artist").ToString, ds.Tables(0).Rows(c)("title").ToString, Utils.FixThisTimespan(CDbl(ds.Tables(0).Rows(c)("duration").ToString), "HHMMSS"), "0", "Y", ds.Tables(0).Rows(c)("listeners").ToString})
        Next
        ds.Dispose()
        ds = Nothing
    End Sub

#End Region

#Region "Events"

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If Var.ShowListeners Then
            If (Not String.IsNullOrEmpty(Var.ListenersFile)) AndAlso System.IO.File.Exists(Var.ListenersFile) Then
                Try
                    Dim strListeners As String = GetFileContents(Var.ListenersFile)
                    ' Non-numeric file content leaves Vars.ListenersNumber unchanged.
                    If IsNumeric(strListeners) Then
                        Vars.ListenersNumber = CInt(strListeners)
                    End If
                Catch ex As Exception

                End Try
            End If

            If Vars.ListenersNumber > maxListeners Then
                maxListeners = Vars.ListenersNumber
            End If
            lbListeners.Text = Lang.GetString(Var.PluginFileName, "lbListeners", "") & Vars.ListenersNumber.ToString() & " (" & CStr(maxListeners) & ")"
        End If
    End Sub

    Private Sub DtHistory_DragOver(sender As Object, e As DragEventArgs) Handles dtHistory.DragOver
        ' Drags over the grid show no effect unless the button was pressed inside this grid.
        If MouseIsDown = False Then
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub DtHistory_MouseMove(sender As Object, e As MouseEventArgs) Handles dtHistory.MouseMove
        ' The bitwise And tests only the left-button flag, so other buttons held at the same time
        ' do not matter.
        If MouseIsDown AndAlso (e.Button And Windows.Forms.MouseButtons.Left) = Windows.Forms.MouseButtons.Left Then
            ' If the mouse moves outside the rectangle, start the drag.
            If dragBoxFromMouseDown <> Rectangle.Empty AndAlso Not dragBoxFromMouseDown.Contains(e.X, e.Y) Then
                ' Proceed with the drag and drop, passing in the list item.
                Dim dragDropObject As New DataObject
                dragDropObject.SetFileDropList(DropList)
                ' The "SEARCH" text travels with the track ID so the drop target can tell what
                ' kind of item this is.
                dragDropObject.SetText("SEARCH")
                ' DoDragDrop returns only once the drag ends, after which the list is released.
                dtHistory.DoDragDrop(dragDropObject, DragDropEffects.Copy)
                DropList = Nothing
            End If
        End If
    End Sub

    Private Sub DtHistory_MouseUp(sender As Object, e As MouseEventArgs) Handles dtHistory.MouseUp
        MouseIsDown = False
    End Sub

    Private Sub DtHistory_MouseDown(sender As Object, e As MouseEventArgs) Handles dtHistory.MouseDown
        MouseIsDown = True
        ' HitTest gives -1 off the rows, and selectedTrack keeps the last valid row.
        rowIndexFromMouseDown = dtHistory.HitTest(e.X, e.Y).RowIndex
        If (rowIndexFromMouseDown >= 0) Then
            selectedTrack = rowIndexFromMouseDown
        End If
        If (rowIndexFromMouseDown < dtHistory.Rows.Count AndAlso e.Button = Windows.Forms.MouseButtons.Left) Then
            ' Remember the point where the mouse down occurred. 
            ' The DragSize indicates the size that the mouse can move 
            ' before a drag event should be started.                
            If rowIndexFromMouseDown <> -1 Then
                ' The box is centred on the press point. For example, with a DragSize of 4x4 at
                ' (100,50), it spans from (98,48) with size 4x4.
                Dim dragSize As Size = SystemInformation.DragSize
                ' Create a rectangle using the DragSize, with the mouse position being
                ' at the center of the rectangle.

                dragBoxFromMouseDown = New Rectangle(New Point(e.X - CInt(dragSize.Width / 2),
                                                                CInt(e.Y - (dragSize.Height / 2))),
                                                      dragSize)
                ' Cell 0 holds the track ID, which is what a drop receives.
                DropList = New StringCollection From {Me.dtHistory.Rows(rowIndexFromMouseDown).Cells(0).Value.ToString}
            Else
                ' Reset the rectangle if the mouse is not over a row in the grid.
                dragBoxFromMouseDown = Rectangle.Empty
            End If
            ' On a double click, the ID in cell 0 of the first selected row is loaded as an
            ' Integer and shown in the host's details view.
            If e.Clicks = 2 AndAlso Me.dtHistory.SelectedRows.Count > 0 Then
                Dim NewTrack As New TrackPlayer
                NewTrack.LoadInfo(CInt(dtHistory.SelectedRows(0).Cells(0).Value.ToString), False, True)
                Var.MyHost.ShowTrackDetails(NewTrack, False, -1)
            End If
        End If
    End Sub

#End Region

End Class
