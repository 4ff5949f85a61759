' Holds the form's labels, splitters, buttons, meters, timer, combo box and context menu as
' WithEvents fields, so a method whose Handles clause names one of them is bound to whatever
' instance that field currently holds.
Partial Public Class MainForm2
    Inherits System.Windows.Forms.Form
    Private WithEvents PlayingArtistLabel2 As System.Windows.Forms.Label
    Private WithEvents MainSplitter2 As System.Windows.Forms.SplitContainer
    Private WithEvents SecondSplitter As System.Windows.Forms.SplitContainer
    Private WithEvents FirstSplitter As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' Assigning a new instance to a WithEvents field such as this one detaches Handles-bound
    ''' handlers from the old object and attaches them to the new one.
    ''' </summary>
    Private WithEvents PlayButton2 As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents StopButton2 As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents RestartButton2 As garraVan.Evritec.Forms.Controls.HoverGradientButton
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handlers can update these labels
    ''' without marshalling.
    ''' </summary>
    Private WithEvents EventTimer2 As System.Windows.Forms.Timer
    Private WithEvents DateLabel2 As System.Windows.Forms.Label
    Private WithEvents TrayMenu2 As System.Windows.Forms.ContextMenuStrip
    Private WithEvents TrackBar2 As JCS.Components.NeroBar
    Private WithEvents OutroLabel2 As System.Windows.Forms.Label
    Private WithEvents SweeperCategoryBox2 As System.Windows.Forms.ComboBox
    Private WithEvents VuMeterTwo As VU_MeterLibrary.VuMeter
    Private WithEvents VuMeterOne As VU_MeterLibrary.VuMeter
    Private WithEvents PlayingTitleLabel2 As System.Windows.Forms.Label
    Private WithEvents ExitMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents RemainingLabel2 As System.Windows.Forms.Label
End Class
