Partial Class MainForm2
    Inherits System.Windows.Forms.Form

    Private WithEvents PlayingArtistLabel As System.Windows.Forms.Label
    Private WithEvents MainSplitter As System.Windows.Forms.SplitContainer
    Private WithEvents SecondarySplitter As System.Windows.Forms.SplitContainer
    Private WithEvents PrimarySplitter As System.Windows.Forms.SplitContainer
    Private WithEvents PlayButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents StopButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents RestartButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents EventTimer As System.Windows.Forms.Timer
    Private WithEvents DateLabel As System.Windows.Forms.Label
    Private WithEvents TrayMenuItemThree As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TrayMenuItemTwo As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TrayMenu As System.Windows.Forms.ContextMenuStrip
    Private WithEvents TrackBar As JCS.Components.NeroBar
    Private WithEvents OutroLabel As System.Windows.Forms.Label
    Private WithEvents SweeperCategoryComboBox As System.Windows.Forms.ComboBox
    Private WithEvents SecondVuMeter As VU_MeterLibrary.VuMeter
    Private WithEvents FirstVuMeter As VU_MeterLibrary.VuMeter
    Private WithEvents PlayingTitleLabel As System.Windows.Forms.Label
    Private WithEvents ExitMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
