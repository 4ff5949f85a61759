' Shuts down the main form and provides one-line Shared helpers for building its controls and
' wiring their events. When an exit is confirmed, the close handler saves the playlist to a
' database unless passive mode is on, and releases the encoder and plugins. It then saves window
' geometry and tab layout to settings, disposes UI resources, and frees the WASAPI devices and the
' BASS libraries, in that order. The playlist export goes through one database client: two inserts
' come first, then one insert per playlist entry. Each remaining Shared member wraps a single
' constructor, property assignment, or AddHandler/RemoveHandler call.
Imports Un4seen.Bass
Imports Un4seen.BassWasapi
Imports Un4seen.Bass.Misc
Imports Un4seen.Bass.AddOn.Fx
Imports Un4seen.Bass.AddOn.Mix

Partial Public Class MainForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The prompt and all cleanup run only when IsStarted is False. When IsStarted is True the
    ''' method returns without touching e, so the close goes ahead with nothing saved or released.
    ''' If the user answers anything but OK, SetCancel is called on e with True, and the method
    ''' returns before any state is written or freed.
    ''' </summary>
    Private Sub HandleFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)

        If Not IsStarted Then
            If ShowMessageBox(GetLocalizedString("", "Exit DorneLio?", ""), MsgBoxStyle.OkCancel, GetLocalizedString("", "Exit", "")) <> MsgBoxResult.Ok Then
                SetCancel(e, True)
                Return
            End If

            ' The playlist is written only outside passive mode, and always before the encoder and
            ' audio libraries are released.
            If Not garraVan.Vars.IsPassiveMode Then
                ExportPlaylist2()
            End If

            StartEncoder(False, False)

            ' Encoder is cleared in Finally, so it ends up Nothing even when DisposeEncoder
            ' throws. That exception is swallowed.
            If Encoder IsNot Nothing Then
                Try
                    DisposeEncoder(Encoder)
                Catch ex As Exception

                Finally
                    Encoder = Nothing
                End Try
            End If

            ' Plugins are closed one at a time in collection order. An exception from ClosePlugin
            ' is not caught here and would stop the rest of the shutdown.
            For Each plugin As garraVan.IPlugin In Plugins
                ClosePlugin(plugin)
            Next

            ' The width is saved only when it is at least 800, so a narrower window keeps the
            ' width stored earlier. The height below follows the same rule with a threshold of
            ' 600.
            If GetControlWidth(Me) >= 800 Then
                garraVan.Settings.Item("", "form_alvano_width", "") = GetControlWidth(Me).ToString
            End If

            ' The height is stored under the key form_alvano_size, so any code reading it must
            ' use that same key.
            If Me.Height >= 600 Then
                garraVan.Settings.Item("", "form_alvano_size", "") = Me.Height.ToString
            End If

            ' Negative positions are clamped to 0 before saving: Top = -8 stores "0", while Top =
            ' 120 stores "120". Left uses the same rule.
            If Me.Top >= 0 Then
                garraVan.Settings.Item("", "form_alvano_top", "") = Me.Top.ToString
            Else
                garraVan.Settings.Item("", "form_alvano_top", "") = 0.ToString
            End If

            If Me.Left >= 0 Then
                garraVan.Settings.Item("", "form_alvano_left", "") = Me.Left.ToString
            Else
                garraVan.Settings.Item("", "form_alvano_left", "") = 0.ToString
            End If

            ' Each zone's tab names are joined, each followed by a semicolon: tabs "Log" and
            ' "Queue" give "Log;Queue;". A zone with no tabs skips the write, so its key keeps
            ' whatever value was saved before.
            If Zone2Tabs2.TabPages.Count > 0 Then
                Dim str As New System.Text.StringBuilder
                For Each tab As MdiTabControl.TabPage In Zone2Tabs2.TabPages
                    str.Append(tab.Name & ";")
                Next
                garraVan.Settings.Item("", "editor_tabs_left", "") = str.ToString
            End If

            If Zone3Tabs2.TabPages.Count > 0 Then
                Dim str As New System.Text.StringBuilder
                For Each tab As MdiTabControl.TabPage In Zone3Tabs2.TabPages
                    str.Append(tab.Name & ";")
                Next
                garraVan.Settings.Item("", "editor_tabs_top", "") = str.ToString
            End If

            If Zone4Tabs2.TabPages.Count > 0 Then
                Dim str As New System.Text.StringBuilder
                For Each tab As MdiTabControl.TabPage In Zone4Tabs2.TabPages
                    str.Append(tab.Name & ";")
                Next
                garraVan.Settings.Item("", "editor_tabs_right", "") = str.ToString
            End If

            ' A failure while disposing the now-playing player is ignored, so the remaining
            ' cleanup still runs.
            Try
                NowPlayingPlayer2.Dispose()
            Catch ex As Exception

            End Try

            NotifyIcon.Visible = False
            NotifyIcon.Dispose()

            ' The timer is stopped and disposed only while it is still enabled. A timer that is
            ' already disabled is left as it is.
            If EventTimer2.Enabled Then
                EventTimer2.Stop()
                EventTimer2.Dispose()
            End If

            ' Disposing the album art image releases the bitmap's resources before the audio
            ' libraries are freed.
            Dim img As Image = AlbumArtPictureBox.Image
            If img IsNot Nothing Then img.Dispose()

            ' Each sound card's WASAPI device is freed only if BASS_WASAPI_SetDevice can select
            ' it, because BASS_WASAPI_Free acts on the currently selected device.
            For Each snd As garraVan.SoundCard.Item In garraVan.Vars.sound_cards.SoundCardsList
                If BassWasapi.BASS_WASAPI_SetDevice(snd.itemno) Then
                    BassWasapi.BASS_WASAPI_Free()
                End If
            Next

            ' The release order is: drop the WASAPI callback reference, free the FX and mix
            ' add-ons, call BASS_Free on the core, and finally call Bass.FreeMe. This way the
            ' add-ons are gone before the BASS core they build on.
            WasapiCallback = Nothing
            BassFx.FreeMe()
            BassMix.FreeMe()
            Bass.BASS_Free()
            Bass.FreeMe()
            ' Logged only after every BASS resource above has been released.
            garraVan.Utils.LogMe("BASS.Net Free", False)
        End If
    End Sub

    ''' <summary>
    ''' Builds each insert by appending pieces to sql, and sends every insert through the single
    ''' client made here. Two inserts come before the entries, then one per playlist entry in list
    ''' order, each ending with the entry's index and a semicolon. With an empty playlist the loop
    ''' body never runs, and only the two leading inserts are made.
    ''' </summary>
    Private Sub ExportPlaylist2()
        Dim sql As String
        Dim db As garraVan.MysqlClass = CreateMysqlClient()

        sql = ConcatThreeStrings("", QueryFix(""), "")
        InsertSqlRecord(db, sql)

        sql = ""
        InsertSqlRecord(db, sql)

        For index As Integer = 0 To garraVan.Vars.Playlist.Count - 1
            sql = ""

            ' Playlist-event entries carry only the song id, the SwFirst flag and the index. Other
            ' entries also carry cue start, cue next, cue end, fade in and fade out, each
            ' formatted as a double.
            If GetTrackType(garraVan.Vars.Playlist(index).TrackData) = garraVan.Tracks.TrackTypes.PlaylistEvent Then
                sql = ConcatStrings(sql, "")
                sql = ConcatStrings(sql, "")
                sql = ConcatStrings(sql, "")
                sql = ConcatStrings(sql, "")
                sql = ConcatStrings(sql, "")
                sql = ConcatStrings(sql, "")
                sql = ConcatStrings(sql, "")
                sql = ConcatFourStrings(sql, "", ToStringValue(GetSongId(garraVan.Vars.Playlist(index).TrackData)), "")
                sql = ConcatStrings(sql, "")
                sql = ConcatStrings(sql, "")
                sql = ConcatStrings(sql, "")
                sql = ConcatFourStrings(sql, "", BoolToString(GetSwFirst(garraVan.Vars.Playlist(index).TrackData)), "")
                sql = ConcatFourStrings(sql, "", ToStringValue(index), ";")
            Else
                sql = ConcatStrings(sql, "")
                sql = ConcatFourStrings(sql, "", ToStringValue(GetSongId(garraVan.Vars.Playlist(index).TrackData)), "")
                sql = ConcatFourStrings(sql, "", DoubleToString(GetSongCueStart(garraVan.Vars.Playlist(index).TrackData)), "")
                sql = ConcatFourStrings(sql, "", DoubleToString(GetCueNext(garraVan.Vars.Playlist(index).TrackData)), "")
                sql = ConcatFourStrings(sql, "", DoubleToString(GetCueEnd(garraVan.Vars.Playlist(index).TrackData)), "")
                sql = ConcatFourStrings(sql, "", DoubleToString(GetFadeIn(garraVan.Vars.Playlist(index).TrackData)), "")
                sql = ConcatFourStrings(sql, "", DoubleToString(GetFadeOut(garraVan.Vars.Playlist(index).TrackData)), "")

                ' The SwId/SwPlay pair is written only when SwId is greater than 0. Otherwise two
                ' fixed pieces are appended in their place, so every non-event entry gets the same
                ' number of pieces.
                If GetSwId(garraVan.Vars.Playlist(index).TrackData) > 0 Then
                    sql = ConcatFourStrings(sql, "", ToStringValue(GetSwId(garraVan.Vars.Playlist(index).TrackData)), "")
                    sql = ConcatFourStrings(sql, "", DoubleToString(GetSwPlay(garraVan.Vars.Playlist(index).TrackData)), "")
                Else
                    sql = ConcatStrings(sql, "")
                    sql = ConcatStrings(sql, "")
                End If

                ' This check uses <> 0 rather than > 0, so a negative VtId is still written along
                ' with its VtPlay value.
                If GetVtId(garraVan.Vars.Playlist(index).TrackData) <> 0 Then
                    sql = ConcatFourStrings(sql, "", ToStringValue(GetVtId(garraVan.Vars.Playlist(index).TrackData)), "")
                    sql = ConcatFourStrings(sql, "", DoubleToString(GetVtPlay(garraVan.Vars.Playlist(index).TrackData)), "")
                Else
                    sql = ConcatStrings(sql, "")
                    sql = ConcatStrings(sql, "")
                End If

                sql = ConcatFourStrings(sql, "", BoolToString(GetSwFirst(garraVan.Vars.Playlist(index).TrackData)), "")
                sql = ConcatFourStrings(sql, "", ToStringValue(index), ";")
            End If

            ' Each entry goes out as its own insert, so entry number index becomes one record
            ' carrying that same index.
            InsertSqlRecord(db, sql)
        Next
    End Sub

    ''' <summary>
    ''' Both this handler and ReinitializeUi do nothing but reapply the audio settings through
    ''' ApplyAudioSettings.
    ''' </summary>
    Private Sub HandleShutdownRequest(ByVal sender As Object, ByVal e As EventArgs)
        ApplyAudioSettings()
    End Sub

    Private Sub ReinitializeUi()
        ApplyAudioSettings()
    End Sub

    ''' <summary>
    ''' There is no Nothing check, so passing Nothing raises a NullReferenceException.
    ''' </summary>
    Friend Shared Sub DisposeObject(ByVal item As IDisposable)
        item.Dispose()
    End Sub

    ''' <summary>
    ''' This container is the kind that CreateNotifyIcon, CreateContextMenuStrip, CreateTimer and
    ''' CreateToolTip accept. A component constructed with a container is added to it and is
    ''' disposed when the container is disposed.
    ''' </summary>
    Friend Shared Function CreateContainer() As System.ComponentModel.Container
        Return New System.ComponentModel.Container()
    End Function

    Friend Shared Function GetTypeFromHandle(ByVal handle As RuntimeTypeHandle) As Type
        Return Type.GetTypeFromHandle(handle)
    End Function

    ''' <summary>
    ''' The resource manager looks up resources embedded for resourceType, keyed by control name.
    ''' </summary>
    Friend Shared Function CreateResourceManager(ByVal resourceType As Type) As System.ComponentModel.ComponentResourceManager
        Return New System.ComponentModel.ComponentResourceManager(resourceType)
    End Function

    Friend Shared Function CreateVuMeter() As VU_MeterLibrary.VuMeter
        Return New VU_MeterLibrary.VuMeter()
    End Function

    Friend Shared Function CreateDataGrid() As System.Windows.Forms.DataGrid
        Return New System.Windows.Forms.DataGrid()
    End Function

    Friend Shared Function CreateComboBox() As System.Windows.Forms.ComboBox
        Return New System.Windows.Forms.ComboBox()
    End Function

    Friend Shared Function CreateLabel() As System.Windows.Forms.Label
        Return New System.Windows.Forms.Label()
    End Function

    Friend Shared Function CreateNeroBar() As JCS.Components.NeroBar
        Return New JCS.Components.NeroBar()
    End Function

    Friend Shared Function CreateNotifyIcon(ByVal container As System.ComponentModel.IContainer) As System.Windows.Forms.NotifyIcon
        Return New System.Windows.Forms.NotifyIcon(container)
    End Function

    Friend Shared Function CreateContextMenuStrip(ByVal container As System.ComponentModel.IContainer) As System.Windows.Forms.ContextMenuStrip
        Return New System.Windows.Forms.ContextMenuStrip(container)
    End Function

    Friend Shared Function CreateToolStripMenuItem() As System.Windows.Forms.ToolStripMenuItem
        Return New System.Windows.Forms.ToolStripMenuItem()
    End Function

    Friend Shared Function CreateToolStripSeparator() As System.Windows.Forms.ToolStripSeparator
        Return New System.Windows.Forms.ToolStripSeparator()
    End Function

    Friend Shared Function CreatePanel() As System.Windows.Forms.Panel
        Return New System.Windows.Forms.Panel()
    End Function

    Friend Shared Function CreateTimer(ByVal container As System.ComponentModel.IContainer) As System.Windows.Forms.Timer
        Return New System.Windows.Forms.Timer(container)
    End Function

    Friend Shared Function CreateSplitContainer() As System.Windows.Forms.SplitContainer
        Return New System.Windows.Forms.SplitContainer()
    End Function

    Friend Shared Function CreateTabControl() As MdiTabControl.TabControl
        Return New MdiTabControl.TabControl()
    End Function

    Friend Shared Function CreateTableLayoutPanel() As System.Windows.Forms.TableLayoutPanel
        Return New System.Windows.Forms.TableLayoutPanel()
    End Function

    Friend Shared Function CreatePictureBox() As System.Windows.Forms.PictureBox
        Return New System.Windows.Forms.PictureBox()
    End Function

    Friend Shared Function CreateToolTip(ByVal container As System.ComponentModel.IContainer) As System.Windows.Forms.ToolTip
        Return New System.Windows.Forms.ToolTip(container)
    End Function

    Friend Shared Function CreateHoverGradientButton() As garraVan.Evritec.Forms.Controls.HoverGradientButton
        Return New garraVan.Evritec.Forms.Controls.HoverGradientButton()
    End Function

    Friend Shared Function CreateGradientPanel() As garraVan.Evritec.Forms.Controls.GradientPanel
        Return New garraVan.Evritec.Forms.Controls.GradientPanel()
    End Function

    ''' <summary>
    ''' BeginInit must be matched by an EndInit on the same item before the control completes its
    ''' initialization.
    ''' </summary>
    Friend Shared Sub BeginInitialization(ByVal item As System.ComponentModel.ISupportInitialize)
        item.BeginInit()
    End Sub

    ''' <summary>
    ''' SuspendControlLayout and PauseControlLayout both call SuspendLayout. Suspensions nest, so
    ''' each call needs its own matching ResumeLayout before layout runs again.
    ''' </summary>
    Friend Shared Sub SuspendControlLayout(ByVal target As System.Windows.Forms.Control)
        target.SuspendLayout()
    End Sub

    ''' <summary>
    ''' Panel1 is the left or top panel, depending on the SplitContainer's orientation.
    ''' GetSplitterPanel2 returns the other panel.
    ''' </summary>
    Friend Shared Function GetSplitterPanel1(ByVal target As System.Windows.Forms.SplitContainer) As System.Windows.Forms.SplitterPanel
        Return target.Panel1
    End Function

    Friend Shared Function GetSplitterPanel2(ByVal target As System.Windows.Forms.SplitContainer) As System.Windows.Forms.SplitterPanel
        Return target.Panel2
    End Function

    Friend Shared Sub PauseControlLayout(ByVal target As System.Windows.Forms.Control)
        target.SuspendLayout()
    End Sub

    Friend Shared Sub SetAnalogMeter(ByVal meter As VU_MeterLibrary.VuMeter, ByVal value As Boolean)
        meter.AnalogMeter = value
    End Sub

    Friend Shared Sub SetBackColor(ByVal target As System.Windows.Forms.Control, ByVal value As System.Drawing.Color)
        target.BackColor = value
    End Sub

    Friend Shared Sub SetDialBackground(ByVal meter As VU_MeterLibrary.VuMeter, ByVal value As System.Drawing.Color)
        meter.DialBackground = value
    End Sub

    Friend Shared Sub SetDialTextNegative(ByVal meter As VU_MeterLibrary.VuMeter, ByVal value As System.Drawing.Color)
        meter.DialTextNegative = value
    End Sub

    Friend Shared Sub SetDialTextPositive(ByVal meter As VU_MeterLibrary.VuMeter, ByVal value As System.Drawing.Color)
        meter.DialTextPositive = value
    End Sub

    Friend Shared Sub SetDialTextZero(ByVal meter As VU_MeterLibrary.VuMeter, ByVal value As System.Drawing.Color)
        meter.DialTextZero = value
    End Sub

    Friend Shared Sub SetLed1ColorOff(ByVal meter As VU_MeterLibrary.VuMeter, ByVal value As System.Drawing.Color)
        meter.Led1ColorOff = value
    End Sub

    Friend Shared Sub SetLed1ColorOn(ByVal meter As VU_MeterLibrary.VuMeter, ByVal value As System.Drawing.Color)
        meter.Led1ColorOn = value
    End Sub

    Friend Shared Sub SetLed1Count(ByVal meter As VU_MeterLibrary.VuMeter, ByVal value As Integer)
        meter.Led1Count = value
    End Sub

    Friend Shared Sub SetLed2ColorOff(ByVal meter As VU_MeterLibrary.VuMeter, ByVal value As System.Drawing.Color)
        meter.Led2ColorOff = value
    End Sub

    Friend Shared Sub SetLed2ColorOn(ByVal meter As VU_MeterLibrary.VuMeter, ByVal value As System.Drawing.Color)
        meter.Led2ColorOn = value
    End Sub

    Friend Shared Sub SetLed2Count(ByVal meter As VU_MeterLibrary.VuMeter, ByVal value As Integer)
        meter.Led2Count = value
    End Sub

    Friend Shared Sub SetLed3ColorOff(ByVal meter As VU_MeterLibrary.VuMeter, ByVal value As System.Drawing.Color)
        meter.Led3ColorOff = value
    End Sub

    Friend Shared Sub SetLed3ColorOn(ByVal meter As VU_MeterLibrary.VuMeter, ByVal value As System.Drawing.Color)
        meter.Led3ColorOn = value
    End Sub

    Friend Shared Sub SetLed3Count(ByVal meter As VU_MeterLibrary.VuMeter, ByVal value As Integer)
        meter.Led3Count = value
    End Sub

    ''' <summary>
    ''' Each Remove helper pairs with an Add helper for the same event. RemoveHandler with a
    ''' delegate that is not attached does nothing, so calling Remove before Add keeps a single
    ''' subscription instead of a duplicate.
    ''' </summary>
    Friend Shared Sub RemoveDoubleClick(ByVal target As System.Windows.Forms.Control, ByVal handler As EventHandler)
        RemoveHandler target.DoubleClick, handler
    End Sub

    Friend Shared Sub AddDoubleClick(ByVal target As System.Windows.Forms.Control, ByVal handler As EventHandler)
        AddHandler target.DoubleClick, handler
    End Sub

    Friend Shared Sub RemoveSplitterMoved(ByVal target As System.Windows.Forms.SplitContainer, ByVal handler As System.Windows.Forms.SplitterEventHandler)
        RemoveHandler target.SplitterMoved, handler
    End Sub

    Friend Shared Sub RemoveMouseDown(ByVal target As System.Windows.Forms.Control, ByVal handler As System.Windows.Forms.MouseEventHandler)
        RemoveHandler target.MouseDown, handler
    End Sub

    Friend Shared Sub AddSplitterMoved(ByVal target As System.Windows.Forms.SplitContainer, ByVal handler As System.Windows.Forms.SplitterEventHandler)
        AddHandler target.SplitterMoved, handler
    End Sub

    Friend Shared Sub AddMouseDown(ByVal target As System.Windows.Forms.Control, ByVal handler As System.Windows.Forms.MouseEventHandler)
        AddHandler target.MouseDown, handler
    End Sub

    Friend Shared Sub RemoveClick(ByVal target As System.Windows.Forms.Control, ByVal handler As EventHandler)
        RemoveHandler target.Click, handler
    End Sub

    Friend Shared Sub AddClick(ByVal target As System.Windows.Forms.Control, ByVal handler As EventHandler)
        AddHandler target.Click, handler
    End Sub

    Friend Shared Sub RemoveTick(ByVal target As System.Windows.Forms.Timer, ByVal handler As EventHandler)
        RemoveHandler target.Tick, handler
    End Sub

    Friend Shared Sub AddTick(ByVal target As System.Windows.Forms.Timer, ByVal handler As EventHandler)
        AddHandler target.Tick, handler
    End Sub

    ''' <summary>
    ''' ToolStripItem is not a Control, so its Click event needs this separate overload.
    ''' </summary>
    Friend Shared Sub RemoveToolStripItemClick(ByVal target As System.Windows.Forms.ToolStripItem, ByVal handler As EventHandler)
        RemoveHandler target.Click, handler
    End Sub

    Friend Shared Sub AddToolStripItemClick(ByVal target As System.Windows.Forms.ToolStripItem, ByVal handler As EventHandler)
        AddHandler target.Click, handler
    End Sub

    Friend Shared Sub RemoveMouseDoubleClick(ByVal target As System.Windows.Forms.Control, ByVal handler As System.Windows.Forms.MouseEventHandler)
        RemoveHandler target.MouseDoubleClick, handler
    End Sub

    Friend Shared Sub AddMouseDoubleClick(ByVal target As System.Windows.Forms.Control, ByVal handler As System.Windows.Forms.MouseEventHandler)
        AddHandler target.MouseDoubleClick, handler
    End Sub

    Friend Shared Sub RemoveSelectedIndexChanged(ByVal target As System.Windows.Forms.ComboBox, ByVal handler As EventHandler)
        RemoveHandler target.SelectedIndexChanged, handler
    End Sub

    Friend Shared Sub RemoveLeave(ByVal target As System.Windows.Forms.Control, ByVal handler As EventHandler)
        RemoveHandler target.Leave, handler
    End Sub

    Friend Shared Sub AddSelectedIndexChanged(ByVal target As System.Windows.Forms.ComboBox, ByVal handler As EventHandler)
        AddHandler target.SelectedIndexChanged, handler
    End Sub

    Friend Shared Sub AddLeave(ByVal target As System.Windows.Forms.Control, ByVal handler As EventHandler)
        AddHandler target.Leave, handler
    End Sub

    ''' <summary>
    ''' NotifyIcon is a component rather than a Control, so its MouseDown and BalloonTipClicked
    ''' events get their own helpers.
    ''' </summary>
    Friend Shared Sub RemoveNotifyIconMouseDown(ByVal target As System.Windows.Forms.NotifyIcon, ByVal handler As System.Windows.Forms.MouseEventHandler)
        RemoveHandler target.MouseDown, handler
    End Sub

    Friend Shared Sub RemoveBalloonTipClicked(ByVal target As System.Windows.Forms.NotifyIcon, ByVal handler As EventHandler)
        RemoveHandler target.BalloonTipClicked, handler
    End Sub

    Friend Shared Sub AddNotifyIconMouseDown(ByVal target As System.Windows.Forms.NotifyIcon, ByVal handler As System.Windows.Forms.MouseEventHandler)
        AddHandler target.MouseDown, handler
    End Sub

    Friend Shared Sub AddBalloonTipClicked(ByVal target As System.Windows.Forms.NotifyIcon, ByVal handler As EventHandler)
        AddHandler target.BalloonTipClicked, handler
    End Sub

End Class
