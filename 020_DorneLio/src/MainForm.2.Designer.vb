Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Private WithEvents StopButton As System.Windows.Forms.Button
    Private WithEvents DefaultButton As System.Windows.Forms.Button
    Private WithEvents CustomSetButton As System.Windows.Forms.Button
    Private WithEvents DefaultSetButton As System.Windows.Forms.Button
    Private WithEvents InputDb As System.Windows.Forms.NumericUpDown
    Private WithEvents OutputDb As System.Windows.Forms.NumericUpDown
    Private WithEvents PositionTrackBar As System.Windows.Forms.TrackBar
    Private WithEvents FadeIn As System.Windows.Forms.NumericUpDown
    Private WithEvents FadeOut As System.Windows.Forms.NumericUpDown
    Private WithEvents PlayButton As System.Windows.Forms.Button
    Private WithEvents FastForwardButton As System.Windows.Forms.Button
    Private WithEvents BackButton As System.Windows.Forms.Button
    Private WithEvents TopLabel As garraVan.Evritec.Forms.Controls.GradientLabel
    Private WithEvents WaveFormBox As System.Windows.Forms.PictureBox
    Private WithEvents CancelButton As System.Windows.Forms.Button
    Private WithEvents SaveButton As System.Windows.Forms.Button
    Private WithEvents PlayGradientButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents StopGradientButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents LoopButton As System.Windows.Forms.Button
    Private WithEvents MarkersMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AddMarkerMenuItem As ToolStripMenuItem
End Class
