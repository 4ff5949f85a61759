Partial Public Class CueEditorForm
    Inherits System.Windows.Forms.Form

    Private WithEvents StopButton As Button
    Private WithEvents DefaultButton As Button
    Private WithEvents CustomSetButton As Button
    Private WithEvents DefaultSetButton As Button
    Private WithEvents DbInInput As NumericUpDown
    Private WithEvents DbOutInput As NumericUpDown
    Private WithEvents PositionTrackBar As TrackBar
    Private WithEvents FadeInInput As NumericUpDown
    Private WithEvents FadeOutInput As NumericUpDown
    Private WithEvents PlayButton As Button
    Private WithEvents FastForwardButton As Button
    Private WithEvents BackButton As Button
    Private WithEvents TopLabel As garraVan.Evritec.Forms.Controls.GradientLabel
    Private WithEvents WaveFormBox As PictureBox
    Private WithEvents SaveButton As Button
    Private WithEvents PlayHoverButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents StopHoverButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents LoopButton As Button
    Private WithEvents MarkerMenu As ContextMenuStrip
    Friend WithEvents AddMarkerMenuItem As ToolStripMenuItem
End Class
