Imports System.ComponentModel
Imports System.IO
Imports Un4seen.Bass
Imports Un4seen.Bass.Misc
Imports Un4seen.Bass.AddOn.Fx
Imports garraVan
Imports garraVan.Evritec.Forms.Controls

Partial Public Class CueEditorForm
    Inherits Form

#Region "Edit Markers"
    ''' <summary>
    ''' Store the edited cue times and hand the track back to its source
    ''' </summary>
    Private Sub SaveCuesToPlaylist(sender As Object, e As EventArgs)
        ' Holds the track's original player id. It must be read before SetPlayerId overwrites it,
        ' because the editor path stops that channel and the other paths restore it.
        Dim playerId As Integer
        Dim handedOver As Boolean = False
        ' The cue string is written first, so the debug log and every destination below see the
        ' edited cues.
        SetCueTimes(CurrentTrackPlayer.TrackData, BuildTrackSummary())
        playerId = GetPlayerId(CurrentTrackPlayer.TrackData)
        SetPlayerId(CurrentTrackPlayer.TrackData, _trackIndex)
        ' The loudness box holds a Decimal, and it is converted to Double to fit the song field.
        SetBs1770Loudness(CurrentTrackPlayer.TrackData, DecimalToDouble(GetNumericValue(FileLoudnessNumeric)))

        ' Debug logging appends the song path and cue string followed by two new lines. Any
        ' failure is swallowed, so logging can never stop a save.
        If garraVan.Vars.DebugOn Then
            Try
                Using writer As StreamWriter = CreateStreamWriter("")
                    WriteText(writer, ConcatStrings(New String() {GetSongPath(CurrentTrackPlayer.TrackData), "", GetCueTimes(CurrentTrackPlayer.TrackData), GetNewLine(), GetNewLine()}))
                End Using
            Catch ex As Exception
            End Try
        End If

        ' Runs after the cue, player id and loudness fields are written and before the track
        ' leaves the form.
        LoadTrackWaveform()

        ' StrComp treats Nothing as an empty string, so this is true when _sourcePath is either
        ' Nothing or empty.
        If CompareStrings(_sourcePath, Nothing, False) = 0 Then
            ' On the editor path the channel under the original id is stopped and the player goes
            ' to the editor. The track keeps _trackIndex as its player id, and the player is not
            ' disposed here.
            StopChannel(playerId)
            _options.Player2 = CurrentTrackPlayer
            CloseForm(Me)
            Return
        End If

        ' The plugin name must equal _sourcePath exactly, because the comparison is binary and
        ' case-sensitive. Only the first match is handled, and Exit For ends the search.
        For Each plugin As IPlugin In My.Forms.PlaybackEngine.Plugins
            If CompareStrings(GetPluginName(plugin), _sourcePath, False) = 0 Then
                If CompareStrings(GetPluginName(plugin), "Playlist", False) <> 0 Then
                    ' A matching plugin other than the Playlist receives the edited player along
                    ' with the stored playback offset.
                    AddTrackToPlugin(plugin, CurrentTrackPlayer, -100L, _playbackOffset)
                    handedOver = True
                Else
                    ' The Playlist plugin leads here instead. The playlist entry
                    ' with the same song id is replaced, only the first match is changed, and
                    ' PlaylistChanged is raised. If no entry matches, the playlist is left as it
                    ' was.
                    For i As Integer = 0 To garraVan.Vars.Playlist.Count - 1
                        If GetSongId(garraVan.Vars.Playlist(i).TrackData) = GetSongId(CurrentTrackPlayer.TrackData) Then
                            garraVan.Vars.Playlist(i) = CurrentTrackPlayer
                            handedOver = True
                            My.Forms.PlaybackEngine.PlaylistChanged = True
                            Exit For
                        End If
                    Next
                End If
                Exit For
            End If
        Next

        ' Reached whenever the source is not the editor, whether or not a plugin matched. The id
        ' read at the start is put back, the player is stopped and disposed unless it was handed
        ' over, and the form closes.
        SetPlayerId(CurrentTrackPlayer.TrackData, playerId)
        If Not handedOver Then
            StopTrackPlayer(CurrentTrackPlayer)
            DisposePlayer(CurrentTrackPlayer)
        End If
        CloseForm(Me)
    End Sub

    ''' <summary>
    ''' Add a marker at the current playback position
    ''' </summary>
    Private Sub OnAddMarkerClick(sender As Object, e As EventArgs)
        ' Uses the song's current byte position, so the new marker lands where playback is now.
        AddMarker(GetBPosition(CurrentTrackPlayer.TrackData))
    End Sub

    ''' <summary>
    ''' The name is the count before adding, so with two markers stored the new one is named "2".
    ''' Every stored marker is then passed to the waveform again, which leaves the waveform holding
    ''' the whole list after each add.
    ''' </summary>
    Private Sub AddMarker(position As Long)
        Dim marker As New Marker2(ConcatenateStrings("", IntToString(_markers.Count)), position)
        _markers.Add(marker)
        For Each item As Marker2 In _markers
            AddWaveMarker(_waveForm, item.Path, item.Offset)
        Next
        UpdateWaveformState(False)
        UpdateWaveformState(False)
    End Sub
#End Region

#Region "Helpers"
    ''' <summary>
    ''' Throws NullReferenceException when the timer is Nothing, so callers must check before
    ''' disposing.
    ''' </summary>
    Friend Shared Sub DisposeTimer(timer As BASSTimer)
        timer.Dispose()
    End Sub

    Friend Shared Sub DisposeObject(item As IDisposable)
        item.Dispose()
    End Sub

    Friend Shared Function CreateContainer() As Container
        Return New Container()
    End Function

    Friend Shared Function CreateGroupBox() As GroupBox
        Return New GroupBox()
    End Function

    Friend Shared Function CreateLabel() As Label
        Return New Label()
    End Function

    Friend Shared Function CreateButton() As Button
        Return New Button()
    End Function

    Friend Shared Function CreateNumericUpDown() As NumericUpDown
        Return New NumericUpDown()
    End Function

    Friend Shared Function CreatePictureBox() As PictureBox
        Return New PictureBox()
    End Function

    ''' <summary>
    ''' Passing the form's component container ties the menu to it, so the menu is disposed together
    ''' with the container.
    ''' </summary>
    Friend Shared Function CreateContextMenu(container As IContainer) As ContextMenuStrip
        Return New ContextMenuStrip(container)
    End Function

    Friend Shared Function CreateMenuItem() As ToolStripMenuItem
        Return New ToolStripMenuItem()
    End Function

    Friend Shared Function CreatePanel() As Panel
        Return New Panel()
    End Function

    Friend Shared Function CreateTrackBar() As TrackBar
        Return New TrackBar()
    End Function

    Friend Shared Function CreateCheckBox() As CheckBox
        Return New CheckBox()
    End Function

    ''' <summary>
    ''' Like the context menu, the tooltip is disposed together with the container it is given.
    ''' </summary>
    Friend Shared Function CreateToolTip(container As IContainer) As ToolTip
        Return New ToolTip(container)
    End Function

    Friend Shared Function CreateGradientLabel() As GradientLabel
        Return New GradientLabel()
    End Function

    Friend Shared Function CreateHoverGradientButton() As HoverGradientButton
        Return New HoverGradientButton()
    End Function

    Friend Shared Function CreateBackgroundWorker() As BackgroundWorker
        Return New BackgroundWorker()
    End Function

    ''' <summary>
    ''' SuspendLayout calls nest, and layout resumes only after a matching ResumeLayout for each
    ''' call. Every use therefore needs its own pair.
    ''' </summary>
    Friend Shared Sub SuspendControlLayout(ctrl As Control)
        ctrl.SuspendLayout()
    End Sub

    ''' <summary>
    ''' BeginInit must be matched by EndInit on the same object before the control behaves normally.
    ''' </summary>
    Friend Shared Sub BeginInitialize(item As ISupportInitialize)
        item.BeginInit()
    End Sub

    ''' <summary>
    ''' Each call raises the suspend count by one more, which needs its own ResumeLayout.
    ''' </summary>
    Friend Shared Sub SuspendControlLayoutAgain(ctrl As Control)
        ctrl.SuspendLayout()
    End Sub

    Friend Shared Sub SetAnchor(ctrl As Control, anchorStyle As AnchorStyles)
        ctrl.Anchor = anchorStyle
    End Sub

    Friend Shared Function GetControls(ctrl As Control) As Control.ControlCollection
        Return ctrl.Controls
    End Function

    ''' <summary>
    ''' Adding a control that already belongs to another parent moves it out of that parent's
    ''' collection.
    ''' </summary>
    Friend Shared Sub AddControl(controls As Control.ControlCollection, ctrl As Control)
        controls.Add(ctrl)
    End Sub

    ''' <summary>
    ''' The size is in points, and an unknown family name falls back to a default family instead of
    ''' failing.
    ''' </summary>
    Friend Shared Function CreateFont(familyName As String, emSize As Single) As Font
        Return New Font(familyName, emSize)
    End Function

    Friend Shared Sub SetFont(ctrl As Control, value As Font)
        ctrl.Font = value
    End Sub

    ''' <summary>
    ''' RemoveHandler of a delegate that is not attached does nothing. Calling Remove before Add
    ''' therefore keeps a handler from being attached twice; the same pattern applies to every
    ''' Remove and Add pair below.
    ''' </summary>
    Friend Shared Sub RemoveClickHandler(ctrl As Control, handler As EventHandler)
        RemoveHandler ctrl.Click, handler
    End Sub

    Friend Shared Sub AddClickHandler(ctrl As Control, handler As EventHandler)
        AddHandler ctrl.Click, handler
    End Sub

    Friend Shared Sub RemoveScrollHandler(bar As TrackBar, handler As EventHandler)
        RemoveHandler bar.Scroll, handler
    End Sub

    Friend Shared Sub AddScrollHandler(bar As TrackBar, handler As EventHandler)
        AddHandler bar.Scroll, handler
    End Sub

    Friend Shared Sub RemoveValueChangedHandler(numeric As NumericUpDown, handler As EventHandler)
        RemoveHandler numeric.ValueChanged, handler
    End Sub

    Friend Shared Sub AddValueChangedHandler(numeric As NumericUpDown, handler As EventHandler)
        AddHandler numeric.ValueChanged, handler
    End Sub

    Friend Shared Sub RemoveMouseDownHandler(ctrl As Control, handler As MouseEventHandler)
        RemoveHandler ctrl.MouseDown, handler
    End Sub

    Friend Shared Sub RemoveMouseUpHandler(ctrl As Control, handler As MouseEventHandler)
        RemoveHandler ctrl.MouseUp, handler
    End Sub

    Friend Shared Sub RemoveMouseMoveHandler(ctrl As Control, handler As MouseEventHandler)
        RemoveHandler ctrl.MouseMove, handler
    End Sub

    Friend Shared Sub AddMouseDownHandler(ctrl As Control, handler As MouseEventHandler)
        AddHandler ctrl.MouseDown, handler
    End Sub

    Friend Shared Sub AddMouseUpHandler(ctrl As Control, handler As MouseEventHandler)
        AddHandler ctrl.MouseUp, handler
    End Sub

    Friend Shared Sub AddMouseMoveHandler(ctrl As Control, handler As MouseEventHandler)
        AddHandler ctrl.MouseMove, handler
    End Sub

    ''' <summary>
    ''' Setting e.Cancel inside the Opening handler keeps the menu from showing, which lets item
    ''' states be set or the menu suppressed first.
    ''' </summary>
    Friend Shared Sub RemoveOpeningHandler(dropDown As ToolStripDropDown, handler As CancelEventHandler)
        RemoveHandler dropDown.Opening, handler
    End Sub

    Friend Shared Sub AddOpeningHandler(dropDown As ToolStripDropDown, handler As CancelEventHandler)
        AddHandler dropDown.Opening, handler
    End Sub

    Friend Shared Sub RemoveItemClickHandler(item As ToolStripItem, handler As EventHandler)
        RemoveHandler item.Click, handler
    End Sub

    Friend Shared Sub AddItemClickHandler(item As ToolStripItem, handler As EventHandler)
        AddHandler item.Click, handler
    End Sub

    Friend Shared Sub RemoveCheckedChangedHandler(box As CheckBox, handler As EventHandler)
        RemoveHandler box.CheckedChanged, handler
    End Sub

    Friend Shared Sub AddCheckedChangedHandler(box As CheckBox, handler As EventHandler)
        AddHandler box.CheckedChanged, handler
    End Sub

    ''' <summary>
    ''' Load fires once, before the form is first shown.
    ''' </summary>
    Friend Shared Sub AddLoadHandler(window As Form, handler As EventHandler)
        AddHandler window.Load, handler
    End Sub

    ''' <summary>
    ''' FormClosing also runs when CloseForm is called, and setting e.Cancel there keeps the form
    ''' open.
    ''' </summary>
    Friend Shared Sub AddFormClosingHandler(window As Form, handler As FormClosingEventHandler)
        AddHandler window.FormClosing, handler
    End Sub

    Friend Shared Sub SetTopMost(window As Form, value As Boolean)
        window.TopMost = value
    End Sub

    ''' <summary>
    ''' Delegates to the program settings store using the key, section and fallback value.
    ''' </summary>
    Friend Shared Function GetSettingValue(key As String, section As String, defaultValue As String) As String
        Return garraVan.Settings.Item(key, section, defaultValue)
    End Function

    ''' <summary>
    ''' CBool accepts "True" or "False" in any case, or numeric text where zero is False and any
    ''' other number is True. Other text throws InvalidCastException.
    ''' </summary>
    Friend Shared Function ToBoolean(value As String) As Boolean
        Return CBool(value)
    End Function

    Friend Shared Sub SetChecked(box As CheckBox, value As Boolean)
        box.Checked = value
    End Sub

    ''' <summary>
    ''' Applies the program colour scheme in its selected or plain form, and passes the caller's
    ''' variable through by reference.
    ''' </summary>
    Friend Shared Sub SetButtonStyle(colors As garraVan.Vars.ProgramColors, ByRef button As HoverGradientButton, selected As Boolean)
        colors.SetControlStyle(button, selected)
    End Sub

    Friend Shared Sub SetLabelStyle(colors As garraVan.Vars.ProgramColors, ByRef label As GradientLabel, selected As Boolean)
        colors.SetControlStyle(label, selected)
    End Sub

    Friend Shared Sub SetBackColor(ctrl As Control, value As Color)
        ctrl.BackColor = value
    End Sub

    Friend Shared Sub SetForeColor(ctrl As Control, value As Color)
        ctrl.ForeColor = value
    End Sub

    Friend Shared Sub RemoveTickHandler(player As TrackPlayer, handler As TrackPlayer.TickEventHandler)
        RemoveHandler player.Tick, handler
    End Sub

    ''' <summary>
    ''' Pair this with RemoveTickHandler, because a handler left attached keeps running on the
    ''' player's ticks.
    ''' </summary>
    Friend Shared Sub AddTickHandler(player As TrackPlayer, handler As TrackPlayer.TickEventHandler)
        AddHandler player.Tick, handler
    End Sub

    Friend Shared Sub DisposePlayer(player As TrackPlayer)
        player.Dispose()
    End Sub

    Friend Shared Function CreateTrackPlayer() As TrackPlayer
        Return New TrackPlayer()
    End Function

    ''' <summary>
    ''' The song id is the key SaveCuesToPlaylist uses to find the playlist entry to replace.
    ''' </summary>
    Friend Shared Function GetSongId(song As SongData) As Integer
        Return song.ID
    End Function

    Friend Shared Sub SetSongId(song As SongData, value As Integer)
        song.ID = value
    End Sub

    Friend Shared Function GetPlayerId(song As SongData) As Integer
        Return song.PlayerID
    End Function

    ''' <summary>
    ''' Returns whether creation succeeded on the given sound-card type.
    ''' </summary>
    Friend Shared Function CreatePlayer(player As TrackPlayer, cardType As SoundCard.CardTypes, flag1 As Boolean, flag2 As Boolean) As Boolean
        Return player.Create(cardType, flag1, flag2)
    End Function

    Friend Shared Sub SetMenuEnabled(item As ToolStripMenuItem, value As Boolean)
        item.Enabled = value
    End Sub

    ''' <summary>
    ''' The VB &amp; operator treats Nothing as empty, so ConcatenateThree("a", Nothing, "c") gives
    ''' "ac".
    ''' </summary>
    Friend Shared Function ConcatenateThree(first As String, second As String, third As String) As String
        Return first & second & third
    End Function

    Friend Shared Sub SetItemText(item As ToolStripItem, value As String)
        item.Text = value
    End Sub

    ''' <summary>
    ''' StrComp returns -1, 0 or 1 and counts Nothing as "", so comparing Nothing with "" gives 0.
    ''' With textCompare False the comparison is binary and case-sensitive, so "ABC" against "abc"
    ''' gives -1.
    ''' </summary>
    Friend Shared Function CompareStrings(text1 As String, text2 As String, textCompare As Boolean) As Integer
        Return StrComp(text1, text2, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
    End Function

    Friend Shared Sub SetSelected(button As HoverGradientButton, value As Boolean)
        button.Selected = value
    End Sub

    ''' <summary>
    ''' The interval is in milliseconds, and ticks arrive through AddTimerTickHandler.
    ''' </summary>
    Friend Shared Function CreateBassTimer(interval As Integer) As BASSTimer
        Return New BASSTimer(interval)
    End Function

    Friend Shared Sub AddTimerTickHandler(timer As BASSTimer, handler As EventHandler)
        AddHandler timer.Tick, handler
    End Sub

    Friend Shared Function GetNewLine() As String
        Return Environment.NewLine
    End Function

    Friend Shared Function ShowMsgBox(prompt As Object, buttons As MsgBoxStyle, title As Object) As MsgBoxResult
        Return MsgBox(prompt, buttons, title)
    End Function

    Friend Shared Sub CloseForm(window As Form)
        window.Close()
    End Sub

    ''' <summary>
    ''' The length is in bytes rather than seconds, and BASS returns -1 on error.
    ''' </summary>
    Friend Shared Function GetChannelLength(handle As Integer) As Long
        Return Bass.BASS_ChannelGetLength(handle)
    End Function

    ''' <summary>
    ''' The conversion uses the channel's format. A 44.1 kHz, 16-bit stereo stream has 176400 bytes
    ''' per second, so 352800 bytes gives 2.0 s.
    ''' </summary>
    Friend Shared Function BytesToSeconds(handle As Integer, position As Long) As Double
        Return Bass.BASS_ChannelBytes2Seconds(handle, position)
    End Function

    ''' <summary>
    ''' OriginalDuration and Duration are separate fields, and each is written on its own.
    ''' </summary>
    Friend Shared Sub SetOriginalDuration(song As SongData, value As Double)
        song.OriginalDuration = value
    End Sub

    Friend Shared Function GetOriginalDuration(song As SongData) As Double
        Return song.OriginalDuration
    End Function

    Friend Shared Sub SetDuration(song As SongData, value As Double)
        song.Duration = value
    End Sub

    Friend Shared Function GetBS1770(song As SongData) As Double
        Return song.BS1770
    End Function

    Friend Shared Function CreateProcess() As Process
        Return New Process()
    End Function

    Friend Shared Function CreateProcessStartInfo() As ProcessStartInfo
        Return New ProcessStartInfo()
    End Function

    Friend Shared Function GetStartupPath() As String
        Return Application.StartupPath
    End Function

    Friend Shared Function ConcatenateStrings(first As String, second As String) As String
        Return first & second
    End Function

    Friend Shared Sub SetFileName(info As ProcessStartInfo, value As String)
        info.FileName = value
    End Sub

    Friend Shared Sub SetArguments(info As ProcessStartInfo, value As String)
        info.Arguments = value
    End Sub

    ''' <summary>
    ''' Standard output can be read only when RedirectStandardOutput is True and UseShellExecute is
    ''' False. Otherwise GetStandardOutput throws InvalidOperationException.
    ''' </summary>
    Friend Shared Sub SetUseShellExecute(info As ProcessStartInfo, value As Boolean)
        info.UseShellExecute = value
    End Sub

    Friend Shared Sub SetRedirectStandardOutput(info As ProcessStartInfo, value As Boolean)
        info.RedirectStandardOutput = value
    End Sub

    Friend Shared Sub SetCreateNoWindow(info As ProcessStartInfo, value As Boolean)
        info.CreateNoWindow = value
    End Sub

    Friend Shared Sub SetStartInfo(proc As Process, info As ProcessStartInfo)
        proc.StartInfo = info
    End Sub

    ''' <summary>
    ''' Returns False when no new process was started.
    ''' </summary>
    Friend Shared Function StartProcess(proc As Process) As Boolean
        Return proc.Start()
    End Function

    Friend Shared Function GetStandardOutput(proc As Process) As StreamReader
        Return proc.StandardOutput
    End Function

    ''' <summary>
    ''' ReadLine returns Nothing at the end of the stream, so reading loops test IsEndOfStream or
    ''' check for Nothing.
    ''' </summary>
    Friend Shared Function ReadLine(reader As StreamReader) As String
        Return reader.ReadLine()
    End Function

    ''' <summary>
    ''' String.StartsWith(String) compares using the current culture, not ordinally.
    ''' </summary>
    Friend Shared Function StartsWithText(text As String, value As String) As Boolean
        Return text.StartsWith(value)
    End Function

    Friend Shared Function ReplaceText(text As String, oldValue As String, newValue As String) As String
        Return text.Replace(oldValue, newValue)
    End Function

    Friend Shared Function TrimText(text As String) As String
        Return text.Trim()
    End Function

    ''' <summary>
    ''' Every char is a separator, and adjacent separators produce empty entries: "1,,2" split on a
    ''' comma gives "1", "", "2".
    ''' </summary>
    Friend Shared Function SplitText(text As String, separators As Char()) As String()
        Return text.Split(separators)
    End Function

    ''' <summary>
    ''' Inside this class, an unqualified call to IsNumeric binds to this member rather than to the
    ''' VB module function.
    ''' </summary>
    Friend Shared Function IsNumeric(value As Object) As Boolean
        Return Information.IsNumeric(value)
    End Function

    ''' <summary>
    ''' CDec parses using the current culture and throws on non-numeric text, so check the value
    ''' with IsNumeric first.
    ''' </summary>
    Friend Shared Function ToDecimal(value As String) As Decimal
        Return CDec(value)
    End Function

    Friend Shared Function IsEndOfStream(reader As StreamReader) As Boolean
        Return reader.EndOfStream
    End Function

    ''' <summary>
    ''' Sets the VB Err object in the same way a Visual Basic Catch block does, and
    ''' ClearProjectError resets it.
    ''' </summary>
    Friend Shared Sub SetProjectError(ex As Exception)
        Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(ex)
    End Sub

    Friend Shared Function GetErrorMessage(ex As Exception) As String
        Return ex.Message
    End Function

    Friend Shared Sub ClearProjectError()
        Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError()
    End Sub

    ''' <summary>
    ''' Looks up text in the language store by section and key, with a fallback value.
    ''' </summary>
    Friend Shared Function GetLangString(section As String, key As String, defaultValue As String) As String
        Return garraVan.Lang.GetString(section, key, defaultValue)
    End Function

    Friend Shared Sub SetFormText(window As Form, value As String)
        window.Text = value
    End Sub

    Friend Shared Function SongDataToString(song As SongData) As String
        Return song.ToString()
    End Function

    Friend Shared Sub SetLabelText(lbl As Label, value As String)
        lbl.Text = value
    End Sub

    ''' <summary>
    ''' Walks the tab order from ctrl within parent, and returns Nothing past the last control.
    ''' </summary>
    Friend Shared Overloads Function GetNextControl(parent As Control, ctrl As Control, forward As Boolean) As Control
        Return parent.GetNextControl(ctrl, forward)
    End Function

    Friend Shared Function GetControlName(ctrl As Control) As String
        Return ctrl.Name
    End Function

    ''' <summary>
    ''' Throws NullReferenceException on Nothing, so test with IsNullOrEmpty first.
    ''' </summary>
    Friend Shared Function GetTextLength(text As String) As Integer
        Return text.Length
    End Function

    Friend Shared Sub SetControlText(ctrl As Control, value As String)
        ctrl.Text = value
    End Sub

    Friend Shared Function IsNullOrEmpty(text As String) As Boolean
        Return String.IsNullOrEmpty(text)
    End Function

    ''' <summary>
    ''' Delegates to the shared Tracks helper to pull one named cue, in seconds, out of the cue
    ''' string.
    ''' </summary>
    Friend Shared Function SplitSongCue(cueTimes As String, cueName As String) As Double
        Return garraVan.Tracks.SplitSongCue(cueTimes, cueName)
    End Function

    Friend Shared Function GetMaximum(numeric As NumericUpDown) As Decimal
        Return numeric.Maximum
    End Function

    ''' <summary>
    ''' Setting Value outside Minimum..Maximum throws ArgumentOutOfRangeException, so the value
    ''' should be clamped against GetMaximum first.
    ''' </summary>
    Friend Shared Sub SetNumericValue(numeric As NumericUpDown, value As Decimal)
        numeric.Value = value
    End Sub

    ''' <summary>
    ''' This is the reverse of BytesToSeconds: 2.0 s on a 44.1 kHz, 16-bit stereo channel gives
    ''' 352800 bytes.
    ''' </summary>
    Friend Shared Function SecondsToBytes(handle As Integer, seconds As Double) As Long
        Return Bass.BASS_ChannelSeconds2Bytes(handle, seconds)
    End Function

    ''' <summary>
    ''' The name becomes the key used later by GetWaveMarker and RemoveWaveMarker.
    ''' </summary>
    Friend Shared Function AddWaveMarker(wave As WaveForm, name As String, position As Long) As Boolean
        Return wave.AddMarker(name, position)
    End Function

    Friend Shared Sub SetCueTimes(song As SongData, value As String)
        song.CueTimes = value
    End Sub

    Friend Shared Function GetWaveMarker(wave As WaveForm, name As String) As Long
        Return wave.GetMarker(name)
    End Function

    Friend Shared Function GetCueTimes(song As SongData) As String
        Return song.CueTimes
    End Function

    ''' <summary>
    ''' CStr uses the current culture, so 1.5 becomes "1,5" under a culture that uses a comma as the
    ''' decimal separator.
    ''' </summary>
    Friend Shared Function DoubleToString(value As Double) As String
        Return CStr(value)
    End Function

    ''' <summary>
    ''' Each cue has a seconds field and a matching B-prefixed byte field. These setters write only
    ''' one field each and nothing here keeps the two in step, so a caller changing a cue sets both,
    ''' converting with SecondsToBytes.
    ''' </summary>
    Friend Shared Sub SetCueStart(song As SongData, value As Double)
        song.CueStart = value
    End Sub

    Friend Shared Sub SetCueStartBytes(song As SongData, value As Long)
        song.BCueStart = value
    End Sub

    Friend Shared Sub SetCueIntro(song As SongData, value As Double)
        song.CueIntro = value
    End Sub

    Friend Shared Sub SetCueIntroBytes(song As SongData, value As Long)
        song.BCueIntro = value
    End Sub

    Friend Shared Sub SetCueLoopIn(song As SongData, value As Double)
        song.CueLoopIn = value
    End Sub

    Friend Shared Sub SetCueLoopInBytes(song As SongData, value As Long)
        song.BCueLoopIn = value
    End Sub

    Friend Shared Sub SetCueLoopOut(song As SongData, value As Double)
        song.CueLoopOut = value
    End Sub

    Friend Shared Sub SetCueLoopOutBytes(song As SongData, value As Long)
        song.BCueLoopOut = value
    End Sub

    Friend Shared Sub SetCueHookIn(song As SongData, value As Double)
        song.CueHookIN = value
    End Sub

    Friend Shared Sub SetCueHookInBytes(song As SongData, value As Long)
        song.BcueHookIN = value
    End Sub

    Friend Shared Sub SetCueHookOut(song As SongData, value As Double)
        song.CueHookOut = value
    End Sub

    Friend Shared Sub SetCueHookOutBytes(song As SongData, value As Long)
        song.BcueHookOut = value
    End Sub

    Friend Shared Sub SetCueOutro(song As SongData, value As Double)
        song.CueOutro = value
    End Sub

    Friend Shared Sub SetCueOutroBytes(song As SongData, value As Long)
        song.BCueOutro = value
    End Sub

    Friend Shared Sub SetCueNext(song As SongData, value As Double)
        song.CueNext = value
    End Sub

    Friend Shared Sub SetCueNextBytes(song As SongData, value As Long)
        song.BCueNext = value
    End Sub

    Friend Shared Sub SetCueEnd(song As SongData, value As Double)
        song.CueEnd = value
    End Sub

    Friend Shared Sub SetCueEndBytes(song As SongData, value As Long)
        song.BCueEnd = value
    End Sub

    Friend Shared Function GetNumericValue(numeric As NumericUpDown) As Decimal
        Return numeric.Value
    End Function

    Friend Shared Function DecimalToString(value As Decimal) As String
        Return CStr(value)
    End Function

    Friend Shared Function GetCueNext(song As SongData) As Double
        Return song.CueNext
    End Function

    Friend Shared Function GetCueStart(song As SongData) As Double
        Return song.CueStart
    End Function

    ''' <summary>
    ''' Converting from Decimal to Double can drop digits beyond about 15 significant figures.
    ''' </summary>
    Friend Shared Function DecimalToDouble(value As Decimal) As Double
        Return CDbl(value)
    End Function

    Friend Shared Sub SetFadeIn(song As SongData, value As Double)
        song.FadeIn = value
    End Sub

    Friend Shared Sub SetFadeOut(song As SongData, value As Double)
        song.FadeOut = value
    End Sub

    Friend Shared Function StopTrackPlayer(player As TrackPlayer) As Boolean
        Return player.StopPlayer()
    End Function

    ''' <summary>
    ''' The position is a byte offset into the channel and is passed straight to the player.
    ''' </summary>
    Friend Shared Function PlayTrack(player As TrackPlayer, flag As Boolean, position As Long) As Boolean
        Return player.Play(flag, position)
    End Function

    ''' <summary>
    ''' Returns the position in bytes, or -1 on error.
    ''' </summary>
    Friend Shared Function GetBassPosition(handle As Integer) As Long
        Return Bass.BASS_ChannelGetPosition(handle)
    End Function

    ''' <summary>
    ''' Converts a byte position to a waveform frame index, and FramesToBytes converts back.
    ''' </summary>
    Friend Shared Function PositionToFrames(wave As WaveForm, position As Long) As Integer
        Return wave.Position2Frames(position)
    End Function

    Friend Shared Function FramesToBytes(wave As WaveForm, frame As Integer) As Long
        Return wave.Frame2Bytes(frame)
    End Function

    ''' <summary>
    ''' A Double argument selects the seconds overload of Position2Frames, while the Long passed in
    ''' PositionToFrames is read as bytes.
    ''' </summary>
    Friend Shared Function SecondsToFrames(wave As WaveForm, seconds As Double) As Integer
        Return wave.Position2Frames(seconds)
    End Function

    Friend Shared Function GetWaveBuffer(wave As WaveForm) As WaveForm.WaveBuffer
        Return wave.Wave
    End Function

    ''' <summary>
    ''' When UseVisualStyleBackColor is True, the visual style background is drawn instead of
    ''' BackColor.
    ''' </summary>
    Friend Shared Sub SetUseVisualStyle(button As ButtonBase, value As Boolean)
        button.UseVisualStyleBackColor = value
    End Sub

    Friend Shared Sub SetButtonBackColor(button As ButtonBase, value As Color)
        button.BackColor = value
    End Sub

    Friend Shared Sub SetLoopPlayer(player As TrackPlayer, value As Boolean)
        player.LoopPlayer = value
    End Sub

    Friend Shared Sub SetLoudness(song As SongData, value As Double)
        song.Loudness = value
    End Sub

    Friend Shared Function SetPlayerPosition(player As TrackPlayer, position As Long) As Boolean
        Return player.SetPosition(position)
    End Function

    Friend Shared Function GetSoundCardItem(card As SoundCard, cardType As SoundCard.CardTypes) As SoundCard.Item
        Return card.Card(cardType)
    End Function

    ''' <summary>
    ''' Selects the device that later BASS calls on this thread use, and returns False when that
    ''' device is not initialized.
    ''' </summary>
    Friend Shared Function SetBassDevice(device As Integer) As Boolean
        Return Bass.BASS_SetDevice(device)
    End Function

    Friend Shared Function IsWaveRendered(wave As WaveForm) As Boolean
        Return wave.IsRendered
    End Function

    Friend Shared Function GetSongPath(song As SongData) As String
        Return song.Path
    End Function

    Friend Shared Function SetCuePoints(fileName As String, ByRef value1 As Double, ByRef value2 As Double, ByRef value3 As Double, value4 As Double, value5 As Double, value6 As Double) As Boolean
        Return garraVan.Tracks.SetCuePoints(fileName, value1, value2, value3, value4, value5, value6)
    End Function

    ''' <summary>
    ''' CInt rounds halves to even, so 2.5 gives 2 and 3.5 gives 4. Values outside the Integer range
    ''' throw OverflowException.
    ''' </summary>
    Friend Shared Function DecimalToInt(value As Decimal) As Integer
        Return CInt(value)
    End Function

    Friend Shared Function GetRemainingString(player As TrackPlayer) As String
        Return player.RemainingString
    End Function

    ''' <summary>
    ''' Reports whether the channel is stopped, playing, paused or stalled.
    ''' </summary>
    Friend Shared Function GetChannelActive(handle As Integer) As BASSActive
        Return Bass.BASS_ChannelIsActive(handle)
    End Function

    Friend Shared Function ClearVolumePoints(wave As WaveForm) As Boolean
        Return wave.ClearAllVolumePoints()
    End Function

    Friend Shared Function AddVolumePoint(wave As WaveForm, position As Double, level As Single) As Boolean
        Return wave.AddVolumePoint(position, level)
    End Function

    Friend Shared Function GetLoudness(song As SongData) As Double
        Return song.Loudness
    End Function

    Friend Shared Function GetVolumePointCount(wave As WaveForm) As Integer
        Return wave.GetVolumePointCount()
    End Function

    Friend Shared Function GetVolumePoint(wave As WaveForm, index As Integer) As WaveForm.VolumePoint
        Return wave.GetVolumePoint(index)
    End Function

    ''' <summary>
    ''' Each node pairs a position with a volume level, and the envelope is applied through
    ''' SetFxParameters.
    ''' </summary>
    Friend Shared Function CreateVolumeEnvelope(nodes As BASS_BFX_ENV_NODE()) As BASS_BFX_VOLUME_ENV
        Return New BASS_BFX_VOLUME_ENV(nodes)
    End Function

    ''' <summary>
    ''' Returns False when the handle is not a valid effect or the parameter object does not match
    ''' its type.
    ''' </summary>
    Friend Shared Function SetFxParameters(handle As Integer, parameters As Object) As Boolean
        Return Bass.BASS_FXSetParameters(handle, parameters)
    End Function

    Friend Shared Function IsButtonSelected(button As HoverGradientButton) As Boolean
        Return button.Selected
    End Function

    Friend Shared Function GetBPosition(song As SongData) As Long
        Return song.BPosition
    End Function

    Friend Shared Function ShowMessageBox(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
        Return MessageBox.Show(text, caption, buttons, icon)
    End Function

    Friend Shared Function RemoveWaveMarker(wave As WaveForm, name As String) As Boolean
        Return wave.RemoveMarker(name)
    End Function

    ''' <summary>
    ''' The callback receives render progress, and the control is used for display.
    ''' </summary>
    Friend Shared Function CreateWaveForm(fileName As String, callback As WAVEFORMPROC, ctrl As Control) As WaveForm
        Return New WaveForm(fileName, callback, ctrl)
    End Function

    ''' <summary>
    ''' FrameResolution is in seconds per frame, so 0.02 gives 50 frames per second and a 180 s
    ''' track 9000 frames.
    ''' </summary>
    Friend Shared Sub SetFrameResolution(wave As WaveForm, value As Double)
        wave.FrameResolution = value
    End Sub

    Friend Shared Sub SetCallbackFrequency(wave As WaveForm, value As Integer)
        wave.CallbackFrequency = value
    End Sub

    Friend Shared Sub SetVolumeCurveZeroLevel(wave As WaveForm, value As Boolean)
        wave.VolumeCurveZeroLevel = value
    End Sub

    Friend Shared Sub SetDrawVolume(wave As WaveForm, value As WaveForm.VOLUMEDRAWTYPE)
        wave.DrawVolume = value
    End Sub

    Friend Shared Sub SetColorBackground(wave As WaveForm, value As Color)
        wave.ColorBackground = value
    End Sub

    Friend Shared Sub SetColorLeft(wave As WaveForm, value As Color)
        wave.ColorLeft = value
    End Sub

    Friend Shared Sub SetColorRight(wave As WaveForm, value As Color)
        wave.ColorRight = value
    End Sub

    Friend Shared Sub SetColorLeftEnvelope(wave As WaveForm, value As Color)
        wave.ColorLeftEnvelope = value
    End Sub

    Friend Shared Sub SetColorRightEnvelope(wave As WaveForm, value As Color)
        wave.ColorRightEnvelope = value
    End Sub

    Friend Shared Sub SetDrawEnvelope(wave As WaveForm, value As Boolean)
        wave.DrawEnvelope = value
    End Sub

    Friend Shared Sub SetColorMarker(wave As WaveForm, value As Color)
        wave.ColorMarker = value
    End Sub

    Friend Shared Sub SetDrawMarker(wave As WaveForm, value As WaveForm.MARKERDRAWTYPE)
        wave.DrawMarker = value
    End Sub

    Friend Shared Sub SetMarkerLength(wave As WaveForm, value As Single)
        wave.MarkerLength = value
    End Sub

    Friend Shared Function FileExists(fileName As String) As Boolean
        Return File.Exists(fileName)
    End Function

    Friend Shared Function IsChecked(box As CheckBox) As Boolean
        Return box.Checked
    End Function

    Friend Shared Function LoadWaveFormFromFile(wave As WaveForm, fileName As String, flag As Boolean) As Boolean
        Return wave.WaveFormLoadFromFile(fileName, flag)
    End Function

    ''' <summary>
    ''' With background True, rendering runs on a separate thread, and IsWaveRendered and
    ''' IsRenderingInProgress report how far it has got.
    ''' </summary>
    Friend Shared Function RenderStart(wave As WaveForm, background As Boolean, flags As BASSFlag) As Boolean
        Return wave.RenderStart(background, flags)
    End Function

    ''' <summary>
    ''' Ties the waveform's positions to the playing channel so that markers and playback line up.
    ''' </summary>
    Friend Shared Function SyncPlayback(wave As WaveForm, handle As Integer) As Boolean
        Return wave.SyncPlayback(handle)
    End Function

    Friend Shared Function GetWidth(ctrl As Control) As Integer
        Return ctrl.Width
    End Function

    Friend Shared Function GetHeight(ctrl As Control) As Integer
        Return ctrl.Height
    End Function

    ''' <summary>
    ''' Draws frames frameStart..frameEnd into a bitmap, whose size is usually taken from GetWidth
    ''' and GetHeight of the target control.
    ''' </summary>
    Friend Shared Function CreateBitmap(wave As WaveForm, width As Integer, height As Integer, frameStart As Integer, frameEnd As Integer, highQuality As Boolean) As Bitmap
        Return wave.CreateBitmap(width, height, frameStart, frameEnd, highQuality)
    End Function

    Friend Shared Sub SetBackgroundImage(ctrl As Control, value As Image)
        ctrl.BackgroundImage = value
    End Sub

    Friend Shared Function IsRenderingInProgress(wave As WaveForm) As Boolean
        Return wave.IsRenderingInProgress
    End Function
#End Region

End Class
