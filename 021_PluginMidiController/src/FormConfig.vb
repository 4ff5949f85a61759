' Lets the user map incoming MIDI notes to plug-in actions and choose the MIDI input device. On
' load, the form lists the input devices and copies Var.ButtonsList into the grid. Double-clicking
' a row starts an edit. MidiReceived then fills txButton with each pressed note, and ButSave
' writes that note to the row. ButOk rebuilds Var.ButtonsList from the grid, saves it through
' Var.SaveMidiKeys and reopens the device.
Imports radio42.Multimedia.Midi

Public Class FormConfig
    Inherits Form

    ''' <summary>
    ''' WithEvents is needed so the plug-in's MidiReceived events reach this form while it is open.
    ''' </summary>
    Private WithEvents OwnerPlugin As ClassPlugin

    Private _inDevice As MidiInputDevice

    ''' <summary>
    ''' Row being edited; set by the double-click and read by ButSave_Click.
    ''' </summary>
    Private index As Integer = 0

    Public Sub New(sender As ClassPlugin)
        InitializeComponent()
        OwnerPlugin = sender
    End Sub

    ''' <summary>
    ''' Raised by the plug-in for each incoming message. Note-off is skipped, so releasing a key does
    ''' not overwrite the note shown for the press.
    ''' </summary>
    Private Sub MidiReceived(sender As Object, MidiMsg As MidiShortMessage) Handles OwnerPlugin.MidiReceived
        If MidiMsg.StatusType <> MIDIStatus.NOTE_OFF Then
            txButton.Text = MidiMsg.Note.ToString
        End If
    End Sub

    Private Sub FormConfig_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' This local shadows the field, so the device loop leaves the selected edit row unchanged.
        Dim index As Integer
        cbMidiDevices.Items.Clear()
        dtActions.Rows.Clear()

        ' The stored value is a device name, which is matched against the names listed below.
        Var.midiDevice = Var.MyHost.GetSetting(Var.PluginFileName, "mididevice", "0")

        Dim numDevices As Integer = Midi.MIDI_InGetNumDevs()

        Dim MyDevice As Boolean
        Dim devCaps As New MIDI_INCAPS()
        For index = 0 To numDevices - 1
            Midi.MIDI_InGetDevCaps(index, devCaps)
            cbMidiDevices.Items.Add(devCaps.name)

            If devCaps.name = Var.midiDevice Then
                MyDevice = True
            End If
        Next

        ' Setting SelectedItem or SelectedIndex raises SelectedIndexChanged, which opens the
        ' device during Load. With no devices, the "---" placeholder is listed instead.
        If MyDevice Then
            cbMidiDevices.SelectedItem = Var.midiDevice
        ElseIf cbMidiDevices.Items.Count > 0 Then
            cbMidiDevices.SelectedIndex = 0
        Else
            cbMidiDevices.Items.Add("---")
            cbMidiDevices.SelectedIndex = 0
        End If

        For Each xBut In Var.ButtonsList
            ' Grid columns are target, action name and note number, which is the order ButOk_Click
            ' reads back.
            dtActions.Rows.Add({xBut.Target, xBut.ActionName, xBut.ActionButton.ToString})
        Next
    End Sub

    Private Sub DtActions_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtActions.CellDoubleClick
        ' Locks the grid and device list until a save finishes, so index cannot change mid-edit.
        index = dtActions.SelectedRows(0).Index
        butSave.Enabled = True
        dtActions.Enabled = False
        cbMidiDevices.Enabled = False
    End Sub

    Private Sub ButSave_Click(sender As System.Object, e As System.EventArgs) Handles butSave.Click
        If ckClear.Checked Then
            ' "-1" marks an action with no note assigned.
            dtActions.Rows.Item(index).Cells(2).Value = "-1"
            butSave.Enabled = False
            cbMidiDevices.Enabled = True
            dtActions.Enabled = True
            txButton.Clear()
            ckClear.Checked = False
        Else
            If txButton.Text.Length > 0 Then
                Dim oldIndex As Integer = -1
                ' Only the first other row holding the same note is found. For example, if row 3
                ' holds "60" and row 1 is being edited with "60", oldIndex is 3.
                For i As Integer = 0 To dtActions.Rows.Count - 1
                    If i <> index AndAlso dtActions.Rows(i).Cells(2).Value.ToString = txButton.Text Then
                        oldIndex = i
                        Exit For
                    End If
                Next

                If oldIndex > -1 Then
                    ' On Cancel nothing changes and the controls stay locked, so the user can try
                    ' another note.
                    If MsgBox("This key is assigned to another action!" & Environment.NewLine & "Do you want to assign it to the current action?", MsgBoxStyle.OkCancel, "Confirmation Needed") = MsgBoxResult.Ok Then
                        dtActions.Rows(oldIndex).Cells(2).Value = "-1"
                        dtActions.Rows(index).Cells(2).Value = txButton.Text
                        butSave.Enabled = False
                        cbMidiDevices.Enabled = True
                        dtActions.Enabled = True
                        txButton.Clear()
                    End If
                Else
                    dtActions.Rows(index).Cells(2).Value = txButton.Text
                    butSave.Enabled = False
                    cbMidiDevices.Enabled = True
                    dtActions.Enabled = True
                    txButton.Clear()
                End If
            End If
        End If
    End Sub

    Private Sub CbMidiDevices_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbMidiDevices.SelectedIndexChanged
        ' Reopening the device makes the notes shown in txButton come from the newly chosen
        ' device.
        Var.midiDevice = cbMidiDevices.SelectedItem.ToString
        OwnerPlugin.OpenDevice()
    End Sub

    Private Sub ButOk_Click(sender As System.Object, e As System.EventArgs) Handles butOk.Click
        Var.ButtonsList.Clear()

        Var.MyHost.SaveSetting(Var.PluginFileName, "mididevice", cbMidiDevices.SelectedItem.ToString)
        Var.midiDevice = cbMidiDevices.SelectedItem.ToString

        For index As Integer = 0 To dtActions.Rows.Count - 1
            ' Column 2 must hold an integer string, such as "-1" or a note number, for CInt to
            ' succeed.
            Var.ButtonsList.Add(New Var.MidiButton(dtActions.Rows(index).Cells(1).Value.ToString, CInt(dtActions.Rows(index).Cells(2).Value.ToString), dtActions.Rows(index).Cells(0).Value.ToString))
        Next

        Var.SaveMidiKeys()

        If cbMidiDevices.SelectedItem.ToString IsNot "---" Then
            OwnerPlugin.OpenDevice()
        End If

        Me.Close()
    End Sub

    Private Sub ButCancel_Click(sender As System.Object, e As System.EventArgs) Handles butCancel.Click
        ' Closes without rebuilding Var.ButtonsList or saving the keys.
        Me.Close()
    End Sub


End Class
