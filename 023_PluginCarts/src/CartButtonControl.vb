' One cart slot as a user control: a single TrackPlayer on the carts sound card, a button that
' shows the loaded track, and a progress bar. Setting SweeperID replaces the player and loads a
' track. PlayCart toggles playback; PlayCart and StopCart also lower and restore the volume of the
' host's NowPlaying track. The player's Tick event drives the progress bar and the countdown text.
' Load, clear and recolor come from the context menu behind an ACL check, and load and clear are
' only raised as events for the owner to carry out.
Imports Plugin_Carts.Var

Partial Public Class CartButtonControl

    ''' <summary>
    ''' Carries the control's Tag, converted to an integer, as the cart's number.
    ''' </summary>
    Friend Event SweeperStarted(ByVal butID As Integer)
    ''' <summary>
    ''' From the menu this carries the track's PlayerID; from PlayCart it carries TrackData.ID,
    ''' which is then 0 or less.
    ''' </summary>
    Friend Event LoadSweeper(ByVal sender As Object, ByVal PlayerID As Integer)
    Friend Event ClearSweeper(ByVal sender As Object, ByVal PlayerID As Integer)
    ''' <summary>
    ''' Declared WithEvents so that NowPlayingTick stays wired each time SweeperID or ClearCart
    ''' assigns a new player.
    ''' </summary>
    Private WithEvents SweeperTrack As New garraVan.TrackPlayer
    ''' <summary>
    ''' Label set through CartText and restored by ClearCart.
    ''' </summary>
    Private DefText As String = ""
    Private ButtonColor As Color
    ''' <summary>
    ''' Set through FadeStop; StopCart uses it to choose between fading out and stopping at once.
    ''' </summary>
    Private WithFade As Boolean = False

    Public Sub New()
        InitializeComponent()
        ' Wired by hand rather than with a Handles clause, so each construction adds exactly one
        ' click handler.
        AddHandler butPlay.Click, AddressOf ButPlay_Click
    End Sub

    Private Sub CartButtonControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Menu captions come from the plugin's language file, with the designer text as fallback.
        crtMenuLoad.Text = garraVan.Lang.GetString(Var.PluginFileName, "crtMenuLoad", crtMenuLoad.Text)
        crtMenuClear.Text = garraVan.Lang.GetString(Var.PluginFileName, "crtMenuClear", crtMenuClear.Text)
        crtMenuColor.Text = garraVan.Lang.GetString(Var.PluginFileName, "crtMenuColor", crtMenuColor.Text)
    End Sub

    ''' <summary>
    ''' The getter reads the current player's ID, so an empty cart reads 0.
    ''' </summary>
    Public Property SweeperID() As Integer
        Get
            Return SweeperTrack.TrackData.ID
        End Get
        Set(ByVal value As Integer)
            ' The old player is disposed before the new one is made, so the control owns one
            ' player at a time.
            Me.SweeperTrack.Dispose()
            Me.SweeperTrack = New garraVan.TrackPlayer
            Me.SweeperTrack.TrackData.AutoStop = True
            Me.SweeperTrack.LoadInfo(value, True, False)
            Me.SweeperTrack.Create(garraVan.SoundCards.Carts, True, False)
            ' The button and bar change only when Create yields a nonzero PlayerID; otherwise the
            ' previous text stays.
            If SweeperTrack.TrackData.PlayerID <> 0 Then
                butPlay.Text = SweeperTrack.TrackData.Artist & Environment.NewLine & SweeperTrack.TrackData.Title & Environment.NewLine & garraVan.Utils.FixThisTimespan(SweeperTrack.TrackData.Duration, "MMSS") & " - " & garraVan.Utils.FixThisTimespan(SweeperTrack.TrackData.Remaining, "MMSS")
                butPlay.ToolTipText = butPlay.Text
                ' The bar works on the same scale as Duration, and NowPlayingTick writes Elapsed
                ' into it.
                pBar.Maximum = CInt(SweeperTrack.TrackData.Duration)
            End If
        End Set
    End Property

    Public ReadOnly Property Duration() As String
        Get
            Return SweeperTrack.DurationString
        End Get
    End Property

    Public ReadOnly Property Title() As String
        Get
            Return SweeperTrack.TrackData.Title
        End Get
    End Property

    Public ReadOnly Property Artist() As String
        Get
            Return SweeperTrack.TrackData.Artist
        End Get
    End Property

    ''' <summary>
    ''' ignoreEmpty defaults to True, so only the button click, which passes False, can ask the
    ''' owner to load an empty cart.
    ''' </summary>
    Public WriteOnly Property PlayCart(Optional ByVal ignoreEmpty As Boolean = True) As Boolean
        Set(ByVal value As Boolean)
            If value = True Then
                ' The player was made on the carts card by Create (SweeperID).
                If SweeperTrack IsNot Nothing Then
                    If Me.SweeperTrack.IsPlaying Then
                        StopCart = True
                    Else
                        ' Volume slot 0 is reset to full before each start.
                        SweeperTrack.ReduceVolume(0) = 1.0F
                        ' The event, host notice, ducking and history update happen only when Play
                        ' succeeds.
                        If SweeperTrack.Play(True, -1L) Then
                            If Me.Tag.ToString IsNot Nothing Then
                                RaiseEvent SweeperStarted(CInt(Me.Tag.ToString))
                                Var.MyHost.CartStarted = CInt(Me.Tag.ToString)
                            End If
                            If PluginClass.NowPlaying IsNot Nothing Then
                                ' Lowers the main track to the sweeper level (-1: vol_onsweeper / 10) for
                                ' the cart's duration. StopCart passes False to lift it.
                                PluginClass.NowPlaying.ReduceVolumeForSeconds(SweeperTrack.TrackData.Duration, True, -1)
                            End If
                            Var.MyHost.UpdateHistory(SweeperTrack.TrackData)
                        End If
                    End If
                    ' Runs after the play attempt, so an empty cart (ID 0, as left by ClearCart)
                    ' asks for a track only on a click.
                    If SweeperTrack.TrackData.ID <= 0 AndAlso Not ignoreEmpty Then
                        RaiseEvent LoadSweeper(Me, SweeperTrack.TrackData.ID)
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stops the cart, then lifts the main track back up whether or not the stop threw.
    ''' </summary>
    Public WriteOnly Property StopCart() As Boolean
        Set(ByVal value As Boolean)
            If value Then
                Try
                    If WithFade Then
                        ' StopDurationFade comes from the imported Var module and is scaled by
                        ' 1000 before it is passed.
                        Me.SweeperTrack.FadeOut(StopDurationFade * 1000) = True
                    Else
                        Me.SweeperTrack.StopPlayer()
                    End If
                Catch ex As Exception

                End Try
                If PluginClass.NowPlaying IsNot Nothing Then
                    PluginClass.NowPlaying.ReduceVolumeForSeconds(1000, False, -1)
                End If
            End If
        End Set
    End Property

    Private Sub ButPlay_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' A click toggles the cart; an empty cart asks for a track.
        PlayCart(False) = True
    End Sub

    Public WriteOnly Property CartText() As String
        Set(ByVal value As String)
            Me.DefText = value
            butPlay.Text = value
        End Set
    End Property

    ''' <summary>
    ''' The new player keeps ID 0, so SweeperID reads 0 afterwards and the color menu refuses this
    ''' cart.
    ''' </summary>
    Public WriteOnly Property ClearCart() As Boolean
        Set(ByVal value As Boolean)
            If value = True Then
                Me.SweeperTrack.FreePlayer()
                Me.SweeperTrack.Dispose()
                Me.SweeperTrack = New garraVan.TrackPlayer
                Me.SweeperTrack.TrackData.ID = 0
                butPlay.Text = Me.DefText
                garraVan.Vars.ColorScheme.SetControlStyle(butPlay, False)
            End If
        End Set
    End Property

    Public WriteOnly Property FadeStop() As Boolean
        Set(ByVal value As Boolean)
            Me.WithFade = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a two-tone gradient from one color; for example, red gives dark red to red at rest
    ''' and light red to red on hover.
    ''' </summary>
    Public Property UserSetColor() As Color
        Get
            Return ButtonColor
        End Get
        Set(ByVal value As Color)
            ButtonColor = value
            butPlay.BackColor1 = ControlPaint.Dark(value)
            butPlay.BackColor2 = value
            butPlay.HoverColor1 = ControlPaint.Light(value)
            butPlay.HoverColor2 = value
        End Set
    End Property

    Private Sub CrtMenuLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles crtMenuLoad.Click
        ' Without the permission nothing happens; the owner handles the actual load.
        If garraVan.Vars.currentUser.ACLExists("Plugin Carts", "Modify Plugin Options", True) = True Then
            RaiseEvent LoadSweeper(Me, Me.SweeperTrack.TrackData.PlayerID)
        End If
    End Sub

    Private Sub CrtMenuClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles crtMenuClear.Click
        If garraVan.Vars.currentUser.ACLExists("Plugin Carts", "Modify Plugin Options", True) Then
            RaiseEvent ClearSweeper(Me, Me.SweeperTrack.TrackData.PlayerID)
        End If
    End Sub

    Private Sub CrtMenuColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles crtMenuColor.Click
        ' An empty cart cannot be recolored.
        If SweeperID = 0 Then Exit Sub
        If garraVan.Vars.currentUser.ACLExists("Plugin Carts", "Modify Plugin Options", True) Then
            Using colPick As New ColorDialog
                If colPick.ShowDialog = DialogResult.OK Then
                    UserSetColor = colPick.Color
                End If
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Reapplies the current color scheme to the button, the bar and the control background.
    ''' </summary>
    Public Sub ReloadGUI()
        garraVan.Vars.ColorScheme.SetControlStyle(butPlay, False)
        pBar.BackColor1 = Color.FromArgb(garraVan.Vars.ColorScheme.MainColor)
        Me.BackColor = Color.FromArgb(garraVan.Vars.ColorScheme.MainColor)
    End Sub

    ''' <summary>
    ''' Returns early when there is no player; otherwise updates on each player tick.
    ''' </summary>
    Private Sub NowPlayingTick() Handles SweeperTrack.Tick
        If SweeperTrack.TrackData.PlayerID = 0 Then Exit Sub
        If SweeperTrack.IsPlaying Then
            Try
                ' Keeps the bar inside the range set at load; once Elapsed reaches Duration, the
                ' bar drops to 0.
                If SweeperTrack.TrackData.Duration > SweeperTrack.TrackData.Elapsed Then
                    pBar.Value = CInt(SweeperTrack.TrackData.Elapsed)
                    butPlay.Text = SweeperTrack.TrackData.Artist & Environment.NewLine & SweeperTrack.TrackData.Title & Environment.NewLine & garraVan.Utils.FixThisTimespan(SweeperTrack.TrackData.Duration, "MMSS") & " - " & garraVan.Utils.FixThisTimespan(SweeperTrack.TrackData.Remaining, "MMSS")
                Else
                    pBar.Value = 0
                End If
            Catch ex As Exception

            End Try
        Else
            ' The check on the bar makes this reset run only once after playback ends, not on
            ' every tick.
            If pBar.Value <> 0 Then
                pBar.Value = 0
                ' After a stop the time shows the full duration twice, in place of the remaining
                ' time.
                butPlay.Text = SweeperTrack.TrackData.Artist & Environment.NewLine & SweeperTrack.TrackData.Title & Environment.NewLine & garraVan.Utils.FixThisTimespan(SweeperTrack.TrackData.Duration, "MMSS") & " - " & garraVan.Utils.FixThisTimespan(SweeperTrack.TrackData.Duration, "MMSS")
            End If
        End If
    End Sub

End Class
