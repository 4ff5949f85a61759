' Lists the recording devices and their inputs through BASS so the user can pick a sound card and
' an input. Loading the form releases the track player and any recording device, then fills the
' device list. Selecting its first entry fires the device handler, which opens recording on that
' device and fills the input list. Each list item pairs a BASS index with a display name.
Imports Un4seen.Bass, Un4seen.Bass.Misc
Imports garraVan

Public Class FormRecorder

    Dim cTrack As New garraVan.TrackPlayer
    Dim recChannel As Integer = 0
    Dim playChannel As Integer = 0
    Dim MyEncoder As Integer = 0
    Dim _myRecProc As RECORDPROC
    Dim MyFile As EncoderLAME
    Private Sub FormRecorder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cTrack.FreePlayer()
        cbSoundCard.Items.Clear()

        Dim id As Integer = 0
        Bass.BASS_RecordFree()
        For Each device As BASS_DEVICEINFO In Bass.BASS_RecordGetDeviceInfos()
            If device.IsEnabled Then
                Bass.BASS_RecordGetDeviceInfo(id, device)
                cbSoundCard.Items.Add(New garraVan.Utils.TableData(id, device.name))
            End If
            ' The counter rises for every device, disabled ones included, so each stored id stays
            ' the device's BASS index: with device 0 disabled and device 1 enabled, the only item
            ' gets id 1.
            id += 1
        Next

        If cbSoundCard.Items.Count > 0 Then
            cbSoundCard.SelectedIndex = 0
        End If
    End Sub
    Private Sub butStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butStop.Click

    End Sub
    Private Sub butPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butPlay.Click

    End Sub
    Private Sub butRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butRecord.Click

    End Sub
    Private Sub butSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSave.Click

    End Sub
    Private Sub cbSoundCard_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSoundCard.SelectedIndexChanged
        ' If opening the device fails, it is made the current recording device instead, so the
        ' input queries below address it.
        If Not Bass.BASS_RecordInit(CType(cbSoundCard.SelectedItem, garraVan.Utils.TableData).TableID) Then Bass.BASS_RecordSetDevice(CType(cbSoundCard.SelectedItem, garraVan.Utils.TableData).TableID)

        cbInput.Items.Clear()
        Dim inputName As String = ""
        Dim i As Integer = 0

        ' Input names are read from index 0 upward until BASS returns Nothing. Because i is raised
        ' before the item is added, i - 1 is the index whose name was read.
        While Not inputName Is Nothing
            inputName = Bass.BASS_RecordGetInputName(i)
            i = i + 1
            If Not inputName Is Nothing Then
                Dim ip As Integer
                Dim vol As Single = 0
                ip = Bass.BASS_RecordGetInput(i, vol)
                cbInput.Items.Add(New garraVan.Utils.TableData(i - 1, inputName))
            End If
        End While

        If cbInput.Items.Count > 0 Then
            cbInput.SelectedIndex = 0
        End If
    End Sub

    Private Sub cbInput_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbInput.SelectedIndexChanged

    End Sub
End Class
