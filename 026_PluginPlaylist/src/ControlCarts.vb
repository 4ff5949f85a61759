Imports garraVan
Imports garraVan.Evritec.Forms.Controls

''' <summary>
''' The slots view (Style 0). Var.SlotsTotal SlotPlayers in SlotPlayer2Container's panel show the
''' host's MainPlaylist from item FirstSlot on (the mouse wheel moves it), with the buttons of
''' ControlList in the bottom row. It takes the members ClassPlugin calls on ControlList, and each
''' slot's events do what ControlList's rows do.
''' </summary>
Public Class ControlCarts
    Inherits SlotPlayer2Container

    Private ReadOnly Slots As New List(Of SlotPlayer)
    Private FirstSlot As Integer = 0
    Private editType As Integer = -1
    Private WithEvents butAutoDJ As HoverGradientButton
    Private WithEvents butAssist As HoverGradientButton
    Private WithEvents butInput As HoverGradientButton
    Private WithEvents butClear As HoverGradientButton
    Private WithEvents butShuffle As HoverGradientButton
    Private WithEvents butLoadPlayList As HoverGradientButton
    Private WithEvents butSavePlayList As HoverGradientButton
    Private WithEvents butFull As HoverGradientButton
    Private WithEvents timer1 As New Timer With {.Interval = 1000, .Enabled = True}

    Public Sub New()
        ' One button per column of the bottom row.
        butAutoDJ = AddButton(0, "butAutoDJ", "MANUAL", True)
        butAssist = AddButton(1, "butAssist", "AUTOMATED", True)
        butInput = AddButton(2, "butInput", "INPUT", True)
        butClear = AddButton(3, "butClear", "CLEAR", False)
        butShuffle = AddButton(4, "butShuffle", "SHUFFLE", False)
        butLoadPlayList = AddButton(5, "butLoadPlayList", "OPEN", False)
        butSavePlayList = AddButton(6, "butSavePlayList", "SAVE", False)
        butFull = AddButton(7, "butFull", ">", False)
        ' Docked to the top in reverse, so slot 1 is the top one.
        For i As Integer = Var.SlotsTotal - 1 To 0 Step -1
            Dim slot As New SlotPlayer With {.Name = "slot" & (i + 1), .Dock = DockStyle.Top, .Tag = i}
            AddHandler slot.ButPlay_Click, Sub(s, e) Var.MyHost.PlayPlaylistTrack(SlotTrack(s), True)
            AddHandler slot.ButRemove_Click, AddressOf SlotRemove
            AddHandler slot.ButInfo_Click, Sub(s, e) Call New FormInfo(Var.MyHost.MainPlaylist(SlotTrack(s)).TrackData).Show()
            AddHandler slot.ButDetails_Click, Sub(s, e) Var.MyHost.ShowTrackDetails(Var.MyHost.MainPlaylist(SlotTrack(s)), True, -1)
            AddHandler slot.EditTrack_Click, AddressOf SlotEdit
            AddHandler slot.ButChangeSweeper_Click, Sub(s, e) ChangeOverlay(s, 1)
            AddHandler slot.ButChangeVoicetrack_Click, Sub(s, e) ChangeOverlay(s, 2)
            AddHandler slot.MouseWheelItem, AddressOf SlotWheel
            pnlMain.Controls.Add(slot)
            Slots.Insert(0, slot)
        Next
    End Sub

    Private Function AddButton(column As Integer, name As String, caption As String, toggle As Boolean) As HoverGradientButton
        Dim b As New HoverGradientButton With {.Name = name, .Text = caption, .Dock = DockStyle.Fill, .Margin = New Padding(0), .Cursor = Cursors.Hand}
        If toggle Then b.ButtonType = HoverGradientButton.HoverButtonType.Toggle
        tblMain.Controls.Add(b, column, 1)
        Return b
    End Function

    ''' <summary>
    ''' The playlist index a slot shows, or -1 for an empty slot.
    ''' </summary>
    Private Function SlotTrack(slot As Object) As Integer
        Dim i As Integer = FirstSlot + CInt(CType(slot, SlotPlayer).Tag)
        If i < Var.MyHost.MainPlaylist.Count Then Return i
        Return -1
    End Function

    Private Sub LoadLanguage()
        butClear.Text = Lang.GetString(Var.PluginFileName, "butClear", butClear.Text)
        butInput.Text = Lang.GetString(Var.PluginFileName, "butInput", butInput.Text)
    End Sub

    Friend WriteOnly Property ReloadPlaylist As Boolean
        Set(value As Boolean)
            If value Then RebuildPlaylist()
        End Set
    End Property

    Friend WriteOnly Property ReloadLanguage As Boolean
        Set(value As Boolean)
            If value Then LoadLanguage()
        End Set
    End Property

    Friend WriteOnly Property ReloadGUI As Boolean
        Set(value As Boolean)
            If value Then LoadColorScheme()
        End Set
    End Property

    ''' <summary>
    ''' Mirrors the value onto the button, as ControlList does; the host is written only when it
    ''' differs.
    ''' </summary>
    Friend WriteOnly Property AutoDJState As Boolean
        Set(value As Boolean)
            butAutoDJ.Selected = value
            If Var.MyHost.MainAutoDJ <> value Then Var.MyHost.MainAutoDJ = value
            butAutoDJ.Text = If(value, Lang.GetString(Var.PluginFileName, "butAutoDJ", "AUTODJ"), Lang.GetString(Var.PluginFileName, "butAutoDJ2", "MANUAL"))
        End Set
    End Property

    ''' <summary>
    ''' The button is shown selected when assisted mode is off, as in ControlList.
    ''' </summary>
    Friend WriteOnly Property AssistedState As Boolean
        Set(value As Boolean)
            Var.MyHost.MainAssisted = value
            butAssist.Selected = Not Var.MyHost.MainAssisted
            butAssist.Text = If(Var.MyHost.MainAssisted, Lang.GetString(Var.PluginFileName, "butAssist", "ASSISTED"), Lang.GetString(Var.PluginFileName, "butAssist2", "AUTOMATED"))
        End Set
    End Property

    Friend WriteOnly Property InputState As Boolean
        Set(value As Boolean)
            butInput.Selected = value
            If Var.MyHost.UnmuteInput <> value Then Var.MyHost.UnmuteInput = value
        End Set
    End Property

    Private Sub LoadColorScheme()
        BackColor = Color.FromArgb(Vars.ColorScheme.MainColor)
        ForeColor = Color.FromArgb(Vars.ColorScheme.ColorMainText)
        For Each b As HoverGradientButton In {butAutoDJ, butAssist, butInput, butClear, butShuffle, butLoadPlayList, butSavePlayList, butFull}
            Vars.ColorScheme.SetControlStyle(b, False)
        Next
        For Each s As SlotPlayer In Slots
            s.ReloadGui()
        Next
        RebuildPlaylist()
    End Sub

    Private Sub ControlCartsLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadLanguage()
        LoadColorScheme()
    End Sub

    ''' <summary>
    ''' Fills each slot from its playlist item, in the item's type colour; slots past the end are
    ''' emptied and disabled.
    ''' </summary>
    Private Sub RebuildPlaylist()
        If FirstSlot > Math.Max(0, Var.MyHost.MainPlaylist.Count - 1) Then FirstSlot = Math.Max(0, Var.MyHost.MainPlaylist.Count - 1)
        For Each s As SlotPlayer In Slots
            Dim i As Integer = SlotTrack(s)
            If i >= 0 Then
                Dim t As SongData = Var.MyHost.MainPlaylist(i).TrackData
                s.SlotNumber = (i + 1).ToString
                s.Artist = t.Artist
                s.Title = t.Title
                s.Subcategory = t.Album
                s.SweeperName = If(t.swName, "")
                s.VoiceTrackName = If(t.vtName, "")
                s.Intro = Utils.FixThisTimespan(t.cueIntro, "MMSS")
                s.Duration = Utils.FixThisTimespan(t.Duration, "MMSS")
                s.SlotBackColor = Color.FromArgb(Var.MyHost.GetTypeColor(t.TrackType))
                s.Assigned = True
            Else
                s.SlotNumber = "-"
                s.Artist = "" : s.Title = "" : s.Subcategory = "" : s.SweeperName = "" : s.VoiceTrackName = ""
                s.Intro = "" : s.Duration = "" : s.ETA = ""
                s.SlotBackColor = Color.FromArgb(Vars.ColorScheme.MainColor)
                s.Assigned = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Answer of the tracks window opened by ChangeOverlay: editType 1 sets the sweeper, 2 the
    ''' voice track, and a tID of 0 clears it (as ControlList.SetTrack).
    ''' </summary>
    Friend Sub SetTrack(tID As Integer, Trigger As Long, Position As Integer)
        If Position < 0 Or Position > Var.MyHost.MainPlaylist.Count - 1 Then Return
        Dim t As SongData = Var.MyHost.MainPlaylist(Position).TrackData
        If tID = 0 Then
            If editType = 1 Then t.swID = 0 : t.swName = Nothing : t.vtPlay = 0
            If editType = 2 Then t.vtID = 0 : t.vtName = Nothing : t.vtPlay = 0
        Else
            If editType = 1 Then Tracks.GetSweeper(t, tID, Trigger)
            If editType = 2 Then Tracks.GetVoiceTrack(t, tID, Trigger)
        End If
        RebuildPlaylist()
        editType = -1
    End Sub

    ''' <summary>
    ''' Sweeper (1) or voice track (2) of a music item: the host's tracks window answers through
    ''' AddTrack2Plugin, then SetTrack.
    ''' </summary>
    Private Sub ChangeOverlay(slot As Object, kind As Integer)
        Dim r As Integer = SlotTrack(slot)
        If r < 0 OrElse Var.MyHost.MainPlaylist(r).TrackData.TrackType <> Tracks.TrackTypes.Music Then Return
        editType = kind
        Var.MyHost.ShowTracksWindow(Var.PluginName, kind + 1, Var.MyHost.MainPlaylist(r).TrackData.cueIntro, r)
    End Sub

    Private Sub SlotEdit(sender As Object, e As EventArgs)
        Dim r As Integer = SlotTrack(sender)
        If r >= 0 Then Var.MyHost.ShowTrackEditor(Var.MyHost.MainPlaylist(r), "Playlist", -1)
    End Sub

    Private Sub SlotRemove(sender As Object, e As EventArgs)
        Dim r As Integer = SlotTrack(sender)
        If r >= 0 AndAlso MsgBox(Lang.GetString(Var.PluginFileName, "DeleteConfirmation", ""), MsgBoxStyle.OkCancel,
                                 Lang.GetString(Var.PluginFileName, "ConfirmationTitle", "")) = MsgBoxResult.Ok Then
            Var.MyHost.DeleteFromPlaylist(r)
        End If
    End Sub

    ''' <summary>
    ''' The wheel moves the first shown item by one per notch.
    ''' </summary>
    Private Sub SlotWheel(sender As Object, e As MouseEventArgs)
        FirstSlot = Math.Max(0, FirstSlot - Math.Sign(e.Delta))
        RebuildPlaylist()
    End Sub

    ' The timer is not in a components container, so it goes with the control here.
    Private Sub ControlCartsDisposed(sender As Object, e As EventArgs) Handles Me.Disposed
        timer1.Dispose()
    End Sub

    ''' <summary>
    ''' ETA of each shown item: now plus the time left of the playing track and of the items before
    ''' it.
    ''' </summary>
    Private Sub Timer1Tick(sender As Object, e As EventArgs) Handles timer1.Tick
        If Var.MyHost Is Nothing OrElse Var.MyHost.QueueCount <= 0 Then Return
        Dim timeToPlay As Double = Var.MyHost.RemainingTime
        For i As Integer = 0 To Math.Min(FirstSlot + Slots.Count, Var.MyHost.MainPlaylist.Count) - 1
            If i >= FirstSlot Then Slots(i - FirstSlot).ETA = Now.AddSeconds(Math.Round(timeToPlay, 0)).ToString("HH:mm:ss")
            timeToPlay += Var.MyHost.MainPlaylist(i).TrackData.Duration
        Next
    End Sub

    Private Sub ButAutoDJClick(sender As Object, e As EventArgs) Handles butAutoDJ.Click
        AutoDJState = butAutoDJ.Selected
    End Sub

    Private Sub ButAssistClick(sender As Object, e As EventArgs) Handles butAssist.Click
        AssistedState = Not Var.MyHost.MainAssisted
    End Sub

    Private Sub ButInputClick(sender As Object, e As EventArgs) Handles butInput.Click
        InputState = butInput.Selected
    End Sub

    Private Sub ButClearClick(sender As Object, e As EventArgs) Handles butClear.Click
        If Var.MyHost.MainPlaylist.Count > 0 AndAlso MsgBox(Lang.GetString(Var.PluginFileName, "ClearConfirmation", ""), MsgBoxStyle.OkCancel,
                                                             Lang.GetString(Var.PluginFileName, "ConfirmationTitle", "")) = MsgBoxResult.Ok Then
            Var.MyHost.ClearPlaylist = True
        End If
    End Sub

    Private Sub ButShuffleClick(sender As Object, e As EventArgs) Handles butShuffle.Click
        If MsgBox("Do you really want to shuffle the existing playlist?", MsgBoxStyle.OkCancel, "Warning!") = MsgBoxResult.Ok Then
            If Playlist.ShufflePlaylist(Var.MyHost.MainPlaylist) Then ReloadPlaylist = True
        End If
    End Sub

    Private Sub ButLoadPlayListClick(sender As Object, e As EventArgs) Handles butLoadPlayList.Click
        Call New FormOpen().Show()
    End Sub

    Private Sub ButSavePlayListClick(sender As Object, e As EventArgs) Handles butSavePlayList.Click
        If Var.MyHost.MainPlaylist.Count > 0 Then Call New FormSave().Show()
    End Sub

    Private Sub ButFullClick(sender As Object, e As EventArgs) Handles butFull.Click
        Var.MyHost.Playlist2FullScreen = Not Var.MyHost.Playlist2FullScreen
        butFull.Text = If(Var.MyHost.Playlist2FullScreen, "<", ">")
    End Sub

End Class
