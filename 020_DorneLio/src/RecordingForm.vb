Imports Un4seen.Bass
Imports garraVan
Imports garraVan.Utils

''' <summary>
''' Lists the enabled recording devices and, for the chosen one, its inputs. At load it fills the
''' card list and selects the first entry, which raises SelectedIndexChanged; that handler starts
''' BASS recording on the device and fills the input list, selecting its first input. The
''' TrackPlayer is created in the constructor, freed at load and disposed when the form closes.
''' </summary>
Public Class RecordingForm
    Private TrPlayer As TrackPlayer
    Private RecPosition As Integer
    Private LastVULeft As Integer
    Private LastVURight As Integer
    Private RecProc As RECORDPROC
    Private Encoder As Un4seen.Bass.Misc.EncoderLAME

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        RecPosition = 0
        LastVULeft = 0
        LastVURight = 0

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        AddHandler Me.Load, AddressOf LoggerForm_Load
        AddHandler Me.FormClosing, AddressOf LoggerForm_FormClosing
        TrPlayer = New TrackPlayer
        TopMost = Vars.AlwaysOnTop
    End Sub

    Private Sub LoggerForm_Load(sender As Object, e As EventArgs)
        TrPlayer.FreePlayer()
        cbSoundCard.Items.Clear()
        ' Counts every device, disabled ones too, so the stored ID stays the BASS device index: if
        ' device 0 is disabled, the first entry gets ID 1.
        Dim deviceNum As Integer = 0
        Bass.BASS_RecordFree()
        Dim device As BASS_DEVICEINFO
        For Each device In Bass.BASS_RecordGetDeviceInfos
            If device.IsEnabled = True Then
                Bass.BASS_RecordGetDeviceInfo(deviceNum, device)
                cbSoundCard.Items.Add(New TableData(deviceNum, device.name))
            End If
            deviceNum += 1
        Next

        ' With no enabled device nothing is selected, so no recording device is started and the
        ' input list stays empty.
        If cbSoundCard.Items.Count <= 0 Then
            Exit Sub
        End If

        ' Raises SelectedIndexChanged, which starts the device and lists its inputs.
        cbSoundCard.SelectedIndex = 0
    End Sub

    Private Sub butPlay_Click(sender As Object, e As EventArgs) Handles butPlay.Click

    End Sub

    Private Sub butStop_Click(sender As Object, e As EventArgs) Handles butStop.Click

    End Sub

    Private Sub butRecord_Click(sender As Object, e As EventArgs) Handles butRecord.Click

    End Sub

    Private Sub butSave_Click(sender As Object, e As EventArgs) Handles butSave.Click

    End Sub


    Private Sub cbSoundCard_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSoundCard.SelectedIndexChanged
        Bass.BASS_RecordFree()
        Bass.BASS_RecordInit(CType(cbSoundCard.SelectedItem, TableData).TableID)
        cbInput.Items.Clear()
        Dim Name As String = ""
        Dim i As Integer = 0

        ' The name starts as a value that is not Nothing so the loop runs once; it ends when BASS
        ' returns Nothing past the last input.
        While Name IsNot Nothing
            Name = Bass.BASS_RecordGetInputName(i)
            i += 1

            If Name IsNot Nothing Then
                Dim RecLevel As Single = 0
                Bass.BASS_RecordGetInput(i, RecLevel)
                ' i was already advanced, so i - 1 is the index the name was read from: the first
                ' name comes from 0 and gets ID 0.
                cbInput.Items.Add(New TableData(i - 1, Name))
            End If
        End While

        If cbInput.Items.Count > 0 Then
            cbInput.SelectedIndex = 0
        End If

    End Sub

    Private Sub cbInput_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbInput.SelectedIndexChanged

    End Sub

    Private Sub LoggerForm_FormClosing(sender As Object, e As FormClosingEventArgs)
        TrPlayer.Dispose()
        Bass.BASS_RecordFree()
    End Sub


End Class
