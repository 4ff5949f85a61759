' Tracks whether the user has changed any setting on the form, by having each control's change
' event set the shared _isDirty flag. Every handler follows one rule: it sets the flag to True
' only once _isInitialized is True, so changes raised while controls are filled with stored values
' are ignored. _isInitialized must therefore become True only after the controls hold their
' starting values, or loading itself marks the form modified. Nothing here sets either flag back
' to False.
Partial Public Class AudioSettingsForm
    Inherits Form

    ''' <summary>
    ''' Follows the same rule as every handler below, so reloading the device list after
    ''' initialization marks the settings as modified even if no option was picked.
    ''' </summary>
    Private Sub OnDeviceListLoaded(sender As Object, e As EventArgs)
        ' Before initialization this does nothing, so the order in which events fire during
        ' loading has no effect on the flag.
        If _isInitialized Then
            ' Setting True again has no further effect, so any number of events leaves one True
            ' flag, and undoing an edit does not clear it.
            _isDirty = True
        End If
    End Sub

    ''' <summary>
    ''' The handlers ignore sender and e, so several controls can share one handler with the same
    ''' result.
    ''' </summary>
    Private Sub OnCardSelectionChanged(sender As Object, e As EventArgs)
        If _isInitialized Then
            _isDirty = True
        End If
    End Sub

    ''' <summary>
    ''' A change to the plugin list counts the same as a changed option: the flag says only that
    ''' something changed, not what.
    ''' </summary>
    Private Sub OnPluginListChanged(sender As Object, e As EventArgs)
        If _isInitialized Then
            _isDirty = True
        End If
    End Sub

    Private Sub OnOutputDeviceChanged(sender As Object, e As EventArgs)
        If _isInitialized Then
            _isDirty = True
        End If
    End Sub

    Private Sub OnInputDeviceChanged(sender As Object, e As EventArgs)
        If _isInitialized Then
            _isDirty = True
        End If
    End Sub

    ''' <summary>
    ''' The new sample rate is not read here, so whatever later reads _isDirty must fetch the actual
    ''' values from the controls.
    ''' </summary>
    Private Sub OnSampleRateChanged(sender As Object, e As EventArgs)
        If _isInitialized Then
            _isDirty = True
        End If
    End Sub

    ''' <summary>
    ''' The buffer size is not read or range-checked here, so a value outside any limit still only
    ''' sets the flag.
    ''' </summary>
    Private Sub OnBufferSizeChanged(sender As Object, e As EventArgs)
        If _isInitialized Then
            _isDirty = True
        End If
    End Sub

    Private Sub OnExclusiveModeChanged(sender As Object, e As EventArgs)
        If _isInitialized Then
            _isDirty = True
        End If
    End Sub

    Private Sub OnEventModeChanged(sender As Object, e As EventArgs)
        If _isInitialized Then
            _isDirty = True
        End If
    End Sub

    Private Sub OnColorSchemeChanged(sender As Object, e As EventArgs)
        If _isInitialized Then
            _isDirty = True
        End If
    End Sub

    Private Sub OnLanguageChanged(sender As Object, e As EventArgs)
        If _isInitialized Then
            _isDirty = True
        End If
    End Sub

    Private Sub OnSkinChanged(sender As Object, e As EventArgs)
        If _isInitialized Then
            _isDirty = True
        End If
    End Sub

    Private Sub OnFontChanged(sender As Object, e As EventArgs)
        If _isInitialized Then
            _isDirty = True
        End If
    End Sub

    Private Sub OnPathChanged(sender As Object, e As EventArgs)
        If _isInitialized Then
            _isDirty = True
        End If
    End Sub

    ''' <summary>
    ''' Folder, path and file changes are handled separately but end in the same flag, so code
    ''' reading it cannot tell which one changed.
    ''' </summary>
    Private Sub OnFolderChanged(sender As Object, e As EventArgs)
        If _isInitialized Then
            _isDirty = True
        End If
    End Sub

    Private Sub OnFileChanged(sender As Object, e As EventArgs)
        If _isInitialized Then
            _isDirty = True
        End If
    End Sub

    ''' <summary>
    ''' A volume control may raise its event many times during one drag, and each event sets the
    ''' same flag, so the result is unchanged.
    ''' </summary>
    Private Sub OnVolumeChanged(sender As Object, e As EventArgs)
        If _isInitialized Then
            _isDirty = True
        End If
    End Sub

    Private Sub OnBalanceChanged(sender As Object, e As EventArgs)
        If _isInitialized Then
            _isDirty = True
        End If
    End Sub

    Private Sub OnEqualizerChanged(sender As Object, e As EventArgs)
        If _isInitialized Then
            _isDirty = True
        End If
    End Sub

    Private Sub OnStartupOptionChanged(sender As Object, e As EventArgs)
        If _isInitialized Then
            _isDirty = True
        End If
    End Sub

    Private Sub OnTrayOptionChanged(sender As Object, e As EventArgs)
        If _isInitialized Then
            _isDirty = True
        End If
    End Sub

    Private Sub OnUpdateOptionChanged(sender As Object, e As EventArgs)
        If _isInitialized Then
            _isDirty = True
        End If
    End Sub

    Private Sub OnLoggingOptionChanged(sender As Object, e As EventArgs)
        If _isInitialized Then
            _isDirty = True
        End If
    End Sub

    ''' <summary>
    ''' Timeout, retry count, port and host take the same path, so no value is checked at this
    ''' point.
    ''' </summary>
    Private Sub OnTimeoutChanged(sender As Object, e As EventArgs)
        If _isInitialized Then
            _isDirty = True
        End If
    End Sub

    Private Sub OnRetryCountChanged(sender As Object, e As EventArgs)
        If _isInitialized Then
            _isDirty = True
        End If
    End Sub

    Private Sub OnPortChanged(sender As Object, e As EventArgs)
        If _isInitialized Then
            _isDirty = True
        End If
    End Sub

    Private Sub OnHostChanged(sender As Object, e As EventArgs)
        If _isInitialized Then
            _isDirty = True
        End If
    End Sub

    ''' <summary>
    ''' The entered credential is neither read nor kept by this handler; it only marks the form as
    ''' modified once initialization is done.
    ''' </summary>
    Private Sub OnCredentialChanged(sender As Object, e As EventArgs)
        If _isInitialized Then
            _isDirty = True
        End If
    End Sub
End Class
