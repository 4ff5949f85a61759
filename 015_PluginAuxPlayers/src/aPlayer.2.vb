' Runs one auxiliary playback panel of the aPlayer class around a garraVan.TrackPlayer. The player
' is bound at construction to one of the Aux1–Aux5 sound cards and loaded either from a database
' track ID or from a file path. Loading can be triggered by buttons, menus, or drag-and-drop onto
' the panel and its labels. Both load routes clear the old player, build a new one on that card,
' reapply the stored volume, and size the progress bar from the track duration. After that, the
' player's Tick event keeps the bar and the elapsed and remaining labels current.
Imports garraVan
Imports garraVan.Tracks

Partial Public Class aPlayer

    ''' <summary>
    ''' Declared WithEvents so Timers receives Tick; assigning a new TrackPlayer here moves that
    ''' handler to the new instance.
    ''' </summary>
    Private WithEvents AuxPlayer As New garraVan.TrackPlayer
    ''' <summary>
    ''' Kept apart from the player so each freshly created player can be given the last volume set
    ''' (see the loads below).
    ''' </summary>
    Private plVolume As Single = 1.0F

    Public Sub New(ByVal plID As Integer, ByVal playerTitle As String)

        'Required by the Windows Form Designer
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        defaultTitle = playerTitle
        ' Maps plID 0–4 to Aux1–Aux5; any other value, such as 7 or -1, falls back to Aux1.
        Select Case plID
            Case 0
                AuxSoundCard = SoundCards.Aux1
            Case 1
                AuxSoundCard = SoundCards.Aux2
            Case 2
                AuxSoundCard = SoundCards.Aux3
            Case 3
                AuxSoundCard = SoundCards.Aux4
            Case 4
                AuxSoundCard = SoundCards.Aux5
            Case Else
                AuxSoundCard = SoundCards.Aux1
        End Select

        ' Colour of the single-segment bar; the loop-cue layout in LoadTrackID reuses it for
        ' segment 3.
        prBar.Segment1Color = Color.GreenYellow

    End Sub

    ''' <summary>
    ''' The value is stored first so that later loads can reapply it to the new player.
    ''' </summary>
    Friend WriteOnly Property SetVolume As Single
        Set(value As Single)
            plVolume = value
            AuxPlayer.SetTrackVolume = plVolume
        End Set
    End Property

    Friend WriteOnly Property SetTitle As String
        Set(value As String)
            lbTitle.Text = value
        End Set
    End Property

    Friend WriteOnly Property LoadTrackID As Integer
        Set(value As Integer)
            ' For an Integer, Nothing means 0, so ID 0 only clears the player and loads nothing.
            If value <> Nothing Then
                ClearPlayer()
                ' A new TrackPlayer per load, so Tick now comes from the track just loaded.
                AuxPlayer = Nothing
                AuxPlayer = New garraVan.TrackPlayer
                AuxPlayer.LoadInfo(value, True, True)
                ' Reset to one segment before the cue check, so loop markers from the previous
                ' track don't remain when the new one has none.
                prBar.SegmentCount = JCS.Components.NeroBar.NeroBarSegments.Single
                If AuxPlayer.Create(AuxSoundCard, True, False) Then
                    AuxPlayer.SetTrackVolume = plVolume
                    ' MaxValue changes only for a positive duration; otherwise the bar keeps its
                    ' earlier maximum.
                    If AuxPlayer.TrackData.Duration > 0 Then
                        prBar.MaxValue = AuxPlayer.TrackData.Duration
                    End If
                    ' The loop region is drawn only when both cues are positive and within the
                    ' bar. For example, with Duration 200, cueLoopIn 50 and cueLoopOut 120, the
                    ' bar is green up to 50, red from 50 to 120, and green from 120.
                    If AuxPlayer.TrackData.cueLoopIn > 0 AndAlso AuxPlayer.TrackData.cueLoopOut > 0 AndAlso
                        AuxPlayer.TrackData.cueLoopIn <= prBar.MaxValue AndAlso AuxPlayer.TrackData.cueLoopOut <= prBar.MaxValue Then
                        prBar.SegmentCount = JCS.Components.NeroBar.NeroBarSegments.Triple
                        prBar.Segment2Color = Color.Red
                        prBar.Segment3Color = Color.GreenYellow
                        prBar.Segment2StartThreshold = AuxPlayer.TrackData.cueLoopIn
                        prBar.Segment3StartThreshold = AuxPlayer.TrackData.cueLoopOut
                    End If
                    lbTitle.Text = AuxPlayer.TrackData.ToString
                    lbTotalTime.Text = AuxPlayer.DurationString
                End If
            Else
                ClearPlayer()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Unlike LoadTrackID, this does no zero check, loads as TrackTypes.Track, and never lays out
    ''' loop segments.
    ''' </summary>
    Friend WriteOnly Property LoadTrackPath As String
        Set(value As String)
            ClearPlayer()
            AuxPlayer = New garraVan.TrackPlayer
            AuxPlayer.LoadInfo(value, TrackTypes.Track, True)
            If AuxPlayer.Create(AuxSoundCard, True, False) Then
                AuxPlayer.SetTrackVolume = plVolume
                If AuxPlayer.TrackData.Duration > 0 Then
                    prBar.MaxValue = AuxPlayer.TrackData.Duration
                End If
                lbTitle.Text = AuxPlayer.TrackData.ToString
                lbTotalTime.Text = AuxPlayer.DurationString
            End If
        End Set
    End Property

    ''' <summary>
    ''' True starts playback; False stops it and puts the bar and both time labels back to zero.
    ''' </summary>
    Friend WriteOnly Property PlayAux As Boolean
        Set(value As Boolean)
            If value Then
                AuxPlayer.Play(True, -1L)
            Else
                AuxPlayer.StopPlayer()
                prBar.Value = 0
                lbElapsedTime.Text = Utils.FixThisTimespan(0, "HHMMSS")
                lbRemainingTime.Text = Utils.FixThisTimespan(0, "HHMMSS")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Acts only when the current player has a nonzero PlayerID. It then disposes the player and
    ''' resets the loop button, the title (to the constructor's default), the time labels and the
    ''' bar.
    ''' </summary>
    Private Sub ClearPlayer()
        If AuxPlayer.TrackData.PlayerID <> Nothing Then
            AuxPlayer.Dispose()
            butLoop.Selected = False
            lbTitle.Text = defaultTitle
            lbTotalTime.Text = "00:00:00"
            lbElapsedTime.Text = "00:00:00"
            lbRemainingTime.Text = "00:00:00"
            prBar.SegmentCount = JCS.Components.NeroBar.NeroBarSegments.Single
            prBar.Value = 0
        End If
    End Sub

    Private Sub ButStopClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butStop.Click
        PlayAux = False
    End Sub

    Private Sub ButPlayClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butPlay.Click
        PlayAux = True
    End Sub

    ''' <summary>
    ''' Seeks by where the bar was double-clicked, scaled over the cueStart–cueNext span. For
    ''' example, on a 400-wide bar, a click at X 100 with cueStart 10 and cueNext 210 gives W = 0.25
    ''' × 200 = 50, so the position becomes 60.
    ''' </summary>
    Private Sub PrBarMouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles prBar.MouseDoubleClick
        If AuxPlayer.TrackData.TrackType <> TrackTypes.Radio Then
            Dim W As Double = 0.0
            Dim Value As Double = e.Location.X
            W = (Value / (prBar.Width)) * (AuxPlayer.TrackData.cueNext - AuxPlayer.TrackData.cueStart)
            ' The seek happens only while playing and while BASS reports no volume slide on the
            ' channel, so a fade in progress is not interrupted.
            If AuxPlayer.IsPlaying And Not Un4seen.Bass.Bass.BASS_ChannelIsSliding(AuxPlayer.TrackData.PlayerID, Un4seen.Bass.BASSAttribute.BASS_ATTRIB_VOL) Then
                AuxPlayer.setPosition(W + AuxPlayer.TrackData.cueStart)
            End If
            W = Nothing
            Value = Nothing
        End If
    End Sub

    ''' <summary>
    ''' A left click raises LoadThisTrack with 0 so the host can supply a track; a right click opens
    ''' a file dialog filtered to Vars.PlayFormats.
    ''' </summary>
    Private Sub ButAddClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles butADD.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            RaiseEvent LoadThisTrack(Me, 0)
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            With OpenFileDialog1
                .Filter = "All Supported Files|" & Vars.PlayFormats & "|All Files (*.*)|*.*"
            End With

            If OpenFileDialog1.ShowDialog = DialogResult.OK Then
                LoadTrackPath = OpenFileDialog1.FileName
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the button's selected state onto the player; the guard skips this when no player
    ''' exists.
    ''' </summary>
    Private Sub ButLoopClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butLoop.Click
        If AuxPlayer IsNot Nothing Then
            AuxPlayer.LoopPlayer = butLoop.Selected
        End If
    End Sub

    ''' <summary>
    ''' The loop state is read from the button, and setting it updates the player and the button
    ''' together so they stay in step.
    ''' </summary>
    Friend Property ToogleAuxPlayer As Boolean
        Get
            Return butLoop.Selected
        End Get
        Set(value As Boolean)
            AuxPlayer.LoopPlayer = value
            butLoop.Selected = value
        End Set
    End Property

    ''' <summary>
    ''' For non-radio tracks, the bar is only advanced while Elapsed is below Duration, so it stops
    ''' at the end. When stopped, the bar shows zero and the remaining label shows the full
    ''' duration.
    ''' </summary>
    Private Sub Timers() Handles AuxPlayer.Tick
        If AuxPlayer.TrackData.TrackType <> TrackTypes.Radio Then
            If AuxPlayer.IsPlaying Then
                If AuxPlayer.TrackData.Duration > AuxPlayer.TrackData.Elapsed Then
                    prBar.Value = AuxPlayer.TrackData.Elapsed
                End If
                lbElapsedTime.Text = AuxPlayer.ElapsedString
                lbRemainingTime.Text = AuxPlayer.RemainingString
            Else
                prBar.Value = 0
                lbElapsedTime.Text = Utils.FixThisTimespan(0, "HHMMSS")
                lbRemainingTime.Text = Utils.FixThisTimespan(AuxPlayer.TrackData.Duration, "HHMMSS")
            End If
        Else
            ' Radio streams get no bar; while playing, Position is bumped by one per tick, and the
            ' title is re-read from TrackData on every tick.
            If AuxPlayer.IsPlaying Then
                AuxPlayer.TrackData.Position += 1
                lbElapsedTime.Text = AuxPlayer.ElapsedString
                lbRemainingTime.Text = AuxPlayer.RemainingString
                lbTitle.Text = AuxPlayer.TrackData.ToString
            Else
                lbTitle.Text = AuxPlayer.TrackData.ToString
                lbElapsedTime.Text = Utils.FixThisTimespan(0, "HHMMSS")
                lbRemainingTime.Text = Utils.FixThisTimespan(0, "HHMMSS")
            End If
        End If
    End Sub

    ''' <summary>
    ''' The panel and the four labels share the same DragOver logic: any drag carrying FileDrop data
    ''' is accepted.
    ''' </summary>
    Private Sub panel1_DragOver(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles panel1.DragOver
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        End If
    End Sub

    Private Sub lbTitle_DragOver(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles lbTitle.DragOver
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        End If
    End Sub

    Private Sub lbElapsedTime_DragOver(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles lbElapsedTime.DragOver
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        End If
    End Sub

    Private Sub lbRemainingTime_DragOver(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles lbRemainingTime.DragOver
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        End If
    End Sub

    Private Sub lbTime_DragOver(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles lbTotalTime.DragOver
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        End If
    End Sub


    ''' <summary>
    ''' If the drag also carries the UnicodeText "SEARCH", the first FileDrop entry is taken as a
    ''' track ID and is loaded only if numeric. Otherwise the first dropped path is loaded and any
    ''' further files are ignored.
    ''' </summary>
    Private Sub lbTitle_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles lbTitle.DragDrop
        Dim strFiles() As String = DirectCast(e.Data.GetData(DataFormats.FileDrop, True), String())

        If e.Data.GetDataPresent(DataFormats.UnicodeText) Then
            If e.Data.GetData(DataFormats.UnicodeText, True).ToString = "SEARCH" Then
                If Not String.IsNullOrEmpty(strFiles(0)) AndAlso IsNumeric(strFiles(0)) Then
                    LoadTrackID = CInt(strFiles(0))
                End If
            End If
        Else
            If strFiles.Length > 0 Then
                LoadTrackPath = strFiles(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same drop handling as the title label, for the total-time label.
    ''' </summary>
    Private Sub lbTime_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles lbTotalTime.DragDrop
        Dim strFiles() As String = DirectCast(e.Data.GetData(DataFormats.FileDrop, True), String())

        If e.Data.GetDataPresent(DataFormats.UnicodeText) Then
            If e.Data.GetData(DataFormats.UnicodeText, True).ToString = "SEARCH" Then
                If Not String.IsNullOrEmpty(strFiles(0)) AndAlso IsNumeric(strFiles(0)) Then
                    LoadTrackID = CInt(strFiles(0))
                End If
            End If
        Else
            If strFiles.Length > 0 Then
                LoadTrackPath = strFiles(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same drop handling, for the elapsed-time label.
    ''' </summary>
    Private Sub lbElapsedTime_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles lbElapsedTime.DragDrop
        Dim strFiles() As String = DirectCast(e.Data.GetData(DataFormats.FileDrop, True), String())

        If e.Data.GetDataPresent(DataFormats.UnicodeText) Then
            If e.Data.GetData(DataFormats.UnicodeText, True).ToString = "SEARCH" Then
                If Not String.IsNullOrEmpty(strFiles(0)) AndAlso IsNumeric(strFiles(0)) Then
                    LoadTrackID = CInt(strFiles(0))
                End If
            End If
        Else
            If strFiles.Length > 0 Then
                LoadTrackPath = strFiles(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same drop handling, for the remaining-time label.
    ''' </summary>
    Private Sub lbRemainingTime_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles lbRemainingTime.DragDrop
        Dim strFiles() As String = DirectCast(e.Data.GetData(DataFormats.FileDrop, True), String())

        If e.Data.GetDataPresent(DataFormats.UnicodeText) Then
            If e.Data.GetData(DataFormats.UnicodeText, True).ToString = "SEARCH" Then
                If Not String.IsNullOrEmpty(strFiles(0)) AndAlso IsNumeric(strFiles(0)) Then
                    LoadTrackID = CInt(strFiles(0))
                End If
            End If
        Else
            If strFiles.Length > 0 Then
                LoadTrackPath = strFiles(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same drop handling, for the panel background.
    ''' </summary>
    Private Sub panel1_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles panel1.DragDrop
        Dim strFiles() As String = DirectCast(e.Data.GetData(DataFormats.FileDrop, True), String())

        If e.Data.GetDataPresent(DataFormats.UnicodeText) Then
            If e.Data.GetData(DataFormats.UnicodeText, True).ToString = "SEARCH" Then
                If Not String.IsNullOrEmpty(strFiles(0)) AndAlso IsNumeric(strFiles(0)) Then
                    LoadTrackID = CInt(strFiles(0))
                End If
            End If
        Else
            If strFiles.Length > 0 Then
                LoadTrackPath = strFiles(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Menu equivalent of a left click on the add button.
    ''' </summary>
    Private Sub menOpenDBFile_Click(sender As Object, e As EventArgs) Handles menOpenDBFile.Click
        RaiseEvent LoadThisTrack(Me, 0)
    End Sub

    ''' <summary>
    ''' Menu equivalent of a right click on the add button.
    ''' </summary>
    Private Sub menuOpenFile_Click(sender As Object, e As EventArgs) Handles menuOpenFile.Click
        With OpenFileDialog1
            .Filter = "All Supported Files|" & Vars.PlayFormats & "|All Files (*.*)|*.*"
        End With

        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            LoadTrackPath = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Goes through ClearPlayer, so nothing happens when no player is loaded.
    ''' </summary>
    Private Sub menuClearPlayer_Click(sender As Object, e As EventArgs) Handles menuClearPlayer.Click
        ClearPlayer()
    End Sub
End Class
