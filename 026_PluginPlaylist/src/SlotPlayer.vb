Imports garraVan
Imports garraVan.Evritec.Forms.Controls

''' <summary>
''' One strip per playlist slot. Every event it raises passes the SlotPlayer itself as sender, so
''' one handler can serve all slots and tell them apart by sender.
''' </summary>
Public Class SlotPlayer
    ''' <summary>
    ''' Button: Slot Number
    ''' </summary>
    ''' <param name="value"></param>
    Public WriteOnly Property SlotNumber() As String
        Set(value As String)
            ' The play button doubles as the slot number display. It shows "-" until a number is
            ' set.
            butPlay.Text = value
        End Set
    End Property


    ''' <summary>
    ''' Output Audio Device Number
    ''' </summary>
    ''' <param name="name"></param>
    ''' <value></value>
    ''' <returns></returns>
    Public WriteOnly Property OutputNumber(Optional ByVal name As String = "Output Device") As Integer
        Set(value As Integer)
            butSoundCardNumber.Text = value.ToString
            butSoundCardNumber.AccessibleName = value.ToString
            butSoundCardNumber.AccessibleDescription = "Output Device Number"
            ' The tooltip changes only when a name other than the default is passed; otherwise the
            ' previous tooltip stays. For example, setting OutputNumber("Studio B") to 2 shows "2"
            ' with the tooltip "Studio B".
            If name <> "Output Device" Then butSoundCardNumber.ToolTipText = name
        End Set
    End Property

    ''' <summary>
    ''' Label: Artist
    ''' </summary>
    ''' <param name="value"></param>
    Public WriteOnly Property Artist() As String
        Set(value As String)
            lbArtist.Text = value
            lbArtist.AccessibleName = value
            lbArtist.AccessibleDescription = "Artist"
        End Set
    End Property


    ''' <summary>
    ''' Label: Title
    ''' </summary>
    ''' <param name="value"></param>
    Public WriteOnly Property Title() As String
        Set(value As String)
            lbTitle.Text = value
            lbTitle.AccessibleName = value
            lbTitle.AccessibleDescription = "Title"
        End Set
    End Property

    ''' <summary>
    ''' Label: Sub_Category
    ''' </summary>
    ''' <param name="value"></param>
    Public WriteOnly Property Subcategory() As String
        Set(value As String)
            lbSubcategory.Text = value
            lbSubcategory.AccessibleName = value
            lbSubcategory.AccessibleDescription = "Subcategory"
        End Set
    End Property


    ''' <summary>
    ''' Label: VoiceTrackName
    ''' </summary>
    ''' <param name="value"></param>
    Public WriteOnly Property VoiceTrackName() As String
        Set(value As String)
            lbVoiceTrack.Text = value
            lbVoiceTrack.AccessibleName = value
            lbVoiceTrack.AccessibleDescription = "Voicetrack"
        End Set
    End Property

    ''' <summary>
    ''' Label: Intro
    ''' </summary>
    ''' <param name="value"></param>
    Public WriteOnly Property Intro() As String
        Set(value As String)
            lbIntro.Text = value
            ' The value must not be Nothing. The label text is set first, but calling ToString on
            ' Nothing throws, so AccessibleName and AccessibleDescription would not be updated.
            ' The same applies to Duration, ETA and SweeperName.
            lbIntro.AccessibleName = value.ToString
            lbIntro.AccessibleDescription = "Intro"
        End Set
    End Property

    ''' <summary>
    ''' Label: Duration
    ''' </summary>
    ''' <param name="value"></param>
    Public WriteOnly Property Duration() As String
        Set(value As String)
            lbDuration.Text = value
            lbDuration.AccessibleName = value.ToString
            lbDuration.AccessibleDescription = "Duration"
        End Set
    End Property

    ''' <summary>
    ''' Label: ETA
    ''' </summary>
    ''' <param name="value"></param>
    Public WriteOnly Property ETA() As String
        Set(value As String)
            lbEta.Text = value
            lbEta.AccessibleName = value.ToString
            lbEta.AccessibleDescription = "ETA"
        End Set
    End Property

    ''' <summary>
    ''' Background color of SlotPlayer
    ''' </summary>
    ''' <param name="value"></param>
    Public WriteOnly Property SlotBackColor() As Color
        Set(value As Color)
            backPanel.BackColour1 = value
            ' The gradient runs vertically from the chosen colour down to a darker shade of it.
            backPanel.BackColour2 = ControlPaint.Dark(value)
        End Set
    End Property

    ''' <summary>
    ''' Flag state that track is assigned to SlotPlayer
    ''' </summary>
    ''' <param name="value"></param>
    Public WriteOnly Property Assigned() As Boolean
        Set(value As Boolean)

            ' Visibility follows monitorAudioSlots every time Assigned is set, whether the value
            ' is True or False. A change to that setting shows up only on the next assignment.
            butSoundCardNumber.Visible = monitorAudioSlots

            ' Intro, duration, ETA and subcategory labels are left enabled either way.
            ' Double-clicking intro, duration or ETA still raises EditTrack_Click on an empty
            ' slot.
            If value = True Then
                butPlay.Enabled = True
                butCue.Enabled = True
                butRemove.Enabled = True
                lbSweeper.Enabled = True
                lbVoiceTrack.Enabled = True
                lbArtist.Enabled = True
                lbTitle.Enabled = True
                butDetails.Enabled = True
                butSoundCardNumber.Enabled = True
            Else
                butPlay.Enabled = False
                butCue.Enabled = False
                butRemove.Enabled = False
                lbVoiceTrack.Enabled = False
                lbSweeper.Enabled = False
                lbArtist.Enabled = False
                lbTitle.Enabled = False
                butDetails.Enabled = False
                butSoundCardNumber.Enabled = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' Label: SweeperName
    ''' </summary>
    ''' <param name="value"></param>
    Public WriteOnly Property SweeperName() As String
        Set(value As String)
            lbSweeper.Text = value
            lbSweeper.AccessibleName = value.ToString
            lbSweeper.AccessibleDescription = "Sweeper"
        End Set
    End Property
    ''' <summary>
    ''' Reload GUI Settings
    ''' </summary>
    Public Sub ReloadGui()

        ColorScheme.SetControlStyle(butPlay, True)

        ' The scheme holds packed 32-bit ARGB integers, so the alpha byte counts. &HFFFFFFFF is
        ' opaque white, while a value with alpha 0 makes the text invisible.
        lbArtist.ForeColor = Color.FromArgb(ColorScheme.Labels.ArtistColor)
        lbTitle.ForeColor = Color.FromArgb(ColorScheme.Labels.TitleColor)
        lbSweeper.ForeColor = Color.FromArgb(ColorScheme.Labels.SweeperColor)
        lbVoiceTrack.ForeColor = Color.FromArgb(ColorScheme.Labels.VoiceTrackColor)
        lbIntro.ForeColor = Color.FromArgb(ColorScheme.Labels.Intro_CounterColor)
        lbDuration.ForeColor = Color.FromArgb(ColorScheme.Labels.Duration_CounterColor)
        ' The subcategory label takes the scheme's album colour.
        lbSubcategory.ForeColor = Color.FromArgb(ColorScheme.Labels.AlbumColor)

        ColorScheme.SetControlStyle(butCue, False)
        ColorScheme.SetControlStyle(butDetails, False)
        ColorScheme.SetControlStyle(butRemove, False)
        ColorScheme.SetControlStyle(butSoundCardNumber, False)
    End Sub

    ''' <summary>
    ''' Play Clicked
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Public Event ButPlay_Click(sender As Object, e As EventArgs)


    ''' <summary>
    ''' Cue Clicked
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Public Event ButCue_Click(sender As Object, e As EventArgs)

    ''' <summary>
    ''' Information Clicked
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Public Event ButInfo_Click(sender As Object, e As EventArgs)

    ''' <summary>
    ''' Details Clicked
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Public Event ButDetails_Click(sender As Object, e As EventArgs)

    ''' <summary>
    ''' Edit by user Clicked
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Public Event EditTrack_Click(sender As Object, e As EventArgs)

    ''' <summary>
    ''' Remove Clicked
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Public Event ButRemove_Click(sender As Object, e As EventArgs)

    ''' <summary>
    ''' Change Sweeper Fired
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Public Event ButChangeSweeper_Click(sender As Object, e As EventArgs)

    ''' <summary>
    ''' Change Voicetrack Fired
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Public Event ButChangeVoicetrack_Click(sender As Object, e As EventArgs)


    ''' <summary>
    ''' Mouse Scroll event
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Public Event MouseWheelItem(sender As Object, e As MouseEventArgs)


    ''' <summary>
    ''' Mouse Down event
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Public Event SlotMouseDown(sender As Object, e As MouseEventArgs)

    ''' <summary>
    ''' Play Clicked
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub ButPlayClick(sender As Object, e As EventArgs) Handles butPlay.Click
        ' Me replaces the inner button as sender so handlers receive the slot.
        RaiseEvent ButPlay_Click(Me, e)
    End Sub

    ''' <summary>
    ''' Remove Clicked
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub ButRemoveClick(sender As Object, e As EventArgs) Handles butRemove.Click
        RaiseEvent ButRemove_Click(Me, e)
    End Sub

    ''' <summary>
    ''' Back Panel click
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub BackPanelMouseDown(sender As Object, e As MouseEventArgs) Handles backPanel.MouseDown

        RaiseEvent SlotMouseDown(Me, e)

    End Sub

    ''' <summary>
    ''' Manage Artist Label click
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub LbArtistMouseDown(sender As Object, e As MouseEventArgs) Handles lbArtist.MouseDown

        ' Clicks is 2 only on the second press of a double-click. The first press has already
        ' raised SlotMouseDown, so a double-click raises SlotMouseDown followed by ButInfo_Click.
        If e.Clicks = 2 Then
            RaiseEvent ButInfo_Click(Me, e)
        Else
            RaiseEvent SlotMouseDown(Me, e)
        End If

    End Sub

    ''' <summary>
    ''' Manage Title Label click
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub LbTitleMouseDown(sender As Object, e As MouseEventArgs) Handles lbTitle.MouseDown

        If e.Clicks = 2 Then
            RaiseEvent ButInfo_Click(Me, e)
        Else
            RaiseEvent SlotMouseDown(Me, e)
        End If

    End Sub

    ''' <summary>
    ''' Manage Voicetrack Label click
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub LbVoiceTrackMouseDown(sender As Object, e As MouseEventArgs) Handles lbVoiceTrack.MouseDown
        ' As with artist and title, the first press of a double-click raises SlotMouseDown before
        ' the change event.
        If e.Clicks = 2 Then
            RaiseEvent ButChangeVoicetrack_Click(Me, e)
        Else
            RaiseEvent SlotMouseDown(Me, e)
        End If
    End Sub
    ''' <summary>
    ''' Manage Slot # Label click
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub LbSlotNoMouseDown(sender As Object, e As MouseEventArgs)
        RaiseEvent SlotMouseDown(Me, e)
    End Sub

    ''' <summary>
    ''' Manage Sweeper Label click
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub LbSweeperMouseDown(sender As Object, e As MouseEventArgs) Handles lbSweeper.MouseDown
        If e.Clicks = 2 Then
            RaiseEvent ButChangeSweeper_Click(Me, e)
        Else
            RaiseEvent SlotMouseDown(Me, e)
        End If
    End Sub

    ''' <summary>
    ''' Intro, duration and ETA use the DoubleClick event rather than the click count, so a single
    ''' click on them raises nothing.
    ''' </summary>
    Private Sub LbDuration_DoubleClick(sender As Object, e As EventArgs) Handles lbDuration.DoubleClick
        RaiseEvent EditTrack_Click(Me, e)
    End Sub

    Private Sub LbIntro_DoubleClick(sender As Object, e As EventArgs) Handles lbIntro.DoubleClick
        RaiseEvent EditTrack_Click(Me, e)
    End Sub

    Private Sub LbEta_DoubleClick(sender As Object, e As EventArgs) Handles lbEta.DoubleClick
        RaiseEvent EditTrack_Click(Me, e)
    End Sub

    Private Sub ButCueClick(sender As Object, e As EventArgs) Handles butCue.Click
        RaiseEvent ButCue_Click(Me, e)
    End Sub

    Private Sub ButDetailsClick(sender As Object, e As EventArgs) Handles butDetails.Click
        RaiseEvent ButDetails_Click(Me, e)
    End Sub

    Private Sub SlotPlayer_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' GetNextControl with forward set to True walks the tab order and descends into
        ' containers. The children of backPanel are visited even though the panel itself is not in
        ' the type list.
        Dim ctr As Control = GetNextControl(Me, True)
        Try
            'Caption and Tooltip
            Do Until ctr Is Nothing
                If TypeOf ctr Is Button Or TypeOf ctr Is Label Or TypeOf ctr Is TextBox Or TypeOf ctr Is CheckBox Or TypeOf ctr Is PictureBox Or TypeOf ctr Is HoverGradientButton Or TypeOf ctr Is GradientLabel Then
                    ' The translation key is the control's Name. An empty lookup keeps the
                    ' designer caption rather than blanking it.
                    If garraVan.Lang.GetString(Var.PluginFileName, ctr.Name, "").Length > 0 Then ctr.Text = garraVan.Lang.GetString(Var.PluginFileName, ctr.Name, "")
                    'ToolTips
                    If Not String.IsNullOrEmpty(garraVan.Lang.GetString(Var.PluginFileName, ctr.Name & "_tip", "")) Then ToolTip1.SetToolTip(ctr, garraVan.Lang.GetString(Var.PluginFileName, ctr.Name & "_tip", ""))
                End If
                ctr = GetNextControl(ctr, True)
            Loop
        Catch ex As Exception
            ' An exception ends the walk, so controls later in tab order keep their designer
            ' captions and tooltips.
            garraVan.Utils.LogMe("#ERROR002 " & ex.Message, True)
        Finally
            ctr = Nothing
        End Try

    End Sub

#Region "Filter: MouseWheel"
    ''' <summary>
    ''' Manage mouse wheel event
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub BackPanelMouseWheel(sender As Object, e As MouseEventArgs) Handles backPanel.MouseWheel

        ' Only wheel events that reach backPanel are relayed, again with the slot as sender.
        RaiseEvent MouseWheelItem(Me, e)

    End Sub
#End Region
End Class
