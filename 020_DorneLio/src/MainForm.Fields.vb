' Holds the main form's controls, audio playback and recording state, plugin list and
' synchronisation objects as fields, and releases the form's component container on explicit
' disposal.
Imports System.Drawing.Drawing2D
Imports System.Threading
Imports Un4seen.Bass
Imports Un4seen.BassWasapi
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports TagLib


Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Fields"


    Private lbOverlayInfo As System.Windows.Forms.Label
    Private lbPlayingArtist As System.Windows.Forms.Label
    Private splitC1 As System.Windows.Forms.SplitContainer
    Private panelZone1 As System.Windows.Forms.Panel
    Private panelVU As System.Windows.Forms.Panel
    Private cIntro As System.Windows.Forms.DataGridViewTextBoxColumn
    Private cPlay As System.Windows.Forms.DataGridViewButtonColumn
    Private lbOutro As System.Windows.Forms.Label
    Private topGradientPanel As garraVan.Evritec.Forms.Controls.GradientPanel
    Private dataGrid1 As System.Windows.Forms.DataGrid
    Private muteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private exitDorneLioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private showDorneLioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private vuMeter2 As VU_MeterLibrary.VuMeter
    Private vuMeter1 As VU_MeterLibrary.VuMeter
    Private lbPlayingTitle As System.Windows.Forms.Label
    Private configurationsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private lbIntro As System.Windows.Forms.Label
    ''' <summary>
    ''' WithEvents lets methods bind to these controls' events through Handles clauses, and Friend
    ''' opens them to other code in the assembly.
    ''' </summary>
    Friend WithEvents lbIntroTop As System.Windows.Forms.Label
    Friend WithEvents lbOutroTop As System.Windows.Forms.Label
    Friend WithEvents lbRemainingTop As System.Windows.Forms.Label
    Friend WithEvents lbClock As System.Windows.Forms.Label
    Friend WithEvents notifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ClearToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Private isMuted As Boolean
    Private currentSweepers As String
    Private ShowElapsed As Boolean
    ''' <summary>
    ''' Keeping the RECORDPROC delegate in a field keeps it reachable while the form lives, which
    ''' matters once native BASS code holds it as a callback.
    ''' </summary>
    Private _myRecProc As Un4seen.Bass.RECORDPROC
    ''' <summary>
    ''' Stays Nothing until an array is assigned, so readers must allow for that.
    ''' </summary>
    Friend Plugins() As PluginServices.AvailablePlugin
    Private eventTimeDiff As Long
    Private notifyThread As Thread
    Private plRetries As Integer
    Private del As CleanerDelegate
    Private lsDebug As ListBox
#End Region

    Private bgPlayer As garraVan.TrackPlayer
    Private objMutex As Mutex

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' AndAlso skips the container on the finalizer path, where disposing is False, and when
        ' components was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in both cases so the base form still releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
