' Fills the device-selection combo boxes of an audio settings form from the BASS or WASAPI device
' enumeration, then restores the stored choice for each role. LoadAudioDevices first empties every
' device list and enumerates devices for the chosen driver. It then sorts the lists, adds blank
' entries to some of them and resets all device and channel selections to the first item. Next it
' looks each role up in garraVan.Vars.sound_cards, selecting the entry whose Value matches the
' stored ID and, for output roles, the stored channel when it is in range. Failures in the filling
' steps are caught, either silently or with a message box, so later steps still run.
Imports Un4seen.Bass
Imports Un4seen.BassWasapi

Partial Public Class AudioSettingsForm
    Inherits Form

    ''' <summary>
    ''' Refills the device list of every role from driver wDriver, then selects each role's saved
    ''' device and channel from garraVan.Vars.sound_cards. Driver 0 uses the BASS device list
    ''' and 1 or 2 use WASAPI; any other value lists no devices.
    ''' </summary>
    Private Function LoadAudioDevices(ByVal wDriver As Integer) As Boolean
        ' Device index counter. In the BASS playback loop it tracks the position of the current
        ' entry in the array returned by BASS_GetDeviceInfos. It is reset to 0 before the
        ' recording and WASAPI loops reuse it as the index to query.
        Dim num As Integer = 0
        ' Emptying all eighteen device lists first means a later call, for example with another
        ' driver value, rebuilds them from scratch instead of appending to the previous entries.
        ' Channel lists are not cleared here.
        MainCard1ComboBox.Items.Clear()
        MainCard2ComboBox.Items.Clear()
        MainCard3ComboBox.Items.Clear()
        MainCard4ComboBox.Items.Clear()
        MainCard5ComboBox.Items.Clear()
        MainCard6ComboBox.Items.Clear()
        MainCard7ComboBox.Items.Clear()
        MainCard8ComboBox.Items.Clear()
        MonitorCardComboBox.Items.Clear()
        SweeperCardComboBox.Items.Clear()
        CartsCardCombo.Items.Clear()
        VtCardCombo.Items.Clear()
        Aux1CardComboBox.Items.Clear()
        Aux2CardCombo.Items.Clear()
        Aux3CardCombo.Items.Clear()
        Aux4CardCombo.Items.Clear()
        Aux5CardCombo.Items.Clear()
        InputCardComboBox.Items.Clear()

        ' Only 0, 1 and 2 enumerate devices. With any other value MainCard1ComboBox stays empty,
        ' so the first SelectedIndex = 0 assignment below throws and that whole block of defaults
        ' is reported in a message box.
        Select Case wDriver
            Case 0
                'PLAYBACK
                For Each info As BASS_DEVICEINFO In Bass.BASS_GetDeviceInfos()
                    ' Entries with a zero type add nothing to any list, while num is still
                    ' advanced at the bottom of the loop.
                    If info.type <> 0 Then
                        If info.IsEnabled Then
                            ' Index 0 is never listed, even when enabled; in BASS that index is
                            ' the no-sound device. For example, with entries 0, 1 and 2 all
                            ' enabled and with a nonzero type, only 1 and 2 are added.
                            If num > 0 Then
                                ' Reads the details for index num again into the loop's info
                                ' object. If the call returns False, the device is left out of
                                ' every list.
                                If Bass.BASS_GetDeviceInfo(num, info) Then
                                    Try
                                        ' Each list gets its own CardSettings built from the
                                        ' trimmed id and the device name. An exception is
                                        ' swallowed, so the lists after the failing Add miss this
                                        ' device while the earlier ones keep it.
                                        MainCard1ComboBox.Items.Add(New CardSettings(Trim(info.id), info.name))
                                        MainCard2ComboBox.Items.Add(New CardSettings(Trim(info.id), info.name))
                                        MainCard3ComboBox.Items.Add(New CardSettings(Trim(info.id), info.name))
                                        MainCard4ComboBox.Items.Add(New CardSettings(Trim(info.id), info.name))
                                        MainCard5ComboBox.Items.Add(New CardSettings(Trim(info.id), info.name))
                                        MainCard6ComboBox.Items.Add(New CardSettings(Trim(info.id), info.name))
                                        MainCard7ComboBox.Items.Add(New CardSettings(Trim(info.id), info.name))
                                        MainCard8ComboBox.Items.Add(New CardSettings(Trim(info.id), info.name))
                                        MonitorCardComboBox.Items.Add(New CardSettings(Trim(info.id), info.name))
                                        SweeperCardComboBox.Items.Add(New CardSettings(Trim(info.id), info.name))
                                        CartsCardCombo.Items.Add(New CardSettings(Trim(info.id), info.name))
                                        VtCardCombo.Items.Add(New CardSettings(Trim(info.id), info.name))
                                        Aux1CardComboBox.Items.Add(New CardSettings(Trim(info.id), info.name))
                                        Aux2CardCombo.Items.Add(New CardSettings(Trim(info.id), info.name))
                                        Aux3CardCombo.Items.Add(New CardSettings(Trim(info.id), info.name))
                                        Aux4CardCombo.Items.Add(New CardSettings(Trim(info.id), info.name))
                                        Aux5CardCombo.Items.Add(New CardSettings(Trim(info.id), info.name))
                                    Catch ex As Exception
                                    End Try
                                End If
                            End If
                        Else
                            ' A disabled device with a nonzero type still adds a blank
                            ' CardSettings to every playback list, whatever its index, so these
                            ' lists can hold several blank rows.
                            Try
                                MainCard1ComboBox.Items.Add(New CardSettings("", ""))
                                MainCard2ComboBox.Items.Add(New CardSettings("", ""))
                                MainCard3ComboBox.Items.Add(New CardSettings("", ""))
                                MainCard4ComboBox.Items.Add(New CardSettings("", ""))
                                MainCard5ComboBox.Items.Add(New CardSettings("", ""))
                                MainCard6ComboBox.Items.Add(New CardSettings("", ""))
                                MainCard7ComboBox.Items.Add(New CardSettings("", ""))
                                MainCard8ComboBox.Items.Add(New CardSettings("", ""))
                                MonitorCardComboBox.Items.Add(New CardSettings("", ""))
                                SweeperCardComboBox.Items.Add(New CardSettings("", ""))
                                CartsCardCombo.Items.Add(New CardSettings("", ""))
                                VtCardCombo.Items.Add(New CardSettings("", ""))
                                Aux1CardComboBox.Items.Add(New CardSettings("", ""))
                                Aux2CardCombo.Items.Add(New CardSettings("", ""))
                                Aux3CardCombo.Items.Add(New CardSettings("", ""))
                                Aux4CardCombo.Items.Add(New CardSettings("", ""))
                                Aux5CardCombo.Items.Add(New CardSettings("", ""))
                            Catch ex As Exception
                            End Try
                        End If
                    End If
                    ' Advancing here, outside every filter, keeps num equal to the array position
                    ' of the current entry. This is why the re-read at index num refers to the
                    ' same device as info.
                    num += 1
                Next

                'RECORDING
                num = 0
                ' Recording devices are enumerated from index 0 with one reused info object,
                ' refilled by each BASS_RecordGetDeviceInfo call until the call returns False.
                ' Unlike playback, there is no type or enabled filter and index 0 is not skipped.
                Dim recordInfo As New BASS_DEVICEINFO()
                While Bass.BASS_RecordGetDeviceInfo(num, recordInfo)
                    Try
                        ' The Input list shows recordInfo.ToString() rather than the name field
                        ' used for the playback lists, and takes the trimmed id as its value.
                        InputCardComboBox.Items.Add(New CardSettings(Trim(recordInfo.id), recordInfo.ToString()))
                    Catch ex As Exception
                    End Try
                    num += 1
                End While

            ' Both 1 and 2 run the same WASAPI enumeration; nothing in this method treats them
            ' differently.
            Case 1, 2
                num = 0
                Dim wasapiInfo As New BASS_WASAPI_DEVICEINFO()
                ' One BASS_WASAPI_DEVICEINFO object is refilled for each index until the call
                ' returns False. num is advanced for every index regardless of the filters below.
                While BassWasapi.BASS_WASAPI_GetDeviceInfo(num, wasapiInfo)
                    If wasapiInfo.type <> 0 Then
                        ' A device is listed only if it has a nonzero type and the bit value 1 set
                        ' in flags. Bit value 16 then decides where it goes: if clear, to every
                        ' playback list; if set, to the Input list only.
                        If (wasapiInfo.flags And 1) = 1 Then
                            If (wasapiInfo.flags And 16) <> 16 Then
                                'PLAYBACK
                                Try
                                    ' WASAPI entries use the trimmed id as value and the info
                                    ' object's ToString() as text. An exception skips the
                                    ' remaining lists for this device.
                                    MainCard1ComboBox.Items.Add(New CardSettings(Trim(wasapiInfo.id), wasapiInfo.ToString()))
                                    MainCard2ComboBox.Items.Add(New CardSettings(Trim(wasapiInfo.id), wasapiInfo.ToString()))
                                    MainCard3ComboBox.Items.Add(New CardSettings(Trim(wasapiInfo.id), wasapiInfo.ToString()))
                                    MainCard4ComboBox.Items.Add(New CardSettings(Trim(wasapiInfo.id), wasapiInfo.ToString()))
                                    MainCard5ComboBox.Items.Add(New CardSettings(Trim(wasapiInfo.id), wasapiInfo.ToString()))
                                    MainCard6ComboBox.Items.Add(New CardSettings(Trim(wasapiInfo.id), wasapiInfo.ToString()))
                                    MainCard7ComboBox.Items.Add(New CardSettings(Trim(wasapiInfo.id), wasapiInfo.ToString()))
                                    MainCard8ComboBox.Items.Add(New CardSettings(Trim(wasapiInfo.id), wasapiInfo.ToString()))
                                    MonitorCardComboBox.Items.Add(New CardSettings(Trim(wasapiInfo.id), wasapiInfo.ToString()))
                                    SweeperCardComboBox.Items.Add(New CardSettings(Trim(wasapiInfo.id), wasapiInfo.ToString()))
                                    CartsCardCombo.Items.Add(New CardSettings(Trim(wasapiInfo.id), wasapiInfo.ToString()))
                                    VtCardCombo.Items.Add(New CardSettings(Trim(wasapiInfo.id), wasapiInfo.ToString()))
                                    Aux1CardComboBox.Items.Add(New CardSettings(Trim(wasapiInfo.id), wasapiInfo.ToString()))
                                    Aux2CardCombo.Items.Add(New CardSettings(Trim(wasapiInfo.id), wasapiInfo.ToString()))
                                    Aux3CardCombo.Items.Add(New CardSettings(Trim(wasapiInfo.id), wasapiInfo.ToString()))
                                    Aux4CardCombo.Items.Add(New CardSettings(Trim(wasapiInfo.id), wasapiInfo.ToString()))
                                    Aux5CardCombo.Items.Add(New CardSettings(Trim(wasapiInfo.id), wasapiInfo.ToString()))
                                Catch ex As Exception
                                End Try
                            Else
                                'RECORDING
                                Try
                                    ' Each WASAPI entry takes exactly one of the two branches, so
                                    ' the same enumeration entry never appears in both the
                                    ' playback lists and the Input list.
                                    InputCardComboBox.Items.Add(New CardSettings(Trim(wasapiInfo.id), wasapiInfo.ToString()))
                                Catch ex As Exception
                                End Try
                            End If
                        End If
                    End If
                    num += 1
                End While
                wasapiInfo = Nothing
        End Select

        ' Turning Sorted on orders the items already added. Main2 to Main8 and Input then gain one
        ' blank entry each, while Main1, Monitor, Sweepers, VoiceTrack, Carts and Aux1 to Aux5
        ' gain none. Under WASAPI those lists therefore hold only real devices, and their default
        ' selection below is a device rather than a blank.
        Try
            MainCard1ComboBox.Sorted = True
            MainCard2ComboBox.Sorted = True
            MainCard3ComboBox.Sorted = True
            MainCard4ComboBox.Sorted = True
            MainCard5ComboBox.Sorted = True
            MainCard6ComboBox.Sorted = True
            MainCard7ComboBox.Sorted = True
            MainCard8ComboBox.Sorted = True
            MonitorCardComboBox.Sorted = True
            SweeperCardComboBox.Sorted = True
            VtCardCombo.Sorted = True
            CartsCardCombo.Sorted = True
            Aux1CardComboBox.Sorted = True
            Aux2CardCombo.Sorted = True
            Aux3CardCombo.Sorted = True
            Aux4CardCombo.Sorted = True
            Aux5CardCombo.Sorted = True
            InputCardComboBox.Sorted = True
            MainCard2ComboBox.Items.Insert(0, New CardSettings("", ""))
            MainCard3ComboBox.Items.Insert(0, New CardSettings("", ""))
            MainCard4ComboBox.Items.Insert(0, New CardSettings("", ""))
            MainCard5ComboBox.Items.Insert(0, New CardSettings("", ""))
            MainCard6ComboBox.Items.Insert(0, New CardSettings("", ""))
            MainCard7ComboBox.Items.Insert(0, New CardSettings("", ""))
            MainCard8ComboBox.Items.Insert(0, New CardSettings("", ""))
            InputCardComboBox.Items.Insert(0, New CardSettings("", ""))
        Catch ex As Exception
            ' A failure is reported once with its message, the remaining sort and insert steps in
            ' this block are skipped, and the method continues.
            MsgBox(ex.Message)
        End Try

        ' Selecting index 0 before the lookup gives every role a default, which the matching loops
        ' overwrite only on success. If a list is empty, for example an Aux list with no usable
        ' devices, its assignment throws and the message box appears. The lists after it in this
        ' block then get no default from here.
        Try
            MainCard1ComboBox.SelectedIndex = 0
            MainCard2ComboBox.SelectedIndex = 0
            MainCard3ComboBox.SelectedIndex = 0
            MainCard4ComboBox.SelectedIndex = 0
            MainCard5ComboBox.SelectedIndex = 0
            MainCard6ComboBox.SelectedIndex = 0
            MainCard7ComboBox.SelectedIndex = 0
            MainCard8ComboBox.SelectedIndex = 0
            MonitorCardComboBox.SelectedIndex = 0
            SweeperCardComboBox.SelectedIndex = 0
            VtCardCombo.SelectedIndex = 0
            CartsCardCombo.SelectedIndex = 0
            Aux1CardComboBox.SelectedIndex = 0
            Aux2CardCombo.SelectedIndex = 0
            Aux3CardCombo.SelectedIndex = 0
            Aux4CardCombo.SelectedIndex = 0
            Aux5CardCombo.SelectedIndex = 0
            InputCardComboBox.SelectedIndex = 0
        Catch ex As Exception
            MsgBox("" & ex.Message)
        End Try

        ' This method does not refill the channel lists. They keep their existing items and only
        ' the selection is reset to the first one; an empty channel list throws into the message
        ' box.
        Try
            MainChannel1ComboBox.SelectedIndex = 0
            MainChannel2ComboBox.SelectedIndex = 0
            MainChannel3ComboBox.SelectedIndex = 0
            MainChannel4ComboBox.SelectedIndex = 0
            MainChannel5ComboBox.SelectedIndex = 0
            MainChannel6ComboBox.SelectedIndex = 0
            MainChannel7ComboBox.SelectedIndex = 0
            MainChannel8ComboBox.SelectedIndex = 0
            MonitorChannelComboBox.SelectedIndex = 0
            SweeperChannelComboBox.SelectedIndex = 0
            VtChannelCombo.SelectedIndex = 0
            CartsChannelCombo.SelectedIndex = 0
            Aux1ChannelComboBox.SelectedIndex = 0
            Aux2ChannelCombo.SelectedIndex = 0
            Aux3ChannelCombo.SelectedIndex = 0
            Aux4ChannelCombo.SelectedIndex = 0
            Aux5ChannelCombo.SelectedIndex = 0
        Catch ex As Exception
            MsgBox("" & ex.Message)
        End Try

        'Link Decks to Registered Sound Cards
        For i As Integer = 0 To MainCard1ComboBox.Items.Count - 1
            ' Linear search for the first entry whose Value equals the stored Main1 ID; the first
            ' match wins and the search stops. For example, with sorted entries A at 0 and B at 1
            ' and a stored ID equal to B's Value, index 1 is selected. With no match, index 0 from
            ' above remains. Every item added in this method is a CardSettings, so the cast holds.
            If garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Main1).ID = CType(MainCard1ComboBox.Items(i), CardSettings).Value Then
                MainCard1ComboBox.SelectedIndex = i
                Exit For
            End If
        Next
        ' For Main1, Monitor, Sweepers, VoiceTrack, Carts and Aux1 to Aux5, a channel outside
        ' 0 to Count - 1 leaves the index 0 set earlier.
        If garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Main1).channel > -1 And garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Main1).channel < MainChannel1ComboBox.Items.Count Then
            ' The stored channel is used directly as the list position, so channel 2 selects the
            ' third entry of MainChannel1ComboBox.
            MainChannel1ComboBox.SelectedIndex = garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Main1).channel
        End If

        For i As Integer = 0 To MainCard2ComboBox.Items.Count - 1
            ' Main2 to Main8 repeat the Main1 lookup against their own device list and stored
            ' record, over lists that also contain the blank entry inserted earlier.
            If garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Main2).ID = CType(MainCard2ComboBox.Items(i), CardSettings).Value Then
                MainCard2ComboBox.SelectedIndex = i
                Exit For
            End If
        Next
        ' Main2 to Main8 use the same range check: a channel below 0, or one at least equal to the
        ' item count, keeps index 0. For example, channel 4 with four channel entries is rejected.
        If garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Main2).channel > -1 And garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Main2).channel < MainChannel2ComboBox.Items.Count Then
            MainChannel2ComboBox.SelectedIndex = garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Main2).channel
        End If

        For i As Integer = 0 To MainCard3ComboBox.Items.Count - 1
            If garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Main3).ID = CType(MainCard3ComboBox.Items(i), CardSettings).Value Then
                MainCard3ComboBox.SelectedIndex = i
                Exit For
            End If
        Next
        If garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Main3).channel > -1 And garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Main3).channel < MainChannel3ComboBox.Items.Count Then
            MainChannel3ComboBox.SelectedIndex = garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Main3).channel
        End If

        For i As Integer = 0 To MainCard4ComboBox.Items.Count - 1
            If garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Main4).ID = CType(MainCard4ComboBox.Items(i), CardSettings).Value Then
                MainCard4ComboBox.SelectedIndex = i
                Exit For
            End If
        Next
        If garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Main4).channel > -1 And garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Main4).channel < MainChannel4ComboBox.Items.Count Then
            MainChannel4ComboBox.SelectedIndex = garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Main4).channel
        End If

        For i As Integer = 0 To MainCard5ComboBox.Items.Count - 1
            If garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Main5).ID = CType(MainCard5ComboBox.Items(i), CardSettings).Value Then
                MainCard5ComboBox.SelectedIndex = i
                Exit For
            End If
        Next
        If garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Main5).channel > -1 And garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Main5).channel < MainChannel5ComboBox.Items.Count Then
            MainChannel5ComboBox.SelectedIndex = garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Main5).channel
        End If

        For i As Integer = 0 To MainCard6ComboBox.Items.Count - 1
            If garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Main6).ID = CType(MainCard6ComboBox.Items(i), CardSettings).Value Then
                MainCard6ComboBox.SelectedIndex = i
                Exit For
            End If
        Next
        If garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Main6).channel > -1 And garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Main6).channel < MainChannel6ComboBox.Items.Count Then
            MainChannel6ComboBox.SelectedIndex = garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Main6).channel
        End If

        For i As Integer = 0 To MainCard7ComboBox.Items.Count - 1
            If garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Main7).ID = CType(MainCard7ComboBox.Items(i), CardSettings).Value Then
                MainCard7ComboBox.SelectedIndex = i
                Exit For
            End If
        Next
        If garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Main7).channel > -1 And garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Main7).channel < MainChannel7ComboBox.Items.Count Then
            MainChannel7ComboBox.SelectedIndex = garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Main7).channel
        End If

        For i As Integer = 0 To MainCard8ComboBox.Items.Count - 1
            If garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Main8).ID = CType(MainCard8ComboBox.Items(i), CardSettings).Value Then
                MainCard8ComboBox.SelectedIndex = i
                Exit For
            End If
        Next
        If garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Main8).channel > -1 And garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Main8).channel < MainChannel8ComboBox.Items.Count Then
            MainChannel8ComboBox.SelectedIndex = garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Main8).channel
        End If

        For i As Integer = 0 To MonitorCardComboBox.Items.Count - 1
            ' Monitor, Sweepers, VoiceTrack, Carts and Aux1 to Aux5 follow the same ID lookup.
            ' Their lists get no blank from the insert step, so without a match the first sorted
            ' entry stays selected.
            If garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Monitor).ID = CType(MonitorCardComboBox.Items(i), CardSettings).Value Then
                MonitorCardComboBox.SelectedIndex = i
                Exit For
            End If
        Next
        ' Same range check as Main1.
        If garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Monitor).channel > -1 And garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Monitor).channel < MonitorChannelComboBox.Items.Count Then
            MonitorChannelComboBox.SelectedIndex = garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Monitor).channel
        End If

        For i As Integer = 0 To SweeperCardComboBox.Items.Count - 1
            ' The search covers every entry, including any blank rows added for disabled BASS
            ' devices.
            If garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Sweepers).ID = CType(SweeperCardComboBox.Items(i), CardSettings).Value Then
                SweeperCardComboBox.SelectedIndex = i
                Exit For
            End If
        Next
        If garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Sweepers).channel > -1 And garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Sweepers).channel < SweeperChannelComboBox.Items.Count Then
            SweeperChannelComboBox.SelectedIndex = garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Sweepers).channel
        End If

        For i As Integer = 0 To VtCardCombo.Items.Count - 1
            ' VoiceTrack is looked up in VtCardCombo, which was filled and sorted alongside the
            ' other playback lists.
            If garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.VoiceTrack).ID = CType(VtCardCombo.Items(i), CardSettings).Value Then
                VtCardCombo.SelectedIndex = i
                Exit For
            End If
        Next
        If garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.VoiceTrack).channel > -1 And garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.VoiceTrack).channel < VtChannelCombo.Items.Count Then
            VtChannelCombo.SelectedIndex = garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.VoiceTrack).channel
        End If

        For i As Integer = 0 To CartsCardCombo.Items.Count - 1
            ' CartsCardCombo holds the same devices as the other playback lists, so nothing here
            ' stops one stored ID from being selected for Carts and for other roles at once.
            If garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Carts).ID = CType(CartsCardCombo.Items(i), CardSettings).Value Then
                CartsCardCombo.SelectedIndex = i
                Exit For
            End If
        Next
        If garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Carts).channel > -1 And garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Carts).channel < CartsChannelCombo.Items.Count Then
            CartsChannelCombo.SelectedIndex = garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Carts).channel
        End If

        For i As Integer = 0 To Aux1CardComboBox.Items.Count - 1
            ' Aux1 to Aux5 each read their own record from sound_cards by their CardTypes value
            ' and search their own list.
            If garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Aux1).ID = CType(Aux1CardComboBox.Items(i), CardSettings).Value Then
                Aux1CardComboBox.SelectedIndex = i
                Exit For
            End If
        Next
        If garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Aux1).channel > -1 And garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Aux1).channel < Aux1ChannelComboBox.Items.Count Then
            Aux1ChannelComboBox.SelectedIndex = garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Aux1).channel
        End If

        For i As Integer = 0 To Aux2CardCombo.Items.Count - 1
            If garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Aux2).ID = CType(Aux2CardCombo.Items(i), CardSettings).Value Then
                Aux2CardCombo.SelectedIndex = i
                Exit For
            End If
        Next
        If garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Aux2).channel > -1 And garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Aux2).channel < Aux2ChannelCombo.Items.Count Then
            Aux2ChannelCombo.SelectedIndex = garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Aux2).channel
        End If

        For i As Integer = 0 To Aux3CardCombo.Items.Count - 1
            If garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Aux3).ID = CType(Aux3CardCombo.Items(i), CardSettings).Value Then
                Aux3CardCombo.SelectedIndex = i
                Exit For
            End If
        Next
        If garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Aux3).channel > -1 And garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Aux3).channel < Aux3ChannelCombo.Items.Count Then
            Aux3ChannelCombo.SelectedIndex = garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Aux3).channel
        End If

        For i As Integer = 0 To Aux4CardCombo.Items.Count - 1
            If garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Aux4).ID = CType(Aux4CardCombo.Items(i), CardSettings).Value Then
                Aux4CardCombo.SelectedIndex = i
                Exit For
            End If
        Next
        If garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Aux4).channel > -1 And garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Aux4).channel < Aux4ChannelCombo.Items.Count Then
            Aux4ChannelCombo.SelectedIndex = garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Aux4).channel
        End If

        For i As Integer = 0 To Aux5CardCombo.Items.Count - 1
            If garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Aux5).ID = CType(Aux5CardCombo.Items(i), CardSettings).Value Then
                Aux5CardCombo.SelectedIndex = i
                Exit For
            End If
        Next
        ' Aux5 is the last role whose channel is restored; the Input role that follows has no
        ' channel step.
        If garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Aux5).channel > -1 And garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Aux5).channel < Aux5ChannelCombo.Items.Count Then
            Aux5ChannelCombo.SelectedIndex = garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Aux5).channel
        End If

        For i As Integer = 0 To InputCardComboBox.Items.Count - 1
            ' Input is matched against the BASS recording list or the WASAPI devices with bit 16
            ' set. Only the device choice carries over for this role.
            If garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Input).ID = CType(InputCardComboBox.Items(i), CardSettings).Value Then
                InputCardComboBox.SelectedIndex = i
                Exit For
            End If
        Next

        ' The result is set to True only here. An exception in the lookups above, which sit
        ' outside any Try, would propagate to the caller instead of reaching this line.
        LoadAudioDevices = True
    End Function

End Class
