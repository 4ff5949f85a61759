Partial Public Class SettingsForm
    Inherits Form

    ''' <summary>
    ''' Heads the chain for slots 6 to 8. Index 0 in MainCard6Box is treated as no card. In that
    ''' case the channel 6 list and both later card lists are disabled and reset to index 0, so no
    ''' later slot keeps a card while slot 6 has none.
    ''' </summary>
    Private Sub OnDeviceSelectionChanged(sender As System.Object, e As System.EventArgs)
        ' Picking index 2 takes the Else branch and enables channel 6 and card 7. Going back to
        ' index 0 disables channel 6, card 7 and card 8 and resets all three to index 0.
        If MainCard6Box.SelectedIndex = 0 Then
            MainChannel6Box.Enabled = False
            MainChannel6Box.SelectedIndex = 0
            MainCard7Box.Enabled = False
            MainCard8Box.Enabled = False
            MainCard7Box.SelectedIndex = 0
            MainCard8Box.SelectedIndex = 0
        Else
            MainChannel6Box.Enabled = True
            MainCard7Box.Enabled = True
            MainCard8Box.Enabled = (MainCard7Box.SelectedIndex <> 0)
        End If
        ' The dirty flag is set after the enable and reset work, so the lists are kept consistent
        ' whether or not loading has finished.
        If _isLoaded Then _isDirty = True
    End Sub

    ''' <summary>
    ''' Works the same way one slot down. Card 7 at index 0 disables channel 7 and card 8 and resets
    ''' both to index 0; any other index enables them. This handler reads only MainCard7Box and
    ''' never checks card 6.
    ''' </summary>
    Private Sub OnOutputSelectionChanged(sender As System.Object, e As System.EventArgs)
        If MainCard7Box.SelectedIndex = 0 Then
            MainChannel7Box.Enabled = False
            MainChannel7Box.SelectedIndex = 0
            MainCard8Box.Enabled = False
            MainCard8Box.SelectedIndex = 0
        Else
            MainChannel7Box.Enabled = True
            MainCard8Box.Enabled = True
        End If
        If _isLoaded Then _isDirty = True
    End Sub

    ''' <summary>
    ''' Ends the chain. Only channel 8 depends on card 8, so index 0 here just disables channel 8
    ''' and resets it to index 0, and any other index enables it.
    ''' </summary>
    Private Sub OnChannelSelectionChanged(sender As System.Object, e As System.EventArgs)
        If MainCard8Box.SelectedIndex = 0 Then
            MainChannel8Box.Enabled = False
            MainChannel8Box.SelectedIndex = 0
        Else
            MainChannel8Box.Enabled = True
        End If
        If _isLoaded Then _isDirty = True
    End Sub

    ''' <summary>
    ''' None of the numbered handlers has any control-specific logic. Each one only marks the dialog
    ''' as changed once _isLoaded is True, so any control attached to one of them counts as an edit.
    ''' </summary>
    Private Sub OnSettingChanged01(sender As System.Object, e As System.EventArgs)
        If _isLoaded Then _isDirty = True
    End Sub
    Private Sub OnSettingChanged02(sender As System.Object, e As System.EventArgs)
        If _isLoaded Then _isDirty = True
    End Sub
    Private Sub OnSettingChanged03(sender As System.Object, e As System.EventArgs)
        If _isLoaded Then _isDirty = True
    End Sub
    Private Sub OnSettingChanged04(sender As System.Object, e As System.EventArgs)
        If _isLoaded Then _isDirty = True
    End Sub
    Private Sub OnSettingChanged05(sender As System.Object, e As System.EventArgs)
        If _isLoaded Then _isDirty = True
    End Sub
    Private Sub OnSettingChanged06(sender As System.Object, e As System.EventArgs)
        If _isLoaded Then _isDirty = True
    End Sub
    Private Sub OnSettingChanged07(sender As System.Object, e As System.EventArgs)
        If _isLoaded Then _isDirty = True
    End Sub
    Private Sub OnSettingChanged08(sender As System.Object, e As System.EventArgs)
        If _isLoaded Then _isDirty = True
    End Sub
    Private Sub OnSettingChanged09(sender As System.Object, e As System.EventArgs)
        If _isLoaded Then _isDirty = True
    End Sub
    Private Sub OnSettingChanged10(sender As System.Object, e As System.EventArgs)
        If _isLoaded Then _isDirty = True
    End Sub
    Private Sub OnSettingChanged11(sender As System.Object, e As System.EventArgs)
        If _isLoaded Then _isDirty = True
    End Sub
    Private Sub OnSettingChanged12(sender As System.Object, e As System.EventArgs)
        If _isLoaded Then _isDirty = True
    End Sub
    Private Sub OnSettingChanged13(sender As System.Object, e As System.EventArgs)
        If _isLoaded Then _isDirty = True
    End Sub
    Private Sub OnSettingChanged14(sender As System.Object, e As System.EventArgs)
        If _isLoaded Then _isDirty = True
    End Sub
    Private Sub OnSettingChanged15(sender As System.Object, e As System.EventArgs)
        If _isLoaded Then _isDirty = True
    End Sub
    Private Sub OnSettingChanged16(sender As System.Object, e As System.EventArgs)
        If _isLoaded Then _isDirty = True
    End Sub
    Private Sub OnSettingChanged17(sender As System.Object, e As System.EventArgs)
        If _isLoaded Then _isDirty = True
    End Sub
    Private Sub OnSettingChanged18(sender As System.Object, e As System.EventArgs)
        If _isLoaded Then _isDirty = True
    End Sub
    Private Sub OnSettingChanged19(sender As System.Object, e As System.EventArgs)
        If _isLoaded Then _isDirty = True
    End Sub
    Private Sub OnSettingChanged20(sender As System.Object, e As System.EventArgs)
        If _isLoaded Then _isDirty = True
    End Sub
    Private Sub OnSettingChanged21(sender As System.Object, e As System.EventArgs)
        If _isLoaded Then _isDirty = True
    End Sub
    Private Sub OnSettingChanged22(sender As System.Object, e As System.EventArgs)
        If _isLoaded Then _isDirty = True
    End Sub
    Private Sub OnSettingChanged23(sender As System.Object, e As System.EventArgs)
        If _isLoaded Then _isDirty = True
    End Sub
    Private Sub OnSettingChanged24(sender As System.Object, e As System.EventArgs)
        If _isLoaded Then _isDirty = True
    End Sub
    Private Sub OnSettingChanged25(sender As System.Object, e As System.EventArgs)
        If _isLoaded Then _isDirty = True
    End Sub
    Private Sub OnSettingChanged26(sender As System.Object, e As System.EventArgs)
        If _isLoaded Then _isDirty = True
    End Sub
    Private Sub OnSettingChanged27(sender As System.Object, e As System.EventArgs)
        If _isLoaded Then _isDirty = True
    End Sub
    ''' <summary>
    ''' Like the handlers above, this does nothing before _isLoaded is True, and it never resets
    ''' _isDirty.
    ''' </summary>
    Private Sub OnSettingChanged28(sender As System.Object, e As System.EventArgs)
        If _isLoaded Then _isDirty = True
    End Sub
End Class
