' Declares MainForm's waveform-saving check box and nine cue buttons as WithEvents fields, so any
' MainForm method can handle their events.
Imports garraVan.Evritec.Forms.Controls

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private WithEvents SaveWaveformCheckBox As CheckBox
    ''' <summary>
    ''' Reassigning any of these WithEvents fields moves its Handles-bound handlers onto the new
    ''' control.
    ''' </summary>
    Private WithEvents StartCueButton As HoverGradientButton
    Private WithEvents EndCueButton As HoverGradientButton
    Private WithEvents NextCueButton As HoverGradientButton
    Private WithEvents OutroCueButton As HoverGradientButton
    Private WithEvents HookOutCueButton As HoverGradientButton
    Private WithEvents HookInCueButton As HoverGradientButton
    Private WithEvents LoopOutCueButton As HoverGradientButton
    Private WithEvents LoopInCueButton As HoverGradientButton
    Private WithEvents IntroCueButton As HoverGradientButton
End Class
