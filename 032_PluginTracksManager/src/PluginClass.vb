Imports garraVan


'''<summary>
''' Plugin Class that manage your controller
''' <example>
''' <code lang="VB.Net">
''' Namespace YourPluginNS
'''     Class PluginClass
'''         Implements IPlugin
'''     End Class
''' End Namespace
''' </code>
'''</example>
'''</summary>
Public Class PluginClass
    Implements IPlugin

    ''' <summary>
    ''' <para>Unique Plugin name</para>
    ''' <remarks>Make sure the name is identical to the Namespace and class name</remarks>
    ''' <example>
    ''' <code lang="VB.Net">
    ''' Public ReadOnly Property PluginName As String Implements IPlugin.PluginName
    '''     Get
    '''         Return "Tracks Manager"
    '''     End Get
    ''' End Property
    ''' </code>
    ''' </example>
    ''' </summary>
    Public ReadOnly Property PluginName As String Implements IPlugin.PluginName
        Get
            Return "Tracks Manager"
        End Get
    End Property

    '''<summary>
    ''' Return which Host Zone your Plugin should activated into.
    ''' 0: Main Menu
    ''' 1: World Clock
    ''' 2: Weather
    ''' 3: Waveform Viewer
    ''' 4: Category Tree
    ''' 5: Artist Tree
    ''' 6: Tracks Listing
    ''' 7: Search Tool
    ''' 8: Health Tool
    ''' 9: Module Records
    ''' 10: Locations Restrictions
    ''' 11: Artists Restrictions
    ''' 12: Categories Restrictions
    ''' 13: Titles Restrictions
    ''' 14: Album Restrictions
    ''' 15: Production Restrictions
    ''' 16: Audio Restrictions
    ''' 17: Music On Call
    ''' 18: Schedule
    ''' 19: Traffic / Music Log
    ''' 20: Jukebox
    ''' 21: Track Cart / Album Cover
    ''' 22: Coder
    ''' 23: Studio Display
    ''' 24: On Air Display
    ''' 25: Master GUI
    ''' 26: Music Recovery
    ''' 27: Studio GUI
    ''' 28: On Air GUI
    ''' </summary>
    Private ReadOnly Property PluginZone As Integer Implements IPlugin.PluginZone
        Get
            Return PluginZones.MainForm
        End Get
    End Property

    ''' <summary>
    ''' Return the Title into the Plugin Manager
    ''' </summary>
    Private ReadOnly Property PluginTitle As String Implements IPlugin.PluginTitle
        Get
            Return Lang.GetString(Var.PluginFileName, "MainTitle", "")
        End Get
    End Property

    ''' <summary>
    ''' Return the Description into the Plugin Manager
    ''' </summary>
    Private ReadOnly Property PluginDescription As String Implements IPlugin.PluginDescription
        Get
            Return Lang.GetString(Var.PluginFileName, "MainDescription", "")
        End Get
    End Property

    ''' <summary>
    ''' Return the Plugin version into the Plugin Manager ("0.0.0")
    ''' </summary>
    Private ReadOnly Property PluginVersion As String Implements IPlugin.PluginVersion
        Get
            Dim name As Reflection.AssemblyName = Reflection.Assembly.GetExecutingAssembly().GetName()
            Return name.Version.ToString
        End Get
    End Property

    ''' <summary>
    ''' Return True if your plugin REALLY has actions
    ''' </summary>
    Private ReadOnly Property HasActions As Boolean Implements IPlugin.HasActions
        Get
            Return False
        End Get
    End Property

    Private ReadOnly MyEvents As New List(Of Events.EventAction)

    Private MainForm As FormTracksManager = Nothing

    ''' <summary>
    ''' Action when your Plugin is clicked into the Jukebox
    ''' </summary>
    Private Sub ShowMain() Implements IPlugin.ShowMain
        ' Needs the "Access Tracks Manager" right registered in Initialize. Each call opens a new
        ' window, and MainForm keeps only the latest, so refresh and close calls reach that one
        ' alone.
        If Vars.currentUser.ACLExists("Plugin Tracks Manager", "Access Tracks Manager", True) = True Then
            MainForm = New FormTracksManager With {
                .TopMost = Vars.AlwaysOnTop
            }
            MainForm.Show()
        End If
    End Sub

    ''' <summary>
    ''' Action when your plugin need to show his configuration form to the user
    ''' </summary>
    Private Sub ShowConfig() Implements IPlugin.ShowConfig
        ' Needs the "Modify Plugin Options" right. The dialog is modal and its OK handler sets
        ' SetColumns, so an open window's columns are rebuilt before this returns.
        If Vars.currentUser.ACLExists("Plugin Tracks Manager", "Modify Plugin Options", True) = True Then
            Dim ConfigForm As New FormConfig(Me)
            ConfigForm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Action when your plugin need to show the about box for your plugin
    ''' </summary>
    Private Sub ShowAbout() Implements IPlugin.ShowAbout
        MsgBox("©" & Now.Year & ", CONTOSO RADIO SOFTWARE - All Rights Reserved!", MsgBoxStyle.Information, PluginTitle)
    End Sub

    ''' <summary>
    ''' Initialize the Plugin
    ''' </summary>
    ''' <param name="Host">MUST be Nothing with jukebox, available for other software</param>
    Sub Initialize(ByVal Host As IHost) Implements IPlugin.Initialize
        ' Must run before the other members use Var: the title, description and settings lookups
        ' all key on Var.PluginFileName, the assembly's simple name.
        Var.MyHost = Host
        Var.PluginFileName = Reflection.Assembly.GetExecutingAssembly().GetName.Name
        Var.PluginName = PluginName
        ' These category and right names must match the strings checked in ShowMain and
        ' ShowConfig.
        Users.AddProgramPermission(New Users.ACL("Plugin Tracks Manager", "Modify Plugin Options"))

        Users.AddProgramPermission(New Users.ACL("Plugin Tracks Manager", "Access Tracks Manager"))
    End Sub

    ''' <summary>
    ''' When receiving Closing event, be sure to Unload all your stuff and prepare to be unload at anytime
    ''' </summary>
    Private Sub Closing() Implements IPlugin.Closing
        ' A window shown with Show is disposed once the user closes it, so only a live one is told
        ' to close.
        If MainForm IsNot Nothing AndAlso Not MainForm.IsDisposed Then
            MainForm.IsClosing()
        End If
    End Sub

    ''' <summary>
    ''' The assigned value is ignored; any assignment rebuilds the columns, and nothing happens when
    ''' no window is open.
    ''' </summary>
    Public WriteOnly Property SetColumns As Boolean
        Set(ByVal value As Boolean)
            If MainForm IsNot Nothing AndAlso Not MainForm.IsDisposed Then
                MainForm.SetupColumns()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Receive a KeyDown event
    ''' </summary>
    Private Sub KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Implements IPlugin.KeyDown
    End Sub

    ''' <summary>
    ''' Receive a "ADD TO XXXX" event with the TrackID
    ''' </summary>
    Private Sub AddTrack2Plugin(ByVal trackID As Integer, ByVal TriggerOn As Long, Optional ByVal Position As Integer = -1) Implements IPlugin.AddTrack2Plugin
    End Sub

    ''' <summary>
    ''' Receive a "ADD TO XXXX" event with the TrackPlayer
    ''' </summary>
    Private Sub AddTrack2Plugin(ByVal trackID As TrackPlayer, ByVal TriggerOn As Long, Optional ByVal Position As Integer = -1) Implements IPlugin.AddTrack2Plugin
        ' Only this overload acts: it imports the player's track data, while the track ID overload
        ' does nothing.
        Tracks.ImportTrack(trackID.TrackData)
    End Sub

    Private Function AvailableActions() As List(Of Events.EventAction) Implements IPlugin.AvailableActions
        ' MyEvents is never filled, so this list stays empty, matching HasActions returning False.
        Return MyEvents
    End Function

    ''' <summary>
    ''' Load your UserControl
    ''' </summary>
    Function LoadGUI() As System.Windows.Forms.UserControl Implements IPlugin.LoadGUI

    End Function


    Private Function RunAction(ByVal ActionName As String, ByVal args() As String) As Boolean Implements IPlugin.RunAction

    End Function


    Private ReadOnly Property NotifyOnTrackChange As Boolean Implements IPlugin.NotifyOnTrackChange
        Get
            Return False
        End Get
    End Property

    Private ReadOnly Property NotifyOnUIChange As Boolean Implements IPlugin.NotifyOnUIChange
        Get
            Return False
        End Get
    End Property

    Private ReadOnly Property NotifyOnPlaylistChange As Boolean Implements IPlugin.NotifyOnPlaylistChange
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' The host calls these two as its language and category change notices.
    ''' </summary>
    Private Sub ReloadLanguage() Implements IPlugin.ReloadLanguage
        StateChanged(Features.ReloadLang, Nothing)
    End Sub

    Private Sub ReloadCategories() Implements IPlugin.ReloadCategories
        StateChanged(Features.ReloadCategories, Nothing)
    End Sub

    Private Sub TrackChanged(ByVal TrackData As TrackPlayer) Implements IPlugin.TrackChanged
    End Sub

    Private Sub PlaylistChanged() Implements IPlugin.PlaylistChanged
    End Sub

    Private Sub AutoDJStateChanged(ByVal newState As Boolean) Implements IPlugin.AutoDJStateChanged
    End Sub

    Private Sub AssistedStateChanged(ByVal newState As Boolean) Implements IPlugin.AssistedStateChanged
    End Sub

    Private Sub InputStateChanged(ByVal newState As Boolean) Implements IPlugin.InputStateChanged
    End Sub

    ''' <summary>
    ''' Send a command to your Plugin
    ''' </summary>
    ''' <remarks>value and e depend of feature (true/false, int, string, file, etc)</remarks>
    Sub StateChanged(ByVal Feature As Features, ByVal e As Object) Implements IPlugin.StateChanged
        ' Only language, category, playlist and KeepImportFiles changes reach the window, as flags
        ' set on MainForm; the others are ignored. KeepImportFiles triggers the same refresh as
        ' RefreshPlaylist.
        Select Case Feature
            Case Features.CommitModifications

            Case Features.RemoveTrack

            Case Features.ReloadLang
                If MainForm IsNot Nothing AndAlso Not MainForm.IsDisposed Then
                    MainForm.ReloadLanguage = True
                End If

            Case Features.ReloadCategories
                If MainForm IsNot Nothing AndAlso Not MainForm.IsDisposed Then
                    MainForm.ReloadCategories = True
                End If

            Case Features.ShowProtectedTracks

            Case Features.RefreshPlaylist
                If MainForm IsNot Nothing AndAlso Not MainForm.IsDisposed Then
                    MainForm.RefreshGUI = True
                End If

            Case Features.KeepImportFiles
                If MainForm IsNot Nothing AndAlso Not MainForm.IsDisposed Then
                    MainForm.RefreshGUI = True
                End If

            Case Features.EditorPlayer

        End Select

    End Sub

End Class
