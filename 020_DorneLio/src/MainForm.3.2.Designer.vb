Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private WithEvents DbInSelector As System.Windows.Forms.NumericUpDown
    Private WithEvents DbOutSelector As System.Windows.Forms.NumericUpDown
    Private WithEvents Seekbar As System.Windows.Forms.TrackBar
    Private WithEvents FadeInBox As System.Windows.Forms.NumericUpDown
    Private WithEvents FadeOutBox As System.Windows.Forms.NumericUpDown
    Private WithEvents PlayCueButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents StopCueButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents MarkerMenu As System.Windows.Forms.ContextMenuStrip
End Class
