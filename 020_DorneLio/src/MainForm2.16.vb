Imports System.ComponentModel
Imports Un4seen.Bass
Imports Un4seen.Bass.AddOn.Mix
Imports Un4seen.Bass.AddOn.Fx
Imports Un4seen.Bass.Misc
Imports Un4seen.BassWasapi
Imports VU_MeterLibrary
Imports garraVan

Partial Public Class MainForm2
    Inherits Form

    ''' <summary>
    ''' Runs the shutdown only while IsLoaded is False; when it is True the handler does nothing and
    ''' the close goes ahead with nothing saved or freed. Otherwise the order is: confirm, save the
    ''' queue, stop recording, release the encoder, notify plugins, store the layout, dispose UI
    ''' resources, free the audio devices and the BASS libraries, then log.
    ''' </summary>
    Private Sub HandleFormClosing(sender As Object, e As FormClosingEventArgs)
        If IsLoaded = False Then
            ' Only an Ok result continues. Cancel, or any other result, goes to the branch that
            ' keeps the window open.
            If ShowMessageBox(GetLocalizedString("<unreadable>", "<unreadable>", ""), MsgBoxStyle.OkCancel, GetLocalizedString("<unreadable>", "<unreadable>", "")) = MsgBoxResult.Ok Then
                ' In passive mode the play queue is not written to the database, but every later
                ' step still runs.
                If Not Vars.IsPassiveMode Then
                    SavePlaylist()
                End If
                ' Called with both flags False, and before the encoder is released, so recording
                ' ends while the encoder still exists.
                StartRecording(False, False)
            Else
                ' Returns at once, so nothing has been saved or freed and the form stays usable.
                SetCancel(e, True)
                Exit Sub
            End If
            If Not _encoder Is Nothing Then
                ' Any exception from disposal is swallowed so shutdown continues. The Finally
                ' clears the field whether or not disposal succeeded.
                Try
                    DisposeEncoder(_encoder)
                Catch ex As Exception
                Finally
                    _encoder = Nothing
                End Try
            End If
            ' Each plugin is told in list order. A Nothing Plugins list would throw a
            ' NullReferenceException here and stop the rest of the shutdown.
            For Each plugin In Plugins
                NotifyPluginClosing(plugin)
            Next
            ' A width under 800 or a height under 600 is not stored, so the previously saved value
            ' is kept. For example, closing at 640 wide leaves the last stored width unchanged.
            If GetControlWidth(Me) >= 800 Then
                Settings.Item("MainWindow", "Width", "") = GetControlWidth(Me).ToString
            End If
            If Height >= 600 Then
                Settings.Item("MainWindow", "Height", "") = Height.ToString
            End If
            ' Negative positions are clamped so the window reopens on screen; a Top of -12 is
            ' saved as "0". Left is handled the same way below.
            If Top < 0 Then
                Settings.Item("MainWindow", "Top", "") = "0"
            Else
                Settings.Item("MainWindow", "Top", "") = Top.ToString
            End If
            If Left < 0 Then
                Settings.Item("MainWindow", "Left", "") = "0"
            Else
                Settings.Item("MainWindow", "Left", "") = Left.ToString
            End If
            ' Tab names are joined, each followed by a semicolon, so tabs A and B give "A;B;". A
            ' zone with no tabs skips the write and keeps its previous list. Zone2, Zone3 and
            ' Zone4 map to the TopSelector, BottomSelector and RightSide keys.
            If Zone2Panel.TabPages.Count > 0 Then
                Dim openwindows As String = ""
                For Each tp As MdiTabControl.TabPage In Zone2Panel.TabPages
                    openwindows = openwindows & tp.Name & ";"
                Next
                Settings.Item("Interface", "TopSelectorWindows", "") = openwindows
            End If
            If Zone3Panel.TabPages.Count > 0 Then
                Dim openwindows As String = ""
                For Each tp As MdiTabControl.TabPage In Zone3Panel.TabPages
                    openwindows = openwindows & tp.Name & ";"
                Next
                Settings.Item("Interface", "BottomSelectorWindows", "") = openwindows
            End If
            If Zone4Panel.TabPages.Count > 0 Then
                Dim openwindows As String = ""
                For Each tp As MdiTabControl.TabPage In Zone4Panel.TabPages
                    openwindows = openwindows & tp.Name & ";"
                Next
                Settings.Item("Interface", "RightSideWindows", "") = openwindows
            End If
            ' Errors from disposing the player are ignored so the tray icon, timer and audio
            ' cleanup still happen.
            Try
                NowPlayingPlayer.Dispose()
            Catch ex As Exception
            End Try
            ' The icon is hidden before Dispose so it leaves the notification area straight away.
            TrayNotifyIcon.Visible = False
            TrayNotifyIcon.Dispose()
            ' The timer is stopped and disposed only if it is running; a stopped timer is left as
            ' it is.
            If EventTimer.Enabled = True Then
                EventTimer.Stop()
                EventTimer.Dispose()
            End If
            ' Disposing the shown image releases its bitmap resources; the PictureBox itself is
            ' not disposed here.
            If Not AlbumArtPictureBox.Image Is Nothing Then
                AlbumArtPictureBox.Image.Dispose()
            End If
            ' Each card is selected by its itemno and freed only if selection succeeds, so cards
            ' that cannot be selected are skipped without error.
            For Each sound_card_item In Vars.sound_cards.SoundCardsList
                If BassWasapi.BASS_WASAPI_SetDevice(sound_card_item.itemno) = True Then
                    BassWasapi.BASS_WASAPI_Free()
                End If
            Next
            ' The callback reference is cleared only after every WASAPI device has been freed.
            WasapiCallback = Nothing
            ' The FX and mixer add-ons are unloaded before the core BASS library. BASS_Free
            ' releases the core's resources before FreeMe unloads it.
            BassFx.FreeMe()
            BassMix.FreeMe()
            Bass.BASS_Free()
            Bass.FreeMe()
            Utils.LogMe("Aplicación cerrada", False)
        End If
    End Sub

    ''' <summary>
    ''' Uses one client for every statement. Two fixed statements run first, then one insert per
    ''' queue entry. Each insert is built by appending text pieces to sql, and each piece comes from
    ''' a helper called with fixed text or a converted track value.
    ''' </summary>
    Private Sub SavePlaylist()
        Dim connection As MysqlClass = CreateMysqlClient()
        Dim sql As String
        sql = JoinThreeTexts("<unreadable>", FixQueryText("<unreadable>"), "<unreadable>")
        InsertSqlRecord(connection, sql)
        sql = "<unreadable>"
        InsertSqlRecord(connection, sql)
        ' Positions start at 0 and follow queue order; t is written as the final value of each
        ' row. With an empty queue only the two fixed statements run.
        For t As Integer = 0 To Vars.Playlist.Count - 1
            sql = "<unreadable>"
            ' Playlist events write fixed filler pieces for the cue, fade, sweeper and voice-track
            ' parts. They keep only the song id, the SwFirst flag and the position.
            If GetTrackType(Vars.Playlist(t).TrackData) <> Tracks.TrackTypes.PlaylistEvent Then
                sql = ConcatText(sql, "<unreadable>")
                sql = JoinFourTexts(sql, "<unreadable>", ToStringValue(GetSongId(Vars.Playlist(t).TrackData)), "<unreadable>")
                ' Cue and fade values are doubles converted to text with ConvertDoubleToString
                ' before they are joined in.
                sql = JoinFourTexts(sql, "<unreadable>", ConvertDoubleToString(GetCueStart(Vars.Playlist(t).TrackData)), "<unreadable>")
                sql = JoinFourTexts(sql, "<unreadable>", ConvertDoubleToString(GetCueNext(Vars.Playlist(t).TrackData)), "<unreadable>")
                sql = JoinFourTexts(sql, "<unreadable>", ConvertDoubleToString(GetCueEnd(Vars.Playlist(t).TrackData)), "<unreadable>")
                sql = JoinFourTexts(sql, "<unreadable>", ConvertDoubleToString(GetFadeIn(Vars.Playlist(t).TrackData)), "<unreadable>")
                sql = JoinFourTexts(sql, "<unreadable>", ConvertDoubleToString(GetFadeOut(Vars.Playlist(t).TrackData)), "<unreadable>")
                ' An Sw id above 0 writes the id and its play value; 0 or a negative id writes two
                ' fixed pieces instead.
                If GetSwId(Vars.Playlist(t).TrackData) > 0 Then
                    sql = JoinFourTexts(sql, "<unreadable>", ToStringValue(GetSwId(Vars.Playlist(t).TrackData)), "<unreadable>")
                    sql = JoinFourTexts(sql, "<unreadable>", ConvertDoubleToString(GetSwPlay(Vars.Playlist(t).TrackData)), "<unreadable>")
                Else
                    sql = ConcatText(sql, "<unreadable>")
                    sql = ConcatText(sql, "<unreadable>")
                End If
                ' Only a Vt id of exactly 0 writes the fixed pieces, so any other value, negative
                ' included, writes the id and its play value.
                If GetVtId(Vars.Playlist(t).TrackData) = 0 Then
                    sql = ConcatText(sql, "<unreadable>")
                    sql = ConcatText(sql, "<unreadable>")
                Else
                    sql = JoinFourTexts(sql, "<unreadable>", ToStringValue(GetVtId(Vars.Playlist(t).TrackData)), "<unreadable>")
                    sql = JoinFourTexts(sql, "<unreadable>", ConvertDoubleToString(GetVtPlay(Vars.Playlist(t).TrackData)), "<unreadable>")
                End If
                sql = JoinFourTexts(sql, "<unreadable>", ConvertBoolToString(GetSwFirst(Vars.Playlist(t).TrackData)), "<unreadable>")
                sql = JoinFourTexts(sql, "<unreadable>", ToStringValue(t), "<unreadable>")
            Else
                sql = ConcatText(sql, "<unreadable>")
                sql = ConcatText(sql, "<unreadable>")
                sql = ConcatText(sql, "<unreadable>")
                sql = ConcatText(sql, "<unreadable>")
                sql = ConcatText(sql, "<unreadable>")
                sql = ConcatText(sql, "<unreadable>")
                sql = ConcatText(sql, "<unreadable>")
                sql = JoinFourTexts(sql, "<unreadable>", ToStringValue(GetSongId(Vars.Playlist(t).TrackData)), "<unreadable>")
                sql = ConcatText(sql, "<unreadable>")
                sql = ConcatText(sql, "<unreadable>")
                sql = ConcatText(sql, "<unreadable>")
                sql = JoinFourTexts(sql, "<unreadable>", ConvertBoolToString(GetSwFirst(Vars.Playlist(t).TrackData)), "<unreadable>")
                ' This branch passes ";" as the closing piece, where the track branch passes other
                ' text.
                sql = JoinFourTexts(sql, "<unreadable>", ToStringValue(t), ";")
            End If
            ' Each entry is sent as soon as it is built, so an error partway leaves the rows
            ' written so far.
            InsertSqlRecord(connection, sql)
        Next
    End Sub

    ''' <summary>
    ''' Empty body, so attaching it to an event has no effect.
    ''' </summary>
    Private Sub HandleNoOp(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    ''' <summary>
    ''' The whole body is a call to StartPlayback.
    ''' </summary>
    Private Sub ResetLayout()
        StartPlayback()
    End Sub

    ''' <summary>
    ''' The value argument is ignored; the body only calls ReleasePlayer.
    ''' </summary>
    Private Sub UpdateSelection(ByVal value As Integer)
        ReleasePlayer()
    End Sub

    ''' <summary>
    ''' Passing Nothing throws a NullReferenceException.
    ''' </summary>
    Friend Shared Sub DisposeItem(ByVal item As IDisposable)
        item.Dispose()
    End Sub

    ''' <summary>
    ''' This and the other Create functions each return a new, unconfigured instance.
    ''' </summary>
    Friend Shared Function CreateContainer() As Container
        Return New Container()
    End Function

    ''' <summary>
    ''' Resolves a runtime type handle to its Type, such as the one CreateResourceManager takes.
    ''' </summary>
    Friend Shared Function ResolveType(ByVal handle As RuntimeTypeHandle) As Type
        Return Type.GetTypeFromHandle(handle)
    End Function

    ''' <summary>
    ''' The manager reads resources stored for the given type.
    ''' </summary>
    Friend Shared Function CreateResourceManager(ByVal resourceType As Type) As ComponentResourceManager
        Return New ComponentResourceManager(resourceType)
    End Function

    Friend Shared Function CreateVuMeter() As VuMeter
        Return New VuMeter()
    End Function

    Friend Shared Function CreateDataGrid() As DataGrid
        Return New DataGrid()
    End Function

    Friend Shared Function CreateComboBox() As ComboBox
        Return New ComboBox()
    End Function

    Friend Shared Function CreateLabel() As Label
        Return New Label()
    End Function

    Friend Shared Function CreateNeroBar() As JCS.Components.NeroBar
        Return New JCS.Components.NeroBar()
    End Function

    ''' <summary>
    ''' Built with a container, the icon is added to it and is disposed when the container is
    ''' disposed. The same holds for the menu strip, timer and tooltip below.
    ''' </summary>
    Friend Shared Function CreateNotifyIcon(ByVal container As IContainer) As NotifyIcon
        Return New NotifyIcon(container)
    End Function

    Friend Shared Function CreateContextMenuStrip(ByVal container As IContainer) As ContextMenuStrip
        Return New ContextMenuStrip(container)
    End Function

    Friend Shared Function CreateToolStripMenuItem() As ToolStripMenuItem
        Return New ToolStripMenuItem()
    End Function

    Friend Shared Function CreateToolStripSeparator() As ToolStripSeparator
        Return New ToolStripSeparator()
    End Function

    Friend Shared Function CreatePanel() As Panel
        Return New Panel()
    End Function

    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread.
    ''' </summary>
    Friend Shared Function CreateTimer(ByVal container As IContainer) As System.Windows.Forms.Timer
        Return New System.Windows.Forms.Timer(container)
    End Function

    Friend Shared Function CreateSplitContainer() As SplitContainer
        Return New SplitContainer()
    End Function

    ''' <summary>
    ''' Same library as the TabPage type that HandleFormClosing walks to save open panels.
    ''' </summary>
    Friend Shared Function CreateTabControl() As MdiTabControl.TabControl
        Return New MdiTabControl.TabControl()
    End Function

    Friend Shared Function CreateTableLayoutPanel() As TableLayoutPanel
        Return New TableLayoutPanel()
    End Function

    Friend Shared Function CreatePictureBox() As PictureBox
        Return New PictureBox()
    End Function

    Friend Shared Function CreateToolTip(ByVal container As IContainer) As ToolTip
        Return New ToolTip(container)
    End Function

    Friend Shared Function CreateHoverGradientButton() As garraVan.Evritec.Forms.Controls.HoverGradientButton
        Return New garraVan.Evritec.Forms.Controls.HoverGradientButton()
    End Function

    Friend Shared Function CreateGradientPanel() As garraVan.Evritec.Forms.Controls.GradientPanel
        Return New garraVan.Evritec.Forms.Controls.GradientPanel()
    End Function

    ''' <summary>
    ''' BeginInit defers a component's initialization until its matching EndInit.
    ''' </summary>
    Friend Shared Sub BeginInitialize(ByVal item As ISupportInitialize)
        item.BeginInit()
    End Sub

    ''' <summary>
    ''' Has the same effect as SuspendLayoutForControl below.
    ''' </summary>
    Friend Shared Sub SuspendControlLayout(ByVal control As Control)
        control.SuspendLayout()
    End Sub

    ''' <summary>
    ''' Returns the first panel of the split; GetPanel2 returns the second.
    ''' </summary>
    Friend Shared Function GetPanel1(ByVal container As SplitContainer) As SplitterPanel
        Return container.Panel1
    End Function

    Friend Shared Function GetPanel2(ByVal container As SplitContainer) As SplitterPanel
        Return container.Panel2
    End Function

    Friend Shared Sub SuspendLayoutForControl(ByVal control As Control)
        control.SuspendLayout()
    End Sub

    ''' <summary>
    ''' This and the setters below each assign one VuMeter property.
    ''' </summary>
    Friend Shared Sub SetAnalogMeter(ByVal meter As VuMeter, ByVal value As Boolean)
        meter.AnalogMeter = value
    End Sub

    Friend Shared Sub SetBackColor(ByVal control As Control, ByVal value As Color)
        control.BackColor = value
    End Sub

    Friend Shared Sub SetDialBackground(ByVal meter As VuMeter, ByVal value As Color)
        meter.DialBackground = value
    End Sub

    Friend Shared Sub SetDialTextNegative(ByVal meter As VuMeter, ByVal value As Color)
        meter.DialTextNegative = value
    End Sub

    Friend Shared Sub SetDialTextPositive(ByVal meter As VuMeter, ByVal value As Color)
        meter.DialTextPositive = value
    End Sub

    Friend Shared Sub SetDialTextZero(ByVal meter As VuMeter, ByVal value As Color)
        meter.DialTextZero = value
    End Sub

    Friend Shared Sub SetLed1ColorOff(ByVal meter As VuMeter, ByVal value As Color)
        meter.Led1ColorOff = value
    End Sub

    Friend Shared Sub SetLed1ColorOn(ByVal meter As VuMeter, ByVal value As Color)
        meter.Led1ColorOn = value
    End Sub

    ''' <summary>
    ''' The three LED groups each take a count and an on and off colour through matching setters.
    ''' </summary>
    Friend Shared Sub SetLed1Count(ByVal meter As VuMeter, ByVal value As Integer)
        meter.Led1Count = value
    End Sub

    Friend Shared Sub SetLed2ColorOff(ByVal meter As VuMeter, ByVal value As Color)
        meter.Led2ColorOff = value
    End Sub

    Friend Shared Sub SetLed2ColorOn(ByVal meter As VuMeter, ByVal value As Color)
        meter.Led2ColorOn = value
    End Sub

    Friend Shared Sub SetLed2Count(ByVal meter As VuMeter, ByVal value As Integer)
        meter.Led2Count = value
    End Sub

    Friend Shared Sub SetLed3ColorOff(ByVal meter As VuMeter, ByVal value As Color)
        meter.Led3ColorOff = value
    End Sub

    Friend Shared Sub SetLed3ColorOn(ByVal meter As VuMeter, ByVal value As Color)
        meter.Led3ColorOn = value
    End Sub

    Friend Shared Sub SetLed3Count(ByVal meter As VuMeter, ByVal value As Integer)
        meter.Led3Count = value
    End Sub

    ''' <summary>
    ''' Removing a handler that is not attached has no effect. Adding the same handler twice makes
    ''' it run twice.
    ''' </summary>
    Friend Shared Sub RemoveDoubleClickHandler(ByVal control As Control, ByVal handler As EventHandler)
        RemoveHandler control.DoubleClick, handler
    End Sub

    Friend Shared Sub AddDoubleClickHandler(ByVal control As Control, ByVal handler As EventHandler)
        AddHandler control.DoubleClick, handler
    End Sub

    Friend Shared Sub RemoveSplitterMovedHandler(ByVal container As SplitContainer, ByVal handler As SplitterEventHandler)
        RemoveHandler container.SplitterMoved, handler
    End Sub

    Friend Shared Sub RemoveMouseDownHandler(ByVal control As Control, ByVal handler As MouseEventHandler)
        RemoveHandler control.MouseDown, handler
    End Sub

    Friend Shared Sub AddSplitterMovedHandler(ByVal container As SplitContainer, ByVal handler As SplitterEventHandler)
        AddHandler container.SplitterMoved, handler
    End Sub

    Friend Shared Sub AddMouseDownHandler(ByVal control As Control, ByVal handler As MouseEventHandler)
        AddHandler control.MouseDown, handler
    End Sub

    Friend Shared Sub RemoveClickHandler(ByVal control As Control, ByVal handler As EventHandler)
        RemoveHandler control.Click, handler
    End Sub

    Friend Shared Sub AddClickHandler(ByVal control As Control, ByVal handler As EventHandler)
        AddHandler control.Click, handler
    End Sub

    ''' <summary>
    ''' Timer is not a Control, so Tick handlers have their own add and remove pair.
    ''' </summary>
    Friend Shared Sub RemoveTickHandler(ByVal timer As System.Windows.Forms.Timer, ByVal handler As EventHandler)
        RemoveHandler timer.Tick, handler
    End Sub

    Friend Shared Sub AddTickHandler(ByVal timer As System.Windows.Forms.Timer, ByVal handler As EventHandler)
        AddHandler timer.Tick, handler
    End Sub

    ''' <summary>
    ''' ToolStripItem does not derive from Control, so its Click needs separate helpers.
    ''' </summary>
    Friend Shared Sub RemoveToolStripClickHandler(ByVal item As ToolStripItem, ByVal handler As EventHandler)
        RemoveHandler item.Click, handler
    End Sub

    Friend Shared Sub AddToolStripClickHandler(ByVal item As ToolStripItem, ByVal handler As EventHandler)
        AddHandler item.Click, handler
    End Sub

    ''' <summary>
    ''' Unlike the other pairs, this one offers removal only.
    ''' </summary>
    Friend Shared Sub RemoveMouseDoubleClickHandler(ByVal control As Control, ByVal handler As MouseEventHandler)
        RemoveHandler control.MouseDoubleClick, handler
    End Sub

End Class
