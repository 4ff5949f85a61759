' Declares the controls and shared state of a Windows Forms window that uses BASS and BASSWASAPI,
' and disposes its component container along with the form.
Imports System.Threading
Imports garraVan
Imports Un4seen.Bass
Imports Un4seen.BassWasapi

Partial Public Class MainForm2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose; when disposing is False the
        ' call comes from finalization, where other managed objects may already be gone.
        If disposing Then
            If _components IsNot Nothing Then
                DisposeObject(_components)
            End If
        End If
        ' The base Form cleanup runs in both cases, after the owned components.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private ContentPanel As Panel
    Private TextColumn As DataGridViewTextBoxColumn
    Private ButtonColumn As DataGridViewButtonColumn
    ''' <summary>
    ''' WithEvents lets Handles clauses in the form's code bind to these members' events.
    ''' </summary>
    Friend WithEvents MenuItem3 As ToolStripMenuItem
    Friend WithEvents MenuItem2 As ToolStripMenuItem
    Friend WithEvents SweeperCategoryBox As ComboBox
    Private TrackGrid As DataGrid
    Private ContextMenuItemOne As ToolStripMenuItem
    Private OptionsMenuItem As ToolStripMenuItem
    Private HelpMenuItem As ToolStripMenuItem
    Private ViewMenuItem As ToolStripMenuItem
    Friend WithEvents Zone3Tabs As MdiTabControl.TabControl
    Friend WithEvents Zone2Tabs As MdiTabControl.TabControl
    Friend WithEvents Zone4Tabs As MdiTabControl.TabControl
    Friend WithEvents OverlayCancelPicture As PictureBox
    Friend WithEvents PrimaryTimer As Timer
    Friend WithEvents ToolTips As ToolTip
    Friend WithEvents SecondaryTimer As Timer
    Friend WithEvents RotationBox As ComboBox
    Friend WithEvents DebugMenu As ContextMenuStrip
    Friend WithEvents CancelVtPicture As PictureBox
    Friend WithEvents AlbumArtPicture As PictureBox
    Friend WithEvents TrayIcon As NotifyIcon
    Friend WithEvents MenuSeparator As ToolStripSeparator

#Region "Declarations"

#Region "Instance Variables"

    Private IsEnabled As Boolean
    Private ReadOnly StreamTitle As String
    Private AlternateTimerOn As Boolean

    ''' <summary>
    ''' A delegate handed to native BASS code must stay referenced while native code can call it; a
    ''' field keeps it from being garbage collected.
    ''' </summary>
    Private ReadOnly RecordCallback As RECORDPROC
    Friend Effects() As PluginScanner.PluginInfo

    Private ByteCounter As Long

#End Region

    Private ReadOnly PlaylistCursor As ChannelsHandler
    Private LogListBox As ListBox

    Private ReadOnly StatusListBox As ListBox

    Private ReadOnly InstanceMutex As Mutex

#End Region

    Private ReadOnly NotifyThread As Thread
    ''' <summary>
    ''' A field keeps this WASAPI notification delegate alive for the same reason as the recording
    ''' callback.
    ''' </summary>
    Private WasapiNotifyCallback As WASAPINOTIFYPROC

End Class
