' Adds a host plugin whose one feature is to disable the track now playing, after the user
' confirms. The host calls Initialize, which stores the host and the plugin's identity in the
' shared Var module. Because NotifyOnTrackChange is True, TrackChanged keeps the latest
' TrackPlayer. ShowMain reads that track, asks for confirmation and, on Ok, passes its ID with
' False to Tracks.EnableTrack. Most other interface members are empty or return fixed values.
Imports System.Reflection
Imports System.Windows.Forms
Imports garraVan
Imports garraVan.Events

Public Class ClassPlugin
	Implements IPlugin

	''' <summary>
	''' AvailableActions returns this same list instance, so the host sees whatever it holds, which
	''' is empty unless something adds to it.
	''' </summary>
	Private MyEvents As New List(Of EventAction)  ' a complete list of events that this class BroadcastEvent ref: LoadEventCategories

	''' <summary>
	''' Stays Nothing until the first TrackChanged call, and ShowMain quietly does nothing while it
	''' is Nothing.
	''' </summary>
	Private NowPlayingTrack As TrackPlayer

	Public ReadOnly Property PluginName() As String Implements IPlugin.PluginName
		Get
			Return "Disable Track"
		End Get
	End Property
	Public ReadOnly Property PluginTitle() As String Implements IPlugin.PluginTitle
		Get
			Return "Disable Track"
		End Get
	End Property
	Public ReadOnly Property PluginDescription() As String Implements IPlugin.PluginDescription
		Get
			Return "Disable Track Button"
		End Get
	End Property
	Public ReadOnly Property PluginVersion() As String Implements IPlugin.PluginVersion
		Get
			' The version comes from the plugin's own assembly metadata, so it follows the build
			' and not a fixed string.
			Dim assem As Reflection.Assembly = Reflection.Assembly.GetExecutingAssembly
			Dim assemName As AssemblyName = assem.GetName()
			Return assemName.Version.ToString
		End Get
	End Property
	Public ReadOnly Property PluginZone() As Integer Implements IPlugin.PluginZone
        Get
            ' The host gets this fixed 4; it is not read from Var.PluginZone, which holds 2.
            Return 4
        End Get
	End Property

    Public ReadOnly Property NotifyOnTrackChange() As Boolean Implements IPlugin.NotifyOnTrackChange
        Get
            ' Returning True asks the host for track-change calls, which keep NowPlayingTrack
            ' current for ShowMain.
            Return True
        End Get
    End Property
    Public ReadOnly Property NotifyOnUIChange() As Boolean Implements IPlugin.NotifyOnUIChange
        Get
            Return False
        End Get
    End Property
    Public ReadOnly Property NotifyOnPlaylistChange() As Boolean Implements IPlugin.NotifyOnPlaylistChange
        Get
            Return False
        End Get
    End Property
    Public ReadOnly Property HasActions() As Boolean Implements IPlugin.HasActions
        Get
            Return False
        End Get
    End Property

	Public Sub ShowMain() Implements IPlugin.ShowMain
		' Guards against a click before any track has been reported, which would otherwise
		' dereference Nothing.
		If NowPlayingTrack Is Nothing Then
			Exit Sub
		End If

		' Result is True only for Ok; Cancel or closing the box leaves the track untouched.
		Dim Result As Boolean = MsgBox("Do you really want to disable the now playing song?", MsgBoxStyle.OkCancel, "Confirmation Needed") = MsgBoxResult.Ok
        If Result = True Then
            ' The ID comes from the track stored at the last change, and False switches that track
            ' off.
            Tracks.EnableTrack(NowPlayingTrack.TrackData.ID, False)
        End If
	End Sub
	Public Sub ShowConfig() Implements IPlugin.ShowConfig
    End Sub
  Public Sub ShowAbout() Implements IPlugin.ShowAbout
    ' This reads Var.MyHost, so it relies on Initialize having run first.
    MsgBox("2013, " & Var.MyHost.ProgramAuthor & " - All Rights Reserved!", MsgBoxStyle.Information, PluginTitle)
  End Sub
	Public Sub ReloadLanguage() Implements IPlugin.ReloadLanguage
    End Sub
  Public Sub LoadEventCategories() Implements IPlugin.ReloadCategories
  End Sub

	Sub Initialize(ByVal Host As IHost) Implements IPlugin.Initialize
		Var.MyHost = Host

		' GetName.Name gives the bare assembly name, with no path, extension or version.
		Var.PluginFileName = Assembly.GetExecutingAssembly.GetName.Name
		Var.PluginName = PluginName
	End Sub

    Sub Closing() Implements IPlugin.Closing
    End Sub

    Sub StateChanged(ByVal Feature As Features, ByVal e As Object) Implements IPlugin.StateChanged
    End Sub

    Sub KeyDown(ByVal sender As System.Object, ByVal e As KeyEventArgs) Implements IPlugin.KeyDown
    End Sub

	Sub TrackChanged(ByVal dtr As TrackPlayer) Implements IPlugin.TrackChanged
		' Each call replaces the reference, so only the most recent track is kept.
		NowPlayingTrack = dtr
	End Sub

    Sub AddTrack2Plugin(ByVal trackID As Integer, ByVal TriggerOn As Long, Optional ByVal Position As Integer = -1) Implements IPlugin.AddTrack2Plugin
    End Sub

    Sub AddTrack2Plugin(trackID As TrackPlayer, ByVal TriggerOn As Long, Optional ByVal Position As Integer = -1) Implements IPlugin.AddTrack2Plugin
    End Sub

    Sub PlaylistChanged() Implements IPlugin.PlaylistChanged
    End Sub

    Sub AutoDJStateChanged(ByVal newState As Boolean) Implements IPlugin.AutoDJStateChanged
    End Sub

    Sub AssistedStateChanged(ByVal newState As Boolean) Implements IPlugin.AssistedStateChanged
    End Sub

    Sub InputStateChanged(ByVal newState As Boolean) Implements IPlugin.InputStateChanged
    End Sub

    Function AvailableActions() As List(Of EventAction) Implements IPlugin.AvailableActions
      Return MyEvents
    End Function

    Public Function LoadGUI() As System.Windows.Forms.UserControl Implements IPlugin.LoadGUI
        Return Nothing
    End Function

    Function RunAction(ActionName As String, args() As String) As Boolean Implements IPlugin.RunAction
        Return False
    End Function
End Class
