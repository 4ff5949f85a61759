' Applies the edit form's changes to the current song and measures a media file's duration by
' running an external process. ApplyAndClose saves cue data, player id and loudness to the track
' and reloads it. It then either stops the channel and hands the song to the playback holder, or
' pushes the edited song into the matching plugin or playlist entry and disposes it.
' RunDurationProbe and OnDurationDoWork both parse numeric text before the first slash of matching
' output lines.
Imports System.ComponentModel
Imports System.IO
Imports Un4seen.Bass.Misc
Imports garraVan

Partial Public Class MainForm
	Inherits Form

	Private Sub ApplyAndClose(sender As Object, e As EventArgs)
		CurrentSong.TrackData.CueTimes = SerializeTrackData()
		' The old player id is kept because SetPlayerId overwrites it with CueIndex; it is used to
		' stop the channel or written back before the song is disposed.
		Dim playerId As Integer = CurrentSong.TrackData.PlayerID
		SetPlayerId(CurrentSong.TrackData, CueIndex)
		SetBs1770(CurrentSong.TrackData, CDbl(FileLoudnessInput.Value))

		' Debug logging errors are swallowed so a failed write never blocks applying the edit.
		If Vars.DebugOn Then
			Try
				Using writer As StreamWriter = CreateStreamWriter("")
					WriteText(writer, ConcatStrings(New String() {GetSongPath(CurrentSong.TrackData), "", CurrentSong.TrackData.CueTimes, Environment.NewLine, Environment.NewLine}))
				End Using
			Catch ex As Exception
			End Try
		End If

		LoadTrack()

		If SongPath = Nothing Then
			StopChannel(playerId)
			PlaybackStateHolder.Player = CurrentSong
		Else
			' Only the first plugin whose name equals SongPath is updated, since Exit For ends the
			' search.
			For Each plugin As IPlugin In Screens.Current.Host.Plugins
				If GetPluginName(plugin) = SongPath Then
					If GetPluginName(plugin) <> "Playlist" Then
						AddTrackToPlugin(plugin, CurrentSong, -100, LoopCount)
					Else
						' Playlist entries are matched by track ID; only the first match is
						' replaced and flags the host playlist as changed.
						For i As Integer = 0 To Vars.Playlist.Count - 1
							If Vars.Playlist(i).TrackData.ID = CurrentSong.TrackData.ID Then
								Vars.Playlist(i) = CurrentSong
								Screens.Current.Host.PlaylistChanged = True
								Exit For
							End If
						Next
					End If
					Exit For
				End If
			Next

			SetPlayerId(CurrentSong.TrackData, playerId)
			StopTrackPlayer(CurrentSong)
			CurrentSong.Dispose()
		End If

		Close()
	End Sub

	Private Sub OnAddMarkerClick(sender As Object, e As EventArgs)
		AddMarkerAt(GetBPosition(CurrentSong.TrackData))
	End Sub

	Private Sub AddMarkerAt(pos As Long)
		' The marker's name ends with the count taken before adding, so with three markers the new
		' one ends in 3.
		Dim newMarker As New Marker2("" & IntToString(Markers.Count), pos)
		Markers.Add(newMarker)

		' Every marker, not only the new one, is passed to the waveform on each add.
		For Each item As Marker2 In Markers
			_waveForm.AddMarker(item.Path, item.Position)
		Next

		RefreshWaveform(False)
		RefreshWaveform(False)
	End Sub

	Public Function GetDurationAsync(path As String) As Task(Of Decimal)
		Return Task.Run(Function() RunDurationProbe(path))
	End Function

	Public Function RunDurationProbe(path As String) As Decimal
		Dim line As String
		Dim parts As String()
		' -1000 is returned when the path is null, the file is missing, the process throws, or no
		' line parses as a number.
		Dim result As Decimal = -1000D

		If path IsNot Nothing AndAlso FileExists(StringToString(path)) Then
			Try
				Using proc As New Process With {
					.StartInfo = New ProcessStartInfo With {
						.FileName = Application.StartupPath & "",
						.Arguments = "" & StringToString(path) & "",
						.UseShellExecute = False,
						.RedirectStandardOutput = True,
						.CreateNoWindow = True
					}
				}
				proc.Start()

				Do Until proc.StandardOutput.EndOfStream
					line = proc.StandardOutput.ReadLine()
					If line.StartsWith("") Then
						line = line.Replace("", "").Trim()
						line = line.Replace("", "").Trim()
						' For a line like "12.5 / 30" the first part trims to 12.5; later matching
						' lines overwrite earlier ones, so the last numeric line wins.
						parts = line.Split(New Char() {"/"c})
						If IsNumeric(parts(0).Trim()) Then
							result = CDec(parts(0).Trim())
						End If
					End If
				Loop
				proc.WaitForExit()
				End Using
			Catch ex As Exception
				' Errors are shown to the user; result keeps the sentinel unless a value was
				' already parsed.
				MsgBox("" & ex.Message, MsgBoxStyle.OkOnly, Nothing)
			End Try
		End If

		Return result
	End Function

	Private Sub OnDurationDoWork(sender As Object, e As DoWorkEventArgs)
		Dim line As String

		' Unlike RunDurationProbe, e.Result stays unset when nothing parses, and the process is
		' not waited on after its output ends.
		If ObjectToString(GetWorkerArgument(e)) IsNot Nothing AndAlso FileExists(ObjectToString(GetWorkerArgument(e))) Then
			Try
				Using proc As New Process With {
					.StartInfo = New ProcessStartInfo With {
						.FileName = Application.StartupPath & "",
						.Arguments = "" & ObjectToString(GetWorkerArgument(e)) & "",
						.UseShellExecute = False,
						.RedirectStandardOutput = True,
						.CreateNoWindow = True
					}
				}
				proc.Start()

				Do Until proc.StandardOutput.EndOfStream
					line = proc.StandardOutput.ReadLine()
					If line.StartsWith("") Then
						line = line.Replace("", "").Trim()
						line = line.Replace("", "").Trim()
						If IsNumeric(line.Split(New Char() {"/"c})(0).Trim()) Then
							e.Result = CDec(line.Split(New Char() {"/"c})(0).Trim())
						End If
					End If
				Loop
				End Using
			Catch ex As Exception
				MsgBox("" & ex.Message, MsgBoxStyle.OkOnly, Nothing)
			End Try
		End If
	End Sub

	Private Sub OnProgressChanged(sender As Object, e As ProgressChangedEventArgs)
	End Sub

	Private Sub OnProbeCompleted(sender As Object, e As RunWorkerCompletedEventArgs)
	End Sub

End Class
