' Connects a notes panel to the host's plugin interface. Initialize stores the host, records the
' assembly name as the key for settings and language strings, reads the zone setting and registers
' the permission that guards the options dialog. The title, description and zone properties read
' values that Initialize sets, so they give the intended results only after it has run. LoadGUI
' hands the host one long-lived notes control, and both language hooks reload that same instance.
' Actions, track, playlist and state hooks are left empty or return False.
Imports System.Reflection
Imports System.Windows.Forms
Imports garraVan

Public Class PluginClass
    Implements IPlugin

    ''' <summary>
    ''' Stays empty, in line with HasActions returning False; AvailableActions hands out this same
    ''' list.
    ''' </summary>
    Private ReadOnly MyEvents As List(Of Events.EventAction) = New List(Of Events.EventAction)

    ''' <summary>
    ''' One instance for the plugin's lifetime: LoadGUI always returns it, and language changes
    ''' reload it in place.
    ''' </summary>
    Private ReadOnly NotesForm As UCNotes = New UCNotes()

    Public Sub New()

    End Sub

    Public ReadOnly Property PluginName As String Implements IPlugin.PluginName
        Get
            Return "Notes Plugin"
        End Get
    End Property

    ReadOnly Property IPlugin_PluginZone As Integer Implements IPlugin.PluginZone
        Get
            ' Holds the value Initialize read from host settings; before Initialize runs it is
            ' whatever the shared variable holds by default.
            Return Var.PluginZone
        End Get
    End Property

    ReadOnly Property IPlugin_PluginTitle As String Implements IPlugin.PluginTitle
        Get

            ' Looked up under the assembly name that Initialize stores, so the text follows the
            ' current language when read again after a change.
            Return Lang.GetString(Var.PluginFileName, "PluginTitle", "")
        End Get
    End Property

    ReadOnly Property IPlugin_PluginDescription As String Implements IPlugin.PluginDescription
        Get
            Return Lang.GetString(Var.PluginFileName, "PluginDescription", "")

        End Get
    End Property

    ReadOnly Property IPlugin_PluginVersion As String Implements IPlugin.PluginVersion
        Get
            ' Four-part assembly version, for example 1.2.0.0.
            Dim aName As AssemblyName = Assembly.GetExecutingAssembly.GetName

            Return aName.Version.ToString

        End Get
    End Property

    ReadOnly Property IPlugin_HasActions As Boolean Implements IPlugin.HasActions
        Get
            ' Agrees with AvailableActions returning the empty list and RunAction always returning
            ' False.
            Return False
        End Get
    End Property

    Public Sub IPlugin_ShowMain() Implements IPlugin.ShowMain

        Return
    End Sub

    Public Sub IPlugin_ShowConfig() Implements IPlugin.ShowConfig
        ' Category and name must match the permission registered in Initialize; users without it
        ' get no dialog and no message.
        If Vars.currentUser.ACLExists("Plugin Notes", "Modify Plugin Options", True) = False Then
            Return
        End If
        Using frmconfig As New FormConfig
            frmconfig.ShowDialog()
        End Using

        Return

    End Sub

    Public Sub IPlugin_ShowAbout() Implements IPlugin.ShowAbout
        ' The year is taken when the box is shown, and the caption reuses the localized title.
        MsgBox("©" & DateAndTime.Now.Year & ", Example Software - All Rights Reserved!", MsgBoxStyle.Information, IPlugin_PluginTitle)

    End Sub

    Public Sub Initialize(Host As IHost) Implements IPlugin.Initialize
        Var.MyHost = Host
        ' Must be set before the zone is read below, since it keys both the settings and the
        ' language strings.
        Var.PluginFileName = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
        ' Copies the fixed "Notes Plugin" value from the PluginName property.
        Var.PluginName = PluginName

        Try
            ' A missing setting gives zone 2; a non-numeric value makes CInt throw, which is
            ' swallowed and leaves the zone unchanged.
            Var.PluginZone = CInt(Var.MyHost.GetSetting(Var.PluginFileName, "PluginZone", "2"))
        Catch ex As Exception
        End Try

        ' Registers the permission that ShowConfig checks.
        Users.AddProgramPermission(New Users.ACL("Plugin Notes", "Modify Plugin Options"))

        Return
    End Sub

    Public Sub IPlugin_Closing() Implements IPlugin.Closing

        Return
    End Sub

    Public Sub IPlugin_KeyDown(sender As Object, e As KeyEventArgs) Implements IPlugin.KeyDown

    End Sub

    ''' <summary>
    ''' Two overloads take a track either by ID or as a player object; both ignore their input.
    ''' </summary>
    Public Sub IPlugin_AddTrack2Plugin(trackID As Integer, TriggerOn As Long, Optional ByVal Position As Integer = -1) Implements IPlugin.AddTrack2Plugin
    End Sub

    Public Sub IPlugin_AddTrack2Plugin(trackID As TrackPlayer, TriggerOn As Long, Optional ByVal Position As Integer = -1) Implements IPlugin.AddTrack2Plugin
    End Sub

    Public Function IPlugin_AvailableActions() As List(Of Events.EventAction) Implements IPlugin.AvailableActions
        Return MyEvents
    End Function

    Public Function LoadGUI() As UserControl Implements IPlugin.LoadGUI
        ' Returns the field rather than a new control, so notes state persists between calls and a
        ' language reload reaches the control the host is showing.
        Return NotesForm
    End Function

    Public Function IPlugin_RunAction(ActionName As String, args As String()) As Boolean Implements IPlugin.RunAction
        ' Every action name, including unknown ones, is reported as not run.
        Return False
    End Function

    Public Sub StateChanged(Feature As garraVan.Features, e As Object) Implements IPlugin.StateChanged
        ' Only LanguageChanged is handled; other feature values fall through with no effect, and e
        ' is never read.
        Select Case Feature
            Case Features.LanguageChanged
                If NotesForm IsNot Nothing Then
                    NotesForm.LoadLanguage()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Returns False, as do the UI and playlist flags below; the matching TrackChanged and
    ''' PlaylistChanged handlers do nothing anyway.
    ''' </summary>
    ReadOnly Property IPlugin_NotifyOnTrackChange As Boolean Implements IPlugin.NotifyOnTrackChange
        Get
            Return False
        End Get
    End Property

    ReadOnly Property IPlugin_NotifyOnUIChange As Boolean Implements IPlugin.NotifyOnUIChange
        Get
            Return False
        End Get
    End Property

    ReadOnly Property IPlugin_NotifyOnPlaylistChange As Boolean Implements IPlugin.NotifyOnPlaylistChange
        Get
            Return False
        End Get
    End Property

    Public Sub IPlugin_ReloadLanguage() Implements IPlugin.ReloadLanguage
        ' Routes through StateChanged so both the reload hook and a LanguageChanged notification
        ' take the same path.
        StateChanged(Features.LanguageChanged, Nothing)
    End Sub

    Public Sub IPlugin_ReloadCategories() Implements IPlugin.ReloadCategories
    End Sub

    Public Sub IPlugin_TrackChanged(TrackData As TrackPlayer) Implements IPlugin.TrackChanged
    End Sub

    Public Sub IPlugin_PlaylistChanged() Implements IPlugin.PlaylistChanged
    End Sub

    Public Sub IPlugin_AutoDJStateChanged(newState As Boolean) Implements IPlugin.AutoDJStateChanged
    End Sub

    Public Sub IPlugin_AssistedStateChanged(newState As Boolean) Implements IPlugin.AssistedStateChanged
    End Sub

    Public Sub IPlugin_InputStateChanged(newState As Boolean) Implements IPlugin.InputStateChanged
    End Sub
End Class
