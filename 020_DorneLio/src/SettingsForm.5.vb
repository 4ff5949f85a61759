Imports Un4seen.Bass
Imports Un4seen.BassWasapi
Imports garraVan

Partial Public Class SettingsForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds every device drop-down of the settings window for one driver mode, then restores
    ''' the saved choice in each. Mode 0 lists standard BASS output devices and BASS recording
    ''' devices. Modes 1 and 2 list WASAPI devices, split into outputs and input by their flags. Any
    ''' other value leaves every device list empty. The steps run in a fixed order: clear, fill,
    ''' sort and add blank first choices, select index 0 everywhere, then look up the ID and channel
    ''' stored in Vars.sound_cards. Most step failures are caught and ignored or shown in a message
    ''' box.
    ''' </summary>
    Private Function LoadDevices(driverType As Integer) As Boolean
        Dim recordInfo As BASS_DEVICEINFO
        Dim deviceInfo As BASS_DEVICEINFO
        Dim wasapiInfo As BASS_WASAPI_DEVICEINFO
        ' Both enumeration paths reuse deviceIndex as their counter, and each resets it to 0
        ' before its loop.
        Dim deviceIndex As Integer = 0

        ' Every device list is emptied first, so calling this again rebuilds the lists instead of
        ' appending to them. The channel lists are not touched here.
        MainCard1ComboBox.Items.Clear()
        MainCard2Box.Items.Clear()
        MainCard3Box.Items.Clear()
        MainCard4Box.Items.Clear()
        MainCard5Box.Items.Clear()
        MainCard6Box.Items.Clear()
        MainCard7Box.Items.Clear()
        MainCard8Box.Items.Clear()
        SweeperCardComboBox.Items.Clear()
        CartsCardCombo.Items.Clear()
        VtCardCombo.Items.Clear()
        MonitorCardComboBox.Items.Clear()
        Aux1CardComboBox.Items.Clear()
        Aux2CardCombo.Items.Clear()
        Aux3CardCombo.Items.Clear()
        Aux4CardCombo.Items.Clear()
        Aux5CardCombo.Items.Clear()
        InputCardComboBox.Items.Clear()

        Select Case driverType
            Case 0
                'Output devices
                For Each deviceInfo In Bass.BASS_GetDeviceInfos()
                    ' Items whose type is BASS_DEVICE_NONE add nothing to any list, but
                    ' deviceIndex still advances for them below.
                    If deviceInfo.type <> BASSDeviceInfo.BASS_DEVICE_NONE Then
                        ' Enabled devices feed the real entries. A device that is not enabled
                        ' takes the Else branch and adds a blank placeholder to every output list
                        ' instead of being left out.
                        If deviceInfo.IsEnabled Then
                            ' deviceIndex is the item's position in the enumeration sequence,
                            ' counted over every item including skipped ones. Position 0 never
                            ' yields an entry. For later positions, BASS_GetDeviceInfo refills the
                            ' same deviceInfo object with what BASS reports for that number before
                            ' the entries are built. If the call returns False, nothing is added
                            ' for this item.
                            If deviceIndex > 0 AndAlso Bass.BASS_GetDeviceInfo(deviceIndex, deviceInfo) Then
                                Try
                                    ' Each list gets its own DeviceEntry, keyed by the trimmed id
                                    ' and shown by name, and the stored-selection search below
                                    ' matches against that Key. An exception part way through
                                    ' leaves the lists above it with the entry and the lists below
                                    ' it without.
                                    MainCard1ComboBox.Items.Add(New DeviceEntry(Trim(deviceInfo.id), deviceInfo.name))
                                    MainCard2Box.Items.Add(New DeviceEntry(Trim(deviceInfo.id), deviceInfo.name))
                                    MainCard3Box.Items.Add(New DeviceEntry(Trim(deviceInfo.id), deviceInfo.name))
                                    MainCard4Box.Items.Add(New DeviceEntry(Trim(deviceInfo.id), deviceInfo.name))
                                    MainCard5Box.Items.Add(New DeviceEntry(Trim(deviceInfo.id), deviceInfo.name))
                                    MainCard6Box.Items.Add(New DeviceEntry(Trim(deviceInfo.id), deviceInfo.name))
                                    MainCard7Box.Items.Add(New DeviceEntry(Trim(deviceInfo.id), deviceInfo.name))
                                    MainCard8Box.Items.Add(New DeviceEntry(Trim(deviceInfo.id), deviceInfo.name))
                                    MonitorCardComboBox.Items.Add(New DeviceEntry(Trim(deviceInfo.id), deviceInfo.name))
                                    SweeperCardComboBox.Items.Add(New DeviceEntry(Trim(deviceInfo.id), deviceInfo.name))
                                    CartsCardCombo.Items.Add(New DeviceEntry(Trim(deviceInfo.id), deviceInfo.name))
                                    VtCardCombo.Items.Add(New DeviceEntry(Trim(deviceInfo.id), deviceInfo.name))
                                    Aux1CardComboBox.Items.Add(New DeviceEntry(Trim(deviceInfo.id), deviceInfo.name))
                                    Aux2CardCombo.Items.Add(New DeviceEntry(Trim(deviceInfo.id), deviceInfo.name))
                                    Aux3CardCombo.Items.Add(New DeviceEntry(Trim(deviceInfo.id), deviceInfo.name))
                                    Aux4CardCombo.Items.Add(New DeviceEntry(Trim(deviceInfo.id), deviceInfo.name))
                                    Aux5CardCombo.Items.Add(New DeviceEntry(Trim(deviceInfo.id), deviceInfo.name))
                                Catch ex As Exception
                                End Try
                            End If
                        Else
                            ' One blank entry is added per disabled device, so the same list can
                            ' hold several blank entries.
                            Try
                                MainCard1ComboBox.Items.Add(New DeviceEntry("", ""))
                                MainCard2Box.Items.Add(New DeviceEntry("", ""))
                                MainCard3Box.Items.Add(New DeviceEntry("", ""))
                                MainCard4Box.Items.Add(New DeviceEntry("", ""))
                                MainCard5Box.Items.Add(New DeviceEntry("", ""))
                                MainCard6Box.Items.Add(New DeviceEntry("", ""))
                                MainCard7Box.Items.Add(New DeviceEntry("", ""))
                                MainCard8Box.Items.Add(New DeviceEntry("", ""))
                                MonitorCardComboBox.Items.Add(New DeviceEntry("", ""))
                                SweeperCardComboBox.Items.Add(New DeviceEntry("", ""))
                                CartsCardCombo.Items.Add(New DeviceEntry("", ""))
                                VtCardCombo.Items.Add(New DeviceEntry("", ""))
                                Aux1CardComboBox.Items.Add(New DeviceEntry("", ""))
                                Aux2CardCombo.Items.Add(New DeviceEntry("", ""))
                                Aux3CardCombo.Items.Add(New DeviceEntry("", ""))
                                Aux4CardCombo.Items.Add(New DeviceEntry("", ""))
                                Aux5CardCombo.Items.Add(New DeviceEntry("", ""))
                            Catch ex As Exception
                            End Try
                        End If
                    End If
                    ' Advances for every item in the sequence, whether it was added, blanked or
                    ' skipped, so it tracks position rather than the number of entries added.
                    deviceIndex = deviceIndex + 1
                Next

                'Input devices
                deviceIndex = 0
                ' A single recordInfo object is refilled by number, from 0 upward, until
                ' BASS_RecordGetDeviceInfo returns False. There is no type or enabled check, so
                ' every recording device it reports lands in the input list.
                recordInfo = New BASS_DEVICEINFO()
                While Bass.BASS_RecordGetDeviceInfo(deviceIndex, recordInfo)
                    Try
                        ' Unlike the outputs in this mode, the shown text comes from
                        ' recordInfo.ToString() rather than the name field; the Key is still the
                        ' trimmed id.
                        InputCardComboBox.Items.Add(New DeviceEntry(Trim(recordInfo.id), recordInfo.ToString()))
                    Catch ex As Exception
                    End Try
                    deviceIndex = deviceIndex + 1
                End While

            ' Both WASAPI modes fill the lists the same way; nothing in this method distinguishes
            ' 1 from 2.
            Case 1, 2
                deviceIndex = 0
                wasapiInfo = New BASS_WASAPI_DEVICEINFO()
                ' WASAPI devices are read by number from 0 until the call returns False. One
                ' wasapiInfo object is refilled each time, and each device lands in either the
                ' output lists or the input list, never both.
                While BassWasapi.BASS_WASAPI_GetDeviceInfo(deviceIndex, wasapiInfo)
                    ' Network-type WASAPI devices are left out of every list.
                    If wasapiInfo.type <> BASSWASAPIDeviceType.BASS_WASAPI_TYPE_NETWORKDEVICE Then
                        ' Only devices whose flags have the bit with value 1 set are listed. The
                        ' rest are dropped entirely, not blanked as in mode 0.
                        If (wasapiInfo.flags And 1) = 1 Then
                            ' The bit with value 16 picks the destination: clear puts the device
                            ' in all seventeen output lists, set puts it in the input list alone.
                            ' Example: flags 1 goes to the outputs, flags 17 (1 + 16) goes to the
                            ' input list, and flags 16 goes to neither because the first check
                            ' fails.
                            If (wasapiInfo.flags And 16) <> 16 Then
                                Try
                                    ' In this mode output entries also show wasapiInfo.ToString()
                                    ' as their text and use the trimmed id as Key.
                                    MainCard1ComboBox.Items.Add(New DeviceEntry(Trim(wasapiInfo.id), wasapiInfo.ToString()))
                                    MainCard2Box.Items.Add(New DeviceEntry(Trim(wasapiInfo.id), wasapiInfo.ToString()))
                                    MainCard3Box.Items.Add(New DeviceEntry(Trim(wasapiInfo.id), wasapiInfo.ToString()))
                                    MainCard4Box.Items.Add(New DeviceEntry(Trim(wasapiInfo.id), wasapiInfo.ToString()))
                                    MainCard5Box.Items.Add(New DeviceEntry(Trim(wasapiInfo.id), wasapiInfo.ToString()))
                                    MainCard6Box.Items.Add(New DeviceEntry(Trim(wasapiInfo.id), wasapiInfo.ToString()))
                                    MainCard7Box.Items.Add(New DeviceEntry(Trim(wasapiInfo.id), wasapiInfo.ToString()))
                                    MainCard8Box.Items.Add(New DeviceEntry(Trim(wasapiInfo.id), wasapiInfo.ToString()))
                                    MonitorCardComboBox.Items.Add(New DeviceEntry(Trim(wasapiInfo.id), wasapiInfo.ToString()))
                                    SweeperCardComboBox.Items.Add(New DeviceEntry(Trim(wasapiInfo.id), wasapiInfo.ToString()))
                                    CartsCardCombo.Items.Add(New DeviceEntry(Trim(wasapiInfo.id), wasapiInfo.ToString()))
                                    VtCardCombo.Items.Add(New DeviceEntry(Trim(wasapiInfo.id), wasapiInfo.ToString()))
                                    Aux1CardComboBox.Items.Add(New DeviceEntry(Trim(wasapiInfo.id), wasapiInfo.ToString()))
                                    Aux2CardCombo.Items.Add(New DeviceEntry(Trim(wasapiInfo.id), wasapiInfo.ToString()))
                                    Aux3CardCombo.Items.Add(New DeviceEntry(Trim(wasapiInfo.id), wasapiInfo.ToString()))
                                    Aux4CardCombo.Items.Add(New DeviceEntry(Trim(wasapiInfo.id), wasapiInfo.ToString()))
                                    Aux5CardCombo.Items.Add(New DeviceEntry(Trim(wasapiInfo.id), wasapiInfo.ToString()))
                                Catch ex As Exception
                                End Try
                            Else
                                Try
                                    InputCardComboBox.Items.Add(New DeviceEntry(Trim(wasapiInfo.id), wasapiInfo.ToString()))
                                Catch ex As Exception
                                End Try
                            End If
                        End If
                    End If
                    ' Advances for every device reported, listed or not, so the loop stops at the
                    ' first number for which BASS_WASAPI_GetDeviceInfo fails.
                    deviceIndex = deviceIndex + 1
                End While
                ' The entries hold only the id and text strings taken from this object, so
                ' dropping the reference does not affect them.
                wasapiInfo = Nothing
        End Select

        ' Setting Sorted reorders each list by the text its items display, replacing the
        ' enumeration order. An exception stops this block at that point, shows its message, and
        ' leaves the later lists unsorted and without their blank entry.
        Try
            MainCard1ComboBox.Sorted = True
            MainCard2Box.Sorted = True
            MainCard3Box.Sorted = True
            MainCard4Box.Sorted = True
            MainCard5Box.Sorted = True
            MainCard6Box.Sorted = True
            MainCard7Box.Sorted = True
            MainCard8Box.Sorted = True
            MonitorCardComboBox.Sorted = True
            SweeperCardComboBox.Sorted = True
            CartsCardCombo.Sorted = True
            VtCardCombo.Sorted = True
            Aux1CardComboBox.Sorted = True
            Aux2CardCombo.Sorted = True
            Aux3CardCombo.Sorted = True
            Aux4CardCombo.Sorted = True
            Aux5CardCombo.Sorted = True
            InputCardComboBox.Sorted = True
            ' Main players 2 to 8 and the input list get a blank DeviceEntry so each can be left
            ' with no device. Main player 1, monitor, sweeper, carts, voice track and aux lists
            ' get none here; they hold blanks only when mode 0 found disabled devices.
            MainCard2Box.Items.Insert(0, New DeviceEntry("", ""))
            MainCard3Box.Items.Insert(0, New DeviceEntry("", ""))
            MainCard4Box.Items.Insert(0, New DeviceEntry("", ""))
            MainCard5Box.Items.Insert(0, New DeviceEntry("", ""))
            MainCard6Box.Items.Insert(0, New DeviceEntry("", ""))
            MainCard7Box.Items.Insert(0, New DeviceEntry("", ""))
            MainCard8Box.Items.Insert(0, New DeviceEntry("", ""))
            InputCardComboBox.Items.Insert(0, New DeviceEntry("", ""))
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Try
            ' Index 0 is the default until the stored device is found. Setting 0 on an empty
            ' ComboBox throws, so with no listed outputs the first empty list ends this block and
            ' the boxes after it keep no selection. The input list has its blank entry unless the
            ' block above stopped early.
            MainCard1ComboBox.SelectedIndex = 0
            MainCard2Box.SelectedIndex = 0
            MainCard3Box.SelectedIndex = 0
            MainCard4Box.SelectedIndex = 0
            MainCard5Box.SelectedIndex = 0
            MainCard6Box.SelectedIndex = 0
            MainCard7Box.SelectedIndex = 0
            MainCard8Box.SelectedIndex = 0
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

        Try
            ' The channel lists are filled elsewhere; this resets each to its first item. Every
            ' one must already hold at least one item, or the rest of the block is skipped with a
            ' message.
            MainChannel1ComboBox.SelectedIndex = 0
            MainChannel2Box.SelectedIndex = 0
            MainChannel3Box.SelectedIndex = 0
            MainChannel4Box.SelectedIndex = 0
            MainChannel5Box.SelectedIndex = 0
            MainChannel6Box.SelectedIndex = 0
            MainChannel7Box.SelectedIndex = 0
            MainChannel8Box.SelectedIndex = 0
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

        'Select the stored device and channel for each output
        For i As Integer = 0 To MainCard1ComboBox.Items.Count - 1
            ' Linear search for the first entry whose Key equals the stored ID; Exit For keeps
            ' that first match when keys repeat, such as several blanks. If nothing matches, the
            ' index-0 default stays. Example: a stored ID equal to the Key at index 3 selects
            ' index 3. Every item added above is a DeviceEntry, so the cast holds.
            If Vars.sound_cards(SoundCard.CardTypes.MainCard1).ID = CType(MainCard1ComboBox.Items(i), DeviceEntry).Key Then
                MainCard1ComboBox.SelectedIndex = i
                Exit For
            End If
        Next
        ' The stored channel is applied only when it is below the channel list's count; a larger
        ' value keeps index 0. Example: with 4 channel items, channel 2 selects the third item and
        ' channel 4 is ignored. Only the upper bound is checked here, and a stored -1 leaves the
        ' box with no selection.
        If Vars.sound_cards(SoundCard.CardTypes.MainCard1).channel < MainChannel1ComboBox.Items.Count Then MainChannel1ComboBox.SelectedIndex = Vars.sound_cards(SoundCard.CardTypes.MainCard1).channel

        For i As Integer = 0 To MainCard2Box.Items.Count - 1
            If Vars.sound_cards(SoundCard.CardTypes.MainCard2).ID = CType(MainCard2Box.Items(i), DeviceEntry).Key Then
                MainCard2Box.SelectedIndex = i
                Exit For
            End If
        Next
        ' Main players 2 to 8 also require the stored channel to be above -1, so a negative value
        ' keeps the index-0 default instead of clearing the box. And evaluates both sides, which
        ' changes nothing here since neither side has side effects.
        If Vars.sound_cards(SoundCard.CardTypes.MainCard2).channel > -1 And Vars.sound_cards(SoundCard.CardTypes.MainCard2).channel < MainChannel2Box.Items.Count Then MainChannel2Box.SelectedIndex = Vars.sound_cards(SoundCard.CardTypes.MainCard2).channel

        For i As Integer = 0 To MainCard3Box.Items.Count - 1
            If Vars.sound_cards(SoundCard.CardTypes.MainCard3).ID = CType(MainCard3Box.Items(i), DeviceEntry).Key Then
                MainCard3Box.SelectedIndex = i
                Exit For
            End If
        Next
        If Vars.sound_cards(SoundCard.CardTypes.MainCard3).channel > -1 And Vars.sound_cards(SoundCard.CardTypes.MainCard3).channel < MainChannel3Box.Items.Count Then MainChannel3Box.SelectedIndex = Vars.sound_cards(SoundCard.CardTypes.MainCard3).channel

        For i As Integer = 0 To MainCard4Box.Items.Count - 1
            If Vars.sound_cards(SoundCard.CardTypes.MainCard4).ID = CType(MainCard4Box.Items(i), DeviceEntry).Key Then
                MainCard4Box.SelectedIndex = i
                Exit For
            End If
        Next
        If Vars.sound_cards(SoundCard.CardTypes.MainCard4).channel > -1 And Vars.sound_cards(SoundCard.CardTypes.MainCard4).channel < MainChannel4Box.Items.Count Then MainChannel4Box.SelectedIndex = Vars.sound_cards(SoundCard.CardTypes.MainCard4).channel

        For i As Integer = 0 To MainCard5Box.Items.Count - 1
            If Vars.sound_cards(SoundCard.CardTypes.MainCard5).ID = CType(MainCard5Box.Items(i), DeviceEntry).Key Then
                MainCard5Box.SelectedIndex = i
                Exit For
            End If
        Next
        If Vars.sound_cards(SoundCard.CardTypes.MainCard5).channel > -1 And Vars.sound_cards(SoundCard.CardTypes.MainCard5).channel < MainChannel5Box.Items.Count Then MainChannel5Box.SelectedIndex = Vars.sound_cards(SoundCard.CardTypes.MainCard5).channel

        For i As Integer = 0 To MainCard6Box.Items.Count - 1
            If Vars.sound_cards(SoundCard.CardTypes.MainCard6).ID = CType(MainCard6Box.Items(i), DeviceEntry).Key Then
                MainCard6Box.SelectedIndex = i
                Exit For
            End If
        Next
        If Vars.sound_cards(SoundCard.CardTypes.MainCard6).channel > -1 And Vars.sound_cards(SoundCard.CardTypes.MainCard6).channel < MainChannel6Box.Items.Count Then MainChannel6Box.SelectedIndex = Vars.sound_cards(SoundCard.CardTypes.MainCard6).channel

        For i As Integer = 0 To MainCard7Box.Items.Count - 1
            If Vars.sound_cards(SoundCard.CardTypes.MainCard7).ID = CType(MainCard7Box.Items(i), DeviceEntry).Key Then
                MainCard7Box.SelectedIndex = i
                Exit For
            End If
        Next
        If Vars.sound_cards(SoundCard.CardTypes.MainCard7).channel > -1 And Vars.sound_cards(SoundCard.CardTypes.MainCard7).channel < MainChannel7Box.Items.Count Then MainChannel7Box.SelectedIndex = Vars.sound_cards(SoundCard.CardTypes.MainCard7).channel

        For i As Integer = 0 To MainCard8Box.Items.Count - 1
            If Vars.sound_cards(SoundCard.CardTypes.MainCard8).ID = CType(MainCard8Box.Items(i), DeviceEntry).Key Then
                MainCard8Box.SelectedIndex = i
                Exit For
            End If
        Next
        If Vars.sound_cards(SoundCard.CardTypes.MainCard8).channel > -1 And Vars.sound_cards(SoundCard.CardTypes.MainCard8).channel < MainChannel8Box.Items.Count Then MainChannel8Box.SelectedIndex = Vars.sound_cards(SoundCard.CardTypes.MainCard8).channel

        For i As Integer = 0 To MonitorCardComboBox.Items.Count - 1
            If Vars.sound_cards(SoundCard.CardTypes.Monitor).ID = CType(MonitorCardComboBox.Items(i), DeviceEntry).Key Then
                MonitorCardComboBox.SelectedIndex = i
                Exit For
            End If
        Next
        ' Monitor, sweeper, voice track, carts and the aux outputs follow the main player 1 rule:
        ' only the upper bound on the stored channel is checked.
        If Vars.sound_cards(SoundCard.CardTypes.Monitor).channel < MonitorChannelComboBox.Items.Count Then MonitorChannelComboBox.SelectedIndex = Vars.sound_cards(SoundCard.CardTypes.Monitor).channel

        For i As Integer = 0 To SweeperCardComboBox.Items.Count - 1
            If Vars.sound_cards(SoundCard.CardTypes.Sweeper).ID = CType(SweeperCardComboBox.Items(i), DeviceEntry).Key Then
                SweeperCardComboBox.SelectedIndex = i
                Exit For
            End If
        Next
        If Vars.sound_cards(SoundCard.CardTypes.Sweeper).channel < SweeperChannelComboBox.Items.Count Then SweeperChannelComboBox.SelectedIndex = Vars.sound_cards(SoundCard.CardTypes.Sweeper).channel

        For i As Integer = 0 To VtCardCombo.Items.Count - 1
            If Vars.sound_cards(SoundCard.CardTypes.VoiceTrack).ID = CType(VtCardCombo.Items(i), DeviceEntry).Key Then
                VtCardCombo.SelectedIndex = i
                Exit For
            End If
        Next
        If Vars.sound_cards(SoundCard.CardTypes.VoiceTrack).channel < VtChannelCombo.Items.Count Then VtChannelCombo.SelectedIndex = Vars.sound_cards(SoundCard.CardTypes.VoiceTrack).channel

        For i As Integer = 0 To CartsCardCombo.Items.Count - 1
            If Vars.sound_cards(SoundCard.CardTypes.Carts).ID = CType(CartsCardCombo.Items(i), DeviceEntry).Key Then
                CartsCardCombo.SelectedIndex = i
                Exit For
            End If
        Next
        If Vars.sound_cards(SoundCard.CardTypes.Carts).channel < CartsChannelCombo.Items.Count Then CartsChannelCombo.SelectedIndex = Vars.sound_cards(SoundCard.CardTypes.Carts).channel

        For i As Integer = 0 To Aux1CardComboBox.Items.Count - 1
            If Vars.sound_cards(SoundCard.CardTypes.Aux1).ID = CType(Aux1CardComboBox.Items(i), DeviceEntry).Key Then
                Aux1CardComboBox.SelectedIndex = i
                Exit For
            End If
        Next
        If Vars.sound_cards(SoundCard.CardTypes.Aux1).channel < Aux1ChannelComboBox.Items.Count Then Aux1ChannelComboBox.SelectedIndex = Vars.sound_cards(SoundCard.CardTypes.Aux1).channel

        For i As Integer = 0 To Aux2CardCombo.Items.Count - 1
            If Vars.sound_cards(SoundCard.CardTypes.Aux2).ID = CType(Aux2CardCombo.Items(i), DeviceEntry).Key Then
                Aux2CardCombo.SelectedIndex = i
                Exit For
            End If
        Next
        If Vars.sound_cards(SoundCard.CardTypes.Aux2).channel < Aux2ChannelCombo.Items.Count Then Aux2ChannelCombo.SelectedIndex = Vars.sound_cards(SoundCard.CardTypes.Aux2).channel

        For i As Integer = 0 To Aux3CardCombo.Items.Count - 1
            If Vars.sound_cards(SoundCard.CardTypes.Aux3).ID = CType(Aux3CardCombo.Items(i), DeviceEntry).Key Then
                Aux3CardCombo.SelectedIndex = i
                Exit For
            End If
        Next
        If Vars.sound_cards(SoundCard.CardTypes.Aux3).channel < Aux3ChannelCombo.Items.Count Then Aux3ChannelCombo.SelectedIndex = Vars.sound_cards(SoundCard.CardTypes.Aux3).channel

        For i As Integer = 0 To Aux4CardCombo.Items.Count - 1
            If Vars.sound_cards(SoundCard.CardTypes.Aux4).ID = CType(Aux4CardCombo.Items(i), DeviceEntry).Key Then
                Aux4CardCombo.SelectedIndex = i
                Exit For
            End If
        Next
        If Vars.sound_cards(SoundCard.CardTypes.Aux4).channel < Aux4ChannelCombo.Items.Count Then Aux4ChannelCombo.SelectedIndex = Vars.sound_cards(SoundCard.CardTypes.Aux4).channel

        For i As Integer = 0 To Aux5CardCombo.Items.Count - 1
            If Vars.sound_cards(SoundCard.CardTypes.Aux5).ID = CType(Aux5CardCombo.Items(i), DeviceEntry).Key Then
                Aux5CardCombo.SelectedIndex = i
                Exit For
            End If
        Next
        If Vars.sound_cards(SoundCard.CardTypes.Aux5).channel < Aux5ChannelCombo.Items.Count Then Aux5ChannelCombo.SelectedIndex = Vars.sound_cards(SoundCard.CardTypes.Aux5).channel

        ' The input device gets only the device search, because it has no channel list to restore.
        For i As Integer = 0 To InputCardComboBox.Items.Count - 1
            If Vars.sound_cards(SoundCard.CardTypes.Input).ID = CType(InputCardComboBox.Items(i), DeviceEntry).Key Then
                InputCardComboBox.SelectedIndex = i
                Exit For
            End If
        Next

        ' True is returned whenever the method reaches its end, even when blocks above failed.
        ' Errors show up only as message boxes or lists left empty or unselected, never in the
        ' result.
        Return True
    End Function

End Class
