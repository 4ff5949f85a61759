' Declares the controls, timers and audio players of the main form as fields of the partial class
' MainForm. Any method of the class that names a WithEvents field in a Handles clause receives
' that object's events. Assigning a new object to such a field moves those handlers from the old
' object to the new one. The three players are created as the form is constructed; the control
' fields stay Nothing until something assigns them.
Imports System.Console
Imports DorneLio.DataBase
Imports System.Threading
Imports System.Data.Odbc
Imports JCS
Imports System.Net.Sockets
Imports System.data
Imports System.Data.OleDb
Imports System.Drawing.Imaging
Imports System.timers
Imports Un4seen.Bass
Imports Un4seen.Bass.AddOn.Fx
Imports System.Math
Partial Public Class MainForm
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' These buttons share the one HoverGradientButton type, and their events reach the form only
	''' through the WithEvents binding, so replacing a button at run time rewires its handlers
	''' without extra code.
	''' </summary>
	Private WithEvents butPause As garraVan.Evritec.Forms.Controls.HoverGradientButton
	Private WithEvents MainSplitter As Windows.Forms.SplitContainer
	Private WithEvents splitC2 As System.Windows.Forms.SplitContainer
	Private WithEvents butMenu2 As garraVan.Evritec.Forms.Controls.HoverGradientButton
	Private WithEvents butMenu3 As garraVan.Evritec.Forms.Controls.HoverGradientButton
	Private WithEvents butMenu4 As garraVan.Evritec.Forms.Controls.HoverGradientButton
	Private WithEvents butMenu5 As garraVan.Evritec.Forms.Controls.HoverGradientButton
	Private WithEvents butMenu1 As garraVan.Evritec.Forms.Controls.HoverGradientButton
	Private WithEvents butEventPause As garraVan.Evritec.Forms.Controls.HoverGradientButton
	Private WithEvents butEventsList As garraVan.Evritec.Forms.Controls.HoverGradientButton 
	Private WithEvents butPlay As garraVan.Evritec.Forms.Controls.HoverGradientButton
	Private WithEvents butStop As garraVan.Evritec.Forms.Controls.HoverGradientButton
	Private WithEvents butRestart As garraVan.Evritec.Forms.Controls.HoverGradientButton
	Private components As System.ComponentModel.IContainer
	Private WithEvents butOptions As garraVan.Evritec.Forms.Controls.HoverGradientButton
	''' <summary>
	''' Windows Forms timers raise Tick on the UI thread, so their handlers can touch the controls
	''' directly; the same holds for the four timers declared further down.
	''' </summary>
	Private WithEvents EventTimer As Windows.Forms.Timer
    Private WithEvents showInfoWindowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents lbDate As System.Windows.Forms.Label

    Private WithEvents toolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents trayMenu As System.Windows.Forms.ContextMenuStrip
    Private WithEvents trackBar As JCS.Components.NeroBar
    Private WithEvents ToolStripSweeper As System.Windows.Forms.ComboBox
    Private WithEvents butFullScreen As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents exitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents lbRemaining As System.Windows.Forms.Label
    Private WithEvents lbTime As System.Windows.Forms.Label
    Private WithEvents pbLogo As System.Windows.Forms.PictureBox
    Private WithEvents panelZone3 As MdiTabControl.TabControl
    Private WithEvents panelZone2 As MdiTabControl.TabControl
    Private WithEvents panelZone4 As MdiTabControl.TabControl
    ''' <summary>
    ''' This field is Friend rather than Private, so code elsewhere in the assembly can reach this
    ''' button, and likewise the NowPlaying player below.
    ''' </summary>
    Friend WithEvents butLoop As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents TableBottom As System.Windows.Forms.TableLayoutPanel
    Private WithEvents tblVU As System.Windows.Forms.TableLayoutPanel
    Private WithEvents pbOverlayCancel As System.Windows.Forms.PictureBox
    Private WithEvents panelSweeperCat As System.Windows.Forms.Panel
    Private WithEvents Timer_Watchdog As System.Windows.Forms.Timer
    Private WithEvents TimerUI As System.Windows.Forms.Timer
    Private WithEvents Timer1 As System.Windows.Forms.Timer
    Private WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Private WithEvents Timer2 As System.Windows.Forms.Timer
    Private WithEvents cbRotation As System.Windows.Forms.ComboBox
    Private WithEvents DebugContextMenu As System.Windows.Forms.ContextMenuStrip

    ''' <summary>
    ''' These players are created with New by field initializers, which run before the form's
    ''' constructor executes its own statements, so the players and their event bindings exist from
    ''' the start.
    ''' </summary>
    Friend WithEvents NowPlaying As New garraVan.TrackPlayer
    Private WithEvents PlayerSweeper As New garraVan.TrackPlayer
    Private WithEvents PlayerVT As New garraVan.TrackPlayer

End Class
