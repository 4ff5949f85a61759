' Lists the BASS recording devices and their inputs in two drop-down lists. On load it frees the
' player and any recording device, fills the device list and selects the first entry. Selecting a
' device initialises it or makes it current, then fills the input list and selects its first
' input. Closing the form disposes the player.
Imports System.Runtime.InteropServices
Imports Un4seen.Bass
Imports Un4seen.Bass.Misc
Imports garraVan
Imports garraVan.Utils

Public Class RecordMeterForm
    Private player As TrackPlayer = New TrackPlayer
    'RECORDING
    Private recChan As Integer = 0
    Private sampleRate As Integer = 0
    Private recDevice As Integer = 0
    Private MyRecProc As RECORDPROC ' recording callback
    'ENCODING
    Private encoder As EncoderLAME

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        TopMost = Vars.AlwaysOnTop
    End Sub

#Region "Listes déroulantes"

    Private Sub RecordMeterForm_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        player.FreePlayer()
        ' Sound cards
        cbSoundCard.Items.Clear()
        ' Releases the current recording device, so the device chosen next is set up by the
        ' selection handler below.
        Bass.BASS_RecordFree()
        Dim devices As BASS_DEVICEINFO() = Bass.BASS_RecordGetDeviceInfos()
        ' d counts every device, enabled or not, so each item keeps its BASS device index; if
        ' device 1 is disabled, the next enabled device is listed with ID 2.
        Dim d As Integer = 0
        For Each dev As BASS_DEVICEINFO In devices
            If dev.IsEnabled Then
                Bass.BASS_RecordGetDeviceInfo(d, dev)
                cbSoundCard.Items.Add(New TableData(d, dev.name))
            End If
            d = d + 1
        Next
        If cbSoundCard.Items.Count > 0 Then
            ' Setting SelectedIndex raises cbSoundCard_SelectedIndexChanged, which initialises the
            ' device and fills the inputs.
            cbSoundCard.SelectedIndex = 0
        End If

    End Sub

    Private Sub butStop_Click(sender As Object, e As System.EventArgs) Handles butStop.Click
    End Sub

    Private Sub butPlay_Click(sender As Object, e As System.EventArgs) Handles butPlay.Click
    End Sub

    Private Sub butRecord_Click(sender As Object, e As System.EventArgs) Handles butRecord.Click
    End Sub

    Private Sub butSave_Click(sender As Object, e As System.EventArgs) Handles butSave.Click
    End Sub

    Private Sub cbSoundCard_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cbSoundCard.SelectedIndexChanged
        ' Recording Device
        Dim recDev As Integer = DirectCast(cbSoundCard.SelectedItem, TableData).TableID
        ' When init fails, for example because the device is already initialised, the device is
        ' made current instead.
        If Not Bass.BASS_RecordInit(recDev) Then Bass.BASS_RecordSetDevice(recDev)

        ' Input
        Dim n As String = ""
        Dim i As Integer = 0
        cbInput.Items.Clear()
        ' Inputs are queried by index until BASS returns Nothing for the name; i is already
        ' incremented when an item is added, hence the ID i - 1.
        While n IsNot Nothing
            n = Bass.BASS_RecordGetInputName(i)
            i += 1
            If n IsNot Nothing Then
                Dim f As Single = 0
                Bass.BASS_RecordGetInput(i, f)
                cbInput.Items.Add(New TableData(i - 1, n))
            End If
        End While
        If cbInput.Items.Count > 0 Then
            cbInput.SelectedIndex = 0
        End If

    End Sub

    Private Sub cbInput_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbInput.SelectedIndexChanged
    End Sub

    Private Sub RecordMeterForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        player.Dispose()
    End Sub
#End Region


End Class
