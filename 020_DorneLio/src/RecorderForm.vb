' Lists the enabled BASS recording devices in one combo box, and lists the inputs of the chosen
' device in a second. On load, the form frees its player and any recording device, then fills the
' device list. Selecting the first device triggers SelectMyTestCard, which initializes that device
' and fills the input list.
Imports Un4seen.Bass
Imports Un4seen.Bass.Misc

Public Class RecorderForm
    Private tmp_player As garraVan.TrackPlayer
    Private rec_chan As Integer = 0
    Private rec_INDEX As Integer = 0
    Private chan As Integer = 0
    Private myRecProc As RECORDPROC
    Private MyRecording As EncoderLAME
    Sub New()
        Me.tmp_player = New garraVan.TrackPlayer
        InitializeComponent()
        Me.TopMost = garraVan.Vars.AlwaysOnTop
    End Sub
    Private Sub Load_MyTest(sender As Object, e As EventArgs) Handles Me.Load
        tmp_player.FreePlayer()

        cbSoundCard.Items.Clear()
        Dim deviceIndex As Integer = 0
        ' Releases any recording device already set up before the device list is rebuilt.
        Bass.BASS_RecordFree()

        Dim myBASS_DEVICEINFOs = Bass.BASS_RecordGetDeviceInfos()
        Dim i = 0
        While i < myBASS_DEVICEINFOs.Length
            Dim myBASS_DEVICEINFO = myBASS_DEVICEINFOs(i)
            If myBASS_DEVICEINFO.IsEnabled Then
                ' deviceIndex advances for every device, enabled or not, so each item keeps its
                ' BASS device number: if device 1 is disabled, device 2 is still added with ID 2.
                Bass.BASS_RecordGetDeviceInfo(deviceIndex, myBASS_DEVICEINFO)
                cbSoundCard.Items.Add(New garraVan.Utils.TableData(deviceIndex, myBASS_DEVICEINFO.name))
            End If
            deviceIndex += 1
            i += 1
        End While
        If cbSoundCard.Items.Count > 0 Then
            ' Setting the index raises SelectedIndexChanged, so the first device is initialized
            ' and its inputs listed.
            cbSoundCard.SelectedIndex = 0
        End If

    End Sub
    Private Sub butStop_Click(sender As Object, e As EventArgs) Handles butStop.Click
    End Sub
    Private Sub butPlay_Click(sender As Object, e As EventArgs) Handles butPlay.Click
    End Sub
    Private Sub butRecord_Click(sender As Object, e As EventArgs) Handles butRecord.Click
    End Sub
    Private Sub butSave_Click(sender As Object, e As EventArgs) Handles butSave.Click
    End Sub
    Private Sub SelectMyTestCard(sender As Object, e As EventArgs) Handles cbSoundCard.SelectedIndexChanged
        Dim currentSel As Object = cbSoundCard.SelectedItem
        ' If initialization fails, for example because the device is already initialized, the
        ' device is made current instead.
        If Not Bass.BASS_RecordInit(CType(currentSel, garraVan.Utils.TableData).TableID) Then
            Bass.BASS_RecordSetDevice(CType(currentSel, garraVan.Utils.TableData).TableID)
        End If

        cbInput.Items.Clear()
        Dim str As String = ""
        Dim i = 0
        ' str starts as an empty string so the loop runs once; it stops when no input name is
        ' returned past the last input.
        While str IsNot Nothing
            str = Un4seen.Bass.Bass.BASS_RecordGetInputName(i)
            i += 1
            If str IsNot Nothing Then
                Dim checav As Single = 0.0
                Bass.BASS_RecordGetInput(i, checav)
                ' i was already incremented, so i - 1 is the input's number: input 0 gets ID 0.
                cbInput.Items.Add(New garraVan.Utils.TableData(i - 1, str))
            End If
        End While
        If cbInput.Items.Count > 0 Then
            cbInput.SelectedIndex = 0
        End If
    End Sub
    Private Sub SelectInput(sender As Object, e As EventArgs) Handles cbInput.SelectedIndexChanged
    End Sub
    Private Sub CloseForm(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.tmp_player.Dispose()
    End Sub
End Class
