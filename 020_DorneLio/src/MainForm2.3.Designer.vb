Partial Class MainForm2
    Inherits System.Windows.Forms.Form

    Private WithEvents RotationLabel As Label
    Private WithEvents SweeperCategoryLabel As Label
    Private WithEvents RotationSweeperTable As TableLayoutPanel
    Private WithEvents IntroTopLabel As Label
    Private WithEvents OutroTopLabel As Label
    Private WithEvents RemainingTopLabel As Label
    Private WithEvents ClockLabel As Label
    Private WithEvents OverlayVTLabel As Label
    Private WithEvents CancelVTPictureBox As PictureBox
    Private WithEvents AlbumArtPictureBox As PictureBox
    Private WithEvents TrayNotifyIcon As NotifyIcon
    Friend WithEvents ToolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ShowNotificationMenuItem As ToolStripMenuItem
    Private WithEvents RecordButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Friend WithEvents OutputLabel As Label
    Private WithEvents NowPlayingPlayer As garraVan.TrackPlayer
    Private WithEvents SweeperPlayer As garraVan.TrackPlayer
    Private WithEvents VTPlayer As garraVan.TrackPlayer
    Private WithEvents EventsListButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents MenuButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents OptionsButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents FullScreenButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents EventPauseButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
End Class
