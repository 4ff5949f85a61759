' Declares the labels, pictures, tab controls, buttons, tables, timers, tooltip, combo box,
' context menu and level meters of a Windows Forms window as fields of a partial form class. It
' does not create, lay out or wire them, so each field stays Nothing until it is assigned. Because
' every field is WithEvents, methods of this class can attach to their events with Handles
' clauses.
Partial Public Class MainForm2
    Inherits System.Windows.Forms.Form

    Private WithEvents IntroLabel2 As System.Windows.Forms.Label
    Private WithEvents TimeLabel2 As System.Windows.Forms.Label
    Private WithEvents LogoPictureBox2 As System.Windows.Forms.PictureBox
    Private WithEvents Zone3Tabs2 As MdiTabControl.TabControl
    Private WithEvents Zone2Tabs2 As MdiTabControl.TabControl
    Private WithEvents Zone4Tabs2 As MdiTabControl.TabControl
    Private WithEvents LoopButton2 As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents BottomTable2 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents VuTable2 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents OverlayCancelPicture2 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' These are Windows Forms timers, so their Tick events run on the UI thread and handlers may
    ''' touch the controls directly.
    ''' </summary>
    Private WithEvents WatchdogTimer2 As System.Windows.Forms.Timer
    Private WithEvents UiTimer2 As System.Windows.Forms.Timer
    Private WithEvents PrimaryTimer2 As System.Windows.Forms.Timer
    Private WithEvents ToolTipHost As System.Windows.Forms.ToolTip
    Private WithEvents RotationCombo As System.Windows.Forms.ComboBox
    Private WithEvents DebugMenu2 As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' Friend rather than Private, so code elsewhere in the same assembly can reach this menu item.
    ''' </summary>
    Friend WithEvents ClearMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents LevelMeter6 As VU_MeterLibrary.VuMeter
    Private WithEvents LevelMeter5 As VU_MeterLibrary.VuMeter
    Private WithEvents LevelMeter4 As VU_MeterLibrary.VuMeter
    Private WithEvents LevelMeter3 As VU_MeterLibrary.VuMeter
    Private WithEvents LoginButton2 As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents YearLabel As System.Windows.Forms.Label
    Private WithEvents RotationLabel2 As System.Windows.Forms.Label
    Private WithEvents SweeperCategoryLabel2 As System.Windows.Forms.Label
    Private WithEvents RotationSweeperTable2 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents IntroTopLabel2 As System.Windows.Forms.Label
End Class
