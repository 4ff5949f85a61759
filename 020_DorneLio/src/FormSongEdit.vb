' Cue-point editor form: it opens one track as a BASS stream on the cue sound card, renders its
' waveform in the background and lets the user place six markers (start, intro, loop in, loop out,
' outro, end), held in milliseconds in spin boxes. Before the form loads, the caller sets
' NewSongPath, and Form1 must be set before saving. Load then runs LoadTrack, which calls
' SetupWaveForm, GetDuration and AddMarkers in that order. The stream handle CueSong, the waveform
' object and ModuleSettings.TempCue are shared by all handlers: TempCue supplies stored cue text
' on load and receives the rebuilt cue string on save. A BASSTimer redraws the moving play line as
' a transparent overlay above the waveform bitmap.
Imports Un4seen.Bass
Imports Un4seen.Bass.Bass
Imports Un4seen.Bass.Misc

Public Partial Class FormSongEdit
	
	''' <summary>
	''' Language code and translation file name used as the lookup pair by LoadLanguage and
	''' GenerateLang.
	''' </summary>
	Dim newLanguage As String = ModuleSettings.AppLanguage
	Dim newFile As String = "Cue Editor.xml"
	
	Dim MyClasses As Classes = New Classes()
	''' <summary>
	''' BASS stream handle for the loaded track; 0 means no stream, which BPlayClick checks before
	''' playing.
	''' </summary>
	Dim CueSong As Integer
	''' <summary>
	''' Track length in milliseconds, rounded to three decimals by GetDuration; Timer1Tick divides
	''' it by 1000 to get seconds.
	''' </summary>
	Private SongDuration As Double
	Private SongPosition As Double
	Private songType As Integer
	Dim RemainingTime As Double
	''' <summary>
	''' Silence-detected start and end of the track in seconds (not milliseconds), converted to byte
	''' positions for the START and END markers.
	''' </summary>
	Dim CueIn As Double
	Dim CueOut As Double
	Dim SongID As Integer
	Dim SongPath As String
	Private m_Form1 As FormSongDetails

	''' <summary>
	''' Zoom window in waveform frames plus its start in bytes; _zoomDistance is the window length
	''' handed to Position2Frames, and the window only slides while _zoomed is True.
	''' </summary>
	Private _zoomStart As Integer = -1
	Private _zoomStartBytes As Long = -1
	Private _zoomEnd As Integer = -1
	Private _zoomDistance As Single = 5
	Private _zoomed As Boolean = False
	
	''' <summary>
	''' Created in the Load handler with a 50 ms interval and stopped and unhooked in FormClosing.
	''' </summary>
	Private _updateTimer As BASSTimer = Nothing
	Private _updateInterval As Integer = 50
	''' <summary>
	''' Counts 1 to 5 and wraps, so the play line is redrawn on only some ticks.
	''' </summary>
	Private _tickCounter As Integer
	
	Private wf As WaveForm
	''' <summary>
	''' Flips on every normal-quality DrawWave call so that only every second call draws; this is
	''' why callers invoke DrawWave twice in a row.
	''' </summary>
	Private IsDrawing As Boolean
	
	Public Sub New()
		' Required for Windows Form Designer support
		InitializeComponent()
	End Sub
	
	''' <summary>
	''' Owning details form; BSaveClick writes the cue string to its SetCueData, so this must be set
	''' before saving.
	''' </summary>
	Public Property Form1 As FormSongDetails
		Get
			Return m_Form1
		End Get
		Set
			m_Form1 = value
		End Set
	End Property
	
	Public WriteOnly Property NewSongID As Integer
		Set
			SongID = value
		End Set
	End Property
	
	Public WriteOnly Property NewSongPath As String
		Set
			SongPath = value
		End Set
	End Property
	
	''' <summary>
	''' Walks every control in tab order, including nested ones, and replaces its text with the
	''' translation keyed by the control's Name. A missing or empty translation leaves the designer
	''' text in place.
	''' </summary>
	Private Sub LoadLanguage
		Me.Text = Language.GetString(newLanguage, newFile, "MainTitle")
		TopLabel.Text = Language.GetString(newLanguage, newFile, "MainTitle")
		Dim ctlCurrent As Control
		ctlCurrent = Me.GetNextControl(Me, True)
		Do Until ctlCurrent Is Nothing
			If (TypeOf(ctlCurrent) Is Button OR _
			   TypeOf(ctlCurrent) Is Label OR _
			   TypeOf(ctlCurrent) Is TextBox OR _
			   TypeOf(ctlCurrent) Is GroupBox OR _
			   TypeOf(ctlCurrent) Is CheckBox OR _
			   TypeOf(ctlCurrent) Is Lybra.Forms.Controls.HoverGradientButton OR _
			   TypeOf(ctlCurrent) Is grpfrmRDJ.GradientLabel OR _
			   TypeOf(ctlCurrent) Is grpfrmRDJ.GradientLabel) AndAlso Language.GetString(newLanguage, newFile, ctlCurrent.Name).Length > 0 Then
			   ctlCurrent.Text = Language.GetString(newLanguage, newFile, ctlCurrent.Name)
			End If
			ctlCurrent = Me.GetNextControl(ctlCurrent, True)
		Loop
		ctlCurrent = Nothing
	End Sub
	
	''' <summary>
	''' Inverse of LoadLanguage: writes each non-empty control text into the English file under the
	''' control's Name, producing the keys LoadLanguage later reads.
	''' </summary>
	Private Sub GenerateLang
		Dim ctlCurrent As Control
		ctlCurrent = Me.GetNextControl(Me, True)
		Do Until ctlCurrent Is Nothing
			If (TypeOf(ctlCurrent) Is Button OR _
			   TypeOf(ctlCurrent) Is Label OR _
			   TypeOf(ctlCurrent) Is CheckBox OR _
			   TypeOf(ctlCurrent) Is TabPage OR _
			   TypeOf(ctlCurrent) Is Lybra.Forms.Controls.HoverGradientButton OR _
			   TypeOf(ctlCurrent) Is grpfrmRDJ.GradientLabel OR _
			   TypeOf(ctlCurrent) Is grpfrmRDJ.GradientLabel OR _
			   TypeOf(ctlCurrent) Is GroupBox) AndAlso
			   ctlCurrent.Text.Length > 0 Then
			   	Language.SetString("English", newFile, ctlCurrent.Name, ctlCurrent.Text)
			End If
			ctlCurrent = Me.GetNextControl(ctlCurrent, True)
		Loop
	End Sub

	''' <summary>
	''' Frees the current stream and clears the form so a different track can be loaded: spin boxes,
	''' duration, stored cue text and waveform image.
	''' </summary>
	Public Function NewLoad(reloadMe as Boolean) As Boolean
		BASS_SetDevice(ModuleSettings.CueSoundcard)
		BASS_ChannelStop(CueSong)
		Bass.BASS_StreamFree(CueSong)
		CueSong = 0
		' The maximum is raised before each value is zeroed, which keeps zero in range whatever
		' maximum the previous track left behind.
		nStart.Maximum = 10000
		nIntro.Maximum = 10000
		nPrevIn.Maximum = 10000
		nPrevOut.Maximum = 10000
		nOutro.Maximum = 10000
		nEnd.Maximum = 10000
		nStart.Value = 0
		nIntro.Value = 0
		nPrevIn.Value = 0
		nPrevOut.Value = 0
		nOutro.Value = 0
		nEnd.Value = 0
		SongDuration = 0
		ModuleSettings.TempCue = Nothing
		waveFormBox.BackgroundImage = Nothing
	End Function
	
	''' <summary>
	''' Fills the spin boxes from stored cue text and places matching markers. Values are
	''' milliseconds, divided by 1000 for the seconds-to-bytes call; for example 12500 becomes 12.5
	''' s. Nothing happens when the text is Nothing.
	''' </summary>
	Private Function AddMarkers(ByVal cueData As String) As Boolean
		If cueData <> Nothing Then
			Dim secSTA As Double = MyClasses.SplitSongCue(cueData, "sta=")
			Dim secINT As Double = MyClasses.SplitSongCue(cueData, "int=")
			Dim secPIN As Double = MyClasses.SplitSongCue(cueData, "pin=")
			Dim secPOU As Double = MyClasses.SplitSongCue(cueData, "pou=")
			Dim secOUT As Double = MyClasses.SplitSongCue(cueData, "out=")
			Dim secEND As Double = MyClasses.SplitSongCue(cueData, "end=")
			nStart.Value = secSTA
			nIntro.Value = secINT
			nPrevIn.Value = secPIN
			nPrevOut.Value = secPOU
			nOutro.Value = secOUT
			nEnd.Value = secEND
			' START is always placed; the other five markers are added only when their value is
			' above zero, so unset points leave no marker.
			wf.AddMarker("START",BASS_ChannelSeconds2Bytes(CueSong, secSTA/1000))
			If secINT > 0 Then wf.AddMarker("INTRO",BASS_ChannelSeconds2Bytes(CueSong, secINT/1000))
			If secPIN > 0 Then wf.AddMarker("LOOP IN",BASS_ChannelSeconds2Bytes(CueSong, secPIN/1000))
			If secPOU > 0 Then wf.AddMarker("LOOP OUT",BASS_ChannelSeconds2Bytes(CueSong, secPOU/1000))
			If secOUT > 0 Then wf.AddMarker("OUTRO",BASS_ChannelSeconds2Bytes(CueSong, secOUT/1000))
			If secEND > 0 Then wf.AddMarker("END",BASS_ChannelSeconds2Bytes(CueSong, secEND/1000))
			DrawWave
			secSTA = 0
			secINT = 0
			secPIN = 0
			secPOU = 0
			secOUT = 0
			secEND = 0
		End If
	End Function
	
	''' <summary>
	''' Reopens the stream with speaker flags chosen by the cue channel setting (0 default, 1 front,
	''' 2 rear). PRESCAN gives exact seek and length values, and FLOAT matches the float rendering
	''' in SetupWaveForm.
	''' </summary>
	Private Function LoadTrack(ByVal NewSongID As Integer) As Boolean
		BASS_SetDevice(ModuleSettings.CueSoundcard)
		BASS_ChannelStop(CueSong)
		Bass.BASS_StreamFree(CueSong)
		Select Case ModuleSettings.CueSoundChannel
			Case 0
			CueSong = BASS_StreamCreateFile(SongPath, 0, 0, BASSFlag.BASS_STREAM_PRESCAN Or BASSFlag.BASS_SAMPLE_FLOAT)
			Case 1
			CueSong = BASS_StreamCreateFile(SongPath, 0, 0, BASSFlag.BASS_SPEAKER_FRONT Or BASSFlag.BASS_STREAM_PRESCAN Or BASSFlag.BASS_SAMPLE_FLOAT)
			Case 2
			CueSong = BASS_StreamCreateFile(SongPath, 0, 0, BASSFlag.BASS_SPEAKER_REAR Or BASSFlag.BASS_STREAM_PRESCAN Or BASSFlag.BASS_SAMPLE_FLOAT)
		End Select
		' Order matters: GetDuration and AddMarkers add markers to the waveform object, so
		' SetupWaveForm must create it first. AddMarkers runs last, so stored cue values are
		' applied after the detected start and end.
		If Not CueSong = 0 Then
			SetupWaveForm()
			_updateTimer.Start()
			GetDuration
			AddMarkers(ModuleSettings.TempCue)
		End If
	End Function
	
	''' <summary>
	''' Sets the duration from the stream length and caps every spin box at it. It then picks START
	''' and END either by silence detection or as 0 and 100 ms before the end.
	''' </summary>
	Private Sub GetDuration()
		Dim len as Double = BASS_ChannelGetLength(CueSong)
		' Bytes to seconds to milliseconds: a 180.5 s track gives 180500.
		SongDuration = BASS_ChannelBytes2Seconds(CueSong, len) * 1000
		SongDuration = Math.Round(SongDuration, 3)
		len = 0

		lbTotalTime.Text = Utils.FixTimespan(SongDuration / 1000, "HHMMSS")
		nStart.Maximum = SongDuration
		nIntro.Maximum = SongDuration
		nPrevIn.Maximum = SongDuration
		nPrevOut.Maximum = SongDuration
		nOutro.Maximum = SongDuration
		nEnd.Maximum = SongDuration
		CueIn = 0
		CueOut = 0
		'Detect Cue
		If ModuleSettings.RemoveSilence = True Then
			' DetectCuePoints returns CueIn and CueOut in seconds, scaled here by 1000; an end
			' point at or past the full length is pulled back to duration minus 100 ms.
			Utils.DetectCuePoints(SongPath, 0.1, CueIn, CueOut, ModuleSettings.STARTThreshold, ModuleSettings.ENDThreshold, 0)
			If CueIn < 0 Then nStart.Value = 0 else nStart.Value = CueIn * 1000
			If CueOut * 1000 >= SongDuration Then nEnd.Value = SongDuration - 100 else nEnd.Value = CueOut * 1000
		Else
			' Example: duration 180500 gives nEnd 180400 and CueOut 180.4 s, so the END marker
			' sits 100 ms before the end.
			nStart.Value = 0
			nEnd.Value = SongDuration - 100
			CueIn = nStart.Value
			CueOut = nEnd.Value / 1000
		End If
		wf.AddMarker("START",BASS_ChannelSeconds2Bytes(CueSong,CueIn))
		If CueOut > 0 Then wf.AddMarker("END",BASS_ChannelSeconds2Bytes(CueSong,CueOut))
		DrawWave
	End Sub

	''' <summary>
	''' Rebuilds the cue string from the spin boxes, skipping zero values. With start 1200, end
	''' 180000 and the rest 0, the result is "&amp;sta=1200&amp;end=180000". The same string is
	''' stored in TempCue and returned.
	''' </summary>
	Private Function MakeSongCuePoints() As String
		ModuleSettings.TempCue = Nothing
		If nStart.text > 0 Then ModuleSettings.TempCue = ModuleSettings.TempCue & "&sta=" & nStart.text
		If nIntro.text > 0 Then ModuleSettings.TempCue = ModuleSettings.TempCue & "&int=" & nIntro.text
		If nPrevIn.text > 0 Then ModuleSettings.TempCue = ModuleSettings.TempCue & "&pin=" & nPrevIn.text
		If nPrevOut.text > 0 Then ModuleSettings.TempCue = ModuleSettings.TempCue & "&pou=" & nPrevOut.text
		If nOutro.text > 0 Then ModuleSettings.TempCue = ModuleSettings.TempCue & "&out=" & nOutro.text
		If nEnd.text > 0 Then ModuleSettings.TempCue = ModuleSettings.TempCue & "&end=" & nEnd.text
		Return ModuleSettings.TempCue
	End Function
	
	#Region "Cue Points"
	''' <summary>
	''' Each Set button takes the current play position in bytes, moves that marker there and stores
	''' it as whole milliseconds; a position of 12.3456 s becomes 12346.
	''' </summary>
	Private Sub BSetStartClick(sender As Object, e As EventArgs)
		Dim _pos As Long = BASS_ChannelGetPosition(CueSong)
		Dim result As Boolean = wf.AddMarker("START",_pos)
		If result Then 
			DrawWave
			DrawWave
		End If
		nStart.Value = Math.Round(BASS_ChannelBytes2Seconds(CueSong, _pos) * 1000, 0)
	End Sub
	''' <summary>
	''' Each Test button seeks to the spin box value converted to seconds and plays from there
	''' without restarting the track.
	''' </summary>
	Private Sub BTestStartClick(sender As Object, e As EventArgs)
		BASS_SetDevice(ModuleSettings.CueSoundcard)
		BASS_ChannelSetPosition(CueSong, nStart.Value / 1000)
		BASS_ChannelPlay(CueSong, False)
		If wf.IsRendered = True Then 
			DrawWave()
			DrawWave()
		End If
	End Sub	
	''' <summary>
	''' Each ValueChanged handler runs only after rendering has finished and while the stream is
	''' active. It moves the marker to the new value, then seeks and plays there so the change can
	''' be heard. The guard also stops the assignments in AddMarkers and GetDuration from starting
	''' playback while loading.
	''' </summary>
	Private Sub NStartValueChanged(sender As Object, e As EventArgs)
		If wf.IsRendered AND BASS_ChannelIsActive(CueSong) Then
			Dim len As Long
			Dim secs As Double = Double.Parse(nStart.Value / 1000)
			BASS_SetDevice(ModuleSettings.CueSoundcard)
			len = BASS_ChannelSeconds2Bytes(CueSong, secs)
			Dim result As Boolean = wf.AddMarker("START", len)
			If result Then 
				DrawWave()
				DrawWave()
			End If
			BASS_ChannelSetPosition(CueSong, secs)
			BASS_ChannelPlay(CueSong, False)
		End If
	End Sub

	Private Sub BSetIntroClick(sender As Object, e As EventArgs)
		Dim _pos As Long = BASS_ChannelGetPosition(CueSong)
		Dim result As Boolean = wf.AddMarker("INTRO",_pos)
		If result Then 
			DrawWave
			DrawWave
		End If
		nIntro.Value = Math.Round(BASS_ChannelBytes2Seconds(CueSong, _pos) * 1000, 0)
	End Sub
	Private Sub BTestIntroClick(sender As Object, e As EventArgs)
		BASS_SetDevice(ModuleSettings.CueSoundcard)
		BASS_ChannelSetPosition(CueSong, nIntro.Value / 1000)
		BASS_ChannelPlay(CueSong, False)
		If wf.IsRendered = True Then 
			DrawWave()
			DrawWave()
		End If
	End Sub
	Private Sub NIntroValueChanged(sender As Object, e As EventArgs)
		If wf.IsRendered AND BASS_ChannelIsActive(CueSong) Then
			Dim len As Long
			Dim secs As Double = Double.Parse(nIntro.Value / 1000)
			BASS_SetDevice(ModuleSettings.CueSoundcard)
			len = BASS_ChannelSeconds2Bytes(CueSong, secs)
			Dim result As Boolean = wf.AddMarker("INTRO", len)
			If result Then 
				DrawWave()
				DrawWave()
			End If
			BASS_ChannelSetPosition(CueSong, secs)
			BASS_ChannelPlay(CueSong, False)
		End If
	End Sub
	
	Private Sub BSetPrevInClick(sender As Object, e As EventArgs)
		Dim _pos As Long = BASS_ChannelGetPosition(CueSong)
		Dim result As Boolean = wf.AddMarker("LOOP IN",_pos)
		If result Then 
			DrawWave
			DrawWave
		End If
		nPrevIn.Value = Math.Round(BASS_ChannelBytes2Seconds(CueSong, _pos) * 1000, 0)
	End Sub
	Private Sub BTestPrevInClick(sender As Object, e As EventArgs)
		BASS_SetDevice(ModuleSettings.CueSoundcard)
		BASS_ChannelSetPosition(CueSong, nPrevIn.Value / 1000)
		BASS_ChannelPlay(CueSong, False)
		If wf.IsRendered = True Then 
			DrawWave()
			DrawWave()
		End If
	End Sub
	Private Sub NPrevInValueChanged(sender As Object, e As EventArgs)
		If wf.IsRendered AND BASS_ChannelIsActive(CueSong) Then
			Dim len As Long
			Dim secs As Double = Double.Parse(nPrevIn.Value / 1000)
			BASS_SetDevice(ModuleSettings.CueSoundcard)
			len = BASS_ChannelSeconds2Bytes(CueSong, secs)
			Dim result As Boolean = wf.AddMarker("LOOP IN", len)
			If result Then 
				DrawWave()
				DrawWave()
			End If
			BASS_ChannelSetPosition(CueSong, secs)
			BASS_ChannelPlay(CueSong, False)
		End If
	End Sub
	
	Private Sub BSetPrevOutClick(sender As Object, e As EventArgs)
		Dim _pos As Long = BASS_ChannelGetPosition(CueSong)
		Dim result As Boolean = wf.AddMarker("LOOP OUT",_pos)
		If result Then 
			DrawWave
			DrawWave
		End If
		nPrevOut.Value = Math.Round(BASS_ChannelBytes2Seconds(CueSong, _pos) * 1000, 0)
	End Sub
	Private Sub BTestPrevOutClick(sender As Object, e As EventArgs)
		BASS_SetDevice(ModuleSettings.CueSoundcard)
		BASS_ChannelSetPosition(CueSong, nPrevOut.Value / 1000)
		BASS_ChannelPlay(CueSong, False)
		If wf.IsRendered = True Then 
			DrawWave()
			DrawWave()
		End If
	End Sub
	
	Private Sub NPrevOutValueChanged(sender As Object, e As EventArgs)
		If wf.IsRendered AND BASS_ChannelIsActive(CueSong) Then
			Dim len As Long
			Dim secs As Double = Double.Parse(nPrevOut.Value / 1000)
			BASS_SetDevice(ModuleSettings.CueSoundcard)
			len = BASS_ChannelSeconds2Bytes(CueSong, secs)
			Dim result As Boolean = wf.AddMarker("LOOP OUT", len)
			If result Then 
				DrawWave()
				DrawWave()
			End If
			BASS_ChannelSetPosition(CueSong, secs)
			BASS_ChannelPlay(CueSong, False)
		End If
	End Sub
	Private Sub BSetOutroClick(sender As Object, e As EventArgs)
		Dim _pos As Long = BASS_ChannelGetPosition(CueSong)
		Dim result As Boolean = wf.AddMarker("OUTRO",_pos)
		If result Then 
			DrawWave
			DrawWave
		End If
		nOutro.Value = Math.Round(BASS_ChannelBytes2Seconds(CueSong, _pos) * 1000, 0)
	End Sub
	Private Sub BTestOutroClick(sender As Object, e As EventArgs)
		BASS_SetDevice(ModuleSettings.CueSoundcard)
		BASS_ChannelSetPosition(CueSong, nOutro.Value / 1000)
		BASS_ChannelPlay(CueSong, False)
		If wf.IsRendered = True Then 
			DrawWave()
			DrawWave()
		End If
	End Sub
	
	Private Sub NOutroValueChanged(sender As Object, e As EventArgs)
		if wf.IsRendered AND BASS_ChannelIsActive(CueSong) Then
			Dim len as Long
			Dim secs as Double
			secs = Double.Parse(nOutro.Value /1000)
			BASS_SetDevice(ModuleSettings.CueSoundcard)
			len = BASS_ChannelSeconds2Bytes(CueSong, secs)
			Dim result As Boolean = wf.AddMarker("OUTRO", len)
			If result Then 
				DrawWave()
				DrawWave()
			End If
			BASS_ChannelSetPosition(CueSong, secs)
			BASS_ChannelPlay(CueSong, False)
		End If
	End Sub
	
	Private Sub BSetEndClick(sender As Object, e As EventArgs)
		Dim _pos As Long = BASS_ChannelGetPosition(CueSong)
		Dim result As Boolean = wf.AddMarker("END",_pos)
		If result Then 
			DrawWave
			DrawWave
		End If
		nEnd.Value = Math.Round(BASS_ChannelBytes2Seconds(CueSong, _pos) * 1000, 0)
	End Sub
		
	Private Sub BTestEndClick(sender As Object, e As EventArgs)
		BASS_SetDevice(ModuleSettings.CueSoundcard)
		BASS_ChannelSetPosition(CueSong, nEnd.Value / 1000)
		BASS_ChannelPlay(CueSong, False)
		If wf.IsRendered = True Then 
			DrawWave()
			DrawWave()
		End If
	End Sub
	
	Private Sub NEndValueChanged(sender As Object, e As EventArgs)
		if wf.IsRendered AND BASS_ChannelIsActive(CueSong) Then
			Dim len as Long
			Dim secs as Double
			secs = Double.Parse(nEnd.Value /1000)
			BASS_SetDevice(ModuleSettings.CueSoundcard)
			len = BASS_ChannelSeconds2Bytes(CueSong, secs)
			Dim result As Boolean = wf.AddMarker("END", len)
			If result Then 
				DrawWave()
				DrawWave()
			End If
			BASS_ChannelSetPosition(CueSong, secs)
			BASS_ChannelPlay(CueSong, False)
		End If
	End Sub
	
	''' <summary>
	''' Stops, then plays with restart True, so playback begins from the top of the track; with no
	''' stream it logs the BASS error code instead.
	''' </summary>
	Private Sub BPlayClick(sender As Object, e As EventArgs)
		If NOT CueSong = 0 Then
			BASS_SetDevice(ModuleSettings.CueSoundcard)
			BASS_ChannelStop(CueSong)
			BASS_ChannelPlay(CueSong, True)
		Else
			MyClasses.LogMe("#IMP005 Track Editor Audio Engine Error:" & BASS_ErrorGetCode(),True)
			Exit Sub
		End If
	End Sub
	
	Private Sub BStopClick(sender As Object, e As EventArgs)
		BASS_SetDevice(ModuleSettings.CueSoundcard)
		If BASS_ChannelIsActive(CueSong) Then BASS_ChannelStop(CueSong)
	End Sub
	
	Private Sub BCancelClick(sender As Object, e As EventArgs)
		Close
	End Sub
	
	''' <summary>
	''' The stream is freed before the cue string goes to the owning form; the form then closes, and
	''' FormClosing frees it again.
	''' </summary>
	Private Sub BSaveClick(sender As Object, e As EventArgs)
		BASS_SetDevice(ModuleSettings.CueSoundcard)
		BASS_ChannelStop(CueSong)
		Bass.BASS_StreamFree(CueSong)
		m_Form1.SetCueData = MakeSongCuePoints()
		Close
	End Sub
	#End Region
	
	''' <summary>
	''' Shows remaining time as the duration in seconds minus the current position in seconds; for
	''' example 180.5 − 60 gives 120.5 before formatting.
	''' </summary>
	Private Sub Timer1Tick(sender As Object, e As EventArgs)
		Try
			If BASS_ChannelIsActive(CueSong) Then
				BASS_SetDevice(ModuleSettings.CueSoundcard)
				SongPosition = BASS_ChannelGetPosition(CueSong) 'Position in bytes
				Dim PosR As Long = BASS_ChannelBytes2Seconds(CueSong, CLng(SongPosition))
				RemainingTime = SongDuration/1000 - PosR
				lbRemaining.Text = Utils.FixTimespan(RemainingTime, "HHMMSS")
			End If
		Catch ex As Exception
			MyClasses.LogMe("#IMP005 Timer Error: " & ex.Message,True)  
		End Try
	End Sub
	
	''' <summary>
	''' Releases resources in order: the timer and its handler first so no tick touches a freed
	''' stream, then the stream, then any render still running.
	''' </summary>
	Private Sub FormImportSongFormClosing(sender As Object, e As FormClosingEventArgs)
		If _updateTimer IsNot Nothing Then
			_updateTimer.Stop()
			RemoveHandler _updateTimer.Tick, AddressOf timerUpdate_Tick
		End If
		BASS_SetDevice(ModuleSettings.CueSoundcard)
		BASS_ChannelStop(CueSong)
		Bass.BASS_StreamFree(CueSong)
		If wf IsNot Nothing AndAlso wf.IsRenderingInProgress Then wf.RenderStop()
		wf = Nothing
		SongID = 0
	End Sub
	
	''' <summary>
	''' Sets every spin box minimum to 0, applies translations and creates the update timer before
	''' LoadTrack, because LoadTrack starts that timer.
	''' </summary>
	Private Sub FormImportSongLoad(sender As Object, e As EventArgs)
		Bass.BASS_SetDevice(ModuleSettings.CueSoundcard)
		If ModuleSettings.AlwaysOnTop = True Then Me.TopMost = True
		nStart.Minimum = 0
		nIntro.Minimum = 0
		nPrevIn.Minimum = 0
		nPrevOut.Minimum = 0
		nOutro.Minimum = 0
		nEnd.Minimum = 0
		LoadLanguage()
		_updateTimer = New BASSTimer(_updateInterval)
		AddHandler _updateTimer.Tick, AddressOf timerUpdate_Tick
		LoadTrack(SongID)
	End Sub
	
	#Region "Waveform Logic"
	
	''' <summary>
	''' Redraws the play line only while the stream is playing. The counter runs 1 to 5 and the line
	''' is drawn at 2, 3 and 4, which is three of every five 50 ms ticks.
	''' </summary>
	Private Sub timerUpdate_Tick(sender As Object, e As EventArgs)
		If (BASS_ChannelIsActive(CueSong) = BASSActive.BASS_ACTIVE_PLAYING) Then
			Dim songPos As Long = BASS_ChannelGetPosition(CueSong)
			Dim len As Long = BASS_ChannelGetLength(CueSong)
			_tickCounter += 1
			If (_tickCounter = 0 OR _tickCounter = 2 OR _tickCounter = 3 OR _tickCounter = 4) Then
				DrawWavePosition(songPos, len)
			End If
			If (_tickCounter = 5) Then _tickCounter = 0
		End If
	End Sub
	#End Region
	
	#Region "Waveform"
	
	''' <summary>
	''' Builds the waveform renderer for the same file with 0.01 s frames and white background, so
	''' the overlay can make white transparent. It starts rendering in the background and ties the
	''' renderer to the cue stream.
	''' </summary>
	Private Sub SetupWaveForm()
		wf = New WaveForm(SongPath, AddressOf MyWaveFormCallback, Me)
		wf.FrameResolution = 0.01
		wf.CallbackFrequency = 300 'step the calulation
		wf.ColorBackground = Color.White
		wf.ColorLeft = Color.MidnightBlue
		wf.ColorRight = Color.MidnightBlue
		wf.ColorLeftEnvelope = Color.GreenYellow
		wf.ColorRightEnvelope = Color.Green
		wf.DrawEnvelope = FALSE
		wf.ColorMarker = Color.Red
		wf.DrawMarker = CType(515, WaveForm.MARKERDRAWTYPE)
		wf.MarkerLength = 0.5
		wf.RenderStart(True, BASSFlag.BASS_SAMPLE_FLOAT)
		wf.SyncPlayback(CueSong)
	End Sub
	
	''' <summary>
	''' Draws partial previews while rendering runs; once finished, a high-quality draw bypasses the
	''' IsDrawing toggle so the final image always appears.
	''' </summary>
	Private Sub MyWaveFormCallback(framesDone As Integer, framesTotal As Integer, elapsedTime As TimeSpan, _
							finished As Boolean)
		DrawWave()
		If (finished) Then DrawWave(TRUE)
	End Sub
	
	''' <summary>
	''' Sets the full waveform as the box's background image, leaving the foreground Image free for
	''' the play-line overlay drawn by DrawWavePosition.
	''' </summary>
	Private Sub DrawWave(Optional highQuality As Boolean = False)
		If NOT highQuality Then
			IsDrawing = NOT IsDrawing
			If IsDrawing Then Return
		End If
		If wf IsNot Nothing Then
			waveFormBox.BackgroundImage = wf.CreateBitmap(waveFormBox.Width, waveFormBox.Height, _zoomStart, _zoomEnd, highQuality)
			If wf.IsRenderingInProgress Then Exit Sub
		Else
			waveFormBox.BackgroundImage = Nothing
		End If
	End Sub
	
	''' <summary>
	''' Draws a one-pixel vertical line at the play position on a transparent bitmap. Bytes per
	''' pixel is len / width: for 63,504,000 bytes across 600 px that is 105,840, so position
	''' 31,752,000 lands at x = 300.
	''' </summary>
	Private Sub DrawWavePosition(pos As Long, len As Long)
		Dim col As Color = wf.ColorRightEnvelope
		' An empty length or negative position clears the overlay instead of drawing.
		If len = 0 OrElse pos < 0 Then
			waveFormBox.Image = Nothing
		Else
			Dim bmp As Bitmap = Nothing
			Dim g As Graphics = Nothing
			Dim p As Pen = Nothing
			Dim stepper As Double = 0.0
			Try
				If _zoomed Then
					len = wf.Frame2Bytes(_zoomEnd) - _zoomStartBytes
					Dim dif As Integer = 10 '.ms
					' When the position comes within 10 frames (dif × bytes per frame) of the
					' window end, the window moves to start 10 frames before the position. If it
					' would pass the last frame, it is shifted back and clamped to zero, and the
					' background is redrawn.
					If pos > _zoomStartBytes + len - dif * wf.Wave.bpf Then
						_zoomStart = wf.Position2Frames(pos - dif * wf.Wave.bpf)
						_zoomStartBytes = wf.Frame2Bytes(_zoomStart)
						_zoomEnd = _zoomStart + wf.Position2Frames(_zoomDistance) - 1
						If _zoomEnd >= wf.Wave.data.Length Then
							_zoomEnd = wf.Wave.data.Length - 1
							_zoomStart = _zoomEnd - wf.Position2Frames(_zoomDistance) + 1
							If _zoomStart < 0 Then _zoomStart = 0
							_zoomStartBytes = wf.Frame2Bytes(_zoomStart)
							len = wf.Frame2Bytes(_zoomEnd) - _zoomStartBytes
						End If
						DrawWave(True)
					End If
					pos = pos - _zoomStartBytes
					' In zoomed mode the position is measured from the window start, so the same
					' bytes-per-pixel mapping applies inside the window.
					stepper = CDbl(len) / CDbl(waveFormBox.Width)
				Else
					stepper = CDbl(len) / CDbl(waveFormBox.Width)
				End If
				p = New Pen(col)
				bmp = New Bitmap(waveFormBox.Width, waveFormBox.Height)
				g = Graphics.FromImage(bmp)
				g.Clear(Color.White)
				Dim x As Integer = pos / stepper
				'Draw Marker POS
				g.DrawLine(p, x, 0, x, waveFormBox.Height - 1)
				' Turning white transparent lets the background waveform show through everywhere
				' except the line.
				bmp.MakeTransparent(Color.White)
			Catch
				' Any drawing failure leaves the overlay empty rather than showing a partial
				' image.
				bmp = Nothing
			Finally
				If p IsNot Nothing Then
					p.Dispose()
				End If
				If g IsNot Nothing Then
					g.Dispose()
				End If
			End Try
			' The new bitmap is assigned first and the previous one disposed only afterwards, so
			' the box never holds a disposed image.
			Dim oldImage As Image = waveFormBox.Image
			waveFormBox.Image = bmp
			If oldImage IsNot Nothing Then oldImage.Dispose()
		End If
	End Sub
	
	''' <summary>
	''' Maps the click's x coordinate to a byte position within the current zoom window, seeks the
	''' stream there and moves the play line; a double-click also starts playback from that point.
	''' </summary>
	Private Sub WaveFormBoxMouseDown(sender As Object, e As MouseEventArgs)
		If (wf Is Nothing) Then Return
		Dim pos As Long = wf.GetBytePositionFromX(e.X, waveFormBox.Width, _zoomStart, _zoomEnd)
		If (pos > -1) Then
			BASS_ChannelSetPosition(CueSong, pos)
			Dim len As Long = BASS_ChannelGetLength(CueSong)
			DrawWavePosition(pos, len)
		End If
		If (e.Clicks = 2) Then
			'play start
			BASS_ChannelSetPosition(CueSong, pos)
			BASS_ChannelPlay(CueSong, False)
		End If
	End Sub
		
#End Region

End Class
