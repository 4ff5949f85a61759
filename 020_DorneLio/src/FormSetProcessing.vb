' Lets the user adjust a ten-band equalizer and choose AGC and compressor presets. Each change
' goes straight to MainForm while the form is open, but the Preferences settings are written only
' on save. On load the form translates its captions and rebuilds both preset lists, then restores
' the preset selections and band positions from ModuleSettings and the stored settings. The
' fillingPresets flag keeps the preset handlers quiet while the lists are refilled. Save copies
' the slider positions into ModuleSettings.Equalizer, serialises them, stores four preferences,
' asks MainForm to reload and closes.
Imports System.Globalization.CultureInfo

Public Partial Class FormSetProcessing

    ''' <summary>
    ''' Used only to log caught exceptions.
    ''' </summary>
    Dim MyClasses As New Classes
    ''' <summary>
    ''' Read once when the form is created, so a language change made while the form is open is not
    ''' picked up by LoadLanguage.
    ''' </summary>
    Dim newLanguage As String = ModuleSettings.AppLanguage
    ''' <summary>
    ''' Translation file whose strings are looked up by control name in LoadLanguage and written
    ''' under English by GenerateLang.
    ''' </summary>
    Dim newFile As String = "Processing Options.xml"
    ''' <summary>
    ''' True while LoadLanguage clears and refills the preset combo boxes, so the
    ''' SelectedIndexChanged handlers do not treat the reset to index 0 as a user choice and restart
    ''' AGC.
    ''' </summary>
    Dim fillingPresets As Boolean = False
    
    Public Sub New()
        InitializeComponent()
        
    End Sub
    
    Private Sub FormSetProcessingLoad(sender As Object, e As EventArgs)
        If ModuleSettings.AlwaysOnTop = True Then Me.TopMost = True
        fillingPresets = True
        LoadLanguage()
        fillingPresets = False
        
        ' Restores the selections that LoadLanguage reset to 0; because each index now equals its
        ' ModuleSettings value, the change handlers leave AGC alone.
        fxCompressor.SelectedIndex = ModuleSettings.fxCompressor
        fxDamp.SelectedIndex = ModuleSettings.fxDamp

        '-- Load Settings
        Try
            ' A stored preset that differs from ModuleSettings passes the handler's check, so
            ' ModuleSettings is updated and AGC restarts. Any failure skips the rest of this
            ' block, so a bad AgcPreset also leaves the compressor and the equalizer check box
            ' unloaded.
            fxDamp.SelectedIndex = Settings.GetSetting("Preferences", "AgcPreset")
            fxCompressor.SelectedIndex = Settings.GetSetting("Preferences", "CompressorPreset")
            ckEqualizer.Checked = Settings.GetSetting("Preferences", "EqEnabled")
        Catch ex As Exception
            MyClasses.LogMe(ex.Message, True)
        End Try
        Try

            Dim str As String = Settings.GetSetting("Preferences", "EqValues")
            Dim aValues As String() = Nothing
            
            aValues = str.Split(";")
            ' Each band value must lie within the track bar's range of -15 to 15. A value outside
            ' it is clamped to the nearest end of that range.
            eqBand1.Value = Math.Max(eqBand1.Minimum, Math.Min(eqBand1.Maximum, CInt(Single.Parse(ModuleSettings.Equalizer(0)))))
            eqBand2.Value = Math.Max(eqBand2.Minimum, Math.Min(eqBand2.Maximum, CInt(Single.Parse(ModuleSettings.Equalizer(1)))))
            eqBand3.Value = Math.Max(eqBand3.Minimum, Math.Min(eqBand3.Maximum, CInt(Single.Parse(ModuleSettings.Equalizer(2)))))
            eqBand4.Value = Math.Max(eqBand4.Minimum, Math.Min(eqBand4.Maximum, CInt(Single.Parse(ModuleSettings.Equalizer(3)))))
            eqBand5.Value = Math.Max(eqBand5.Minimum, Math.Min(eqBand5.Maximum, CInt(Single.Parse(ModuleSettings.Equalizer(4)))))
            eqBand6.Value = Math.Max(eqBand6.Minimum, Math.Min(eqBand6.Maximum, CInt(Single.Parse(ModuleSettings.Equalizer(5)))))
            eqBand7.Value = Math.Max(eqBand7.Minimum, Math.Min(eqBand7.Maximum, CInt(Single.Parse(ModuleSettings.Equalizer(6)))))
            eqBand8.Value = Math.Max(eqBand8.Minimum, Math.Min(eqBand8.Maximum, CInt(Single.Parse(ModuleSettings.Equalizer(7)))))
            eqBand9.Value = Math.Max(eqBand9.Minimum, Math.Min(eqBand9.Maximum, CInt(Single.Parse(ModuleSettings.Equalizer(8)))))
            eqBand10.Value = Math.Max(eqBand10.Minimum, Math.Min(eqBand10.Maximum, CInt(Single.Parse(ModuleSettings.Equalizer(9)))))
            ' Labels show the clamped integer: a stored 7.6 is parsed, rounded by CInt to 8 and
            ' shown as 8dB, while CInt rounds halves to even, so 2.5 becomes 2.
            lbdb1.Text = eqBand1.Value & "dB"
            lbdb2.Text = eqBand2.Value & "dB"
            lbdb3.Text = eqBand3.Value & "dB"
            lbdb4.Text = eqBand4.Value & "dB"
            lbdb5.Text = eqBand5.Value & "dB"
            lbdb6.Text = eqBand6.Value & "dB"
            lbdb7.Text = eqBand7.Value & "dB"
            lbdb8.Text = eqBand8.Value & "dB"
            lbdb9.Text = eqBand9.Value & "dB"
            lbdb10.Text = eqBand10.Value & "dB"
            
            ' With the equalizer enabled it is stopped, set up again and then given each band's
            ' gain by zero-based index, so the sound matches the restored sliders.
            If ModuleSettings.EqEnabled Then
                ckEqualizer.Checked = True
                MainForm.StopEqualizer()
                MainForm.SetEqualizer()
                MainForm.UpdateEqualizer(0, eqBand1.Value)
                MainForm.UpdateEqualizer(1, eqBand2.Value)
                MainForm.UpdateEqualizer(2, eqBand3.Value)
                MainForm.UpdateEqualizer(3, eqBand4.Value)
                MainForm.UpdateEqualizer(4, eqBand5.Value)
                MainForm.UpdateEqualizer(5, eqBand6.Value)
                MainForm.UpdateEqualizer(6, eqBand7.Value)
                MainForm.UpdateEqualizer(7, eqBand8.Value)
                MainForm.UpdateEqualizer(8, eqBand9.Value)
                MainForm.UpdateEqualizer(9, eqBand10.Value)
            End If
            str = Nothing : aValues = Nothing
        Catch ex As Exception
            MyClasses.LogMe(ex.Message, True)
        End Try
    End Sub
    ''' <summary>
    ''' Leaves both preset lists at index 0, so callers must restore the real selections afterwards
    ''' and should set fillingPresets around the call.
    ''' </summary>
    Private Sub LoadLanguage()
        ' GetNextControl with forward set walks every nested control in tab order, starting from
        ' the form itself, and returns Nothing after the last one.
        Dim C As Control = Me.GetNextControl(Me, True)
        Try
            Do Until C Is Nothing
                If TypeOf C Is Button Or TypeOf C Is Label Or TypeOf C Is GroupBox Or TypeOf C Is CheckBox Or TypeOf C Is grpfrmRDJ.GradientLabel Then
                    ' A control keeps its designer text when its name has no non-empty
                    ' translation; an exception stops the walk, leaving later controls
                    ' untranslated, and is logged.
                    If Language.GetString(newLanguage, newFile, C.Name).Length > 0 Then C.Text = Language.GetString(newLanguage, newFile, C.Name)
                End If
                C = Me.GetNextControl(C, True)
            Loop
        Catch ex As Exception
            MyClasses.LogMe(ex.Message, True)
        Finally
            C = Nothing
        End Try
        Me.Text = Language.GetString(newLanguage, newFile, "topLabel")

        ' Item positions are the preset numbers: AGC presets 0 to 3 and compressor presets 0 to 7,
        ' so a stored index outside these ranges makes setting SelectedIndex throw.
        fxDamp.Items.Clear()
        fxDamp.Items.Add(Language.GetString(newLanguage, newFile, "AgcPreset0"))
        fxDamp.Items.Add(Language.GetString(newLanguage, newFile, "AgcPreset1"))
        fxDamp.Items.Add(Language.GetString(newLanguage, newFile, "AgcPreset2"))
        fxDamp.Items.Add(Language.GetString(newLanguage, newFile, "AgcPreset3"))
        fxDamp.SelectedIndex = 0

        fxCompressor.Items.Clear()
        fxCompressor.Items.Add(Language.GetString(newLanguage, newFile, "CompressorPreset0"))
        fxCompressor.Items.Add(Language.GetString(newLanguage, newFile, "CompressorPreset1"))
        fxCompressor.Items.Add(Language.GetString(newLanguage, newFile, "CompressorPreset2"))
        fxCompressor.Items.Add(Language.GetString(newLanguage, newFile, "CompressorPreset3"))
        fxCompressor.Items.Add(Language.GetString(newLanguage, newFile, "CompressorPreset4"))
        fxCompressor.Items.Add(Language.GetString(newLanguage, newFile, "CompressorPreset5"))
        fxCompressor.Items.Add(Language.GetString(newLanguage, newFile, "CompressorPreset6"))
        fxCompressor.Items.Add(Language.GetString(newLanguage, newFile, "CompressorPreset7"))
        fxCompressor.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Builds the English source file by writing every non-empty caption of the listed control
    ''' types under the control's name, the same key LoadLanguage reads.
    ''' </summary>
    Private Sub GenerateLang()
        Dim C As Control = Me.GetNextControl(Me, True)
        Do Until C Is Nothing
            If TypeOf C Is Button Or TypeOf C Is Label Or TypeOf C Is TextBox Or _
            TypeOf C Is CheckBox Or TypeOf C Is TabPage Or TypeOf C Is Lybra.Forms.Controls.HoverGradientButton Or _
            TypeOf C Is grpfrmRDJ.GradientLabel Or TypeOf C Is grpfrmRDJ.GradientLabel Or TypeOf C Is GroupBox Then
                If C.Text.Length > 0 Then Language.SetString("English", newFile, C.Name, C.Text)
            End If
            C = Me.GetNextControl(C, True)
        Loop
    End Sub
    ''' <summary>
    ''' Turning the equalizer on stops any running one, sets it up again and pushes all ten current
    ''' slider values; turning it off only stops it. ModuleSettings.EqEnabled follows either way,
    ''' while the stored setting changes only on save.
    ''' </summary>
    Private Sub CKEqualizerCheckedChanged(sender As Object, e As EventArgs)
        If ckEqualizer.Checked Then
            MainForm.StopEqualizer()
            MainForm.SetEqualizer()
            ModuleSettings.EqEnabled = True
            MainForm.UpdateEqualizer(0, eqBand1.Value)
            MainForm.UpdateEqualizer(1, eqBand2.Value)
            MainForm.UpdateEqualizer(2, eqBand3.Value)
            MainForm.UpdateEqualizer(3, eqBand4.Value)
            MainForm.UpdateEqualizer(4, eqBand5.Value)
            MainForm.UpdateEqualizer(5, eqBand6.Value)
            MainForm.UpdateEqualizer(6, eqBand7.Value)
            MainForm.UpdateEqualizer(7, eqBand8.Value)
            MainForm.UpdateEqualizer(8, eqBand9.Value)
            MainForm.UpdateEqualizer(9, eqBand10.Value)
        Else
            MainForm.StopEqualizer()
            ModuleSettings.EqEnabled = False
        End If
    End Sub
    ''' <summary>
    ''' Each band handler sends its zero-based index (band N is N-1) only while the equalizer is on,
    ''' but always refreshes the dB label so the display tracks the slider.
    ''' </summary>
    Private Sub EQBand1Scroll(sender As Object, e As EventArgs)
        If ckEqualizer.Checked Then MainForm.UpdateEqualizer(0, eqBand1.Value)
        lbdb1.Text = eqBand1.Value & "dB"
    End Sub
    Private Sub EQBand2Scroll(sender As Object, e As EventArgs)
        If ckEqualizer.Checked Then MainForm.UpdateEqualizer(1, eqBand2.Value)
        lbdb2.Text = eqBand2.Value & "dB"
    End Sub
    Private Sub EQBand3Scroll(sender As Object, e As EventArgs)
        If ckEqualizer.Checked Then MainForm.UpdateEqualizer(2, eqBand3.Value)
        lbdb3.Text = eqBand3.Value & "dB"
    End Sub
    Private Sub EQBand4Scroll(sender As Object, e As EventArgs)
        If ckEqualizer.Checked Then MainForm.UpdateEqualizer(3, eqBand4.Value)
        lbdb4.Text = eqBand4.Value & "dB"
    End Sub
    Private Sub EQBand5Scroll(sender As Object, e As EventArgs)
        If ckEqualizer.Checked Then MainForm.UpdateEqualizer(4, eqBand5.Value)
        lbdb5.Text = eqBand5.Value & "dB"
    End Sub
    Private Sub EQBand6Scroll(sender As Object, e As EventArgs)
        If ckEqualizer.Checked Then MainForm.UpdateEqualizer(5, eqBand6.Value)
        lbdb6.Text = eqBand6.Value & "dB"
    End Sub
    Private Sub EQBand7Scroll(sender As Object, e As EventArgs)
        If ckEqualizer.Checked Then MainForm.UpdateEqualizer(6, eqBand7.Value)
        lbdb7.Text = eqBand7.Value & "dB"
    End Sub
    Private Sub EQBand8Scroll(sender As Object, e As EventArgs)
        If ckEqualizer.Checked Then MainForm.UpdateEqualizer(7, eqBand8.Value)
        lbdb8.Text = eqBand8.Value & "dB"
    End Sub
    Private Sub EQBand9Scroll(sender As Object, e As EventArgs)
        If ckEqualizer.Checked Then MainForm.UpdateEqualizer(8, eqBand9.Value)
        lbdb9.Text = eqBand9.Value & "dB"
    End Sub
    Private Sub EQBand10Scroll(sender As Object, e As EventArgs)
        If ckEqualizer.Checked Then MainForm.UpdateEqualizer(9, eqBand10.Value)
        lbdb10.Text = eqBand10.Value & "dB"
    End Sub
    Private Sub FxDampSelectedIndexChanged(sender As Object, e As EventArgs)
        ' Acts only on real user changes: it is skipped while the lists are refilled and when the
        ' index already matches ModuleSettings, which avoids needless AGC restarts on load.
        If Not fillingPresets AndAlso fxDamp.SelectedIndex <> ModuleSettings.fxDamp Then
            ModuleSettings.fxDamp = fxDamp.SelectedIndex
            ' The index is stored first, so ModuleSettings already holds the new preset when
            ' StartAgc(True) runs.
            MainForm.StartAgc(False)
            MainForm.StartAgc(True)
        End If
    End Sub
    Private Sub FxCompressorSelectedIndexChanged(sender As Object, e As EventArgs)
        If Not fillingPresets AndAlso fxCompressor.SelectedIndex <> ModuleSettings.fxCompressor Then
            ModuleSettings.fxCompressor = fxCompressor.SelectedIndex
            ' Compressor changes go through the same AGC stop-and-start as the damp presets.
            MainForm.StartAgc(False)
            MainForm.StartAgc(True)
        End If
    End Sub
    Private Sub BSaveGenSettingsClick(sender As Object, e As EventArgs)

        ' Each integer slider value passes through text and Single.Parse, so a slider at -3 is
        ' stored as -3.
        ModuleSettings.Equalizer(0) = Single.Parse(eqBand1.Value)
        ModuleSettings.Equalizer(1) = Single.Parse(eqBand2.Value)
        ModuleSettings.Equalizer(2) = Single.Parse(eqBand3.Value)
        ModuleSettings.Equalizer(3) = Single.Parse(eqBand4.Value)
        ModuleSettings.Equalizer(4) = Single.Parse(eqBand5.Value)
        ModuleSettings.Equalizer(5) = Single.Parse(eqBand6.Value)
        ModuleSettings.Equalizer(6) = Single.Parse(eqBand7.Value)
        ModuleSettings.Equalizer(7) = Single.Parse(eqBand8.Value)
        ModuleSettings.Equalizer(8) = Single.Parse(eqBand9.Value)
        ModuleSettings.Equalizer(9) = Single.Parse(eqBand10.Value)

        ' Every element, up to the array's upper bound, is followed by a semicolon, so values 3,
        ' 0, -2 give "3;0;-2;" with a trailing separator. Appending to Nothing starts from an
        ' empty string.
        Dim str As String = Nothing
        Dim Lp As Integer
        For Lp = 0 To ModuleSettings.Equalizer.GetUpperBound(0)
            str = str & ModuleSettings.Equalizer(Lp) & ";"
        Next

        Settings.SetSetting("Preferences", "EqEnabled", ckEqualizer.Checked)
        Settings.SetSetting("Preferences", "EqValues", str)
        Settings.SetSetting("Preferences", "AgcPreset", fxDamp.SelectedIndex)
        Settings.SetSetting("Preferences", "CompressorPreset", fxCompressor.SelectedIndex)
        ' Settings are written before this reload, so MainForm sees the new values.
        MainForm.LoadSettings(False)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Closes without writing settings; equalizer and preset changes already sent to MainForm and
    ''' ModuleSettings while the form was open are not reverted.
    ''' </summary>
    Private Sub BCancelGenSetClick(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

End Class
