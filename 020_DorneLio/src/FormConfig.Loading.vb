' Fills the configuration window when it loads and shows the stored settings in its controls. The
' Load handler first lists BASS output and recording devices, then applies translated captions,
' then copies values from the shared Vars settings into the controls, then runs plugin setup. The
' order matters: the device combo boxes and the program priority items must exist before
' LoadMySettings picks indexes in them. Most setting reads sit in their own Try, so a value a
' control rejects leaves that control at its designer default and the rest still load.
Imports Un4seen.Bass
Imports garraVan

Partial Public Class FormConfig
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' File name passed as the first argument to every Lang.GetString lookup for this form's
    ''' captions; track type names use a separate file.
    ''' </summary>
    Dim newFile As String = "Config.xml"

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The call order below is required. GetSoundcards must fill the device lists before
    ''' LoadMySettings converts stored device numbers into list positions. LoadLanguage must add the
    ''' three priority items before LoadMySettings sets SelectedIndex on that combo.
    ''' </summary>
    Private Sub FormConfigLoad(sender As Object, e As System.EventArgs) Handles MyBase.Load
        TopMost = Vars.AlwaysOnTop
        GetSoundcards()
        LoadLanguage()
        LoadMySettings()
        PluginsSetup()
        ' The value returned by Settings.Item is assigned straight to a Boolean property, so it
        ' must be text that converts to a Boolean, such as the "False" passed here.
        ckOneInstance.Checked = Settings.Item("settings_database", "OnlyOneInstance", "False")
    End Sub

    Private Sub LoadLanguage()
        Me.Text = Lang.GetString(newFile, "MainTitle", "")
        topLabel.Text = Lang.GetString(newFile, "MainTitle", "")

        ' Starting from the form with forward set to True, GetNextControl walks all child controls
        ' in tab order and descends into containers. Controls nested inside tab pages and group
        ' boxes are therefore visited too.
        Dim obj As Control = GetNextControl(Me, True)
        Do Until obj Is Nothing
            ' A control is changed only when its Name has a non-empty translation, so a missing
            ' key keeps the text set in the designer. Group boxes and tab pages are not among the
            ' matched types, which is why they are set by key below.
            If (TypeOf obj Is Button Or TypeOf obj Is Label Or TypeOf obj Is CheckBox Or TypeOf obj Is Lybra.Forms.Controls.HoverGradientButton Or TypeOf obj Is Lybra.Forms.Controls.GradientLabel Or TypeOf obj Is Lybra.Forms.Controls.GradientLabel) AndAlso Lang.GetString(newFile, obj.Name, "").Length > 0 Then obj.Text = Lang.GetString(newFile, obj.Name, "")
            obj = GetNextControl(obj, True)
        Loop
        obj = Nothing
        ' Any exception in this block skips every caption after the failing line, and those keep
        ' their designer text.
        Try
            tabGeneralSettings.Text = Lang.GetString(newFile, "tabGeneralSettings", "")
            grLang.Text = Lang.GetString(newFile, "grLang", "")
            grOtherSettings.Text = Lang.GetString(newFile, "grOtherSettings", "")
            tabSoundCards.Text = Lang.GetString(newFile, "tabSoundCards", "")
            grSoundCards.Text = Lang.GetString(newFile, "grSoundCards", "")
            grSoundCards.Text = Lang.GetString(newFile, "grSoundCards", "")
            grMixing.Text = Lang.GetString(newFile, "grMixing", "")
            grSilenceRemover.Text = Lang.GetString(newFile, "grSilenceRemover", "")
            grSweeperSettings.Text = Lang.GetString(newFile, "grSweeperSettings", "")
            grInputSound.Text = Lang.GetString(newFile, "grInputSound", "")
            tabAutoDJ.Text = Lang.GetString(newFile, "tabAutoDJ", "")
            grAutoDJMain.Text = Lang.GetString(newFile, "grAutoDJMain", "")
            grRotationRules.Text = Lang.GetString(newFile, "grRotationRules", "")
            grPriority.Text = Lang.GetString(newFile, "grPriority", "")
            tabStreamTitles.Text = Lang.GetString(newFile, "tabStreamTitles", "")
            grRadioDetails.Text = Lang.GetString(newFile, "grRadioDetails", "")
            grTitles.Text = Lang.GetString(newFile, "grTitles", "")
            grMisc.Text = Lang.GetString(newFile, "grMisc", "")

            tabMisc.Text = Lang.GetString(newFile, "tabMisc", "")
            tabPlugins.Text = Lang.GetString(newFile, "tabPlugins", "")
            grMainButtons.Text = Lang.GetString(newFile, "grMainButtons", "")

            ' Item positions are meaningful. Index 0 is below normal, 1 is normal and 2 is above
            ' normal, and LoadMySettings uses Vars.ProgramPriority directly as this index.
            cbProgramPriority.Items.Clear()
            cbProgramPriority.Items.Add(Lang.GetString(newFile, "PriorityBelowNormal", ""))
            cbProgramPriority.Items.Add(Lang.GetString(newFile, "PriorityNormal", ""))
            cbProgramPriority.Items.Add(Lang.GetString(newFile, "PriorityAboveNormal", ""))
        Catch ex As Exception

        End Try



    End Sub

    Private Sub LoadMySettings()
        ' This line runs outside any Try. It needs the priority items added by LoadLanguage; with
        ' an empty list, index 0 is out of range and throws.
        cbProgramPriority.SelectedIndex = 0
        ' Each subfolder of Languages under the startup path becomes one language entry.
        ' GetDirectories throws if that folder does not exist, and nothing here catches it.
        Dim languageDirs() As String = IO.Directory.GetDirectories(Application.StartupPath & "\Languages" & "\")
        Dim languageDir As String
        cbLanguage.Items.Clear()
        For Each languageDir In languageDirs
            cbLanguage.Items.Add(garraVan.Utils.GetDirName(languageDir))
        Next
        Try
            ' Selects the stored language by matching the folder name added to the list above.
            cbLanguage.SelectedItem = Vars.AppplicationLanguage  'load language
        Catch ex As Exception
        End Try
        '**************************************************************************************************************************
        ' General
        '**************************************************************************************************************************
        Try
            ' Each setting gets its own Try. A NumericUpDown throws when given a value outside its
            ' Minimum and Maximum, and a combo throws on an index outside its list, so one bad
            ' stored value affects only its own control.
            cbProgramPriority.SelectedIndex = Vars.ProgramPriority   'load program priority
        Catch ex As Exception
            'data is not correct in file!
        End Try
        Try
            nmSearchResults.Value = Vars.SearchResult  'load amount of search results
        Catch ex As Exception
        End Try
        Try
            ckOnTop.Checked = Vars.AlwaysOnTop
        Catch ex As Exception
        End Try
        Try
            ckMinimize.Checked = Vars.Minimize2Tray
        Catch ex As Exception
        End Try
        Try
            txDateFormat.Text = Vars.DateFormat
        Catch ex As Exception
        End Try
        Try
            ckEnableErrorLog.Checked = Vars.LogActive
        Catch ex As Exception
        End Try
        Try
            nmBuffer.Value = Vars.BASS_CONFIG_BUFFER
        Catch ex As Exception
        End Try
        Try
            nmMixerBuffer.Value = Vars.BASS_CONFIG_MIXER_BUFFER
        Catch ex As Exception
        End Try
        Try
            nmInputBuffer.Value = Vars.BASS_CONFIG_REC_BUFFER
        Catch ex As Exception
        End Try
        Try
            nmHistoryDays.Value = Vars.DAYS_2_KEEP_HISTORY
        Catch ex As Exception
        End Try
        Try
            nmInputFadeIn.Value = Vars.InputFadeIn
            nmInputFadeOut.Value = Vars.InputFadeOut
        Catch ex As Exception
        End Try
        Try
            ' The colours are stored as packed ARGB integers and rebuilt with Color.FromArgb.
            butColorDisabledTracks.BackColor = Color.FromArgb(Vars.ColorDisabled)
            butColorPlayedTracks.BackColor = Color.FromArgb(Vars.ColorPlayed)
        Catch ex As Exception

        End Try
        '**************************************************************************************************************************
        'sound card
        '**************************************************************************************************************************

        Try
            ' Stored device numbers count from 1, because GetSoundcards adds no item for device 0,
            ' so list index = number - 1. With 3 items, a stored 3 selects index 2 and a stored 4
            ' is skipped. A stored -100 gives index -101, which throws. The Catch then shows the
            ' message and skips the remaining cards and the fade-to-input checkbox in this block.
            If Vars.sc_main(0) <= cbMainSoundcard.Items.Count Then cbMainSoundcard.SelectedIndex = Vars.sc_main(0) - 1
            If Vars.sc_cue(0) <= cbCueSoundcard.Items.Count Then cbCueSoundcard.SelectedIndex = Vars.sc_cue(0) - 1
            If Vars.sc_sweeper(0) <= cbSweeperCard.Items.Count Then cbSweeperCard.SelectedIndex = Vars.sc_sweeper(0) - 1
            If Vars.sc_vt(0) <= cbVT.Items.Count Then cbVT.SelectedIndex = Vars.sc_vt(0) - 1
            If Vars.sc_carts(0) <= cbCarts.Items.Count Then cbCarts.SelectedIndex = Vars.sc_carts(0) - 1
            If Vars.sc_aux1(0) <= cbAux1Card.Items.Count Then cbAux1Card.SelectedIndex = Vars.sc_aux1(0) - 1
            If Vars.sc_aux2(0) <= cbAux2Card.Items.Count Then cbAux2Card.SelectedIndex = Vars.sc_aux2(0) - 1
            If Vars.sc_aux3(0) <= cbAux3Card.Items.Count Then cbAux3Card.SelectedIndex = Vars.sc_aux3(0) - 1
            If Vars.sc_aux4(0) <= cbAux4Card.Items.Count Then cbAux4Card.SelectedIndex = Vars.sc_aux4(0) - 1
            If Vars.sc_aux5(0) <= cbAux5Card.Items.Count Then cbAux5Card.SelectedIndex = Vars.sc_aux5(0) - 1
            ckFade2Input.Checked = Vars.in_Fade2Input
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


        ' Channel values are used as list indexes directly, without the minus one applied to card
        ' numbers.
        Try : cbMainChannel.SelectedIndex = Vars.sc_main(1) : Catch ex As Exception : End Try
        Try : cbSweeperChannel.SelectedIndex = Vars.sc_sweeper(1) : Catch ex As Exception : End Try
        Try : cbCartsChannel.SelectedIndex = Vars.sc_carts(1) : Catch ex As Exception : End Try
        Try : cbVTChannel.SelectedIndex = Vars.sc_vt(1) : Catch ex As Exception : End Try
        ' All five aux channels share one Try. A failure on an earlier aux leaves every later one
        ' unset.
        Try
            cbAux1Channel.SelectedIndex = Vars.sc_aux1(1)
            cbAux2Channel.SelectedIndex = Vars.sc_aux2(1)
            cbAux3Channel.SelectedIndex = Vars.sc_aux3(1)
            cbAux4Channel.SelectedIndex = Vars.sc_aux4(1)
            cbAux5Channel.SelectedIndex = Vars.sc_aux5(1)
        Catch ex As Exception
        End Try

        Try : cbMonitorChannel.SelectedIndex = Vars.sc_cue(1) : Catch ex As Exception : End Try

        '**************************************************************************************************************************
        ' Player
        '**************************************************************************************************************************
        Try
            ' A single Try covers the whole player block. The first value a control rejects shows
            ' a message box, and every later player setting keeps its default.
            ckSilenceRemover.Checked = Vars.remove_silence
            selDbIn.Value = Vars.ThresholdStart
            selDbNext.Value = Vars.ThresholdNext
            selDbOut.Value = Vars.ThresholdEnd
            nmSweeperIntro.Value = Vars.SweeperIntroOverride
            ckSweeperFit.Checked = Vars.SweeperOverrideFit
            selFadeOutDur.Value = Vars.dur_fadeout
            nmOverlay.Value = Vars.vol_overlay
            nmVTVolume.Value = Vars.vol_vt
            nmSweeperSongVolume.Value = Vars.vol_onsweeper
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        '**************************************************************************************************************************
        ' Auto DJ
        '**************************************************************************************************************************

        Try
            ckAutoDJ.Checked = Vars.AutoDJStart
            ckAutoPlay.Checked = Vars.AutoPlay
            nmTrackRepeat.Value = Vars.RepeatTrackInterval
            nmArtistRepeat.Value = Vars.RepeatArtistInteval
            ckArtistSeparation.Checked = Vars.ArtistSeparation
            ckResetSubcategory.Checked = Vars.ResetSubcategories
            nmReducePriority.Value = Vars.ReducePriorityBy
            nmDefaultPriority.Value = Vars.DefaultTrackPriority
            ckHisghlightPlayedArtist.Checked = Vars.HighPlayedArtists
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        '**************************************************************************************************************************
        ' Stream Titles
        '**************************************************************************************************************************
        Try
            txStationName.Text = Vars.StationName
            txStationSlogan.Text = Vars.StationSlogan
            ' The list index is used as the enum value passed to GetName. This assumes TrackTypes
            ' values run from 0 to Length - 1 without gaps, so each list position matches the enum
            ' value with that number.
            For t As Integer = 0 To [Enum].GetValues(GetType(Tracks.TrackTypes)).Length - 1
                ' Items are appended without clearing the list first. The form's Load handler runs
                ' this method once.
                lsTrackTypes.Items.Add(Lang.GetString("TrackTypes.xml", System.Enum.GetName(GetType(Tracks.TrackTypes), t), ""))

            Next
            If lsTrackTypes.Items.Count > 0 Then lsTrackTypes.SelectedIndex = 0
            ckShowInfo.Checked = Vars.ShowInfoWindow
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Try
            ckLineInEnable.Checked = Vars.EnableLineInTitle
            txLineInTitle.Text = Vars.LineInTitle
        Catch ex As Exception

        End Try
        Try
            ckArtwork.Checked = Vars.EnableArtwork
        Catch ex As Exception

        End Try
        Try
            txArtworkPath.Text = Vars.ArtworkPath
        Catch ex As Exception

        End Try
       
        ' Unlike the settings above, these two assignments have no Try. A value outside either
        ' control's range raises an exception out of the Load handler.
        nmPreload.Value = Vars.preLoadTrack
        nmStopFadeOut.Value = Vars.stopFadeDuration
    End Sub

   
     
    ''' <summary>
    ''' Fills all ten output combo boxes with identical items, then fills the input device list and
    ''' restores the stored input selection. The function returns True whenever it completes.
    ''' </summary>
    Private Function GetSoundcards() As Boolean
        Dim deviceNumber, i As Integer   ' Loop index
        cbMainSoundcard.Items.Clear()
        cbSweeperCard.Items.Clear()
        cbCarts.Items.Clear()
        cbVT.Items.Clear()
        cbCueSoundcard.Items.Clear()
        cbAux1Card.Items.Clear()
        cbAux2Card.Items.Clear()
        cbAux3Card.Items.Clear()
        cbAux4Card.Items.Clear()
        cbAux5Card.Items.Clear()
        ' deviceNumber counts every device BASS reports, enabled or not. Each output device from 1
        ' upward adds exactly one item per combo, which keeps item position = device number - 1
        ' for LoadMySettings.
        For Each d As BASS_DEVICEINFO In Bass.BASS_GetDeviceInfos()
            If d.IsEnabled Then
                ' enabled output device - add to list
                If deviceNumber > 0 Then
                    Bass.BASS_GetDeviceInfo(deviceNumber, d)
                    ' Each item pairs the BASS device number with a label such as "2. Speakers".
                    cbMainSoundcard.Items.Add(New garraVan.Utils.TableData(deviceNumber, deviceNumber & ". " & d.name))
                    cbCueSoundcard.Items.Add(New garraVan.Utils.TableData(deviceNumber, deviceNumber & ". " & d.name))
                    cbSweeperCard.Items.Add(New garraVan.Utils.TableData(deviceNumber, deviceNumber & ". " & d.name))
                    cbCarts.Items.Add(New garraVan.Utils.TableData(deviceNumber, deviceNumber & ". " & d.name))
                    cbVT.Items.Add(New garraVan.Utils.TableData(deviceNumber, deviceNumber & ". " & d.name))
                    cbAux1Card.Items.Add(New garraVan.Utils.TableData(deviceNumber, deviceNumber & ". " & d.name))
                    cbAux2Card.Items.Add(New garraVan.Utils.TableData(deviceNumber, deviceNumber & ". " & d.name))
                    cbAux3Card.Items.Add(New garraVan.Utils.TableData(deviceNumber, deviceNumber & ". " & d.name))
                    cbAux4Card.Items.Add(New garraVan.Utils.TableData(deviceNumber, deviceNumber & ". " & d.name))
                    cbAux5Card.Items.Add(New garraVan.Utils.TableData(deviceNumber, deviceNumber & ". " & d.name))
                End If
            Else
                ' A disabled device still takes its slot, with ID -100, so the positions of later
                ' devices do not shift.
                cbMainSoundcard.Items.Add(New garraVan.Utils.TableData(-100, "No Soundcard Available!"))
                cbCueSoundcard.Items.Add(New garraVan.Utils.TableData(-100, "No Soundcard Available!"))
                cbSweeperCard.Items.Add(New garraVan.Utils.TableData(-100, "No Soundcard Available!"))
                cbCarts.Items.Add(New garraVan.Utils.TableData(-100, "No Soundcard Available!"))
                cbVT.Items.Add(New garraVan.Utils.TableData(-100, "No Soundcard Available!"))
                cbAux1Card.Items.Add(New garraVan.Utils.TableData(-100, "No Soundcard Available!"))
                cbAux2Card.Items.Add(New garraVan.Utils.TableData(-100, "No Soundcard Available!"))
                cbAux3Card.Items.Add(New garraVan.Utils.TableData(-100, "No Soundcard Available!"))
                cbAux4Card.Items.Add(New garraVan.Utils.TableData(-100, "No Soundcard Available!"))
                cbAux5Card.Items.Add(New garraVan.Utils.TableData(-100, "No Soundcard Available!"))

            End If
            deviceNumber += 1
        Next

        i = 0
        cbInputSound.Items.Clear()
        cbInputChannel.Items.Clear()
        ' The placeholder always sits at index 0, so input device i ends up at index i + 1.
        ' Because of this offset, the stored input is found below by matching TableID instead of
        ' by computing an index.
        cbInputSound.Items.Add(New garraVan.Utils.TableData(-100, "No Input Soundcard Available!"))

        Dim rec As New BASS_DEVICEINFO()
        ' BASS_RecordGetDeviceInfo returns False once i passes the last recording device, which
        ' ends the loop.
        While (Bass.BASS_RecordGetDeviceInfo(i, rec))
            cbInputSound.Items.Add(New garraVan.Utils.TableData(i, i & ". " & rec.ToString()))
            i += 1
        End While
        If cbInputSound.Items.Count > 0 Then cbInputSound.SelectedIndex = 0
        ' -100 means no input was chosen, so the placeholder stays selected. Otherwise the search
        ' matches on ID: a stored 1 selects index 2, after the placeholder and device 0.
        If Vars.sc_input(0) <> -100 Then
            For i = 0 To cbInputSound.Items.Count - 1
                If CType(cbInputSound.Items(i), garraVan.Utils.TableData).TableID = Vars.sc_input(0) Then cbInputSound.SelectedIndex = i : Exit For
            Next
        End If
        If Vars.sc_input(1) <> -100 Then
            For i = 0 To cbInputChannel.Items.Count - 1
                If CType(cbInputChannel.Items(i), garraVan.Utils.TableData).TableID = Vars.sc_input(1) Then cbInputChannel.SelectedIndex = i : Exit For
            Next
        End If

        Return True
    End Function

    Private Sub ButHelpClick(ByVal sender As Object, ByVal e As EventArgs)

        Try
            ' Passing a file path to Process.Start opens the PDF in the viewer the system
            ' associates with it. A missing file or missing viewer is reported in a message box.
            System.Diagnostics.Process.Start(Application.StartupPath & "\Help\Help - Stream Variables.pdf")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub ButTypeColorClick(ByVal sender As Object, ByVal e As EventArgs) Handles butTypeColor.Click
        If colorDialog1.ShowDialog() = DialogResult.OK Then
            ' Rebuilding from ToArgb keeps only the ARGB value and drops any named-colour identity
            ' from the dialog's Color.
            butTypeColor.BackColor = Color.FromArgb(colorDialog1.Color.ToArgb())
        End If
    End Sub
End Class
