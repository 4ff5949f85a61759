Partial Public Class MainForm2
    Inherits System.Windows.Forms.Form

    Private WithEvents RemainingLabel As System.Windows.Forms.Label
    Private WithEvents IntroLabel As System.Windows.Forms.Label
    Private WithEvents TimeLabel As System.Windows.Forms.Label
    Private WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Private WithEvents Zone3Panel As MdiTabControl.TabControl
    Private WithEvents Zone2Panel As MdiTabControl.TabControl
    Private WithEvents Zone4Panel As MdiTabControl.TabControl
    Private WithEvents LoopButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents BottomTable As System.Windows.Forms.TableLayoutPanel
    Private WithEvents VuTable As System.Windows.Forms.TableLayoutPanel
    Private WithEvents OverlayCancelPictureBox As System.Windows.Forms.PictureBox
    Private WithEvents WatchdogTimer As System.Windows.Forms.Timer
    Private WithEvents UiTimer As System.Windows.Forms.Timer
    Private WithEvents MainTimer As System.Windows.Forms.Timer
    Private WithEvents ToolTip As ToolTip
    Private WithEvents SecondTimer As Timer
    Private WithEvents RotationComboBox As ComboBox
    Private WithEvents DebugContextMenu As ContextMenuStrip
    Friend WithEvents ClearMenuItem As ToolStripMenuItem
    Private WithEvents VuMeterSix As VU_MeterLibrary.VuMeter
    Private WithEvents VuMeterFive As VU_MeterLibrary.VuMeter
    Private WithEvents VuMeterFour As VU_MeterLibrary.VuMeter
    Private WithEvents VuMeterThree As VU_MeterLibrary.VuMeter
    Private WithEvents LoginButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents AlbumYearLabel As Label
End Class
